' Stand-in for the SolidWorks API type SketchSegment: only the members SWXHelper calls (see README.md).
Namespace SolidWorks.Interop.sldworks
    Public Class SketchSegment
        Public Function [Select](Optional arg1 As Object = Nothing) As Object
            Throw New NotImplementedException("SketchSegment.[Select]")
        End Function
    End Class
End Namespace
