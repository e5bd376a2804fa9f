<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEasyProperties_CSVimport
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
        Me.gbCSVSelection.Location = New System.Drawing.Point(29, 197)
        Me.gbCSVSelection.Name = "gbCSVSelection"
        Me.gbCSVSelection.Size = New System.Drawing.Size(832, 100)
        Me.gbCSVSelection.TabIndex = 74
        Me.gbCSVSelection.TabStop = False
        Me.gbCSVSelection.Text = "CSV-Datei wählen"
        '
        'txtPathToCSV
        '
        Me.txtPathToCSV.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPathToCSV.Location = New System.Drawing.Point(21, 44)
        Me.txtPathToCSV.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPathToCSV.Name = "txtPathToCSV"
        Me.txtPathToCSV.ReadOnly = True
        Me.txtPathToCSV.Size = New System.Drawing.Size(663, 26)
        Me.txtPathToCSV.TabIndex = 72
        '
        'cmdGetCSVFile
        '
        Me.cmdGetCSVFile.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdGetCSVFile.Image = My.Resources.Resources.Folder_24x24
        Me.cmdGetCSVFile.Location = New System.Drawing.Point(692, 40)
        Me.cmdGetCSVFile.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdGetCSVFile.Name = "cmdGetCSVFile"
        Me.cmdGetCSVFile.Size = New System.Drawing.Size(112, 34)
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
        Me.gbPropertySelection.Location = New System.Drawing.Point(29, 303)
        Me.gbPropertySelection.Name = "gbPropertySelection"
        Me.gbPropertySelection.Size = New System.Drawing.Size(832, 421)
        Me.gbPropertySelection.TabIndex = 75
        Me.gbPropertySelection.TabStop = False
        Me.gbPropertySelection.Text = "Eigenschaftenauswahl"
        '
        'chkIgnoreHeader
        '
        Me.chkIgnoreHeader.AutoSize = True
        Me.chkIgnoreHeader.Location = New System.Drawing.Point(21, 155)
        Me.chkIgnoreHeader.Name = "chkIgnoreHeader"
        Me.chkIgnoreHeader.Size = New System.Drawing.Size(328, 24)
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
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(21, 39)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(783, 100)
        Me.TableLayoutPanel1.TabIndex = 1
        '
        'pnlValueColumn
        '
        Me.pnlValueColumn.Controls.Add(Me.cboPropertyValue)
        Me.pnlValueColumn.Controls.Add(Me.lblPropertyValue)
        Me.pnlValueColumn.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlValueColumn.Location = New System.Drawing.Point(394, 3)
        Me.pnlValueColumn.Name = "pnlValueColumn"
        Me.pnlValueColumn.Size = New System.Drawing.Size(386, 94)
        Me.pnlValueColumn.TabIndex = 1
        '
        'cboPropertyValue
        '
        Me.cboPropertyValue.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboPropertyValue.BackColor = System.Drawing.Color.LightGreen
        Me.cboPropertyValue.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPropertyValue.FormattingEnabled = True
        Me.cboPropertyValue.Location = New System.Drawing.Point(19, 33)
        Me.cboPropertyValue.Name = "cboPropertyValue"
        Me.cboPropertyValue.Size = New System.Drawing.Size(350, 28)
        Me.cboPropertyValue.TabIndex = 2
        '
        'lblPropertyValue
        '
        Me.lblPropertyValue.AutoSize = True
        Me.lblPropertyValue.Location = New System.Drawing.Point(15, 10)
        Me.lblPropertyValue.Name = "lblPropertyValue"
        Me.lblPropertyValue.Size = New System.Drawing.Size(43, 20)
        Me.lblPropertyValue.TabIndex = 0
        Me.lblPropertyValue.Text = "Wert"
        '
        'pnlPropertyName
        '
        Me.pnlPropertyName.Controls.Add(Me.cboPropertyName)
        Me.pnlPropertyName.Controls.Add(Me.lblPropertyName)
        Me.pnlPropertyName.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlPropertyName.Location = New System.Drawing.Point(3, 3)
        Me.pnlPropertyName.Name = "pnlPropertyName"
        Me.pnlPropertyName.Size = New System.Drawing.Size(385, 94)
        Me.pnlPropertyName.TabIndex = 0
        '
        'cboPropertyName
        '
        Me.cboPropertyName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboPropertyName.BackColor = System.Drawing.Color.LightYellow
        Me.cboPropertyName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPropertyName.FormattingEnabled = True
        Me.cboPropertyName.Location = New System.Drawing.Point(19, 33)
        Me.cboPropertyName.Name = "cboPropertyName"
        Me.cboPropertyName.Size = New System.Drawing.Size(351, 28)
        Me.cboPropertyName.TabIndex = 1
        '
        'lblPropertyName
        '
        Me.lblPropertyName.AutoSize = True
        Me.lblPropertyName.Location = New System.Drawing.Point(15, 10)
        Me.lblPropertyName.Name = "lblPropertyName"
        Me.lblPropertyName.Size = New System.Drawing.Size(142, 20)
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
        Me.dgvCSVImport.Location = New System.Drawing.Point(21, 185)
        Me.dgvCSVImport.MultiSelect = False
        Me.dgvCSVImport.Name = "dgvCSVImport"
        Me.dgvCSVImport.ReadOnly = True
        Me.dgvCSVImport.RowHeadersVisible = False
        Me.dgvCSVImport.RowHeadersWidth = 62
        Me.dgvCSVImport.RowTemplate.Height = 28
        Me.dgvCSVImport.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgvCSVImport.Size = New System.Drawing.Size(783, 209)
        Me.dgvCSVImport.TabIndex = 0
        '
        'pnlBottomFrame
        '
        Me.pnlBottomFrame.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.pnlBottomFrame.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlBottomFrame.Controls.Add(Me.btnApplyValues)
        Me.pnlBottomFrame.Controls.Add(Me.btnBackToMenu)
        Me.pnlBottomFrame.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlBottomFrame.Location = New System.Drawing.Point(0, 762)
        Me.pnlBottomFrame.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlBottomFrame.Name = "pnlBottomFrame"
        Me.pnlBottomFrame.Size = New System.Drawing.Size(878, 82)
        Me.pnlBottomFrame.TabIndex = 76
        '
        'btnApplyValues
        '
        Me.btnApplyValues.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnApplyValues.Location = New System.Drawing.Point(447, 18)
        Me.btnApplyValues.Margin = New System.Windows.Forms.Padding(4)
        Me.btnApplyValues.Name = "btnApplyValues"
        Me.btnApplyValues.Size = New System.Drawing.Size(413, 45)
        Me.btnApplyValues.TabIndex = 9
        Me.btnApplyValues.Text = "Werte übernehmen"
        Me.btnApplyValues.UseVisualStyleBackColor = True
        '
        'btnBackToMenu
        '
        Me.btnBackToMenu.Location = New System.Drawing.Point(16, 18)
        Me.btnBackToMenu.Margin = New System.Windows.Forms.Padding(4)
        Me.btnBackToMenu.Name = "btnBackToMenu"
        Me.btnBackToMenu.Size = New System.Drawing.Size(150, 45)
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
        Me.pnlTopPanel.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlTopPanel.Name = "pnlTopPanel"
        Me.pnlTopPanel.Size = New System.Drawing.Size(878, 104)
        Me.pnlTopPanel.TabIndex = 77
        '
        'lblHeadline
        '
        Me.lblHeadline.AutoSize = True
        Me.lblHeadline.Font = New System.Drawing.Font("Verdana", 21.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeadline.ForeColor = System.Drawing.Color.White
        Me.lblHeadline.Location = New System.Drawing.Point(98, 22)
        Me.lblHeadline.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblHeadline.Name = "lblHeadline"
        Me.lblHeadline.Size = New System.Drawing.Size(730, 53)
        Me.lblHeadline.TabIndex = 25
        Me.lblHeadline.Text = "EasyProperties - CSV Import"
        '
        'picSWXHelper
        '
        Me.picSWXHelper.Image = My.Resources.Resources.screwdriver_1294338_1280
        Me.picSWXHelper.Location = New System.Drawing.Point(16, 16)
        Me.picSWXHelper.Margin = New System.Windows.Forms.Padding(4)
        Me.picSWXHelper.Name = "picSWXHelper"
        Me.picSWXHelper.Size = New System.Drawing.Size(72, 72)
        Me.picSWXHelper.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picSWXHelper.TabIndex = 1
        Me.picSWXHelper.TabStop = False
        '
        'gbSelectSeperator
        '
        Me.gbSelectSeperator.Controls.Add(Me.cboSeperator)
        Me.gbSelectSeperator.Location = New System.Drawing.Point(29, 111)
        Me.gbSelectSeperator.Name = "gbSelectSeperator"
        Me.gbSelectSeperator.Size = New System.Drawing.Size(832, 80)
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
        Me.cboSeperator.Location = New System.Drawing.Point(17, 34)
        Me.cboSeperator.Name = "cboSeperator"
        Me.cboSeperator.Size = New System.Drawing.Size(121, 31)
        Me.cboSeperator.TabIndex = 92
        '
        'frmEasyProperties_CSVimport
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(878, 844)
        Me.Controls.Add(Me.gbSelectSeperator)
        Me.Controls.Add(Me.pnlTopPanel)
        Me.Controls.Add(Me.pnlBottomFrame)
        Me.Controls.Add(Me.gbPropertySelection)
        Me.Controls.Add(Me.gbCSVSelection)
        Me.MinimumSize = New System.Drawing.Size(900, 900)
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

    Friend WithEvents cmdGetCSVFile As Windows.Forms.Button
    Friend WithEvents gbCSVSelection As Windows.Forms.GroupBox
    Friend WithEvents txtPathToCSV As Windows.Forms.TextBox
    Friend WithEvents gbPropertySelection As Windows.Forms.GroupBox
    Friend WithEvents pnlBottomFrame As Windows.Forms.Panel
    Friend WithEvents btnBackToMenu As Windows.Forms.Button
    Friend WithEvents TableLayoutPanel1 As Windows.Forms.TableLayoutPanel
    Friend WithEvents pnlPropertyName As Windows.Forms.Panel
    Friend WithEvents lblPropertyName As Windows.Forms.Label
    Friend WithEvents dgvCSVImport As Windows.Forms.DataGridView
    Friend WithEvents pnlTopPanel As Windows.Forms.Panel
    Friend WithEvents lblHeadline As Windows.Forms.Label
    Friend WithEvents picSWXHelper As Windows.Forms.PictureBox
    Friend WithEvents chkIgnoreHeader As Windows.Forms.CheckBox
    Friend WithEvents pnlValueColumn As Windows.Forms.Panel
    Friend WithEvents cboPropertyValue As Windows.Forms.ComboBox
    Friend WithEvents lblPropertyValue As Windows.Forms.Label
    Friend WithEvents cboPropertyName As Windows.Forms.ComboBox
    Friend WithEvents btnApplyValues As Windows.Forms.Button
    Friend WithEvents gbSelectSeperator As Windows.Forms.GroupBox
    Friend WithEvents cboSeperator As Windows.Forms.ComboBox
End Class
