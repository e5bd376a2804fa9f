' Stand-in for the SolidWorks API type DimensionTolerance: only the members SWXHelper calls (see README.md).
Namespace SolidWorks.Interop.sldworks
    Public Class DimensionTolerance
        Public Function GetHoleFitValue() As Object
            Throw New NotImplementedException("DimensionTolerance.GetHoleFitValue")
        End Function
        Public Function GetShaftFitValue() As Object
            Throw New NotImplementedException("DimensionTolerance.GetShaftFitValue")
        End Function
    End Class
End Namespace
