' Stand-in for the SolidWorks API type DrawingComponent: only the members SWXHelper calls (see README.md).
Namespace SolidWorks.Interop.sldworks
    Public Class DrawingComponent
    End Class
End Namespace
