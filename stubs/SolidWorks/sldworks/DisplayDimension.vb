' Stand-in for the SolidWorks API type DisplayDimension: only the members SWXHelper calls (see README.md).
Namespace SolidWorks.Interop.sldworks
    Public Class DisplayDimension
        Inherits DocumentElement
        ''' <summary>A &lt;dimension&gt; of Doc, and the name by which it was selected in the active document.</summary>
        Friend ReadOnly SelectionName As String

        Friend Sub New(doc As ModelDoc2, element As XElement, selectionName As String)
            MyBase.New(doc, element)
            Me.SelectionName = selectionName
        End Sub

        Public Function GetDimension() As Object
            Throw New NotImplementedException("DisplayDimension.GetDimension")
        End Function
        Public Function Inspection() As Object
            Throw New NotImplementedException("DisplayDimension.Inspection")
        End Function
        Public Function GetText(Optional arg1 As Object = Nothing) As Object
            Throw New NotImplementedException("DisplayDimension.GetText")
        End Function
        Public Function SetText(Optional arg1 As Object = Nothing, Optional arg2 As Object = Nothing) As Object
            Throw New NotImplementedException("DisplayDimension.SetText")
        End Function
        Public Function GetNext() As Object
            Throw New NotImplementedException("DisplayDimension.GetNext")
        End Function
        Public Function GetOverride() As Object
            Throw New NotImplementedException("DisplayDimension.GetOverride")
        End Function
        Public Function GetOverrideValue() As Object
            Throw New NotImplementedException("DisplayDimension.GetOverrideValue")
        End Function
        Public Function GetAnnotation() As Object
            Throw New NotImplementedException("DisplayDimension.GetAnnotation")
        End Function
        Public Function GetPrimaryPrecision2() As Object
            Throw New NotImplementedException("DisplayDimension.GetPrimaryPrecision2")
        End Function
        Public Function GetAlternatePrecision2() As Object
            Throw New NotImplementedException("DisplayDimension.GetAlternatePrecision2")
        End Function
        Public Function GetPrimaryTolPrecision2() As Object
            Throw New NotImplementedException("DisplayDimension.GetPrimaryTolPrecision2")
        End Function
        ''' <summary>As SelectByID2 names it: D1@Sketch1@Bracket.SLDPRT in a part, D1@Sketch1@Bracket-1@Frame in an assembly.</summary>
        Public Function GetNameForSelection() As String
            Return SelectionName
        End Function
    End Class
End Namespace
