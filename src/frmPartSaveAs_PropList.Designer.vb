<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmPartSaveAs_PropList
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
        Me.pnlTopPanel = New System.Windows.Forms.Panel()
        Me.lblHeadline = New System.Windows.Forms.Label()
        Me.picSWXHelper = New System.Windows.Forms.PictureBox()
        Me.pnlBottomFrame = New System.Windows.Forms.Panel()
        Me.btnBackToMenu = New System.Windows.Forms.Button()
        Me.cmdEnd = New System.Windows.Forms.Button()
        Me.cmdSaveFiles = New System.Windows.Forms.Button()
        Me.dgvProperties = New System.Windows.Forms.DataGridView()
        Me.lblDoubleStateMessage = New System.Windows.Forms.Label()
        Me.lblFoundEmptyField = New System.Windows.Forms.Label()
        Me.lblFileProtection = New System.Windows.Forms.Label()
        Me.pbFileProtection = New System.Windows.Forms.PictureBox()
        Me.pbPropsWithoutValues = New System.Windows.Forms.PictureBox()
        Me.pbDoubleState = New System.Windows.Forms.PictureBox()
        Me.gbViewOptions = New System.Windows.Forms.GroupBox()
        Me.rbCells = New System.Windows.Forms.RadioButton()
        Me.rbFill = New System.Windows.Forms.RadioButton()
        Me.pnlTopPanel.SuspendLayout()
        CType(Me.picSWXHelper, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlBottomFrame.SuspendLayout()
        CType(Me.dgvProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbFileProtection, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbPropsWithoutValues, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbDoubleState, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbViewOptions.SuspendLayout()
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
        Me.pnlTopPanel.TabIndex = 21
        '
        'lblHeadline
        '
        Me.lblHeadline.AutoSize = True
        Me.lblHeadline.Font = New System.Drawing.Font("Verdana", 24.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeadline.ForeColor = System.Drawing.Color.White
        Me.lblHeadline.Location = New System.Drawing.Point(65, 15)
        Me.lblHeadline.Name = "lblHeadline"
        Me.lblHeadline.Size = New System.Drawing.Size(222, 38)
        Me.lblHeadline.TabIndex = 25
        Me.lblHeadline.Text = "PartSaveAs"
        '
        'picSWXHelper
        '
        Me.picSWXHelper.Image = Global.SWXHelper.My.Resources.Resources.screwdriver_1294338_12801
        Me.picSWXHelper.Location = New System.Drawing.Point(9, 11)
        Me.picSWXHelper.Name = "picSWXHelper"
        Me.picSWXHelper.Size = New System.Drawing.Size(48, 48)
        Me.picSWXHelper.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picSWXHelper.TabIndex = 1
        Me.picSWXHelper.TabStop = False
        '
        'pnlBottomFrame
        '
        Me.pnlBottomFrame.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.pnlBottomFrame.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlBottomFrame.Controls.Add(Me.btnBackToMenu)
        Me.pnlBottomFrame.Controls.Add(Me.cmdEnd)
        Me.pnlBottomFrame.Controls.Add(Me.cmdSaveFiles)
        Me.pnlBottomFrame.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlBottomFrame.Location = New System.Drawing.Point(0, 456)
        Me.pnlBottomFrame.Name = "pnlBottomFrame"
        Me.pnlBottomFrame.Size = New System.Drawing.Size(784, 55)
        Me.pnlBottomFrame.TabIndex = 121
        '
        'btnBackToMenu
        '
        Me.btnBackToMenu.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnBackToMenu.Location = New System.Drawing.Point(12, 13)
        Me.btnBackToMenu.Name = "btnBackToMenu"
        Me.btnBackToMenu.Size = New System.Drawing.Size(100, 30)
        Me.btnBackToMenu.TabIndex = 35
        Me.btnBackToMenu.Text = "Zurück"
        Me.btnBackToMenu.UseVisualStyleBackColor = True
        '
        'cmdEnd
        '
        Me.cmdEnd.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdEnd.Location = New System.Drawing.Point(671, 13)
        Me.cmdEnd.Name = "cmdEnd"
        Me.cmdEnd.Size = New System.Drawing.Size(100, 30)
        Me.cmdEnd.TabIndex = 34
        Me.cmdEnd.Text = "Beenden"
        Me.cmdEnd.UseVisualStyleBackColor = True
        '
        'cmdSaveFiles
        '
        Me.cmdSaveFiles.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSaveFiles.Location = New System.Drawing.Point(465, 13)
        Me.cmdSaveFiles.Name = "cmdSaveFiles"
        Me.cmdSaveFiles.Size = New System.Drawing.Size(200, 30)
        Me.cmdSaveFiles.TabIndex = 33
        Me.cmdSaveFiles.Text = "Dateien speichern"
        Me.cmdSaveFiles.UseVisualStyleBackColor = True
        '
        'dgvProperties
        '
        Me.dgvProperties.AllowUserToAddRows = False
        Me.dgvProperties.AllowUserToDeleteRows = False
        Me.dgvProperties.AllowUserToResizeRows = False
        Me.dgvProperties.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvProperties.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.dgvProperties.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvProperties.Location = New System.Drawing.Point(13, 122)
        Me.dgvProperties.Name = "dgvProperties"
        Me.dgvProperties.RowHeadersVisible = False
        Me.dgvProperties.Size = New System.Drawing.Size(755, 219)
        Me.dgvProperties.TabIndex = 122
        '
        'lblDoubleStateMessage
        '
        Me.lblDoubleStateMessage.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblDoubleStateMessage.AutoSize = True
        Me.lblDoubleStateMessage.Location = New System.Drawing.Point(43, 358)
        Me.lblDoubleStateMessage.Name = "lblDoubleStateMessage"
        Me.lblDoubleStateMessage.Size = New System.Drawing.Size(181, 13)
        Me.lblDoubleStateMessage.TabIndex = 124
        Me.lblDoubleStateMessage.Text = "Es wurden doppelte Werte gefunden"
        '
        'lblFoundEmptyField
        '
        Me.lblFoundEmptyField.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblFoundEmptyField.AutoSize = True
        Me.lblFoundEmptyField.Location = New System.Drawing.Point(43, 388)
        Me.lblFoundEmptyField.Name = "lblFoundEmptyField"
        Me.lblFoundEmptyField.Size = New System.Drawing.Size(229, 13)
        Me.lblFoundEmptyField.TabIndex = 126
        Me.lblFoundEmptyField.Text = "Es wurden Eigenschaften ohne Wert gefunden"
        '
        'lblFileProtection
        '
        Me.lblFileProtection.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblFileProtection.AutoSize = True
        Me.lblFileProtection.Location = New System.Drawing.Point(43, 418)
        Me.lblFileProtection.Name = "lblFileProtection"
        Me.lblFileProtection.Size = New System.Drawing.Size(307, 13)
        Me.lblFileProtection.TabIndex = 128
        Me.lblFileProtection.Text = "Die Datei ist schreibgeschützt und kann nicht verändert werden"
        '
        'pbFileProtection
        '
        Me.pbFileProtection.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.pbFileProtection.Location = New System.Drawing.Point(13, 412)
        Me.pbFileProtection.Name = "pbFileProtection"
        Me.pbFileProtection.Size = New System.Drawing.Size(24, 24)
        Me.pbFileProtection.TabIndex = 127
        Me.pbFileProtection.TabStop = False
        '
        'pbPropsWithoutValues
        '
        Me.pbPropsWithoutValues.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.pbPropsWithoutValues.Location = New System.Drawing.Point(13, 382)
        Me.pbPropsWithoutValues.Name = "pbPropsWithoutValues"
        Me.pbPropsWithoutValues.Size = New System.Drawing.Size(24, 24)
        Me.pbPropsWithoutValues.TabIndex = 125
        Me.pbPropsWithoutValues.TabStop = False
        '
        'pbDoubleState
        '
        Me.pbDoubleState.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.pbDoubleState.Location = New System.Drawing.Point(13, 352)
        Me.pbDoubleState.Name = "pbDoubleState"
        Me.pbDoubleState.Size = New System.Drawing.Size(24, 24)
        Me.pbDoubleState.TabIndex = 123
        Me.pbDoubleState.TabStop = False
        '
        'gbViewOptions
        '
        Me.gbViewOptions.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbViewOptions.Controls.Add(Me.rbCells)
        Me.gbViewOptions.Controls.Add(Me.rbFill)
        Me.gbViewOptions.Location = New System.Drawing.Point(442, 347)
        Me.gbViewOptions.Name = "gbViewOptions"
        Me.gbViewOptions.Size = New System.Drawing.Size(326, 57)
        Me.gbViewOptions.TabIndex = 129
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
        'frmPartSaveAs_PropList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(784, 511)
        Me.Controls.Add(Me.gbViewOptions)
        Me.Controls.Add(Me.lblFileProtection)
        Me.Controls.Add(Me.pbFileProtection)
        Me.Controls.Add(Me.lblFoundEmptyField)
        Me.Controls.Add(Me.pbPropsWithoutValues)
        Me.Controls.Add(Me.lblDoubleStateMessage)
        Me.Controls.Add(Me.pbDoubleState)
        Me.Controls.Add(Me.dgvProperties)
        Me.Controls.Add(Me.pnlBottomFrame)
        Me.Controls.Add(Me.pnlTopPanel)
        Me.MinimumSize = New System.Drawing.Size(800, 550)
        Me.Name = "frmPartSaveAs_PropList"
        Me.ShowIcon = False
        Me.Text = "SWXHelper"
        Me.pnlTopPanel.ResumeLayout(False)
        Me.pnlTopPanel.PerformLayout()
        CType(Me.picSWXHelper, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlBottomFrame.ResumeLayout(False)
        CType(Me.dgvProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbFileProtection, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbPropsWithoutValues, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbDoubleState, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbViewOptions.ResumeLayout(False)
        Me.gbViewOptions.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents pnlTopPanel As Panel
    Friend WithEvents lblHeadline As Label
    Friend WithEvents picSWXHelper As PictureBox
    Friend WithEvents pnlBottomFrame As Panel
    Friend WithEvents btnBackToMenu As Button
    Friend WithEvents cmdEnd As Button
    Friend WithEvents cmdSaveFiles As Button
    Friend WithEvents dgvProperties As DataGridView
    Friend WithEvents pbDoubleState As PictureBox
    Friend WithEvents lblDoubleStateMessage As Label
    Friend WithEvents pbPropsWithoutValues As PictureBox
    Friend WithEvents lblFoundEmptyField As Label
    Friend WithEvents pbFileProtection As PictureBox
    Friend WithEvents lblFileProtection As Label
    Friend WithEvents gbViewOptions As GroupBox
    Friend WithEvents rbCells As RadioButton
    Friend WithEvents rbFill As RadioButton
End Class
