<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmSettings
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

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.pnlTopPanel = New System.Windows.Forms.Panel()
        Me.lblHeadline = New System.Windows.Forms.Label()
        Me.picSWXHelper = New System.Windows.Forms.PictureBox()
        Me.TabCategorie = New System.Windows.Forms.TabControl()
        Me.TabPageGeneral = New System.Windows.Forms.TabPage()
        Me.gbLanguage = New System.Windows.Forms.GroupBox()
        Me.cmbLanguage = New System.Windows.Forms.ComboBox()
        Me.lblSelectLanguage = New System.Windows.Forms.Label()
        Me.gbRemoveFromRegistry = New System.Windows.Forms.GroupBox()
        Me.btnRemoveReg = New System.Windows.Forms.Button()
        Me.lblDeleteInstruction = New System.Windows.Forms.Label()
        Me.TabPagePart = New System.Windows.Forms.TabPage()
        Me.btnShowAllFeatures1 = New System.Windows.Forms.Button()
        Me.btnHideAllFeatures1 = New System.Windows.Forms.Button()
        Me.lblVisibilityNote1 = New System.Windows.Forms.Label()
        Me.TabPageAssembly = New System.Windows.Forms.TabPage()
        Me.btnShowAllFeatures2 = New System.Windows.Forms.Button()
        Me.btnHideAllFeatures2 = New System.Windows.Forms.Button()
        Me.lblVisibilityNote2 = New System.Windows.Forms.Label()
        Me.TabPageDrawing = New System.Windows.Forms.TabPage()
        Me.btnShowAllFeatures3 = New System.Windows.Forms.Button()
        Me.btnHideAllFeatures3 = New System.Windows.Forms.Button()
        Me.lblVisibilityNote3 = New System.Windows.Forms.Label()
        Me.btnEnd = New System.Windows.Forms.Button()
        Me.btnApply = New System.Windows.Forms.Button()
        Me.btnError = New System.Windows.Forms.Button()
        Me.pnlTopPanel.SuspendLayout()
        CType(Me.picSWXHelper, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabCategorie.SuspendLayout()
        Me.TabPageGeneral.SuspendLayout()
        Me.gbLanguage.SuspendLayout()
        Me.gbRemoveFromRegistry.SuspendLayout()
        Me.TabPagePart.SuspendLayout()
        Me.TabPageAssembly.SuspendLayout()
        Me.TabPageDrawing.SuspendLayout()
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
        Me.pnlTopPanel.Size = New System.Drawing.Size(980, 87)
        Me.pnlTopPanel.TabIndex = 22
        '
        'lblHeadline
        '
        Me.lblHeadline.AutoSize = True
        Me.lblHeadline.Font = New System.Drawing.Font("Verdana", 24.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeadline.ForeColor = System.Drawing.Color.White
        Me.lblHeadline.Location = New System.Drawing.Point(81, 19)
        Me.lblHeadline.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblHeadline.Name = "lblHeadline"
        Me.lblHeadline.Size = New System.Drawing.Size(329, 48)
        Me.lblHeadline.TabIndex = 25
        Me.lblHeadline.Text = "Einstellungen"
        '
        'picSWXHelper
        '
        Me.picSWXHelper.Image = Global.SWXHelper.My.Resources.Resources.screwdriver_1294338_12801
        Me.picSWXHelper.Location = New System.Drawing.Point(11, 14)
        Me.picSWXHelper.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.picSWXHelper.Name = "picSWXHelper"
        Me.picSWXHelper.Size = New System.Drawing.Size(60, 60)
        Me.picSWXHelper.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picSWXHelper.TabIndex = 1
        Me.picSWXHelper.TabStop = False
        '
        'TabCategorie
        '
        Me.TabCategorie.Controls.Add(Me.TabPageGeneral)
        Me.TabCategorie.Controls.Add(Me.TabPagePart)
        Me.TabCategorie.Controls.Add(Me.TabPageAssembly)
        Me.TabCategorie.Controls.Add(Me.TabPageDrawing)
        Me.TabCategorie.Location = New System.Drawing.Point(15, 116)
        Me.TabCategorie.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TabCategorie.Name = "TabCategorie"
        Me.TabCategorie.SelectedIndex = 0
        Me.TabCategorie.Size = New System.Drawing.Size(950, 400)
        Me.TabCategorie.TabIndex = 23
        '
        'TabPageGeneral
        '
        Me.TabPageGeneral.AutoScroll = True
        Me.TabPageGeneral.Controls.Add(Me.btnError)
        Me.TabPageGeneral.Controls.Add(Me.gbLanguage)
        Me.TabPageGeneral.Controls.Add(Me.gbRemoveFromRegistry)
        Me.TabPageGeneral.Location = New System.Drawing.Point(4, 25)
        Me.TabPageGeneral.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TabPageGeneral.Name = "TabPageGeneral"
        Me.TabPageGeneral.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TabPageGeneral.Size = New System.Drawing.Size(942, 371)
        Me.TabPageGeneral.TabIndex = 0
        Me.TabPageGeneral.Text = "Allgemein"
        Me.TabPageGeneral.UseVisualStyleBackColor = True
        '
        'gbLanguage
        '
        Me.gbLanguage.Controls.Add(Me.cmbLanguage)
        Me.gbLanguage.Controls.Add(Me.lblSelectLanguage)
        Me.gbLanguage.Location = New System.Drawing.Point(8, 38)
        Me.gbLanguage.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.gbLanguage.Name = "gbLanguage"
        Me.gbLanguage.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.gbLanguage.Size = New System.Drawing.Size(925, 78)
        Me.gbLanguage.TabIndex = 1
        Me.gbLanguage.TabStop = False
        Me.gbLanguage.Text = "Sprache"
        '
        'cmbLanguage
        '
        Me.cmbLanguage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLanguage.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbLanguage.FormattingEnabled = True
        Me.cmbLanguage.Location = New System.Drawing.Point(761, 26)
        Me.cmbLanguage.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cmbLanguage.Name = "cmbLanguage"
        Me.cmbLanguage.Size = New System.Drawing.Size(124, 32)
        Me.cmbLanguage.TabIndex = 32
        '
        'lblSelectLanguage
        '
        Me.lblSelectLanguage.AutoSize = True
        Me.lblSelectLanguage.Location = New System.Drawing.Point(46, 35)
        Me.lblSelectLanguage.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblSelectLanguage.Name = "lblSelectLanguage"
        Me.lblSelectLanguage.Size = New System.Drawing.Size(239, 17)
        Me.lblSelectLanguage.TabIndex = 0
        Me.lblSelectLanguage.Text = "Wähle die Sprache des SWXHelpers"
        '
        'gbRemoveFromRegistry
        '
        Me.gbRemoveFromRegistry.Controls.Add(Me.btnRemoveReg)
        Me.gbRemoveFromRegistry.Controls.Add(Me.lblDeleteInstruction)
        Me.gbRemoveFromRegistry.Location = New System.Drawing.Point(8, 135)
        Me.gbRemoveFromRegistry.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.gbRemoveFromRegistry.Name = "gbRemoveFromRegistry"
        Me.gbRemoveFromRegistry.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.gbRemoveFromRegistry.Size = New System.Drawing.Size(925, 126)
        Me.gbRemoveFromRegistry.TabIndex = 0
        Me.gbRemoveFromRegistry.TabStop = False
        Me.gbRemoveFromRegistry.Text = "SWXHelper aus der Registry entfernen"
        '
        'btnRemoveReg
        '
        Me.btnRemoveReg.Location = New System.Drawing.Point(636, 48)
        Me.btnRemoveReg.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnRemoveReg.Name = "btnRemoveReg"
        Me.btnRemoveReg.Size = New System.Drawing.Size(250, 38)
        Me.btnRemoveReg.TabIndex = 123
        Me.btnRemoveReg.Text = "Registry Einträge entfernen"
        Me.btnRemoveReg.UseVisualStyleBackColor = True
        '
        'lblDeleteInstruction
        '
        Me.lblDeleteInstruction.AutoSize = True
        Me.lblDeleteInstruction.Location = New System.Drawing.Point(46, 35)
        Me.lblDeleteInstruction.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblDeleteInstruction.Name = "lblDeleteInstruction"
        Me.lblDeleteInstruction.Size = New System.Drawing.Size(391, 68)
        Me.lblDeleteInstruction.TabIndex = 0
        Me.lblDeleteInstruction.Text = "Um den SWXHelper komplett von Ihrem System zu entfernen" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1. Entferne alle Registry Einträge" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2. Sch" &
    "ließe SOLIDWORKS" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "3. Lösche den gesamten Ordner des SWXHelpers"
        '
        'TabPagePart
        '
        Me.TabPagePart.AutoScroll = True
        Me.TabPagePart.Controls.Add(Me.btnShowAllFeatures1)
        Me.TabPagePart.Controls.Add(Me.btnHideAllFeatures1)
        Me.TabPagePart.Controls.Add(Me.lblVisibilityNote1)
        Me.TabPagePart.Location = New System.Drawing.Point(4, 25)
        Me.TabPagePart.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TabPagePart.Name = "TabPagePart"
        Me.TabPagePart.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TabPagePart.Size = New System.Drawing.Size(942, 371)
        Me.TabPagePart.TabIndex = 1
        Me.TabPagePart.Text = "Teil"
        Me.TabPagePart.UseVisualStyleBackColor = True
        '
        'btnShowAllFeatures1
        '
        Me.btnShowAllFeatures1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnShowAllFeatures1.Location = New System.Drawing.Point(438, 75)
        Me.btnShowAllFeatures1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnShowAllFeatures1.Name = "btnShowAllFeatures1"
        Me.btnShowAllFeatures1.Size = New System.Drawing.Size(375, 75)
        Me.btnShowAllFeatures1.TabIndex = 8
        Me.btnShowAllFeatures1.Text = "Alle anzeigen"
        Me.btnShowAllFeatures1.UseVisualStyleBackColor = True
        '
        'btnHideAllFeatures1
        '
        Me.btnHideAllFeatures1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnHideAllFeatures1.Location = New System.Drawing.Point(438, 158)
        Me.btnHideAllFeatures1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnHideAllFeatures1.Name = "btnHideAllFeatures1"
        Me.btnHideAllFeatures1.Size = New System.Drawing.Size(375, 75)
        Me.btnHideAllFeatures1.TabIndex = 7
        Me.btnHideAllFeatures1.Text = "Alle ausblenden"
        Me.btnHideAllFeatures1.UseVisualStyleBackColor = True
        '
        'lblVisibilityNote1
        '
        Me.lblVisibilityNote1.AutoSize = True
        Me.lblVisibilityNote1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVisibilityNote1.Location = New System.Drawing.Point(8, 12)
        Me.lblVisibilityNote1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblVisibilityNote1.Name = "lblVisibilityNote1"
        Me.lblVisibilityNote1.Size = New System.Drawing.Size(193, 25)
        Me.lblVisibilityNote1.TabIndex = 0
        Me.lblVisibilityNote1.Text = "Angezeigte Features"
        '
        'TabPageAssembly
        '
        Me.TabPageAssembly.AutoScroll = True
        Me.TabPageAssembly.Controls.Add(Me.btnShowAllFeatures2)
        Me.TabPageAssembly.Controls.Add(Me.btnHideAllFeatures2)
        Me.TabPageAssembly.Controls.Add(Me.lblVisibilityNote2)
        Me.TabPageAssembly.Location = New System.Drawing.Point(4, 25)
        Me.TabPageAssembly.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TabPageAssembly.Name = "TabPageAssembly"
        Me.TabPageAssembly.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TabPageAssembly.Size = New System.Drawing.Size(942, 371)
        Me.TabPageAssembly.TabIndex = 2
        Me.TabPageAssembly.Text = "Baugruppe"
        Me.TabPageAssembly.UseVisualStyleBackColor = True
        '
        'btnShowAllFeatures2
        '
        Me.btnShowAllFeatures2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnShowAllFeatures2.Location = New System.Drawing.Point(438, 75)
        Me.btnShowAllFeatures2.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnShowAllFeatures2.Name = "btnShowAllFeatures2"
        Me.btnShowAllFeatures2.Size = New System.Drawing.Size(375, 75)
        Me.btnShowAllFeatures2.TabIndex = 6
        Me.btnShowAllFeatures2.Text = "Alle anzeigen"
        Me.btnShowAllFeatures2.UseVisualStyleBackColor = True
        '
        'btnHideAllFeatures2
        '
        Me.btnHideAllFeatures2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnHideAllFeatures2.Location = New System.Drawing.Point(438, 158)
        Me.btnHideAllFeatures2.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnHideAllFeatures2.Name = "btnHideAllFeatures2"
        Me.btnHideAllFeatures2.Size = New System.Drawing.Size(375, 75)
        Me.btnHideAllFeatures2.TabIndex = 5
        Me.btnHideAllFeatures2.Text = "Alle ausblenden"
        Me.btnHideAllFeatures2.UseVisualStyleBackColor = True
        '
        'lblVisibilityNote2
        '
        Me.lblVisibilityNote2.AutoSize = True
        Me.lblVisibilityNote2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVisibilityNote2.Location = New System.Drawing.Point(8, 12)
        Me.lblVisibilityNote2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblVisibilityNote2.Name = "lblVisibilityNote2"
        Me.lblVisibilityNote2.Size = New System.Drawing.Size(193, 25)
        Me.lblVisibilityNote2.TabIndex = 1
        Me.lblVisibilityNote2.Text = "Angezeigte Features"
        '
        'TabPageDrawing
        '
        Me.TabPageDrawing.AutoScroll = True
        Me.TabPageDrawing.Controls.Add(Me.btnShowAllFeatures3)
        Me.TabPageDrawing.Controls.Add(Me.btnHideAllFeatures3)
        Me.TabPageDrawing.Controls.Add(Me.lblVisibilityNote3)
        Me.TabPageDrawing.Location = New System.Drawing.Point(4, 25)
        Me.TabPageDrawing.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TabPageDrawing.Name = "TabPageDrawing"
        Me.TabPageDrawing.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TabPageDrawing.Size = New System.Drawing.Size(942, 371)
        Me.TabPageDrawing.TabIndex = 3
        Me.TabPageDrawing.Text = "Zeichnung"
        Me.TabPageDrawing.UseVisualStyleBackColor = True
        '
        'btnShowAllFeatures3
        '
        Me.btnShowAllFeatures3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnShowAllFeatures3.Location = New System.Drawing.Point(438, 75)
        Me.btnShowAllFeatures3.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnShowAllFeatures3.Name = "btnShowAllFeatures3"
        Me.btnShowAllFeatures3.Size = New System.Drawing.Size(375, 75)
        Me.btnShowAllFeatures3.TabIndex = 4
        Me.btnShowAllFeatures3.Text = "Alle anzeigen"
        Me.btnShowAllFeatures3.UseVisualStyleBackColor = True
        '
        'btnHideAllFeatures3
        '
        Me.btnHideAllFeatures3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnHideAllFeatures3.Location = New System.Drawing.Point(438, 158)
        Me.btnHideAllFeatures3.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnHideAllFeatures3.Name = "btnHideAllFeatures3"
        Me.btnHideAllFeatures3.Size = New System.Drawing.Size(375, 75)
        Me.btnHideAllFeatures3.TabIndex = 3
        Me.btnHideAllFeatures3.Text = "Alle ausblenden"
        Me.btnHideAllFeatures3.UseVisualStyleBackColor = True
        '
        'lblVisibilityNote3
        '
        Me.lblVisibilityNote3.AutoSize = True
        Me.lblVisibilityNote3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVisibilityNote3.Location = New System.Drawing.Point(8, 12)
        Me.lblVisibilityNote3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblVisibilityNote3.Name = "lblVisibilityNote3"
        Me.lblVisibilityNote3.Size = New System.Drawing.Size(193, 25)
        Me.lblVisibilityNote3.TabIndex = 1
        Me.lblVisibilityNote3.Text = "Angezeigte Features"
        '
        'btnEnd
        '
        Me.btnEnd.Location = New System.Drawing.Point(835, 524)
        Me.btnEnd.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnEnd.Name = "btnEnd"
        Me.btnEnd.Size = New System.Drawing.Size(125, 38)
        Me.btnEnd.TabIndex = 121
        Me.btnEnd.Text = "Abbrechen"
        Me.btnEnd.UseVisualStyleBackColor = True
        '
        'btnApply
        '
        Me.btnApply.Location = New System.Drawing.Point(578, 524)
        Me.btnApply.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.Size = New System.Drawing.Size(250, 38)
        Me.btnApply.TabIndex = 122
        Me.btnApply.Text = "Übernehmen"
        Me.btnApply.UseVisualStyleBackColor = True
        '
        'btnError
        '
        Me.btnError.Location = New System.Drawing.Point(85, 299)
        Me.btnError.Name = "btnError"
        Me.btnError.Size = New System.Drawing.Size(208, 23)
        Me.btnError.TabIndex = 2
        Me.btnError.Text = "Fehler provozieren"
        Me.btnError.UseVisualStyleBackColor = True
        '
        'frmSettings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(120.0!, 120.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(980, 576)
        Me.Controls.Add(Me.btnApply)
        Me.Controls.Add(Me.btnEnd)
        Me.Controls.Add(Me.TabCategorie)
        Me.Controls.Add(Me.pnlTopPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Name = "frmSettings"
        Me.Text = "SWXHelper"
        Me.pnlTopPanel.ResumeLayout(False)
        Me.pnlTopPanel.PerformLayout()
        CType(Me.picSWXHelper, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabCategorie.ResumeLayout(False)
        Me.TabPageGeneral.ResumeLayout(False)
        Me.gbLanguage.ResumeLayout(False)
        Me.gbLanguage.PerformLayout()
        Me.gbRemoveFromRegistry.ResumeLayout(False)
        Me.gbRemoveFromRegistry.PerformLayout()
        Me.TabPagePart.ResumeLayout(False)
        Me.TabPagePart.PerformLayout()
        Me.TabPageAssembly.ResumeLayout(False)
        Me.TabPageAssembly.PerformLayout()
        Me.TabPageDrawing.ResumeLayout(False)
        Me.TabPageDrawing.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
