' Stand-in for the SolidWorks API type Entity: only the members SWXHelper calls (see README.md).
Namespace SolidWorks.Interop.sldworks
    Public Class Entity
        Public Shadows Function [GetType]() As Integer
            Throw New NotImplementedException("Entity.GetType")
        End Function
    End Class
End Namespace
