' Stand-in for the SolidWorks API type View: only the members SWXHelper calls (see README.md).
Namespace SolidWorks.Interop.sldworks
    Public Class View
        Inherits DocumentElement
        ''' <summary>A drawing view &lt;view name model configuration scale&gt; of a sheet, or the
        ''' sheet itself (GetFirstView); display mode attributes: displaymode (swDisplayMode_e),
        ''' useparent, facetted (draft quality) and edges, each 0/1; also type (swDrawingViewTypes_e,
        ''' default 7), outline "x1 y1 x2 y2" (metres), usesheetscale, useparentscale, suppressed,
        ''' bom (the BOM it is linked to) and excludefasteners (section views).</summary>
        Friend Sub New(doc As ModelDoc2, element As XElement)
            MyBase.New(doc, element)
        End Sub

        ''' <summary>The sheet itself, as the first view of a sheet is.</summary>
        Private ReadOnly Property IsSheet As Boolean
            Get
                Return Element.Name.LocalName = "sheet"
            End Get
        End Property
        ''' <summary>The two numbers of a scale attribute such as scale="1 2"; Nothing without one.</summary>
        Private Shared Function Ratio(el As XElement) As Double()
            Return If(el.@scale Is Nothing, Nothing, Numbers(el.@scale))
        End Function

        ''' <summary>After the sheet its first view, after a view the next one of its sheet.</summary>
        Public Function GetNextView() As View
            Dim el = If(IsSheet, Element.Element("view"), Element.ElementsAfterSelf("view").FirstOrDefault)
            Return If(el Is Nothing, Nothing, New View(Doc, el))
        End Function
        ''' <summary>The model the view shows, loaded unseen when it is not open.</summary>
        Public Function ReferencedDocument() As ModelDoc2
            If Element.Attribute("model") Is Nothing Then Return Nothing
            Return SldWorks.Running.Reference(GetReferencedModelName)
        End Function
        ''' <summary>The full path of the model shown, "" for a sheet.</summary>
        Public Function GetReferencedModelName() As String
            Dim model = CStr(Element.Attribute("model"))
            Return If(model Is Nothing, "", ReferencedPath(Doc, model))
        End Function
        Public Function ReferencedConfiguration() As String
            Return If(CStr(Element.Attribute("configuration")), "")
        End Function
        ''' <summary>
        ''' The view's first dimension: &lt;dimension name="D1@Sketch1@Part.Part" value= (metres or
        ''' radians) angular="1" inspection="1" tolerance= (swTolType_e) tolmin= tolmax= text1=
        ''' (prefix) text3= (callout above) precision= tolprecision= x= y=/&gt;.
        ''' </summary>
        Public Function GetFirstDisplayDimension() As Object
            Dim first = Element.Elements("dimension").FirstOrDefault
            Return If(first Is Nothing, Nothing, New DisplayDimension(Doc, first, CStr(first.@name)))
        End Function
        Public Function GetDimensionCount() As Integer
            Return Element.Elements("dimension").Count
        End Function
        ''' <summary>
        ''' Geometric tolerances: &lt;gtol name= x= y= text= frame1="symbol|value|datum..." frame2=/&gt;.
        ''' </summary>
        Public Function GetGTolCount() As Integer
            Return Element.Elements("gtol").Count
        End Function
        Public Function GetGTols() As Object
            Dim all = Element.Elements("gtol").Select(Function(g) New Gtol(Doc, g)).ToArray
            Return If(all.Length = 0, Nothing, all)
        End Function
        Public Function Details() As Object
            Throw New NotImplementedException("View.Details")
        End Function
        Public Function GetName2() As String
            Return CStr(Element.Attribute("name"))
        End Function
        ''' <summary>xmin, ymin, xmax, ymax on the sheet in metres; the sheet's is its paper.</summary>
        Public Function GetOutline() As Object
            If IsSheet Then
                Dim size = Sheet.PaperSize(Element)
                Return New Double() {0, 0, size(0), size(1)}
            End If
            Return If(Element.@outline Is Nothing, New Double() {0, 0, 0, 0}, Numbers(Element.@outline))
        End Function
        ''' <summary>New notes go into the view while its focus is locked.</summary>
        Public Property FocusLocked As Boolean
            Get
                Return Doc.FocusView Is Element
            End Get
            Set(value As Boolean)
                If value Then
                    Doc.FocusView = Element
                ElseIf Doc.FocusView Is Element Then
                    Doc.FocusView = Nothing
                End If
            End Set
        End Property
        ''' <summary>swDrawingViewTypes_e: 1 the sheet, 2 section, 3 detail, 4 projected, 7 named.</summary>
        Public Function [Type]() As Integer
            If IsSheet Then Return 1
            Return CInt(Num(Element, "type", 7))
        End Function
        Public Function GetSection() As Object
            If [Type]() <> 2 Then Return Nothing
            Return New DrSection(Doc, Element)
        End Function
        ''' <summary>Keeps the view linked to the named BOM (or unlinks it); the sheet has no link.</summary>
        Public Function SetKeepLinkedToBOM(KeepLinked As Boolean, BomName As String) As Boolean
            If IsSheet Then Return False
            Element.SetAttributeValue("bom", If(KeepLinked, BomName, Nothing))
            Return True
        End Function
        ''' <summary>True in draft quality (facetted hidden-line removal).</summary>
        Public Function GetFacettedHlrDisplay() As Boolean
            Return Flag(Element, "facetted")
        End Function
        Public Function GetUseParentDisplayMode() As Boolean
            Return CStr(Element.@useparent) <> "0"
        End Function
        ''' <summary>swDisplayMode_e: 2 hidden lines removed is what a new view shows.</summary>
        Public Function GetDisplayMode() As Integer
            Return CInt(Num(Element, "displaymode", 2))
        End Function
        Public Function GetDisplayEdgesInShadedMode() As Boolean
            Return Flag(Element, "edges")
        End Function
        ''' <summary>Sets the view's display mode; facetted False makes it high quality.</summary>
        Public Function SetDisplayMode3(Optional useParent As Boolean = True, Optional mode As Integer = 2, Optional facetted As Boolean = False, Optional edges As Boolean = False) As Boolean
            SetFlag(Element, "useparent", useParent)
            Element.SetAttributeValue("displaymode", mode)
            SetFlag(Element, "facetted", facetted)
            SetFlag(Element, "edges", edges)
            Return True
        End Function
        Public Property [Name] As String
            Get
                Return GetName2()
            End Get
            Set(value As String)
                SetName2(value)
            End Set
        End Property
        ''' <summary>Renames the view; False when another view of the drawing has that name.</summary>
        Public Function SetName2(NewName As String) As Boolean
            Dim taken = Doc.Xml.Root.Elements("sheet").Elements("view").Any(Function(v) v IsNot Element AndAlso String.Equals(CStr(v.Attribute("name")), NewName, StringComparison.OrdinalIgnoreCase))
            If taken OrElse IsSheet Then Return False
            Element.SetAttributeValue("name", NewName)
            Return True
        End Function
        ''' <summary>The view's scale as two numbers, the sheet's own when it uses the sheet scale.</summary>
        Public Function ScaleRatio() As Object
            Dim sheetScale = If(Ratio(If(IsSheet, Element, Element.Parent)), {1.0, 1.0})
            If IsSheet OrElse UseSheetScale Then Return sheetScale
            Return If(Ratio(Element), sheetScale)
        End Function
        Public Function UseParentScale() As Boolean
            Return Flag(Element, "useparentscale")
        End Function
        ''' <summary>A view set to use the sheet scale takes the sheet's scale.</summary>
        Public Property UseSheetScale As Boolean
            Get
                Return Flag(Element, "usesheetscale")
            End Get
            Set(value As Boolean)
                If IsSheet Then Return
                If value Then Element.SetAttributeValue("scale", Element.Parent.Attribute("scale")?.Value)
                SetFlag(Element, "usesheetscale", value)
            End Set
        End Property
        ''' <summary>The first annotation of the view (or of the sheet), or Nothing.</summary>
        Public Function GetFirstAnnotation3() As Object
            Dim first = Element.Elements.FirstOrDefault(AddressOf IsAnnotation)
            Return If(first Is Nothing, Nothing, New Annotation(Doc, first))
        End Function
        Public Function GetFirstNote() As Object
            Dim first = Element.Element("note")
            Return If(first Is Nothing, Nothing, New Note(Doc, first))
        End Function
        ''' <summary>The first surface finish symbol &lt;sfsymbol&gt; of the view (or sheet).</summary>
        Public Function GetFirstSFSymbol() As SFSymbol
            Dim el = Element.Element("sfsymbol")
            Return If(el Is Nothing, Nothing, New SFSymbol(Doc, el))
        End Function
    End Class
End Namespace
