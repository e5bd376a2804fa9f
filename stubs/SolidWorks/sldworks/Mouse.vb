' Stand-in for the SolidWorks API type Mouse: only the members SWXHelper calls (see README.md).
Namespace SolidWorks.Interop.sldworks
    Public Class Mouse
    End Class
End Namespace
