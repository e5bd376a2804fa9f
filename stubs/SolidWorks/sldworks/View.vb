' Stand-in for the SolidWorks API type View: only the members SWXHelper calls (see README.md).
Namespace SolidWorks.Interop.sldworks
    ''' <summary>
    ''' A drawing view: the sheet itself (the first view of a sheet) or one of its
    ''' &lt;view name= type= model= configuration= scale="1 2" outline="x1 y1 x2 y2"&gt; elements.
    ''' type is swDrawingViewTypes_e (default 7, a named model view); model is the referenced
    ''' document, relative to the drawing's folder. Further attributes: usesheetscale,
    ''' useparentscale, suppressed, bom (the BOM it is kept linked to), displaymode, useparent,
    ''' draft (facetted, draft quality), shadededges (flags "1"), excludefasteners (section views).
    ''' Its annotations (notes, dimensions) are its child elements.
    ''' </summary>
    Public Class View
        Friend ReadOnly Doc As ModelDoc2
        Friend ReadOnly Xml As XElement

        Friend Sub New(doc As ModelDoc2, xml As XElement)
            Me.Doc = doc
            Me.Xml = xml
        End Sub

        Private ReadOnly Property IsSheet As Boolean
            Get
                Return Xml.Name.LocalName = "sheet"
            End Get
        End Property

        Public Function GetNextView() As Object
            Dim [next] = If(IsSheet, Xml.Element("view"), Xml.ElementsAfterSelf("view").FirstOrDefault)
            Return If([next] Is Nothing, Nothing, New View(Doc, [next]))
        End Function
        ''' <summary>The model the view shows, opened (not activated) when it is not open yet.</summary>
        Public Function ReferencedDocument() As Object
            Dim model = CStr(Xml.Attribute("model"))
            If String.IsNullOrEmpty(model) Then Return Nothing
            Dim folder = IO.Path.GetDirectoryName(NativePath(Doc.PathName))
            Return SldWorks.Running.Reference(IO.Path.Combine(folder, NativePath(model)))
        End Function
        Public Function ReferencedConfiguration() As String
            Return If(CStr(Xml.Attribute("configuration")), "")
        End Function
        Public Function GetFirstDisplayDimension() As Object
            Throw New NotImplementedException("View.GetFirstDisplayDimension")
        End Function
        Public Function GetDimensionCount() As Object
            Throw New NotImplementedException("View.GetDimensionCount")
        End Function
        Public Function GetGTolCount() As Object
            Throw New NotImplementedException("View.GetGTolCount")
        End Function
        Public Function GetGTols() As Object
            Throw New NotImplementedException("View.GetGTols")
        End Function
        Public Function Details() As Object
            Throw New NotImplementedException("View.Details")
        End Function
        Public Function GetName2() As String
            Return CStr(Xml.Attribute("name"))
        End Function
        ''' <summary>xmin, ymin, xmax, ymax on the sheet in metres; the sheet's is its paper.</summary>
        Public Function GetOutline() As Object
            If IsSheet Then
                Dim size = New Sheet(Doc, Xml).Size()
                Return New Double() {0, 0, size(0), size(1)}
            End If
            Return If(Numbers(Xml, "outline"), New Double() {0, 0, 0, 0})
        End Function
        ''' <summary>New notes go into the view while its focus is locked.</summary>
        Public Property FocusLocked As Boolean
            Get
                Return Doc.FocusView Is Xml
            End Get
            Set(value As Boolean)
                If value Then
                    Doc.FocusView = Xml
                ElseIf Doc.FocusView Is Xml Then
                    Doc.FocusView = Nothing
                End If
            End Set
        End Property
        ''' <summary>swDrawingViewTypes_e: 1 the sheet, 2 section, 3 detail, 4 projected, 7 named.</summary>
        Public Function [Type]() As Integer
            If IsSheet Then Return 1
            Return CInt(Number(Xml, "type", 7))
        End Function
        Public Function GetSection() As Object
            If [Type]() <> 2 Then Return Nothing
            Return New DrSection(Xml)
        End Function
        ''' <summary>Keeps the view linked to the named BOM (or unlinks it); the sheet has no link.</summary>
        Public Function SetKeepLinkedToBOM(KeepLinked As Boolean, BomName As String) As Boolean
            If IsSheet Then Return False
            Xml.SetAttributeValue("bom", If(KeepLinked, BomName, Nothing))
            Return True
        End Function
        ''' <summary>True in draft quality (facetted hidden-line removal).</summary>
        Public Function GetFacettedHlrDisplay() As Boolean
            Return Flag(Xml, "draft")
        End Function
        Public Function GetUseParentDisplayMode() As Boolean
            Return Xml.Attribute("useparent") Is Nothing OrElse Flag(Xml, "useparent")
        End Function
        ''' <summary>swDisplayMode_e, default 3 (hidden lines removed).</summary>
        Public Function GetDisplayMode() As Integer
            Return CInt(Number(Xml, "displaymode", 3))
        End Function
        Public Function GetDisplayEdgesInShadedMode() As Boolean
            Return Flag(Xml, "shadededges")
        End Function
        Public Function SetDisplayMode3(UseParent As Boolean, Mode As Integer, Facetted As Boolean, Edges As Boolean) As Boolean
            Xml.SetAttributeValue("useparent", If(UseParent, "1", "0"))
            Xml.SetAttributeValue("displaymode", Mode)
            SetFlag(Xml, "draft", Facetted)
            SetFlag(Xml, "shadededges", Edges)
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
            Dim taken = Doc.Xml.Root.Elements("sheet").Elements("view").Any(Function(v) v IsNot Xml AndAlso String.Equals(CStr(v.Attribute("name")), NewName, StringComparison.OrdinalIgnoreCase))
            If taken OrElse IsSheet Then Return False
            Xml.SetAttributeValue("name", NewName)
            Return True
        End Function
        ''' <summary>The view's scale as two numbers, the sheet's own when it uses the sheet scale.</summary>
        Public Function ScaleRatio() As Object
            Dim sheet = New Sheet(Doc, If(IsSheet, Xml, Xml.Parent))
            If IsSheet OrElse UseSheetScale Then Return sheet.ScaleRatio()
            Return If(Numbers(Xml, "scale"), sheet.ScaleRatio())
        End Function
        Public Function UseParentScale() As Boolean
            Return Flag(Xml, "useparentscale")
        End Function
        ''' <summary>A view set to use the sheet scale takes the sheet's scale.</summary>
        Public Property UseSheetScale As Boolean
            Get
                Return Flag(Xml, "usesheetscale")
            End Get
            Set(value As Boolean)
                If IsSheet Then Return
                If value Then Xml.SetAttributeValue("scale", Xml.Parent.Attribute("scale")?.Value)
                SetFlag(Xml, "usesheetscale", value)
            End Set
        End Property
        ''' <summary>The first annotation of the view (or of the sheet), or Nothing.</summary>
        Public Function GetFirstAnnotation3() As Object
            Dim first = Xml.Elements.FirstOrDefault(AddressOf IsAnnotation)
            Return If(first Is Nothing, Nothing, New Annotation(Doc, first))
        End Function
        Public Function GetFirstNote() As Object
            Dim first = Xml.Element("note")
            Return If(first Is Nothing, Nothing, New Note(Doc, first))
        End Function
    End Class
End Namespace
