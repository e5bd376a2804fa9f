' Stand-in for the SolidWorks API type RefPlane: only the members SWXHelper calls (see README.md).
Namespace SolidWorks.Interop.sldworks
    Public Class RefPlane
        Public Function GetRefPlaneParams() As Object
            Throw New NotImplementedException("RefPlane.GetRefPlaneParams")
        End Function
    End Class
End Namespace
