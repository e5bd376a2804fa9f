' Stand-in for the SolidWorks API type MathPoint: only the members SWXHelper calls (see README.md).
Namespace SolidWorks.Interop.sldworks
    Public Class MathPoint
        ''' <summary>The coordinates x, y, z.</summary>
        Public Property ArrayData As Object
    End Class
End Namespace
