' Prompts for a name and closes with OK only if the trimmed text is non-blank, isn't "Default",
' has none of four reserved suffixes, and, when already in the owner form's profile list, the user
' confirms.
Option Compare Text
Public Class frmInputbox
    Public ReadOnly Property Input As String
        Get
            Return txtInputtext.Text
        End Get
    End Property

    ''' <summary>
    ''' Indexes 0 to 3 are read below, so the caller must fill at least four messages before OK is
    ''' clicked.
    ''' </summary>
    Public Property msgtext As New List(Of String)

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click

        If Trim(txtInputtext.Text) <> "" Then
            ' Option Compare Text makes this match case-insensitive.
            If Trim(txtInputtext.Text) = "Default" Then
                MessageBox.Show(msgtext(2), Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            ElseIf txtInputtext.Text.Contains("_FirstRow") Or txtInputtext.Text.Contains("_TemplateFolder") Or txtInputtext.Text.Contains("_SkipTitle") _
                Or txtInputtext.Text.Contains("_NewEmptyFile") Then
                MessageBox.Show(msgtext(3), Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            ' The profiles of the BOM2Excel form that shows this box (its owner).
            ElseIf CType(Owner, frmBOM2Excel).cbProfiles.Items.Contains(Trim(txtInputtext.Text)) Then
                ' Yes falls through to accept an existing profile name, while No keeps the box
                ' open.
                Select Case MessageBox.Show(msgtext(0), Application.ProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                    Case DialogResult.Yes
                    Case DialogResult.No
                        Exit Sub
                End Select
            End If

            ' Setting DialogResult closes the modal box and returns OK to the caller.
            Me.DialogResult = DialogResult.OK


        Else
                MessageBox.Show(msgtext(1), Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.DialogResult = DialogResult.Cancel

    End Sub

    Private Sub frmInputbox_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Focuses the text box so typing can start immediately.
        txtInputtext.Select()
    End Sub

End Class
