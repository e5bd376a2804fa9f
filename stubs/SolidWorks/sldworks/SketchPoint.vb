' Stand-in for the SolidWorks API type SketchPoint: only the members SWXHelper calls (see README.md).
Namespace SolidWorks.Interop.sldworks
    Public Class SketchPoint
    End Class
End Namespace
