<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLoadScreen
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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
        pgbLoading = New ProgressBar()
        pnlTopPanel = New Panel()
        cmbLanguage = New ComboBox()
        lblHeadline = New Label()
        picSWXHelper = New PictureBox()
        lblProcessType = New Label()
        lblProcessDo = New Label()
        lblProcessPercent = New Label()
        cmdCancel = New Button()
        pnlTopPanel.SuspendLayout()
        CType(picSWXHelper, System.ComponentModel.ISupportInitialize).BeginInit()
        SuspendLayout()
        ' 
        ' pgbLoading
        ' 
        pgbLoading.Location = New Point(12, 116)
        pgbLoading.MarqueeAnimationSpeed = 10
        pgbLoading.Name = "pgbLoading"
        pgbLoading.Size = New Size(476, 23)
        pgbLoading.Step = 1
        pgbLoading.Style = ProgressBarStyle.Continuous
        pgbLoading.TabIndex = 46
        pgbLoading.Value = 20
        ' 
        ' pnlTopPanel
        ' 
        pnlTopPanel.BackColor = Color.Red
        pnlTopPanel.BorderStyle = BorderStyle.FixedSingle
        pnlTopPanel.Controls.Add(cmbLanguage)
        pnlTopPanel.Controls.Add(lblHeadline)
        pnlTopPanel.Controls.Add(picSWXHelper)
        pnlTopPanel.Dock = DockStyle.Top
        pnlTopPanel.Location = New Point(0, 0)
        pnlTopPanel.Name = "pnlTopPanel"
        pnlTopPanel.Size = New Size(500, 70)
        pnlTopPanel.TabIndex = 47
        ' 
        ' cmbLanguage
        ' 
        cmbLanguage.DropDownStyle = ComboBoxStyle.DropDownList
        cmbLanguage.Font = New Font("Microsoft Sans Serif", 11.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        cmbLanguage.FormattingEnabled = True
        cmbLanguage.Location = New Point(539, 22)
        cmbLanguage.Name = "cmbLanguage"
        cmbLanguage.Size = New Size(49, 26)
        cmbLanguage.TabIndex = 31
        ' 
        ' lblHeadline
        ' 
        lblHeadline.AutoSize = True
        lblHeadline.Font = New Font("Verdana", 24F, CType((FontStyle.Bold Or FontStyle.Italic), FontStyle), GraphicsUnit.Point, CByte(0))
        lblHeadline.ForeColor = Color.White
        lblHeadline.Location = New Point(65, 15)
        lblHeadline.Name = "lblHeadline"
        lblHeadline.Size = New Size(194, 38)
        lblHeadline.TabIndex = 25
        lblHeadline.Text = "Loading..."
        ' 
        ' picSWXHelper
        ' 
        picSWXHelper.Image = My.Resources.Resources.screwdriver_1294338_1280
        picSWXHelper.Location = New Point(11, 11)
        picSWXHelper.Name = "picSWXHelper"
        picSWXHelper.Size = New Size(48, 48)
        picSWXHelper.SizeMode = PictureBoxSizeMode.Zoom
        picSWXHelper.TabIndex = 1
        picSWXHelper.TabStop = False
        ' 
        ' lblProcessType
        ' 
        lblProcessType.AutoSize = True
        lblProcessType.Location = New Point(9, 79)
        lblProcessType.Name = "lblProcessType"
        lblProcessType.Size = New Size(73, 13)
        lblProcessType.TabIndex = 48
        lblProcessType.Text = "ProcessName"
        ' 
        ' lblProcessDo
        ' 
        lblProcessDo.AutoSize = True
        lblProcessDo.Location = New Point(9, 98)
        lblProcessDo.Name = "lblProcessDo"
        lblProcessDo.Size = New Size(79, 13)
        lblProcessDo.TabIndex = 49
        lblProcessDo.Text = "wird ausgeführt"
        ' 
        ' lblProcessPercent
        ' 
        lblProcessPercent.AutoSize = True
        lblProcessPercent.Location = New Point(9, 142)
        lblProcessPercent.Name = "lblProcessPercent"
        lblProcessPercent.Size = New Size(95, 13)
        lblProcessPercent.TabIndex = 50
        lblProcessPercent.Text = "0% abgeschlossen"
        ' 
        ' cmdCancel
        ' 
        cmdCancel.Location = New Point(413, 156)
        cmdCancel.Name = "cmdCancel"
        cmdCancel.Size = New Size(75, 23)
        cmdCancel.TabIndex = 51
        cmdCancel.Text = "Cancel"
        cmdCancel.UseVisualStyleBackColor = True
        ' 
        ' frmLoadScreen
        ' 
        AutoScaleDimensions = New SizeF(96F, 96F)
        AutoScaleMode = AutoScaleMode.Dpi
        ClientSize = New Size(500, 191)
        ControlBox = False
        Controls.Add(cmdCancel)
        Controls.Add(lblProcessPercent)
        Controls.Add(lblProcessDo)
        Controls.Add(lblProcessType)
        Controls.Add(pnlTopPanel)
        Controls.Add(pgbLoading)
        FormBorderStyle = FormBorderStyle.FixedDialog
        Name = "frmLoadScreen"
        Text = "SWXHelper"
        pnlTopPanel.ResumeLayout(False)
        pnlTopPanel.PerformLayout()
        CType(picSWXHelper, System.ComponentModel.ISupportInitialize).EndInit()
        ResumeLayout(False)
        PerformLayout()
    End Sub

    Friend WithEvents pgbLoading As ProgressBar
    Friend WithEvents pnlTopPanel As Panel
    Friend WithEvents cmbLanguage As ComboBox
    Friend WithEvents lblHeadline As Label
    Friend WithEvents picSWXHelper As PictureBox
    Friend WithEvents lblProcessType As Label
    Friend WithEvents lblProcessDo As Label
    Friend WithEvents lblProcessPercent As Label
    Friend WithEvents cmdCancel As Button
End Class
