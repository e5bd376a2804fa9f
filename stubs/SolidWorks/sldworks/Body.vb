' Stand-in for the SolidWorks API type Body: only the members SWXHelper calls (see README.md).
Namespace SolidWorks.Interop.sldworks
    Public Class Body
        Public Function RemoveMaterialProperty(Optional arg1 As Object = Nothing, Optional arg2 As Object = Nothing) As Object
            Throw New NotImplementedException("Body.RemoveMaterialProperty")
        End Function
        Public Function GetFirstFace() As Object
            Throw New NotImplementedException("Body.GetFirstFace")
        End Function
    End Class
End Namespace
