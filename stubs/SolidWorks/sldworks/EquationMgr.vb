' Stand-in for the SolidWorks API type EquationMgr: only the members SWXHelper calls (see README.md).
Namespace SolidWorks.Interop.sldworks
    Public Class EquationMgr
        Public Function GetCount() As Object
            Throw New NotImplementedException("EquationMgr.GetCount")
        End Function
        Public Function Equation(Optional arg1 As Object = Nothing) As Object
            Throw New NotImplementedException("EquationMgr.Equation")
        End Function
        Public Function [Delete](Optional arg1 As Object = Nothing) As Object
            Throw New NotImplementedException("EquationMgr.[Delete]")
        End Function
        Public Function EvaluateAll() As Object
            Throw New NotImplementedException("EquationMgr.EvaluateAll")
        End Function
        Public Function Add2(Optional arg1 As Object = Nothing, Optional arg2 As Object = Nothing, Optional arg3 As Object = Nothing) As Object
            Throw New NotImplementedException("EquationMgr.Add2")
        End Function
        Public Function Add3(Optional arg1 As Object = Nothing, Optional arg2 As Object = Nothing, Optional arg3 As Object = Nothing, Optional arg4 As Object = Nothing, Optional arg5 As Object = Nothing) As Object
            Throw New NotImplementedException("EquationMgr.Add3")
        End Function
    End Class
End Namespace
