<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmASMEasyProperties_CSVimport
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
        Me.gbCSVSelection = New System.Windows.Forms.GroupBox()
        Me.txtPathToCSV = New System.Windows.Forms.TextBox()
        Me.cmdGetCSVFile = New System.Windows.Forms.Button()
        Me.gbPropertySelection = New System.Windows.Forms.GroupBox()
        Me.chkIgnoreHeader = New System.Windows.Forms.CheckBox()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.pnlValueColumn = New System.Windows.Forms.Panel()
        Me.cboPropertyValue = New System.Windows.Forms.ComboBox()
        Me.lblPropertyValue = New System.Windows.Forms.Label()
        Me.pnlPropertyName = New System.Windows.Forms.Panel()
        Me.cboPropertyName = New System.Windows.Forms.ComboBox()
        Me.lblPropertyName = New System.Windows.Forms.Label()
        Me.dgvCSVImport = New System.Windows.Forms.DataGridView()
        Me.pnlBottomFrame = New System.Windows.Forms.Panel()
        Me.btnApplyValues = New System.Windows.Forms.Button()
        Me.btnBackToMenu = New System.Windows.Forms.Button()
        Me.pnlTopPanel = New System.Windows.Forms.Panel()
        Me.lblHeadline = New System.Windows.Forms.Label()
        Me.picSWXHelper = New System.Windows.Forms.PictureBox()
        Me.gbSelectSeperator = New System.Windows.Forms.GroupBox()
        Me.cboSeperator = New System.Windows.Forms.ComboBox()
        Me.gbCSVSelection.SuspendLayout()
        Me.gbPropertySelection.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.pnlValueColumn.SuspendLayout()
        Me.pnlPropertyName.SuspendLayout()
        CType(Me.dgvCSVImport, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlBottomFrame.SuspendLayout()
        Me.pnlTopPanel.SuspendLayout()
        CType(Me.picSWXHelper, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbSelectSeperator.SuspendLayout()
        Me.SuspendLayout()
        '
        'gbCSVSelection
        '
        Me.gbCSVSelection.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbCSVSelection.Controls.Add(Me.txtPathToCSV)
        Me.gbCSVSelection.Controls.Add(Me.cmdGetCSVFile)
        Me.gbCSVSelection.Location = New System.Drawing.Point(26, 158)
        Me.gbCSVSelection.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.gbCSVSelection.Name = "gbCSVSelection"
        Me.gbCSVSelection.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.gbCSVSelection.Size = New System.Drawing.Size(740, 80)
        Me.gbCSVSelection.TabIndex = 74
        Me.gbCSVSelection.TabStop = False
        Me.gbCSVSelection.Text = "CSV-Datei wählen"
        '
        'txtPathToCSV
        '
        Me.txtPathToCSV.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPathToCSV.Location = New System.Drawing.Point(19, 35)
        Me.txtPathToCSV.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtPathToCSV.Name = "txtPathToCSV"
        Me.txtPathToCSV.ReadOnly = True
        Me.txtPathToCSV.Size = New System.Drawing.Size(590, 22)
        Me.txtPathToCSV.TabIndex = 72
        '
        'cmdGetCSVFile
        '
        Me.cmdGetCSVFile.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdGetCSVFile.Image = My.Resources.Resources.Folder_16x16
        Me.cmdGetCSVFile.Location = New System.Drawing.Point(615, 32)
        Me.cmdGetCSVFile.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.cmdGetCSVFile.Name = "cmdGetCSVFile"
        Me.cmdGetCSVFile.Size = New System.Drawing.Size(100, 27)
        Me.cmdGetCSVFile.TabIndex = 72
        Me.cmdGetCSVFile.UseVisualStyleBackColor = True
        '
        'gbPropertySelection
        '
        Me.gbPropertySelection.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbPropertySelection.Controls.Add(Me.chkIgnoreHeader)
        Me.gbPropertySelection.Controls.Add(Me.TableLayoutPanel1)
        Me.gbPropertySelection.Controls.Add(Me.dgvCSVImport)
        Me.gbPropertySelection.Location = New System.Drawing.Point(26, 242)
        Me.gbPropertySelection.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.gbPropertySelection.Name = "gbPropertySelection"
        Me.gbPropertySelection.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.gbPropertySelection.Size = New System.Drawing.Size(740, 337)
        Me.gbPropertySelection.TabIndex = 75
        Me.gbPropertySelection.TabStop = False
        Me.gbPropertySelection.Text = "Eigenschaftenauswahl"
        '
        'chkIgnoreHeader
        '
        Me.chkIgnoreHeader.AutoSize = True
        Me.chkIgnoreHeader.Location = New System.Drawing.Point(19, 124)
        Me.chkIgnoreHeader.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.chkIgnoreHeader.Name = "chkIgnoreHeader"
        Me.chkIgnoreHeader.Size = New System.Drawing.Size(291, 21)
        Me.chkIgnoreHeader.TabIndex = 2
        Me.chkIgnoreHeader.Text = "Die Datei verfügt über einen CSV-Header"
        Me.chkIgnoreHeader.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.pnlValueColumn, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.pnlPropertyName, 0, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(19, 31)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(696, 80)
        Me.TableLayoutPanel1.TabIndex = 1
        '
        'pnlValueColumn
        '
        Me.pnlValueColumn.Controls.Add(Me.cboPropertyValue)
        Me.pnlValueColumn.Controls.Add(Me.lblPropertyValue)
        Me.pnlValueColumn.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlValueColumn.Location = New System.Drawing.Point(351, 2)
        Me.pnlValueColumn.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.pnlValueColumn.Name = "pnlValueColumn"
        Me.pnlValueColumn.Size = New System.Drawing.Size(342, 76)
        Me.pnlValueColumn.TabIndex = 1
        '
        'cboPropertyValue
        '
        Me.cboPropertyValue.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboPropertyValue.BackColor = System.Drawing.Color.LightGreen
        Me.cboPropertyValue.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPropertyValue.FormattingEnabled = True
        Me.cboPropertyValue.Location = New System.Drawing.Point(17, 26)
        Me.cboPropertyValue.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cboPropertyValue.Name = "cboPropertyValue"
        Me.cboPropertyValue.Size = New System.Drawing.Size(311, 24)
        Me.cboPropertyValue.TabIndex = 2
        '
        'lblPropertyValue
        '
        Me.lblPropertyValue.AutoSize = True
        Me.lblPropertyValue.Location = New System.Drawing.Point(13, 8)
        Me.lblPropertyValue.Name = "lblPropertyValue"
        Me.lblPropertyValue.Size = New System.Drawing.Size(38, 17)
        Me.lblPropertyValue.TabIndex = 0
        Me.lblPropertyValue.Text = "Wert"
        '
        'pnlPropertyName
        '
        Me.pnlPropertyName.Controls.Add(Me.cboPropertyName)
        Me.pnlPropertyName.Controls.Add(Me.lblPropertyName)
        Me.pnlPropertyName.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlPropertyName.Location = New System.Drawing.Point(3, 2)
        Me.pnlPropertyName.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.pnlPropertyName.Name = "pnlPropertyName"
        Me.pnlPropertyName.Size = New System.Drawing.Size(342, 76)
        Me.pnlPropertyName.TabIndex = 0
        '
        'cboPropertyName
        '
        Me.cboPropertyName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboPropertyName.BackColor = System.Drawing.Color.LightYellow
        Me.cboPropertyName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPropertyName.FormattingEnabled = True
        Me.cboPropertyName.Location = New System.Drawing.Point(17, 26)
        Me.cboPropertyName.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cboPropertyName.Name = "cboPropertyName"
        Me.cboPropertyName.Size = New System.Drawing.Size(312, 24)
        Me.cboPropertyName.TabIndex = 1
        '
        'lblPropertyName
        '
        Me.lblPropertyName.AutoSize = True
        Me.lblPropertyName.Location = New System.Drawing.Point(13, 8)
        Me.lblPropertyName.Name = "lblPropertyName"
        Me.lblPropertyName.Size = New System.Drawing.Size(124, 17)
        Me.lblPropertyName.TabIndex = 0
        Me.lblPropertyName.Text = "Eigenschaftsname"
        '
        'dgvCSVImport
        '
        Me.dgvCSVImport.AllowUserToAddRows = False
        Me.dgvCSVImport.AllowUserToDeleteRows = False
        Me.dgvCSVImport.AllowUserToResizeRows = False
        Me.dgvCSVImport.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvCSVImport.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvCSVImport.Location = New System.Drawing.Point(19, 148)
        Me.dgvCSVImport.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.dgvCSVImport.MultiSelect = False
        Me.dgvCSVImport.Name = "dgvCSVImport"
        Me.dgvCSVImport.ReadOnly = True
        Me.dgvCSVImport.RowHeadersVisible = False
        Me.dgvCSVImport.RowHeadersWidth = 62
        Me.dgvCSVImport.RowTemplate.Height = 28
        Me.dgvCSVImport.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgvCSVImport.Size = New System.Drawing.Size(696, 167)
        Me.dgvCSVImport.TabIndex = 0
        '
        'pnlBottomFrame
        '
        Me.pnlBottomFrame.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.pnlBottomFrame.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlBottomFrame.Controls.Add(Me.btnApplyValues)
        Me.pnlBottomFrame.Controls.Add(Me.btnBackToMenu)
        Me.pnlBottomFrame.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlBottomFrame.Location = New System.Drawing.Point(0, 616)
        Me.pnlBottomFrame.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pnlBottomFrame.Name = "pnlBottomFrame"
        Me.pnlBottomFrame.Size = New System.Drawing.Size(784, 66)
        Me.pnlBottomFrame.TabIndex = 76
        '
        'btnApplyValues
        '
        Me.btnApplyValues.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnApplyValues.Location = New System.Drawing.Point(400, 14)
        Me.btnApplyValues.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.btnApplyValues.Name = "btnApplyValues"
        Me.btnApplyValues.Size = New System.Drawing.Size(367, 36)
        Me.btnApplyValues.TabIndex = 9
        Me.btnApplyValues.Text = "Werte übernehmen"
        Me.btnApplyValues.UseVisualStyleBackColor = True
        '
        'btnBackToMenu
        '
        Me.btnBackToMenu.Location = New System.Drawing.Point(14, 14)
        Me.btnBackToMenu.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.btnBackToMenu.Name = "btnBackToMenu"
        Me.btnBackToMenu.Size = New System.Drawing.Size(133, 36)
        Me.btnBackToMenu.TabIndex = 8
        Me.btnBackToMenu.Text = "Zurück"
        Me.btnBackToMenu.UseVisualStyleBackColor = True
        '
        'pnlTopPanel
        '
        Me.pnlTopPanel.BackColor = System.Drawing.Color.Red
        Me.pnlTopPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlTopPanel.Controls.Add(Me.lblHeadline)
        Me.pnlTopPanel.Controls.Add(Me.picSWXHelper)
        Me.pnlTopPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTopPanel.Location = New System.Drawing.Point(0, 0)
        Me.pnlTopPanel.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pnlTopPanel.Name = "pnlTopPanel"
        Me.pnlTopPanel.Size = New System.Drawing.Size(784, 84)
        Me.pnlTopPanel.TabIndex = 77
        '
        'lblHeadline
        '
        Me.lblHeadline.AutoSize = True
        Me.lblHeadline.Font = New System.Drawing.Font("Verdana", 21.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeadline.ForeColor = System.Drawing.Color.White
        Me.lblHeadline.Location = New System.Drawing.Point(87, 18)
        Me.lblHeadline.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblHeadline.Name = "lblHeadline"
        Me.lblHeadline.Size = New System.Drawing.Size(615, 45)
        Me.lblHeadline.TabIndex = 25
        Me.lblHeadline.Text = "EasyProperties - CSV Import"
        '
        'picSWXHelper
        '
        Me.picSWXHelper.Image = My.Resources.Resources.screwdriver_1294338_1280
        Me.picSWXHelper.Location = New System.Drawing.Point(14, 13)
        Me.picSWXHelper.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.picSWXHelper.Name = "picSWXHelper"
        Me.picSWXHelper.Size = New System.Drawing.Size(64, 58)
        Me.picSWXHelper.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picSWXHelper.TabIndex = 1
        Me.picSWXHelper.TabStop = False
        '
        'gbSelectSeperator
        '
        Me.gbSelectSeperator.Controls.Add(Me.cboSeperator)
        Me.gbSelectSeperator.Location = New System.Drawing.Point(26, 89)
        Me.gbSelectSeperator.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.gbSelectSeperator.Name = "gbSelectSeperator"
        Me.gbSelectSeperator.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.gbSelectSeperator.Size = New System.Drawing.Size(740, 64)
        Me.gbSelectSeperator.TabIndex = 78
        Me.gbSelectSeperator.TabStop = False
        Me.gbSelectSeperator.Text = "Trennzeichen wählen"
        '
        'cboSeperator
        '
        Me.cboSeperator.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cboSeperator.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cboSeperator.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSeperator.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSeperator.FormattingEnabled = True
        Me.cboSeperator.Location = New System.Drawing.Point(15, 27)
        Me.cboSeperator.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cboSeperator.Name = "cboSeperator"
        Me.cboSeperator.Size = New System.Drawing.Size(108, 27)
        Me.cboSeperator.TabIndex = 92
        '
        'frmEasyProperties_CSVimport
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 682)
        Me.Controls.Add(Me.gbSelectSeperator)
        Me.Controls.Add(Me.pnlTopPanel)
        Me.Controls.Add(Me.pnlBottomFrame)
        Me.Controls.Add(Me.gbPropertySelection)
        Me.Controls.Add(Me.gbCSVSelection)
        Me.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.MinimumSize = New System.Drawing.Size(802, 729)
        Me.Name = "frmEasyProperties_CSVimport"
        Me.ShowIcon = False
        Me.Text = "SWXHelper"
        Me.gbCSVSelection.ResumeLayout(False)
        Me.gbCSVSelection.PerformLayout()
        Me.gbPropertySelection.ResumeLayout(False)
        Me.gbPropertySelection.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.pnlValueColumn.ResumeLayout(False)
        Me.pnlValueColumn.PerformLayout()
        Me.pnlPropertyName.ResumeLayout(False)
        Me.pnlPropertyName.PerformLayout()
        CType(Me.dgvCSVImport, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlBottomFrame.ResumeLayout(False)
        Me.pnlTopPanel.ResumeLayout(False)
        Me.pnlTopPanel.PerformLayout()
        CType(Me.picSWXHelper, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbSelectSeperator.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cmdGetCSVFile As Button
    Friend WithEvents gbCSVSelection As GroupBox
    Friend WithEvents txtPathToCSV As TextBox
    Friend WithEvents gbPropertySelection As GroupBox
    Friend WithEvents pnlBottomFrame As Panel
    Friend WithEvents btnBackToMenu As Button
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents pnlPropertyName As Panel
    Friend WithEvents lblPropertyName As Label
    Friend WithEvents dgvCSVImport As DataGridView
    Friend WithEvents pnlTopPanel As Panel
    Friend WithEvents lblHeadline As Label
    Friend WithEvents picSWXHelper As PictureBox
    Friend WithEvents chkIgnoreHeader As CheckBox
    Friend WithEvents pnlValueColumn As Panel
    Friend WithEvents cboPropertyValue As ComboBox
    Friend WithEvents lblPropertyValue As Label
    Friend WithEvents cboPropertyName As ComboBox
    Friend WithEvents btnApplyValues As Button
    Friend WithEvents gbSelectSeperator As GroupBox
    Friend WithEvents cboSeperator As ComboBox
End Class
