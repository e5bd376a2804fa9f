' Lets the user pick the interface language and choose which menu buttons of the part, assembly
' and drawing forms are offered. On load it lists the language files, mirrors each Button in those
' forms' pnlMenu as a checkbox on the matching tab, then sets every checkbox from the stored user
' settings. That order matters, because settings can only be applied to checkboxes that already
' exist. Apply writes each checkbox back as "1" or "0" under its chk name; both Apply and End hide
' this form and reopen the form chosen by LastUsedForm. Localised texts, including msgtext, are
' filled whenever the language selection changes.
Option Compare Text

Imports Microsoft.Win32
Imports System.IO

Public Class frmSettings
    ''' <summary>
    ''' Only slots 0 and 1 are filled, by SetFormLanguage, with the success and failure text for
    ''' btnRemoveReg; both stay Nothing until a language has been selected.
    ''' </summary>
    Dim msgtext(99) As String
    '****************
    '*Event Handlers*
    '****************
    Private Sub btnEnd_Click(sender As Object, e As EventArgs) Handles btnEnd.Click
        ' Closes without writing any checkbox changes, and reopens a new instance of the last form
        ' modally, so this handler stays blocked until that form is closed; a LastUsedForm other
        ' than 1, 2 or 3 opens nothing.
        Me.Hide()
        Select Case LastUsedForm
            Case 1
                Dim frmpart = New frmPart
                frmpart.ShowDialog()
            Case 2
                Dim frmassembly = New frmAssembly
                frmassembly.ShowDialog()
            Case 3
                Dim frmdrawing = New frmDrawing
                frmdrawing.ShowDialog()
        End Select
        Exit Sub
    End Sub

    Private Sub cmbLanguage_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbLanguage.SelectedIndexChanged
        UserLanguage = Me.cmbLanguage.Text
        ' The language code is stored under HKCU as REG_SZ before the texts are refreshed, so the
        ' choice persists even if reading the language file fails.
        bRet = mOpenSubsAndFunctions.RegistrySchreiben("HKCU\Software\SWXHelper\General\strLanguage", UserLanguage, "REG_SZ")
        'UpdateLanguage Routine
        Call SetFormLanguage()
    End Sub

    ''' <summary>
    ''' Each caption is looked up by this form's name plus a key; the three show-all, hide-all and
    ''' note controls share keys *4412 to *4414, so one translation serves all three tabs.
    ''' </summary>
    Private Sub SetFormLanguage()
        'Langugefile read: Forms/Tabs
        lblHeadline.Text = mSpecificSubsAndFunctions.ReadFromLanguageFile(Me.Name, "*4400")
        TabCategorie.TabPages.Item(0).Text = mSpecificSubsAndFunctions.ReadFromLanguageFile(Me.Name, "*4401")
        TabCategorie.TabPages.Item(1).Text = mSpecificSubsAndFunctions.ReadFromLanguageFile(Me.Name, "*4402")
        TabCategorie.TabPages.Item(2).Text = mSpecificSubsAndFunctions.ReadFromLanguageFile(Me.Name, "*4403")
        TabCategorie.TabPages.Item(3).Text = mSpecificSubsAndFunctions.ReadFromLanguageFile(Me.Name, "*4404")

        'Languagefile read: General Settings
        gbLanguage.Text = mSpecificSubsAndFunctions.ReadFromLanguageFile(Me.Name, "*4405")
        lblSelectLanguage.Text = mSpecificSubsAndFunctions.ReadFromLanguageFile(Me.Name, "*4406")

        'Languagefile read: Delete Register
        gbRemoveFromRegistry.Text = mSpecificSubsAndFunctions.ReadFromLanguageFile(Me.Name, "*4407")
        lblDeleteInstruction.Text = mSpecificSubsAndFunctions.ReadFromLanguageFile(Me.Name, "*4408")
        btnRemoveReg.Text = mSpecificSubsAndFunctions.ReadFromLanguageFile(Me.Name, "*4409")

        'Languagefile read: Buttons
        btnApply.Text = mSpecificSubsAndFunctions.ReadFromLanguageFile(Me.Name, "*4410")
        btnEnd.Text = mSpecificSubsAndFunctions.ReadFromLanguageFile(Me.Name, "*4411")

        'Languagefile read: Visibility
        lblVisibilityNote1.Text = mSpecificSubsAndFunctions.ReadFromLanguageFile(Me.Name, "*4412")
        lblVisibilityNote2.Text = mSpecificSubsAndFunctions.ReadFromLanguageFile(Me.Name, "*4412")
        lblVisibilityNote3.Text = mSpecificSubsAndFunctions.ReadFromLanguageFile(Me.Name, "*4412")
        btnShowAllFeatures1.Text = mSpecificSubsAndFunctions.ReadFromLanguageFile(Me.Name, "*4413")
        btnShowAllFeatures2.Text = mSpecificSubsAndFunctions.ReadFromLanguageFile(Me.Name, "*4413")
        btnShowAllFeatures3.Text = mSpecificSubsAndFunctions.ReadFromLanguageFile(Me.Name, "*4413")
        btnHideAllFeatures1.Text = mSpecificSubsAndFunctions.ReadFromLanguageFile(Me.Name, "*4414")
        btnHideAllFeatures2.Text = mSpecificSubsAndFunctions.ReadFromLanguageFile(Me.Name, "*4414")
        btnHideAllFeatures3.Text = mSpecificSubsAndFunctions.ReadFromLanguageFile(Me.Name, "*4414")

        'Languagefile read: Error messages
        msgtext(0) = mSpecificSubsAndFunctions.ReadFromLanguageFile(Me.Name, "*4415")
        msgtext(1) = mSpecificSubsAndFunctions.ReadFromLanguageFile(Me.Name, "*4416")
    End Sub

    Private Sub frmSettings_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Filling the combobox sets SelectedIndex, which raises SelectedIndexChanged and so runs
        ' SetFormLanguage and writes the language; the checkboxes must be created before
        ' LoadCheckboxSettings, which only touches checkboxes that already exist.
        Call InitializeLanguageCombobox()
        Call CreatePartFormCheckboxes()
        Call CreateAssemblyFormCheckboxes()
        Call CreateDrawingFormCheckboxes()
        Call LoadCheckboxSettings()
    End Sub

    Private Sub LoadCheckboxSettings()
        ' GetType Is GetType(CheckBox) matches the exact type only, so a control derived from
        ' CheckBox would be skipped, unlike a TypeOf test.
        For Each myControl In TabPagePart.Controls
            If myControl.GetType Is GetType(CheckBox) Then
                ' Settings are read under the literal section "frmSettings" but written in
                ' btnApply under Me.Name; any value other than "0" leaves the box checked, so only
                ' an explicit "0" hides a feature.
                If mSpecificSubsAndFunctions.ReadSingleUserSettings("frmSettings", CType(myControl, CheckBox).Name) = "0" Then
                    CType(myControl, CheckBox).Checked = False
                Else
                    CType(myControl, CheckBox).Checked = True
                End If
            End If
        Next
        For Each myControl In TabPageAssembly.Controls
            If myControl.GetType Is GetType(CheckBox) Then
                If mSpecificSubsAndFunctions.ReadSingleUserSettings("frmSettings", CType(myControl, CheckBox).Name) = "0" Then
                    CType(myControl, CheckBox).Checked = False
                Else
                    CType(myControl, CheckBox).Checked = True
                End If
            End If
        Next
        For Each myControl In TabPageDrawing.Controls
            If myControl.GetType Is GetType(CheckBox) Then
                If mSpecificSubsAndFunctions.ReadSingleUserSettings("frmSettings", CType(myControl, CheckBox).Name) = "0" Then
                    CType(myControl, CheckBox).Checked = False
                Else
                    CType(myControl, CheckBox).Checked = True
                End If
            End If
        Next
    End Sub

    '**********************************************
    ' Erstellt die Checkboxen für die "frmPart" Form
    '**********************************************
    Private Sub CreatePartFormCheckboxes()
        ' Y positions count down from the top: with 4 buttons PositionY starts at 4*25+20 = 120,
        ' then 95, 70, 45. The first button in Controls order lands lowest on the tab, and each Y
        ' is multiplied by scaleFactor while the 300x20 size is not.
        Dim NumControls As Integer = GetSpecControlCount(Of Button)(My.Forms.frmPart.pnlMenu)
        Dim PositionY As Integer = NumControls * 25 + 20    'First Y-Coordinate Position
        ' Reads the default My.Forms instance of frmPart, so that form is created if it does not
        ' exist yet, but it is not shown here.
        For Each myControl In My.Forms.frmPart.pnlMenu.Controls
            Select Case TypeOf myControl Is Windows.Forms.Button
                Case True
                    Dim myButton As Button = myControl
                    Dim newCheckBox As New CheckBox
                    Me.TabPagePart.Controls.Add(newCheckBox)
                    With newCheckBox
                        .Checked = True
                        .Location = New Point(25 * scaleFactor, PositionY * scaleFactor)
                        .Text = myButton.Text
                        ' The checkbox name is the button name with every "btn" turned into "chk",
                        ' ignoring case (for example "BtnExport" becomes "chkExport"); this name
                        ' is the settings key that load and apply share.
                        .Name = Replace(myButton.Name, "btn", "chk", Compare:=vbTextCompare)
                        .Size = New Size(300, 20)
                    End With
                    PositionY = PositionY - 25
            End Select
        Next
    End Sub
    '************************************************
    ' Erstellt die Checkboxen für die "frmAssembly" Form
    '************************************************
    Private Sub CreateAssemblyFormCheckboxes()
        ' Same layout and naming as CreatePartFormCheckboxes, reading frmAssembly's menu panel and
        ' filling TabPageAssembly.
        Dim NumControls As Integer = GetSpecControlCount(Of Button)(My.Forms.frmAssembly.pnlMenu)
        Dim PositionY As Integer = NumControls * 25 + 20    'First Y-Coordinate Position
        For Each myControl In My.Forms.frmAssembly.pnlMenu.Controls
            Select Case TypeOf myControl Is Windows.Forms.Button
                Case True
                    Dim myButton As Button = myControl
                    Dim newCheckBox As New CheckBox
                    Me.TabPageAssembly.Controls.Add(newCheckBox)
                    With newCheckBox
                        .Checked = True
                        .Location = New Point(25 * scaleFactor, PositionY * scaleFactor)
                        .Text = myButton.Text
                        .Name = Replace(myButton.Name, "btn", "chk", Compare:=vbTextCompare)
                        .Size = New Size(300, 20)
                    End With
                    PositionY = PositionY - 25
            End Select
        Next
    End Sub
    '************************************************
    ' Erstellt die Checkboxen für die "frmDrawing" Form
    '************************************************
    Private Sub CreateDrawingFormCheckboxes()
        ' Same layout and naming as CreatePartFormCheckboxes, reading frmDrawing's menu panel and
        ' filling TabPageDrawing.
        Dim NumControls As Integer = GetSpecControlCount(Of Button)(My.Forms.frmDrawing.pnlMenu)
        Dim PositionY As Integer = NumControls * 25 + 20    'First Y-Coordinate Position
        For Each myControl In My.Forms.frmDrawing.pnlMenu.Controls
            Select Case TypeOf myControl Is Windows.Forms.Button
                Case True
                    Dim myButton As Button = myControl
                    Dim newCheckBox As New CheckBox
                    Me.TabPageDrawing.Controls.Add(newCheckBox)
                    With newCheckBox
                        .Checked = True
                        .Location = New Point(25 * scaleFactor, PositionY * scaleFactor)
                        .Text = myButton.Text
                        .Name = Replace(myButton.Name, "btn", "chk", Compare:=vbTextCompare)
                        .Size = New Size(300, 20)
                    End With
                    PositionY = PositionY - 25
            End Select
        Next
    End Sub

    ''' <summary>
    ''' Counts only the immediate children of ControlPath that are Buttons; nested controls are not
    ''' searched, which matches the single-level loops that create the checkboxes.
    ''' </summary>
    Private Function GetSpecControlCount(Of MyType)(ControlPath As Control) As Integer
        Dim counter As Integer = 0

        For Each myControl In ControlPath.Controls
            If TypeOf myControl Is Button Then
                counter += 1
            End If
        Next
        Return counter
    End Function

    Private Sub btnApply_Click(sender As Object, e As EventArgs) Handles btnApply.Click
        ' The form is hidden before writing and before opening the next form, because ShowDialog
        ' below keeps this handler blocked until that form is closed.
        Me.Hide()
        'Write to tsSettings
        For Each myControl In TabPagePart.Controls
            If myControl.GetType Is GetType(CheckBox) Then
                Dim strCheckBox As String
                If CType(myControl, CheckBox).Checked = True Then
                    ' The integer 1 or 0 is converted to the string "1" or "0", which is the form
                    ' LoadCheckboxSettings compares against.
                    strCheckBox = 1
                Else
                    strCheckBox = 0
                End If
                mSpecificSubsAndFunctions.WriteSingleUserSettings(Me.Name, CType(myControl, CheckBox).Name, strCheckBox)
            End If
        Next
        For Each myControl In TabPageAssembly.Controls
            If myControl.GetType Is GetType(CheckBox) Then
                Dim strCheckBox As String
                If CType(myControl, CheckBox).Checked = True Then
                    strCheckBox = 1
                Else
                    strCheckBox = 0
                End If
                mSpecificSubsAndFunctions.WriteSingleUserSettings(Me.Name, CType(myControl, CheckBox).Name, strCheckBox)
            End If
        Next
        For Each myControl In TabPageDrawing.Controls
            If myControl.GetType Is GetType(CheckBox) Then
                Dim strCheckBox As String
                If CType(myControl, CheckBox).Checked = True Then
                    strCheckBox = 1
                Else
                    strCheckBox = 0
                End If
                mSpecificSubsAndFunctions.WriteSingleUserSettings(Me.Name, CType(myControl, CheckBox).Name, strCheckBox)
            End If
        Next

        ' Opens a new instance, not the My.Forms default instance used to build the checkboxes; a
        ' LastUsedForm other than 1, 2 or 3 opens nothing.
        Select Case LastUsedForm
            Case 1
                Dim frmpart = New frmPart
                frmpart.ShowDialog()
            Case 2
                Dim frmassembly = New frmAssembly
                frmassembly.ShowDialog()
            Case 3
                Dim frmdrawing = New frmDrawing
                frmdrawing.ShowDialog()
        End Select
        Exit Sub
    End Sub

    Private Sub InitializeLanguageCombobox()
        ' Only the top level of the language folder is searched, and any file ending in .ini
        ' becomes an entry.
        For Each foundLanguageFiles As String In My.Computer.FileSystem.GetFiles(
                mSpecificSubsAndFunctions.GetLanguageFolderPath(), FileIO.SearchOption.SearchTopLevelOnly, "*.ini")
            foundLanguageFiles = Path.GetFileName(foundLanguageFiles)
            ' Only the first two characters of the file name are kept, so "en_main.ini" gives
            ' "en"; two files with the same prefix give duplicate entries.
            foundLanguageFiles = Strings.Left(foundLanguageFiles, 2)
            Me.cmbLanguage.Items.Add(foundLanguageFiles)
        Next

        'Enable the actual Language
        Dim Index As Integer = Me.cmbLanguage.FindString(UserLanguage)
        If Index <> -1 Then
            Me.cmbLanguage.SelectedIndex = Index
        Else
            Me.cmbLanguage.SelectedIndex = 0
        End If
    End Sub

    Private Sub btnShowAllFeatures1_Click(sender As Object, e As EventArgs) Handles btnShowAllFeatures1.Click
        Call CheckUncheckAllFeatures(True)
    End Sub

    Private Sub CheckUncheckAllFeatures(SetStatus As Boolean)
        ' Acts only on the currently selected tab, so each numbered show or hide button affects
        ' whichever tab is showing when it is clicked.
        For Each myControl In Me.TabCategorie.SelectedTab.Controls
            If myControl.GetType Is GetType(CheckBox) Then
                CType(myControl, CheckBox).Checked = SetStatus
            End If
        Next
    End Sub

    Private Sub btnHideAllFeatures1_Click(sender As Object, e As EventArgs) Handles btnHideAllFeatures1.Click
        Call CheckUncheckAllFeatures(False)    'Set all to false
    End Sub

    Private Sub btnShowAllFeatures2_Click(sender As Object, e As EventArgs) Handles btnShowAllFeatures2.Click
        Call CheckUncheckAllFeatures(True)
    End Sub

    Private Sub btnShowAllFeatures3_Click(sender As Object, e As EventArgs) Handles btnShowAllFeatures3.Click
        Call CheckUncheckAllFeatures(True)
    End Sub

    Private Sub btnHideAllFeatures2_Click(sender As Object, e As EventArgs) Handles btnHideAllFeatures2.Click
        Call CheckUncheckAllFeatures(False)    'Set all to false
    End Sub

    Private Sub btnHideAllFeatures3_Click(sender As Object, e As EventArgs) Handles btnHideAllFeatures3.Click
        Call CheckUncheckAllFeatures(False)    'Set all to false
    End Sub

    '******
    ' Clear the Register from all registry entries (delete the register value for the user
    '******
    Private Sub btnRemoveReg_Click(sender As Object, e As EventArgs) Handles btnRemoveReg.Click
        Try
            ' The SOFTWARE key is opened writable so the subkey can be removed; DeleteSubKeyTree
            ' removes SWXHelper with all its subkeys and values, including the stored language.
            Using myKey As RegistryKey = Registry.CurrentUser.OpenSubKey("SOFTWARE", True)
                myKey.DeleteSubKeyTree("SWXHelper")
            End Using
            ' The program closes on success and on failure; a missing SWXHelper key makes
            ' DeleteSubKeyTree throw, which leads to the error message.
            MessageBox.Show(msgtext(0), Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Call GlobalCloseRoutine()
        Catch ex As Exception
            MessageBox.Show(msgtext(1), Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Call GlobalCloseRoutine()
        End Try
    End Sub

    Private Sub TabPagePart_Click(sender As Object, e As EventArgs) Handles TabPagePart.Click
    End Sub

    Private Sub btnError_Click(sender As Object, e As EventArgs) Handles btnError.Click
        'This should throw an exception
        Dim Error1000 As Integer() = {1}
        ' Error1000 has one element, so index 5 raises IndexOutOfRangeException, and nothing here
        ' catches it.
        Dim accessErr = Error1000(5)
    End Sub
End Class
