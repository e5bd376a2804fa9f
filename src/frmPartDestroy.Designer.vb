<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmPartDestroy
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPartDestroy))
        Me.pnlTopPanel = New System.Windows.Forms.Panel()
        Me.lblHeadline = New System.Windows.Forms.Label()
        Me.picSWXHelper = New System.Windows.Forms.PictureBox()
        Me.txtFolderPath = New System.Windows.Forms.TextBox()
        Me.txtFileName = New System.Windows.Forms.TextBox()
        Me.lblFileName = New System.Windows.Forms.Label()
        Me.lblSaveFolder = New System.Windows.Forms.Label()
        Me.cmdDestroyFile = New System.Windows.Forms.Button()
        Me.cmdEnd = New System.Windows.Forms.Button()
        Me.FolderBrowserDialog = New System.Windows.Forms.FolderBrowserDialog()
        Me.lblRemark = New System.Windows.Forms.Label()
        Me.Label = New System.Windows.Forms.Label()
        Me.chkShowAfterGenerate = New System.Windows.Forms.CheckBox()
        Me.pbTip = New System.Windows.Forms.PictureBox()
        Me.cmdGetPath = New System.Windows.Forms.Button()
        Me.cmdGetOldName = New System.Windows.Forms.Button()
        Me.pnlBottomFrame = New System.Windows.Forms.Panel()
        Me.btnBackToMenu = New System.Windows.Forms.Button()
        Me.pnlTopPanel.SuspendLayout()
        CType(Me.picSWXHelper, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbTip, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.pnlTopPanel.Size = New System.Drawing.Size(583, 70)
        Me.pnlTopPanel.TabIndex = 21
        '
        'lblHeadline
        '
        Me.lblHeadline.AutoSize = True
        Me.lblHeadline.Font = New System.Drawing.Font("Verdana", 24.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeadline.ForeColor = System.Drawing.Color.White
        Me.lblHeadline.Location = New System.Drawing.Point(65, 15)
        Me.lblHeadline.Name = "lblHeadline"
        Me.lblHeadline.Size = New System.Drawing.Size(233, 38)
        Me.lblHeadline.TabIndex = 25
        Me.lblHeadline.Text = "DestroyPart"
        '
        'picSWXHelper
        '
        Me.picSWXHelper.Image = CType(resources.GetObject("picSWXHelper.Image"), System.Drawing.Image)
        Me.picSWXHelper.Location = New System.Drawing.Point(9, 11)
        Me.picSWXHelper.Name = "picSWXHelper"
        Me.picSWXHelper.Size = New System.Drawing.Size(48, 48)
        Me.picSWXHelper.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picSWXHelper.TabIndex = 1
        Me.picSWXHelper.TabStop = False
        '
        'txtFolderPath
        '
        Me.txtFolderPath.Location = New System.Drawing.Point(10, 153)
        Me.txtFolderPath.Name = "txtFolderPath"
        Me.txtFolderPath.Size = New System.Drawing.Size(480, 20)
        Me.txtFolderPath.TabIndex = 22
        '
        'txtFileName
        '
        Me.txtFileName.Location = New System.Drawing.Point(10, 194)
        Me.txtFileName.Name = "txtFileName"
        Me.txtFileName.Size = New System.Drawing.Size(406, 20)
        Me.txtFileName.TabIndex = 23
        '
        'lblFileName
        '
        Me.lblFileName.AutoSize = True
        Me.lblFileName.Location = New System.Drawing.Point(7, 176)
        Me.lblFileName.Name = "lblFileName"
        Me.lblFileName.Size = New System.Drawing.Size(58, 13)
        Me.lblFileName.TabIndex = 27
        Me.lblFileName.Text = "Dateiname"
        '
        'lblSaveFolder
        '
        Me.lblSaveFolder.AutoSize = True
        Me.lblSaveFolder.Location = New System.Drawing.Point(7, 135)
        Me.lblSaveFolder.Name = "lblSaveFolder"
        Me.lblSaveFolder.Size = New System.Drawing.Size(61, 13)
        Me.lblSaveFolder.TabIndex = 28
        Me.lblSaveFolder.Text = "Speicherort"
        '
        'cmdDestroyFile
        '
        Me.cmdDestroyFile.Location = New System.Drawing.Point(265, 13)
        Me.cmdDestroyFile.Name = "cmdDestroyFile"
        Me.cmdDestroyFile.Size = New System.Drawing.Size(200, 30)
        Me.cmdDestroyFile.TabIndex = 29
        Me.cmdDestroyFile.Text = "Teil zerstören"
        Me.cmdDestroyFile.UseVisualStyleBackColor = True
        '
        'cmdEnd
        '
        Me.cmdEnd.Location = New System.Drawing.Point(471, 13)
        Me.cmdEnd.Name = "cmdEnd"
        Me.cmdEnd.Size = New System.Drawing.Size(100, 30)
        Me.cmdEnd.TabIndex = 33
        Me.cmdEnd.Text = "Beenden"
        Me.cmdEnd.UseVisualStyleBackColor = True
        '
        'lblRemark
        '
        Me.lblRemark.AutoSize = True
        Me.lblRemark.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRemark.Location = New System.Drawing.Point(70, 89)
        Me.lblRemark.Name = "lblRemark"
        Me.lblRemark.Size = New System.Drawing.Size(238, 18)
        Me.lblRemark.TabIndex = 35
        Me.lblRemark.Text = "Die original Datei bleibt unverändert"
        '
        'Label
        '
        Me.Label.AutoSize = True
        Me.Label.Location = New System.Drawing.Point(421, 199)
        Me.Label.Name = "Label"
        Me.Label.Size = New System.Drawing.Size(59, 13)
        Me.Label.TabIndex = 36
        Me.Label.Text = "_destroyed"
        '
        'chkShowAfterGenerate
        '
        Me.chkShowAfterGenerate.AutoSize = True
        Me.chkShowAfterGenerate.Location = New System.Drawing.Point(10, 220)
        Me.chkShowAfterGenerate.Name = "chkShowAfterGenerate"
        Me.chkShowAfterGenerate.Size = New System.Drawing.Size(235, 17)
        Me.chkShowAfterGenerate.TabIndex = 37
        Me.chkShowAfterGenerate.Text = "Zerstörtes Teil nach dem Erstellen anzeigen "
        Me.chkShowAfterGenerate.UseVisualStyleBackColor = True
        '
        'pbTip
        '
        Me.pbTip.Image = CType(resources.GetObject("pbTip.Image"), System.Drawing.Image)
        Me.pbTip.Location = New System.Drawing.Point(10, 76)
        Me.pbTip.Name = "pbTip"
        Me.pbTip.Size = New System.Drawing.Size(48, 48)
        Me.pbTip.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pbTip.TabIndex = 34
        Me.pbTip.TabStop = False
        '
        'cmdGetPath
        '
        Me.cmdGetPath.Image = My.Resources.Resources.Folder_16x16
        Me.cmdGetPath.Location = New System.Drawing.Point(496, 151)
        Me.cmdGetPath.Name = "cmdGetPath"
        Me.cmdGetPath.Size = New System.Drawing.Size(75, 23)
        Me.cmdGetPath.TabIndex = 32
        Me.cmdGetPath.UseVisualStyleBackColor = True
        '
        'cmdGetOldName
        '
        Me.cmdGetOldName.Image = CType(resources.GetObject("cmdGetOldName.Image"), System.Drawing.Image)
        Me.cmdGetOldName.Location = New System.Drawing.Point(496, 192)
        Me.cmdGetOldName.Name = "cmdGetOldName"
        Me.cmdGetOldName.Size = New System.Drawing.Size(75, 23)
        Me.cmdGetOldName.TabIndex = 31
        Me.cmdGetOldName.UseVisualStyleBackColor = True
        '
        'pnlBottomFrame
        '
        Me.pnlBottomFrame.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.pnlBottomFrame.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlBottomFrame.Controls.Add(Me.btnBackToMenu)
        Me.pnlBottomFrame.Controls.Add(Me.cmdEnd)
        Me.pnlBottomFrame.Controls.Add(Me.cmdDestroyFile)
        Me.pnlBottomFrame.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlBottomFrame.Location = New System.Drawing.Point(0, 253)
        Me.pnlBottomFrame.Name = "pnlBottomFrame"
        Me.pnlBottomFrame.Size = New System.Drawing.Size(583, 55)
        Me.pnlBottomFrame.TabIndex = 38
        '
        'btnBackToMenu
        '
        Me.btnBackToMenu.Location = New System.Drawing.Point(12, 13)
        Me.btnBackToMenu.Name = "btnBackToMenu"
        Me.btnBackToMenu.Size = New System.Drawing.Size(100, 30)
        Me.btnBackToMenu.TabIndex = 39
        Me.btnBackToMenu.Text = "Zurück"
        Me.btnBackToMenu.UseVisualStyleBackColor = True
        '
        'frmPartDestroy
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(583, 308)
        Me.Controls.Add(Me.pnlBottomFrame)
        Me.Controls.Add(Me.chkShowAfterGenerate)
        Me.Controls.Add(Me.Label)
        Me.Controls.Add(Me.lblRemark)
        Me.Controls.Add(Me.pbTip)
        Me.Controls.Add(Me.cmdGetPath)
        Me.Controls.Add(Me.cmdGetOldName)
        Me.Controls.Add(Me.lblSaveFolder)
        Me.Controls.Add(Me.lblFileName)
        Me.Controls.Add(Me.txtFileName)
        Me.Controls.Add(Me.txtFolderPath)
        Me.Controls.Add(Me.pnlTopPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "frmPartDestroy"
        Me.Text = "SWXHelper"
        Me.pnlTopPanel.ResumeLayout(False)
        Me.pnlTopPanel.PerformLayout()
        CType(Me.picSWXHelper, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbTip, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlBottomFrame.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pnlTopPanel As Panel
    Friend WithEvents lblHeadline As Label
    Friend WithEvents picSWXHelper As PictureBox
    Friend WithEvents txtFolderPath As TextBox
    Friend WithEvents txtFileName As TextBox
    Friend WithEvents lblFileName As Label
    Friend WithEvents lblSaveFolder As Label
    Friend WithEvents cmdDestroyFile As Button
    Friend WithEvents cmdGetOldName As Button
    Friend WithEvents cmdGetPath As Button
    Friend WithEvents cmdEnd As Button
    Friend WithEvents FolderBrowserDialog As FolderBrowserDialog
    Friend WithEvents pbTip As PictureBox
    Friend WithEvents lblRemark As Label
    Friend WithEvents Label As Label
    Friend WithEvents chkShowAfterGenerate As CheckBox
    Friend WithEvents pnlBottomFrame As Panel
    Friend WithEvents btnBackToMenu As Button
End Class
