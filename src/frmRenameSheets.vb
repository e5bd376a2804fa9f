' Renames every sheet of the active SolidWorks drawing to a two-digit index, a delimiter, a custom
' property value from the model in the sheet's first drawing view, another delimiter and a
' paper-size code. On load, one background worker visits all sheets and gathers the distinct
' custom property names of the referenced models into a combo box. After the user picks a
' delimiter and property, a second worker does the renaming. Both workers switch sheets with
' graphics updates off, return to the sheet that was active before, and report progress to the
' shared loading screen. The form stays disabled while a worker runs, and the completion handlers
' enable it again. Option Compare Text makes every string comparison here case-insensitive.
Option Compare Text
Option Strict Off

Imports SolidWorks.Interop.sldworks
Imports SolidWorks.Interop.swconst
Imports SolidWorks.Interop.swpublished
Imports System.Runtime.InteropServices
Imports System.ComponentModel
Imports System.Threading


Public Class frmRenameSheets

    Dim swView As View
    Dim AnzahlViews As Integer
    Dim SheetProp
    Dim PaperSize As String
    Dim Viewname As String
    Dim ConfigNameFromDrawingView As String
    Dim ModelDocFromDrawingView

    ''' <summary>
    ''' Filled by SetFormLanguage: index 0 is the renaming progress label, 1 the scanning label, 2
    ''' the "no properties found" error and 3 the cancellation message.
    ''' </summary>
    Private msgtext(99) As String

    Private Sub ctlBtnClose_Click(sender As Object, e As EventArgs)
        GlobalCloseRoutine()
    End Sub

    ''' <summary>
    ''' SetFormLanguage runs before the worker starts so msgtext(1) is set before any progress is
    ''' reported. The form stays disabled until the scan's completion handler enables it and calls
    ''' InitializeForm.
    ''' </summary>
    Private Sub frmRenameSheets_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim myThread As New Thread(New ParameterizedThreadStart(AddressOf AnalyticDataSender))
        myThread.IsBackground = True
        myThread.Start(Name)
        SetFormLanguage()
        With cboSign.Items
            .Add(".")
            .Add("_")
            .Add("/")
            .Add("|")
        End With

        Enabled = False

        bgwGetTheCustomProperties.RunWorkerAsync()

    End Sub

    Private swRefModel As ModelDoc2
    Private swCustPrpMgr As CustomPropertyManager

    ''' <summary>
    ''' Shared by both workers. CurrView keeps the view whose graphics updates were switched off, so
    ''' the rename error handler can switch them back on.
    ''' </summary>
    Private CurrView, vPropNames, vPropTypes, vPropValues As Object
    ''' <summary>
    ''' Holds the distinct property names found so far. It stays unallocated when no sheet yields
    ''' any, which IstDimensioniert detects.
    ''' </summary>
    Private retArray() As String
    Private blnFound As Boolean

    Private CustomPropertyCount As Integer

    Private resolved
    <DllImport("oleaut32", CharSet:=CharSet.Ansi, ExactSpelling:=True, SetLastError:=True)>
    Private Shared Function SafeArrayGetDim(pArray As Object()) As Long
    End Function

    ''' <summary>
    ''' Runs on the worker thread. GetFirstView returns the sheet itself, so the following
    ''' GetNextView gives the sheet's first real drawing view. Only that view's model is read for
    ''' each sheet.
    ''' </summary>
    Private Sub GetTheCustomProperties()

        Dim vSheetName As Object
        Dim i As Integer
        Dim j As Object
        Dim strCurrBlatt As String

        vSheetName = swModelDoc.GetSheetNames

        strCurrBlatt = swModelDoc.GetCurrentSheet.GetName

        CurrView = swModelDoc.ActiveView
        CurrView.EnableGraphicsUpdate = False

        For j = 0 To swModelDoc.GetSheetCount - 1

            ' For 3 sheets, j=0 reports -1, which the handler shows as 0%. j=1 gives 100*1/3-1 =
            ' 32.33, which is converted to 32.
            bgwGetTheCustomProperties.ReportProgress((100 * j / swModelDoc.GetSheetCount) - 1, msgtext(1))
            swModelDoc.ActivateSheet(vSheetName(j))

            'Die Bezeichnung des aktuellen Blattes wird in der Variable 
            'swSheet eingelesen
            Dim swSheet As Sheet
            swSheet = swModelDoc.GetCurrentSheet
            '----------------------------------
            '        inside the sheet now
            '----------------------------------

            swView = swModelDoc.GetFirstView

            swView = swView.GetNextView

            If (swView Is Nothing) Then

            Else

                ' Any failure on a sheet, such as a view with no referenced model, is swallowed
                ' and that sheet adds no names.
                Try

                    swRefModel = swView.ReferencedDocument

                    ' Properties come from the configuration the view shows, not from the
                    ' document-level list.
                    swCustPrpMgr = swRefModel.Extension.CustomPropertyManager(swView.ReferencedConfiguration)

                    CustomPropertyCount = swCustPrpMgr.Count


                    swCustPrpMgr.GetAll2(vPropNames, vPropTypes, vPropValues, resolved)

                    ' With no property names on this model, the loop moves on to the next sheet.
                    If (IsNothing(vPropNames)) Then
                        Continue For
                    Else
                        For h = 0 To CustomPropertyCount - 1
                            If (IstDimensioniert(retArray)) Then
                                For i = 0 To UBound(retArray)
                                    ' The comparison is case-insensitive, so "Material" and
                                    ' "MATERIAL" end up as a single entry, the first one seen.
                                    If (retArray(i) = vPropNames(h)) Then
                                        blnFound = True
                                        Exit For
                                    End If
                                Next
                                If (blnFound = False) Then
                                    ReDim Preserve retArray(UBound(retArray) + 1)
                                    retArray(UBound(retArray)) = vPropNames(h)
                                End If
                            Else
                                ReDim retArray(0)
                                retArray(0) = vPropNames(h)
                            End If

                            ' blnFound is a field that outlives each iteration, so it must be
                            ' reset before the next name is checked.
                            blnFound = False
                        Next
                    End If

                Catch
                End Try

            End If

        Next

        ' Activating the saved sheet by name returns the user to where they were before the scan.
        swModelDoc.ActivateSheet(strCurrBlatt)

        CurrView.EnableGraphicsUpdate = True

        ' Controls belong to the UI thread, so the result is marshalled there. If no names were
        ' found, the error is shown and the program closes.
        Invoke(Sub()
                   If (IstDimensioniert(retArray)) Then
                       cboProperties.Items.AddRange(retArray)
                   Else
                       MessageBox.Show(msgtext(2), "SWXHelper", MessageBoxButtons.OK, MessageBoxIcon.Error)
                       GlobalCloseRoutine()
                   End If
               End Sub)
    End Sub

    Private Sub cmdRenameSheets_Click(sender As Object, e As EventArgs) Handles cmdRenameSheets.Click
        Call LogMessage("Sheets are renamed", "")
        Me.Enabled = False
        bgwRenameSheets.RunWorkerAsync()
    End Sub
    ''' <summary>
    ''' Called only after a successful scan. Defaults are set first so that ReadUserSettings can
    ''' override them with saved choices.
    ''' </summary>
    Private Sub InitializeForm()
        cboSign.SelectedIndex = 0
        cboProperties.SelectedIndex = 0

        ReadUserSettings(Me, Name)

        Call LogMessage("RenameSheets loaded successfully", "")
    End Sub


    ''' <summary>
    ''' Reads the combo texts through Invoke because it runs on the rename worker's thread.
    ''' </summary>
    Private Sub RenameAllSheets()

        Dim strCurrBlatt, strPropertie, strDelimiter As String
        Dim i As Object

        Invoke(New MethodInvoker(Sub() strPropertie = cboProperties.Text))
        Invoke(New MethodInvoker(Sub() strDelimiter = cboSign.Text))


        Dim vSheetName = swModelDoc.GetSheetNames

        ' Keeps the name of the active sheet. When that sheet is renamed, the variable follows the
        ' new name so the final ActivateSheet still finds it.
        strCurrBlatt = swModelDoc.GetCurrentSheet.GetName

        CurrView = swModelDoc.ActiveView
        CurrView.EnableGraphicsUpdate = False

        For i = 0 To swModelDoc.GetSheetCount - 1

            bgwRenameSheets.ReportProgress((100 * i / swModelDoc.GetSheetCount) - 1, msgtext(0))
            swModelDoc.ActivateSheet(vSheetName(i))

            Dim swSheet As Sheet
            swSheet = swModelDoc.GetCurrentSheet

            ' Element 0 is the paper size value. Values 0–12 map to a letter code, for example 8
            ' to "A3". Any other value leaves PaperSize Nothing, which joins into the name as an
            ' empty text.
            SheetProp = swSheet.GetProperties

            PaperSize = Nothing

            If (SheetProp(0) = 0) Then
                PaperSize = "A"
            End If

            If (SheetProp(0) = 1) Then
                PaperSize = "A"
            End If

            If (SheetProp(0) = 2) Then
                PaperSize = "B"
            End If

            If (SheetProp(0) = 3) Then
                PaperSize = "C"
            End If

            If (SheetProp(0) = 4) Then
                PaperSize = "D"
            End If

            If (SheetProp(0) = 5) Then
                PaperSize = "E"
            End If

            If (SheetProp(0) = 6) Then
                PaperSize = "A4"
            End If

            If (SheetProp(0) = 7) Then
                PaperSize = "A4"
            End If

            If (SheetProp(0) = 8) Then
                PaperSize = "A3"
            End If

            If (SheetProp(0) = 9) Then
                PaperSize = "A2"
            End If

            If (SheetProp(0) = 10) Then
                PaperSize = "A1"
            End If

            If (SheetProp(0) = 11) Then
                PaperSize = "A0"
            End If

            If (SheetProp(0) = 12) Then
                PaperSize = "UD"
            End If


            swView = swModelDoc.GetFirstView

            swView = swView.GetNextView

            ' A sheet with no drawing view gets an empty middle part. With "_" as delimiter, sheet
            ' 3 in A3 becomes "03__A3".
            If (swView Is Nothing) Then

                If strCurrBlatt = vSheetName(i) Then
                    strCurrBlatt = (Format(i + 1, "00") & strDelimiter & strDelimiter & PaperSize)
                End If
                swSheet.SetName(Format(i + 1, "00") & strDelimiter & strDelimiter & PaperSize)

            Else

                ConfigNameFromDrawingView = Nothing

                ConfigNameFromDrawingView = swView.ReferencedConfiguration

                ModelDocFromDrawingView = swView.ReferencedDocument

                ' When the view has no referenced model, the sheet keeps its current name.
                If Not (ModelDocFromDrawingView Is Nothing) Then

                    ' Reads the chosen property for the view's configuration. Values longer than
                    ' 17 characters are cut, so "Gearbox housing left side" becomes "Gearbox
                    ' housing l".
                    Viewname = ModelDocFromDrawingView.CustomInfo2(ConfigNameFromDrawingView, strPropertie)

                    If Len(Viewname) > 17 Then
                        Viewname = Strings.Left(Viewname, 17)
                    End If

                    If strCurrBlatt = vSheetName(i) Then
                        strCurrBlatt = (Format(i + 1, "00") & strDelimiter & Viewname & strDelimiter & PaperSize)
                    End If

                    ' Sheet 2 with delimiter ".", value "Bracket" and size A3 becomes
                    ' "02.Bracket.A3". SetName is skipped when the name already matches, ignoring
                    ' case.
                    If vSheetName(i) <> Format(i + 1, "00") & strDelimiter & Viewname & strDelimiter & PaperSize Then
                        swSheet.SetName(Format(i + 1, "00") & strDelimiter & Viewname & strDelimiter & PaperSize)
                    End If

                End If

            End If
        Next

        ' Activates the originally active sheet under its possibly new name, then turns graphics
        ' updates back on.
        swModelDoc.ActivateSheet(strCurrBlatt)

        CurrView.EnableGraphicsUpdate = True

        Call LogMessage("Sheets are renamed", "")
    End Sub

    Private Sub SetFormLanguage()
        lblSelDelimiter.Text = ReadFromLanguageFile(Name, "*3000")
        lblSelCustomProperty.Text = ReadFromLanguageFile(Name, "*3001")
        cmdEnd.Text = ReadFromLanguageFile(Name, "*3002")
        cmdRenameSheets.Text = ReadFromLanguageFile(Name, "*3003")
        msgtext(0) = ReadFromLanguageFile(Name, "*3004")
        msgtext(1) = ReadFromLanguageFile(Name, "*3005")
        btnBackToMenu.Text = ReadFromLanguageFile(Name, "*3006")
        msgtext(2) = ReadFromLanguageFile(Name, "*3007")
        msgtext(3) = ReadFromLanguageFile(Name, "*3008")
    End Sub


    Private Sub cmdEnd_Click(sender As Object, e As EventArgs) Handles cmdEnd.Click
        SaveUserSettings(Me, Name)
        GlobalCloseRoutine()
    End Sub

    Private Sub bgwRenameSheets_DoWork(sender As Object, e As DoWorkEventArgs) Handles bgwRenameSheets.DoWork
        RenameAllSheets()


    End Sub

    ''' <summary>
    ''' The first report is -1 and a ProgressBar rejects values below its minimum, so negative
    ''' values are shown as 0.
    ''' </summary>
    Private Sub bgwRenameSheets_ProgressChanged(sender As Object, e As ProgressChangedEventArgs) Handles bgwRenameSheets.ProgressChanged

        frmLoadScreen.Show()
        frmLoadScreen.lblProcessType.Text = e.UserState

        If e.ProgressPercentage < 0 Then
            frmLoadScreen.pgbLoading.Value = 0
            frmLoadScreen.lblProcessPercent.Text = "0%"
        Else
            frmLoadScreen.pgbLoading.Value = e.ProgressPercentage
            frmLoadScreen.lblProcessPercent.Text = e.ProgressPercentage.ToString & "%"
        End If
    End Sub

    ''' <summary>
    ''' After an error the worker stopped before turning graphics back on, so that is done here
    ''' before closing. A successful run enables the form again for another rename.
    ''' </summary>
    Private Sub bgwRenameSheets_RunWorkerCompleted(sender As Object, e As RunWorkerCompletedEventArgs) Handles bgwRenameSheets.RunWorkerCompleted
        If e.Error IsNot Nothing Then
            If CurrView IsNot Nothing Then
                CurrView.EnableGraphicsUpdate = True
            End If
            MessageBox.Show(e.Error.Message, "SWXHelper", MessageBoxButtons.OK, MessageBoxIcon.Error)
            GlobalCloseRoutine()
        ElseIf e.Cancelled Then
            GlobalCloseRoutine()
        Else
            Me.Enabled = True
        End If
        frmLoadScreen.Close()
    End Sub

    Private Sub bgwGetTheCustomProperties_DoWork(sender As Object, e As DoWorkEventArgs) Handles bgwGetTheCustomProperties.DoWork

        GetTheCustomProperties()

    End Sub

    ''' <summary>
    ''' Only a successful scan enables the form and sets the default selections.
    ''' </summary>
    Private Sub bgwGetTheCustomProperties_RunWorkerCompleted(sender As Object, e As RunWorkerCompletedEventArgs) Handles bgwGetTheCustomProperties.RunWorkerCompleted


        If e.Error IsNot Nothing Then
            MessageBox.Show(e.Error.Message)
        ElseIf e.Cancelled Then
            MessageBox.Show(msgtext(3))
        Else
            Me.Enabled = True
            InitializeForm()
        End If
        frmLoadScreen.Close()
    End Sub

    ''' <summary>
    ''' Uses msgtext(1) as the label, not the UserState sent with the report.
    ''' </summary>
    Private Sub bgwGetTheCustomProperties_ProgressChanged(sender As Object, e As ProgressChangedEventArgs) Handles bgwGetTheCustomProperties.ProgressChanged
        frmLoadScreen.Show()
        frmLoadScreen.lblProcessType.Text = msgtext(1)

        If e.ProgressPercentage < 0 Then
            frmLoadScreen.pgbLoading.Value = 0
            frmLoadScreen.lblProcessPercent.Text = "0%"
        Else
            frmLoadScreen.pgbLoading.Value = e.ProgressPercentage
            frmLoadScreen.lblProcessPercent.Text = e.ProgressPercentage.ToString & "%"
        End If
    End Sub

    Private Sub cboSign_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboSign.SelectedIndexChanged
        Call LogMessage("Delimiter selected", "")
    End Sub

    Private Sub cboProperties_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboProperties.SelectedIndexChanged
        Call LogMessage("Property selected", "")
    End Sub

    ''' <summary>
    ''' Hides this form, saves settings, shows the drawing menu modally and disposes this form once
    ''' that menu is closed.
    ''' </summary>
    Private Sub btnBackToMenu_Click(sender As Object, e As EventArgs) Handles btnBackToMenu.Click
        Me.Hide()
        SaveUserSettings(Me, Name)
        Dim frm As New frmDrawing
        frm.ShowDialog()
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Only a close started by the user runs the global close routine. Closes from code skip it.
    ''' </summary>
    Private Sub Form_Closing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If e.CloseReason = CloseReason.UserClosing Then
            GlobalCloseRoutine()
        End If
    End Sub

End Class
