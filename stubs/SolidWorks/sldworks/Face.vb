' Stand-in for the SolidWorks API type Face: only the members SWXHelper calls (see README.md).
Namespace SolidWorks.Interop.sldworks
    Public Class Face
        Public Function [Select](Optional arg1 As Object = Nothing) As Object
            Throw New NotImplementedException("Face.[Select]")
        End Function
        Public Function GetNextFace() As Object
            Throw New NotImplementedException("Face.GetNextFace")
        End Function
    End Class
End Namespace
