' Stand-in for the SolidWorks API type BomTableAnnotation: only the members SWXHelper calls (see README.md).
Namespace SolidWorks.Interop.sldworks
    Public Class BomTableAnnotation
        Inherits TableAnnotation
        Public Function GetComponents(Optional arg1 As Object = Nothing) As Object
            Throw New NotImplementedException("BomTableAnnotation.GetComponents")
        End Function
        Public Function GetColumnType(Optional arg1 As Object = Nothing) As Object
            Throw New NotImplementedException("BomTableAnnotation.GetColumnType")
        End Function
    End Class
End Namespace
