''' <summary>
''' Displays progress for a running macro: each CalculateLoadScreen call opens the form if hidden,
''' updates the bar and percentage labels, and closes it once current equals total. Cancelling
''' re-enables graphics updates on the active view, then calls GlobalCloseRoutine.
''' </summary>
Public Class frmLoadScreen
    Public blnFrmOpen As Boolean
    Public blnFrmCancel As Boolean

    'Calculates the percentage of the given Values and shows it
    Public Sub CalculateLoadScreen(ByVal lngCurrentValue As Long, ByVal lngTotalValue As Long, ByVal strMacroName As String)
        Dim Percentage As Double

        If Me.Visible = False Then Me.Show()

        ' A zero total becomes 1 to avoid dividing by zero, so 0 of 0 shows 0% and keeps the form
        ' open.
        If lngTotalValue = 0 Then lngTotalValue = 1

        'Show current data
        pgbLoading.Maximum = CInt(lngTotalValue)
        pgbLoading.Value = CInt(lngCurrentValue)
        lblProcessType.Text = strMacroName
        pgbLoading.Refresh()

        Percentage = lngCurrentValue / lngTotalValue * 100
        ' Math.Round rounds halves to even, so 1 of 8 gives 12.5 and shows 12.
        Percentage = Math.Round(Percentage, 0)
        lblProcessPercent.Text = Percentage & "% fertig"
        lblProcessType.Text = strMacroName

        If lngCurrentValue = lngTotalValue Then
            pgbLoading.Value = CInt(lngTotalValue - 1)
            lblProcessPercent.Text = CStr(100)
            blnFrmOpen = False
            Me.Close()
        End If
    End Sub

    'Form sperren und alles cancel'en
    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        Me.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        swModelDoc = swApp.IActiveDoc
        swView = swModelDoc.ActiveView
        ' Graphics updates are restored before the close routine runs.
        swView.EnableGraphicsUpdate = True

        GlobalCloseRoutine()
    End Sub

    Private Sub frmLoadScreen_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        SetFormLanguage()
    End Sub

    Private Sub SetFormLanguage()
        lblProcessDo.Text = CStr(ReadFromLanguageFile(Me.Name, "*2100"))
        cmdCancel.Text = CStr(ReadFromLanguageFile(Me.Name, "*2101"))
    End Sub
End Class
