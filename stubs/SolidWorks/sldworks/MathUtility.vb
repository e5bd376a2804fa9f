' Stand-in for the SolidWorks API type MathUtility: only the members SWXHelper calls (see README.md).
Namespace SolidWorks.Interop.sldworks
    Public Class MathUtility
        Public Function CreatePoint(Optional arg1 As Object = Nothing) As Object
            Throw New NotImplementedException("MathUtility.CreatePoint")
        End Function
    End Class
End Namespace
