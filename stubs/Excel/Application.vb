' Stand-in for Excel's interop (Microsoft.Office.Interop.Excel), handing on to ClosedXML: the
' application, its Workbooks collection, the active window and WorksheetFunction.
'
' There is no Excel process: an Application holds its workbooks in memory as ClosedXML
' workbooks. SWXHelper reaches it both ways: typed (New Excel.Application in frmBOM2Excel and
' frmInspectionDimensions) and late bound through CreateObject("Excel.Application") /
' CreateObject("excel.application"), which find this class by its ProgId (case does not count).
'
' Where a workbook left to the user goes: Excel would keep running and show it. When the code
' makes the application visible (Visible = True or UserControl = True), every open workbook that
' has no file of its own yet or has changes not saved is written as an .xlsx to
'     <temp folder>\SWXHelper-Excel\<workbook name>.xlsx
' (Path.GetTempPath(), so /tmp/SWXHelper-Excel/ on Linux; an older copy there is replaced). The
' same is done once more when the process ends for every application still visible and not quit,
' so changes made after Visible = True are kept too. A workbook opened from a file and left
' unchanged is already there as that file and is not copied.
Imports System.Runtime.InteropServices
Imports ClosedXML.Excel

Namespace Microsoft.Office.Interop.Excel

    <ProgId("Excel.Application")>
    Public Class Application

        ' Applications made visible and not quit; written out once more at process end.
        Private Shared ReadOnly LeftToUser As New List(Of Application)
        Private Shared ExitHooked As Boolean

        Private ReadOnly _workbooks As Workbooks
        Private ReadOnly _worksheetFunction As New WorksheetFunction()
        Private _visible As Boolean
        Private _userControl As Boolean

        ''' <summary>The workbook last added, opened or left active by a Close.</summary>
        Friend ActiveBook As Workbook

        Public Sub New()
            _workbooks = New Workbooks(Me)
        End Sub

        ''' <summary>Excel's version number as a string: "16.0" is Office 2016/2019/365.</summary>
        Public ReadOnly Property Version As String
            Get
                Return "16.0"
            End Get
        End Property

        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                _visible = value
                If value Then HandToUser()
            End Set
        End Property

        ''' <summary>True hands the application to the user, as Visible = True does.</summary>
        Public Property UserControl As Boolean
            Get
                Return _userControl OrElse _visible
            End Get
            Set(value As Boolean)
                _userControl = value
                If value Then HandToUser()
            End Set
        End Property

        ''' <summary>Kept only; nothing is drawn.</summary>
        Public Property ScreenUpdating As Boolean = True

        ''' <summary>Kept only: the stand-in never asks, SaveAs overwrites an existing file.</summary>
        Public Property DisplayAlerts As Boolean = True

        Public ReadOnly Property Workbooks As Workbooks
            Get
                Return _workbooks
            End Get
        End Property

        Public ReadOnly Property ActiveWorkbook As Workbook
            Get
                Return ActiveBook
            End Get
        End Property

        ''' <summary>The active sheet of the active workbook (a Worksheet), or Nothing without a workbook.</summary>
        Public ReadOnly Property ActiveSheet As Object
            Get
                If ActiveBook Is Nothing Then Return Nothing
                Return ActiveBook.ActiveSheet
            End Get
        End Property

        ''' <summary>The window of the active workbook, or Nothing without a workbook.</summary>
        Public ReadOnly Property ActiveWindow As Window
            Get
                If ActiveBook Is Nothing Then Return Nothing
                Return New Window(ActiveBook)
            End Get
        End Property

        Public ReadOnly Property WorksheetFunction As WorksheetFunction
            Get
                Return _worksheetFunction
            End Get
        End Property

        ''' <summary>Closes every workbook without saving and ends this application.</summary>
        Public Sub Quit()
            SyncLock LeftToUser
                LeftToUser.Remove(Me)
            End SyncLock
            _visible = False
            _userControl = False
            For Each wb In _workbooks.Items.ToArray()
                wb.Discard()
            Next
            ActiveBook = Nothing
        End Sub

        Private Sub HandToUser()
            SyncLock LeftToUser
                If Not LeftToUser.Contains(Me) Then LeftToUser.Add(Me)
                If Not ExitHooked Then
                    ExitHooked = True
                    AddHandler AppDomain.CurrentDomain.ProcessExit, AddressOf OnProcessExit
                End If
            End SyncLock
            SaveWorkbooksLeftOpen()
        End Sub

        Private Sub SaveWorkbooksLeftOpen()
            For Each wb In _workbooks.Items.ToArray()
                If wb.FullName = "" OrElse wb.Changed Then
                    Dim folder = Path.Combine(Path.GetTempPath(), "SWXHelper-Excel")
                    Directory.CreateDirectory(folder)
                    wb.WriteCopy(Path.Combine(folder, Path.GetFileNameWithoutExtension(wb.Name) & ".xlsx"))
                End If
            Next
        End Sub

        Private Shared Sub OnProcessExit(sender As Object, e As EventArgs)
            Dim apps As Application()
            SyncLock LeftToUser
                apps = LeftToUser.ToArray()
            End SyncLock
            For Each app In apps
                Try
                    app.SaveWorkbooksLeftOpen()
                Catch
                    ' The process is ending: a copy that cannot be written is lost, as it would
                    ' be if Excel were closed without saving.
                End Try
            Next
        End Sub

    End Class

    ''' <summary>The application's open workbooks.</summary>
    Public Class Workbooks

        Private ReadOnly _app As Application
        Private _newBookNumber As Integer
        Friend ReadOnly Items As New List(Of Workbook)

        Friend Sub New(app As Application)
            _app = app
        End Sub

        ''' <summary>
        ''' A new workbook: empty with one sheet "Sheet1" (named "Book1", "Book2", …), or when
        ''' Template names an .xlsx/.xltx file, a new unsaved workbook holding that file's
        ''' content (named after the template with a number, as Excel does).
        ''' </summary>
        Public Function Add(Optional Template As Object = Nothing) As Workbook
            _newBookNumber += 1
            Dim wb As Workbook
            If TypeOf Template Is String Then
                Dim file = Workbook.LocalPath(CStr(Template))
                wb = New Workbook(_app, Workbook.Load(file), Path.GetFileNameWithoutExtension(file) & _newBookNumber, "")
            Else
                Dim book As New XLWorkbook()
                book.AddWorksheet("Sheet1")
                wb = New Workbook(_app, book, "Book" & _newBookNumber, "")
            End If
            Return Register(wb)
        End Function

        ''' <summary>Opens an Open XML workbook (.xlsx, .xlsm, .xltx) from the file.</summary>
        Public Function Open(Filename As String) As Workbook
            Dim file = Workbook.LocalPath(Filename)
            Return Register(New Workbook(_app, Workbook.Load(file), Path.GetFileName(file), Path.GetFullPath(file)))
        End Function

        Private Function Register(wb As Workbook) As Workbook
            Items.Add(wb)
            _app.ActiveBook = wb
            Return wb
        End Function

        Friend Sub Remove(wb As Workbook)
            Items.Remove(wb)
            If _app.ActiveBook Is wb Then
                _app.ActiveBook = If(Items.Count > 0, Items(Items.Count - 1), Nothing)
            End If
        End Sub

    End Class

    ''' <summary>The window of a workbook: its View is kept in the active sheet's view.</summary>
    Public Class Window

        Private ReadOnly _book As Workbook

        Friend Sub New(book As Workbook)
            _book = book
        End Sub

        Public Property View As XlWindowView
            Get
                Select Case _book.ActiveSheet.Sheet.SheetView.View
                    Case XLSheetViewOptions.PageLayout
                        Return XlWindowView.xlPageLayoutView
                    Case XLSheetViewOptions.PageBreakPreview
                        Return XlWindowView.xlPageBreakPreview
                    Case Else
                        Return XlWindowView.xlNormalView
                End Select
            End Get
            Set(value As XlWindowView)
                Dim view As XLSheetViewOptions
                Select Case value
                    Case XlWindowView.xlPageLayoutView
                        view = XLSheetViewOptions.PageLayout
                    Case XlWindowView.xlPageBreakPreview
                        view = XLSheetViewOptions.PageBreakPreview
                    Case Else
                        view = XLSheetViewOptions.Normal
                End Select
                _book.ActiveSheet.Sheet.SheetView.View = view
                _book.Changed = True
            End Set
        End Property

    End Class

    ''' <summary>Excel's worksheet functions called from code.</summary>
    Public Class WorksheetFunction

        ''' <summary>
        ''' Turns rows into columns: a one-dimensional array of n values (which Excel reads as one
        ''' row) becomes an n × 1 array, a two-dimensional r × c array becomes c × r. Like Excel's,
        ''' the result counts from 1. A single value comes back as it is.
        ''' </summary>
        Public Function Transpose(Arg1 As Object) As Object
            Dim source = TryCast(Arg1, Array)
            If source Is Nothing Then Return Arg1
            If source.Rank = 1 Then
                Dim n = source.Length
                Dim result = Array.CreateInstance(GetType(Object), New Integer() {n, 1}, New Integer() {1, 1})
                For i = 0 To n - 1
                    result.SetValue(source.GetValue(source.GetLowerBound(0) + i), i + 1, 1)
                Next
                Return result
            ElseIf source.Rank = 2 Then
                Dim rows = source.GetLength(0)
                Dim cols = source.GetLength(1)
                Dim result = Array.CreateInstance(GetType(Object), New Integer() {cols, rows}, New Integer() {1, 1})
                For r = 0 To rows - 1
                    For c = 0 To cols - 1
                        result.SetValue(source.GetValue(source.GetLowerBound(0) + r, source.GetLowerBound(1) + c), c + 1, r + 1)
                    Next
                Next
                Return result
            End If
            Throw New COMException("Transpose takes a one- or two-dimensional array.")
        End Function

    End Class

End Namespace
