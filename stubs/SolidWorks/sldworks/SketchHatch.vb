' Stand-in for the SolidWorks API type SketchHatch: only the members SWXHelper calls (see README.md).
Namespace SolidWorks.Interop.sldworks
    Public Class SketchHatch
        Public Function Select4(Optional arg1 As Object = Nothing, Optional arg2 As Object = Nothing) As Object
            Throw New NotImplementedException("SketchHatch.Select4")
        End Function
        Public Function GetID() As Object
            Throw New NotImplementedException("SketchHatch.GetID")
        End Function
        Public Property Color As Object
        Public Property SolidFill As Object
    End Class
End Namespace
