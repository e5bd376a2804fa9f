' Stand-in for the SolidWorks API type SFSymbol: only the members SWXHelper calls (see README.md).
Namespace SolidWorks.Interop.sldworks
    ''' <summary>
    ''' A surface finish symbol &lt;sfsymbol name type x y allowance other method sampling maxrough
    ''' minrough spacing font points&gt; of a view or sheet (see ModelDoc2.InsertSurfaceFinishSymbol2).
    ''' </summary>
    Public Class SFSymbol
        Inherits DocumentElement
        Friend Sub New(doc As ModelDoc2, element As XElement)
            MyBase.New(doc, element)
        End Sub

        ''' <summary>swSFSymType_e: 0 basic, 1 machining required, 2 machining prohibited.</summary>
        Public Function GetSymbolType() As Integer
            Return CInt(Num(Element, "type", 0))
        End Function
        ''' <summary>One text of the symbol, by swSurfaceFinishSymbolText_e.</summary>
        Public Function GetText(which As swSurfaceFinishSymbolText_e) As String
            Dim attribute As String
            Select Case which
                Case swSurfaceFinishSymbolText_e.swSFSymbolMaterialRemovalAllowance : attribute = "allowance"
                Case swSurfaceFinishSymbolText_e.swSFSymbolOtherRoughnessValue : attribute = "other"
                Case swSurfaceFinishSymbolText_e.swSFSymbolProductionMethod : attribute = "method"
                Case swSurfaceFinishSymbolText_e.swSFSymbolSamplingLength : attribute = "sampling"
                Case swSurfaceFinishSymbolText_e.swSFSymbolMaximumRoughness : attribute = "maxrough"
                Case swSurfaceFinishSymbolText_e.swSFSymbolMinimumRoughness : attribute = "minrough"
                Case Else : attribute = "spacing"
            End Select
            Return If(CStr(Element.Attribute(attribute)), "")
        End Function
        Public Function GetAnnotation() As Annotation
            Return New Annotation(Doc, Element)
        End Function
        ''' <summary>The next symbol of the same view or sheet.</summary>
        Public Function GetNext() As SFSymbol
            Dim el = Element.ElementsAfterSelf("sfsymbol").FirstOrDefault
            Return If(el Is Nothing, Nothing, New SFSymbol(Doc, el))
        End Function
    End Class
End Namespace
