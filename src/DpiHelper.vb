''' <summary>
''' Asks Windows for the current process's DPI and converts it to a scale factor relative to 96 DPI;
''' the factor is computed from the DPI reading.
''' </summary>
Friend Module DpiHelper

    ' 获取指定进程的 DPI
    <System.Runtime.InteropServices.DllImport("user32.dll")>
    Private Function GetDpiForProcess(hProcess As IntPtr) As UInteger
    End Function

    ' 获取当前进程句柄
    <System.Runtime.InteropServices.DllImport("kernel32.dll")>
    Private Function GetCurrentProcess() As IntPtr
    End Function

    Public Function GetCurrentProcessDpi() As UInteger
        ' GetCurrentProcess returns a pseudo-handle, so there is nothing to close afterwards.
        Return GetDpiForProcess(GetCurrentProcess())
    End Function

    ''' <summary>
    ''' Dividing by a Single keeps the fraction, so 120 DPI gives 1.25.
    ''' </summary>
    Public Function GetCurrentScaleFactor() As Single
        Dim dpi = GetCurrentProcessDpi()
        ' 96 DPI is the 100% baseline, so 144 DPI gives 1.5.
        Return dpi / 96.0F
    End Function
End Module
