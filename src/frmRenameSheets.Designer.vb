<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRenameSheets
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
        Me.pnlTopPanel = New System.Windows.Forms.Panel()
        Me.lblHeadline = New System.Windows.Forms.Label()
        Me.picSWXHelper = New System.Windows.Forms.PictureBox()
        Me.lblSelDelimiter = New System.Windows.Forms.Label()
        Me.cboSign = New System.Windows.Forms.ComboBox()
        Me.lblSelCustomProperty = New System.Windows.Forms.Label()
        Me.cboProperties = New System.Windows.Forms.ComboBox()
        Me.cmdRenameSheets = New System.Windows.Forms.Button()
        Me.cmdEnd = New System.Windows.Forms.Button()
        Me.bgwRenameSheets = New System.ComponentModel.BackgroundWorker()
        Me.bgwGetTheCustomProperties = New System.ComponentModel.BackgroundWorker()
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
        Me.pnlTopPanel.Name = "pnlTopPanel"
        Me.pnlTopPanel.Size = New System.Drawing.Size(484, 70)
        Me.pnlTopPanel.TabIndex = 44
        '
        'lblHeadline
        '
        Me.lblHeadline.AutoSize = True
        Me.lblHeadline.Font = New System.Drawing.Font("Verdana", 24.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeadline.ForeColor = System.Drawing.Color.White
        Me.lblHeadline.Location = New System.Drawing.Point(65, 15)
        Me.lblHeadline.Name = "lblHeadline"
        Me.lblHeadline.Size = New System.Drawing.Size(284, 38)
        Me.lblHeadline.TabIndex = 25
        Me.lblHeadline.Text = "RenameSheets"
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
        'lblSelDelimiter
        '
        Me.lblSelDelimiter.AutoSize = True
        Me.lblSelDelimiter.Location = New System.Drawing.Point(15, 89)
        Me.lblSelDelimiter.Name = "lblSelDelimiter"
        Me.lblSelDelimiter.Size = New System.Drawing.Size(135, 13)
        Me.lblSelDelimiter.TabIndex = 45
        Me.lblSelDelimiter.Text = "1. Wähle ein Trennzeichen"
        '
        'cboSign
        '
        Me.cboSign.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSign.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSign.FormattingEnabled = True
        Me.cboSign.Location = New System.Drawing.Point(18, 105)
        Me.cboSign.Name = "cboSign"
        Me.cboSign.Size = New System.Drawing.Size(71, 26)
        Me.cboSign.TabIndex = 46
        '
        'lblSelCustomProperty
        '
        Me.lblSelCustomProperty.AutoSize = True
        Me.lblSelCustomProperty.Location = New System.Drawing.Point(15, 144)
        Me.lblSelCustomProperty.Name = "lblSelCustomProperty"
        Me.lblSelCustomProperty.Size = New System.Drawing.Size(153, 13)
        Me.lblSelCustomProperty.TabIndex = 47
        Me.lblSelCustomProperty.Text = "2.Wähle eine Dateieigenschaft"
        '
        'cboProperties
        '
        Me.cboProperties.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboProperties.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboProperties.FormattingEnabled = True
        Me.cboProperties.Location = New System.Drawing.Point(18, 160)
        Me.cboProperties.Name = "cboProperties"
        Me.cboProperties.Size = New System.Drawing.Size(293, 26)
        Me.cboProperties.TabIndex = 48
        '
        'cmdRenameSheets
        '
        Me.cmdRenameSheets.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdRenameSheets.Location = New System.Drawing.Point(164, 11)
        Me.cmdRenameSheets.Name = "cmdRenameSheets"
        Me.cmdRenameSheets.Size = New System.Drawing.Size(200, 30)
        Me.cmdRenameSheets.TabIndex = 49
        Me.cmdRenameSheets.Text = "Blätter umbenennen"
        Me.cmdRenameSheets.UseVisualStyleBackColor = True
        '
        'cmdEnd
        '
        Me.cmdEnd.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdEnd.Location = New System.Drawing.Point(370, 11)
        Me.cmdEnd.Name = "cmdEnd"
        Me.cmdEnd.Size = New System.Drawing.Size(100, 30)
        Me.cmdEnd.TabIndex = 50
        Me.cmdEnd.Text = "Beenden"
        Me.cmdEnd.UseVisualStyleBackColor = True
        '
        'bgwRenameSheets
        '
        Me.bgwRenameSheets.WorkerReportsProgress = True
        Me.bgwRenameSheets.WorkerSupportsCancellation = True
        '
        'bgwGetTheCustomProperties
        '
        Me.bgwGetTheCustomProperties.WorkerReportsProgress = True
        Me.bgwGetTheCustomProperties.WorkerSupportsCancellation = True
        '
        'pnlBottomFrame
        '
        Me.pnlBottomFrame.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.pnlBottomFrame.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlBottomFrame.Controls.Add(Me.btnBackToMenu)
        Me.pnlBottomFrame.Controls.Add(Me.cmdEnd)
        Me.pnlBottomFrame.Controls.Add(Me.cmdRenameSheets)
        Me.pnlBottomFrame.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlBottomFrame.Location = New System.Drawing.Point(0, 206)
        Me.pnlBottomFrame.Name = "pnlBottomFrame"
        Me.pnlBottomFrame.Size = New System.Drawing.Size(484, 55)
        Me.pnlBottomFrame.TabIndex = 51
        '
        'btnBackToMenu
        '
        Me.btnBackToMenu.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnBackToMenu.Location = New System.Drawing.Point(12, 11)
        Me.btnBackToMenu.Name = "btnBackToMenu"
        Me.btnBackToMenu.Size = New System.Drawing.Size(100, 30)
        Me.btnBackToMenu.TabIndex = 52
        Me.btnBackToMenu.Text = "Zurück"
        Me.btnBackToMenu.UseVisualStyleBackColor = True
        '
        'frmRenameSheets
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(484, 261)
        Me.Controls.Add(Me.pnlBottomFrame)
        Me.Controls.Add(Me.cboProperties)
        Me.Controls.Add(Me.lblSelCustomProperty)
        Me.Controls.Add(Me.cboSign)
        Me.Controls.Add(Me.lblSelDelimiter)
        Me.Controls.Add(Me.pnlTopPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "frmRenameSheets"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "SWXHelper"
        Me.pnlTopPanel.ResumeLayout(False)
        Me.pnlTopPanel.PerformLayout()
        CType(Me.picSWXHelper, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlBottomFrame.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents pnlTopPanel As Panel
    Friend WithEvents lblHeadline As Label
    Friend WithEvents picSWXHelper As PictureBox
    Friend WithEvents lblSelDelimiter As Label
    Friend WithEvents cboSign As ComboBox
    Friend WithEvents lblSelCustomProperty As Label
    Friend WithEvents cboProperties As ComboBox
    Friend WithEvents cmdRenameSheets As Button
    Friend WithEvents cmdEnd As Button
    Friend WithEvents bgwRenameSheets As System.ComponentModel.BackgroundWorker
    Friend WithEvents bgwGetTheCustomProperties As System.ComponentModel.BackgroundWorker
    Friend WithEvents pnlBottomFrame As Panel
    Friend WithEvents btnBackToMenu As Button
End Class
