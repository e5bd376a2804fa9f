' Stand-in for Excel's interop (Microsoft.Office.Interop.Excel), handing on to ClosedXML: a
' workbook, its Worksheets collection, a worksheet and its PageSetup.
'
' A Workbook wraps a ClosedXML XLWorkbook. Files are read and written as Open XML only (ClosedXML
' has no reader or writer for Excel 97-2003 .xls/.xlt): opening a binary .xls fails with a
' COMException; SaveAs with format 56 (xlExcel8) writes an Open XML workbook under the .xls name
' asked for. Paths may use "\" as on Windows.
Imports System.Globalization
Imports System.Runtime.InteropServices
Imports ClosedXML.Excel
Imports DocumentFormat.OpenXml
Imports DocumentFormat.OpenXml.Packaging

Namespace Microsoft.Office.Interop.Excel

    Public Class Workbook

        Private ReadOnly _app As Application
        Private ReadOnly _worksheets As Sheets
        Friend Book As XLWorkbook
        ''' <summary>Excel's Name: the file name, or "Book1" etc. before the first save.</summary>
        Friend Name As String
        ''' <summary>Excel's FullName for a workbook with a file; "" before the first save.</summary>
        Friend FullName As String
        ''' <summary>Changed since it was added, opened or last saved.</summary>
        Friend Changed As Boolean
        Friend ActiveSheet As Worksheet

        Friend Sub New(app As Application, book As XLWorkbook, name As String, fullName As String)
            _app = app
            Me.Book = book
            Me.Name = name
            Me.FullName = fullName
            _worksheets = New Sheets(Me)
            Dim active = book.Worksheets.FirstOrDefault(Function(ws) ws.TabActive)
            If active Is Nothing Then active = book.Worksheets.First()
            ActiveSheet = New Worksheet(Me, active)
        End Sub

        ''' <summary>Worksheets(1) or Worksheets("Name") through the collection's default Item.</summary>
        Public ReadOnly Property Worksheets As Sheets
            Get
                Return _worksheets
            End Get
        End Property

        ''' <summary>
        ''' Writes the workbook to Filename. FileFormat (a number or its text, e.g. "51") is one of
        ''' 51 xlOpenXMLWorkbook (.xlsx), 52 xlOpenXMLWorkbookMacroEnabled (.xlsm) or 56 xlExcel8
        ''' (.xls, written as Open XML, see the top of this file); without it the file name's
        ''' extension decides, else .xlsx. A name without a workbook extension gets the format's
        ''' extension added, as Excel does. An existing file is overwritten without asking.
        ''' </summary>
        Public Sub SaveAs(Filename As Object, Optional FileFormat As Object = Nothing)
            Dim file = LocalPath(CStr(Filename))
            Dim ext = Path.GetExtension(file).ToLowerInvariant()
            Dim known = {".xlsx", ".xlsm", ".xls", ".xltx", ".xltm", ".xlt", ".xlsb", ".csv"}
            Dim format As XlFileFormat
            If FileFormat Is Nothing Then
                Select Case ext
                    Case ".xlsm" : format = XlFileFormat.xlOpenXMLWorkbookMacroEnabled
                    Case ".xls" : format = XlFileFormat.xlExcel8
                    Case Else : format = XlFileFormat.xlOpenXMLWorkbook
                End Select
            Else
                format = CType(Convert.ToInt32(FileFormat, CultureInfo.InvariantCulture), XlFileFormat)
            End If
            Dim formatExt As String
            Select Case format
                Case XlFileFormat.xlOpenXMLWorkbook : formatExt = ".xlsx"
                Case XlFileFormat.xlOpenXMLWorkbookMacroEnabled : formatExt = ".xlsm"
                Case XlFileFormat.xlExcel8 : formatExt = ".xls"
                Case Else
                    Throw New COMException("SaveAs: file format " & CInt(format) & " is not supported by the Excel stand-in.")
            End Select
            If Not known.Contains(ext) Then file &= formatExt
            WriteFile(file, format = XlFileFormat.xlOpenXMLWorkbookMacroEnabled)
            FullName = Path.GetFullPath(file)
            Name = Path.GetFileName(file)
            Changed = False
        End Sub

        ''' <summary>Closes the workbook; SaveChanges True saves it to its file first.</summary>
        Public Sub Close(Optional SaveChanges As Object = Nothing)
            If SaveChanges IsNot Nothing AndAlso CBool(SaveChanges) Then
                If FullName = "" Then Throw New COMException("Close: the workbook " & Name & " has no file to save to.")
                WriteFile(FullName, Path.GetExtension(FullName).ToLowerInvariant() = ".xlsm")
            End If
            Discard()
        End Sub

        ''' <summary>Drops the workbook from its application without saving.</summary>
        Friend Sub Discard()
            _app.Workbooks.Remove(Me)
            Book.Dispose()
        End Sub

        ''' <summary>Writes the workbook as .xlsx to file without changing its name or state.</summary>
        Friend Sub WriteCopy(file As String)
            WriteFile(file, False)
        End Sub

        Private Sub WriteFile(file As String, macroEnabled As Boolean)
            ' ClosedXML keeps the stream it saved to and reads it again on the next save, so the
            ' buffer is left open (a MemoryStream holds no system resource).
            Dim buffer As New MemoryStream()
            Book.SaveAs(buffer)
            Dim bytes = buffer.ToArray()
            ' A workbook loaded from a template (.xltx) keeps the template's package type; a
            ' saved workbook is a workbook (or macro-enabled workbook), as Excel writes it.
            Using package As New MemoryStream()
                package.Write(bytes, 0, bytes.Length)
                Using doc = SpreadsheetDocument.Open(package, True)
                    Dim wanted = If(macroEnabled, SpreadsheetDocumentType.MacroEnabledWorkbook, SpreadsheetDocumentType.Workbook)
                    If doc.DocumentType <> wanted Then doc.ChangeDocumentType(wanted)
                End Using
                bytes = package.ToArray()
            End Using
            Dim folder = Path.GetDirectoryName(Path.GetFullPath(file))
            If Not Directory.Exists(folder) Then Throw New COMException("SaveAs: the folder " & folder & " does not exist.")
            System.IO.File.WriteAllBytes(file, bytes)
        End Sub

        ''' <summary>Reads an Open XML workbook from the file.</summary>
        Friend Shared Function Load(file As String) As XLWorkbook
            If Not System.IO.File.Exists(file) Then Throw New COMException("'" & file & "' could not be found.")
            Try
                ' Read through a stream, so the name's extension does not matter (a workbook this
                ' stand-in saved as .xls opens again). ClosedXML keeps the stream for its saving.
                Return New XLWorkbook(New MemoryStream(System.IO.File.ReadAllBytes(file)))
            Catch ex As Exception
                Throw New COMException("'" & file & "' could not be opened: the Excel stand-in reads Open XML workbooks (.xlsx, .xlsm, .xltx) only. " & ex.Message, ex)
            End Try
        End Function

        ''' <summary>A Windows path as the code writes it ("C:\…\x.xlsx" joined with "\"), for this system.</summary>
        Friend Shared Function LocalPath(windowsPath As String) As String
            If Path.DirectorySeparatorChar <> "\"c Then Return windowsPath.Replace("\"c, Path.DirectorySeparatorChar)
            Return windowsPath
        End Function

    End Class

    ''' <summary>The worksheets of a workbook.</summary>
    Public Class Sheets

        Private ReadOnly _book As Workbook

        Friend Sub New(book As Workbook)
            _book = book
        End Sub

        ''' <summary>A worksheet by its number (from 1) or its name.</summary>
        Default Public ReadOnly Property Item(Index As Object) As Object
            Get
                Dim sheet As IXLWorksheet
                If TypeOf Index Is String Then
                    sheet = _book.Book.Worksheet(CStr(Index))
                Else
                    sheet = _book.Book.Worksheet(Convert.ToInt32(Index))
                End If
                Return New Worksheet(_book, sheet)
            End Get
        End Property

    End Class

    Public Class Worksheet

        Private Const MaxRow As Integer = Global.Microsoft.Office.Interop.Excel.Range.MaxRow
        Private Const MaxColumn As Integer = Global.Microsoft.Office.Interop.Excel.Range.MaxColumn

        Friend ReadOnly Parent As Workbook
        Friend ReadOnly Sheet As IXLWorksheet

        Friend Sub New(parent As Workbook, sheet As IXLWorksheet)
            Me.Parent = parent
            Me.Sheet = sheet
        End Sub

        ''' <summary>All cells of the sheet; Cells(row, column) through Range's default Item.</summary>
        Public ReadOnly Property Cells As Range
            Get
                Return New Range(Me, 1, 1, MaxRow, MaxColumn, RangeKind.Cells)
            End Get
        End Property

        ''' <summary>All columns of the sheet; Columns(n) or Columns("C") is one column.</summary>
        Public ReadOnly Property Columns As Range
            Get
                Return New Range(Me, 1, 1, MaxRow, MaxColumn, RangeKind.Columns)
            End Get
        End Property

        ''' <summary>Range("A1"), Range("A1:F4"), or Range(corner, corner) of two addresses or ranges.</summary>
        Public ReadOnly Property Range(Cell1 As Object, Optional Cell2 As Object = Nothing) As Range
            Get
                Dim first = ToRange(Cell1)
                If Cell2 Is Nothing Then Return first
                Dim second = ToRange(Cell2)
                Return New Range(Me, System.Math.Min(first.Row1, second.Row1), System.Math.Min(first.Col1, second.Col1),
                                 System.Math.Max(first.Row2, second.Row2), System.Math.Max(first.Col2, second.Col2), RangeKind.Cells)
            End Get
        End Property

        ''' <summary>From the first to the last cell in use (A1 on an empty sheet).</summary>
        Public ReadOnly Property UsedRange As Range
            Get
                Dim used = Sheet.RangeUsed()
                If used Is Nothing Then Return New Range(Me, 1, 1, 1, 1, RangeKind.Cells)
                Return FromAddress(used.RangeAddress)
            End Get
        End Property

        Public ReadOnly Property PageSetup As PageSetup
            Get
                Return New PageSetup(Me)
            End Get
        End Property

        Private Function ToRange(cell As Object) As Range
            Dim asRange = TryCast(cell, Range)
            If asRange IsNot Nothing Then Return asRange
            Dim address = CStr(cell)
            Try
                Return FromAddress(Sheet.Range(address).RangeAddress)
            Catch ex As Exception
                Throw New COMException("Range: '" & address & "' is no cell address.", ex)
            End Try
        End Function

        Private Function FromAddress(address As IXLRangeAddress) As Range
            Return New Range(Me, address.FirstAddress.RowNumber, address.FirstAddress.ColumnNumber,
                             address.LastAddress.RowNumber, address.LastAddress.ColumnNumber, RangeKind.Cells)
        End Function

    End Class

    ''' <summary>The print settings of a worksheet, kept in the sheet's ClosedXML page setup.</summary>
    Public Class PageSetup

        Private ReadOnly _ws As Worksheet

        Friend Sub New(ws As Worksheet)
            _ws = ws
        End Sub

        ''' <summary>1 xlPortrait, 2 xlLandscape.</summary>
        Public Property Orientation As Object
            Get
                Return If(_ws.Sheet.PageSetup.PageOrientation = ClosedXML.Excel.XLPageOrientation.Landscape, XlPageOrientation.xlLandscape, XlPageOrientation.xlPortrait)
            End Get
            Set(value As Object)
                _ws.Sheet.PageSetup.PageOrientation = If(Convert.ToInt32(value) = XlPageOrientation.xlLandscape, ClosedXML.Excel.XLPageOrientation.Landscape, ClosedXML.Excel.XLPageOrientation.Portrait)
                _ws.Parent.Changed = True
            End Set
        End Property

        ' Headers and footers keep Excel's codes (&B, &"Font", &16, &P, &N, &Z, &F) as written.
        Public Property LeftHeader As String
            Get
                Return GetPart(_ws.Sheet.PageSetup.Header.Left)
            End Get
            Set(value As String)
                SetPart(_ws.Sheet.PageSetup.Header.Left, value)
            End Set
        End Property

        Public Property CenterHeader As String
            Get
                Return GetPart(_ws.Sheet.PageSetup.Header.Center)
            End Get
            Set(value As String)
                SetPart(_ws.Sheet.PageSetup.Header.Center, value)
            End Set
        End Property

        Public Property RightHeader As String
            Get
                Return GetPart(_ws.Sheet.PageSetup.Header.Right)
            End Get
            Set(value As String)
                SetPart(_ws.Sheet.PageSetup.Header.Right, value)
            End Set
        End Property

        Public Property LeftFooter As String
            Get
                Return GetPart(_ws.Sheet.PageSetup.Footer.Left)
            End Get
            Set(value As String)
                SetPart(_ws.Sheet.PageSetup.Footer.Left, value)
            End Set
        End Property

        Public Property CenterFooter As String
            Get
                Return GetPart(_ws.Sheet.PageSetup.Footer.Center)
            End Get
            Set(value As String)
                SetPart(_ws.Sheet.PageSetup.Footer.Center, value)
            End Set
        End Property

        Public Property RightFooter As String
            Get
                Return GetPart(_ws.Sheet.PageSetup.Footer.Right)
            End Get
            Set(value As String)
                SetPart(_ws.Sheet.PageSetup.Footer.Right, value)
            End Set
        End Property

        Private Shared Function GetPart(item As IXLHFItem) As String
            Return item.GetText(XLHFOccurrence.AllPages)
        End Function

        Private Sub SetPart(item As IXLHFItem, value As String)
            item.Clear(XLHFOccurrence.AllPages)
            If Not String.IsNullOrEmpty(value) Then item.AddText(value, XLHFOccurrence.AllPages)
            _ws.Parent.Changed = True
        End Sub

    End Class

End Namespace
