' Stand-in for the SolidWorks API type Face2: only the members SWXHelper calls (see README.md).
Namespace SolidWorks.Interop.sldworks
    Public Class Face2
    End Class
End Namespace
