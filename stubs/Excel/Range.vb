' Stand-in for Excel's interop (Microsoft.Office.Interop.Excel), handing on to ClosedXML: a range
' of cells, its Borders and a Border.
'
' A Range is a rectangle (first and last row and column) of a worksheet; values and formats go
' straight into the ClosedXML sheet. Values are written as Excel takes values from code: text
' that reads as a number (in the current culture) becomes a number, Nothing leaves the cell
' empty. Most of SWXHelper's calls here are late bound (With xlApp.ActiveSheet …), so the
' parameter names are Excel's (RowAbsolute:=, ColumnAbsolute:=) and the numbers are taken from
' any numeric or enum type.
Imports System.Globalization
Imports System.Runtime.InteropServices
Imports ClosedXML.Excel

Namespace Microsoft.Office.Interop.Excel

    ''' <summary>What For Each and a single index go through: cells, or whole columns (Range.Columns).</summary>
    Friend Enum RangeKind
        Cells
        Columns
    End Enum

    Public Class Range
        Implements IEnumerable

        Friend Const MaxRow As Integer = 1048576
        Friend Const MaxColumn As Integer = 16384

        Friend ReadOnly Ws As Worksheet
        Friend ReadOnly Row1, Col1, Row2, Col2 As Integer
        Private ReadOnly _kind As RangeKind

        Friend Sub New(ws As Worksheet, row1 As Integer, col1 As Integer, row2 As Integer, col2 As Integer, kind As RangeKind)
            If row1 < 1 OrElse col1 < 1 OrElse row2 > MaxRow OrElse col2 > MaxColumn OrElse row2 < row1 OrElse col2 < col1 Then
                Throw New COMException("The range lies outside the worksheet.")
            End If
            Me.Ws = ws
            Me.Row1 = row1
            Me.Col1 = col1
            Me.Row2 = row2
            Me.Col2 = col2
            _kind = kind
        End Sub

        Private ReadOnly Property Width As Integer
            Get
                Return Col2 - Col1 + 1
            End Get
        End Property

        Private ReadOnly Property XLRange As IXLRange
            Get
                Return Ws.Sheet.Range(Row1, Col1, Row2, Col2)
            End Get
        End Property

        ''' <summary>
        ''' A cell counted from this range's top left corner: Item(row, column), the column as a
        ''' number or letters ("C"); Item(n) alone counts the cells row by row, or on a Columns
        ''' range picks the n-th column. Returns a Range, as Object like Excel's default member,
        ''' so that Cells(r, c).Resize(n) = … is a late-bound assignment as in Excel.
        ''' </summary>
        Default Public ReadOnly Property Item(RowIndex As Object, Optional ColumnIndex As Object = Nothing) As Object
            Get
                If ColumnIndex Is Nothing Then
                    Dim n = ToColumnNumber(RowIndex)
                    If _kind = RangeKind.Columns Then
                        Return New Range(Ws, Row1, Col1 + n - 1, Row2, Col1 + n - 1, RangeKind.Cells)
                    End If
                    Dim r = Row1 + (n - 1) \ Width
                    Dim c = Col1 + (n - 1) Mod Width
                    Return New Range(Ws, r, c, r, c, RangeKind.Cells)
                End If
                Dim row = Row1 + Convert.ToInt32(RowIndex, CultureInfo.InvariantCulture) - 1
                Dim col = Col1 + ToColumnNumber(ColumnIndex) - 1
                Return New Range(Ws, row, col, row, col, RangeKind.Cells)
            End Get
        End Property

        ''' <summary>
        ''' The range from the same top left cell with RowSize rows and ColumnSize columns (either
        ''' left out keeps this range's size). Assigning to it sets the resized range's Value,
        ''' which is what Excel does with Range.Resize(n) = values; hence Object and a setter.
        ''' </summary>
        Public Property Resize(Optional RowSize As Object = Nothing, Optional ColumnSize As Object = Nothing) As Object
            Get
                Return Resized(RowSize, ColumnSize)
            End Get
            Set(value As Object)
                Resized(RowSize, ColumnSize).Value = value
            End Set
        End Property

        Private Function Resized(rowSize As Object, columnSize As Object) As Range
            Dim rows = If(rowSize Is Nothing, Row2 - Row1 + 1, Convert.ToInt32(rowSize, CultureInfo.InvariantCulture))
            Dim cols = If(columnSize Is Nothing, Width, Convert.ToInt32(columnSize, CultureInfo.InvariantCulture))
            Return New Range(Ws, Row1, Col1, Row1 + rows - 1, Col1 + cols - 1, RangeKind.Cells)
        End Function

        ''' <summary>
        ''' The values. Setting: a single value fills every cell; a two-dimensional array is laid
        ''' on the range from its top left (a one-dimensional array counts as one row); an array
        ''' of one row or column is repeated across a larger range, other cells beyond the array
        ''' get #N/A, as in Excel. Getting: the value of a single cell, else a 2-D array from 1.
        ''' </summary>
        Public Property Value As Object
            Get
                If Row1 = Row2 AndAlso Col1 = Col2 Then Return FromCell(Ws.Sheet.Cell(Row1, Col1).Value)
                Dim result = Array.CreateInstance(GetType(Object), New Integer() {Row2 - Row1 + 1, Width}, New Integer() {1, 1})
                For r = Row1 To Row2
                    For c = Col1 To Col2
                        result.SetValue(FromCell(Ws.Sheet.Cell(r, c).Value), r - Row1 + 1, c - Col1 + 1)
                    Next
                Next
                Return result
            End Get
            Set(value As Object)
                Dim values = TryCast(value, Array)
                If values Is Nothing Then
                    Dim one = ToCell(value)
                    For r = Row1 To Row2
                        For c = Col1 To Col2
                            Ws.Sheet.Cell(r, c).Value = one
                        Next
                    Next
                Else
                    If values.Rank > 2 Then Throw New COMException("Value takes a one- or two-dimensional array.")
                    Dim rows = If(values.Rank = 1, 1, values.GetLength(0))
                    Dim cols = If(values.Rank = 1, values.Length, values.GetLength(values.Rank - 1))
                    For r = 0 To Row2 - Row1
                        For c = 0 To Col2 - Col1
                            Dim i = If(rows = 1, 0, r)
                            Dim j = If(cols = 1, 0, c)
                            Dim cellValue As XLCellValue
                            If i >= rows OrElse j >= cols Then
                                cellValue = XLError.NoValueAvailable
                            ElseIf values.Rank = 1 Then
                                cellValue = ToCell(values.GetValue(values.GetLowerBound(0) + j))
                            Else
                                cellValue = ToCell(values.GetValue(values.GetLowerBound(0) + i, values.GetLowerBound(1) + j))
                            End If
                            Ws.Sheet.Cell(Row1 + r, Col1 + c).Value = cellValue
                        Next
                    Next
                End If
                Ws.Parent.Changed = True
            End Set
        End Property

        ''' <summary>"$A$1" or "$A$1:$F$4"; RowAbsolute/ColumnAbsolute False drop the "$".</summary>
        Public ReadOnly Property Address(Optional RowAbsolute As Object = True, Optional ColumnAbsolute As Object = True) As String
            Get
                Dim rowMark = If(CBool(RowAbsolute), "$", "")
                Dim colMark = If(CBool(ColumnAbsolute), "$", "")
                Dim first = colMark & ColumnLetters(Col1) & rowMark & Row1
                If Row1 = Row2 AndAlso Col1 = Col2 Then Return first
                ' Excel writes whole columns as "$C:$C" and whole rows as "$2:$2", but this stub
                ' always writes both corner cells, so an EntireColumn range reads
                ' "$C$1:$C$1048576".
                Return first & ":" & colMark & ColumnLetters(Col2) & rowMark & Row2
            End Get
        End Property

        ''' <summary>The columns of this range: For Each gives one column after the other; Columns(n) one of them.</summary>
        Public ReadOnly Property Columns As Range
            Get
                Return New Range(Ws, Row1, Col1, Row2, Col2, RangeKind.Columns)
            End Get
        End Property

        ''' <summary>The whole sheet columns this range lies in.</summary>
        Public ReadOnly Property EntireColumn As Range
            Get
                Return New Range(Ws, 1, Col1, MaxRow, Col2, RangeKind.Cells)
            End Get
        End Property

        ''' <summary>Fits the widths of whole columns to their contents (ClosedXML AdjustToContents).</summary>
        Public Function AutoFit() As Object
            ' Excel's AutoFit also works on whole rows (Rows(…).AutoFit), and it fits the Columns
            ' of a partial range such as Range("A1:E1").Columns to those cells alone. This stub
            ' throws unless the range spans every row, and then it always fits to the whole
            ' column.
            If Row1 <> 1 OrElse Row2 <> MaxRow Then Throw New COMException("AutoFit method of Range class failed: the range is no whole column.")
            For c = Col1 To Col2
                Ws.Sheet.Column(c).AdjustToContents()
            Next
            Ws.Parent.Changed = True
            Return True
        End Function

        ''' <summary>Width of the columns in characters of the standard font (that of the first column when read).</summary>
        Public Property ColumnWidth As Object
            Get
                ' When the columns of the range differ in width, Excel reads ColumnWidth as Null.
                ' This stub always gives the first column's width and never Null.
                Return Ws.Sheet.Column(Col1).Width
            End Get
            Set(value As Object)
                For c = Col1 To Col2
                    Ws.Sheet.Column(c).Width = Convert.ToDouble(value, CultureInfo.InvariantCulture)
                Next
                Ws.Parent.Changed = True
            End Set
        End Property

        ''' <summary>Height of the rows in points.</summary>
        Public Property RowHeight As Object
            Get
                ' When the rows of the range differ in height, Excel reads RowHeight as Null. This
                ' stub always gives the first row's height and never Null.
                Return Ws.Sheet.Row(Row1).Height
            End Get
            Set(value As Object)
                For r = Row1 To Row2
                    Ws.Sheet.Row(r).Height = Convert.ToDouble(value, CultureInfo.InvariantCulture)
                Next
                Ws.Parent.Changed = True
            End Set
        End Property

        ''' <summary>An XlHAlign value (-4108 centred, …).</summary>
        Public Property HorizontalAlignment As Object
            Get
                Select Case FirstCellAlignment.Horizontal
                    Case XLAlignmentHorizontalValues.Center : Return XlHAlign.xlHAlignCenter
                    Case XLAlignmentHorizontalValues.CenterContinuous : Return XlHAlign.xlHAlignCenterAcrossSelection
                    Case XLAlignmentHorizontalValues.Distributed : Return XlHAlign.xlHAlignDistributed
                    Case XLAlignmentHorizontalValues.Fill : Return XlHAlign.xlHAlignFill
                    Case XLAlignmentHorizontalValues.Justify : Return XlHAlign.xlHAlignJustify
                    Case XLAlignmentHorizontalValues.Left : Return XlHAlign.xlHAlignLeft
                    Case XLAlignmentHorizontalValues.Right : Return XlHAlign.xlHAlignRight
                    Case Else : Return XlHAlign.xlHAlignGeneral
                End Select
            End Get
            Set(value As Object)
                Dim align As XLAlignmentHorizontalValues
                Select Case CType(Convert.ToInt32(value, CultureInfo.InvariantCulture), XlHAlign)
                    Case XlHAlign.xlHAlignCenter : align = XLAlignmentHorizontalValues.Center
                    Case XlHAlign.xlHAlignCenterAcrossSelection : align = XLAlignmentHorizontalValues.CenterContinuous
                    Case XlHAlign.xlHAlignDistributed : align = XLAlignmentHorizontalValues.Distributed
                    Case XlHAlign.xlHAlignFill : align = XLAlignmentHorizontalValues.Fill
                    Case XlHAlign.xlHAlignGeneral : align = XLAlignmentHorizontalValues.General
                    Case XlHAlign.xlHAlignJustify : align = XLAlignmentHorizontalValues.Justify
                    Case XlHAlign.xlHAlignLeft : align = XLAlignmentHorizontalValues.Left
                    Case XlHAlign.xlHAlignRight : align = XLAlignmentHorizontalValues.Right
                    Case Else : Throw New COMException("Unable to set the HorizontalAlignment property of the Range class.")
                End Select
                XLRange.Style.Alignment.Horizontal = align
                Ws.Parent.Changed = True
            End Set
        End Property

        ''' <summary>An XlVAlign value (-4108 centred, …).</summary>
        Public Property VerticalAlignment As Object
            Get
                Select Case FirstCellAlignment.Vertical
                    Case XLAlignmentVerticalValues.Center : Return XlVAlign.xlVAlignCenter
                    Case XLAlignmentVerticalValues.Distributed : Return XlVAlign.xlVAlignDistributed
                    Case XLAlignmentVerticalValues.Justify : Return XlVAlign.xlVAlignJustify
                    Case XLAlignmentVerticalValues.Top : Return XlVAlign.xlVAlignTop
                    Case Else : Return XlVAlign.xlVAlignBottom
                End Select
            End Get
            Set(value As Object)
                Dim align As XLAlignmentVerticalValues
                Select Case CType(Convert.ToInt32(value, CultureInfo.InvariantCulture), XlVAlign)
                    Case XlVAlign.xlVAlignBottom : align = XLAlignmentVerticalValues.Bottom
                    Case XlVAlign.xlVAlignCenter : align = XLAlignmentVerticalValues.Center
                    Case XlVAlign.xlVAlignDistributed : align = XLAlignmentVerticalValues.Distributed
                    Case XlVAlign.xlVAlignJustify : align = XLAlignmentVerticalValues.Justify
                    Case XlVAlign.xlVAlignTop : align = XLAlignmentVerticalValues.Top
                    Case Else : Throw New COMException("Unable to set the VerticalAlignment property of the Range class.")
                End Select
                XLRange.Style.Alignment.Vertical = align
                Ws.Parent.Changed = True
            End Set
        End Property

        Public Property WrapText As Object
            Get
                Return FirstCellAlignment.WrapText
            End Get
            Set(value As Object)
                XLRange.Style.Alignment.WrapText = CBool(value)
                Ws.Parent.Changed = True
            End Set
        End Property

        ''' <summary>Text rotation: degrees from -90 to 90, or an XlOrientation value.</summary>
        Public Property Orientation As Object
            Get
                Dim rotation = FirstCellAlignment.TextRotation
                If rotation = 255 Then Return XlOrientation.xlVertical
                If rotation > 90 Then Return 90 - rotation
                Return rotation
            End Get
            Set(value As Object)
                Dim degrees = Convert.ToInt32(value, CultureInfo.InvariantCulture)
                Dim rotation As Integer
                Select Case degrees
                    Case XlOrientation.xlHorizontal : rotation = 0
                    Case XlOrientation.xlVertical : rotation = 255
                    Case XlOrientation.xlUpward : rotation = 90
                    Case XlOrientation.xlDownward : rotation = 180
                    Case -90 To -1 : rotation = 90 - degrees
                    Case 0 To 90 : rotation = degrees
                    Case Else : Throw New COMException("Unable to set the Orientation property of the Range class.")
                End Select
                XLRange.Style.Alignment.TextRotation = rotation
                Ws.Parent.Changed = True
            End Set
        End Property

        ''' <summary>Kept only: Open XML has no place for it outside distributed alignment.</summary>
        Public Property AddIndent As Object = False

        Public Property IndentLevel As Object
            Get
                Return FirstCellAlignment.Indent
            End Get
            Set(value As Object)
                XLRange.Style.Alignment.Indent = Convert.ToInt32(value, CultureInfo.InvariantCulture)
                Ws.Parent.Changed = True
            End Set
        End Property

        Public Property ShrinkToFit As Object
            Get
                Return FirstCellAlignment.ShrinkToFit
            End Get
            Set(value As Object)
                XLRange.Style.Alignment.ShrinkToFit = CBool(value)
                Ws.Parent.Changed = True
            End Set
        End Property

        ''' <summary>True merges the range into one cell; False undoes merged cells in it.</summary>
        Public Property MergeCells As Object
            Get
                Return Ws.Sheet.Cell(Row1, Col1).IsMerged()
            End Get
            Set(value As Object)
                If CBool(value) Then
                    XLRange.Merge()
                Else
                    XLRange.Unmerge()
                End If
                Ws.Parent.Changed = True
            End Set
        End Property

        ''' <summary>Borders(XlBordersIndex) through the collection's default Item.</summary>
        Public ReadOnly Property Borders As Borders
            Get
                Return New Borders(Me)
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Dim parts As New List(Of Range)
            If _kind = RangeKind.Columns Then
                For c = Col1 To Col2
                    parts.Add(New Range(Ws, Row1, c, Row2, c, RangeKind.Cells))
                Next
            Else
                For r = Row1 To Row2
                    For c = Col1 To Col2
                        parts.Add(New Range(Ws, r, c, r, c, RangeKind.Cells))
                    Next
                Next
            End If
            Return parts.GetEnumerator()
        End Function

        ''' <summary>
        ''' When the cells of the range differ, Excel reads alignment, wrap, indent, shrink,
        ''' orientation and MergeCells as Null. Here every getter built on the top left cell
        ''' (MergeCells too) gives that cell's setting and never Null.
        ''' </summary>
        Private ReadOnly Property FirstCellAlignment As IXLAlignment
            Get
                Return Ws.Sheet.Cell(Row1, Col1).Style.Alignment
            End Get
        End Property

        ''' <summary>A value from code as Excel stores it.</summary>
        Friend Shared Function ToCell(value As Object) As XLCellValue
            If value Is Nothing OrElse TypeOf value Is DBNull Then Return Blank.Value
            If TypeOf value Is String Then
                Dim number As Double
                ' Excel treats an assigned string as typed input, so text such as "=A1*2" becomes
                ' a formula and a date or percentage becomes a number. This stub turns only plain
                ' numbers into numbers and keeps every other string as text.
                If Double.TryParse(CStr(value), NumberStyles.Float, CultureInfo.CurrentCulture, number) AndAlso Not Double.IsNaN(number) AndAlso Not Double.IsInfinity(number) Then Return number
                Return CStr(value)
            End If
            If TypeOf value Is Char Then Return CStr(value)
            If TypeOf value Is [Enum] Then Return Convert.ToDouble(value, CultureInfo.InvariantCulture)
            Return XLCellValue.FromObject(value, CultureInfo.CurrentCulture)
        End Function

        Private Shared Function FromCell(value As XLCellValue) As Object
            Select Case value.Type
                Case XLDataType.Blank : Return Nothing
                Case XLDataType.Boolean : Return value.GetBoolean()
                Case XLDataType.Number : Return value.GetNumber()
                Case XLDataType.DateTime : Return value.GetDateTime()
                Case XLDataType.TimeSpan : Return value.GetTimeSpan()
                ' Excel returns an error cell's value as an Integer error code. This stub returns
                ' the error's text instead, so code testing for the error code will not see it.
                Case Else : Return value.ToString(CultureInfo.CurrentCulture)
            End Select
        End Function

        ''' <summary>A column number, or column letters such as "C" or "AB", as a number from 1.</summary>
        Friend Shared Function ToColumnNumber(index As Object) As Integer
            Dim text = TryCast(index, String)
            If text Is Nothing OrElse IsNumeric(text) Then Return Convert.ToInt32(index, CultureInfo.InvariantCulture)
            Dim n = 0
            For Each ch In text.Trim().ToUpperInvariant()
                If ch < "A"c OrElse ch > "Z"c Then Throw New COMException("'" & text & "' is no column.")
                n = n * 26 + (AscW(ch) - AscW("A"c) + 1)
            Next
            If n < 1 OrElse n > MaxColumn Then Throw New COMException("'" & text & "' is no column.")
            Return n
        End Function

        Friend Shared Function ColumnLetters(column As Integer) As String
            Dim letters = ""
            While column > 0
                Dim rest = (column - 1) Mod 26
                letters = ChrW(AscW("A"c) + rest) & letters
                column = (column - 1) \ 26
            End While
            Return letters
        End Function

    End Class

    ''' <summary>The borders of a range; Borders(index) is one Border.</summary>
    Public Class Borders

        ''' <summary>
        ''' Excel's Borders collection also has its own LineStyle, Weight and Color properties that
        ''' act on its borders together. This stub offers only the indexed Item, so each line must
        ''' be set through Borders(index).
        ''' </summary>
        Private ReadOnly _range As Range

        Friend Sub New(range As Range)
            _range = range
        End Sub

        ''' <summary>An XlBordersIndex value: 5/6 diagonals, 7–10 edges, 11/12 inside lines.</summary>
        Default Public ReadOnly Property Item(Index As Object) As Border
            Get
                Dim which = CType(Convert.ToInt32(Index, CultureInfo.InvariantCulture), XlBordersIndex)
                If which < XlBordersIndex.xlDiagonalDown OrElse which > XlBordersIndex.xlInsideHorizontal Then
                    Throw New COMException("Unable to get the Item property of the Borders class.")
                End If
                Return New Border(_range, which)
            End Get
        End Property

    End Class

    ''' <summary>
    ''' One border line of a range. LineStyle and Weight together give the Open XML border style
    ''' (continuous + thin is "thin", continuous + medium is "medium", …); each is read back from
    ''' the sheet, so setting them through two separate Borders(i) calls works as in Excel.
    ''' </summary>
    Public Class Border

        ''' <summary>
        ''' Excel's Border also has Color, ColorIndex and ThemeColor. This stub has none of them, so
        ''' only the line style and weight of a border can be read or set.
        ''' </summary>
        Private ReadOnly _range As Range
        Private ReadOnly _which As XlBordersIndex

        Friend Sub New(range As Range, which As XlBordersIndex)
            _range = range
            _which = which
        End Sub

        ''' <summary>An XlLineStyle value.</summary>
        Public Property LineStyle As Object
            Get
                Return Split(CurrentStyle()).Item1
            End Get
            Set(value As Object)
                Dim style = CType(Convert.ToInt32(value, CultureInfo.InvariantCulture), XlLineStyle)
                Dim weight = Split(CurrentStyle()).Item2
                Apply(Join(style, weight))
            End Set
        End Property

        ''' <summary>An XlBorderWeight value; on a border without a line it draws a continuous one.</summary>
        Public Property Weight As Object
            Get
                Return Split(CurrentStyle()).Item2
            End Get
            Set(value As Object)
                Dim weight = CType(Convert.ToInt32(value, CultureInfo.InvariantCulture), XlBorderWeight)
                Dim style = Split(CurrentStyle()).Item1
                If style = XlLineStyle.xlLineStyleNone Then style = XlLineStyle.xlContinuous
                Apply(Join(style, weight))
            End Set
        End Property

        Private Shared Function Join(style As XlLineStyle, weight As XlBorderWeight) As XLBorderStyleValues
            Dim heavy = weight = XlBorderWeight.xlMedium OrElse weight = XlBorderWeight.xlThick
            Select Case style
                Case XlLineStyle.xlLineStyleNone : Return XLBorderStyleValues.None
                Case XlLineStyle.xlContinuous
                    Select Case weight
                        Case XlBorderWeight.xlHairline : Return XLBorderStyleValues.Hair
                        Case XlBorderWeight.xlMedium : Return XLBorderStyleValues.Medium
                        Case XlBorderWeight.xlThick : Return XLBorderStyleValues.Thick
                        Case Else : Return XLBorderStyleValues.Thin
                    End Select
                Case XlLineStyle.xlDash : Return If(heavy, XLBorderStyleValues.MediumDashed, XLBorderStyleValues.Dashed)
                Case XlLineStyle.xlDashDot : Return If(heavy, XLBorderStyleValues.MediumDashDot, XLBorderStyleValues.DashDot)
                Case XlLineStyle.xlDashDotDot : Return If(heavy, XLBorderStyleValues.MediumDashDotDot, XLBorderStyleValues.DashDotDot)
                Case XlLineStyle.xlDot : Return XLBorderStyleValues.Dotted
                Case XlLineStyle.xlDouble : Return XLBorderStyleValues.Double
                Case XlLineStyle.xlSlantDashDot : Return XLBorderStyleValues.SlantDashDot
                Case Else : Throw New COMException("Unable to set the LineStyle property of the Border class.")
            End Select
        End Function

        Private Shared Function Split(style As XLBorderStyleValues) As Tuple(Of XlLineStyle, XlBorderWeight)
            Select Case style
                Case XLBorderStyleValues.Hair : Return Tuple.Create(XlLineStyle.xlContinuous, XlBorderWeight.xlHairline)
                Case XLBorderStyleValues.Thin : Return Tuple.Create(XlLineStyle.xlContinuous, XlBorderWeight.xlThin)
                Case XLBorderStyleValues.Medium : Return Tuple.Create(XlLineStyle.xlContinuous, XlBorderWeight.xlMedium)
                Case XLBorderStyleValues.Thick : Return Tuple.Create(XlLineStyle.xlContinuous, XlBorderWeight.xlThick)
                Case XLBorderStyleValues.Dashed : Return Tuple.Create(XlLineStyle.xlDash, XlBorderWeight.xlThin)
                Case XLBorderStyleValues.MediumDashed : Return Tuple.Create(XlLineStyle.xlDash, XlBorderWeight.xlMedium)
                Case XLBorderStyleValues.DashDot : Return Tuple.Create(XlLineStyle.xlDashDot, XlBorderWeight.xlThin)
                Case XLBorderStyleValues.MediumDashDot : Return Tuple.Create(XlLineStyle.xlDashDot, XlBorderWeight.xlMedium)
                Case XLBorderStyleValues.DashDotDot : Return Tuple.Create(XlLineStyle.xlDashDotDot, XlBorderWeight.xlThin)
                Case XLBorderStyleValues.MediumDashDotDot : Return Tuple.Create(XlLineStyle.xlDashDotDot, XlBorderWeight.xlMedium)
                Case XLBorderStyleValues.Dotted : Return Tuple.Create(XlLineStyle.xlDot, XlBorderWeight.xlThin)
                Case XLBorderStyleValues.Double : Return Tuple.Create(XlLineStyle.xlDouble, XlBorderWeight.xlThick)
                Case XLBorderStyleValues.SlantDashDot : Return Tuple.Create(XlLineStyle.xlSlantDashDot, XlBorderWeight.xlMedium)
                Case Else : Return Tuple.Create(XlLineStyle.xlLineStyleNone, XlBorderWeight.xlThin)
            End Select
        End Function

        ''' <summary>The style of this border line at the range's first cell on it.</summary>
        Private Function CurrentStyle() As XLBorderStyleValues
            Dim border = _range.Ws.Sheet.Cell(_range.Row1, _range.Col1).Style.Border
            Select Case _which
                Case XlBordersIndex.xlEdgeLeft : Return border.LeftBorder
                Case XlBordersIndex.xlEdgeTop : Return border.TopBorder
                Case XlBordersIndex.xlEdgeBottom : Return _range.Ws.Sheet.Cell(_range.Row2, _range.Col1).Style.Border.BottomBorder
                Case XlBordersIndex.xlEdgeRight : Return _range.Ws.Sheet.Cell(_range.Row1, _range.Col2).Style.Border.RightBorder
                Case XlBordersIndex.xlInsideVertical : Return If(_range.Col2 > _range.Col1, border.RightBorder, XLBorderStyleValues.None)
                Case XlBordersIndex.xlInsideHorizontal : Return If(_range.Row2 > _range.Row1, border.BottomBorder, XLBorderStyleValues.None)
                Case XlBordersIndex.xlDiagonalDown : Return If(border.DiagonalDown, border.DiagonalBorder, XLBorderStyleValues.None)
                Case Else : Return If(border.DiagonalUp, border.DiagonalBorder, XLBorderStyleValues.None)
            End Select
        End Function

        Private Sub Apply(style As XLBorderStyleValues)
            Dim sheet = _range.Ws.Sheet
            With _range
                Select Case _which
                    Case XlBordersIndex.xlEdgeLeft
                        For r = .Row1 To .Row2 : sheet.Cell(r, .Col1).Style.Border.LeftBorder = style : Next
                    Case XlBordersIndex.xlEdgeRight
                        For r = .Row1 To .Row2 : sheet.Cell(r, .Col2).Style.Border.RightBorder = style : Next
                    Case XlBordersIndex.xlEdgeTop
                        For c = .Col1 To .Col2 : sheet.Cell(.Row1, c).Style.Border.TopBorder = style : Next
                    Case XlBordersIndex.xlEdgeBottom
                        For c = .Col1 To .Col2 : sheet.Cell(.Row2, c).Style.Border.BottomBorder = style : Next
                    Case XlBordersIndex.xlInsideVertical
                        For r = .Row1 To .Row2
                            For c = .Col1 To .Col2 - 1
                                sheet.Cell(r, c).Style.Border.RightBorder = style
                                sheet.Cell(r, c + 1).Style.Border.LeftBorder = style
                            Next
                        Next
                    Case XlBordersIndex.xlInsideHorizontal
                        For r = .Row1 To .Row2 - 1
                            For c = .Col1 To .Col2
                                sheet.Cell(r, c).Style.Border.BottomBorder = style
                                sheet.Cell(r + 1, c).Style.Border.TopBorder = style
                            Next
                        Next
                    Case Else
                        Dim down = _which = XlBordersIndex.xlDiagonalDown
                        For r = .Row1 To .Row2
                            For c = .Col1 To .Col2
                                Dim border = sheet.Cell(r, c).Style.Border
                                Dim otherOn = If(down, border.DiagonalUp, border.DiagonalDown)
                                If down Then border.DiagonalDown = style <> XLBorderStyleValues.None Else border.DiagonalUp = style <> XLBorderStyleValues.None
                                If style <> XLBorderStyleValues.None Then
                                    border.DiagonalBorder = style
                                ElseIf Not otherOn Then
                                    border.DiagonalBorder = XLBorderStyleValues.None
                                End If
                            Next
                        Next
                End Select
            End With
            _range.Ws.Parent.Changed = True
        End Sub

    End Class

End Namespace
