<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDeletePartColors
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDeletePartColors))
        Me.pnlTopPanel = New System.Windows.Forms.Panel()
        Me.lblHeadline = New System.Windows.Forms.Label()
        Me.picSWXHelper = New System.Windows.Forms.PictureBox()
        Me.btnEnd = New System.Windows.Forms.Button()
        Me.btnDeleteColors = New System.Windows.Forms.Button()
        Me.chkRemoveFromFaces = New System.Windows.Forms.CheckBox()
        Me.chkRemoveFromFeatures = New System.Windows.Forms.CheckBox()
        Me.chkRemoveFromBody = New System.Windows.Forms.CheckBox()
        Me.lblDeleteFrom = New System.Windows.Forms.Label()
        Me.pbWarning = New System.Windows.Forms.PictureBox()
        Me.lblUserWarning = New System.Windows.Forms.Label()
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
        Me.pnlTopPanel.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.pnlTopPanel.Name = "pnlTopPanel"
        Me.pnlTopPanel.Size = New System.Drawing.Size(726, 104)
        Me.pnlTopPanel.TabIndex = 22
        '
        'lblHeadline
        '
        Me.lblHeadline.AutoSize = True
        Me.lblHeadline.Font = New System.Drawing.Font("Verdana", 24.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeadline.ForeColor = System.Drawing.Color.White
        Me.lblHeadline.Location = New System.Drawing.Point(98, 22)
        Me.lblHeadline.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblHeadline.Name = "lblHeadline"
        Me.lblHeadline.Size = New System.Drawing.Size(481, 59)
        Me.lblHeadline.TabIndex = 25
        Me.lblHeadline.Text = "DeletePartColors"
        '
        'picSWXHelper
        '
        Me.picSWXHelper.Image = CType(resources.GetObject("picSWXHelper.Image"), System.Drawing.Image)
        Me.picSWXHelper.Location = New System.Drawing.Point(14, 16)
        Me.picSWXHelper.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.picSWXHelper.Name = "picSWXHelper"
        Me.picSWXHelper.Size = New System.Drawing.Size(72, 72)
        Me.picSWXHelper.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picSWXHelper.TabIndex = 1
        Me.picSWXHelper.TabStop = False
        '
        'btnEnd
        '
        Me.btnEnd.Location = New System.Drawing.Point(558, 20)
        Me.btnEnd.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnEnd.Name = "btnEnd"
        Me.btnEnd.Size = New System.Drawing.Size(150, 45)
        Me.btnEnd.TabIndex = 35
        Me.btnEnd.Text = "Beenden"
        Me.btnEnd.UseVisualStyleBackColor = True
        '
        'btnDeleteColors
        '
        Me.btnDeleteColors.Location = New System.Drawing.Point(249, 20)
        Me.btnDeleteColors.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnDeleteColors.Name = "btnDeleteColors"
        Me.btnDeleteColors.Size = New System.Drawing.Size(300, 45)
        Me.btnDeleteColors.TabIndex = 34
        Me.btnDeleteColors.Text = "Farben löschen"
        Me.btnDeleteColors.UseVisualStyleBackColor = True
        '
        'chkRemoveFromFaces
        '
        Me.chkRemoveFromFaces.AutoSize = True
        Me.chkRemoveFromFaces.Location = New System.Drawing.Point(40, 244)
        Me.chkRemoveFromFaces.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.chkRemoveFromFaces.Name = "chkRemoveFromFaces"
        Me.chkRemoveFromFaces.Size = New System.Drawing.Size(92, 24)
        Me.chkRemoveFromFaces.TabIndex = 36
        Me.chkRemoveFromFaces.Text = "Flächen"
        Me.chkRemoveFromFaces.UseVisualStyleBackColor = True
        '
        'chkRemoveFromFeatures
        '
        Me.chkRemoveFromFeatures.AutoSize = True
        Me.chkRemoveFromFeatures.Location = New System.Drawing.Point(190, 244)
        Me.chkRemoveFromFeatures.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.chkRemoveFromFeatures.Name = "chkRemoveFromFeatures"
        Me.chkRemoveFromFeatures.Size = New System.Drawing.Size(91, 24)
        Me.chkRemoveFromFeatures.TabIndex = 37
        Me.chkRemoveFromFeatures.Text = "Feature"
        Me.chkRemoveFromFeatures.UseVisualStyleBackColor = True
        '
        'chkRemoveFromBody
        '
        Me.chkRemoveFromBody.AutoSize = True
        Me.chkRemoveFromBody.Location = New System.Drawing.Point(340, 244)
        Me.chkRemoveFromBody.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.chkRemoveFromBody.Name = "chkRemoveFromBody"
        Me.chkRemoveFromBody.Size = New System.Drawing.Size(82, 24)
        Me.chkRemoveFromBody.TabIndex = 38
        Me.chkRemoveFromBody.Text = "Körper"
        Me.chkRemoveFromBody.UseVisualStyleBackColor = True
        '
        'lblDeleteFrom
        '
        Me.lblDeleteFrom.AutoSize = True
        Me.lblDeleteFrom.Location = New System.Drawing.Point(36, 207)
        Me.lblDeleteFrom.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblDeleteFrom.Name = "lblDeleteFrom"
        Me.lblDeleteFrom.Size = New System.Drawing.Size(184, 20)
        Me.lblDeleteFrom.TabIndex = 39
        Me.lblDeleteFrom.Text = "Entferne die Farben von:"
        '
        'pbWarning
        '
        Me.pbWarning.Image = CType(resources.GetObject("pbWarning.Image"), System.Drawing.Image)
        Me.pbWarning.Location = New System.Drawing.Point(40, 150)
        Me.pbWarning.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.pbWarning.Name = "pbWarning"
        Me.pbWarning.Size = New System.Drawing.Size(24, 24)
        Me.pbWarning.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pbWarning.TabIndex = 40
        Me.pbWarning.TabStop = False
        '
        'lblUserWarning
        '
        Me.lblUserWarning.AutoSize = True
        Me.lblUserWarning.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUserWarning.Location = New System.Drawing.Point(90, 150)
        Me.lblUserWarning.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblUserWarning.Name = "lblUserWarning"
        Me.lblUserWarning.Size = New System.Drawing.Size(379, 25)
        Me.lblUserWarning.TabIndex = 41
        Me.lblUserWarning.Text = "Die Farben werden unwiderruflich gelöscht"
        '
        'pnlBottomFrame
        '
        Me.pnlBottomFrame.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.pnlBottomFrame.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlBottomFrame.Controls.Add(Me.btnBackToMenu)
        Me.pnlBottomFrame.Controls.Add(Me.btnDeleteColors)
        Me.pnlBottomFrame.Controls.Add(Me.btnEnd)
        Me.pnlBottomFrame.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlBottomFrame.Location = New System.Drawing.Point(0, 310)
        Me.pnlBottomFrame.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.pnlBottomFrame.Name = "pnlBottomFrame"
        Me.pnlBottomFrame.Size = New System.Drawing.Size(726, 82)
        Me.pnlBottomFrame.TabIndex = 42
        '
        'btnBackToMenu
        '
        Me.btnBackToMenu.Location = New System.Drawing.Point(18, 20)
        Me.btnBackToMenu.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnBackToMenu.Name = "btnBackToMenu"
        Me.btnBackToMenu.Size = New System.Drawing.Size(150, 45)
        Me.btnBackToMenu.TabIndex = 36
        Me.btnBackToMenu.Text = "Zurück"
        Me.btnBackToMenu.UseVisualStyleBackColor = True
        '
        'frmDeletePartColors
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(144.0!, 144.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(726, 392)
        Me.Controls.Add(Me.pnlBottomFrame)
        Me.Controls.Add(Me.lblUserWarning)
        Me.Controls.Add(Me.pbWarning)
        Me.Controls.Add(Me.lblDeleteFrom)
        Me.Controls.Add(Me.chkRemoveFromBody)
        Me.Controls.Add(Me.chkRemoveFromFeatures)
        Me.Controls.Add(Me.chkRemoveFromFaces)
        Me.Controls.Add(Me.pnlTopPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.MaximizeBox = False
        Me.Name = "frmDeletePartColors"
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
    Friend WithEvents btnEnd As Button
    Friend WithEvents btnDeleteColors As Button
    Friend WithEvents chkRemoveFromFaces As CheckBox
    Friend WithEvents chkRemoveFromFeatures As CheckBox
    Friend WithEvents chkRemoveFromBody As CheckBox
    Friend WithEvents lblDeleteFrom As Label
    Friend WithEvents pbWarning As PictureBox
    Friend WithEvents lblUserWarning As Label
    Friend WithEvents pnlBottomFrame As Panel
    Friend WithEvents btnBackToMenu As Button
End Class
