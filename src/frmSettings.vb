' Lets the user choose the interface language, choose which menu buttons of the part, assembly and
' drawing forms stay visible, delete the application's registry branch, and open a support page.
' On load it builds one checkbox for each Button found in the pnlMenu panel of each of the three
' forms. It then sets each box from the user setting stored under the checkbox's name. Apply
' writes every box back as "1" or "0". Both Apply and End hide this form and reopen the form
' recorded in LastUsedForm as a modal dialog. A language change is stored in the registry and at
' once relabels every control and refills the message texts used when the registry branch is
' deleted.
Option Compare Text
Imports System.IO
Public Class frmSettings

    ''' <summary>
    ''' Leaves without saving any checkbox changes: this form is hidden, not closed, and a new
    ''' instance of the last used form is shown.
    ''' </summary>
    Private Sub btnEnd_Click(sender As Object, e As EventArgs) Handles btnEnd.Click
        Me.Hide()
        Dim ReopenForm As Form
        ' ShowDialog blocks, so this handler returns only once the reopened form is closed; any
        ' other LastUsedForm value just leaves this form hidden.
        Select Case LastUsedForm
            Case eUsedForm.PartForm
                ReopenForm = New frmPart
                ReopenForm.ShowDialog()
            Case eUsedForm.AssemblyForm
                ReopenForm = New frmAssembly
                ReopenForm.ShowDialog()
            Case eUsedForm.DrawingForm
                ReopenForm = New frmDrawing
                ReopenForm.ShowDialog()
            Case Else
                'just close this form
        End Select

    End Sub

    ''' <summary>
    ''' Also fires when InitializeLanguageCombobox sets SelectedIndex during Load, so the language
    ''' is written back to the registry and the form is relabelled each time it opens. UserLanguage
    ''' is updated before SetFormLanguage runs.
    ''' </summary>
    Private Sub cmbLanguage_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbLanguage.SelectedIndexChanged
        UserLanguage = cmbLanguage.Text
        bRet = RegistrySchreiben("HKCU\Software\SWXHelper\General\strLanguage", UserLanguage, "REG_SZ")
        SetFormLanguage()
    End Sub
    ''' <summary>
    ''' Each text is looked up by this form's Name and a key. The three visibility notes share one
    ''' key, as do the three show buttons, the three hide buttons, and the support group box and
    ''' button. It also fills msgtext(0) and msgtext(1), which btnRemoveReg_Click shows, so those
    ''' stay empty until this has run. TabPages(0) to TabPages(3) require at least four tab pages.
    ''' </summary>
    Private Sub SetFormLanguage()
        'Setting the form specific language
        lblHeadline.Text = ReadFromLanguageFile(Me.Name, "*4400")
        TabCategorie.TabPages(0).Text = ReadFromLanguageFile(Me.Name, "*4401")
        TabCategorie.TabPages(1).Text = ReadFromLanguageFile(Me.Name, "*4402")
        TabCategorie.TabPages(2).Text = ReadFromLanguageFile(Me.Name, "*4403")
        TabCategorie.TabPages(3).Text = ReadFromLanguageFile(Me.Name, "*4404")
        gbLanguage.Text = ReadFromLanguageFile(Me.Name, "*4405")
        lblSelectLanguage.Text = ReadFromLanguageFile(Me.Name, "*4406")
        gbRemoveFromRegistry.Text = ReadFromLanguageFile(Me.Name, "*4407")
        lblDeleteInstruction.Text = ReadFromLanguageFile(Me.Name, "*4408")
        btnRemoveReg.Text = ReadFromLanguageFile(Me.Name, "*4409")
        btnApply.Text = ReadFromLanguageFile(Me.Name, "*4410")
        btnEnd.Text = ReadFromLanguageFile(Me.Name, "*4411")
        lblVisibilityNote1.Text = ReadFromLanguageFile(Me.Name, "*4412")
        lblVisibilityNote2.Text = ReadFromLanguageFile(Me.Name, "*4412")
        lblVisibilityNote3.Text = ReadFromLanguageFile(Me.Name, "*4412")
        btnShowAllFeatures1.Text = ReadFromLanguageFile(Me.Name, "*4413")
        btnShowAllFeatures2.Text = ReadFromLanguageFile(Me.Name, "*4413")
        btnShowAllFeatures3.Text = ReadFromLanguageFile(Me.Name, "*4413")
        btnHideAllFeatures1.Text = ReadFromLanguageFile(Me.Name, "*4414")
        btnHideAllFeatures2.Text = ReadFromLanguageFile(Me.Name, "*4414")
        btnHideAllFeatures3.Text = ReadFromLanguageFile(Me.Name, "*4414")
        msgtext(0) = ReadFromLanguageFile(Me.Name, "*4415")
        msgtext(1) = ReadFromLanguageFile(Me.Name, "*4416")
        gbSupportRequest.Text = ReadFromLanguageFile(Me.Name, "*4417")
        btnSupportRequest.Text = ReadFromLanguageFile(Me.Name, "*4417")
        lblSupportRequest.Text = ReadFromLanguageFile(Me.Name, "*4418")

    End Sub
    ''' <summary>
    ''' Holds localized message texts; only indexes 0 and 1 are used in this form, both filled by
    ''' SetFormLanguage.
    ''' </summary>
    Dim msgtext(99) As String
    Private Sub frmSettings_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        btnError.Visible = False

        ' Order matters here. Setting the language combobox triggers the labelling. The checkboxes
        ' must exist on the tab pages before LoadCheckboxSettings walks them. Each box is created
        ' checked, so the stored value then overrides that default.
        InitializeLanguageCombobox()
        CreatePartFormCheckboxes()
        CreateAssemblyFormCheckboxes()
        CreateDrawingFormCheckboxes()
        LoadCheckboxSettings()

    End Sub
    ''' <summary>
    ''' Reads only the direct CheckBox children of each tab page, using an exact type match. Each
    ''' value is looked up under section "frmSettings" and the checkbox's name. Only "0" unchecks a
    ''' box; any other returned value leaves it checked. btnApply_Click writes with Me.Name as the
    ''' section, so the form's Name must stay "frmSettings" for saved values to be found.
    ''' </summary>
    Private Sub LoadCheckboxSettings()
        Dim ctrl As Object
        'Part Features
        For Each ctrl In TabPagePart.Controls
            If ctrl.GetType Is GetType(CheckBox) Then
                Dim ControlName As String = ReadSingleUserSettings("frmSettings", CType(ctrl, CheckBox).Name)
                If ControlName = "0" Then 'feature is hidden
                    CType(ctrl, CheckBox).Checked = False
                Else
                    CType(ctrl, CheckBox).Checked = True
                End If
            End If
        Next
        'Assembly Features
        For Each ctrl In TabPageAssembly.Controls
            If ctrl.GetType Is GetType(CheckBox) Then
                Dim ControlName As String = ReadSingleUserSettings("frmSettings", CType(ctrl, CheckBox).Name)
                If ControlName = "0" Then 'feature is hidden
                    CType(ctrl, CheckBox).Checked = False
                Else
                    CType(ctrl, CheckBox).Checked = True
                End If
            End If
        Next

        'Drawing Features
        For Each ctrl In TabPageDrawing.Controls
            If ctrl.GetType Is GetType(CheckBox) Then
                Dim ControlName As String = ReadSingleUserSettings("frmSettings", CType(ctrl, CheckBox).Name)
                If ControlName = "0" Then 'feature is hidden
                    CType(ctrl, CheckBox).Checked = False
                Else
                    CType(ctrl, CheckBox).Checked = True
                End If
            End If
        Next
    End Sub


    ''' <summary>
    ''' Mirrors frmPart's menu: one checkbox for each direct Button child of pnlMenu, taking that
    ''' button's caption and a name with "btn" replaced by "chk". That name is also the settings
    ''' key. frmPart here is the form's default instance, so its panel is read without showing the
    ''' form.
    ''' </summary>
    Private Sub CreatePartFormCheckboxes()

        Dim amountOfButtons As Integer = GetSpecControlCount(Of Button)(frmPart.pnlMenu)
        Dim spacing As Integer = 25
        Dim rowOffset As Integer = 20

        'the first row is to add at the top
        Dim yPos As Integer = amountOfButtons * spacing + rowOffset

        ' Boxes are placed bottom-up. With 3 buttons yPos starts at 3*25+20 = 95, so the first
        ' button in the collection goes at 95, the next at 70 and the last at 45, at the top. Only
        ' the location is multiplied by scaleFactor; the 300x20 size is not.
        For Each ctrl In frmPart.pnlMenu.Controls

            If (TypeOf ctrl Is Button) = True Then
                Dim btn As Button = CType(ctrl, Button)

                Dim chk As New CheckBox

                TabPagePart.Controls.Add(chk)

                chk.Checked = True
                chk.Location = New System.Drawing.Point(25 * scaleFactor, yPos * scaleFactor) ' (X, Y)
                chk.Text = btn.Text
                ' Replace swaps every "btn" in the name, so btnX gives chkX. Two buttons whose
                ' names map to the same result would share one settings key.
                chk.Name = Replace(btn.Name, "btn", "chk")
                chk.Size = New System.Drawing.Size(300, 20)

                yPos = yPos - spacing 'the next checkbox is to add before the actual one (from top to bottom)
            End If

        Next

    End Sub

    ''' <summary>
    ''' Same layout and naming as CreatePartFormCheckboxes, applied to frmAssembly's pnlMenu and the
    ''' assembly tab page.
    ''' </summary>
    Private Sub CreateAssemblyFormCheckboxes()

        Dim amountOfButtons As Integer = GetSpecControlCount(Of Button)(frmAssembly.pnlMenu)
        Dim spacing As Integer = 25
        Dim rowOffset As Integer = 20

        'the first row is to add at the top
        Dim yPos As Integer = amountOfButtons * spacing + rowOffset

        For Each ctrl In frmAssembly.pnlMenu.Controls

            If (TypeOf ctrl Is Button) = True Then
                Dim btn As Button = CType(ctrl, Button)

                Dim chk As New CheckBox

                TabPageAssembly.Controls.Add(chk)

                chk.Checked = True
                chk.Location = New System.Drawing.Point(25 * scaleFactor, yPos * scaleFactor) ' (X, Y)
                chk.Text = btn.Text
                chk.Name = Replace(btn.Name, "btn", "chk")
                chk.Size = New System.Drawing.Size(300, 20)

                yPos = yPos - spacing 'the next checkbox is to add before the actual one (from top to bottom)
            End If

        Next

    End Sub
    ''' <summary>
    ''' Same layout and naming as CreatePartFormCheckboxes, applied to frmDrawing's pnlMenu and the
    ''' drawing tab page.
    ''' </summary>
    Private Sub CreateDrawingFormCheckboxes()

        Dim amountOfButtons As Integer = GetSpecControlCount(Of Button)(frmDrawing.pnlMenu)
        Dim spacing As Integer = 25
        Dim rowOffset As Integer = 20

        'the first row is to add at the top
        Dim yPos As Integer = amountOfButtons * spacing + rowOffset

        For Each ctrl In frmDrawing.pnlMenu.Controls

            If (TypeOf ctrl Is Button) = True Then
                Dim btn As Button = CType(ctrl, Button)

                Dim chk As New CheckBox

                TabPageDrawing.Controls.Add(chk)

                chk.Checked = True
                chk.Location = New System.Drawing.Point(25 * scaleFactor, yPos * scaleFactor) ' (X, Y)
                chk.Text = btn.Text
                chk.Name = Replace(btn.Name, "btn", "chk")
                chk.Size = New System.Drawing.Size(300, 20)

                yPos = yPos - spacing 'the next checkbox is to add before the actual one (from top to bottom)
            End If

        Next

    End Sub


    ''' <summary>
    ''' Liefert die Anzahl der Buttons in einem Control
    ''' </summary>
    ''' <typeparam name="MyType">Kontroll-Type, z. B. Button</typeparam>
    ''' <param name="ControlPath">Pfad der Form</param>
    ''' <returns>Liefert die Anzahl der Buttons</returns>
    ''' <remarks>
    ''' Er wird benötigt, damit die Anzahl der Menü-Buttons bekannt ist. 
    ''' </remarks>
    Private Function GetSpecControlCount(Of MyType)(ControlPath As Control) As Integer
        ' Counts the direct Button children of the given control; nested controls are not counted.
        ' Because the placing loops test the same children, the last checkbox always lands at 45
        ' before scaling, whatever the count.
        Dim retVal As Integer = 0

        For Each ctrl In ControlPath.Controls
            If TypeOf ctrl Is Button Then
                retVal += 1
            End If
        Next

        Return retVal
    End Function

    ''' <summary>
    ''' Hides the form first, then stores every checkbox on the three tab pages under this form's
    ''' Name and the checkbox's name.
    ''' </summary>
    Private Sub btnApply_Click(sender As Object, e As EventArgs) Handles btnApply.Click
        Me.Hide()

        'Save part features in registry
        Dim ctrl As Object
        For Each ctrl In TabPagePart.Controls
            If ctrl.GetType Is GetType(CheckBox) Then
                Dim setting As String
                If CType(ctrl, CheckBox).Checked Then
                    ' The Integer 1 or 0 is implicitly converted to the string "1" or "0";
                    ' LoadCheckboxSettings treats only "0" as hidden.
                    setting = 1
                Else
                    setting = 0
                End If
                WriteSingleUserSettings(Me.Name, CType(ctrl, CheckBox).Name, setting)
            End If
        Next

        For Each ctrl In TabPageAssembly.Controls
            If ctrl.GetType Is GetType(CheckBox) Then
                Dim setting As String
                If CType(ctrl, CheckBox).Checked Then
                    setting = 1
                Else
                    setting = 0
                End If
                WriteSingleUserSettings(Me.Name, CType(ctrl, CheckBox).Name, setting)
            End If
        Next

        For Each ctrl In TabPageDrawing.Controls
            If ctrl.GetType Is GetType(CheckBox) Then
                Dim setting As String
                If CType(ctrl, CheckBox).Checked Then
                    setting = 1
                Else
                    setting = 0
                End If
                WriteSingleUserSettings(Me.Name, CType(ctrl, CheckBox).Name, setting)
            End If
        Next


        'reopen the last used form

        Dim ReopenForm As Form
        ' Reopens the last used form as btnEnd_Click does, but only after all three tab pages have
        ' been written.
        Select Case LastUsedForm
            Case eUsedForm.PartForm
                ReopenForm = New frmPart
                ReopenForm.ShowDialog()
            Case eUsedForm.AssemblyForm
                ReopenForm = New frmAssembly
                ReopenForm.ShowDialog()
            Case eUsedForm.DrawingForm
                ReopenForm = New frmDrawing
                ReopenForm.ShowDialog()
            Case Else
                'just close this form
        End Select

    End Sub

    ''' <summary>
    ''' Each *.ini file in the top level of the language folder adds its first two characters as a
    ''' choice, so "en.ini" adds "en". Files sharing a two-letter prefix add duplicate entries.
    ''' </summary>
    Private Sub InitializeLanguageCombobox()

        'add items to combobox
        For Each File As String In My.Computer.FileSystem.GetFiles(GetLanguageFolderPath, FileIO.SearchOption.SearchTopLevelOnly, "*.ini")
            File = Path.GetFileName(File)
            File = Microsoft.VisualBasic.Left(File, 2)
            cmbLanguage.Items.Add(File)
        Next

        'set selected item
        Dim strLanguageCount As Integer
        ' FindString returns the first item starting with UserLanguage, ignoring case, or -1, in
        ' which case the first entry is chosen. Setting SelectedIndex raises
        ' cmbLanguage_SelectedIndexChanged. With no .ini files the list is empty, and setting
        ' index 0 throws ArgumentOutOfRangeException.
        strLanguageCount = cmbLanguage.FindString(UserLanguage)
        If strLanguageCount <> -1 Then
            cmbLanguage.SelectedIndex = strLanguageCount
        Else
            cmbLanguage.SelectedIndex = 0
        End If

    End Sub

    Private Sub btnShowAllFeatures1_Click(sender As Object, e As EventArgs) Handles btnShowAllFeatures1.Click
        CheckUncheckAllFeatures(True)
    End Sub

    ''' <summary>
    ''' Acts on whichever tab is currently selected, not on a tab tied to the clicked button. The
    ''' change stays in the checkboxes until btnApply_Click saves it.
    ''' </summary>
    Private Sub CheckUncheckAllFeatures(SetStatus As Boolean)
        'Loop through the selected tab page and set the boxes
        Dim ctrl As Object
        For Each ctrl In TabCategorie.SelectedTab.Controls
            If ctrl.GetType Is GetType(CheckBox) Then
                CType(ctrl, CheckBox).Checked = SetStatus
            End If
        Next
    End Sub
    Private Sub btnHideAllFeatures1_Click(sender As Object, e As EventArgs) Handles btnHideAllFeatures1.Click
        CheckUncheckAllFeatures(False)
    End Sub
    Private Sub btnShowAllFeatures2_Click(sender As Object, e As EventArgs) Handles btnShowAllFeatures2.Click
        CheckUncheckAllFeatures(True)
    End Sub
    Private Sub btnShowAllFeatures3_Click(sender As Object, e As EventArgs) Handles btnShowAllFeatures3.Click
        CheckUncheckAllFeatures(True)
    End Sub
    Private Sub btnHideAllFeatures2_Click(sender As Object, e As EventArgs) Handles btnHideAllFeatures2.Click
        CheckUncheckAllFeatures(False)
    End Sub
    Private Sub btnHideAllFeatures3_Click(sender As Object, e As EventArgs) Handles btnHideAllFeatures3.Click
        CheckUncheckAllFeatures(False)
    End Sub


    ''' <summary>
    ''' Deletes the application's key under HKEY_CURRENT_USER\SOFTWARE with all its subkeys,
    ''' including the language value written by cmbLanguage_SelectedIndexChanged. If that key is
    ''' absent, DeleteSubKeyTree throws and msgtext(1) is shown instead of msgtext(0). If SOFTWARE
    ''' cannot be opened, regKey is Nothing and the resulting exception lands in the same Catch.
    ''' Either way GlobalCloseRoutine runs afterwards.
    ''' </summary>
    Private Sub btnRemoveReg_Click(sender As Object, e As EventArgs) Handles btnRemoveReg.Click
        Try

            ' Öffne den Schlüssel "SOFTWARE"
            Using regKey As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("SOFTWARE", True)
                ' Lösche den Schlüssel "SWXHelper" und alle seine Unterschlüssel
                regKey.DeleteSubKeyTree("SWXHelper")
            End Using

            MessageBox.Show(msgtext(0), Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)

            GlobalCloseRoutine()

        Catch ex As Exception

            MessageBox.Show(msgtext(1), Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)

            GlobalCloseRoutine()

        End Try

    End Sub

    Private Sub TabPagePart_Click(sender As Object, e As EventArgs) Handles TabPagePart.Click

    End Sub
    Private Sub btnError_Click(sender As Object, e As EventArgs) Handles btnError.Click
        Dim errorvariable As Integer

        Dim intArr(0) As Integer

        errorvariable = intArr(5)

    End Sub

    ''' <summary>
    ''' Opens the support contact page in the default browser. On .NET Core and later
    ''' UseShellExecute defaults to False, so it is set to True to let the shell resolve the URL. On
    ''' Unix the page is handed to xdg-open directly and the method returns early.
    ''' </summary>
    Private Sub btnSupportRequest_Click(sender As Object, e As EventArgs) Handles btnSupportRequest.Click
        ' Öffne die Homepage mit Standard-Browser.
        If Environment.OSVersion.Platform = PlatformID.Unix Then
            ' Mono's shell execute finds xdg-open for a URL but never starts it, so it is started here.
            Process.Start("xdg-open", "https://support.example/contact/")
            Return
        End If
        Process.Start(New ProcessStartInfo() With {.FileName = "https://support.example/contact/", .UseShellExecute = True})

    End Sub

End Class
