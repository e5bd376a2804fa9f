' Stand-in for the SolidWorks API type DrawingDoc: only the members SWXHelper calls (see README.md).
Namespace SolidWorks.Interop.sldworks
    Public Class DrawingDoc
        Inherits ModelDoc2
        ''' <summary>A general table of that size on the current sheet at X, Y: &lt;table type="general"
        ''' name x y&gt; with empty columns and rows as a BOM's table has (TableAnnotation.vb).</summary>
        Public Function InsertTableAnnotation2(UseAnchorPoint As Boolean, X As Double, Y As Double, AnchorType As Integer, TableTemplate As String, Rows As Integer, Columns As Integer) As TableAnnotation
            Dim n = Xml.Root.Descendants("table").Count + 1
            Dim table = New XElement("table", New XAttribute("type", "general"), New XAttribute("name", "General Table" & n))
            SetNum(table, "x", X)
            SetNum(table, "y", Y)
            For c = 1 To Columns
                table.Add(New XElement("column"))
            Next
            For r = 1 To Rows
                table.Add(New XElement("row", Enumerable.Range(1, Columns).Select(Function(i) New XElement("cell"))))
            Next
            SheetElement.Add(table)
            Return New TableAnnotation(Me, table)
        End Function
        ''' <summary>The feature of that name on any level, or Nothing.</summary>
        Public Function FeatureByName(name As String) As Feature
            Return Feature.Make(Me, FeatureElements.FirstOrDefault(Function(f) CStr(f.@name) = name))
        End Function
        ''' <summary>
        ''' One array per &lt;sheet&gt;: the sheet's own view first, then its &lt;view&gt;s.
        ''' </summary>
        Public Function GetViews() As Object()
            Return Sheets.Select(
                Function(s) CObj((New XElement() {s}).Concat(s.Elements("view")).Select(Function(v) New View(Me, v)).ToArray)).ToArray
        End Function
        ''' <summary>Hides the selected views (suppressed="1").</summary>
        Public Function SuppressView() As Boolean
            Return SetSuppressed(True)
        End Function
        Public Function UnsuppressView() As Boolean
            Return SetSuppressed(False)
        End Function
        Private Function SetSuppressed(value As Boolean) As Boolean
            Dim views = Selection.OfType(Of XElement).Where(Function(el) el.Name.LocalName = "view").ToList
            For Each view In views
                SetFlag(view, "suppressed", value)
            Next
            Return views.Count > 0
        End Function
        Public Function Item(Optional arg1 As Object = Nothing) As Object
            Throw New NotImplementedException("DrawingDoc.Item")
        End Function
    End Class
End Namespace
