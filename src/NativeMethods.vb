Imports System.Runtime.InteropServices

''' <summary>
''' Windows calls that GetActiveProcess uses to find the process of the foreground window.
''' </summary>
Friend Module NativeMethods

    <DllImport("user32.dll")>
    Public Function GetForegroundWindow() As IntPtr
    End Function

    <DllImport("user32.dll")>
    Public Function GetWindowThreadProcessId(ByVal hWnd As IntPtr, ByRef lpdwProcessId As UInteger) As UInteger
    End Function

End Module
