' Stand-in for the SolidWorks API type Gtol: only the members SWXHelper calls (see README.md).
Namespace SolidWorks.Interop.sldworks
    Public Class Gtol
        Public Function GetFrameValues(Optional arg1 As Object = Nothing) As Object
            Throw New NotImplementedException("Gtol.GetFrameValues")
        End Function
        Public Function GetAnnotation() As Object
            Throw New NotImplementedException("Gtol.GetAnnotation")
        End Function
        Public Function GetText(Optional arg1 As Object = Nothing) As Object
            Throw New NotImplementedException("Gtol.GetText")
        End Function
        Public Function SetText(Optional arg1 As Object = Nothing, Optional arg2 As Object = Nothing) As Object
            Throw New NotImplementedException("Gtol.SetText")
        End Function
        Public Function GetTextCount() As Object
            Throw New NotImplementedException("Gtol.GetTextCount")
        End Function
        Public Function GetTextAtIndex(Optional arg1 As Object = Nothing) As Object
            Throw New NotImplementedException("Gtol.GetTextAtIndex")
        End Function
    End Class
End Namespace
