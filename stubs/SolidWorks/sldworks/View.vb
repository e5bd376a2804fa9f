' Stand-in for the SolidWorks API type View: only the members SWXHelper calls (see README.md).
Namespace SolidWorks.Interop.sldworks
    Public Class View
        Inherits DocumentElement
        ''' <summary>A drawing view &lt;view name model configuration scale&gt; of a sheet, or the
        ''' sheet itself (GetFirstView); display mode attributes: displaymode (swDisplayMode_e),
        ''' useparent, facetted (draft quality) and edges, each 0/1.</summary>
        Friend Sub New(doc As ModelDoc2, element As XElement)
            MyBase.New(doc, element)
        End Sub

        ''' <summary>After the sheet its first view, after a view the next one of its sheet.</summary>
        Public Function GetNextView() As View
            Dim el = If(Element.Name = "sheet", Element.Element("view"), Element.ElementsAfterSelf("view").FirstOrDefault)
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
        Public Function GetName2() As Object
            Throw New NotImplementedException("View.GetName2")
        End Function
        Public Function GetOutline() As Object
            Throw New NotImplementedException("View.GetOutline")
        End Function
        Public Property FocusLocked As Object
        Public Function [Type]() As Object
            Throw New NotImplementedException("View.[Type]")
        End Function
        Public Function GetSection() As Object
            Throw New NotImplementedException("View.GetSection")
        End Function
        Public Function SetKeepLinkedToBOM(Optional arg1 As Object = Nothing, Optional arg2 As Object = Nothing) As Object
            Throw New NotImplementedException("View.SetKeepLinkedToBOM")
        End Function
        Public Function GetFacettedHlrDisplay() As Object
            Throw New NotImplementedException("View.GetFacettedHlrDisplay")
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
        Public Property [Name] As Object
        Public Function SetName2(Optional arg1 As Object = Nothing) As Object
            Throw New NotImplementedException("View.SetName2")
        End Function
        Public Function ScaleRatio() As Object
            Throw New NotImplementedException("View.ScaleRatio")
        End Function
        Public Function UseParentScale() As Object
            Throw New NotImplementedException("View.UseParentScale")
        End Function
        Public Property UseSheetScale As Object
        ''' <summary>The first surface finish symbol &lt;sfsymbol&gt; of the view (or sheet).</summary>
        Public Function GetFirstSFSymbol() As SFSymbol
            Dim el = Element.Element("sfsymbol")
            Return If(el Is Nothing, Nothing, New SFSymbol(Doc, el))
        End Function
    End Class
End Namespace
