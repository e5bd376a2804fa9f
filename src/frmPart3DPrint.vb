' Exports the open SolidWorks model to a chosen folder and passes the exported file to one of four
' external slicer programs. On load, the form reads its labels and message texts from the language
' file and its paths from the user settings. Each slicer button checks the slicer path and
' destination folder, sets sSavingPath, may adjust the slicer's single-instance setting if it is
' already running, and then calls ExportFileAndOpenSlicer. That method saves settings and lets
' CheckAndExportFile write the file and record the final base name in sSaveName. It then launches
' the slicer with that file. Option Compare Text makes every = string comparison here
' case-insensitive, including the settings values and the executable names checked after browsing.
Option Compare Text

Imports System.IO
Imports System.Threading
Imports SolidWorks.Interop.swconst

Public Class frmPart3DPrint
    ''' <summary>
    ''' Message texts filled by SetFormLanguage. Only indices 0 through 10 are assigned; the other
    ''' slots of the 100 stay Nothing.
    ''' </summary>
    Dim msgtext(99) As String
    ''' <summary>
    ''' The slicer buttons set sSavingPath before export, and ExportFileAndOpenSlicer reads it
    ''' again. CheckAndExportFile writes sSaveName, which holds the saved file's full path without
    ''' extension, including any "(n)" suffix.
    ''' </summary>
    Dim sSavingPath, sSaveName As String
    ''' <summary>
    ''' The analytics sender runs on a background thread so it cannot keep the process alive after
    ''' the form closes. Language texts load before the settings so msgtext is ready for any later
    ''' prompt.
    ''' </summary>
    Private Sub frmPart3DPrint_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim tAnalytics As Thread
        tAnalytics = New Thread(AddressOf AnalyticDataSender) With {.IsBackground = True}
        tAnalytics.Start(Me.Name)
        SetFormLanguage()
        txtFolderPath.Text = ReadSingleUserSettings(Me.Name, txtFolderPath.Name)
        Dim temp As String = ReadSingleUserSettings(Me.Name, chkUsePart3DPrintFolder.Name)
        ' The stored flag accepts both the "0"/"1" form and Boolean.ToString output, in any letter
        ' case. An empty value means nothing was stored and unchecks the box. Any other value
        ' leaves the designer's checked state.
        If temp = "" Or temp = "0" Or temp = "False" Then
            chkUsePart3DPrintFolder.Checked = False
        ElseIf temp = "1" Or temp = "True" Then
            chkUsePart3DPrintFolder.Checked = True
        End If

        ' The slicer paths are loaded whatever chkSaveSettings says, matching SaveSettings, which
        ' always writes them.
        txtPathToBambu.Text = ReadSingleUserSettings(Me.Name, txtPathToBambu.Name)
        txtPathToOrca.Text = ReadSingleUserSettings(Me.Name, txtPathToOrca.Name)
        txtPathToCura.Text = ReadSingleUserSettings(Me.Name, txtPathToCura.Name)
        txtPathToIdeaMaker.Text = ReadSingleUserSettings(Me.Name, txtPathToIdeaMaker.Name)

    End Sub
    ''' <summary>
    ''' The destination folder and subfolder flag are saved only when chkSaveSettings is ticked; the
    ''' four slicer paths are written every time. This runs on close, on End, and at the start of
    ''' every export.
    ''' </summary>
    Private Sub SaveSettings()
        If chkSaveSettings.Checked Then
            WriteSingleUserSettings(Me.Name, txtFolderPath.Name, txtFolderPath.Text)
            WriteSingleUserSettings(Me.Name, chkUsePart3DPrintFolder.Name, chkUsePart3DPrintFolder.Checked.ToString)
        End If
        WriteSingleUserSettings(Me.Name, txtPathToBambu.Name, txtPathToBambu.Text)
        WriteSingleUserSettings(Me.Name, txtPathToOrca.Name, txtPathToOrca.Text)
        WriteSingleUserSettings(Me.Name, txtPathToCura.Name, txtPathToCura.Text)
        WriteSingleUserSettings(Me.Name, txtPathToIdeaMaker.Name, txtPathToIdeaMaker.Text)
    End Sub
    ''' <summary>
    ''' The four path labels share key "*4800" and differ only by the appended executable name. The
    ''' handlers below use msgtext slots by index, so changing these assignments changes which text
    ''' each prompt shows.
    ''' </summary>
    Private Sub SetFormLanguage()
        lblPathToBambu.Text = ReadFromLanguageFile(Me.Name, "*4800") & " (bambu-studio.exe)"
        lblPathToOrca.Text = ReadFromLanguageFile(Me.Name, "*4800") & " (orca-slicer.exe)"
        lblPathToCura.Text = ReadFromLanguageFile(Me.Name, "*4800") & " (Ultimaker-Cura.exe)"
        lblPathToIdeaMaker.Text = ReadFromLanguageFile(Me.Name, "*4800") & " (ideaMaker.exe)"
        btnUseBambuStudio.Text = ReadFromLanguageFile(Me.Name, "*4801")

        msgtext(0) = ReadFromLanguageFile(Me.Name, "*4802")
        msgtext(1) = ReadFromLanguageFile(Me.Name, "*4803")
        msgtext(2) = ReadFromLanguageFile(Me.Name, "*4804")
        msgtext(3) = ReadFromLanguageFile(Me.Name, "*4805")
        msgtext(4) = ReadFromLanguageFile(Me.Name, "*4806")
        msgtext(5) = ReadFromLanguageFile(Me.Name, "*4807")

        btnEnd.Text = ReadFromLanguageFile(Me.Name, "*4808")
        btnBackToMenu.Text = ReadFromLanguageFile(Me.Name, "*4809")

        btnUseOrcaSlicer.Text = ReadFromLanguageFile(Me.Name, "*4810")
        btnUseCura.Text = ReadFromLanguageFile(Me.Name, "*4811")
        btnUseIdeaMaker.Text = ReadFromLanguageFile(Me.Name, "*4812")

        gbSaveDestination.Text = ReadFromLanguageFile(Me.Name, "*4813")
        gbSelectSlicer.Text = ReadFromLanguageFile(Me.Name, "*4814")
        lblSavePath.Text = ReadFromLanguageFile(Me.Name, "*4815")
        chkUsePart3DPrintFolder.Text = ReadFromLanguageFile(Me.Name, "*4816")
        chkSaveSettings.Text = ReadFromLanguageFile(Me.Name, "*4817")
        btnSelectNewDestinationFolder.Text = ReadFromLanguageFile(Me.Name, "*4818")
        btnUseModelPath.Text = ReadFromLanguageFile(Me.Name, "*4819")
        btnUsePathFromUsersettings.Text = ReadFromLanguageFile(Me.Name, "*4820")

        msgtext(6) = ReadFromLanguageFile(Me.Name, "*4821")
        msgtext(7) = ReadFromLanguageFile(Me.Name, "*4822")
        msgtext(8) = ReadFromLanguageFile(Me.Name, "*4823")
        msgtext(9) = ReadFromLanguageFile(Me.Name, "*4824")
        msgtext(10) = ReadFromLanguageFile(Me.Name, "*4825")
    End Sub
    ''' <summary>
    ''' Settings are saved first because GlobalCloseRoutine is called straight after.
    ''' </summary>
    Private Sub cmdEnd_Click(sender As Object, e As EventArgs) Handles btnEnd.Click
        SaveSettings()
        GlobalCloseRoutine()

    End Sub

    ''' <summary>
    ''' ShowDialog blocks until the menu form closes, so this form stays hidden until then and is
    ''' disposed only afterwards.
    ''' </summary>
    Private Sub btnBackToMenu_Click(sender As Object, e As EventArgs) Handles btnBackToMenu.Click
        Me.Hide()
        Dim myForm As New frmPart
        myForm.ShowDialog()
        Me.Dispose()
    End Sub
    ''' <summary>
    ''' Writes the active model to mySaveName plus extension, asking first if that file already
    ''' exists. Yes overwrites, No picks the first free numbered name, and Cancel or closing the box
    ''' returns False without saving. Otherwise it stores the final base name in sSaveName for the
    ''' caller and returns True once SaveAs has been called; the result of SaveAs itself is not
    ''' inspected.
    ''' </summary>
    Private Function CheckAndExportFile(ByVal mySaveName As String, ByVal myExtension As String,
                                        ByVal mySavingPath As String) As Boolean
        Try
            ' mySavingPath may end in the 3DPrintModels subfolder, which is created here the first
            ' time it is used.
            If Not Directory.Exists(mySavingPath) Then
                Directory.CreateDirectory(mySavingPath)
            End If
        Catch
            ' If the folder cannot be created, the error text is shown and GlobalCloseRoutine is
            ' called.
            MessageBox.Show(msgtext(9), Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            GlobalCloseRoutine()
        End Try
        ' Sets the STEP protocol preference to AP203 before any save. It is set even when the
        ' extension is stl.
        swApp.SetUserPreferenceIntegerValue(swUserPreferenceIntegerValue_e.swStepAP, swStepAP_e.swStepAP203)
        Dim usersItemChoice As DialogResult
        ' mySaveName already contains the folder, so this tests the exact target path.
        If File.Exists(mySaveName & "." & myExtension) Then
            usersItemChoice = MessageBox.Show(msgtext(2) & vbCrLf & msgtext(3) & vbCrLf & msgtext(4) & vbCrLf & msgtext(5), Application.ProductName, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
            Select Case usersItemChoice
                Case System.Windows.Forms.DialogResult.Yes
                    LogMessage("1st try of saving", "")
                    ' The extension in the target name selects the export format, and the silent
                    ' option suppresses SolidWorks dialogs. Literal zeros are passed for the error
                    ' and warning outputs, so those codes are discarded.
                    swModelDoc.Extension.SaveAs(mySaveName & "." & myExtension,
                          0,
                           swSaveAsOptions_e.swSaveAsOptions_Silent, '            Show no dialog
                           Nothing, '      no data structure exists
                           0,
                           0)
                    sSaveName = mySaveName
                    Return True
                Case System.Windows.Forms.DialogResult.No
                    ' Example: if Part.step and Part(1).step both exist, the loop tries 1 (taken),
                    ' then 2 (free), and saves Part(2).step. The counter starts at 1, so the
                    ' unnumbered name is never reused here.
                    Dim i As Integer = 0
                    Do
                        i = i + 1
                    Loop While File.Exists(mySaveName & "(" & i & ")." & myExtension)
                    LogMessage("1st try of saving", "")
                    swModelDoc.Extension.SaveAs(mySaveName & "(" & i & ")." & myExtension,
                                    0,
                                    swSaveAsOptions_e.swSaveAsOptions_Silent,
                                    Nothing,
                                    0,
                                    0)
                    ' Keeps the suffix so the caller opens the file that was actually written.
                    sSaveName = mySaveName & "(" & i & ")"
                    Return True
                Case System.Windows.Forms.DialogResult.Cancel
                    Return False
                Case Else
                    Return False
            End Select
        Else
            swModelDoc.Extension.SaveAs(mySaveName & "." & myExtension,
                    0,
                           swSaveAsOptions_e.swSaveAsOptions_Silent, '            Show no dialog
                           Nothing, '      no data structure exists
                           0,
                           0)
            sSaveName = mySaveName
            Return True
        End If
    End Function
    ''' <summary>
    ''' Runs the export and the slicer launch. mySaveName is built by plain concatenation, so
    ''' mySavingPath must end with a backslash; the folder buttons and the "3DPrintModels\" suffix
    ''' both keep that. CheckAndExportFile receives sSavingPath, which the buttons set to the same
    ''' value they pass here as mySavingPath.
    ''' </summary>
    Private Sub ExportFileAndOpenSlicer(ByVal myExtension As String,
                                        ByVal mySavingPath As String,
                                        ByVal mySlicerPath As String)
        SaveSettings()

        Dim myFileName As String = GetCurrFileName()
        Dim mySaveName As String = mySavingPath & myFileName
        If CheckAndExportFile(mySaveName, myExtension, sSavingPath) = True Then
            ' Rebuilt from sSaveName so a "(n)" suffix chosen during export reaches the slicer.
            mySaveName = sSaveName & "." & myExtension
            Try

                ' The file path is wrapped in quotes so a path with spaces arrives as a single
                ' argument.
                Dim startInfo As ProcessStartInfo = New ProcessStartInfo With {
                    .FileName = mySlicerPath,
                    .Arguments = """" & mySaveName & """",
                    .UseShellExecute = True
                        }
                Process.Start(startInfo)

            Catch ex As Exception
                ' A failed launch only shows the message with the exception text; the exported
                ' file stays on disk.
                MessageBox.Show(msgtext(10) & ControlChars.CrLf & ControlChars.CrLf & ex.Message, "Fehler", MessageBoxButtons.OK, MessageBoxIcon.Error)

            End Try
        End If
    End Sub
    ''' <summary>
    ''' Settings are saved on every close, but GlobalCloseRoutine runs only when the user closes the
    ''' form, not when code or the system closes it.
    ''' </summary>
    Private Sub frmPart3DPrint_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        SaveSettings()
        If e.CloseReason = CloseReason.UserClosing Then
            GlobalCloseRoutine()
        End If
    End Sub

    ''' <summary>
    ''' The dialog result is ignored. On cancel, SelectedPath still holds the preset working
    ''' directory, so that directory is written to the box. The trailing backslash is needed because
    ''' later code appends the file name directly. An empty path stays empty and the slicer buttons
    ''' then reject it.
    ''' </summary>
    Private Sub btnSelectNewDestinationFolder_Click(sender As Object, e As EventArgs) Handles btnSelectNewDestinationFolder.Click
        FolderBrowserDialog.Description = "Zielordner wählen"
        FolderBrowserDialog.SelectedPath = GetCurrWorkingDir()
        FolderBrowserDialog.ShowDialog()
        Dim folderPath As String = FolderBrowserDialog.SelectedPath
        If Not folderPath = Nothing Then
            folderPath &= "\"
        End If
        txtFolderPath.Text = folderPath

    End Sub

    Private Sub btnUseModelPath_Click(sender As Object, e As EventArgs) Handles btnUseModelPath.Click
        ' Same trailing-backslash rule as the browse button.
        txtFolderPath.Text = GetCurrWorkingDir() & "\"
    End Sub

    Private Sub btnUsePathFromUsersettings_Click(sender As Object, e As EventArgs) Handles btnUsePathFromUsersettings.Click
        ' Reloads the stored value and discards any unsaved edit in the box.
        txtFolderPath.Text = ReadSingleUserSettings(Me.Name, txtFolderPath.Name)
    End Sub

    '*****************Bambu Studio*****************
    Private Sub btnUseBambuStudio_Click(sender As Object, e As EventArgs) Handles btnUseBambuStudio.Click
        ' Unlike the other three buttons, this one checks the destination folder before checking
        ' that the executable exists. GlobalCloseRoutine runs after the export attempt even if the
        ' user cancelled the overwrite prompt.
        If Trim(txtPathToBambu.Text) = "" Then
            MessageBox.Show(msgtext(0), Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return
        End If
        If Trim(txtFolderPath.Text) = "" Then
            MessageBox.Show(msgtext(8), Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return
        End If
        If chkUsePart3DPrintFolder.Checked Then
            ' Example: folder "...\Out\" with the box ticked gives "...\Out\3DPrintModels\", which
            ' CheckAndExportFile creates if missing.
            sSavingPath = Trim(txtFolderPath.Text) & "3DPrintModels\"
        Else
            sSavingPath = Trim(txtFolderPath.Text)
        End If

        Dim myExportSlicerPath As String = txtPathToBambu.Text
        If Not File.Exists(myExportSlicerPath) Then
            MessageBox.Show(msgtext(1), Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return
        End If

        ' Runs before the export so the running slicer's single-instance setting matches the
        ' user's answer before the new file is opened.
        CheckBambuSlicerMultiInstance()

        ExportFileAndOpenSlicer("step", sSavingPath, myExportSlicerPath)
        GlobalCloseRoutine()

    End Sub

    ''' <summary>
    ''' The filter limits the dialog to that executable, and the name is checked again
    ''' case-insensitively. Picking another file leaves the box unchanged, and cancelling clears it.
    ''' </summary>
    Private Sub btnSetPathToBambu_Click(sender As Object, e As EventArgs) Handles btnSetPathToBambu.Click
        ofdSearchSlicerPath.Title = "Select bambu-studio.exe"
        ofdSearchSlicerPath.Filter = "Bambu Studio|bambu-studio.exe"

        If ofdSearchSlicerPath.ShowDialog() = DialogResult.OK Then
            Dim myFileName As String = Path.GetFileName(ofdSearchSlicerPath.FileName)
            If myFileName = "bambu-studio.exe" Then
                txtPathToBambu.Text = ofdSearchSlicerPath.FileName
            End If
        Else
            txtPathToBambu.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Fills in a fixed default path without checking it; the use button checks that the file
    ''' exists.
    ''' </summary>
    Private Sub btnGetDefaultBambuPath_Click(sender As Object, e As EventArgs) Handles btnGetDefaultBambuPath.Click
        txtPathToBambu.Text = "C:\Program Files\Bambu Studio\bambu-studio.exe"
    End Sub
    ''' <summary>
    ''' Acts only when a process with that name is running and the config file exists. Yes makes
    ''' sure single-instance is on and No makes sure it is off. Because singleInstanceAktiv is
    ''' nullable, Not Nothing is Nothing and If treats it as False, so when the flag could not be
    ''' read, neither branch writes.
    ''' </summary>
    Private Sub CheckBambuSlicerMultiInstance()
        Dim bambuProcesses() As Process = Process.GetProcessesByName("bambu-studio")
        If bambuProcesses IsNot Nothing AndAlso bambuProcesses.Length > 0 Then
            Dim appDataPath As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData)
            Dim configPath As String = IO.Path.Combine(appDataPath, "BambuStudio\BambuStudio.conf")
            If File.Exists(configPath) Then
                Dim singleInstanceAktiv As Boolean? = ReadBambuSingleInstance(configPath)
                Dim result As DialogResult = MessageBox.Show(msgtext(6),
                                                             "SWXHelper",
                                                             MessageBoxButtons.YesNo,
                                                             MessageBoxIcon.Question)

                ' Example: the flag reads False and the user answers Yes, so true is written. If
                ' the flag reads True and the user answers Yes, the file is left alone.
                Select Case result
                    Case DialogResult.Yes
                        ' Benutzer will SingleInstance nutzen
                        If Not singleInstanceAktiv Then
                            WriteBambuSingleInstance(configPath, True)
                        End If

                    Case DialogResult.No
                        ' Benutzer will MultiInstance nutzen
                        If singleInstanceAktiv Then
                            WriteBambuSingleInstance(configPath, False)
                        End If
                End Select
            End If
        End If
    End Sub
    ''' <summary>
    ''' Scans the config as plain text lines instead of parsing it, and the first line containing
    ''' the quoted key decides. "true" is tested before "false", so a line containing both words
    ''' gives True. No matching line, neither word, or a read error all return Nothing.
    ''' </summary>
    Private Function ReadBambuSingleInstance(configPath As String) As Boolean?
        If Not File.Exists(configPath) Then Return Nothing

        Try
            For Each line In File.ReadAllLines(configPath)
                If line.Contains("""single_instance""") Then
                    Dim lowerCaseLine As String = line.ToLowerInvariant()
                    If lowerCaseLine.Contains("true") Then
                        Return True
                    ElseIf lowerCaseLine.Contains("false") Then
                        Return False
                    End If
                End If
            Next
        Catch
        End Try

        Return Nothing
    End Function
    ''' <summary>
    ''' Replaces the whole first matching line with the key at four-space indent and a trailing
    ''' comma, dropping anything else on that line. If no line matches, the file is rewritten with
    ''' its content unchanged. I/O errors are swallowed, so a locked file keeps its old setting.
    ''' </summary>
    Private Sub WriteBambuSingleInstance(configPath As String, value As Boolean)
        If Not File.Exists(configPath) Then Return

        Try
            Dim lines() As String = File.ReadAllLines(configPath)
            Dim newValue As String = If(value, "true", "false")

            For i As Integer = 0 To lines.Length - 1
                If lines(i).Contains("""single_instance""") Then
                    lines(i) = "    ""single_instance"": " & newValue & ","
                    Exit For
                End If
            Next

            File.WriteAllLines(configPath, lines)
        Catch
        End Try
    End Sub
    '*****************Orca Slicer*****************
    Private Sub btnUseOrcaSlicer_Click(sender As Object, e As EventArgs) Handles btnUseOrcaSlicer.Click
        ' Same flow as the first slicer button, except that the executable's existence is checked
        ' before the destination folder.
        If Trim(txtPathToOrca.Text) = "" Then
            MessageBox.Show(msgtext(0), Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return
        End If
        Dim myExportSlicerPath As String = txtPathToOrca.Text
        If Not File.Exists(myExportSlicerPath) Then
            MessageBox.Show(msgtext(1), Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return
        End If
        If Trim(txtFolderPath.Text) = "" Then
            MessageBox.Show(msgtext(8), Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return
        End If
        If chkUsePart3DPrintFolder.Checked Then
            sSavingPath = Trim(txtFolderPath.Text) & "3DPrintModels\"
        Else
            sSavingPath = Trim(txtFolderPath.Text)
        End If

        CheckOrcaSlicerMultiInstance()
        ExportFileAndOpenSlicer("step", sSavingPath, myExportSlicerPath)
        GlobalCloseRoutine()

    End Sub

    Private Sub btnSetPathToOrcaSlicer_Click(sender As Object, e As EventArgs) Handles btnSetPathToOrcaSlicer.Click
        ofdSearchSlicerPath.Title = "Select orca-slicer.exe"
        ofdSearchSlicerPath.Filter = "OrcaSlicer|orca-slicer.exe"

        If ofdSearchSlicerPath.ShowDialog() = DialogResult.OK Then
            Dim myFileName As String = Path.GetFileName(ofdSearchSlicerPath.FileName)
            If myFileName = "orca-slicer.exe" Then
                txtPathToOrca.Text = ofdSearchSlicerPath.FileName
            End If
        Else
            txtPathToOrca.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Fixed default path, not checked until the use button runs.
    ''' </summary>
    Private Sub btnGetDefaultOrcaPath_Click(sender As Object, e As EventArgs) Handles btnGetDefaultOrcaPath.Click
        txtPathToOrca.Text = "C:\Program Files\OrcaSlicer\orca-slicer.exe"
    End Sub
    ''' <summary>
    ''' Same decision logic as CheckBambuSlicerMultiInstance, but for another process name and
    ''' config file, using prompt msgtext(7).
    ''' </summary>
    Private Sub CheckOrcaSlicerMultiInstance()
        Dim orcaProcesses() As Process = Process.GetProcessesByName("orca-slicer")
        If orcaProcesses IsNot Nothing AndAlso orcaProcesses.Length > 0 Then
            Dim appDataPath As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData)
            Dim configPath As String = IO.Path.Combine(appDataPath, "OrcaSlicer\OrcaSlicer.conf")
            If File.Exists(configPath) Then
                Dim singleInstanceAktiv As Boolean? = ReadOrcaSingleInstance(configPath)
                Dim result As DialogResult = MessageBox.Show(msgtext(7),
                                                             "SWXHelper",
                                                             MessageBoxButtons.YesNo,
                                                             MessageBoxIcon.Question)

                Select Case result
                    Case DialogResult.Yes
                        ' Benutzer will SingleInstance nutzen
                        If Not singleInstanceAktiv Then
                            WriteOrcaSingleInstance(configPath, True)
                        End If

                    Case DialogResult.No
                        ' Benutzer will MultiInstance nutzen
                        If singleInstanceAktiv Then
                            WriteOrcaSingleInstance(configPath, False)
                        End If
                End Select
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same line scan and precedence rules as ReadBambuSingleInstance.
    ''' </summary>
    Private Function ReadOrcaSingleInstance(configPath As String) As Boolean?
        If Not File.Exists(configPath) Then Return Nothing

        Try
            For Each line In File.ReadAllLines(configPath)
                If line.Contains("""single_instance""") Then
                    Dim lowerCaseLine As String = line.ToLowerInvariant()
                    If lowerCaseLine.Contains("true") Then
                        Return True
                    ElseIf lowerCaseLine.Contains("false") Then
                        Return False
                    End If
                End If
            Next
        Catch
        End Try

        Return Nothing
    End Function
    ''' <summary>
    ''' Same single-line replacement as WriteBambuSingleInstance, with the same swallowed errors.
    ''' </summary>
    Private Sub WriteOrcaSingleInstance(configPath As String, value As Boolean)
        If Not File.Exists(configPath) Then Return

        Try
            Dim lines() As String = File.ReadAllLines(configPath)
            Dim newValue As String = If(value, "true", "false")

            For i As Integer = 0 To lines.Length - 1
                If lines(i).Contains("""single_instance""") Then
                    lines(i) = "    ""single_instance"": " & newValue & ","
                    Exit For
                End If
            Next

            File.WriteAllLines(configPath, lines)
        Catch
        End Try
    End Sub

    '*****************Ultimaker Cura*****************
    Private Sub btnUseCura_Click(sender As Object, e As EventArgs) Handles btnUseCura.Click
        ' This button exports stl instead of step and runs no single-instance check. The explicit
        ' SaveSettings here is repeated inside ExportFileAndOpenSlicer.
        If Trim(txtPathToCura.Text) = "" Then
            MessageBox.Show(msgtext(0), Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return
        End If
        Dim myExportSlicerPath As String = txtPathToCura.Text
        If Not File.Exists(myExportSlicerPath) Then
            MessageBox.Show(msgtext(1), Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return
        End If
        If Trim(txtFolderPath.Text) = "" Then
            MessageBox.Show(msgtext(8), Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return
        End If
        If chkUsePart3DPrintFolder.Checked Then
            sSavingPath = Trim(txtFolderPath.Text) & "3DPrintModels\"
        Else
            sSavingPath = Trim(txtFolderPath.Text)
        End If

        SaveSettings()
        ExportFileAndOpenSlicer("stl", sSavingPath, myExportSlicerPath)
        GlobalCloseRoutine()
    End Sub

    ''' <summary>
    ''' Same browse rule: a non-matching file name leaves the box unchanged, and cancelling clears
    ''' it.
    ''' </summary>
    Private Sub btnSetPathToCura_Click(sender As Object, e As EventArgs) Handles btnSetPathToCura.Click
        ofdSearchSlicerPath.Title = "Select Ultimaker-Cura.exe"
        ofdSearchSlicerPath.Filter = "Cura|Ultimaker-Cura.exe"

        If ofdSearchSlicerPath.ShowDialog() = DialogResult.OK Then
            Dim myFileName As String = Path.GetFileName(ofdSearchSlicerPath.FileName)
            If myFileName = "Ultimaker-Cura.exe" Then
                txtPathToCura.Text = ofdSearchSlicerPath.FileName
            End If
        Else
            txtPathToCura.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Fixed default path, checked for existence only when the use button runs.
    ''' </summary>
    Private Sub btnGetDefaultIdeaMakerPath_Click(sender As Object, e As EventArgs) Handles btnGetDefaultIdeaMakerPath.Click
        txtPathToIdeaMaker.Text = "C:\Program Files\Raise3D\ideaMaker-App\ideaMaker.exe"
    End Sub

    ''' <summary>
    ''' Same browse rule as the other slicers.
    ''' </summary>
    Private Sub btnSetPathToIdeaMaker_Click(sender As Object, e As EventArgs) Handles btnSetPathToIdeaMaker.Click
        ofdSearchSlicerPath.Title = "Select ideaMaker.exe"
        ofdSearchSlicerPath.Filter = "IdeaMaker|ideaMaker.exe"

        If ofdSearchSlicerPath.ShowDialog() = DialogResult.OK Then
            Dim myFileName As String = Path.GetFileName(ofdSearchSlicerPath.FileName)
            If myFileName = "ideaMaker.exe" Then
                txtPathToIdeaMaker.Text = ofdSearchSlicerPath.FileName
            End If
        Else
            txtPathToIdeaMaker.Text = ""
        End If

    End Sub

    ''' <summary>
    ''' Same validation order as the other buttons, then the XML-based single-instance check, a step
    ''' export and GlobalCloseRoutine.
    ''' </summary>
    Private Sub btnUseIdeaMaker_Click(sender As Object, e As EventArgs) Handles btnUseIdeaMaker.Click
        If Trim(txtPathToIdeaMaker.Text) = "" Then
            MessageBox.Show(msgtext(0), Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return
        End If
        Dim myExportSlicerPath As String = txtPathToIdeaMaker.Text
        If Not File.Exists(myExportSlicerPath) Then
            MessageBox.Show(msgtext(1), Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return
        End If
        If Trim(txtFolderPath.Text) = "" Then
            MessageBox.Show(msgtext(8), Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return
        End If
        If chkUsePart3DPrintFolder.Checked Then
            sSavingPath = Trim(txtFolderPath.Text) & "3DPrintModels\"
        Else
            sSavingPath = Trim(txtFolderPath.Text)
        End If

        CheckIdeaMakerMultiInstance()
        ExportFileAndOpenSlicer("step", sSavingPath, myExportSlicerPath)
        GlobalCloseRoutine()

    End Sub
    ''' <summary>
    ''' Reads the first enable_single_instance element under config/misc through XML axis
    ''' properties. A trimmed "1" gives True and "0" gives False. Any other text, a missing element
    ''' or a load error gives Nothing.
    ''' </summary>
    Private Function ReadIdeaMakerSingleInstance(configPath As String) As Boolean?
        If Not File.Exists(configPath) Then Return Nothing

        Try
            Dim doc As XDocument = XDocument.Load(configPath)
            Dim singleInstanceNode As XElement = doc.<config>.<misc>.<enable_single_instance>.FirstOrDefault()
            If singleInstanceNode IsNot Nothing Then
                Dim Value As String = singleInstanceNode.Value.Trim()
                If Value = "1" Then
                    Return True
                ElseIf Value = "0" Then
                    Return False
                End If
            End If
        Catch
        End Try

        Return Nothing
    End Function
    ''' <summary>
    ''' Saves the document only when the element exists, so a file without it is never rewritten.
    ''' Load and save errors are swallowed.
    ''' </summary>
    Private Sub WriteIdeaMakerSingleInstance(configPath As String, value As Boolean)
        If Not File.Exists(configPath) Then Return

        Try
            Dim doc As XDocument = XDocument.Load(configPath)
            Dim singleInstanceNode As XElement = doc.<config>.<misc>.<enable_single_instance>.FirstOrDefault()
            If singleInstanceNode IsNot Nothing Then
                singleInstanceNode.Value = If(value, "1", "0")
                doc.Save(configPath)
            End If
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' Same Yes/No logic as the other checks, but against an XML preferences file. The prompt is a
    ''' fixed string instead of a msgtext entry.
    ''' </summary>
    Private Sub CheckIdeaMakerMultiInstance()
        Dim ideaProcesses() As Process = Process.GetProcessesByName("ideaMaker")
        If ideaProcesses IsNot Nothing AndAlso ideaProcesses.Length > 0 Then
            Dim appDataPath As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData)
            Dim configPath As String = IO.Path.Combine(appDataPath, "Raise3D\ideaMaker-App\config\preferences.xml")
            If File.Exists(configPath) Then
                Dim singleInstanceAktiv As Boolean? = ReadIdeaMakerSingleInstance(configPath)
                Dim result As DialogResult = MessageBox.Show("IdeaMaker ist bereits geöffnet, soll das Modell in die aktuell geöffnete Instanz geladen werden?",
                                                             "SWXHelper",
                                                             MessageBoxButtons.YesNo,
                                                             MessageBoxIcon.Question)

                Select Case result
                    Case DialogResult.Yes
                        ' Benutzer will SingleInstance nutzen
                        If Not singleInstanceAktiv Then
                            WriteIdeaMakerSingleInstance(configPath, True)
                        End If

                    Case DialogResult.No
                        ' Benutzer will MultiInstance nutzen
                        If singleInstanceAktiv Then
                            WriteIdeaMakerSingleInstance(configPath, False)
                        End If
                End Select
            End If
        End If
    End Sub

End Class
