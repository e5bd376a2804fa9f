' Stand-in for the SolidWorks API type MathPoint: only the members SWXHelper calls (see README.md).
Namespace SolidWorks.Interop.sldworks
    Public Class MathPoint
    End Class
End Namespace
