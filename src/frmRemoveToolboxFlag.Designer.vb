<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRemoveToolboxFlag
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRemoveToolboxFlag))
        Me.pnlTopPanel = New System.Windows.Forms.Panel()
        Me.lblHeadline = New System.Windows.Forms.Label()
        Me.picSWXHelper = New System.Windows.Forms.PictureBox()
        Me.lblSavePath = New System.Windows.Forms.Label()
        Me.cmdGetPath = New System.Windows.Forms.Button()
        Me.txtFolderPath = New System.Windows.Forms.TextBox()
        Me.txtPrefix = New System.Windows.Forms.TextBox()
        Me.chkPrefix = New System.Windows.Forms.CheckBox()
        Me.lblPreview = New System.Windows.Forms.Label()
        Me.lblPreviewText = New System.Windows.Forms.Label()
        Me.cmdEnd = New System.Windows.Forms.Button()
        Me.cmdSaveFiles = New System.Windows.Forms.Button()
        Me.FolderBrowserDialog = New System.Windows.Forms.FolderBrowserDialog()
        Me.pbWarning = New System.Windows.Forms.PictureBox()
        Me.lblWarning = New System.Windows.Forms.Label()
        Me.pnlBottomFrame = New System.Windows.Forms.Panel()
        Me.btnBackToMenu = New System.Windows.Forms.Button()
        Me.pnlTopPanel.SuspendLayout()
        CType(Me.picSWXHelper, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbWarning, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlBottomFrame.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlTopPanel
        '
        Me.pnlTopPanel.BackColor = System.Drawing.Color.Red
        Me.pnlTopPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlTopPanel.Controls.Add(Me.lblHeadline)
        Me.pnlTopPanel.Controls.Add(Me.picSWXHelper)
        Me.pnlTopPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTopPanel.Location = New System.Drawing.Point(0, 0)
        Me.pnlTopPanel.Name = "pnlTopPanel"
        Me.pnlTopPanel.Size = New System.Drawing.Size(634, 70)
        Me.pnlTopPanel.TabIndex = 2
        '
        'lblHeadline
        '
        Me.lblHeadline.AutoSize = True
        Me.lblHeadline.Font = New System.Drawing.Font("Verdana", 21.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeadline.ForeColor = System.Drawing.Color.White
        Me.lblHeadline.Location = New System.Drawing.Point(65, 15)
        Me.lblHeadline.Name = "lblHeadline"
        Me.lblHeadline.Size = New System.Drawing.Size(343, 35)
        Me.lblHeadline.TabIndex = 25
        Me.lblHeadline.Text = "RemoveToolboxFlag"
        '
        'picSWXHelper
        '
        Me.picSWXHelper.Image = My.Resources.Resources.screwdriver_1294338_1280
        Me.picSWXHelper.Location = New System.Drawing.Point(11, 11)
        Me.picSWXHelper.Name = "picSWXHelper"
        Me.picSWXHelper.Size = New System.Drawing.Size(48, 48)
        Me.picSWXHelper.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picSWXHelper.TabIndex = 1
        Me.picSWXHelper.TabStop = False
        '
        'lblSavePath
        '
        Me.lblSavePath.AutoSize = True
        Me.lblSavePath.Location = New System.Drawing.Point(12, 87)
        Me.lblSavePath.Name = "lblSavePath"
        Me.lblSavePath.Size = New System.Drawing.Size(61, 13)
        Me.lblSavePath.TabIndex = 39
        Me.lblSavePath.Text = "Speicherort"
        '
        'cmdGetPath
        '
        Me.cmdGetPath.Image = My.Resources.Resources.Folder_16x16
        Me.cmdGetPath.Location = New System.Drawing.Point(547, 104)
        Me.cmdGetPath.Name = "cmdGetPath"
        Me.cmdGetPath.Size = New System.Drawing.Size(75, 23)
        Me.cmdGetPath.TabIndex = 38
        Me.cmdGetPath.UseVisualStyleBackColor = True
        '
        'txtFolderPath
        '
        Me.txtFolderPath.Location = New System.Drawing.Point(12, 105)
        Me.txtFolderPath.Name = "txtFolderPath"
        Me.txtFolderPath.Size = New System.Drawing.Size(529, 20)
        Me.txtFolderPath.TabIndex = 36
        '
        'txtPrefix
        '
        Me.txtPrefix.Enabled = False
        Me.txtPrefix.Location = New System.Drawing.Point(89, 172)
        Me.txtPrefix.Name = "txtPrefix"
        Me.txtPrefix.Size = New System.Drawing.Size(180, 20)
        Me.txtPrefix.TabIndex = 79
        '
        'chkPrefix
        '
        Me.chkPrefix.AutoSize = True
        Me.chkPrefix.Location = New System.Drawing.Point(12, 175)
        Me.chkPrefix.Name = "chkPrefix"
        Me.chkPrefix.Size = New System.Drawing.Size(52, 17)
        Me.chkPrefix.TabIndex = 78
        Me.chkPrefix.Text = "Prefix"
        Me.chkPrefix.UseVisualStyleBackColor = True
        '
        'lblPreview
        '
        Me.lblPreview.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPreview.Location = New System.Drawing.Point(89, 131)
        Me.lblPreview.Name = "lblPreview"
        Me.lblPreview.Size = New System.Drawing.Size(533, 31)
        Me.lblPreview.TabIndex = 81
        Me.lblPreview.Text = "<ToolboxPartName>"
        Me.lblPreview.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblPreviewText
        '
        Me.lblPreviewText.AutoSize = True
        Me.lblPreviewText.Location = New System.Drawing.Point(12, 140)
        Me.lblPreviewText.Name = "lblPreviewText"
        Me.lblPreviewText.Size = New System.Drawing.Size(52, 13)
        Me.lblPreviewText.TabIndex = 82
        Me.lblPreviewText.Text = "Vorschau"
        '
        'cmdEnd
        '
        Me.cmdEnd.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdEnd.Location = New System.Drawing.Point(522, 13)
        Me.cmdEnd.Name = "cmdEnd"
        Me.cmdEnd.Size = New System.Drawing.Size(100, 30)
        Me.cmdEnd.TabIndex = 120
        Me.cmdEnd.Text = "Beenden"
        Me.cmdEnd.UseVisualStyleBackColor = True
        '
        'cmdSaveFiles
        '
        Me.cmdSaveFiles.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSaveFiles.Location = New System.Drawing.Point(316, 13)
        Me.cmdSaveFiles.Name = "cmdSaveFiles"
        Me.cmdSaveFiles.Size = New System.Drawing.Size(200, 30)
        Me.cmdSaveFiles.TabIndex = 119
        Me.cmdSaveFiles.Text = "Dateien speichern"
        Me.cmdSaveFiles.UseVisualStyleBackColor = True
        '
        'pbWarning
        '
        Me.pbWarning.Image = CType(resources.GetObject("pbWarning.Image"), System.Drawing.Image)
        Me.pbWarning.Location = New System.Drawing.Point(12, 215)
        Me.pbWarning.Name = "pbWarning"
        Me.pbWarning.Size = New System.Drawing.Size(37, 34)
        Me.pbWarning.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pbWarning.TabIndex = 121
        Me.pbWarning.TabStop = False
        '
        'lblWarning
        '
        Me.lblWarning.AutoSize = True
        Me.lblWarning.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWarning.Location = New System.Drawing.Point(55, 224)
        Me.lblWarning.Name = "lblWarning"
        Me.lblWarning.Size = New System.Drawing.Size(406, 16)
        Me.lblWarning.TabIndex = 122
        Me.lblWarning.Text = "Dieser Vorgang kann NICHT rückgängig gemacht werden!"
        '
        'pnlBottomFrame
        '
        Me.pnlBottomFrame.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.pnlBottomFrame.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlBottomFrame.Controls.Add(Me.btnBackToMenu)
        Me.pnlBottomFrame.Controls.Add(Me.cmdEnd)
        Me.pnlBottomFrame.Controls.Add(Me.cmdSaveFiles)
        Me.pnlBottomFrame.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlBottomFrame.Location = New System.Drawing.Point(0, 256)
        Me.pnlBottomFrame.Name = "pnlBottomFrame"
        Me.pnlBottomFrame.Size = New System.Drawing.Size(634, 55)
        Me.pnlBottomFrame.TabIndex = 123
        '
        'btnBackToMenu
        '
        Me.btnBackToMenu.Location = New System.Drawing.Point(12, 13)
        Me.btnBackToMenu.Name = "btnBackToMenu"
        Me.btnBackToMenu.Size = New System.Drawing.Size(100, 30)
        Me.btnBackToMenu.TabIndex = 121
        Me.btnBackToMenu.Text = "Zurück"
        Me.btnBackToMenu.UseVisualStyleBackColor = True
        '
        'frmRemoveToolboxFlag
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(634, 311)
        Me.Controls.Add(Me.pnlBottomFrame)
        Me.Controls.Add(Me.lblWarning)
        Me.Controls.Add(Me.pbWarning)
        Me.Controls.Add(Me.lblPreviewText)
        Me.Controls.Add(Me.lblPreview)
        Me.Controls.Add(Me.txtPrefix)
        Me.Controls.Add(Me.chkPrefix)
        Me.Controls.Add(Me.lblSavePath)
        Me.Controls.Add(Me.cmdGetPath)
        Me.Controls.Add(Me.txtFolderPath)
        Me.Controls.Add(Me.pnlTopPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "frmRemoveToolboxFlag"
        Me.ShowIcon = False
        Me.Text = "SWXHelper"
        Me.pnlTopPanel.ResumeLayout(False)
        Me.pnlTopPanel.PerformLayout()
        CType(Me.picSWXHelper, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbWarning, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlBottomFrame.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pnlTopPanel As Panel
    Friend WithEvents lblHeadline As Label
    Friend WithEvents picSWXHelper As PictureBox
    Friend WithEvents lblSavePath As Label
    Friend WithEvents cmdGetPath As Button
    Friend WithEvents txtFolderPath As TextBox
    Friend WithEvents txtPrefix As TextBox
    Friend WithEvents chkPrefix As CheckBox
    Friend WithEvents lblPreview As Label
    Friend WithEvents lblPreviewText As Label
    Friend WithEvents cmdEnd As Button
    Friend WithEvents cmdSaveFiles As Button
    Friend WithEvents FolderBrowserDialog As FolderBrowserDialog
    Friend WithEvents pbWarning As PictureBox
    Friend WithEvents lblWarning As Label
    Friend WithEvents pnlBottomFrame As Panel
    Friend WithEvents btnBackToMenu As Button
End Class
