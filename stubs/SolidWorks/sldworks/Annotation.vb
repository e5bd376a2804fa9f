' Stand-in for the SolidWorks API type Annotation: only the members SWXHelper calls (see README.md).
Namespace SolidWorks.Interop.sldworks
    Public Class Annotation
        Public Function GetPosition() As Object
            Throw New NotImplementedException("Annotation.GetPosition")
        End Function
        Public Function SetName(Optional arg1 As Object = Nothing) As Object
            Throw New NotImplementedException("Annotation.SetName")
        End Function
        Public Function SetPosition2(Optional arg1 As Object = Nothing, Optional arg2 As Object = Nothing, Optional arg3 As Object = Nothing) As Object
            Throw New NotImplementedException("Annotation.SetPosition2")
        End Function
        Public Function GetName() As Object
            Throw New NotImplementedException("Annotation.GetName")
        End Function
        Public Function GetTextFormat(Optional arg1 As Object = Nothing) As Object
            Throw New NotImplementedException("Annotation.GetTextFormat")
        End Function
        Public Function SetLeader2(Optional arg1 As Object = Nothing, Optional arg2 As Object = Nothing, Optional arg3 As Object = Nothing, Optional arg4 As Object = Nothing, Optional arg5 As Object = Nothing, Optional arg6 As Object = Nothing) As Object
            Throw New NotImplementedException("Annotation.SetLeader2")
        End Function
        Public Function SetPosition(Optional arg1 As Object = Nothing, Optional arg2 As Object = Nothing, Optional arg3 As Object = Nothing) As Object
            Throw New NotImplementedException("Annotation.SetPosition")
        End Function
        Public Function IsDangling() As Object
            Throw New NotImplementedException("Annotation.IsDangling")
        End Function
        Public Function Select3(Optional arg1 As Object = Nothing, Optional arg2 As Object = Nothing) As Object
            Throw New NotImplementedException("Annotation.Select3")
        End Function
        Public Function GetNext3() As Object
            Throw New NotImplementedException("Annotation.GetNext3")
        End Function
        Public Function SetTextFormat(Optional arg1 As Object = Nothing, Optional arg2 As Object = Nothing, Optional arg3 As Object = Nothing) As Object
            Throw New NotImplementedException("Annotation.SetTextFormat")
        End Function
    End Class
End Namespace
