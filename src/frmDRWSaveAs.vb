' Exports the sheets of the open drawing to DXF, DWG, TIF, JPG, PNG, PSD and PDF files, one file
' per checked sheet and checked format, in a folder the user picks or types. Load fills the sheet
' list and option combos from swDrawingDoc, sets defaults, then applies saved settings and clears
' the prefix, suffix and path. cmdSaveFiles_Click validates the folder and the selection and
' starts bgwSaveFiles, whose DoWork runs SaveFiles. SaveFiles reports progress to frmLoadScreen
' through ProgressChanged and hands each sheet's work back to the form's thread with Invoke.
' SetFormLanguage must fill msgtext before any message is shown, and the click handler must set
' sFilepath and CurrSheetName before SaveFiles reads them.
Option Compare Text

Imports SolidWorks.Interop.sldworks
Imports SolidWorks.Interop.swconst
Imports System.IO
Public Class frmDRWSaveAs

    ''' <summary>
    ''' Holds the sheet most recently activated inside SaveFiles; its properties are read into
    ''' SheetProp.
    ''' </summary>
    Dim swSheet As Sheet
    Dim swModelDocExt As ModelDocExtension
    Dim swExportPDFData As ExportPdfData
    Dim swView                  As Object
    ''' <summary>
    ''' Class-level loop counter used by Load, cmdCheckAll_Click, cmdUncheckAll_Click and
    ''' btnCurrentSheet_Click. SaveFiles and cmdSaveFiles_Click declare their own counters, so the
    ''' worker never touches this one.
    ''' </summary>
    Dim i                       As Integer
    ''' <summary>
    ''' SheetCount and SheetNames are read once at load and decide which items lstSheetnames
    ''' receives; SheetNames is the zero-based array returned by GetSheetNames.
    ''' </summary>
    Dim SheetCount              As Long
    Dim SheetNames              As Object
    ''' <summary>
    ''' Property array of the sheet just activated in SaveFiles; its first entry is passed to raster
    ''' export preference 406.
    ''' </summary>
    Dim SheetProp               As Object
    ''' <summary>
    ''' Name of the sheet that was active at load or when Save was clicked, so that sheet can be
    ''' reactivated afterwards.
    ''' </summary>
    Dim CurrSheetName As String
    ''' <summary>
    ''' Target folder; it ends in a backslash after validation, so file names are appended by plain
    ''' concatenation.
    ''' </summary>
    Dim sFilepath As String
    ''' <summary>
    ''' Full path of the most recent export, without extension. SaveFiles writes it as Me.sFilename
    ''' because its own local sFilename holds only the format subfolder.
    ''' </summary>
    Dim sFilename As String
    ''' <summary>
    ''' Number derived from the running application's revision and used in registry key names; the
    ''' same calculation appears in CreateRegFile.
    ''' </summary>
    Dim SWXVersion As String
    ''' <summary>
    ''' Four registry readings taken at load, in the order JPEG, PDF, PNG, TIF of the
    ''' view-after-saving values.
    ''' </summary>
    Dim RegResult(3) As String
    ''' <summary>
    ''' Localized message texts filled by SetFormLanguage at indexes 0 to 14; the remaining slots
    ''' stay Nothing.
    ''' </summary>
    Dim msgtext(99) As String

#Region "DrawingSaveAs"
    ''' <summary>
    ''' Reads every caption and message slot from the language file, keyed by the form name and a
    ''' star-prefixed id, and must run before any msgtext entry is read. The five black-and-white
    ''' radio buttons share one key and the five colour buttons share another, so each pair of
    ''' options reads the same in every format group.
    ''' </summary>
    Private Sub SetFormLanguage()
        lblPreview.Text = ReadFromLanguageFile(Me.Name, "*1800")                 ' Sheet25 Gestaltung
        cmdSetup.Text = ReadFromLanguageFile(Me.Name, "*1801")                   ' Sheet25 Gestaltung
        cmdAllSW.Text = ReadFromLanguageFile(Me.Name, "*1802")                   ' Sheet25 Gestaltung
        cmdAllFarb.Text = ReadFromLanguageFile(Me.Name, "*1803")                 ' Sheet25 Gestaltung
        cmdCheckAll.Text = ReadFromLanguageFile(Me.Name, "*1804")                ' Sheet25 Gestaltung
        cmdUncheckAll.Text = ReadFromLanguageFile(Me.Name, "*1805")              ' Sheet25 Gestaltung
        cmdEnd.Text = ReadFromLanguageFile(Me.Name, "*1806")                     ' Sheet25 Gestaltung
        cmdSaveFiles.Text = ReadFromLanguageFile(Me.Name, "*1807")               ' Sheet25 Gestaltung
        chkFormatFolders.Text = ReadFromLanguageFile(Me.Name, "*1808")           ' Sheet25 Gestaltung
        chkPrefix.Text = ReadFromLanguageFile(Me.Name, "*1809")                  ' Sheet25 Gestaltung
        chkSuffix.Text = ReadFromLanguageFile(Me.Name, "*1810")                  ' Sheet25 Gestaltung
        obPDFSW.Text = ReadFromLanguageFile(Me.Name, "*1811")                    ' Sheet25 Gestaltung
        obTIFSW.Text = ReadFromLanguageFile(Me.Name, "*1811")                    ' Sheet25 Gestaltung
        obPSDSW.Text = ReadFromLanguageFile(Me.Name, "*1811")                    ' Sheet25 Gestaltung
        obJPGSW.Text = ReadFromLanguageFile(Me.Name, "*1811")                    ' Sheet25 Gestaltung
        obPNGSW.Text = ReadFromLanguageFile(Me.Name, "*1811")                    ' Sheet25 Gestaltung
        obPDFFarbe.Text = ReadFromLanguageFile(Me.Name, "*1812")                 ' Sheet25 Gestaltung
        obTIFFarbe.Text = ReadFromLanguageFile(Me.Name, "*1812")                 ' Sheet25 Gestaltung
        obPSDFarbe.Text = ReadFromLanguageFile(Me.Name, "*1812")                 ' Sheet25 Gestaltung
        obJPGFarbe.Text = ReadFromLanguageFile(Me.Name, "*1812")                 ' Sheet25 Gestaltung
        obPNGFarbe.Text = ReadFromLanguageFile(Me.Name, "*1812")                 ' Sheet25 Gestaltung
        ' Slots 0 to 6 hold the status and prompt texts read by Load, cmdGetPath_Click,
        ' cmdSaveFiles_Click and SaveFiles.
        msgtext(0) = ReadFromLanguageFile(Me.Name, "*1813")                      ' Sheet25 Programmierung
        msgtext(1) = ReadFromLanguageFile(Me.Name, "*1814")                      ' Sheet25 Programmierung
        msgtext(2) = ReadFromLanguageFile(Me.Name, "*1815")                      ' Sheet25 Programmierung
        msgtext(3) = ReadFromLanguageFile(Me.Name, "*1816")                      ' Sheet25 Programmierung
        msgtext(4) = ReadFromLanguageFile(Me.Name, "*1817")                      ' Sheet25 Programmierung
        msgtext(5) = ReadFromLanguageFile(Me.Name, "*1818")                      ' Sheet25 Programmierung
        msgtext(6) = ReadFromLanguageFile(Me.Name, "*1819")                      ' Sheet25 Programmierung
        ' msgtext(7) joins five language entries with the macro folder. Left up to InStrRev of the
        ' last backslash keeps the folder together with its trailing separator, so
        ' D:\Macros\tool.dll gives D:\Macros\.
        msgtext(7) = ReadFromLanguageFile(Me.Name, "*1820") & vbCrLf _
                     & ReadFromLanguageFile(Me.Name, "*1821") & vbCrLf _
                     & Microsoft.VisualBasic.Left(swApp.GetCurrentMacroPathName, InStrRev(swApp.GetCurrentMacroPathName, "\")) & vbCrLf & vbCrLf _
                     & ReadFromLanguageFile(Me.Name, "*1822") & vbCrLf _
                     & ReadFromLanguageFile(Me.Name, "*1823") & vbCrLf _
                     & ReadFromLanguageFile(Me.Name, "*1824")                  ' Sheet25 Programmierung
        msgtext(8) = ReadFromLanguageFile(Me.Name, "*1825")                      ' Sheet25 Programmierung
        lblFontType.Text = ReadFromLanguageFile(Me.Name, "*1826")                ' Sheet25 Gestaltung
        lblLineType.Text = ReadFromLanguageFile(Me.Name, "*1827")                ' Sheet25 Gestaltung
        lblVersion.Text = ReadFromLanguageFile(Me.Name, "*1828")                 ' Sheet25 Gestaltung
        lblSplineExportOption.Text = ReadFromLanguageFile(Me.Name, "*1829")      ' Sheet25 Gestaltung
        lblPreviewText.Text = ReadFromLanguageFile(Me.Name, "*1830")             ' Sheet25 Gestaltung
        ' Only the first column header of the sheet list is localized.
        lstSheetnames.Columns(0).Text = ReadFromLanguageFile(Me.Name, "*1831")   ' Sheet25 Gestaltung
        btnBackToMenu.Text = ReadFromLanguageFile(Me.Name, "*1832")              ' Message:    Back link to menu button
        msgtext(9) = ReadFromLanguageFile(Me.Name, "*1834")                      ' Sheet25 Programmierung
        chkManualPath.Text = ReadFromLanguageFile(Me.Name, "*1835")              ' Sheet25 Programmierung
        ' Slots 10 to 14 are the messages that ValidateFolderPath shows for each kind of rejected
        ' path.
        msgtext(10) = ReadFromLanguageFile(Me.Name, "*1836")                     ' Sheet25 Programmierung
        msgtext(11) = ReadFromLanguageFile(Me.Name, "*1837")                     ' Sheet25 Programmierung
        msgtext(12) = ReadFromLanguageFile(Me.Name, "*1838")                     ' Sheet25 Programmierung
        msgtext(13) = ReadFromLanguageFile(Me.Name, "*1839")                     ' Sheet25 Programmierung
        msgtext(14) = ReadFromLanguageFile(Me.Name, "*1840")                     ' Sheet25 Programmierung
        btnCurrentSheet.Text = ReadFromLanguageFile(Me.Name, "*1841")            ' Sheet25 Programmierung
    End Sub

    ''' <summary>
    ''' When checked, enables the prefix box with a white background; when unchecked, disables it
    ''' with grey 204,204,204. The preview is then refreshed so the shown name matches the new
    ''' state.
    ''' </summary>
    Private Sub chkPrefix_Click(sender As Object, e As EventArgs) Handles chkPrefix.Click
        If chkPrefix.Checked = True Then
            txtPrefix.Enabled = True
            txtPrefix.BackColor = Color.FromArgb(255, 255, 255)
        End If
        If chkPrefix.Checked = False Then
            txtPrefix.Enabled = False
            txtPrefix.BackColor = Color.FromArgb(204, 204, 204)
        End If
        PreviewStatus()
    End Sub

    ''' <summary>
    ''' Same behaviour as chkPrefix_Click, applied to the suffix box.
    ''' </summary>
    Private Sub chkSuffix_Click(sender As Object, e As EventArgs) Handles chkSuffix.Click
        If chkSuffix.Checked = True Then
            txtSuffix.Enabled = True
            txtSuffix.BackColor = Color.FromArgb(255, 255, 255)
        End If
        If chkSuffix.Checked = False Then
            txtSuffix.Enabled = False
            txtSuffix.BackColor = Color.FromArgb(204, 204, 204)
        End If
        PreviewStatus()
    End Sub

    ''' <summary>
    ''' Opens the folder dialog at GetCurrWorkingDir's folder with msgtext(4) as its prompt; only an
    ''' OK result changes sFilepath and the text box.
    ''' </summary>
    Private Sub cmdGetPath_Click(sender As Object, e As EventArgs) Handles cmdGetPath.Click
        FolderBrowserDialog.Description = msgtext(4)
        FolderBrowserDialog.SelectedPath = GetCurrWorkingDir()
        If FolderBrowserDialog.ShowDialog() <> DialogResult.OK Then Exit Sub
        sFilepath = FolderBrowserDialog.SelectedPath
        ' A cancelled dialog keeps the folder chosen before. An empty string equals Nothing in VB,
        ' so no backslash is added to an empty selection.
        If Not sFilepath = Nothing Then
            sFilepath = sFilepath & "\"
        End If
        ' cmdSaveFiles_Click validates this text box and copies it back into sFilepath, so the
        ' chosen folder must be shown here.
        txtFolderPath.Text = sFilepath
    End Sub

    ''' <summary>
    ''' Runs on the bgwSaveFiles worker thread. For each sheet, in the drawing's order, it reports
    ''' progress and then uses Me.Invoke to run that sheet's export on the form's thread, where the
    ''' checkboxes, combos and text boxes can be read. Invoke waits for the delegate to finish, so
    ''' the captured index i still holds the current value inside it. Item i of lstSheetnames must
    ''' correspond to sheet i, which holds while the sheets are the same as at load.
    ''' </summary>
    Private Sub SaveFiles()
        Dim bStatus As Boolean
        ' This local holds only the subfolder part (for example DXF\ or an empty string); the full
        ' path goes into the field through Me.sFilename.
        Dim sFilename As String
        Dim lErrors As Long
        Dim lWarnings As Long
        Dim lPdfErrors As Long
        Dim lPdfWarnings As Long
        Dim swModelDocExt As ModelDocExtension
        Dim swExportPDFData As ExportPdfData
        Dim i As Integer
        Dim progress As Integer
        ' Sheet names are read fresh from the drawing. Each entry is overwritten with its cleaned
        ' form after activation, so ActivateSheet always receives the real sheet name.
        Dim drwSheetNames As Object = swDrawingDoc.GetSheetNames()
        For i = 0 To UBound(drwSheetNames)
            ' Progress runs from 0 to 100 across the sheets. With five sheets UBound is 4, so i =
            ' 1 gives CInt(100 * 1 / 4) = 25. With one sheet UBound is 0, and the else branch
            ' reports 100 instead of dividing by zero.
            If UBound(drwSheetNames) > 0 Then
                progress = CInt(100 * i / UBound(drwSheetNames))
            Else
                progress = 100
            End If
            ' ReportProgress passes msgtext(6) as user state to bgwSaveFiles_ProgressChanged,
            ' which updates frmLoadScreen on the form's thread.
            bgwSaveFiles.ReportProgress(progress, msgtext(6))
            Me.Invoke(Sub()
                          If lstSheetnames.Items(i).Checked = True Then

                              ' Activating the sheet makes it the one that SaveAs4 and SaveAs
                              ' export, and GetCurrentSheet then returns it for the property read.
                              bStatus = swDrawingDoc.ActivateSheet(drwSheetNames(i))
                              swSheet = swModelDoc.GetCurrentSheet
                              SheetProp = swSheet.GetProperties
                              If lstSheetnames.Items(i).Checked = True Then
                                  ' The array entry is replaced by CleanFilename's result, using _
                                  ' as the replacement, and every file name built below uses that
                                  ' result.
                                  drwSheetNames(i) = CleanFilename(CStr(drwSheetNames(i)), "_")

                                  '### DXF ###
                                  If chkDXF.Checked = True Then
                                      ' The version combo's selected index is passed through
                                      ' unchanged, so the order of items added in Load is part of
                                      ' what this call receives.
                                      swApp.SetUserPreferenceIntegerValue(0, cboDXFVersion.SelectedIndex)
                                      If obDXFAutoCADFont.Checked = True Then
                                          swApp.SetUserPreferenceIntegerValue(1, 0)
                                      Else
                                          swApp.SetUserPreferenceIntegerValue(1, 1)
                                      End If
                                      If obDXFAutoCADLineStyle.Checked = True Then
                                          swApp.SetUserPreferenceIntegerValue(135, 0)
                                      Else
                                          swApp.SetUserPreferenceIntegerValue(135, 1)
                                      End If
                                      If obDXFSpline.Checked = True Then
                                          swApp.SetUserPreferenceToggle(358, True)
                                      Else
                                          swApp.SetUserPreferenceToggle(358, False)
                                      End If
                                      ' These fixed values are written on every DXF export,
                                      ' whatever the form's options are.
                                      swApp.SetUserPreferenceIntegerValue(253, 0)
                                      swApp.SetUserPreferenceToggle(8, False)
                                      swApp.SetUserPreferenceIntegerValue(136, 0)
                                      swApp.SetUserPreferenceToggle(316, False)
                                      swApp.SetUserPreferenceToggle(316, False)
                                      swApp.SetUserPreferenceToggle(484, False)
                                      ' With format folders on, a subfolder named after the format
                                      ' is created under sFilepath when Dir finds none, and that
                                      ' name plus a backslash is placed in front of the file name.
                                      If chkFormatFolders.Checked = True Then
                                          If Dir(sFilepath & "DXF", vbDirectory) = "" Then MkDir(sFilepath & "DXF")
                                          sFilename = "DXF\"
                                      Else
                                          sFilename = ""
                                      End If
                                      ' Exactly one of the four prefix/suffix combinations
                                      ' matches, so each format is saved once per sheet. Example:
                                      ' sFilepath C:\Out\, folders on, prefix A_, sheet Sheet1,
                                      ' suffix _r2 gives C:\Out\DXF\A_Sheet1_r2.DXF.
                                      If chkPrefix.Checked = True And chkSuffix.Checked = False Then
                                          Me.sFilename = sFilepath & sFilename & txtPrefix.Text & drwSheetNames(i)
                                          ' The Silent option keeps SaveAs4 from opening dialogs
                                          ' in the middle of the batch; errors and warnings are
                                          ' returned in lErrors and lWarnings.
                                          bStatus = swModelDoc.SaveAs4(Me.sFilename & ".DXF", swSaveAsVersion_e.swSaveAsCurrentVersion, swSaveAsOptions_e.swSaveAsOptions_Silent, lErrors, lWarnings)
                                      End If
                                      If chkPrefix.Checked = False And chkSuffix.Checked = True Then
                                          Me.sFilename = sFilepath & sFilename & drwSheetNames(i) & txtSuffix.Text
                                          bStatus = swModelDoc.SaveAs4(Me.sFilename & ".DXF", swSaveAsVersion_e.swSaveAsCurrentVersion, swSaveAsOptions_e.swSaveAsOptions_Silent, lErrors, lWarnings)
                                      End If
                                      If chkPrefix.Checked = True And chkSuffix.Checked = True Then
                                          Me.sFilename = sFilepath & sFilename & txtPrefix.Text & drwSheetNames(i) & txtSuffix.Text
                                          bStatus = swModelDoc.SaveAs4(Me.sFilename & ".DXF", swSaveAsVersion_e.swSaveAsCurrentVersion, swSaveAsOptions_e.swSaveAsOptions_Silent, lErrors, lWarnings)
                                      End If
                                      If chkPrefix.Checked = False And chkSuffix.Checked = False Then
                                          Me.sFilename = sFilepath & sFilename & drwSheetNames(i)
                                          bStatus = swModelDoc.SaveAs4(Me.sFilename & ".DXF", swSaveAsVersion_e.swSaveAsCurrentVersion, swSaveAsOptions_e.swSaveAsOptions_Silent, lErrors, lWarnings)
                                      End If
                                  End If

                                  '### DWG ###
                                  If chkDWG.Checked = True Then
                                      swApp.SetUserPreferenceIntegerValue(0, cboDWGVersion.SelectedIndex)
                                      If obDWGAutoCADFont.Checked = True Then
                                          swApp.SetUserPreferenceIntegerValue(1, 0)
                                      Else
                                          swApp.SetUserPreferenceIntegerValue(1, 1)
                                      End If
                                      If obDWGAutoCADLineStyle.Checked = True Then
                                          swApp.SetUserPreferenceIntegerValue(135, 0)
                                      Else
                                          swApp.SetUserPreferenceIntegerValue(135, 1)
                                      End If
                                      If obDWGSpline.Checked = True Then
                                          swApp.SetUserPreferenceToggle(358, True)
                                      Else
                                          swApp.SetUserPreferenceToggle(358, False)
                                      End If
                                      swApp.SetUserPreferenceIntegerValue(253, 0)
                                      swApp.SetUserPreferenceToggle(8, False)
                                      swApp.SetUserPreferenceIntegerValue(136, 0)
                                      swApp.SetUserPreferenceToggle(316, False)
                                      swApp.SetUserPreferenceToggle(316, False)
                                      swApp.SetUserPreferenceToggle(484, False)
                                      If chkFormatFolders.Checked = True Then
                                          If Dir(sFilepath & "DWG", vbDirectory) = "" Then MkDir(sFilepath & "DWG")
                                          sFilename = "DWG\"
                                      Else
                                          sFilename = ""
                                      End If
                                      If chkPrefix.Checked = True And chkSuffix.Checked = False Then
                                          Me.sFilename = sFilepath & sFilename & txtPrefix.Text & drwSheetNames(i)
                                          bStatus = swModelDoc.SaveAs4(Me.sFilename & ".DWG", swSaveAsVersion_e.swSaveAsCurrentVersion, swSaveAsOptions_e.swSaveAsOptions_Silent, lErrors, lWarnings)
                                      End If
                                      If chkPrefix.Checked = False And chkSuffix.Checked = True Then
                                          Me.sFilename = sFilepath & sFilename & drwSheetNames(i) & txtSuffix.Text
                                          bStatus = swModelDoc.SaveAs4(Me.sFilename & ".DWG", swSaveAsVersion_e.swSaveAsCurrentVersion, swSaveAsOptions_e.swSaveAsOptions_Silent, lErrors, lWarnings)
                                      End If
                                      If chkPrefix.Checked = True And chkSuffix.Checked = True Then
                                          Me.sFilename = sFilepath & sFilename & txtPrefix.Text & drwSheetNames(i) & txtSuffix.Text
                                          bStatus = swModelDoc.SaveAs4(Me.sFilename & ".DWG", swSaveAsVersion_e.swSaveAsCurrentVersion, swSaveAsOptions_e.swSaveAsOptions_Silent, lErrors, lWarnings)
                                      End If
                                      If chkPrefix.Checked = False And chkSuffix.Checked = False Then
                                          Me.sFilename = sFilepath & sFilename & drwSheetNames(i)
                                          bStatus = swModelDoc.SaveAs4(Me.sFilename & ".DWG", swSaveAsVersion_e.swSaveAsCurrentVersion, swSaveAsOptions_e.swSaveAsOptions_Silent, lErrors, lWarnings)
                                      End If
                                  End If

                                  '### TIF ###
                                  If chkTIF.Checked = True Then
                                      ' TIF, JPG, PNG and PSD share preference ids 7, 9, 6, 405,
                                      ' 406 and 11, so each block rewrites them from its own
                                      ' controls before saving.
                                      If obTIFSW.Checked = True Then swApp.SetUserPreferenceIntegerValue(7, 0)
                                      If obTIFFarbe.Checked = True Then swApp.SetUserPreferenceIntegerValue(7, 1)
                                      ' Compression is chosen by comparing the combo text with the
                                      ' exact strings added in obTIFSW_CheckedChanged. If those
                                      ' strings change, none of these three tests matches and the
                                      ' preference keeps whatever value it had before.
                                      If cboTIFCompress.Text = "Group4Fax" Then swApp.SetUserPreferenceIntegerValue(8, 2)
                                      If cboTIFCompress.Text = "Packbits" Then swApp.SetUserPreferenceIntegerValue(8, 1)
                                      If cboTIFCompress.Text = "Uncompressed" Then swApp.SetUserPreferenceIntegerValue(8, 0)
                                      ' CInt converts the dpi combo text; the lists filled in Load
                                      ' contain only numeric strings such as 100.
                                      swApp.SetUserPreferenceIntegerValue(9, CInt(cboTIFdpi.Text))
                                      swApp.SetUserPreferenceIntegerValue(6, 1)
                                      swApp.SetUserPreferenceToggle(405, False)
                                      ' The first entry of the active sheet's property array is
                                      ' passed as the toggle value, so it can differ from one
                                      ' sheet to the next.
                                      swApp.SetUserPreferenceToggle(406, SheetProp(0))
                                      swApp.SetUserPreferenceIntegerValue(11, 100)
                                      If chkFormatFolders.Checked = True Then
                                          If Dir(sFilepath & "TIF", vbDirectory) = "" Then MkDir(sFilepath & "TIF")
                                          sFilename = "TIF\"
                                      Else
                                          sFilename = ""
                                      End If
                                      If chkPrefix.Checked = True And chkSuffix.Checked = False Then
                                          Me.sFilename = sFilepath & sFilename & txtPrefix.Text & drwSheetNames(i)
                                          bStatus = swModelDoc.SaveAs4(Me.sFilename & ".TIF", swSaveAsVersion_e.swSaveAsCurrentVersion, swSaveAsOptions_e.swSaveAsOptions_Silent, lErrors, lWarnings)
                                      End If
                                      If chkPrefix.Checked = False And chkSuffix.Checked = True Then
                                          Me.sFilename = sFilepath & sFilename & drwSheetNames(i) & txtSuffix.Text
                                          bStatus = swModelDoc.SaveAs4(Me.sFilename & ".TIF", swSaveAsVersion_e.swSaveAsCurrentVersion, swSaveAsOptions_e.swSaveAsOptions_Silent, lErrors, lWarnings)
                                      End If
                                      If chkPrefix.Checked = True And chkSuffix.Checked = True Then
                                          Me.sFilename = sFilepath & sFilename & txtPrefix.Text & drwSheetNames(i) & txtSuffix.Text
                                          bStatus = swModelDoc.SaveAs4(Me.sFilename & ".TIF", swSaveAsVersion_e.swSaveAsCurrentVersion, swSaveAsOptions_e.swSaveAsOptions_Silent, lErrors, lWarnings)
                                      End If
                                      If chkPrefix.Checked = False And chkSuffix.Checked = False Then
                                          Me.sFilename = sFilepath & sFilename & drwSheetNames(i)
                                          bStatus = swModelDoc.SaveAs4(Me.sFilename & ".TIF", swSaveAsVersion_e.swSaveAsCurrentVersion, swSaveAsOptions_e.swSaveAsOptions_Silent, lErrors, lWarnings)
                                      End If
                                  End If

                                  '### JPG ###
                                  If chkJPG.Checked = True Then
                                      If obJPGSW.Checked = True Then swApp.SetUserPreferenceIntegerValue(7, 0)
                                      If obJPGFarbe.Checked = True Then swApp.SetUserPreferenceIntegerValue(7, 1)
                                      swApp.SetUserPreferenceIntegerValue(9, CInt(cboJPGdpi.Text))
                                      ' The JPG compression control's Value, converted with CInt,
                                      ' is written as preference 385; Load sets it to 1.
                                      swApp.SetUserPreferenceIntegerValue(385, CInt(txtJPGCompression.Value))
                                      swApp.SetUserPreferenceIntegerValue(6, 1)
                                      swApp.SetUserPreferenceToggle(405, False)
                                      swApp.SetUserPreferenceToggle(406, SheetProp(0))
                                      swApp.SetUserPreferenceIntegerValue(11, 100)
                                      If chkFormatFolders.Checked = True Then
                                          If Dir(sFilepath & "JPG", vbDirectory) = "" Then MkDir(sFilepath & "JPG")
                                          sFilename = "JPG\"
                                      Else
                                          sFilename = ""
                                      End If
                                      If chkPrefix.Checked = True And chkSuffix.Checked = False Then
                                          Me.sFilename = sFilepath & sFilename & txtPrefix.Text & drwSheetNames(i)
                                          bStatus = swModelDoc.SaveAs4(Me.sFilename & ".JPG", swSaveAsVersion_e.swSaveAsCurrentVersion, swSaveAsOptions_e.swSaveAsOptions_Silent, lErrors, lWarnings)
                                      End If
                                      If chkPrefix.Checked = False And chkSuffix.Checked = True Then
                                          Me.sFilename = sFilepath & sFilename & drwSheetNames(i) & txtSuffix.Text
                                          bStatus = swModelDoc.SaveAs4(Me.sFilename & ".JPG", swSaveAsVersion_e.swSaveAsCurrentVersion, swSaveAsOptions_e.swSaveAsOptions_Silent, lErrors, lWarnings)
                                      End If
                                      If chkPrefix.Checked = True And chkSuffix.Checked = True Then
                                          Me.sFilename = sFilepath & sFilename & txtPrefix.Text & drwSheetNames(i) & txtSuffix.Text
                                          bStatus = swModelDoc.SaveAs4(Me.sFilename & ".JPG", swSaveAsVersion_e.swSaveAsCurrentVersion, swSaveAsOptions_e.swSaveAsOptions_Silent, lErrors, lWarnings)
                                      End If
                                      If chkPrefix.Checked = False And chkSuffix.Checked = False Then
                                          Me.sFilename = sFilepath & sFilename & drwSheetNames(i)
                                          bStatus = swModelDoc.SaveAs4(Me.sFilename & ".JPG", swSaveAsVersion_e.swSaveAsCurrentVersion, swSaveAsOptions_e.swSaveAsOptions_Silent, lErrors, lWarnings)
                                      End If
                                  End If

                                  '### PNG ###
                                  If chkPNG.Checked = True Then
                                      If obPNGSW.Checked = True Then swApp.SetUserPreferenceIntegerValue(7, 0)
                                      If obPNGFarbe.Checked = True Then swApp.SetUserPreferenceIntegerValue(7, 1)
                                      swApp.SetUserPreferenceIntegerValue(9, CInt(cboPNGdpi.Text))
                                      swApp.SetUserPreferenceIntegerValue(6, 1)
                                      swApp.SetUserPreferenceToggle(405, False)
                                      swApp.SetUserPreferenceToggle(406, SheetProp(0))
                                      swApp.SetUserPreferenceIntegerValue(11, 100)
                                      If chkFormatFolders.Checked = True Then
                                          If Dir(sFilepath & "PNG", vbDirectory) = "" Then MkDir(sFilepath & "PNG")
                                          sFilename = "PNG\"
                                      Else
                                          sFilename = ""
                                      End If
                                      If chkPrefix.Checked = True And chkSuffix.Checked = False Then
                                          Me.sFilename = sFilepath & sFilename & txtPrefix.Text & drwSheetNames(i)
                                          bStatus = swModelDoc.SaveAs4(Me.sFilename & ".PNG", swSaveAsVersion_e.swSaveAsCurrentVersion, swSaveAsOptions_e.swSaveAsOptions_Silent, lErrors, lWarnings)
                                      End If
                                      If chkPrefix.Checked = False And chkSuffix.Checked = True Then
                                          Me.sFilename = sFilepath & sFilename & drwSheetNames(i) & txtSuffix.Text
                                          bStatus = swModelDoc.SaveAs4(Me.sFilename & ".PNG", swSaveAsVersion_e.swSaveAsCurrentVersion, swSaveAsOptions_e.swSaveAsOptions_Silent, lErrors, lWarnings)
                                      End If
                                      If chkPrefix.Checked = True And chkSuffix.Checked = True Then
                                          Me.sFilename = sFilepath & sFilename & txtPrefix.Text & drwSheetNames(i) & txtSuffix.Text
                                          bStatus = swModelDoc.SaveAs4(Me.sFilename & ".PNG", swSaveAsVersion_e.swSaveAsCurrentVersion, swSaveAsOptions_e.swSaveAsOptions_Silent, lErrors, lWarnings)
                                      End If
                                      If chkPrefix.Checked = False And chkSuffix.Checked = False Then
                                          Me.sFilename = sFilepath & sFilename & drwSheetNames(i)
                                          bStatus = swModelDoc.SaveAs4(Me.sFilename & ".PNG", swSaveAsVersion_e.swSaveAsCurrentVersion, swSaveAsOptions_e.swSaveAsOptions_Silent, lErrors, lWarnings)
                                      End If
                                  End If

                                  '### PSD ###
                                  If chkPSD.Checked = True Then
                                      If obPSDSW.Checked = True Then swApp.SetUserPreferenceIntegerValue(7, 0)
                                      If obPSDFarbe.Checked = True Then swApp.SetUserPreferenceIntegerValue(7, 1)
                                      swApp.SetUserPreferenceIntegerValue(9, CInt(cboPSDdpi.Text))
                                      swApp.SetUserPreferenceIntegerValue(6, 1)
                                      swApp.SetUserPreferenceToggle(405, False)
                                      swApp.SetUserPreferenceToggle(406, SheetProp(0))
                                      swApp.SetUserPreferenceIntegerValue(11, 100)
                                      If chkFormatFolders.Checked = True Then
                                          If Dir(sFilepath & "PSD", vbDirectory) = "" Then MkDir(sFilepath & "PSD")
                                          sFilename = "PSD\"
                                      Else
                                          sFilename = ""
                                      End If
                                      If chkPrefix.Checked = True And chkSuffix.Checked = False Then
                                          Me.sFilename = sFilepath & sFilename & txtPrefix.Text & drwSheetNames(i)
                                          bStatus = swModelDoc.SaveAs4(Me.sFilename & ".PSD", swSaveAsVersion_e.swSaveAsCurrentVersion, swSaveAsOptions_e.swSaveAsOptions_Silent, lErrors, lWarnings)
                                      End If
                                      If chkPrefix.Checked = False And chkSuffix.Checked = True Then
                                          Me.sFilename = sFilepath & sFilename & drwSheetNames(i) & txtSuffix.Text
                                          bStatus = swModelDoc.SaveAs4(Me.sFilename & ".PSD", swSaveAsVersion_e.swSaveAsCurrentVersion, swSaveAsOptions_e.swSaveAsOptions_Silent, lErrors, lWarnings)
                                      End If
                                      If chkPrefix.Checked = True And chkSuffix.Checked = True Then
                                          Me.sFilename = sFilepath & sFilename & txtPrefix.Text & drwSheetNames(i) & txtSuffix.Text
                                          bStatus = swModelDoc.SaveAs4(Me.sFilename & ".PSD", swSaveAsVersion_e.swSaveAsCurrentVersion, swSaveAsOptions_e.swSaveAsOptions_Silent, lErrors, lWarnings)
                                      End If
                                      If chkPrefix.Checked = False And chkSuffix.Checked = False Then
                                          Me.sFilename = sFilepath & sFilename & drwSheetNames(i)
                                          bStatus = swModelDoc.SaveAs4(Me.sFilename & ".PSD", swSaveAsVersion_e.swSaveAsCurrentVersion, swSaveAsOptions_e.swSaveAsOptions_Silent, lErrors, lWarnings)
                                      End If
                                  End If

                                  '### PDF ###
                                  If chkPDF.Checked = True Then
                                      ' PDF uses its own ids: toggle 323 follows the colour
                                      ' choice, and the dpi combo value is written to both 534 and
                                      ' 535.
                                      If obPDFSW.Checked = True Then swApp.SetUserPreferenceToggle(323, False)
                                      If obPDFFarbe.Checked = True Then swApp.SetUserPreferenceToggle(323, True)
                                      swApp.SetUserPreferenceIntegerValue(534, CInt(cboPDFdpi.Text))
                                      swApp.SetUserPreferenceIntegerValue(535, CInt(cboPDFdpi.Text))
                                      swApp.SetUserPreferenceToggle(324, True)
                                      swApp.SetUserPreferenceToggle(325, False)
                                      swApp.SetUserPreferenceToggle(720, False)
                                      swApp.SetUserPreferenceToggle(326, False)
                                      swApp.SetUserPreferenceToggle(327, True)
                                      swApp.SetUserPreferenceToggle(581, False)
                                      If chkFormatFolders.Checked = True Then
                                          If Dir(sFilepath & "PDF", vbDirectory) = "" Then MkDir(sFilepath & "PDF")
                                          sFilename = "PDF\"
                                      Else
                                          sFilename = ""
                                      End If

                                      ' The PDF name is built from the same four combinations, but
                                      ' the file is saved only once, afterwards, through the
                                      ' extension object.
                                      If chkPrefix.Checked = True And chkSuffix.Checked = False Then
                                          Me.sFilename = sFilepath & sFilename & txtPrefix.Text & drwSheetNames(i)
                                      End If
                                      If chkPrefix.Checked = False And chkSuffix.Checked = True Then
                                          Me.sFilename = sFilepath & sFilename & drwSheetNames(i) & txtSuffix.Text
                                      End If
                                      If chkPrefix.Checked = True And chkSuffix.Checked = True Then
                                          Me.sFilename = sFilepath & sFilename & txtPrefix.Text & drwSheetNames(i) & txtSuffix.Text
                                      End If
                                      If chkPrefix.Checked = False And chkSuffix.Checked = False Then
                                          Me.sFilename = sFilepath & sFilename & drwSheetNames(i)
                                      End If
                                      swModelDocExt = swModelDoc.Extension
                                      ' Export data is fetched from the application for each PDF
                                      ' save, and its sheet selection is set before SaveAs
                                      ' receives it.
                                      swExportPDFData = swApp.GetExportFileData(swExportDataFileType_e.swExportPdfData)
                                      bStatus = swExportPDFData.SetSheets(2, Nothing)
                                      ' The Copy option saves the PDF as a copy of the document;
                                      ' errors and warnings go into separate PDF counters.
                                      bStatus = swModelDocExt.SaveAs(Me.sFilename & ".PDF", swSaveAsVersion_e.swSaveAsCurrentVersion, swSaveAsOptions_e.swSaveAsOptions_Copy, swExportPDFData, lPdfErrors, lPdfWarnings)
                                  End If
                              End If
                          End If
                      End Sub)
        Next
        ' After the loop, the sheet that was active when Save was clicked is restored from
        ' CurrSheetName, which cmdSaveFiles_Click set.
        swModelDoc.ActivateSheet(CurrSheetName)
    End Sub

    ''' <summary>
    ''' Checks the folder, then requires at least one format and at least one checked sheet; each
    ''' failure shows its own msgtext and stops. Only when all checks pass does it start the worker.
    ''' CurrSheetName is stored first so SaveFiles can restore that sheet.
    ''' </summary>
    Private Sub cmdSaveFiles_Click(sender As Object, e As EventArgs) Handles cmdSaveFiles.Click
        Dim bCheck As Boolean = False
        Dim sheet As Integer

        Dim Sheets As Integer = lstSheetnames.Items.Count - 1
        CurrSheetName = swModelDoc.GetCurrentSheet.GetName
        If ValidateFolderPath() = True Then
            ' ValidateFolderPath has just written the trimmed path, with a trailing backslash,
            ' back into the text box, so this read gets the normalized form.
            sFilepath = txtFolderPath.Text
            If chkDXF.Checked = False And chkDWG.Checked = False And chkPDF.Checked = False And chkPNG.Checked = False And chkJPG.Checked = False And chkPSD.Checked = False And chkTIF.Checked = False Then
                MsgBox(msgtext(3)) ' Sheet25 Programmierung   Choose at least one image format
                Exit Sub
            End If
            ' Me.Invoke called from the form's own thread runs the delegate immediately, so bCheck
            ' is set before the test below; one checked item is enough.
            For sheet = 0 To Sheets
                Me.Invoke(Sub()
                              If lstSheetnames.Items(sheet).Checked = True Then
                                  bCheck = True
                              End If
                          End Sub)
            Next
            If bCheck = False Then
                MsgBox(msgtext(5)) ' Sheet25 Programmierung   Select sheets to save and pick save...
                Exit Sub
            End If
            ' The work continues in bgwSaveFiles_DoWork; this handler returns without waiting for
            ' it.
            bgwSaveFiles.RunWorkerAsync()
        End If
    End Sub

    ''' <summary>
    ''' Uses the class-level i as its loop counter.
    ''' </summary>
    Private Sub cmdCheckAll_Click(sender As Object, e As EventArgs) Handles cmdCheckAll.Click
        For i = 0 To lstSheetnames.Items.Count - 1
            lstSheetnames.Items(i).Checked = True
        Next i
    End Sub

    ''' <summary>
    ''' Returns True only for a non-blank path that names an existing folder and not a file. The
    ''' checks run in that order so each case gets its own message. On success, the trimmed path is
    ''' written back to txtFolderPath with a backslash added if it lacks one; for example, " C:\Out
    ''' " becomes C:\Out\ when that folder exists.
    ''' </summary>
    Private Function ValidateFolderPath() As Boolean
        Try
            Dim savePath As String = txtFolderPath.Text.Trim()
            If String.IsNullOrWhiteSpace(savePath) Then
                MsgBox(msgtext(14)) ' Sheet25 Programmierung   Path cannot be empty
                Return False
            End If
            If File.Exists(savePath) Then
                MsgBox(msgtext(10)) ' Sheet25 Programmierung   Path must be a folder, not a file
                Return False
            End If
            If Not Directory.Exists(savePath) Then
                MsgBox(msgtext(11)) ' Sheet25 Programmierung   Folder does not exist
                Return False
            End If
            If Not savePath.EndsWith("\") Then
                savePath = savePath & "\"
            End If
            txtFolderPath.Text = savePath
            Return True
        Catch ex As ArgumentException
            MsgBox(msgtext(12)) ' Sheet25 Programmierung   Invalid path format
            Return False
        Catch ex As Exception
            MsgBox(msgtext(13) & vbCrLf & ex.Message) ' Sheet25 Programmierung   Error validating path
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Writes the registry file, then shows msgtext(7) followed by a fixed German text that gives
    ''' the macro folder and three numbered steps for applying the file.
    ''' </summary>
    Private Sub cmdSetup_Click(sender As Object, e As EventArgs) Handles cmdSetup.Click
        CreateRegFile()
        MsgBox(msgtext(7) & vbCrLf & "Diese liegt unter:" & vbCrLf & Microsoft.VisualBasic.Left(swApp.GetCurrentMacroPathName, InStrRev(swApp.GetCurrentMacroPathName, "\")) & vbCrLf & vbCrLf & "1. Schließen Sie SOLIDWORKS" & vbCrLf & "2. Führen Sie die Registrierungsdatei aus" & vbCrLf & "3. Probieren Sie es erneut")
    End Sub

    ''' <summary>
    ''' Builds a .reg file that sets four view-after-saving values under the application's Export
    ''' Settings key to dword 0. It writes the file into the macro's folder as DrawingSaveAs.reg,
    ''' and the True argument to CreateTextFile overwrites any existing file.
    ''' </summary>
    Private Sub CreateRegFile()
        Dim objFSO
        Dim objFile
        Dim SWXVersion As String
        Dim strText As String

        ' The key name uses a number derived from the revision. Left keeps the first two
        ' characters, and VB converts that text to a number when adding 1992, so a revision
        ' starting with 31 gives 2023 in the key path.
        SWXVersion = swApp.RevisionNumber
        SWXVersion = Microsoft.VisualBasic.Left(SWXVersion, 2)
        SWXVersion = SWXVersion + 1992

        strText = "Windows Registry Editor Version 5.00" & vbCrLf & vbCrLf & "[HKEY_CURRENT_USER\Software\Solidworks\Solidworks " & SWXVersion & "\Export Settings]" & vbCrLf & """View JPEG After Saving""=dword:00000000" & vbCrLf & """View PDF After Saving""=dword:00000000" & vbCrLf & """View PNG After Saving""=dword:00000000" & vbCrLf & """View TIF After Saving""=dword:00000000"

        ' FileSystemObject is created by late binding through CreateObject, so objFSO and objFile
        ' are untyped.
        objFSO = CreateObject("Scripting.FileSystemObject")
        objFile = objFSO.CreateTextFile(Microsoft.VisualBasic.Left(swApp.GetCurrentMacroPathName, InStrRev(swApp.GetCurrentMacroPathName, "\")) & "DrawingSaveAs.reg", True)
        objFile.WriteLine(strText)
        objFile.Close()

    End Sub

    ''' <summary>
    ''' Refills the TIF compression list whenever the black-and-white option changes.
    ''' Black-and-white offers Uncompressed, Group4Fax and Packbits; colour offers only Uncompressed
    ''' and Packbits. Uncompressed is selected in both cases, so an earlier Group4Fax choice cannot
    ''' remain after switching to colour.
    ''' </summary>
    Private Sub obTIFSW_CheckedChanged(sender As Object, e As EventArgs) Handles obTIFSW.CheckedChanged
        If obTIFSW.Checked = True Then
            cboTIFCompress.Items.Clear()
            cboTIFCompress.Items.Add("Uncompressed")
            cboTIFCompress.Items.Add("Group4Fax")
            cboTIFCompress.Items.Add("Packbits")
            cboTIFCompress.SelectedIndex = 0
        Else
            cboTIFCompress.Items.Clear()
            cboTIFCompress.Items.Add("Uncompressed")
            cboTIFCompress.Items.Add("Packbits")
            cboTIFCompress.SelectedIndex = 0
        End If
    End Sub

    ''' <summary>
    ''' Cleans the prefix and suffix in place, then shows in lblPreview the first sheet's cleaned
    ''' name with the active parts attached. Writing the cleaned text back raises TextChanged only
    ''' when cleaning changed it, so the re-entry through the text handlers ends after one more
    ''' pass. It needs at least one item in lstSheetnames, which Load fills before the first call.
    ''' </summary>
    Private Sub PreviewStatus()
        txtPrefix.Text = CleanFilename(txtPrefix.Text, "_")
        txtSuffix.Text = CleanFilename(txtSuffix.Text, "_")
        If chkPrefix.Checked = True And chkSuffix.Checked = False Then
            lblPreview.Text = txtPrefix.Text & CleanFilename(lstSheetnames.Items(0).Text, "_")
        End If
        If chkPrefix.Checked = False And chkSuffix.Checked = True Then
            lblPreview.Text = CleanFilename(lstSheetnames.Items(0).Text, "_") & txtSuffix.Text
        End If
        If chkPrefix.Checked = True And chkSuffix.Checked = True Then
            lblPreview.Text = txtPrefix.Text & CleanFilename(lstSheetnames.Items(0).Text, "_") & txtSuffix.Text
        End If
        If chkPrefix.Checked = False And chkSuffix.Checked = False Then
            lblPreview.Text = CleanFilename(lstSheetnames.Items(0).Text, "_")
        End If
    End Sub

    ''' <summary>
    ''' Selects black-and-white for all five formats; when obTIFSW changes state, its CheckedChanged
    ''' also refills the compression list.
    ''' </summary>
    Private Sub SetAllSW()
        obPDFSW.Checked = True
        obTIFSW.Checked = True
        obPSDSW.Checked = True
        obJPGSW.Checked = True
        obPNGSW.Checked = True
    End Sub

    ''' <summary>
    ''' Every edit refreshes the preview; see PreviewStatus for the re-entry this causes.
    ''' </summary>
    Private Sub txtPrefix_TextChanged(sender As Object, e As EventArgs) Handles txtPrefix.TextChanged
        PreviewStatus()
    End Sub

    Private Sub txtSuffix_TextChanged(sender As Object, e As EventArgs) Handles txtSuffix.TextChanged
        PreviewStatus()
    End Sub

    Private Sub cmdAllSW_Click(sender As Object, e As EventArgs) Handles cmdAllSW.Click
        SetAllSW()
    End Sub

    ''' <summary>
    ''' Colour counterpart of SetAllSW, applied to the five formats.
    ''' </summary>
    Private Sub cmdAllFarb_Click(sender As Object, e As EventArgs) Handles cmdAllFarb.Click
        obPDFFarbe.Checked = True
        obTIFFarbe.Checked = True
        obPSDFarbe.Checked = True
        obJPGFarbe.Checked = True
        obPNGFarbe.Checked = True
    End Sub

    ''' <summary>
    ''' Settings are saved before the form hides and GlobalCloseRoutine runs.
    ''' </summary>
    Private Sub cmdEnd_Click(sender As Object, e As EventArgs) Handles cmdEnd.Click
        SaveUserSettings(Me, Me.Name)
        Me.Hide()
        GlobalCloseRoutine()
    End Sub

    ''' <summary>
    ''' Uses the class-level i as its loop counter.
    ''' </summary>
    Private Sub cmdUncheckAll_Click(sender As Object, e As EventArgs) Handles cmdUncheckAll.Click
        For i = 0 To lstSheetnames.Items.Count - 1
            lstSheetnames.Items(i).Checked = False
        Next i
    End Sub

    ' Executed on a seperate thread - do not access the UI in this sub
    Private Sub bgwSaveFiles_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles bgwSaveFiles.DoWork
        ' All export work happens in SaveFiles; an exception that escapes it reaches
        ' bgwSaveFiles_RunWorkerCompleted as e.Error.
        SaveFiles()
    End Sub
    ''' <summary>
    ''' The worker raises this event on the form's thread, so frmLoadScreen can be shown and updated
    ''' directly. Show is called again on each report, and a negative percentage is displayed as 0.
    ''' </summary>
    Private Sub bgwSaveFiles_ProgressChanged(sender As Object, e As System.ComponentModel.ProgressChangedEventArgs) Handles bgwSaveFiles.ProgressChanged
        ' Allows on update message to thread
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
    ''' An error shows its message and cancellation shows a fixed text; only the normal path
    ''' re-enables the form. frmLoadScreen is closed in all three cases.
    ''' </summary>
    Private Sub bgwSaveFiles_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bgwSaveFiles.RunWorkerCompleted
        ' Allows on update message to thread
        If e.Error IsNot Nothing Then
            MessageBox.Show(e.Error.Message)
        ElseIf e.Cancelled Then
            MessageBox.Show("Task cancelled!")
        Else
            Me.Enabled = True
        End If
        frmLoadScreen.Close()
    End Sub

    ''' <summary>
    ''' The order of steps matters. Language texts come first so msgtext is filled, then the sheet
    ''' list and combo contents, then the defaults. ReadUserSettings runs next so saved choices
    ''' override the defaults. Last, the prefix, suffix and folder are cleared, so those never come
    ''' back from saved settings.
    ''' </summary>
    Private Sub frmDRWSaveAs_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The analytics sender runs on a background thread with the form name as its argument, so
        ' it neither delays loading nor keeps the process alive.
        Dim thrAnalytics = New Threading.Thread(AddressOf AnalyticDataSender)
        thrAnalytics.IsBackground = True
        thrAnalytics.Start(Me.Name)

        SetFormLanguage()
        SheetCount = swDrawingDoc.GetSheetCount
        SheetNames = swDrawingDoc.GetSheetNames
        CurrSheetName = swDrawingDoc.GetCurrentSheet.GetName
        ' Graphics updates of the active view are paused while the form reads the sheets, and
        ' re-enabled after the current sheet is reactivated.
        swView = swModelDoc.ActiveView
        swView.EnableGraphicsUpdate = False
        lstSheetnames.BeginUpdate()
        For i = 0 To SheetCount - 1
            lstSheetnames.Items.Add(SheetNames(i))
        Next i
        lstSheetnames.EndUpdate()
        ' Keep the version lists in this order: SaveFiles passes the selected index, not the text,
        ' as the version preference.
        With cboDWGVersion
            .Items.Add("R12")
            .Items.Add("R13")
            .Items.Add("R14")
            .Items.Add("R2000-2002")
            .Items.Add("R2004-2006")
            .Items.Add("R2007-2009")
            .Items.Add("R2010")
            .Items.Add("R2013")
            .Items.Add("R2018")
        End With
        With cboDXFVersion
            .Items.Add("R12")
            .Items.Add("R13")
            .Items.Add("R14")
            .Items.Add("R2000-2002")
            .Items.Add("R2004-2006")
            .Items.Add("R2007-2009")
            .Items.Add("R2010")
            .Items.Add("R2013")
            .Items.Add("R2018")
        End With
        ' The dpi entries are numeric strings because SaveFiles converts the selected text with
        ' CInt.
        With cboPDFdpi
            .Items.Add("96")
            .Items.Add("200")
            .Items.Add("300")
            .Items.Add("600")
        End With
        With cboTIFdpi
            .Items.Add("50")
            .Items.Add("72")
            .Items.Add("100")
            .Items.Add("150")
            .Items.Add("200")
            .Items.Add("300")
            .Items.Add("360")
            .Items.Add("400")
            .Items.Add("600")
            .Items.Add("720")
            .Items.Add("800")
            .Items.Add("1200")
            .Items.Add("1440")
            .Items.Add("2880")
        End With
        With cboJPGdpi
            .Items.Add("50")
            .Items.Add("72")
            .Items.Add("100")
            .Items.Add("150")
            .Items.Add("200")
            .Items.Add("300")
            .Items.Add("360")
            .Items.Add("400")
            .Items.Add("600")
            .Items.Add("720")
            .Items.Add("800")
            .Items.Add("1200")
            .Items.Add("1440")
            .Items.Add("2880")
        End With
        With cboPSDdpi
            .Items.Add("50")
            .Items.Add("72")
            .Items.Add("100")
            .Items.Add("150")
            .Items.Add("200")
            .Items.Add("300")
            .Items.Add("360")
            .Items.Add("400")
            .Items.Add("600")
            .Items.Add("720")
            .Items.Add("800")
            .Items.Add("1200")
            .Items.Add("1440")
            .Items.Add("2880")
        End With
        With cboPNGdpi
            .Items.Add("50")
            .Items.Add("72")
            .Items.Add("100")
            .Items.Add("150")
            .Items.Add("200")
            .Items.Add("300")
            .Items.Add("360")
            .Items.Add("400")
            .Items.Add("600")
            .Items.Add("720")
            .Items.Add("800")
            .Items.Add("1200")
            .Items.Add("1440")
            .Items.Add("2880")
        End With
        ' Setup stays disabled and the status green unless one of the registry values read below
        ' is 1.
        cmdSetup.Enabled = False
        lblViewStatus.Text = msgtext(0) ' Sheet25 Programmierung   DrawingSaveAs is ready to use
        lblViewStatus.ForeColor = Color.FromArgb(0, 175, 0)
        swModelDoc.ActivateSheet(CurrSheetName)
        swView.EnableGraphicsUpdate = True

        ' Same revision-based number as in CreateRegFile, stored here in the field and used to
        ' read the four values that CreateRegFile writes.
        SWXVersion = swApp.RevisionNumber
        SWXVersion = Microsoft.VisualBasic.Left(SWXVersion, 2)
        SWXVersion = SWXVersion + 1992
        RegResult(0) = RegistryLesen("HKCU\Software\Solidworks\Solidworks " & SWXVersion & "\Export Settings\View JPEG After Saving")
        RegResult(1) = RegistryLesen("HKCU\Software\Solidworks\Solidworks " & SWXVersion & "\Export Settings\View PDF After Saving")
        RegResult(2) = RegistryLesen("HKCU\Software\Solidworks\Solidworks " & SWXVersion & "\Export Settings\View PNG After Saving")
        RegResult(3) = RegistryLesen("HKCU\Software\Solidworks\Solidworks " & SWXVersion & "\Export Settings\View TIF After Saving")
        ' Any value that parses to 1 switches the status to msgtext(1) in red and enables
        ' cmdSetup. A missing or non-numeric value makes Double.Parse throw, and the empty Catch
        ' skips it.
        For i = 0 To 3
            Try
                Dim tmpresult = Double.Parse(RegResult(i))
                If tmpresult = 1 Then
                    lblViewStatus.Text = msgtext(1) ' Sheet25 Programmierung   Bitte setzen Sie die Einstellung "Nach dem Speichern ansehen"
                    lblViewStatus.ForeColor = Color.FromArgb(255, 0, 0)
                    cmdSetup.Enabled = True
                End If
            Catch
            End Try
        Next i
        SetAllSW()
        ' Defaults: index 0 is 96 dpi for PDF, and index 2 is 100 dpi for the raster formats.
        cboPDFdpi.SelectedIndex = 0
        cboPNGdpi.SelectedIndex = 2
        cboTIFdpi.SelectedIndex = 2
        cboPSDdpi.SelectedIndex = 2
        cboJPGdpi.SelectedIndex = 2
        txtJPGCompression.Value = 1
        ' Called directly because SetAllSW raises CheckedChanged only if obTIFSW was not already
        ' checked; this ensures the compression list is filled either way.
        obTIFSW_CheckedChanged(obTIFSW, New EventArgs())
        ' Selecting the last item picks R2018, the newest version in each list.
        cboDXFVersion.SelectedIndex = cboDXFVersion.Items.Count - 1
        cboDWGVersion.SelectedIndex = cboDWGVersion.Items.Count - 1
        obDXFAutoCADFont.Checked = True
        obDWGAutoCADFont.Checked = True
        obDXFAutoCADLineStyle.Checked = True
        obDWGAutoCADLineStyle.Checked = True
        obDXFSpline.Checked = True
        obDWGSpline.Checked = True

        ' First preview, made before saved settings are applied; the Clear calls below refresh it
        ' again through TextChanged whenever they change the text.
        PreviewStatus()
        ReadUserSettings(Me, Me.Name)
        ' The prefix and suffix always start unchecked and empty, and the folder path empty,
        ' whatever ReadUserSettings restored.
        chkPrefix.Checked = False
        txtPrefix.Enabled = False
        txtPrefix.Clear()
        chkSuffix.Checked = False
        txtSuffix.Enabled = False
        txtSuffix.Clear()
        txtFolderPath.Clear()
    End Sub

    ''' <summary>
    ''' Hides this form and saves its settings, shows frmDrawing modally, and disposes this form
    ''' once that menu closes.
    ''' </summary>
    Private Sub btnBackToMenu_Click(sender As Object, e As EventArgs) Handles btnBackToMenu.Click
        Me.Hide()
        SaveUserSettings(Me, Me.Name)
        Dim MasterMenu As New frmDrawing
        MasterMenu.ShowDialog()
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Only a close made by the user runs GlobalCloseRoutine; closes for any other reason skip it.
    ''' </summary>
    Private Sub Form_Closing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If e.CloseReason = CloseReason.UserClosing Then
            GlobalCloseRoutine()
        End If
    End Sub

    Private Sub chkManualPath_CheckedChanged(sender As Object, e As EventArgs) Handles chkManualPath.CheckedChanged
        SetManualPathState()
    End Sub

    ''' <summary>
    ''' The folder text box can be typed into only when manual path entry is checked. Otherwise it
    ''' is read-only and disabled, and the folder dialog fills it.
    ''' </summary>
    Private Sub SetManualPathState()
        If chkManualPath.Checked Then
            txtFolderPath.ReadOnly = False
            txtFolderPath.Enabled = True
        Else
            txtFolderPath.ReadOnly = True
            txtFolderPath.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Checks only the items whose text equals the drawing's current sheet name and unchecks the
    ''' rest, using the class-level i; the action is then logged through LogMessage.
    ''' </summary>
    Private Sub btnCurrentSheet_Click(sender As Object, e As EventArgs) Handles btnCurrentSheet.Click
        Dim aliasCurrSheet As String = swModelDoc.GetCurrentSheet.GetName
        For i = 0 To lstSheetnames.Items.Count - 1
            If lstSheetnames.Items(i).Text = aliasCurrSheet Then
                lstSheetnames.Items(i).Checked = True
            Else
                lstSheetnames.Items(i).Checked = False
            End If
        Next i
        LogMessage("Check only current sheet in list", "")
    End Sub
#End Region

End Class
