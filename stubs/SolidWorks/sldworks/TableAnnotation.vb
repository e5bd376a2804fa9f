' Stand-in for the SolidWorks API type TableAnnotation: only the members SWXHelper calls (see README.md).
Namespace SolidWorks.Interop.sldworks
    Public Class TableAnnotation
        Inherits DocumentElement
        ''' <summary>
        ''' The table's element: &lt;table header="top|bottom"&gt; holding &lt;column type width
        ''' hidden&gt; and &lt;row height hidden&gt; elements, each row one &lt;cell&gt; per column
        ''' (cell text; font and points attributes for its text format); a BOM row lists its
        ''' &lt;component&gt; elements. Row and column indexes count hidden ones too, except Text2
        ''' with IncludeHidden False.
        ''' </summary>
        Friend Sub New(doc As ModelDoc2, element As XElement)
            MyBase.New(doc, element)
        End Sub

        Friend Function Columns() As List(Of XElement)
            Return Element.Elements("column").ToList
        End Function
        Friend Function Rows() As List(Of XElement)
            Return Element.Elements("row").ToList
        End Function
        Friend Function Cell(row As Integer, column As Integer) As XElement
            Return Rows()(row).Elements("cell").ElementAt(column)
        End Function
        Private Function HeaderRow() As Integer
            Return If(GetHeaderStyle() = swTableHeaderPosition_e.swTableHeader_Bottom, Rows.Count - 1, 0)
        End Function

        Public Function SetRowHeight(row As Integer, height As Double, options As Integer) As Boolean
            Rows()(row).SetAttributeValue("height", height)
            Return True
        End Function
        Public Function GeneralTableFeature() As Object
            Return New GeneralTableFeature(Doc, Element)
        End Function
        ''' <summary>Width in metres.</summary>
        Public Function SetColumnWidth(column As Integer, width As Double, options As Integer) As Boolean
            Columns()(column).SetAttributeValue("width", width)
            Return True
        End Function
        Public Function TotalColumnCount() As Integer
            Return Columns.Count
        End Function
        ''' <summary>swTableHeaderPosition_e: 1 top (the default), 2 bottom.</summary>
        Public Function GetHeaderStyle() As Integer
            Return If(CStr(Element.Attribute("header")) = "bottom", swTableHeaderPosition_e.swTableHeader_Bottom, swTableHeaderPosition_e.swTableHeader_Top)
        End Function
        Public Function TotalRowCount() As Integer
            Return Rows.Count
        End Function
        ''' <summary>The column's text in the header row.</summary>
        Public Function GetColumnTitle2(column As Integer, useComputedIndex As Boolean) As String
            Return Cell(HeaderRow, column).Value
        End Function
        Public Function RowHidden(row As Integer) As Boolean
            Return Flag(Rows()(row), "hidden")
        End Function
        ''' <summary>With IncludeHidden False the indexes count only rows and columns shown.</summary>
        Public Function Text2(row As Integer, column As Integer, includeHidden As Boolean) As String
            If includeHidden Then Return Text(row, column)
            Dim shownRow = Rows.Where(Function(r) Not Flag(r, "hidden")).ElementAt(row)
            Dim shownColumn = Columns.FindAll(Function(c) Not Flag(c, "hidden"))(column)
            Return shownRow.Elements("cell").ElementAt(Columns.IndexOf(shownColumn)).Value
        End Function
        ''' <summary>The columns shown (hidden ones left out).</summary>
        Public Function ColumnCount() As Integer
            Return Columns.Where(Function(c) Not Flag(c, "hidden")).Count
        End Function
        Public Function DeleteColumn2(column As Integer, deleteFromTable As Boolean) As Boolean
            Columns()(column).Remove()
            For Each r In Rows()
                r.Elements("cell").ElementAt(column).Remove()
            Next
            Return True
        End Function
        Public Function GetColumnWidth(column As Integer) As Double
            Return If(CType(Columns()(column).Attribute("width"), Double?), 0)
        End Function
        Public Function GetRowHeight(row As Integer) As Double
            Return If(CType(Rows()(row).Attribute("height"), Double?), 0)
        End Function
        ''' <summary>The cell's font and points, Century Gothic 10 where it names none.</summary>
        Public Function GetCellTextFormat(row As Integer, column As Integer) As TextFormat
            Dim c = Cell(row, column)
            Return New TextFormat With {.TypeFaceName = If(CStr(c.Attribute("font")), "Century Gothic"),
                                        .CharHeightInPts = CInt(Num(c, "points", 10))}
        End Function
        ''' <summary>
        ''' Where: swTableItemInsertPosition_e (1 first, 2 last, 3 before, 4 after Index). The new
        ''' column gets the title in the header row, empty cells and its neighbour's width.
        ''' </summary>
        Public Function InsertColumn2(where As Integer, index As Integer, title As String, widthStyle As Object) As Boolean
            Dim count = TotalColumnCount()
            Dim at As Integer
            Select Case where
                Case swTableItemInsertPosition_e.swTableItemInsertPosition_First : at = 0
                Case swTableItemInsertPosition_e.swTableItemInsertPosition_Last : at = count
                Case swTableItemInsertPosition_e.swTableItemInsertPosition_Before : at = index
                Case Else : at = index + 1
            End Select
            at = Math.Max(0, Math.Min(at, count))
            Dim cols = Columns()
            Dim column = New XElement("column", New XAttribute("width", GetColumnWidth(Math.Max(at - 1, 0))))
            If at = count Then cols.Last.AddAfterSelf(column) Else cols(at).AddBeforeSelf(column)
            Dim header = HeaderRow()
            Dim rowList = Rows()
            For r = 0 To rowList.Count - 1
                Dim newCell = New XElement("cell", If(r = header, title, ""))
                If at = count Then rowList(r).Elements("cell").Last.AddAfterSelf(newCell) Else rowList(r).Elements("cell").ElementAt(at).AddBeforeSelf(newCell)
            Next
            Return True
        End Function
        ''' <summary>A locked width does not follow the text (attribute locked="1").</summary>
        Public Function SetLockColumnWidth(column As Integer, lock As Boolean) As Boolean
            Columns()(column).SetAttributeValue("locked", If(lock, "1", Nothing))
            Return True
        End Function
        ''' <summary>UseDocFormat True drops the cell's own format, else Format's font and points are kept.</summary>
        Public Function SetCellTextFormat(row As Integer, column As Integer, useDocFormat As Boolean, format As TextFormat) As Boolean
            Dim c = Cell(row, column)
            c.SetAttributeValue("font", If(useDocFormat, Nothing, format.TypeFaceName))
            c.SetAttributeValue("points", If(useDocFormat, Nothing, format.CharHeightInPts))
            Return True
        End Function
        ''' <summary>The rows shown (hidden ones left out).</summary>
        Public Function RowCount() As Integer
            Return Rows.Where(Function(r) Not Flag(r, "hidden")).Count
        End Function
        Public Default Property [Text](row As Integer, column As Integer) As String
            Get
                Return Cell(row, column).Value
            End Get
            Set(value As String)
                Cell(row, column).Value = If(value, "")
            End Set
        End Property
        Public Property ColumnHidden(column As Integer) As Boolean
            Get
                Return Flag(Columns()(column), "hidden")
            End Get
            Set(value As Boolean)
                Columns()(column).SetAttributeValue("hidden", If(value, "1", Nothing))
            End Set
        End Property
    End Class
End Namespace
