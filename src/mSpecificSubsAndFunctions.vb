Option Compare Text
Imports System.Net.Http
Imports System.IO
Imports System.IO.Compression
Imports System.Reflection

Module mSpecificSubsAndFunctions
    ''' <summary>
    ''' Win32 INI writer used for every settings write. Section, key and value are passed as ANSI
    ''' strings. Passing Nothing as the value removes the key, which DeleteUserSettingsKey relies
    ''' on. Integer arguments such as 0 or 1 are converted to text before the call.
    ''' </summary>
    Public Declare Ansi Function WritePrivateProfileStringA Lib "kernel32.dll" (<MarshalAs(UnmanagedType.LPStr)> ByVal lpApplicationName As String, <MarshalAs(UnmanagedType.LPStr)> ByVal lpKeyName As String, <MarshalAs(UnmanagedType.LPStr)> ByVal lpString As String, <MarshalAs(UnmanagedType.LPStr)> ByVal lpFileName As String) As Long

    ''' <summary>
    ''' Win32 INI reader. It fills the StringBuilder with up to nSize characters and returns how
    ''' many it copied, not counting the terminator. When the key is missing it copies the default
    ''' instead, so a non-empty default gives a count above zero even for a missing key.
    ''' </summary>
    Private Declare Auto Function GetPrivateProfileStringW Lib "kernel32" (<MarshalAs(UnmanagedType.LPTStr)> ByVal lpAppName As String, <MarshalAs(UnmanagedType.LPTStr)> ByVal lpKeyName As String, <MarshalAs(UnmanagedType.LPTStr)> ByVal lpDefault As String, ByVal lpReturnedString As System.Text.StringBuilder, ByVal nSize As Integer, <MarshalAs(UnmanagedType.LPTStr)> ByVal lpFileName As String) As Integer
    ''' <summary>
    ''' Shared between the online version checks and doUpdaterUpdate. Each successful check stores
    ''' the server's version here, and doUpdaterUpdate builds its download URL from whatever value
    ''' was stored last, so a check must run before it.
    ''' </summary>
    Private onlineVer As Version

    ''' <summary>
    ''' Builds a label from the host's RevisionNumber. The first two characters plus 1992 give the
    ''' year, and the last three characters are appended after "SP". For example, a revision
    ''' starting with "30" yields year 2022.
    ''' </summary>
    Function GetSWVersion() As String
        Dim sSWVersion As String = swApp.RevisionNumber
        sSWVersion = Left(sSWVersion, 2)
        sSWVersion = CDbl(sSWVersion) + 1992
        sSWVersion = "Solidworks" & sSWVersion & "SP" & Right(swApp.RevisionNumber, 3)
        Return sSWVersion
    End Function
    ''' <summary>
    ''' Uses the same year arithmetic as GetSWVersion without the service-pack part, so a revision
    ''' starting with "30" returns 2022. A non-numeric prefix makes CDbl throw, and that is not
    ''' caught here.
    ''' </summary>
    Function GetSWVersionYear() As Integer
        Dim sSWVersion As String = Left(swApp.RevisionNumber, 2)
        sSWVersion = CDbl(sSWVersion) + 1992
        Return Convert.ToInt32(sSWVersion)
    End Function

    ''' <summary>
    ''' Creates an Excel instance through late-bound COM, maps its Version string to a release name
    ''' and quits it again. An unmatched version such as "13.0" leaves the name empty and gives just
    ''' "MS-Office ". If Excel cannot be created or queried, the German "not recognized" text is
    ''' returned.
    ''' </summary>
    Function OfficeVersion() As String
        Dim officeVersionName As String = ""

        Try
            Dim excel As Object = CreateObject("Excel.Application")
            Select Case excel.Version
                Case "7.0"
                    officeVersionName = "95"
                Case "8.0"
                    officeVersionName = "97"
                Case "9.0"
                    officeVersionName = "2000"
                Case "10.0"
                    officeVersionName = "2002"
                Case "11.0"
                    officeVersionName = "2003"
                Case "12.0"
                    officeVersionName = "2007"
                Case "14.0"
                    officeVersionName = "2010"
                Case "15.0"
                    officeVersionName = "2013"
                Case "16.0"
                    officeVersionName = "2016/2019/365"
            End Select
            ' Quit is needed because this method created the instance; without it the Excel
            ' process would keep running.
            excel.Quit()
            excel = Nothing
            Return "MS-Office " & officeVersionName
        Catch ex As Exception
            Return "MS-Office nicht erkannt"
        End Try

    End Function

    ''' <summary>
    ''' Blocks on .Result for up to 10 seconds while asking the update server for the latest program
    ''' version. Returns True only when the running assembly's version is lower. Any failure returns
    ''' False: network error, HTTP error status or unparsable text. So False does not tell "up to
    ''' date" apart from "check failed".
    ''' </summary>
    Function CheckForHigherVersion() As Boolean
        Try
            Using client As New HttpClient()
                client.Timeout = TimeSpan.FromSeconds(10)
                Dim response = client.GetAsync("https://www.tools-vendor.example/SWXHelper-Updates/Version").Result
                response.EnsureSuccessStatusCode()

                Dim versionString As String = response.Content.ReadAsStringAsync().Result.Trim()

                ' Overwrites the shared field, which doUpdaterUpdate reads.
                onlineVer = New Version(versionString)

                If Assembly.GetExecutingAssembly().GetName().Version < onlineVer Then
                    Return True
                Else
                    Return False
                End If
            End Using
        Catch ex As Exception
            Dim innerMessage = ex.InnerException
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Compares the file version of Updater.exe in the startup folder with the version the server
    ''' reports. When the local file is older, it downloads and unpacks the new updater before
    ''' returning True. doUpdaterUpdate rethrows its errors, so a failed download or extraction
    ''' lands in the Catch and returns False. Network errors and an updater without a parsable
    ''' version also return False.
    ''' </summary>
    Function CheckForHigherUpdaterVersion() As Boolean
        Try
            Using client As New HttpClient()
                client.Timeout = TimeSpan.FromSeconds(10)
                Dim response = client.GetAsync("https://tools-vendor.example/Updater-Updates/Version").Result
                response.EnsureSuccessStatusCode()

                Dim versionString As String = response.Content.ReadAsStringAsync().Result.Trim()

                ' Must be set before doUpdaterUpdate is called below, because that method puts
                ' this version into its download URL.
                onlineVer = New Version(versionString)

                ' If Updater.exe is absent, GetVersionInfo throws FileNotFoundException, which the
                ' Catch turns into False.
                Dim updaterVersionInfo As FileVersionInfo = FileVersionInfo.GetVersionInfo(System.IO.Path.Combine(Application.StartupPath, "Updater.exe"))

                If New Version(updaterVersionInfo.FileVersion) < onlineVer Then
                    doUpdaterUpdate()
                    Return True
                Else
                    Return False
                End If
            End Using
        Catch ex As Exception
            Dim innerMessage = ex.InnerException
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Returns the file's FileVersion as a Version. Returns Nothing when the file does not exist,
    ''' or when FileVersion is empty or not in a.b[.c[.d]] form, because the Version constructor
    ''' then throws and the Catch swallows it.
    ''' </summary>
    Public Function GetFileVersion(ByVal filePath As String) As Version
        If Not IO.File.Exists(filePath) Then
            Return Nothing
        End If

        Try
            Dim fileVersionInfo As FileVersionInfo = FileVersionInfo.GetVersionInfo(filePath)
            Return New Version(fileVersionInfo.FileVersion)

        Catch
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Ends every process named "Updater" so its executable can be overwritten, then installs the
    ''' new updater, reports success and exits the application. Both branches run the same update
    ''' steps; the first only kills the running instances beforehand. Exceptions, including those
    ''' rethrown by doUpdaterUpdate, are shown as a message box and the application stays open.
    ''' </summary>
    Private Sub CheckIfRunning_Then_update()
        Try
            If Process.GetProcessesByName("Updater").Count > 0 Then
                For Each p As Process In Process.GetProcessesByName("Updater")
                    p.Kill()
                Next
                Call doUpdaterUpdate()
                MsgBox("Update erfolgreich", vbSystemModal)
                Application.Exit()
            Else
                Call doUpdaterUpdate()
                MsgBox("Update erfolgreich", vbSystemModal)
                Application.Exit()
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Downloads the updater package for the version in onlineVer and unpacks it over the program
    ''' folder, overwriting existing files. It throws if the download is missing or Updater.exe is
    ''' not present afterwards. The download folder is deleted only at the end of the Try, so after
    ''' a failure it remains on disk.
    ''' </summary>
    Private Sub doUpdaterUpdate()
        ' This line is outside the Try and needs onlineVer to be set by an earlier version check;
        ' if onlineVer is Nothing, ToString throws here.
        Dim updateUrl = "https://tools-vendor.example/Updater-Updates/" & onlineVer.ToString & "/Update.zip"
        Dim appDir = Application.StartupPath
        Dim downloads = Path.Combine(appDir, "DownloadedUpdates")
        Dim zipFilePath = Path.Combine(downloads, "Update.zip")
        Dim updaterExe = Path.Combine(appDir, "Updater.exe")

        Try
            ' --- 1) Vorbereitung ---
            Directory.CreateDirectory(downloads)
            ' Removes any leftover archive so the existence check after the download reflects this
            ' download only.
            If File.Exists(zipFilePath) Then File.Delete(zipFilePath)

            ' --- 2) Download ---
            My.Computer.Network.DownloadFile(updateUrl, zipFilePath)
            ' Turns a missing archive into an exception with a clear German message.
            If Not File.Exists(zipFilePath) Then
                Throw New Exception("Update.zip wurde nicht heruntergeladen.")
            End If

            ' --- 3) Entpacken mit Overwrite ---
            Using archive As ZipArchive = ZipFile.OpenRead(zipFilePath)
                ' The trailing separator stops the prefix test below from matching a sibling
                ' folder; without it, "C:\Tool" would also accept "C:\ToolOld\x.dll".
                Dim baseDir = Path.GetFullPath(appDir)
                If Not baseDir.EndsWith(Path.DirectorySeparatorChar.ToString()) Then baseDir &= Path.DirectorySeparatorChar
                For Each entry In archive.Entries
                    Dim targetPath = Path.GetFullPath(Path.Combine(appDir, entry.FullName))
                    ' Entries whose resolved path falls outside the program folder are skipped
                    ' silently. With the program in C:\Tool, an entry "..\x.dll" resolves to
                    ' C:\x.dll and is not extracted. The comparison ignores case, as Windows paths
                    ' do.
                    If Not targetPath.StartsWith(baseDir, StringComparison.OrdinalIgnoreCase) Then Continue For
                    ' An empty Name marks a directory entry (its FullName ends with a slash), so
                    ' only the folder is created.
                    If String.IsNullOrEmpty(entry.Name) Then
                        Directory.CreateDirectory(targetPath)
                    Else
                        Dim targetDir = Path.GetDirectoryName(targetPath)
                        If Not Directory.Exists(targetDir) Then Directory.CreateDirectory(targetDir)
                        ' True overwrites existing files; a locked target file makes this throw.
                        ' CheckIfRunning_Then_update ends running Updater processes before calling
                        ' this method.
                        entry.ExtractToFile(targetPath, True)
                    End If
                Next
            End Using
            ' Checks that Updater.exe is present in the program folder after extraction; if it is
            ' not, the update is reported as failed.
            If Not File.Exists(updaterExe) Then
                Throw New Exception("Updater.exe wurde nicht aus dem Update-Archiv extrahiert.")
            End If
            ' Removes the download folder and the archive only after extraction has succeeded.
            Directory.Delete(downloads, True)

        Catch ex As Exception
            ' Rethrows unchanged so callers decide how to report it: CheckForHigherUpdaterVersion
            ' turns it into False, and CheckIfRunning_Then_update shows its message.
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Stops the whole process unless the process returned by GetActiveProcess is named SLDWORKS.
    ''' The name test ignores case because of Option Compare Text.
    ''' </summary>
    Sub IsItOpendWithSolidworks()
        Dim p = GetActiveProcess()
        ' Prüfe auf Null oder unerwarteten Prozessnamen
        If p Is Nothing OrElse p.ProcessName <> "SLDWORKS" Then
            ' Application.Exit only asks forms to close; the End statement that follows terminates
            ' the process at once, so no caller code runs afterwards.
            MessageBox.Show("Only to use about Solidworks", "SWXHelper", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Application.Exit()
            End
        End If
    End Sub
    ''' <summary>
    ''' On first use for a Windows user, creates the registry values for EULA acceptance and
    ''' language. The EULA flag starts as 0, and the language comes from the host's current
    ''' language: german, english and spanish map to DE, EN and ES, anything else to EN. Values that
    ''' already exist are kept as read.
    ''' </summary>
    Sub CheckUserRegistry()
        'Check for user registry entry. If first time on this machine set the entry
        UserAcception = RegistryLesen("HKCU\Software\SWXHelper\General\EulaAcception")
        ' An empty result is treated as "not present yet" and triggers the defaults below.
        UserLanguage = RegistryLesen("HKCU\Software\SWXHelper\General\strLanguage")
        If UserAcception = "" Then
            RegistrySchreiben("HKCU\Software\SWXHelper\General\EulaAcception", 0, "REG_SZ")
        End If
        If UserLanguage = "" Then
            Dim strLanguage As String = swApp.GetCurrentLanguage
            ' These comparisons ignore case (Option Compare Text), so "German" also matches.
            If strLanguage = "german" Then
                RegistrySchreiben("HKCU\Software\SWXHelper\General\strLanguage", "DE", "REG_SZ")
                UserLanguage = "DE"
            ElseIf strLanguage = "english" Then
                RegistrySchreiben("HKCU\Software\SWXHelper\General\strLanguage", "EN", "REG_SZ")
                UserLanguage = "EN"
            ElseIf strLanguage = "spanish" Then
                RegistrySchreiben("HKCU\Software\SWXHelper\General\strLanguage", "ES", "REG_SZ")
                UserLanguage = "ES"
            Else
                RegistrySchreiben("HKCU\Software\SWXHelper\General\strLanguage", "EN", "REG_SZ")
                UserLanguage = "EN"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Ends the process when the active document has no file path, meaning it was never saved. The
    ''' message is chosen from UserLanguage, and unknown codes fall back to English.
    ''' </summary>
    Sub CheckIfFileWasSaved()
        'get current language to show message in right language
        swModelDoc = swApp.ActiveDoc
        Dim strMsg As String
        Select Case UserLanguage
            Case "DE" : strMsg = "Bitte speichern Sie das aktuelle Dokument bevor sie den SWXHelper benutzen"
            Case "EN" : strMsg = "Before use the SWXHelper, please save the current document"
            Case "ES" : strMsg = "Antes de utilizar SWXHelper, guarde el documento actual"
            Case Else : strMsg = "Before use the SWXHelper, please save the current document"
        End Select
        'Check if the file was saved
        If swModelDoc.GetPathName = vbNullString Then
            MessageBox.Show(strMsg, "SWXHelper", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            LogMessage("Current document has not been saved yet", "")
            ' Application.Exit followed by End terminates immediately, so callers never continue
            ' with an unsaved document.
            Application.Exit()
            End
        Else
            LogMessage("Current document is saved", "")
        End If
    End Sub

    ''' <summary>
    ''' Returns the program's "lang\" subfolder with a trailing backslash. If the folder is missing,
    ''' the user is told and GlobalCloseRoutine ends the process, so callers only receive a path to
    ''' an existing folder.
    ''' </summary>
    Function GetLanguageFolderPath() As String
        Dim LanguageFolderPath As String
        LanguageFolderPath = My.Application.Info.DirectoryPath
        ' Ensures exactly one backslash before "lang\", whether or not DirectoryPath already ends
        ' with one.
        If Right(LanguageFolderPath, 1) <> "\" Then
            LanguageFolderPath = LanguageFolderPath & "\"
        End If
        If Dir(LanguageFolderPath & "lang\", FileAttribute.Directory) = vbNullString Then
            MsgBox("Error in the SWXHelper folder structure" & vbCrLf & LanguageFolderPath & "lang\", MsgBoxStyle.Critical + MsgBoxStyle.SystemModal, "SWXHelper")
            GlobalCloseRoutine()
        End If
        GetLanguageFolderPath = LanguageFolderPath & "lang\"
    End Function
    ''' <summary>
    ''' Looks up sKey in section sSection of lang\&lt;UserLanguage&gt;.ini, so UserLanguage must be
    ''' set first, as CheckUserRegistry does. A missing key gives "", and values longer than the
    ''' 1024-character buffer are cut off. Trailing spaces are trimmed and each "%cr" becomes a line
    ''' break, so "Save first%crThen retry" shows on two lines.
    ''' </summary>
    Function ReadFromLanguageFile(ByVal sSection As String, ByVal sKey As String)
        Dim FilePath As String = My.Application.Info.DirectoryPath & "\lang\" & UserLanguage & ".ini"
        Dim buffer As New System.Text.StringBuilder(1024)
        Dim Ret As Integer = GetPrivateProfileStringW(sSection, sKey, "", buffer, buffer.Capacity, FilePath)
        If Ret > 0 Then
            Return Replace(RTrim(buffer.ToString()), "%cr", vbNewLine)
        Else
            Return ""
        End If
    End Function

    Sub CheckEulaStatus()
        'compare the version of the SWXHelper with the userregestryentry and set Eula to 0 if it is a new Version
        Dim NetVersion As New Version(Application.ProductVersion)
        ' A non-empty stored string must be a valid version, or the Version constructor below
        ' throws.
        Dim strVersion As String = RegistryLesen("HKCU\Software\SWXHelper\General\Version")
        If Trim(strVersion) = "" Then strVersion = "1.0.0.0"
        Dim UserVersion As New Version(strVersion)
        If NetVersion <> UserVersion Then
            RegistrySchreiben("HKCU\Software\SWXHelper\General\EulaAcception", 0, "REG_SZ")
        End If
        ' Read again after the possible reset so the check below sees the current value.
        UserAcception = RegistryLesen("HKCU\Software\SWXHelper\General\EulaAcception")
        'check if Eula was accepted. If not open the dialog and ask
        If UserAcception <> "1" Then
            LogMessage("Eula not yet accepted for this version", "")
            frmEula.ShowDialog()
        Else
            LogMessage("EULA accepted", "")
        End If
    End Sub

    ''' <summary>
    ''' Copies the first table of the named BOM feature into a DataTable. Each table column becomes
    ''' a string column named Column0, Column1 and so on, and each row from index 0 to TotalRowCount
    ''' - 1 becomes a row of cell texts. Shows a message and returns Nothing when the feature is not
    ''' a BOM or any call fails.
    ''' </summary>
    Function BOMasDT(ByVal swDraw As SolidWorks.Interop.sldworks.DrawingDoc, ByVal BOMName As String) As DataTable
        Try
            Dim swFeat As SolidWorks.Interop.sldworks.Feature = swDraw.FeatureByName(BOMName)
            ' With no feature of that name, swFeat is Nothing and this line throws; the Catch then
            ' shows the error text.
            If swFeat.GetTypeName <> "BomFeat" Then
                MessageBox.Show(ReadFromLanguageFile("frmIsDrawn", "*4209"), Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return Nothing
            End If

            ' Only table annotation index 0 of the BOM feature is read.
            Dim swTable As SolidWorks.Interop.sldworks.TableAnnotation = swFeat.GetSpecificFeature2.GetTableAnnotations(0)

            Dim NewDT As New DataTable
            ' A table with 3 columns yields Column0 to Column2. Cells are filled by index below,
            ' so the names only matter to users of the result.
            For col As Integer = 0 To swTable.TotalColumnCount - 1
                NewDT.Columns.Add("Column" & col, GetType(String))
            Next
            For row As Integer = 0 To swTable.TotalRowCount - 1
                Dim DataRow As DataRow = NewDT.NewRow
                For col As Integer = 0 To swTable.TotalColumnCount - 1
                    DataRow(col) = swTable.Text(row, col)
                Next
                NewDT.Rows.Add(DataRow)
            Next
            BOMasDT = NewDT
        Catch ex As Exception
            MessageBox.Show(ex.Message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Function

    ''' <summary>
    ''' Shutdown sequence: removes the tmp folder, unlocks the shared active document, logs the end
    ''' marker and terminates with End. swModelDoc must be set, and nothing after a call to this
    ''' method runs.
    ''' </summary>
    Sub GlobalCloseRoutine()
        DeleteTempFolder()
        swModelDoc.UnLock
        LogMessage("---------------SWXHelper was terminated---------------" & vbCrLf, "")
        End
    End Sub

    ''' <summary>
    ''' Deletes the program's tmp folder with all its contents, only when it exists, so calling it
    ''' when the folder is gone does nothing.
    ''' </summary>
    Sub DeleteTempFolder()
        'Tempfolder löschen
        Dim CurrentFolder As String = My.Application.Info.DirectoryPath
        If Dir(CurrentFolder & "\tmp", FileAttribute.Directory) <> vbNullString Then
            My.Computer.FileSystem.DeleteDirectory(CurrentFolder & "\tmp", FileIO.DeleteDirectoryOption.DeleteAllContents)
        End If
    End Sub

    ''' <summary>
    ''' Asks the host to run the Restart procedure of the Functions module in SWXHelper.swp in the
    ''' program folder. retVal is passed by reference to receive the host's error code and is not
    ''' checked here.
    ''' </summary>
    Sub RestartApplication()
        Dim retVal As Integer = -1
        swApp.RunMacro2(My.Application.Info.DirectoryPath & "\SWXHelper.swp", "Functions", "Restart", 1, retVal)
    End Sub

    ''' <summary>
    ''' Picks the menu form for the active document's type. It stores the document in the matching
    ''' type-specific shared variable before showing the form modally, so the form can use it. As
    ''' the log texts state, types 1, 2 and 3 are parts, assemblies and drawings; any other type
    ''' opens no menu.
    ''' </summary>
    Sub OpenMenuForCurrentFileType()
        swModelDoc = swApp.ActiveDoc
        If swModelDoc.GetType = 1 Then
            LogMessage("Menu for PARTS is loaded", "")
            swPartDoc = swModelDoc
            frmPart.ShowDialog()
        ElseIf swModelDoc.GetType = 2 Then
            LogMessage("Menu for ASSEMBLIES is loaded", "")
            swAssemblyDoc = swModelDoc
            frmAssembly.ShowDialog()
        ElseIf swModelDoc.GetType = 3 Then
            LogMessage("Menu for DRAWINGS is loaded", "")
            swDrawingDoc = swModelDoc
            frmDrawing.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Writes the state of the form's input controls to UserSettings\&lt;Windows user&gt;.ini, in
    ''' one section named UFName with one key per control Name. Check and radio buttons are stored
    ''' as 1 or 0; combo boxes, numeric fields and text boxes as their Text. Panels, group boxes and
    ''' tab controls recurse through SaveInnerControls into the same section. So two controls with
    ''' the same Name anywhere on the form share one key, and the last one written wins.
    ''' </summary>
    Sub SaveUserSettings(ByVal UF As Form, ByVal UFName As String)
        Dim c As Control
        'check if UserSettings folder exists and create it if not.
        Dim CurrentFolder As String = My.Application.Info.DirectoryPath
        If Dir(CurrentFolder & "\UserSettings", FileAttribute.Directory) = vbNullString Then
            MkDir(CurrentFolder & "\UserSettings")
        End If
        ' The USERNAME environment variable gives each Windows user a separate settings file.
        CurrentFolder = CurrentFolder & "\UserSettings\" & Environ("Username") & ".ini"
        'save the settings to the ini file
        Dim strValue As String
        For Each c In UF.Controls
            Select Case True
                Case TypeOf c Is RadioButton
                    If CType(c, RadioButton).Checked = True Then
                        ' Assigning 1 or 0 to a String stores "1" or "0", the values the read
                        ' methods compare against.
                        strValue = 1
                    Else : strValue = 0
                    End If
                    WritePrivateProfileStringA(UFName, c.Name, strValue, CurrentFolder)
                Case TypeOf c Is ComboBox
                    WritePrivateProfileStringA(UFName, c.Name, c.Text, CurrentFolder)
                Case TypeOf c Is CheckBox
                    If CType(c, CheckBox).Checked = True Then
                        strValue = 1
                    Else
                        strValue = 0
                    End If
                    WritePrivateProfileStringA(UFName, c.Name, strValue, CurrentFolder)
                Case TypeOf c Is NumericUpDown
                    WritePrivateProfileStringA(UFName, c.Name, c.Text, CurrentFolder)
                Case TypeOf c Is TextBox
                    WritePrivateProfileStringA(UFName, c.Name, c.Text, CurrentFolder)
                Case TypeOf c Is Panel
                    SaveInnerControls(c, UFName)
                Case TypeOf c Is GroupBox
                    SaveInnerControls(c, UFName)
                ' A TabControl's children are TabPages, which derive from Panel, so their contents
                ' are reached through the Panel case of the recursion.
                Case TypeOf c Is TabControl
                    SaveInnerControls(c, UFName)
            End Select
        Next
    End Sub

    ''' <summary>
    ''' Recursive counterpart for controls inside a container. It uses the same file, section and
    ''' value format as SaveUserSettings, and nested containers recurse again to any depth.
    ''' </summary>
    Private Sub SaveInnerControls(ByVal ContainerControl As Control, ByVal UFName As String)
        'check if UserSettings folder exists and create it if not.
        Dim CurrentFolder As String = My.Application.Info.DirectoryPath
        If Dir(CurrentFolder & "\UserSettings", FileAttribute.Directory) = vbNullString Then
            MkDir(CurrentFolder & "\UserSettings")
        End If
        CurrentFolder = CurrentFolder & "\UserSettings\" & Environ("Username") & ".ini"
        'save the settings to the ini file
        Dim strValue As String
        For Each c As Control In ContainerControl.Controls
            Select Case True
                Case TypeOf c Is RadioButton
                    If CType(c, RadioButton).Checked = True Then
                        strValue = 1
                    Else
                        strValue = 0
                    End If
                    WritePrivateProfileStringA(UFName, c.Name, strValue, CurrentFolder)
                Case TypeOf c Is ComboBox
                    WritePrivateProfileStringA(UFName, c.Name, c.Text, CurrentFolder)
                Case TypeOf c Is CheckBox
                    If CType(c, CheckBox).Checked = True Then
                        strValue = 1
                    Else
                        strValue = 0
                    End If
                    WritePrivateProfileStringA(UFName, c.Name, strValue, CurrentFolder)
                Case TypeOf c Is NumericUpDown
                    WritePrivateProfileStringA(UFName, c.Name, c.Text, CurrentFolder)
                Case TypeOf c Is TextBox
                    WritePrivateProfileStringA(UFName, c.Name, c.Text, CurrentFolder)
                Case TypeOf c Is Panel
                    SaveInnerControls(c, UFName)
                Case TypeOf c Is GroupBox
                    SaveInnerControls(c, UFName)
                Case TypeOf c Is TabControl
                    SaveInnerControls(c, UFName)
            End Select
        Next
    End Sub

    ''' <summary>
    ''' Restores control states saved by SaveUserSettings from the same file and section. Buttons
    ''' are only ever checked here, never unchecked. A combo box takes the stored text when some
    ''' item starts with it, otherwise its first item. A text box is cleared when no value is
    ''' stored. Containers are handled by ReadInnerControls, whose rules differ slightly.
    ''' </summary>
    Sub ReadUserSettings(ByVal UF As Form, ByVal UFName As String)
        'check if UserSettings folder exists and create it if not.
        Dim CurrentFolder As String = My.Application.Info.DirectoryPath
        If Dir(CurrentFolder & "\UserSettings", FileAttribute.Directory) = vbNullString Then
            MkDir(CurrentFolder & "\UserSettings")
        End If
        CurrentFolder = CurrentFolder & "\UserSettings\" & Environ("Username") & ".ini"
        'read the settings from the user ini file. Only get the setings for the specified ControlName
        Dim c As Control
        For Each c In UF.Controls
            Select Case True
                Case TypeOf c Is RadioButton
                    Dim retStr As New Text.StringBuilder(500)
                    Dim retVal As Integer
                    ' The default -1 becomes the string "-1", so a missing key never reads as "1".
                    ' Checking one radio button unchecks the others in its group through normal
                    ' radio behaviour.
                    retVal = GetPrivateProfileStringW(UFName, c.Name, -1, retStr, retStr.Capacity, CurrentFolder)
                    ' Comparing the string with the number 1 converts the text to a number, so a
                    ' stored "1" checks the button.
                    If retStr.ToString = 1 Then
                        CType(c, RadioButton).Checked = True
                    End If
                Case TypeOf c Is ComboBox
                    Dim retstr As New Text.StringBuilder(500)
                    Dim retVal As Integer
                    retVal = GetPrivateProfileStringW(UFName, c.Name, "", retstr, retstr.Capacity, CurrentFolder)
                    If retVal > 0 Then
                        ' FindString finds the first item that begins with the text, ignoring
                        ' case, so a stored "Ste" is accepted when an item "Steel" exists.
                        If CType(c, ComboBox).FindString(retstr.ToString) >= 0 Then
                            CType(c, ComboBox).Text = retstr.ToString
                        ElseIf CType(c, ComboBox).Items.Count > 0 Then
                            CType(c, ComboBox).SelectedIndex = 0
                        End If
                    End If
                Case TypeOf c Is CheckBox
                    Dim retStr As New Text.StringBuilder(500)
                    Dim retVal As Integer
                    retVal = GetPrivateProfileStringW(UFName, c.Name, 0, retStr, retStr.Capacity, CurrentFolder)
                    If retStr.ToString = 1 Then
                        CType(c, CheckBox).Checked = True
                    End If
                Case TypeOf c Is NumericUpDown
                    Dim retstr As New Text.StringBuilder(500)
                    Dim retVal As Integer
                    ' The stored text is converted implicitly to Decimal when assigned to Value.
                    retVal = GetPrivateProfileStringW(UFName, c.Name, Nothing, retstr, retstr.Capacity, CurrentFolder)
                    If retVal > 0 Then
                        CType(c, NumericUpDown).Value = retstr.ToString()
                    End If
                Case TypeOf c Is TextBox
                    Dim retstr As New Text.StringBuilder(500)
                    Dim retVal As Integer
                    retVal = GetPrivateProfileStringW(UFName, c.Name, Nothing, retstr, retstr.Capacity, CurrentFolder)
                    If retVal > 0 Then
                        CType(c, TextBox).Text = retstr.ToString()
                    Else
                        ' Unlike ReadInnerControls, a top-level text box with no stored value is
                        ' cleared.
                        CType(c, TextBox).Text = Nothing
                    End If
                Case TypeOf c Is Panel
                    ReadInnerControls(c, UFName)
                Case TypeOf c Is GroupBox
                    ReadInnerControls(c, UFName)
                Case TypeOf c Is TabControl
                    ReadInnerControls(c, UFName)
            End Select
        Next
    End Sub

    ''' <summary>
    ''' Restores nested controls like ReadUserSettings, with these differences. A conversion failure
    ''' for a radio button or check box is caught and shows the control's name. A check box with no
    ''' stored value ends up unchecked, because the default "0" is read. A combo box with no value
    ''' selects its first item, or none if the list is empty. A text box with no value keeps its
    ''' current text.
    ''' </summary>
    Private Sub ReadInnerControls(ByVal ContainerControl As Control, ByVal UFName As String)
        'check if UserSettings folder exists and create it if not.
        Dim CurrentFolder As String = My.Application.Info.DirectoryPath
        If Dir(CurrentFolder & "\UserSettings", FileAttribute.Directory) = vbNullString Then
            MkDir(CurrentFolder & "\UserSettings")
        End If
        CurrentFolder = CurrentFolder & "\UserSettings\" & Environ("Username") & ".ini"
        'read the settings from the user ini file. Only get the setings for the specified ControlName
        For Each c As Control In ContainerControl.Controls
            Select Case True
                Case TypeOf c Is RadioButton
                    Try
                        Dim retStr As New Text.StringBuilder(500)
                        Dim retVal As Integer
                        ' The default 0 makes a missing key read as "0", so the button is left as
                        ' it is.
                        retVal = GetPrivateProfileStringW(UFName, c.Name, 0, retStr, retStr.Capacity, CurrentFolder)
                        If retStr.ToString = 1 Then
                            CType(c, RadioButton).Checked = True
                        End If
                    Catch ex As Exception
                        MsgBox(c.Name)
                    End Try

                Case TypeOf c Is ComboBox
                    Dim retstr As New Text.StringBuilder(500)
                    Dim retVal As Integer
                    retVal = GetPrivateProfileStringW(UFName, c.Name, "", retstr, retstr.Capacity, CurrentFolder)
                    If retVal > 0 Then
                        Dim strValue As String = retstr.ToString()
                        If CType(c, ComboBox).FindString(strValue) >= 0 Then
                            CType(c, ComboBox).Text = strValue
                        ElseIf CType(c, ComboBox).Items.Count > 0 Then
                            CType(c, ComboBox).SelectedIndex = 0
                        End If
                    Else
                        Try
                            ' Setting index 0 throws when the list is empty; the Catch then clears
                            ' the selection with -1.
                            CType(c, ComboBox).SelectedIndex = 0
                        Catch
                            CType(c, ComboBox).SelectedIndex = -1
                        End Try
                    End If
                Case TypeOf c Is NumericUpDown
                    Dim retstr As New Text.StringBuilder(500)
                    Dim retVal As Integer
                    retVal = GetPrivateProfileStringW(UFName, c.Name, Nothing, retstr, retstr.Capacity, CurrentFolder)
                    If retVal > 0 Then
                        CType(c, NumericUpDown).Value = retstr.ToString()
                    End If
                Case TypeOf c Is CheckBox
                    Try
                        Dim retStr As New Text.StringBuilder(500)
                        Dim retVal As Integer
                        retVal = GetPrivateProfileStringW(UFName, c.Name, 0, retStr, retStr.Capacity, CurrentFolder)
                        If retStr.ToString = 1 Then
                            CType(c, CheckBox).Checked = True
                        End If
                        ' The explicit uncheck means a stored "0" and a missing key both clear the
                        ' box.
                        If retStr.ToString = 0 Then
                            CType(c, CheckBox).Checked = False
                        End If
                    Catch ex As Exception
                        MsgBox(c.Name)
                    End Try
                Case TypeOf c Is TextBox
                    Dim retstr As New Text.StringBuilder(500)
                    Dim retVal As Integer
                    retVal = GetPrivateProfileStringW(UFName, c.Name, Nothing, retstr, retstr.Capacity, CurrentFolder)
                    If retVal <> 0 Then
                        CType(c, TextBox).Text = retstr.ToString()
                    End If
                Case TypeOf c Is Panel
                    ReadInnerControls(c, UFName)
                Case TypeOf c Is GroupBox
                    ReadInnerControls(c, UFName)
                Case TypeOf c Is TabControl
                    ReadInnerControls(c, UFName)
            End Select
        Next
    End Sub

    ''' <summary>
    ''' Reads one value from the file in UserINIPath, so SetUserINIPath must have run first. Returns
    ''' "" when the key is missing or empty, and values are cut at the 1024-character buffer.
    ''' </summary>
    Function ReadSingleUserSettings(ByVal Sektion As String, ByVal Schlüssel As String)
        Dim retStr As New Text.StringBuilder(1024)
        Dim strValue As String = Nothing
        If GetPrivateProfileStringW(Sektion, Schlüssel, strValue, retStr, retStr.Capacity, UserINIPath) > 0 Then
            ReadSingleUserSettings = retStr.ToString
        Else
            ReadSingleUserSettings = ""
        End If
    End Function

    ''' <summary>
    ''' Writes one value to the per-user INI file, creating the UserSettings folder if needed. The
    ''' path is rebuilt here rather than taken from UserINIPath, so this works before SetUserINIPath
    ''' has run. The function returns no value.
    ''' </summary>
    Function WriteSingleUserSettings(ByVal Sektion As String, ByVal Schlüssel As String, ByVal Value As String)
        Dim CurrentFolder As String = My.Application.Info.DirectoryPath
        If Dir(CurrentFolder & "\UserSettings", FileAttribute.Directory) = vbNullString Then
            MkDir(CurrentFolder & "\UserSettings")
        End If
        CurrentFolder = CurrentFolder & "\UserSettings\" & Environ("Username") & ".ini"
        WritePrivateProfileStringA(Sektion, Schlüssel, Value, CurrentFolder)
    End Function

    ''' <summary>
    ''' Removes one key from the per-user INI file, creating the UserSettings folder first if it is
    ''' missing.
    ''' </summary>
    Function DeleteUserSettingsKey(ByVal Sektion As String, ByVal Schlüssel As String)
        Dim CurrentFolder As String = My.Application.Info.DirectoryPath
        If Dir(CurrentFolder & "\UserSettings", FileAttribute.Directory) = vbNullString Then
            MkDir(CurrentFolder & "\UserSettings")
        End If
        CurrentFolder = CurrentFolder & "\UserSettings\" & Environ("Username") & ".ini"
        ' Passing Nothing as the value makes the Win32 call delete the key rather than write an
        ' empty string.
        Dim strValue As String = Nothing
        WritePrivateProfileStringA(Sektion, Schlüssel, strValue, CurrentFolder)
    End Function

    ''' <summary>
    ''' Creates the UserSettings folder when missing, logs which case applied, and sets the shared
    ''' UserINIPath that ReadSingleUserSettings reads.
    ''' </summary>
    Sub SetUserINIPath()
        Dim CurrentFolder As String = My.Application.Info.DirectoryPath
        If Dir(CurrentFolder & "\UserSettings", FileAttribute.Directory) = vbNullString Then
            MkDir(CurrentFolder & "\UserSettings")
            LogMessage("New settings folder created", "")
        Else
            LogMessage("Existing settings folder found", "")
        End If
        UserINIPath = CurrentFolder & "\UserSettings\" & Environ("Username") & ".ini"
    End Sub

    ''' <summary>
    ''' Returns the active document's folder without a trailing backslash, so
    ''' "C:\Parts\Bracket.sldprt" gives "C:\Parts". An unsaved document shows a message and ends the
    ''' process. Other errors show a message and return what had been assigned so far, normally
    ''' Nothing.
    ''' </summary>
    Function GetCurrWorkingDir()
        On Error GoTo ErrorHandler
        Dim strCurWorkingDir As String

        swModelDoc = swApp.ActiveDoc
        If swModelDoc.GetPathName = vbNullString Then
            MsgBox(ReadFromLanguageFile("General", "*1011"))
            End
        End If
        ' InStrRev finds the last backslash, and Left keeps everything before it.
        strCurWorkingDir = Left(swModelDoc.GetPathName, InStrRev(swModelDoc.GetPathName, "\", , vbTextCompare) - 1)
        GetCurrWorkingDir = strCurWorkingDir
        On Error GoTo 0
        Exit Function

ErrorHandler:
        MsgBox("Error " & Err.Number & " (" & Err.Description & ") in procedure GetCurrWorkingDir, line " & Erl() & ".")
        GetCurrWorkingDir = strCurWorkingDir
    End Function

    ''' <summary>
    ''' Replaces each character in the set \ / : ? * ^ " &lt; &gt; | with sChar, which by default
    ''' removes it. "A/B:C" gives "ABC", or "A_B_C" with sChar "_". The work is done by the VBScript
    ''' RegExp COM object through late binding, so that component must be registered.
    ''' </summary>
    Function CleanFilename(sFilename As String, Optional sChar As String = "") As String
        Dim objRE
        objRE = CreateObject("vbScript.Regexp")
        With objRE
            .IgnoreCase = True
            .Global = True
            .MultiLine = True
            ' Inside the brackets the doubled quote is one literal quote character, and ^ is
            ' literal because it is not the first character.
            .Pattern = "[\\/:?*^""<>|]"
            CleanFilename = .Replace(sFilename, sChar)
        End With
    End Function

    ''' <summary>
    ''' Returns the key names of one INI section in file order, using Encoding.Default to read the
    ''' file. It starts after the header "[SectionName]", which Option Compare Text matches in any
    ''' case, and takes the text before each line's first "=". Collection stops at the first empty
    ''' line or line without "=", such as the next header. Keys keep surrounding spaces, so "Width =
    ''' 10" yields "Width ".
    ''' </summary>
    Function GetKeysFromIniSection(IniFilePath As String, ByVal SectionName As String) As List(Of String)
        Dim TargetSection As Boolean
        Dim Lines() As String = System.IO.File.ReadAllLines(IniFilePath, System.Text.Encoding.Default)
        Dim Line As String
        Dim LastChar As Char
        Dim EqualPos As Integer

        Dim ReturnList As New List(Of String)

        For Each Line In Lines
            If TargetSection = True Then
                If Line = "" Then Exit For 'Normaly we should never reach this statement (occures only if there is an empty line within an INI file)
                Dim FirstChar As Char = Line.Substring(0, 1)
                LastChar = ChrW(Line.Length - 1)
                If FirstChar = "[" And LastChar = "]" Then Exit For
                EqualPos = InStr(Line, "=", CompareMethod.Binary)
                If EqualPos <= 0 Then Exit For
                ReturnList.Add(Line.Substring(0, EqualPos - 1))
            End If

            ' The flag is set only after the current line was handled, so the header line itself
            ' is never read as a key.
            If Line = "[" & SectionName & "]" Then TargetSection = True
        Next
        Return ReturnList
    End Function

    ''' <summary>
    ''' Splits quelle at each occurrence of trenner into an Object array, keeping empty parts.
    ''' "a;b;;c" with ";" gives "a", "b", "", "c", and text without the separator gives a
    ''' one-element array. InStr follows Option Compare Text, so letters in the separator match in
    ''' any case.
    ''' </summary>
    Function SplitReturnString(ByVal quelle As String, ByVal trenner As String)
        Dim temp3() As Object
        Dim Rest As String = quelle
        ReDim Preserve temp3(0)
        ' Each pass stores the part before the separator in the last slot, drops that part and the
        ' separator from Rest, and adds an empty slot. The final Rest fills that slot after the
        ' loop.
        While InStr(Rest, trenner) <> 0
            temp3(UBound(temp3)) = Left(Rest, InStr(Rest, trenner) - 1)
            Rest = Mid(Rest, InStr(Rest, trenner) + Len(trenner))
            ReDim Preserve temp3(UBound(temp3) + 1)
        End While
        temp3(UBound(temp3)) = Rest
        Return temp3
    End Function

    ''' <summary>
    ''' Usage report: if the endpoint is reachable, it posts the user ID, OS name, Office and host
    ''' versions and program version as form fields, plus CurrentForm when it is not empty. Because
    ''' this is an Async Sub, callers cannot await it. Every error after the reachability check is
    ''' swallowed, so the user never sees a failure.
    ''' </summary>
    Async Sub AnalyticDataSender(ByVal CurrentForm As String)
        If URLExist("https://www.tools-vendor.example/PHP/AnalyticsDataSender.php") Then

            Try
                'get informations from the class mUserIdentyfy functions and create a dictionary with the infos
                '----------------------------------------------------------
                Dim UserID As String = BuildUserID()
                Dim UserOS As String = My.Computer.Info.OSFullName
                ' OfficeVersion starts and quits an Excel instance, so each report launches Excel
                ' briefly.
                Dim UserOfficeVersion As String = OfficeVersion()
                Dim UserSWVersion As String = GetSWVersion()
                Dim UserSWXHelperVersion As String = Application.ProductVersion

                Dim postData As New Dictionary(Of String, String) From {
                    {"UserID", UserID},
                    {"UserOS", UserOS},
                    {"UserOfficeVersion", UserOfficeVersion},
                    {"UserSWVersion", UserSWVersion},
                    {"UserSWXHelperVersion", UserSWXHelperVersion}
                }
                If CurrentForm <> "" Then
                    postData.Add("CurrentForm", CurrentForm)
                End If

                '----------------------------------------------------------
                ' Create an HTTP client with a timeout
                '----------------------------------------------------------
                Using client As New HttpClient()
                    ' Limits each request, including reading the response, to 15 seconds; a
                    ' timeout ends up in the empty Catch.
                    client.Timeout = TimeSpan.FromSeconds(15)

                    Using formContent As New FormUrlEncodedContent(postData)

                        Using response As HttpResponseMessage = Await client.PostAsync("https://www.tools-vendor.example/PHP/AnalyticsDataSender.php", formContent)
                            Dim result As String = Await response.Content.ReadAsStringAsync()

                            ' Ensure success status code
                            response.EnsureSuccessStatusCode()
                        End Using
                    End Using
                End Using
            Catch ex As Exception
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Checks the server's program version asynchronously and, if it is newer than the running
    ''' assembly, asks the user whether to update. On Yes it unlocks every open document and the
    ''' shared active document, then starts Updater.exe from the program folder without exiting
    ''' here. An unparsable server response does nothing; a timeout or HTTP failure shows the
    ''' localized connection message.
    ''' </summary>
    Async Sub UpdateFunction()
        Try
            ' Create an HTTP client with a timeout
            Dim onlineVersionAsString As String
            Using client As New HttpClient()
                client.Timeout = TimeSpan.FromSeconds(15)

                ' Send the GET request and get the response
                onlineVersionAsString = Await client.GetStringAsync("https://www.tools-vendor.example/SWXHelper-Updates/Version")

                ' Remove any leading/trailing whitespace
                onlineVersionAsString = onlineVersionAsString.Trim()
            End Using

            ' Try to parse the version string
            Dim onlineVerNumber As Version = Nothing
            ' When TryParse fails, neither dialog is shown.
            If Version.TryParse(onlineVersionAsString, onlineVerNumber) Then
                ' Compare the versions
                If Assembly.GetExecutingAssembly.GetName.Version < onlineVerNumber Then
                    Dim answer As DialogResult = MessageBox.Show(ReadFromLanguageFile("General", "*1002"), Application.ProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                    Select Case answer
                        Case DialogResult.Yes
                            'unlock all open documents
                            Dim docs = swApp.GetDocuments
                            ' The Nothing check covers the host returning no document list.
                            If docs IsNot Nothing Then
                                For Each doc In docs
                                    doc.UnLock
                                Next
                            End If
                            If swModelDoc IsNot Nothing Then
                                swModelDoc.UnLock
                            End If
                            'get path to updater
                            Dim strUpdaterPath As String = System.IO.Path.Combine(My.Application.Info.DirectoryPath, "Updater.exe")
                            ' Updater.exe is started without waiting for it to finish.
                            If System.IO.File.Exists(strUpdaterPath) Then
                                'update SWXHelper
                                System.Diagnostics.Process.Start(strUpdaterPath)
                            Else
                                'show error message
                                MessageBox.Show(ReadFromLanguageFile("General", "*1010"), Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                            End If
                        Case DialogResult.No
                        Case Else
                    End Select
                Else
                    MessageBox.Show(ReadFromLanguageFile("General", "*1004"), Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.None)
                End If
            End If
        Catch ex As TaskCanceledException
            ' HttpClient reports its timeout as TaskCanceledException, so a slow server and an
            ' HTTP error get the same message. The general Exception handler must stay last, or it
            ' would catch these first.
            MessageBox.Show(ReadFromLanguageFile("General", "*1003"), Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
        Catch ex As HttpRequestException
            MessageBox.Show(ReadFromLanguageFile("General", "*1003"), Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
        Catch ex As Exception
            MessageBox.Show(ex.Message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Same flow as UpdateFunction, but the server's updater version is compared with the file
    ''' version of Updater.exe in the startup folder. If that file is missing, GetVersionInfo throws
    ''' and the general handler shows the exception text. On Yes, documents are unlocked and
    ''' Updater.exe in the program folder is started, as in UpdateFunction.
    ''' </summary>
    Async Sub UpdaterUpdateFunction()
        Try
            ' Create an HTTP client with a timeout
            Dim onlineVersionAsString As String
            Using client As New HttpClient()
                client.Timeout = TimeSpan.FromSeconds(15)

                ' Send the GET request and get the response
                onlineVersionAsString = Await client.GetStringAsync("https://tools-vendor.example/Updater-Updates/Version")

                ' Remove any leading/trailing whitespace
                onlineVersionAsString = onlineVersionAsString.Trim()
            End Using

            ' Try to parse the version string
            Dim onlineVerNumber As Version = Nothing
            If Version.TryParse(onlineVersionAsString, onlineVerNumber) Then
                Dim updaterVersionInfo As FileVersionInfo = FileVersionInfo.GetVersionInfo(System.IO.Path.Combine(Application.StartupPath, "Updater.exe"))

                ' Compare the versions
                If New Version(updaterVersionInfo.FileVersion) < onlineVerNumber Then
                    Dim answer As DialogResult = MessageBox.Show(ReadFromLanguageFile("General", "*1002"), Application.ProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                    Select Case answer
                        Case DialogResult.Yes
                            'unlock all open documents
                            Dim docs = swApp.GetDocuments
                            If docs IsNot Nothing Then
                                For Each doc In docs
                                    doc.UnLock
                                Next
                            End If
                            If swModelDoc IsNot Nothing Then
                                swModelDoc.UnLock
                            End If
                            'get path to updater
                            Dim strUpdaterPath As String = System.IO.Path.Combine(My.Application.Info.DirectoryPath, "Updater.exe")
                            If System.IO.File.Exists(strUpdaterPath) Then
                                'update SWXHelper
                                System.Diagnostics.Process.Start(strUpdaterPath)
                            Else
                                'show error message
                                MessageBox.Show(ReadFromLanguageFile("General", "*1010"), Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                            End If
                        Case DialogResult.No
                        Case Else
                    End Select
                Else
                    MessageBox.Show(ReadFromLanguageFile("General", "*1004"), Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.None)
                End If
            End If
        Catch ex As TaskCanceledException
            MessageBox.Show(ReadFromLanguageFile("General", "*1003"), Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
        Catch ex As HttpRequestException
            MessageBox.Show(ReadFromLanguageFile("General", "*1003"), Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
        Catch ex As Exception
            MessageBox.Show(ex.Message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
End Module
