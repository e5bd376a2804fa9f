' Stand-in for the SolidWorks API type DimensionTolerance: only the members SWXHelper calls (see README.md).
Namespace SolidWorks.Interop.sldworks
    Public Class DimensionTolerance
        Friend ReadOnly Element As XElement

        Friend Sub New(element As XElement)
            Me.Element = element
        End Sub

        Public Function GetHoleFitValue() As String
            Return If(CStr(Element.@holefit), "")
        End Function
        Public Function GetShaftFitValue() As String
            Return If(CStr(Element.@shaftfit), "")
        End Function
    End Class
End Namespace
