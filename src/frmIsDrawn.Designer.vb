<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmIsDrawn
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
        Me.gbBOM = New System.Windows.Forms.GroupBox()
        Me.lblBOM = New System.Windows.Forms.Label()
        Me.cmbBOM = New System.Windows.Forms.ComboBox()
        Me.dgvBOM = New System.Windows.Forms.DataGridView()
        Me.btnEnd = New System.Windows.Forms.Button()
        Me.bgwLoadDrawingInfos = New System.ComponentModel.BackgroundWorker()
        Me.txtLegende = New System.Windows.Forms.TextBox()
        Me.gbViewOptions = New System.Windows.Forms.GroupBox()
        Me.rbCells = New System.Windows.Forms.RadioButton()
        Me.rbFill = New System.Windows.Forms.RadioButton()
        Me.pnlBottomFrame = New System.Windows.Forms.Panel()
        Me.btnBackToMenu = New System.Windows.Forms.Button()
        Me.pnlTopPanel.SuspendLayout()
        CType(Me.picSWXHelper, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbBOM.SuspendLayout()
        CType(Me.dgvBOM, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbViewOptions.SuspendLayout()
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
        Me.pnlTopPanel.Size = New System.Drawing.Size(784, 70)
        Me.pnlTopPanel.TabIndex = 20
        '
        'lblHeadline
        '
        Me.lblHeadline.AutoSize = True
        Me.lblHeadline.Font = New System.Drawing.Font("Verdana", 24.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeadline.ForeColor = System.Drawing.Color.White
        Me.lblHeadline.Location = New System.Drawing.Point(65, 15)
        Me.lblHeadline.Name = "lblHeadline"
        Me.lblHeadline.Size = New System.Drawing.Size(171, 38)
        Me.lblHeadline.TabIndex = 25
        Me.lblHeadline.Text = "IsDrawn"
        '
        'picSWXHelper
        '
        Me.picSWXHelper.Image = My.Resources.Resources.screwdriver_1294338_1280
        Me.picSWXHelper.Location = New System.Drawing.Point(9, 11)
        Me.picSWXHelper.Name = "picSWXHelper"
        Me.picSWXHelper.Size = New System.Drawing.Size(48, 48)
        Me.picSWXHelper.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picSWXHelper.TabIndex = 1
        Me.picSWXHelper.TabStop = False
        '
        'gbBOM
        '
        Me.gbBOM.Controls.Add(Me.lblBOM)
        Me.gbBOM.Controls.Add(Me.cmbBOM)
        Me.gbBOM.Location = New System.Drawing.Point(12, 87)
        Me.gbBOM.Name = "gbBOM"
        Me.gbBOM.Size = New System.Drawing.Size(428, 57)
        Me.gbBOM.TabIndex = 21
        Me.gbBOM.TabStop = False
        Me.gbBOM.Text = "Stückliste"
        '
        'lblBOM
        '
        Me.lblBOM.AutoSize = True
        Me.lblBOM.Location = New System.Drawing.Point(42, 27)
        Me.lblBOM.Name = "lblBOM"
        Me.lblBOM.Size = New System.Drawing.Size(183, 13)
        Me.lblBOM.TabIndex = 1
        Me.lblBOM.Text = "Wähle die zu prüfende Stückliste aus"
        '
        'cmbBOM
        '
        Me.cmbBOM.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBOM.FormattingEnabled = True
        Me.cmbBOM.Location = New System.Drawing.Point(263, 23)
        Me.cmbBOM.Name = "cmbBOM"
        Me.cmbBOM.Size = New System.Drawing.Size(150, 21)
        Me.cmbBOM.TabIndex = 0
        '
        'dgvBOM
        '
        Me.dgvBOM.AllowUserToAddRows = False
        Me.dgvBOM.AllowUserToDeleteRows = False
        Me.dgvBOM.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.dgvBOM.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvBOM.ColumnHeadersVisible = False
        Me.dgvBOM.Location = New System.Drawing.Point(12, 150)
        Me.dgvBOM.Name = "dgvBOM"
        Me.dgvBOM.ReadOnly = True
        Me.dgvBOM.Size = New System.Drawing.Size(760, 283)
        Me.dgvBOM.TabIndex = 22
        '
        'btnEnd
        '
        Me.btnEnd.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEnd.Location = New System.Drawing.Point(671, 12)
        Me.btnEnd.Name = "btnEnd"
        Me.btnEnd.Size = New System.Drawing.Size(100, 30)
        Me.btnEnd.TabIndex = 23
        Me.btnEnd.Text = "Beenden"
        Me.btnEnd.UseVisualStyleBackColor = True
        '
        'bgwLoadDrawingInfos
        '
        Me.bgwLoadDrawingInfos.WorkerReportsProgress = True
        Me.bgwLoadDrawingInfos.WorkerSupportsCancellation = True
        '
        'txtLegende
        '
        Me.txtLegende.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtLegende.BackColor = System.Drawing.Color.LightGreen
        Me.txtLegende.Location = New System.Drawing.Point(12, 439)
        Me.txtLegende.Name = "txtLegende"
        Me.txtLegende.ReadOnly = True
        Me.txtLegende.Size = New System.Drawing.Size(200, 20)
        Me.txtLegende.TabIndex = 24
        Me.txtLegende.Text = "Ansicht gefunden"
        Me.txtLegende.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'gbViewOptions
        '
        Me.gbViewOptions.Controls.Add(Me.rbCells)
        Me.gbViewOptions.Controls.Add(Me.rbFill)
        Me.gbViewOptions.Location = New System.Drawing.Point(446, 87)
        Me.gbViewOptions.Name = "gbViewOptions"
        Me.gbViewOptions.Size = New System.Drawing.Size(326, 57)
        Me.gbViewOptions.TabIndex = 25
        Me.gbViewOptions.TabStop = False
        Me.gbViewOptions.Text = "Darstellung"
        '
        'rbCells
        '
        Me.rbCells.AutoSize = True
        Me.rbCells.Checked = True
        Me.rbCells.Location = New System.Drawing.Point(21, 25)
        Me.rbCells.Name = "rbCells"
        Me.rbCells.Size = New System.Drawing.Size(115, 17)
        Me.rbCells.TabIndex = 1
        Me.rbCells.TabStop = True
        Me.rbCells.Text = "an Inhalt anpassen"
        Me.rbCells.UseVisualStyleBackColor = True
        '
        'rbFill
        '
        Me.rbFill.AutoSize = True
        Me.rbFill.Location = New System.Drawing.Point(176, 24)
        Me.rbFill.Name = "rbFill"
        Me.rbFill.Size = New System.Drawing.Size(124, 17)
        Me.rbFill.TabIndex = 0
        Me.rbFill.Text = "an Fenster anpassen"
        Me.rbFill.UseVisualStyleBackColor = True
        '
        'pnlBottomFrame
        '
        Me.pnlBottomFrame.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.pnlBottomFrame.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlBottomFrame.Controls.Add(Me.btnBackToMenu)
        Me.pnlBottomFrame.Controls.Add(Me.btnEnd)
        Me.pnlBottomFrame.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlBottomFrame.Location = New System.Drawing.Point(0, 468)
        Me.pnlBottomFrame.Name = "pnlBottomFrame"
        Me.pnlBottomFrame.Size = New System.Drawing.Size(784, 55)
        Me.pnlBottomFrame.TabIndex = 26
        '
        'btnBackToMenu
        '
        Me.btnBackToMenu.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnBackToMenu.Location = New System.Drawing.Point(11, 12)
        Me.btnBackToMenu.Name = "btnBackToMenu"
        Me.btnBackToMenu.Size = New System.Drawing.Size(100, 30)
        Me.btnBackToMenu.TabIndex = 24
        Me.btnBackToMenu.Text = "Zurück"
        Me.btnBackToMenu.UseVisualStyleBackColor = True
        '
        'frmIsDrawn
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(784, 523)
        Me.Controls.Add(Me.pnlBottomFrame)
        Me.Controls.Add(Me.gbViewOptions)
        Me.Controls.Add(Me.txtLegende)
        Me.Controls.Add(Me.dgvBOM)
        Me.Controls.Add(Me.gbBOM)
        Me.Controls.Add(Me.pnlTopPanel)
        Me.MinimumSize = New System.Drawing.Size(800, 500)
        Me.Name = "frmIsDrawn"
        Me.ShowIcon = False
        Me.Text = "SWXHelper"
        Me.pnlTopPanel.ResumeLayout(False)
        Me.pnlTopPanel.PerformLayout()
        CType(Me.picSWXHelper, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbBOM.ResumeLayout(False)
        Me.gbBOM.PerformLayout()
        CType(Me.dgvBOM, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbViewOptions.ResumeLayout(False)
        Me.gbViewOptions.PerformLayout()
        Me.pnlBottomFrame.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents pnlTopPanel As Panel
    Friend WithEvents lblHeadline As Label
    Friend WithEvents picSWXHelper As PictureBox
    Friend WithEvents gbBOM As GroupBox
    Friend WithEvents lblBOM As Label
    Friend WithEvents cmbBOM As ComboBox
    Friend WithEvents dgvBOM As DataGridView
    Friend WithEvents btnEnd As Button
    Friend WithEvents bgwLoadDrawingInfos As System.ComponentModel.BackgroundWorker
    Friend WithEvents txtLegende As TextBox
    Friend WithEvents gbViewOptions As GroupBox
    Friend WithEvents rbCells As RadioButton
    Friend WithEvents rbFill As RadioButton
    Friend WithEvents pnlBottomFrame As Panel
    Friend WithEvents btnBackToMenu As Button
End Class
