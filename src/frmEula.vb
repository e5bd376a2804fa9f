Option Compare Text

Imports System.IO
Imports System.Text
Imports System.Windows.Forms

Public Class frmEula
    ''' <summary>
    ''' Message texts loaded from the language file; only slots 0 and 1 are filled here, and slot 0
    ''' is shown when the user tries to continue without accepting.
    ''' </summary>
    Private msgtext(100) As String

    Private Sub frmEula_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Dim bReadLines As Boolean
        Dim lines As String()

        ' Setting the combobox index here raises SelectedIndexChanged, which saves the language
        ' and runs SetFormLanguage before the file below is read.
        InitializeLanguageCombobox()

        lines = System.IO.File.ReadAllLines(GetLanguageFolderPath() & UserLanguage & ".ini")

        'read only the section marked with [START] and [STOP]
        For Each line As String In lines
            ' With Option Compare Text these marker checks ignore case; the start marker line is
            ' itself appended, because the flag is set before the append.
            If line = "[START-EULA-READING]" Then bReadLines = True
            If line = "[STOP-EULA-READING]" Then Exit For
            If bReadLines Then
                ' Lines are joined without line breaks, but the SetFormLanguage call at the end
                ' clears this text and refills it through FillEULAText.
                txtEula.Text = txtEula.Text & line
            End If
        Next

        'don't allow change of EULA text
        txtEula.ReadOnly = True
        ' A read-only TextBox otherwise takes the grey control colour.
        txtEula.BackColor = Color.White
        ' Rejection is preselected, so Continue only proceeds after an explicit choice.
        obNotAccept.Checked = True

        SetFormLanguage()
    End Sub

    Private Sub btnEnd_Click(sender As Object, e As EventArgs) Handles btnEnd.Click
        GlobalCloseRoutine()
    End Sub

    Private Sub SetFormLanguage()

        lblHeadline.Text = ReadFromLanguageFile(Me.Name, "*1900")                                   'Lizenzvereinbarung
        obAccept.Text = ReadFromLanguageFile(Me.Name, "*1901")                                      'Ich akzeptiere die Lizenzvereinbarung
        obNotAccept.Text = ReadFromLanguageFile(Me.Name, "*1902")                                   'Ich akzeptiere die Lizenzvereinbarung nicht
        btnEnd.Text = ReadFromLanguageFile(Me.Name, "*1903")                                        'Abbrechen
        btnAccept.Text = ReadFromLanguageFile(Me.Name, "*1904")                                     'Weiter
        lblDescription.Text = ReadFromLanguageFile(Me.Name, "*1905")                                'Bitte lesen Sie die Lizenzvereinbarung sorgfältig durch
        ' Shown by btnAccept_Click when the accept option is not selected.
        msgtext(0) = ReadFromLanguageFile(Me.Name, "*1906")                                         'Sie müssen die Lizenzvereinbarung akzeptieren um die Anwendung verwenden zu können.
        msgtext(1) = ReadFromLanguageFile(Me.Name, "*1907")                                         'Die Anwendung wird jetzt beendet!

        FillEULAText()

    End Sub

    ''' <summary>
    ''' Runs on every language change, including the first selection made while the form loads.
    ''' </summary>
    Private Sub cmbLanguage_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbLanguage.SelectedIndexChanged
        UserLanguage = cmbLanguage.Text
        ' The chosen language is persisted under HKCU so later runs can use it.
        bRet = RegistrySchreiben("HKCU\Software\SWXHelper\General\strLanguage", UserLanguage, "REG_SZ")
        SetFormLanguage()
    End Sub

    Private Sub InitializeLanguageCombobox()

        Dim iIndex As Integer

        ' Each .ini file in the language folder is offered as one language entry.
        For Each foundFile As String In My.Computer.FileSystem.GetFiles(GetLanguageFolderPath(), FileIO.SearchOption.SearchTopLevelOnly, "*.ini")
            foundFile = System.IO.Path.GetFileName(foundFile)
            'delete the *.ini part of the filename
            foundFile = Microsoft.VisualBasic.Left(foundFile, 2)
            'add to combobox
            cmbLanguage.Items.Add(foundFile)
        Next

        'find and select the user language
        iIndex = cmbLanguage.FindString(UserLanguage)

        If iIndex <> -1 Then
            cmbLanguage.SelectedIndex = iIndex
        Else
            ' With no match the first file's language becomes active, which again raises
            ' SelectedIndexChanged.
            cmbLanguage.SelectedIndex = 0
        End If

    End Sub

    Private Sub ctlBtnClose_Click(sender As Object, e As EventArgs)
        GlobalCloseRoutine()
    End Sub

    Private Sub pnlTopPanel_Paint(sender As Object, e As PaintEventArgs) Handles pnlTopPanel.Paint
        ' The panel is resized on every repaint, so it follows the form's current width.
        pnlTopPanel.Width = Me.Width - 1
    End Sub

    Private Sub btnAccept_Click(sender As Object, e As EventArgs) Handles btnAccept.Click
        ' While the reject option is selected, the form stays open and only the message is shown.
        If obAccept.Checked = False Then
            MsgBox(msgtext(0), vbInformation, "SWXHelper")
        Else
            ' The form is only hidden, not closed.
            Hide()

            'if you change this string also change it in basetrunk bevore compile
            UserAcception = "1"
            LogMessage("Eula accepted", "")
            bRet = RegistrySchreiben("HKCU\Software\SWXHelper\General\EulaAcception", UserAcception, "REG_SZ")
            'changes the version number in the registry
            bRet = RegistrySchreiben("HKCU\Software\SWXHelper\General\Version", Application.ProductVersion, "REG_SZ")
        End If
    End Sub

    Private Sub FillEULAText()
        Dim line() As String
        Dim bReadLines As Boolean

        txtEula.Clear()
        ' Unlike the read in frmEula_Load, this uses the system's default ANSI code page.
        line = System.IO.File.ReadAllLines(GetLanguageFolderPath() & UserLanguage & ".ini", Encoding.Default)

        For Each l As String In line
            ' The stop marker ends reading; the flag is checked before the start marker is tested,
            ' so neither marker line appears in the text.
            If l = "[STOP-EULA-READING]" Then
                Exit For
            End If

            If bReadLines = True Then
                ' Each line keeps its own line break, unlike the joined text built in
                ' frmEula_Load.
                txtEula.Text = txtEula.Text & l & vbNewLine
            End If

            If l = "[START-EULA-READING]" Then
                bReadLines = True
            End If

        Next
    End Sub
End Class
