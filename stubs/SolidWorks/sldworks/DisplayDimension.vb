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
            Return New Dimension(Element)
        End Function
        Public Function Inspection() As Boolean
            Return Flag(Element, "inspection")
        End Function
        ''' <summary>A text part (swDimensionTextParts_e: 1 prefix, 3 callout above ...): attribute textN.</summary>
        Public Function GetText(WhichText As Integer) As String
            Return If(CStr(Element.Attribute("text" & WhichText)), "")
        End Function
        Public Function SetText(WhichText As Integer, Text As String) As Integer
            Element.SetAttributeValue("text" & WhichText, Text)
            Return 0
        End Function
        Public Function GetNext() As Object
            Dim nxt = Element.ElementsAfterSelf("dimension").FirstOrDefault
            Return If(nxt Is Nothing, Nothing, New DisplayDimension(Doc, nxt, CStr(nxt.@name)))
        End Function
        ''' <summary>An overriding value, attribute override.</summary>
        Public Function GetOverride() As Boolean
            Return Element.Attribute("override") IsNot Nothing
        End Function
        Public Function GetOverrideValue() As Double
            Return CDbl(Element.@override)
        End Function
        Public Function GetAnnotation() As Object
            Return New Annotation(Doc, Element)
        End Function
        ''' <summary>Decimal places, attribute precision (default 2); tolprecision for the tolerance.</summary>
        Public Function GetPrimaryPrecision2() As Integer
            Return CInt(If(CStr(Element.@precision), "2"))
        End Function
        Public Function GetAlternatePrecision2() As Integer
            Return GetPrimaryPrecision2()
        End Function
        Public Function GetPrimaryTolPrecision2() As Integer
            Return CInt(If(CStr(Element.@tolprecision), "2"))
        End Function
        ''' <summary>As SelectByID2 names it: D1@Sketch1@Bracket.SLDPRT in a part, D1@Sketch1@Bracket-1@Frame in an assembly.</summary>
        Public Function GetNameForSelection() As String
            Return SelectionName
        End Function
    End Class
End Namespace
