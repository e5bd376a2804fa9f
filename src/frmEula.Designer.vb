<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEula
    Inherits System.Windows.Forms.Form

    'Form überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEula))
        Me.pnlTopPanel = New System.Windows.Forms.Panel()
        Me.txtEula = New System.Windows.Forms.TextBox()
        Me.btnEnd = New System.Windows.Forms.Button()
        Me.obAccept = New System.Windows.Forms.RadioButton()
        Me.obNotAccept = New System.Windows.Forms.RadioButton()
        Me.lblDescription = New System.Windows.Forms.Label()
        Me.btnAccept = New System.Windows.Forms.Button()
        Me.cmbLanguage = New System.Windows.Forms.ComboBox()
        Me.lblHeadline = New System.Windows.Forms.Label()
        Me.picSWXHelper = New System.Windows.Forms.PictureBox()
        Me.pnlTopPanel.SuspendLayout()
        CType(Me.picSWXHelper, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlTopPanel
        '
        Me.pnlTopPanel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlTopPanel.BackColor = System.Drawing.Color.Red
        Me.pnlTopPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlTopPanel.Controls.Add(Me.picSWXHelper)
        Me.pnlTopPanel.Controls.Add(Me.lblHeadline)
        Me.pnlTopPanel.Controls.Add(Me.cmbLanguage)
        Me.pnlTopPanel.Location = New System.Drawing.Point(0, 0)
        Me.pnlTopPanel.Margin = New System.Windows.Forms.Padding(6)
        Me.pnlTopPanel.Name = "pnlTopPanel"
        Me.pnlTopPanel.Size = New System.Drawing.Size(900, 70)
        Me.pnlTopPanel.TabIndex = 1
        '
        'txtEula
        '
        Me.txtEula.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtEula.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtEula.Location = New System.Drawing.Point(24, 120)
        Me.txtEula.Margin = New System.Windows.Forms.Padding(6)
        Me.txtEula.Multiline = True
        Me.txtEula.Name = "txtEula"
        Me.txtEula.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtEula.Size = New System.Drawing.Size(848, 359)
        Me.txtEula.TabIndex = 2
        Me.txtEula.Text = resources.GetString("txtEula.Text")
        '
        'btnEnd
        '
        Me.btnEnd.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEnd.Location = New System.Drawing.Point(712, 519)
        Me.btnEnd.Margin = New System.Windows.Forms.Padding(6)
        Me.btnEnd.Name = "btnEnd"
        Me.btnEnd.Size = New System.Drawing.Size(160, 30)
        Me.btnEnd.TabIndex = 38
        Me.btnEnd.Text = "Abbrechen"
        Me.btnEnd.UseVisualStyleBackColor = True
        '
        'obAccept
        '
        Me.obAccept.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.obAccept.AutoSize = True
        Me.obAccept.Location = New System.Drawing.Point(30, 490)
        Me.obAccept.Margin = New System.Windows.Forms.Padding(6)
        Me.obAccept.Name = "obAccept"
        Me.obAccept.Size = New System.Drawing.Size(204, 17)
        Me.obAccept.TabIndex = 40
        Me.obAccept.Text = "Ich akzeptiere die Lizenzvereinbarung"
        Me.obAccept.UseVisualStyleBackColor = True
        '
        'obNotAccept
        '
        Me.obNotAccept.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.obNotAccept.AutoSize = True
        Me.obNotAccept.Checked = True
        Me.obNotAccept.Location = New System.Drawing.Point(30, 518)
        Me.obNotAccept.Margin = New System.Windows.Forms.Padding(6)
        Me.obNotAccept.Name = "obNotAccept"
        Me.obNotAccept.Size = New System.Drawing.Size(230, 17)
        Me.obNotAccept.TabIndex = 41
        Me.obNotAccept.TabStop = True
        Me.obNotAccept.Text = "Ich akzeptiere die Lizenzvereinbarung nicht"
        Me.obNotAccept.UseVisualStyleBackColor = True
        '
        'lblDescription
        '
        Me.lblDescription.AutoSize = True
        Me.lblDescription.Location = New System.Drawing.Point(21, 90)
        Me.lblDescription.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Size = New System.Drawing.Size(261, 13)
        Me.lblDescription.TabIndex = 43
        Me.lblDescription.Text = "Bitte lesen Sie die Lizenzvereinbarung sorgfältig durch"
        '
        'btnAccept
        '
        Me.btnAccept.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAccept.Location = New System.Drawing.Point(540, 519)
        Me.btnAccept.Margin = New System.Windows.Forms.Padding(6)
        Me.btnAccept.Name = "btnAccept"
        Me.btnAccept.Size = New System.Drawing.Size(160, 30)
        Me.btnAccept.TabIndex = 44
        Me.btnAccept.Text = "Weiter"
        Me.btnAccept.UseVisualStyleBackColor = True
        '
        'cmbLanguage
        '
        Me.cmbLanguage.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbLanguage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLanguage.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbLanguage.FormattingEnabled = True
        Me.cmbLanguage.Location = New System.Drawing.Point(768, 20)
        Me.cmbLanguage.Margin = New System.Windows.Forms.Padding(6)
        Me.cmbLanguage.Name = "cmbLanguage"
        Me.cmbLanguage.Size = New System.Drawing.Size(100, 26)
        Me.cmbLanguage.TabIndex = 32
        '
        'lblHeadline
        '
        Me.lblHeadline.AutoSize = True
        Me.lblHeadline.Font = New System.Drawing.Font("Verdana", 21.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeadline.ForeColor = System.Drawing.Color.White
        Me.lblHeadline.Location = New System.Drawing.Point(74, 20)
        Me.lblHeadline.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblHeadline.Name = "lblHeadline"
        Me.lblHeadline.Size = New System.Drawing.Size(334, 35)
        Me.lblHeadline.TabIndex = 33
        Me.lblHeadline.Text = "Lizenzvereinbarung"
        '
        'picSWXHelper
        '
        Me.picSWXHelper.Image = Global.SWXHelper.My.Resources.Resources.screwdriver_1294338_1280
        Me.picSWXHelper.Location = New System.Drawing.Point(14, 14)
        Me.picSWXHelper.Margin = New System.Windows.Forms.Padding(6)
        Me.picSWXHelper.Name = "picSWXHelper"
        Me.picSWXHelper.Size = New System.Drawing.Size(48, 48)
        Me.picSWXHelper.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picSWXHelper.TabIndex = 34
        Me.picSWXHelper.TabStop = False
        '
        'frmEula
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(884, 561)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnEnd)
        Me.Controls.Add(Me.btnAccept)
        Me.Controls.Add(Me.lblDescription)
        Me.Controls.Add(Me.obNotAccept)
        Me.Controls.Add(Me.obAccept)
        Me.Controls.Add(Me.txtEula)
        Me.Controls.Add(Me.pnlTopPanel)
        Me.Margin = New System.Windows.Forms.Padding(6)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(900, 600)
        Me.Name = "frmEula"
        Me.Text = "SWXHelper"
        Me.pnlTopPanel.ResumeLayout(False)
        Me.pnlTopPanel.PerformLayout()
        CType(Me.picSWXHelper, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents pnlTopPanel As System.Windows.Forms.Panel
    Friend WithEvents txtEula As System.Windows.Forms.TextBox
    Friend WithEvents btnEnd As System.Windows.Forms.Button
    Friend WithEvents obAccept As System.Windows.Forms.RadioButton
    Friend WithEvents obNotAccept As System.Windows.Forms.RadioButton
    Friend WithEvents lblDescription As System.Windows.Forms.Label
    Friend WithEvents btnAccept As System.Windows.Forms.Button
    Friend WithEvents cmbLanguage As System.Windows.Forms.ComboBox
    Friend WithEvents picSWXHelper As System.Windows.Forms.PictureBox
    Friend WithEvents lblHeadline As System.Windows.Forms.Label
End Class
