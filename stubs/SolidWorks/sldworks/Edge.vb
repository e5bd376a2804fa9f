' Stand-in for the SolidWorks API type Edge: only the members SWXHelper calls (see README.md).
Namespace SolidWorks.Interop.sldworks
    Public Class Edge
    End Class
End Namespace
