' Stand-in for the SolidWorks API type Dimension: only the members SWXHelper calls (see README.md).
Namespace SolidWorks.Interop.sldworks
    Public Class Dimension
        Public Function FullName() As Object
            Throw New NotImplementedException("Dimension.FullName")
        End Function
        Public Function SystemValue() As Object
            Throw New NotImplementedException("Dimension.SystemValue")
        End Function
        Public Function GetToleranceValues() As Object
            Throw New NotImplementedException("Dimension.GetToleranceValues")
        End Function
        Public Function GetToleranceType() As Object
            Throw New NotImplementedException("Dimension.GetToleranceType")
        End Function
        Public Function Tolerance() As Object
            Throw New NotImplementedException("Dimension.Tolerance")
        End Function
        Public Shadows Function [GetType]() As Integer
            Throw New NotImplementedException("Dimension.GetType")
        End Function
    End Class
End Namespace
