Imports System.Runtime.InteropServices
Public Module mDPIHelper

    ' Windows 10+ API zur DPI-Ermittlung des aktuellen Prozesses (DPI-aware vorausgesetzt)
    <DllImport("user32.dll", SetLastError:=True)>
    Private Function GetDpiForProcess(hProcess As IntPtr) As UInteger
    End Function

    ' Prozess-Handle auf den aktuellen Prozess
    <DllImport("kernel32.dll", SetLastError:=True)>
    Private Function GetCurrentProcess() As IntPtr
    End Function

    ''' <summary>
    ''' Liefert die aktuelle DPI-Skaliergröße oder 96 bei Fehlern.
    ''' </summary>
    Public Function GetSafeDpi() As UInteger
        ' If this entry point is missing on older Windows, the call throws and the GDI fallback is
        ' used.
        Try
            ' Versuch: Windows 10+ moderne API
            Return GetDpiForProcess(GetCurrentProcess())
        Catch
            ' Fallback: GDI-Methode
            Try
                Using g = System.Drawing.Graphics.FromHwnd(System.IntPtr.Zero)
                    ' Only the horizontal DPI is read; it is used for both axes.
                    Return CUInt(g.DpiX)
                End Using
            Catch
                ' Letzter Fallback: Standard-DPI (96)
                Return 96UI
            End Try
        End Try
    End Function

    Public Function GetScaleFactor() As Single
        ' 96 DPI gives 1.0, and 144 DPI gives 1.5.
        Return CSng(GetSafeDpi() / 96.0F)
    End Function

End Module
