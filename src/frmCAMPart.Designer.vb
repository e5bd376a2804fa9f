<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCAMPart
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCAMPart))
        Me.pnlTopPanel = New System.Windows.Forms.Panel()
        Me.lblHeadline = New System.Windows.Forms.Label()
        Me.picSWXHelper = New System.Windows.Forms.PictureBox()
        Me.Label = New System.Windows.Forms.Label()
        Me.cmdGetPath = New System.Windows.Forms.Button()
        Me.cmdGetOldName = New System.Windows.Forms.Button()
        Me.lblSaveFolder = New System.Windows.Forms.Label()
        Me.lblFileName = New System.Windows.Forms.Label()
        Me.txtFileName = New System.Windows.Forms.TextBox()
        Me.txtFolderPath = New System.Windows.Forms.TextBox()
        Me.btnEnd = New System.Windows.Forms.Button()
        Me.btnGenerateCAMPart = New System.Windows.Forms.Button()
        Me.chkSubFolder = New System.Windows.Forms.CheckBox()
        Me.FolderBrowserDialog = New System.Windows.Forms.FolderBrowserDialog()
        Me.pnlBottomFrame = New System.Windows.Forms.Panel()
        Me.btnBackToMenu = New System.Windows.Forms.Button()
        Me.pnlTopPanel.SuspendLayout()
        CType(Me.picSWXHelper, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.pnlTopPanel.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.pnlTopPanel.Name = "pnlTopPanel"
        Me.pnlTopPanel.Size = New System.Drawing.Size(584, 70)
        Me.pnlTopPanel.TabIndex = 22
        '
        'lblHeadline
        '
        Me.lblHeadline.AutoSize = True
        Me.lblHeadline.Font = New System.Drawing.Font("Verdana", 24.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeadline.ForeColor = System.Drawing.Color.White
        Me.lblHeadline.Location = New System.Drawing.Point(68, 18)
        Me.lblHeadline.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblHeadline.Name = "lblHeadline"
        Me.lblHeadline.Size = New System.Drawing.Size(170, 38)
        Me.lblHeadline.TabIndex = 25
        Me.lblHeadline.Text = "CAMPart"
        '
        'picSWXHelper
        '
        Me.picSWXHelper.Image = CType(resources.GetObject("picSWXHelper.Image"), System.Drawing.Image)
        Me.picSWXHelper.Location = New System.Drawing.Point(12, 13)
        Me.picSWXHelper.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.picSWXHelper.Name = "picSWXHelper"
        Me.picSWXHelper.Size = New System.Drawing.Size(48, 48)
        Me.picSWXHelper.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picSWXHelper.TabIndex = 1
        Me.picSWXHelper.TabStop = False
        '
        'Label
        '
        Me.Label.AutoSize = True
        Me.Label.Location = New System.Drawing.Point(427, 166)
        Me.Label.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label.Name = "Label"
        Me.Label.Size = New System.Drawing.Size(36, 13)
        Me.Label.TabIndex = 43
        Me.Label.Text = "_CAM"
        '
        'cmdGetPath
        '
        Me.cmdGetPath.Image = My.Resources.Resources.Folder_16x16
        Me.cmdGetPath.Location = New System.Drawing.Point(471, 104)
        Me.cmdGetPath.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cmdGetPath.Name = "cmdGetPath"
        Me.cmdGetPath.Size = New System.Drawing.Size(100, 24)
        Me.cmdGetPath.TabIndex = 42
        Me.cmdGetPath.UseVisualStyleBackColor = True
        '
        'cmdGetOldName
        '
        Me.cmdGetOldName.Image = CType(resources.GetObject("cmdGetOldName.Image"), System.Drawing.Image)
        Me.cmdGetOldName.Location = New System.Drawing.Point(471, 160)
        Me.cmdGetOldName.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cmdGetOldName.Name = "cmdGetOldName"
        Me.cmdGetOldName.Size = New System.Drawing.Size(100, 24)
        Me.cmdGetOldName.TabIndex = 41
        Me.cmdGetOldName.UseVisualStyleBackColor = True
        '
        'lblSaveFolder
        '
        Me.lblSaveFolder.AutoSize = True
        Me.lblSaveFolder.Location = New System.Drawing.Point(13, 89)
        Me.lblSaveFolder.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblSaveFolder.Name = "lblSaveFolder"
        Me.lblSaveFolder.Size = New System.Drawing.Size(61, 13)
        Me.lblSaveFolder.TabIndex = 40
        Me.lblSaveFolder.Text = "Speicherort"
        '
        'lblFileName
        '
        Me.lblFileName.AutoSize = True
        Me.lblFileName.Location = New System.Drawing.Point(13, 141)
        Me.lblFileName.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblFileName.Name = "lblFileName"
        Me.lblFileName.Size = New System.Drawing.Size(58, 13)
        Me.lblFileName.TabIndex = 39
        Me.lblFileName.Text = "Dateiname"
        '
        'txtFileName
        '
        Me.txtFileName.Location = New System.Drawing.Point(17, 159)
        Me.txtFileName.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtFileName.Name = "txtFileName"
        Me.txtFileName.Size = New System.Drawing.Size(402, 20)
        Me.txtFileName.TabIndex = 38
        '
        'txtFolderPath
        '
        Me.txtFolderPath.Location = New System.Drawing.Point(16, 107)
        Me.txtFolderPath.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtFolderPath.Name = "txtFolderPath"
        Me.txtFolderPath.ReadOnly = True
        Me.txtFolderPath.Size = New System.Drawing.Size(447, 20)
        Me.txtFolderPath.TabIndex = 37
        '
        'btnEnd
        '
        Me.btnEnd.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEnd.Location = New System.Drawing.Point(470, 10)
        Me.btnEnd.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnEnd.Name = "btnEnd"
        Me.btnEnd.Size = New System.Drawing.Size(100, 30)
        Me.btnEnd.TabIndex = 45
        Me.btnEnd.Text = "Beenden"
        Me.btnEnd.UseVisualStyleBackColor = True
        '
        'btnGenerateCAMPart
        '
        Me.btnGenerateCAMPart.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnGenerateCAMPart.Location = New System.Drawing.Point(262, 10)
        Me.btnGenerateCAMPart.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnGenerateCAMPart.Name = "btnGenerateCAMPart"
        Me.btnGenerateCAMPart.Size = New System.Drawing.Size(200, 30)
        Me.btnGenerateCAMPart.TabIndex = 44
        Me.btnGenerateCAMPart.Text = "CAM Teil erzeugen"
        Me.btnGenerateCAMPart.UseVisualStyleBackColor = True
        '
        'chkSubFolder
        '
        Me.chkSubFolder.AutoSize = True
        Me.chkSubFolder.Location = New System.Drawing.Point(17, 189)
        Me.chkSubFolder.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.chkSubFolder.Name = "chkSubFolder"
        Me.chkSubFolder.Size = New System.Drawing.Size(297, 17)
        Me.chkSubFolder.TabIndex = 46
        Me.chkSubFolder.Text = "Erzeugt / Nutzt den Ordner ""CAM"" im angegebenen Pfad"
        Me.chkSubFolder.UseVisualStyleBackColor = True
        '
        'pnlBottomFrame
        '
        Me.pnlBottomFrame.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.pnlBottomFrame.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlBottomFrame.Controls.Add(Me.btnBackToMenu)
        Me.pnlBottomFrame.Controls.Add(Me.btnGenerateCAMPart)
        Me.pnlBottomFrame.Controls.Add(Me.btnEnd)
        Me.pnlBottomFrame.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlBottomFrame.Location = New System.Drawing.Point(0, 256)
        Me.pnlBottomFrame.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.pnlBottomFrame.Name = "pnlBottomFrame"
        Me.pnlBottomFrame.Size = New System.Drawing.Size(584, 55)
        Me.pnlBottomFrame.TabIndex = 47
        '
        'btnBackToMenu
        '
        Me.btnBackToMenu.Location = New System.Drawing.Point(12, 10)
        Me.btnBackToMenu.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnBackToMenu.Name = "btnBackToMenu"
        Me.btnBackToMenu.Size = New System.Drawing.Size(100, 30)
        Me.btnBackToMenu.TabIndex = 46
        Me.btnBackToMenu.Text = "Zurück"
        Me.btnBackToMenu.UseVisualStyleBackColor = True
        '
        'frmCAMPart
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(584, 311)
        Me.Controls.Add(Me.pnlBottomFrame)
        Me.Controls.Add(Me.chkSubFolder)
        Me.Controls.Add(Me.Label)
        Me.Controls.Add(Me.cmdGetPath)
        Me.Controls.Add(Me.cmdGetOldName)
        Me.Controls.Add(Me.lblSaveFolder)
        Me.Controls.Add(Me.lblFileName)
        Me.Controls.Add(Me.txtFileName)
        Me.Controls.Add(Me.txtFolderPath)
        Me.Controls.Add(Me.pnlTopPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.MaximizeBox = False
        Me.Name = "frmCAMPart"
        Me.Text = "SWXHelper"
        Me.pnlTopPanel.ResumeLayout(False)
        Me.pnlTopPanel.PerformLayout()
        CType(Me.picSWXHelper, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlBottomFrame.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents pnlTopPanel As System.Windows.Forms.Panel
    Friend WithEvents lblHeadline As System.Windows.Forms.Label
    Friend WithEvents picSWXHelper As System.Windows.Forms.PictureBox
    Friend WithEvents Label As System.Windows.Forms.Label
    Friend WithEvents cmdGetPath As System.Windows.Forms.Button
    Friend WithEvents cmdGetOldName As System.Windows.Forms.Button
    Friend WithEvents lblSaveFolder As System.Windows.Forms.Label
    Friend WithEvents lblFileName As System.Windows.Forms.Label
    Friend WithEvents txtFileName As System.Windows.Forms.TextBox
    Friend WithEvents txtFolderPath As System.Windows.Forms.TextBox
    Friend WithEvents btnEnd As System.Windows.Forms.Button
    Friend WithEvents btnGenerateCAMPart As System.Windows.Forms.Button
    Friend WithEvents chkSubFolder As System.Windows.Forms.CheckBox
    Friend WithEvents FolderBrowserDialog As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents pnlBottomFrame As System.Windows.Forms.Panel
    Friend WithEvents btnBackToMenu As System.Windows.Forms.Button
End Class
