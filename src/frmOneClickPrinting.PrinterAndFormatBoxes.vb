' Drives the printer and paper-format settings of the one-click printing form, along with its
' start-up, navigation and closing. Each printer combobox is paired with a format combobox and a
' value textbox. Choosing a printer refills its format list from that printer's paper sizes and
' selects the placeholder, which in turn clears the value. Choosing a format writes the matching
' paper size's RawKind into the textbox. Option Compare Text makes the paper-name and sheet-name
' comparisons below case-insensitive.
Option Compare Text

Imports System.Drawing.Printing

Partial Public Class frmOneClickPrinting
    Inherits System.Windows.Forms.Form

#Region " Global variables "
    ''' <summary>
    ''' Class-level rather than local, so the For loop in btnCurrentSheet_Click writes into this
    ''' shared field each time it runs.
    ''' </summary>
    Private i As Integer 'i used as counter
    ''' <summary>
    ''' Whatever this holds becomes the item at index 0 of every format combobox, which both handler
    ''' families treat as "no format chosen".
    ''' </summary>
    Private NoFormat As String
#End Region

    ''' <summary>
    ''' Runs when the background worker finishes. Only a run with no error and no cancellation
    ''' builds the form contents, but the loading screen is closed in all three cases.
    ''' </summary>
    Private Sub bgwInitializeSheetListbox_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bgwInitializeSheetListbox.RunWorkerCompleted
        'see if an error occured
        If (e.Error IsNot Nothing) Then
            MessageBox.Show(e.Error.Message)
        ElseIf e.Cancelled Then
            MessageBox.Show("Task cancelled!")
        Else
            InitializeForm()
        End If
        'close loading screen
        frmLoadScreen.Close()
    End Sub

    ''' <summary>
    ''' Fills the printer comboboxes first, then runs the remaining setup steps. User settings are
    ''' read last, so they are applied after all the other initialisation has run.
    ''' </summary>
    Private Sub InitializeForm()
        FillPrinterCombobox()

        CheckAll()
        SetAllSW()
        CheckPaperSize()

        ReadUserSettings(Me, Me.Name)
        ReadUserSettings(Me, Me.Name)
    End Sub

#Region " Selectedindexchanged handlers for PrinterComboboxes "
    'If combobox is changed, fill paperformat combobox
    Private Sub GlobalPrinterCombobox_SelectedIndexChanged(PrinterCombobox As ComboBox, FormatCombobox As ComboBox)
        ' Clearing the items drops the current selection, so the SelectedIndex assignment at the
        ' end counts as a change and raises the format combobox's own handler.
        FormatCombobox.ResetText()                                                      ' Reset format combobox
        FormatCombobox.Items.Clear()                                                    ' Clear all formats from combobox
        FormatCombobox.Items.Add(NoFormat)                                              ' Add placeholder format to combobox
        ' The placeholder at index 0 names no printer, so it has no formats to ask for.
        If PrinterCombobox.SelectedIndex > 0 Then
        ' A fresh PrintDocument is used only to reach PrinterSettings for the chosen printer name;
        ' nothing is printed with it.
        Dim pdStandard As New PrintDocument()                                           ' Get format from printer that is selected in paperformat combobox
        pdStandard.PrinterSettings.PrinterName = CStr(PrinterCombobox.SelectedItem)     ' Set name of printer
        For Each paperSize In pdStandard.PrinterSettings.PaperSizes                     ' Add formats to combobox
            FormatCombobox.Items.Add(paperSize.PaperName)                               ' Add format
        Next paperSize
        End If
        ' Index 0 is always the placeholder, so this lands on it whether or not any paper sizes
        ' were added. That then runs GlobalFormatCombobox_SelectedIndexChanged with index 0 and
        ' empties the paired value textbox.
        FormatCombobox.SelectedIndex = 0                                                ' Select first format
    End Sub

    ''' <summary>
    ''' Every printer handler in this region passes the combobox that raised the event together with
    ''' its fixed partner format combobox. A new printer/format pair needs its own handler written
    ''' this way.
    ''' </summary>
    Private Sub cmbAPrinterL_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbAPrinterL.SelectedIndexChanged
        GlobalPrinterCombobox_SelectedIndexChanged(sender, cmbAFormatL)
    End Sub

    Private Sub cmbAPrinterP_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbAPrinterP.SelectedIndexChanged
        GlobalPrinterCombobox_SelectedIndexChanged(sender, cmbAFormatP)
    End Sub

    Private Sub cmbBPrinter_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbBPrinter.SelectedIndexChanged
        GlobalPrinterCombobox_SelectedIndexChanged(sender, cmbBFormat)
    End Sub

    Private Sub cmbCPrinter_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbCPrinter.SelectedIndexChanged
        GlobalPrinterCombobox_SelectedIndexChanged(sender, cmbCFormat)
    End Sub

    Private Sub cmbDPrinter_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbDPrinter.SelectedIndexChanged
        GlobalPrinterCombobox_SelectedIndexChanged(sender, cmbDFormat)
    End Sub

    Private Sub cmbEPrinter_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbEPrinter.SelectedIndexChanged
        GlobalPrinterCombobox_SelectedIndexChanged(sender, cmbEFormat)
    End Sub

    Private Sub cmbA4PrinterL_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbA4PrinterL.SelectedIndexChanged
        GlobalPrinterCombobox_SelectedIndexChanged(sender, cmbA4FormatL)
    End Sub

    Private Sub cmbA4PrinterP_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbA4PrinterP.SelectedIndexChanged
        GlobalPrinterCombobox_SelectedIndexChanged(sender, cmbA4FormatP)
    End Sub

    Private Sub cmbA3Printer_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbA3Printer.SelectedIndexChanged
        GlobalPrinterCombobox_SelectedIndexChanged(sender, cmbA3Format)
    End Sub

    Private Sub cmbA2Printer_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbA2Printer.SelectedIndexChanged
        GlobalPrinterCombobox_SelectedIndexChanged(sender, cmbA2Format)
    End Sub

    Private Sub cmbA1Printer_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbA1Printer.SelectedIndexChanged
        GlobalPrinterCombobox_SelectedIndexChanged(sender, cmbA1Format)
    End Sub

    Private Sub cmbA0Printer_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbA0Printer.SelectedIndexChanged
        GlobalPrinterCombobox_SelectedIndexChanged(sender, cmbA0Format)
    End Sub

    Private Sub cmbUPrinter_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbUPrinter.SelectedIndexChanged
        GlobalPrinterCombobox_SelectedIndexChanged(sender, cmbUFormat)
    End Sub
#End Region

#Region " Selectedindexchanged handlers for FormatComboboxes "
    ''' <summary>
    ''' Looks up the chosen paper name again on the paired printer instead of storing the sizes from
    ''' when the list was filled. The printer combobox must still hold the same printer for a name
    ''' to be found.
    ''' </summary>
    Private Sub GlobalFormatCombobox_SelectedIndexChanged(FormatCombobox As ComboBox, PrinterCombobox As ComboBox, FormatValue As TextBox)
        If FormatCombobox.SelectedIndex = 0 Then                                        ' If no format selected
            FormatValue.Text = ""                                                       ' FormatValue is emptied
        Else                                                                            ' If a format is selected
            Dim pdStandard As New PrintDocument()                                       ' Get format from printer that is selected in paperformat combobox
            pdStandard.PrinterSettings.PrinterName = CStr(PrinterCombobox.SelectedItem) ' Set name of printer
            ' The loop does not stop at the first hit, so if two paper sizes share a name, the
            ' last one's RawKind wins. If none match, the textbox keeps whatever text it had.
            For Each paperSize In pdStandard.PrinterSettings.PaperSizes                 ' Go through PaperSizes of Printer
                If paperSize.PaperName = FormatCombobox.SelectedItem Then               ' If paperSize equals selected item from paperformat combobox 
                    ' The integer RawKind is stored as text; for example, a RawKind of 9 shows as
                    ' "9".
                    FormatValue.Text = paperSize.RawKind                                ' PaperSize-Value gets transcribed into FormatValue
                End If
            Next paperSize
        End If
    End Sub

    ''' <summary>
    ''' Each format handler in this region passes the raising format combobox, its partner printer
    ''' combobox and the textbox that receives the RawKind. The three must stay matched for each
    ''' paper group.
    ''' </summary>
    Private Sub cmbAFormatL_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbAFormatL.SelectedIndexChanged
        GlobalFormatCombobox_SelectedIndexChanged(sender, cmbAPrinterL, txtAValueL)
    End Sub

    Private Sub cmbAFormatP_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbAFormatP.SelectedIndexChanged
        GlobalFormatCombobox_SelectedIndexChanged(sender, cmbAPrinterP, txtAValueP)
    End Sub

    Private Sub cmbBFormat_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbBFormat.SelectedIndexChanged
        GlobalFormatCombobox_SelectedIndexChanged(sender, cmbBPrinter, txtBValue)
    End Sub

    Private Sub cmbCFormat_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbCFormat.SelectedIndexChanged
        GlobalFormatCombobox_SelectedIndexChanged(sender, cmbCPrinter, txtCValue)
    End Sub

    Private Sub cmbDFormat_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbDFormat.SelectedIndexChanged
        GlobalFormatCombobox_SelectedIndexChanged(sender, cmbDPrinter, txtDValue)
    End Sub

    Private Sub cmbEFormat_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbEFormat.SelectedIndexChanged
        GlobalFormatCombobox_SelectedIndexChanged(sender, cmbEPrinter, txtEValue)
    End Sub

    Private Sub cmbA4FormatL_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbA4FormatL.SelectedIndexChanged
        GlobalFormatCombobox_SelectedIndexChanged(sender, cmbA4PrinterL, txtA4ValueL)
    End Sub

    Private Sub cmbA4FormatP_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbA4FormatP.SelectedIndexChanged
        GlobalFormatCombobox_SelectedIndexChanged(sender, cmbA4PrinterP, txtA4ValueP)
    End Sub

    Private Sub cmbA3Format_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbA3Format.SelectedIndexChanged
        GlobalFormatCombobox_SelectedIndexChanged(sender, cmbA3Printer, txtA3Value)
    End Sub

    Private Sub cmbA2Format_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbA2Format.SelectedIndexChanged
        GlobalFormatCombobox_SelectedIndexChanged(sender, cmbA2Printer, txtA2Value)
    End Sub

    Private Sub cmbA1Format_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbA1Format.SelectedIndexChanged
        GlobalFormatCombobox_SelectedIndexChanged(sender, cmbA1Printer, txtA1Value)
    End Sub

    Private Sub cmbA0Format_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbA0Format.SelectedIndexChanged
        GlobalFormatCombobox_SelectedIndexChanged(sender, cmbA0Printer, txtA0Value)
    End Sub

    Private Sub cmbUFormat_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbUFormat.SelectedIndexChanged
        GlobalFormatCombobox_SelectedIndexChanged(sender, cmbUPrinter, txtUValue)
    End Sub
#End Region

    ' === Show DrawingBuilderGui ===
    Private Sub btnBackToMenu_Click(sender As Object, e As EventArgs) Handles btnBackToMenu.Click
        ' Settings are saved after hiding, so the current selections are kept before the drawing
        ' form takes over.
        Me.Hide()                                                                       'Hide current form
        SaveUserSettings(Me, Me.Name)
        Dim NewMainForm As New frmDrawing()                                             'Open DrawingBuilderGui
        ' ShowDialog blocks until the drawing form closes, so this form is disposed only after the
        ' user leaves that form.
        NewMainForm.ShowDialog()                                                        'Show DrawingBuilderGui
        Me.Dispose()                                                                    'dispose current form
    End Sub

    Private Sub btnCurrentSheet_Click(sender As Object, e As EventArgs) Handles btnCurrentSheet.Click
        ' Only the name of the current sheet is used; the loop below matches list entries against
        ' it by their displayed text.
        Dim CurrentSheetname As String = swModelDoc.GetCurrentSheet.GetName             'Get name of current sheet
        ' Sets every entry, not just the match: the current sheet ends up as the only checked one.
        ' If no entry's text matches, all entries end up unchecked.
        For i = 0 To lstSheetnames.Items.Count - 1                                      'Check if sheets in listbox is equal to current sheet name
            ' Because of Option Compare Text, a sheet named "Sheet1" also matches an entry shown
            ' as "SHEET1".
            If lstSheetnames.Items.Item(i).Text = CurrentSheetname Then
                lstSheetnames.Items.Item(i).Checked = True                              'Check equal sheets
            Else
                lstSheetnames.Items.Item(i).Checked = False                             'Uncheck all sheets that are not equal
            End If
        Next
        LogMessage("Check only current sheet in list", "")
    End Sub

    ''' <summary>
    ''' GlobalCloseRoutine runs only for the UserClosing reason. Closes caused by other reasons,
    ''' such as Windows shutting down, skip it.
    ''' </summary>
    Private Sub Form_Closing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If e.CloseReason = CloseReason.UserClosing Then
            GlobalCloseRoutine()
        End If
    End Sub

End Class
