Option Compare Text

Imports System.Drawing.Drawing2D
Imports System.IO
Imports System.IO.Compression
Imports System.Net.Http
Imports System.Reflection
Imports System.Runtime.InteropServices
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports SolidWorks.Interop.sldworks
Imports SolidWorks.Interop.swconst
Imports SolidWorks.Interop.swpublished

Module mOpenSubsAndFunctions

    <DllImport("user32.dll", EntryPoint:="SendMessage")>
    Public Function SendMessage(ByVal hWnd As IntPtr, ByVal Msg As Integer,
                                ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    End Function

    <DllImport("user32.dll", EntryPoint:="ReleaseCapture")>
    Public Function ReleaseCapture() As Boolean
    End Function

    ''' <summary>
    ''' Sending WM_NCLBUTTONDOWN with HT_CAPTION after ReleaseCapture makes Windows treat a mouse
    ''' press as a press on the title bar, so the window can be dragged.
    ''' </summary>
    Public Const WM_NCLBUTTONDOWN = &HA1
    Public Const HT_CAPTION = 2

    'Delare Windows Constants
    Public Const SW_NORMAL As Long = &H1
    'Delare Windows functions

    Public Declare Function FindWindow Lib "user32.dll" Alias "FindWindowA" (<MarshalAs(UnmanagedType.LPStr)> ByVal lpClassName As String, <MarshalAs(UnmanagedType.LPStr)> ByVal lpWindowName As String) As Long
    Public Declare Function ShowWindow _
            Lib "user32.dll" _
             (ByVal hwnd As Long,
              ByVal nCmdShow As Long) As Long
    Public Declare Function SetForegroundWindow _
           Lib "user32.dll" _
           (ByVal hwnd As Long) As Long

    ''' <summary>
    ''' CheckForWriteProtection returns Integer and uses a literal 0 for a missing file, so these
    ''' numbers must not change.
    ''' </summary>
    Enum myCheckForWriteProtectionStates
        e_FileNotExist = 0
        e_FileIsProtected = 1
        e_FileIsNotProtected = 2
        e_ErrorWhileCheckProtection = 3
    End Enum

    ''' <summary>
    ''' Values are implicit, so they follow the numbers in the comments only while the order stays
    ''' the same.
    ''' </summary>
    Enum CloseReason
        None ' 0
        WindowsShutDown ' 1
        MdiFormClosing ' 2
        UserClosing ' 3
        TaskManagerClosing ' 4
        FormOwnerClosing ' 5
        ApplicationExitCall ' 6
    End Enum

    Public Function GetActiveProcess() As Process
        Dim hWnd As IntPtr = NativeMethods.GetForegroundWindow()
        Dim processId As UInteger
        NativeMethods.GetWindowThreadProcessId(hWnd, processId)
        ' No foreground window, or one without an owning process, gives 0. If the process exits
        ' before GetProcessById runs, that call throws.
        If processId = 0 Then
            Return Nothing
        Else
            Return Process.GetProcessById(CInt(processId))
        End If
    End Function

    ''' <summary>
    ''' Liest den Wert eines Registry-Eintrags.
    ''' </summary>
    ''' <param name="Path">Vollständiger Registry-Pfad inkl. Wertname</param>
    ''' <returns>Inhalt des Registry-Wertes als String oder leerer String bei Fehler</returns>
    Public Function RegistryLesen(Path As String) As String
        Try
            Dim registryParts = RegistryPfadTeilen(Path)
            Using key = registryParts.Item1.OpenSubKey(registryParts.Item2)
                ' A missing key, a missing value and any error all give "", so callers cannot tell
                ' them apart from a stored empty string.
                If key Is Nothing Then Return ""
                Dim value = key.GetValue(registryParts.Item3)
                If value Is Nothing Then Return ""
                Return Convert.ToString(value)
            End Using
        Catch ex As Exception
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Schreibt einen Wert in einen Registry-Eintrag. Legt den Pfad bei Bedarf an.
    ''' </summary>
    ''' <param name="Path">Vollständiger Registry-Pfad</param>
    ''' <param name="Value">Wert als String</param>
    ''' <param name="Typ">Optionaler Typ (REG_SZ, REG_DWORD, REG_BINARY etc.)</param>
    ''' <returns>True bei Erfolg, False bei Fehler</returns>
    Public Function RegistrySchreiben(Path As String, Value As String, Optional Typ As String = "REG_SZ") As Boolean
        Try
            Dim registryParts = RegistryPfadTeilen(Path)
            ' CreateSubKey creates any missing intermediate keys.
            Using key = registryParts.Item1.CreateSubKey(registryParts.Item2)
                If key Is Nothing Then Return False
                key.SetValue(registryParts.Item3, RegistryWertKonvertieren(Value, Typ), RegistryTypErmitteln(Typ))
            End Using
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Löscht einen Registry-Eintrag (Wert).
    ''' </summary>
    ''' <param name="Path">Vollständiger Pfad inkl. Wertname</param>
    ''' <returns>True bei Erfolg, False bei Fehler</returns>
    Public Function RegistryLoeschen(Path As String) As Boolean
        Try
            Dim registryParts = RegistryPfadTeilen(Path)
            Using key = registryParts.Item1.OpenSubKey(registryParts.Item2, True)
                ' A missing key counts as success. DeleteValue with False also ignores a missing
                ' value.
                If key Is Nothing Then Return True
                key.DeleteValue(registryParts.Item3, False)
            End Using
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Teilt einen vollständigen Registry-Pfad in Root, Subkey und Wertname auf.
    ''' </summary>
    ''' <param name="fullPath">Z. B. HKEY_CURRENT_USER\Software\Test\Wert</param>
    ''' <returns>Tuple mit RegistryKey-Root, Subkey-Pfad und Namen</returns>
    Private Function RegistryPfadTeilen(fullPath As String) As (Microsoft.Win32.RegistryKey, String, String)
        If String.IsNullOrWhiteSpace(fullPath) Then Throw New ArgumentException("Der Registry-Pfad ist leer.")

        ' Forward slashes are accepted as separators.
        Dim cleanPath = fullPath.Replace("/", "\").Trim()
        Dim firstBackslash As Integer = cleanPath.IndexOf("\"c)
        Dim lastBackslash As Integer = cleanPath.LastIndexOf("\"c)

        ' At least two backslashes are required: root, subkey and value name.
        ' "HKCU\Software\Test\Wert" gives CurrentUser, "Software\Test" and "Wert". "HKCU\Wert"
        ' throws. A trailing backslash gives an empty value name, which addresses the key's
        ' default value.
        If firstBackslash < 0 OrElse lastBackslash <= firstBackslash Then
            Throw New ArgumentException("Ungültiger Registry-Pfad: " & fullPath)
        End If

        Dim rootName = cleanPath.Substring(0, firstBackslash).ToUpperInvariant()
        Dim rootKey As Microsoft.Win32.RegistryKey

        Select Case rootName
            Case "HKCU", "HKEY_CURRENT_USER"
                rootKey = Microsoft.Win32.Registry.CurrentUser
            Case "HKLM", "HKEY_LOCAL_MACHINE"
                rootKey = Microsoft.Win32.Registry.LocalMachine
            Case "HKCR", "HKEY_CLASSES_ROOT"
                rootKey = Microsoft.Win32.Registry.ClassesRoot
            Case "HKU", "HKEY_USERS"
                rootKey = Microsoft.Win32.Registry.Users
            Case "HKCC", "HKEY_CURRENT_CONFIG"
                rootKey = Microsoft.Win32.Registry.CurrentConfig
            Case Else
                Throw New NotSupportedException("Unbekannter Registry-Stammschlüssel: " & rootName)
        End Select

        Dim subKeyPath = cleanPath.Substring(firstBackslash + 1, lastBackslash - firstBackslash - 1)
        Dim valueName = cleanPath.Substring(lastBackslash + 1)

        Return (rootKey, subKeyPath, valueName)
    End Function

    ''' <summary>
    ''' Gibt den passenden RegistryValueKind basierend auf dem Typstring zurück.
    ''' </summary>
    Private Function RegistryTypErmitteln(typ As String) As Microsoft.Win32.RegistryValueKind
        Select Case typ.ToUpperInvariant()
            Case "REG_DWORD" : Return Microsoft.Win32.RegistryValueKind.DWord
            Case "REG_QWORD" : Return Microsoft.Win32.RegistryValueKind.QWord
            Case "REG_BINARY" : Return Microsoft.Win32.RegistryValueKind.Binary
            Case "REG_EXPAND_SZ" : Return Microsoft.Win32.RegistryValueKind.ExpandString
            Case "REG_MULTI_SZ" : Return Microsoft.Win32.RegistryValueKind.MultiString
            Case Else : Return Microsoft.Win32.RegistryValueKind.String
        End Select
    End Function

    ''' <summary>
    ''' Konvertiert den Wert je nach Typ in das passende Objekt zur Registry-Speicherung.
    ''' </summary>
    Private Function RegistryWertKonvertieren(value As String, typ As String) As Object
        ' This list must stay in step with RegistryTypErmitteln. REG_EXPAND_SZ is not listed here,
        ' so it passes the plain string. Unknown type names are stored as REG_SZ. A non-numeric
        ' DWORD or QWORD, or invalid Base64, throws here, and RegistrySchreiben turns that into
        ' False.
        Select Case typ.ToUpperInvariant()
            Case "REG_DWORD" : Return Convert.ToInt32(value)
            Case "REG_QWORD" : Return Convert.ToInt64(value)
            Case "REG_BINARY" : Return Convert.FromBase64String(value)
            ' Multi-string input uses Environment.NewLine between entries, and empty entries are
            ' kept.
            Case "REG_MULTI_SZ" : Return value.Split(New String() {Environment.NewLine}, StringSplitOptions.None)
            Case Else : Return value
        End Select
    End Function

    Function GetTheCurrentSolidworksInstance() As SolidWorks.Interop.sldworks.SldWorks
        Dim swInst = Nothing
        Dim currentYear As Integer = Date.Today.Year + 2 - 1992
        Try
            ' The version-independent ProgID is tried first. Only if it fails are the numbered
            ' ProgIDs tried, from 0 upward, and the first one found is used.
            swInst = DirectCast(GetObject(, "SldWorks.Application"), SolidWorks.Interop.sldworks.ISldWorks)
        Catch ex As Exception
            For i As Integer = 0 To currentYear
                Try
                    swInst = DirectCast(GetObject(, "SldWorks.Application." & i), SolidWorks.Interop.sldworks.ISldWorks)
                    LogMessage("SOLIDWORKS Instanz in Version " & i & "gefunden")
                    Exit For
                Catch ex2 As Exception
                End Try
            Next

            ' End terminates the process, so this function never returns Nothing to its caller.
            If swInst Is Nothing Then
                MsgBox("Cant find an open SOLIDWORKS instance")
                LogMessage("NO SOLIDWORKS instance found")
                Application.Exit()
                End
            End If
            LogMessage("SOLIDWORKS instance found")
        End Try
        Return swInst
    End Function

    Function CheckForWriteProtection(ByVal FilePath As String) As Integer
        'Prüft ob eine Datei, Schreibgeschützt ist.
        If File.Exists(FilePath) = False Then Return 0
        Dim FileInfoObj As New FileInfo(FilePath)
        Try
            If (FileInfoObj.Attributes And FileAttributes.ReadOnly) <> 0 Then
                Return myCheckForWriteProtectionStates.e_FileIsProtected
            Else
                Return myCheckForWriteProtectionStates.e_FileIsNotProtected
            End If
        Catch
            'FileInfoObj hat nicht auf die Datei zugreifen können
            Return myCheckForWriteProtectionStates.e_ErrorWhileCheckProtection
        End Try
    End Function

    Public Sub LogMessage(ByVal Message As String, Optional ByVal LogFileName As String = "")
        'Schreibt einen Log Eintrag

        Dim directory As String = Application.StartupPath() & "\Logs"

        ' Kontrolliert ob ein ordner mit dem Namem Logs existiert
        If Dir(directory, vbDirectory) = "" Then
            'Wenn nicht, erstellt ihn
            MkDir(directory)
        End If

        ' A given LogFileName is used as a complete path, not relative to the Logs folder. The
        ' folder is created outside the Try, so a failure there reaches the caller.
        If LogFileName = "" Then
            'Wenn kein Logfilename angegeben wurde, wird er aus dem Benutzernamen gebildet
            LogFileName = directory & "\EventLog_" & Environ("Username") & ".log"
        End If
        Try
            ' Append to the log file
            Using sw As StreamWriter = File.AppendText(LogFileName)
                sw.WriteLine("[" & Now & "]" & vbTab & Message)
            End Using

            Dim linesLog() As String = File.ReadAllLines(LogFileName)

            ' Wenn mehr als 1000 Einträge, die ersten Einträge entfernen
            If linesLog.Length > 1000 Then
                Dim newlines As String()

                ' Nur die letzten 1000 Einträge behalten
                newlines = linesLog.Skip(linesLog.Length - 1000).ToArray()

                ' Überschreiben mit nur neuen Zeilen
                File.WriteAllLines(LogFileName, newlines)
            End If

        Catch Ex As Exception
            'Nothing to do if logfile fails
        End Try
    End Sub

    Public Function IstDimensioniert(ByVal arr As Object) As Boolean
        If IsArray(arr) Then
            ' On Error Resume Next turns an LBound failure into False. Anything that is not an
            ' array also returns False, the function's default.
            On Error Resume Next
            Dim iZahl As Long = LBound(arr)
            IstDimensioniert = (Err.Number = 0)
        End If
    End Function


    Public Sub CheckIfApplicationIsOpen()
        'Prüfen ob die gleiche Anwendung schon geöffnet ist. Wenn ja fragen ob Prozess beendet werden soll oder neue Instanz gestartet werden soll
        For Each clsProcess As System.Diagnostics.Process In System.Diagnostics.Process.GetProcesses
            If clsProcess.ProcessName = System.Diagnostics.Process.GetCurrentProcess.ProcessName Then
                If clsProcess.Id <> Process.GetCurrentProcess.Id Then
                    System.Threading.Thread.Sleep(500)
                    Select Case System.Windows.Forms.MessageBox.Show(System.Diagnostics.Process.GetCurrentProcess.ProcessName _
                                                                         & " is running!" & vbNewLine & "Do you want to close the running process?",
                                                                         Application.ProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation)
                        ' No ends this process. Yes kills the other instance and keeps this one running.
                        ' The name comparison is case-insensitive because of Option Compare Text.
                        Case DialogResult.Yes
                            clsProcess.Kill()
                            Exit Sub
                        Case DialogResult.No
                            End
                    End Select
                    End
                End If
            End If
        Next
    End Sub

    Function GetUsersettingPath() As String
        'returns the path to the user differnt settings
        Dim strTemp = My.Application.Info.DirectoryPath
        If Right(strTemp, 1) <> "\" Then strTemp = strTemp & "\"
        'Check if Setting directory exists
        If Dir(strTemp & "UserSettings\", vbDirectory) = "" Then
            MkDir(strTemp & "UserSettings\")
        End If

        ' Only the folder is created here, not the file. The ini name comes from the Windows user
        ' name, so each user gets their own file.
        GetUsersettingPath = strTemp & "UserSettings\" & Environ("Username") & ".ini"
    End Function

    Public Function CreateFont(fontName As String, fontSize As Integer, isBold As Boolean, isItalic As Boolean, isStrikeout As Boolean) As Font
        ' Erstelle ein Font-Objekt mit den angegebenen Stylen
        Dim style As FontStyle = FontStyle.Regular

        If isBold Then style = style Or FontStyle.Bold
        If isItalic Then style = style Or FontStyle.Italic
        If isStrikeout Then style = style Or FontStyle.Strikeout

        ' Rückgabe des Font-Objekts
        Return New Font(fontName, fontSize, style)
    End Function

    Public Function PfadKurz(sPath As String, Max_Len As Integer, Optional Is_File As Boolean = False, Optional ANZ_VR As Integer = 2) As String
        '************************************************************************
        '                     Sub/Function Documentation

        ' Function name:       PfadKurz
        ' Purpose:             Returns a shortened path (path with ellipsis "...")
        '
        ' Returns:             Shortened path if the path length > Max_Len and
        '                      the shortening procedure succeded; original path
        '                      if it was shorter than Max_Len.
        '
        ' Function parameters:
        ' Name                 Type         I/O       Description
        ' sPath                String       In        Original path to shortened
        ' Max_Len              Integer      In        Desired length of the path
        ' Is_File              Boolean      In        Flag True - the path is a
        '                                             file name with full path;
        '                                             False - it's a path
        ' ANZ_VR               Integer      In        Number of folders in the
        '                                             left part of the path
        ' Note: ANZ_VR + 1 is the minimal number of folders in the shortened path

        '************************************************************************

        Dim x As Integer
        Dim PXL As Integer
        Dim PXR As Integer
        Dim j As Integer
        Dim Path_Short As String = Nothing
        Dim myArray2(,) As Object

        ' set return value to sPath
        PfadKurz = sPath
        ' Do nothing if the path is already short enough
        If Len(sPath) = 0 Or Len(sPath) <= Max_Len Then Exit Function
        ' Do not auto-shorten a short path (or perform at least minimal truncation)
        If Max_Len < 10 Then
            ' Take the last characters from the right end
            If Max_Len < 3 Then Max_Len = 3
            ' Short limits skip the algorithm and keep only the tail. For example,
            ' "C:\abc\def\file.txt" with Max_Len 8 gives "...e.txt".
            PfadKurz = "..." & Right(sPath, Max_Len - 3)
        Else
            ' The richer (longer) path name - perform algorithmic shortenning
            Dim space As Integer = Max_Len
            Dim space_after_vr As Integer = ANZ_VR + 1
            ' A path that is not a file name gets a closing backslash
            If Not Is_File And Right(sPath, 1) <> "\" Then sPath = sPath & "\" : space = space + 1
            ' Row 1 holds the path from the left, row 2 holds its last "space" characters aligned
            ' to the right, and row 0 collects the result. Index 0 of each row is never used.
            ReDim myArray2(2, space)
            For j = 1 To UBound(myArray2, 2)
                myArray2(1, j) = Mid(sPath, j, 1)
                ' Row 2 at position j takes character Len - space + j. That makes position "space"
                ' the last character of the path.
                myArray2(2, j) = Mid(sPath, Len(sPath) + j - space, 1)
            Next j

            ' Keep the drive part of the path
            If Mid(sPath, 2, 1) = ":" Then
                For x = 1 To 3
                    myArray2(0, x) = myArray2(1, x)
                Next x
                ' PXL = 3 keeps "C:\" at the front. Without a drive letter PXL stays 0 and the
                ' dots may start at position 1.
                PXL = 3
            End If


            Dim h As Integer = 0
            ' Walk the right-aligned tail from the right, copying it into the result until ANZ_VR
            ' + 1 backslashes have been copied or position 6 is reached. Positions 1 to 5 always
            ' stay free for the head and the dots. PXR ends as the leftmost copied position.
            For x = space To PXL + 1 Step -1
                ' we shorten the path from the left edge up to
                ' space_after_vr occurrences of the backslash ('\')
                ' or we've come down to the space of 5 characters
                If h = space_after_vr Or x = 6 Then
                    Exit For
                End If
                myArray2(0, x) = myArray2(2, x)
                PXR = x
                If myArray2(0, x) = "\" Then
                    h = h + 1
                End If
            Next x

            ' Fill the gap between the left and the right part:

            For x = PXL + 1 To PXR - 1
                ' PXL moves up each pass, so only the last three slots before PXR become dots.
                ' Every slot left of them is taken from the start of the path.
                If PXR - PXL <= 4 Then
                    myArray2(0, x) = "."
                Else
                    myArray2(0, x) = myArray2(1, x)
                End If
                PXL = x
            Next x


            ' path shortened

            For x = 1 To Max_Len
                Path_Short = Path_Short & (myArray2(0, x))
            Next x
            ' assign the result of function
            PfadKurz = Path_Short
        End If
    End Function
    Public Function GetStringBetween2Words(ByVal Fullstring As String, FirstWord As String, SecondWord As String)
        'returns the text between to words in a string
        Dim FirstPosition As Integer
        Dim SecondPosition As Integer
        FirstPosition = Fullstring.IndexOf(FirstWord)
        SecondPosition = Fullstring.IndexOf(SecondWord)
        If FirstPosition > -1 AndAlso SecondPosition > -1 Then
            ' Mid is 1-based and IndexOf is 0-based, hence the +1. In "a [x] b" with "[" and "]",
            ' First = 2 and Second = 4, so Mid(s, 4, 1) gives "x". Both words are searched from
            ' the start. If SecondWord comes before FirstWord, the length is negative and Mid
            ' throws.
            Return Trim(Mid(Fullstring, FirstPosition + FirstWord.Length + 1, SecondPosition - FirstPosition - FirstWord.Length))
        Else
            Return ""
        End If
    End Function


    Public Sub CheckConnectionToServer()
        URLExist("https://server.example/PHP/GetIp.php")
    End Sub

    Public Function URLExist(url As String) As Boolean
        'verify if an url is available
        Try
            Using client As New HttpClient()
                ' The call blocks the caller for up to 5 seconds. A timeout, a DNS failure and a
                ' non-success status all give False.
                client.Timeout = TimeSpan.FromSeconds(5)
                Dim response As HttpResponseMessage = client.GetAsync(url).GetAwaiter().GetResult()
                Return response.IsSuccessStatusCode
            End Using
        Catch
            Return False
        End Try
    End Function

    Public Function GetCurrFileName()
        'returns the name of the current open file
        Dim swModel As SolidWorks.Interop.sldworks.ModelDoc2
        swModel = swApp.ActiveDoc
        ' Namen ohne Punkt und SLDPRT/SLDASM zurückgeben
        GetCurrFileName = Left(Mid(swModel.GetPathName, InStrRev(swModel.GetPathName, "\") + 1, Len(swModel.GetPathName)), Len(Mid(swModel.GetPathName, InStrRev(swModel.GetPathName, "\") + 1, Len(swModel.GetPathName))) - 7)
    End Function

    Public Sub SuppressUpdates(model As ModelDoc2, suppress As Boolean)
        'suppress screen updates
        Dim enabled As Boolean = Not suppress
        ' Call this with True before a batch of changes and with False afterwards. Documents of
        ' all three types are hidden at application level, not just this model.
        CType(model.ActiveView, ModelView).EnableGraphicsUpdate = enabled
        model.FeatureManager.EnableFeatureTree = enabled
        model.FeatureManager.EnableFeatureTreeWindow = enabled
        swApp.DocumentVisible(enabled, CInt(swDocumentTypes_e.swDocPART))
        swApp.DocumentVisible(enabled, CInt(swDocumentTypes_e.swDocASSEMBLY))
        swApp.DocumentVisible(enabled, CInt(swDocumentTypes_e.swDocDRAWING))
    End Sub

    Public Function GetListOfBOMTables() As String()
        'returns a list with the names of all bom features in a model
        Dim MsgText As String = ReadFromLanguageFile("General", "*1005")
        Dim ListofBOMFeatures() As String
        Dim swFeat As SolidWorks.Interop.sldworks.Feature
        Dim BOMFeat As BomFeature

        Dim IntBomNumber As Long ' Nummer der Stückliste

        ' Only the top-level feature list of the active document is walked.
        swFeat = DirectCast(swApp.ActiveDoc, ModelDoc2).FirstFeature()
        Do While swFeat IsNot Nothing
            If swFeat.GetTypeName = "BomFeat" Then
                IntBomNumber += 1
                ReDim Preserve ListofBOMFeatures(IntBomNumber - 1)
                BOMFeat = swFeat.GetSpecificFeature2
                ListofBOMFeatures(IntBomNumber - 1) = BOMFeat.Name
            End If
            swFeat = swFeat.GetNextFeature()
        Loop

        'if no bom table feature exist
        If IntBomNumber = 0 Then
            MsgBox(MsgText, MsgBoxStyle.SystemModal + MsgBoxStyle.Critical, "SWXHelper")
            Return {}
        End If

        Return ListofBOMFeatures
    End Function

    Public Function BOMTablesExist() As Boolean
        'returns true if at least one bom feature exist
        Dim swFeat As SolidWorks.Interop.sldworks.Feature
        swFeat = DirectCast(swApp.ActiveDoc, ModelDoc2).FirstFeature()
        Do While swFeat IsNot Nothing
            If swFeat.GetTypeName = "BomFeat" Then
                Return True
            End If
            swFeat = swFeat.GetNextFeature()
        Loop
        Return False
    End Function

    Public Function AusDateiLesen(strPathAndFileName As String, Optional pStart As String = "", Optional pStop As String = "") As String()

        ' Einlesen der gesamten Datei in ein Array.
        Dim alltheLines() As String = File.ReadAllLines(strPathAndFileName)

        ' Durchlaufen des Arrays, um auf jede Zeile zuzugreifen.
        Dim s As Integer
        For s = 0 To alltheLines.Length - 1
            Dim thisLine As String = alltheLines(s)
        Next

        Dim Anzahl As Long
        Dim strText As String
        Dim F As Integer
        Dim i As Long
        F = FreeFile
        FileOpen(F, strPathAndFileName, OpenMode.Binary)
        strText = Space(LOF(F))
        FileGet(F, strText, 1)
        FileClose(F)
        Dim myArr
        Anzahl = CountChar(strText, vbLf)
        myArr = Split(strText, vbLf)
        If pStart = "" And pStop = "" Then
            AusDateiLesen = myArr
            myArr = Nothing
            Exit Function
        End If
        Dim lst As Integer
        Dim lend As Integer
        Dim strArr() As String
        ' Markers match case-insensitively and the first matching line wins. The returned range
        ' includes both marker lines. If a marker is not found, its index stays 0.
        If pStart <> "" Then
            ' CountChar counts line feeds, so Split returns Anzahl + 1 lines and indexes 0 to
            ' Anzahl are valid. Lines keep a trailing carriage return when the file uses CRLF.
            For i = 0 To Anzahl
                If InStr(1, myArr(i), pStart, vbTextCompare) <> 0 Then
                    lst = i
                    Exit For
                End If
            Next
        End If
        If pStop <> "" Then
            For i = 0 To Anzahl
                If InStr(1, myArr(i), pStop, vbTextCompare) <> 0 Then
                    lend = i
                    Exit For
                End If
            Next
        Else
            lend = Anzahl
        End If
        ReDim strArr(lend - lst)
        F = 0
        For i = lst To lend
            strArr(F) = myArr(i)
            F = F + 1 'MUSS GANZ LETZTE BEFEHLS-ZEILE VOR NEXT STATEMENT SEIN
        Next i
        AusDateiLesen = strArr

    End Function


    Public Function CountChar(ByVal SourceString As String, ByVal strChar As String) As Long
        CountChar = Len(SourceString) - Len(Replace$(SourceString, strChar, "", 1, -1, vbTextCompare))
    End Function

    Public Sub FlushMemory()
        ' Clear all memory
        Try
            GC.Collect()
            ' The second Collect reclaims objects whose finalizers ran during the wait, which
            ' includes released COM wrappers.
            GC.WaitForPendingFinalizers()
            GC.Collect()
        Catch ex As Exception
            'nothing to do if it fails
        End Try
    End Sub
    Public Sub MyApplicationToFront()
        Dim Winhandle As Long
        ' FindWindow matches the exact window title, so a form with another caption is not found.
        Winhandle = FindWindow(Nothing, "SWXHelper")
        If Winhandle Then
            ShowWindow(Winhandle, SW_NORMAL)
            SetForegroundWindow(Winhandle)
        End If
    End Sub

    Public Function ParseDoubleMitKomma(input As String) As Double
        input = input.Trim()

        If input = "" Then Return 0

        ' Komma zulassen, Punkt in Komma umwandeln
        input = input.Replace(".", ",")

        ' Kultur deutsch (Dezimalzeichen = ,)
        Dim culture As New Globalization.CultureInfo("de-DE")

        Dim result As Double
        If Double.TryParse(input, Globalization.NumberStyles.Float, culture, result) Then
            Return result
        Else
            Return 0
        End If
    End Function


    Public Function ScaleImage(source As Image, scaleFactor As Single) As Image
        ' Neue Größe berechnen
        Dim newSize As New Size(CInt(source.Width * scaleFactor), CInt(source.Height * scaleFactor))

        ' Bitmap in neuer Größe erzeugen
        Dim bmp As New Bitmap(newSize.Width, newSize.Height)

        ' Originalbild verkleinert zeichnen
        Using g As Graphics = Graphics.FromImage(bmp)
            g.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
            g.DrawImage(source, New Rectangle(Point.Empty, newSize))
        End Using

        Return bmp
    End Function

    'Funktion für das skalieren von Bildern auf Grund von DPI Einstellungen von 100%
    Public Function GetSystemDpi() As Single
        ' 96 DPI is 100 % scaling, so DpiX / 96 is the scale factor. For example, 144 gives 1.5.
        Using g As Graphics = Graphics.FromHwnd(IntPtr.Zero)
            Return g.DpiX
        End Using
    End Function


    Public Function IsModelOpenAsWindow(swApp As SldWorks, filePath As String) As Boolean
        ' Paths are compared as full lower-case paths, so case and relative forms do not matter.
        ' Documents loaded only as references also match here, while the Own-Window functions
        ' below require Visible.
        filePath = System.IO.Path.GetFullPath(filePath).ToLowerInvariant()

        Dim docs = swApp.GetDocuments() ' Liste aller offenen Dokumente
        If docs Is Nothing Then Return False

        For Each doc As ModelDoc2 In docs
            If doc IsNot Nothing AndAlso doc.GetPathName() <> "" AndAlso
           System.IO.Path.GetFullPath(doc.GetPathName()).ToLowerInvariant() = filePath Then
                Return True ' Datei ist in einem eigenen Fenster geöffnet
            End If
        Next

        Return False ' Datei entweder nicht geöffnet oder als Referenz im Assembly
    End Function

    Public Function GetModelIfOpenInOwnWindow(swApp As SldWorks, filePath As String) As ModelDoc2
        Dim docs = swApp.GetDocuments()
        If docs Is Nothing Then Return Nothing

        filePath = IO.Path.GetFullPath(filePath).ToLowerInvariant()

        For Each doc As ModelDoc2 In docs
            If doc IsNot Nothing AndAlso doc.GetPathName() <> "" AndAlso IO.Path.GetFullPath(doc.GetPathName()).ToLowerInvariant() = filePath Then
                If doc.Visible Then
                    Return doc
                End If
            End If
        Next

        Return Nothing
    End Function


    Public Function IsModelOpenInOwnWindow(swApp As SldWorks, filePath As String) As Boolean
        Dim docs = swApp.GetDocuments()
        If docs Is Nothing Then Return False

        filePath = IO.Path.GetFullPath(filePath).ToLowerInvariant()

        For Each doc As ModelDoc2 In docs
            If doc IsNot Nothing AndAlso doc.GetPathName() <> "" AndAlso IO.Path.GetFullPath(doc.GetPathName()).ToLowerInvariant() = filePath Then
                If doc.Visible Then
                    Return True
                End If
            End If
        Next

        Return False
    End Function
    Sub InspectObject(obj As Object, Optional name As String = "", Optional depth As Integer = 0, Optional maxDepth As Integer = 5)
        Dim indent As String = New String(" "c, depth * 2)

        ' maxDepth also bounds reference cycles, because every recursion raises depth.
        If depth > maxDepth OrElse obj Is Nothing Then Exit Sub

        Dim objType As Type = obj.GetType()

        ' Fall 1: COM-Objekte → explizit alle Interfaces prüfen (z.B. permanente Features)
        If objType.FullName = "System.__ComObject" Then
            ' COM-Objekt – hole alle Interfaces
            Dim interfaces As Type() = objType.GetInterfaces()
            For Each iface As Type In interfaces
                ' Nur relevante prüfen (SolidWorks)
                If iface.FullName IsNot Nothing AndAlso iface.FullName.Contains("SolidWorks.Interop") Then
                    Dim ifProps As PropertyInfo() = iface.GetProperties()
                    For Each prop As PropertyInfo In ifProps
                        Try
                            Dim val As Object = prop.GetValue(obj)
                            If val IsNot Nothing AndAlso Not prop.PropertyType.IsPrimitive AndAlso prop.PropertyType IsNot GetType(String) Then
                                If depth + 1 <= maxDepth Then InspectObject(val, prop.Name, depth + 1, maxDepth)
                            End If
                        Catch ex As Exception
                        End Try
                    Next
                End If
            Next
            Exit Sub
        End If

        ' Fall 2: Primitive/String → nicht vertiefen
        If objType.IsPrimitive OrElse objType Is GetType(String) OrElse objType.IsEnum Then Exit Sub

        ' Fall 3: Arrays
        If objType.IsArray Then
            Dim arr As Array = obj
            For i As Integer = 0 To arr.Length - 1
                InspectObject(arr.GetValue(i), $"[{i}]", depth + 1, maxDepth)
            Next
            Exit Sub
        End If

        ' Fall 4: Enumerables
        If GetType(IEnumerable).IsAssignableFrom(objType) AndAlso Not TypeOf obj Is String Then
            Dim i As Integer = 0
            For Each item In DirectCast(obj, IEnumerable)
                InspectObject(item, $"Item {i}", depth + 1, maxDepth)
                i += 1
            Next
            Exit Sub
        End If

        ' Fall 5: Sonstige Objekte – iteriere über alle öffentlichen nicht-statischen Properties
        For Each prop As PropertyInfo In objType.GetProperties()
            Try
                Dim val As Object = prop.GetValue(obj)
                If val IsNot Nothing AndAlso Not prop.PropertyType.IsPrimitive AndAlso prop.PropertyType IsNot GetType(String) Then
                    If depth + 1 <= maxDepth Then
                        InspectObject(val, prop.Name, depth + 1, maxDepth)
                    End If
                End If
            Catch ex As Exception
            End Try
        Next
    End Sub

    Sub DumpFeatureData(swFeatData As Object)
        If swFeatData Is Nothing Then Exit Sub

        If TypeOf swFeatData Is IBoundingBoxFeatureData Then
            Dim bb = CType(swFeatData, IBoundingBoxFeatureData)
            ' Every AccessSelections must be paired with ReleaseSelectionAccess. The property
            ' reads stay between the two calls.
            bb.AccessSelections(Nothing, Nothing)
            Dim bbProps As PropertyInfo() = GetType(IBoundingBoxFeatureData).GetProperties()
            For Each prop As PropertyInfo In bbProps
                Try
                    Dim val As Object = prop.GetValue(bb)
                Catch ex As Exception
                End Try
            Next
            bb.ReleaseSelectionAccess()

        ElseIf TypeOf swFeatData Is IExtrudeFeatureData Then
            Dim feature As IExtrudeFeatureData = CType(swFeatData, IExtrudeFeatureData)
            Dim ifProps As PropertyInfo() = GetType(IExtrudeFeatureData).GetProperties()
            For Each prop As PropertyInfo In ifProps
                Try
                    Dim val As Object = prop.GetValue(feature)
                Catch ex As Exception
                End Try
            Next

        ElseIf TypeOf swFeatData Is IRevolveFeatureData Then
            Dim feature As IRevolveFeatureData = CType(swFeatData, IRevolveFeatureData)
            Dim ifProps As PropertyInfo() = GetType(IRevolveFeatureData).GetProperties()
            For Each prop As PropertyInfo In ifProps
                Try
                    Dim val As Object = prop.GetValue(feature)
                Catch ex As Exception
                End Try
            Next
        End If
    End Sub
End Module
