<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEasyProperties_CSVexport
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEasyProperties_CSVexport))
        Me.pnlTopPanel = New System.Windows.Forms.Panel()
        Me.lblHeadline = New System.Windows.Forms.Label()
        Me.picSWXHelper = New System.Windows.Forms.PictureBox()
        Me.pnlBottomFrame = New System.Windows.Forms.Panel()
        Me.btnApplyValues = New System.Windows.Forms.Button()
        Me.btnBackToMenu = New System.Windows.Forms.Button()
        Me.lblSavePath = New System.Windows.Forms.Label()
        Me.btnSetSavingPath = New System.Windows.Forms.Button()
        Me.btnGetPartLocation = New System.Windows.Forms.Button()
        Me.txtFolderPath = New System.Windows.Forms.TextBox()
        Me.lstPropertySelection = New System.Windows.Forms.ListView()
        Me.chPropertyName = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.chPropertyValue = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.tlpHeaderDefinition = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.txtPropertyValueHeader = New System.Windows.Forms.TextBox()
        Me.lblHeaderFurEigenschaftswert = New System.Windows.Forms.Label()
        Me.pnlPropertyNameHeader = New System.Windows.Forms.Panel()
        Me.txtPropertyNameHeader = New System.Windows.Forms.TextBox()
        Me.lblHeaderFurEigenschaftsname = New System.Windows.Forms.Label()
        Me.chkCSVWithoutHeader = New System.Windows.Forms.CheckBox()
        Me.lblFilename = New System.Windows.Forms.Label()
        Me.cmdGetOldName = New System.Windows.Forms.Button()
        Me.txtFileName = New System.Windows.Forms.TextBox()
        Me.lblSeperator = New System.Windows.Forms.Label()
        Me.cboSeperator = New System.Windows.Forms.ComboBox()
        Me.pnlTopPanel.SuspendLayout()
        CType(Me.picSWXHelper, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlBottomFrame.SuspendLayout()
        Me.tlpHeaderDefinition.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.pnlPropertyNameHeader.SuspendLayout()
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
        Me.pnlTopPanel.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlTopPanel.Name = "pnlTopPanel"
        Me.pnlTopPanel.Size = New System.Drawing.Size(878, 104)
        Me.pnlTopPanel.TabIndex = 78
        '
        'lblHeadline
        '
        Me.lblHeadline.AutoSize = True
        Me.lblHeadline.Font = New System.Drawing.Font("Verdana", 21.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeadline.ForeColor = System.Drawing.Color.White
        Me.lblHeadline.Location = New System.Drawing.Point(98, 22)
        Me.lblHeadline.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblHeadline.Name = "lblHeadline"
        Me.lblHeadline.Size = New System.Drawing.Size(718, 53)
        Me.lblHeadline.TabIndex = 25
        Me.lblHeadline.Text = "EasyProperties - CSV Export"
        '
        'picSWXHelper
        '
        Me.picSWXHelper.Image = CType(resources.GetObject("picSWXHelper.Image"), System.Drawing.Image)
        Me.picSWXHelper.Location = New System.Drawing.Point(16, 16)
        Me.picSWXHelper.Margin = New System.Windows.Forms.Padding(4)
        Me.picSWXHelper.Name = "picSWXHelper"
        Me.picSWXHelper.Size = New System.Drawing.Size(72, 72)
        Me.picSWXHelper.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picSWXHelper.TabIndex = 1
        Me.picSWXHelper.TabStop = False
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
        Me.pnlBottomFrame.TabIndex = 79
        '
        'btnApplyValues
        '
        Me.btnApplyValues.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnApplyValues.Location = New System.Drawing.Point(447, 18)
        Me.btnApplyValues.Margin = New System.Windows.Forms.Padding(4)
        Me.btnApplyValues.Name = "btnApplyValues"
        Me.btnApplyValues.Size = New System.Drawing.Size(413, 45)
        Me.btnApplyValues.TabIndex = 9
        Me.btnApplyValues.Text = "CSV speichern"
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
        'lblSavePath
        '
        Me.lblSavePath.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblSavePath.AutoSize = True
        Me.lblSavePath.Location = New System.Drawing.Point(18, 642)
        Me.lblSavePath.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblSavePath.Name = "lblSavePath"
        Me.lblSavePath.Size = New System.Drawing.Size(91, 20)
        Me.lblSavePath.TabIndex = 83
        Me.lblSavePath.Text = "Speicherort"
        '
        'btnSetSavingPath
        '
        Me.btnSetSavingPath.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSetSavingPath.Image = CType(resources.GetObject("btnSetSavingPath.Image"), System.Drawing.Image)
        Me.btnSetSavingPath.Location = New System.Drawing.Point(749, 662)
        Me.btnSetSavingPath.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSetSavingPath.Name = "btnSetSavingPath"
        Me.btnSetSavingPath.Size = New System.Drawing.Size(112, 34)
        Me.btnSetSavingPath.TabIndex = 82
        Me.btnSetSavingPath.UseVisualStyleBackColor = True
        '
        'btnGetPartLocation
        '
        Me.btnGetPartLocation.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnGetPartLocation.Image = CType(resources.GetObject("btnGetPartLocation.Image"), System.Drawing.Image)
        Me.btnGetPartLocation.Location = New System.Drawing.Point(629, 662)
        Me.btnGetPartLocation.Margin = New System.Windows.Forms.Padding(4)
        Me.btnGetPartLocation.Name = "btnGetPartLocation"
        Me.btnGetPartLocation.Size = New System.Drawing.Size(112, 34)
        Me.btnGetPartLocation.TabIndex = 81
        Me.btnGetPartLocation.UseVisualStyleBackColor = True
        '
        'txtFolderPath
        '
        Me.txtFolderPath.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFolderPath.Location = New System.Drawing.Point(22, 666)
        Me.txtFolderPath.Margin = New System.Windows.Forms.Padding(4)
        Me.txtFolderPath.Name = "txtFolderPath"
        Me.txtFolderPath.Size = New System.Drawing.Size(599, 26)
        Me.txtFolderPath.TabIndex = 80
        '
        'lstPropertySelection
        '
        Me.lstPropertySelection.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstPropertySelection.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lstPropertySelection.CheckBoxes = True
        Me.lstPropertySelection.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.chPropertyName, Me.chPropertyValue})
        Me.lstPropertySelection.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.lstPropertySelection.FullRowSelect = True
        Me.lstPropertySelection.HideSelection = False
        Me.lstPropertySelection.Location = New System.Drawing.Point(19, 293)
        Me.lstPropertySelection.Margin = New System.Windows.Forms.Padding(4)
        Me.lstPropertySelection.Name = "lstPropertySelection"
        Me.lstPropertySelection.Size = New System.Drawing.Size(842, 295)
        Me.lstPropertySelection.TabIndex = 84
        Me.lstPropertySelection.UseCompatibleStateImageBehavior = False
        Me.lstPropertySelection.View = System.Windows.Forms.View.Details
        '
        'chPropertyName
        '
        Me.chPropertyName.Text = "PropertyName"
        Me.chPropertyName.Width = 255
        '
        'chPropertyValue
        '
        Me.chPropertyValue.Text = "PropertyValue"
        Me.chPropertyValue.Width = 294
        '
        'tlpHeaderDefinition
        '
        Me.tlpHeaderDefinition.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tlpHeaderDefinition.ColumnCount = 2
        Me.tlpHeaderDefinition.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpHeaderDefinition.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpHeaderDefinition.Controls.Add(Me.Panel1, 1, 0)
        Me.tlpHeaderDefinition.Controls.Add(Me.pnlPropertyNameHeader, 0, 0)
        Me.tlpHeaderDefinition.Location = New System.Drawing.Point(19, 215)
        Me.tlpHeaderDefinition.Name = "tlpHeaderDefinition"
        Me.tlpHeaderDefinition.RowCount = 1
        Me.tlpHeaderDefinition.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpHeaderDefinition.Size = New System.Drawing.Size(842, 71)
        Me.tlpHeaderDefinition.TabIndex = 85
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Panel4)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(424, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(415, 65)
        Me.Panel1.TabIndex = 1
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.Panel5)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(0, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(415, 65)
        Me.Panel4.TabIndex = 1
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.Panel6)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel5.Location = New System.Drawing.Point(0, 0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(415, 65)
        Me.Panel5.TabIndex = 1
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.txtPropertyValueHeader)
        Me.Panel6.Controls.Add(Me.lblHeaderFurEigenschaftswert)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel6.Location = New System.Drawing.Point(0, 0)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(415, 65)
        Me.Panel6.TabIndex = 1
        '
        'txtPropertyValueHeader
        '
        Me.txtPropertyValueHeader.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPropertyValueHeader.Location = New System.Drawing.Point(3, 32)
        Me.txtPropertyValueHeader.Name = "txtPropertyValueHeader"
        Me.txtPropertyValueHeader.Size = New System.Drawing.Size(396, 26)
        Me.txtPropertyValueHeader.TabIndex = 2
        '
        'lblHeaderFurEigenschaftswert
        '
        Me.lblHeaderFurEigenschaftswert.AutoSize = True
        Me.lblHeaderFurEigenschaftswert.Location = New System.Drawing.Point(3, 9)
        Me.lblHeaderFurEigenschaftswert.Name = "lblHeaderFurEigenschaftswert"
        Me.lblHeaderFurEigenschaftswert.Size = New System.Drawing.Size(212, 20)
        Me.lblHeaderFurEigenschaftswert.TabIndex = 0
        Me.lblHeaderFurEigenschaftswert.Text = "Header für Eigenschaftswert"
        '
        'pnlPropertyNameHeader
        '
        Me.pnlPropertyNameHeader.Controls.Add(Me.txtPropertyNameHeader)
        Me.pnlPropertyNameHeader.Controls.Add(Me.lblHeaderFurEigenschaftsname)
        Me.pnlPropertyNameHeader.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlPropertyNameHeader.Location = New System.Drawing.Point(3, 3)
        Me.pnlPropertyNameHeader.Name = "pnlPropertyNameHeader"
        Me.pnlPropertyNameHeader.Size = New System.Drawing.Size(415, 65)
        Me.pnlPropertyNameHeader.TabIndex = 0
        '
        'txtPropertyNameHeader
        '
        Me.txtPropertyNameHeader.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPropertyNameHeader.Location = New System.Drawing.Point(3, 32)
        Me.txtPropertyNameHeader.Name = "txtPropertyNameHeader"
        Me.txtPropertyNameHeader.Size = New System.Drawing.Size(396, 26)
        Me.txtPropertyNameHeader.TabIndex = 1
        '
        'lblHeaderFurEigenschaftsname
        '
        Me.lblHeaderFurEigenschaftsname.AutoSize = True
        Me.lblHeaderFurEigenschaftsname.Location = New System.Drawing.Point(3, 9)
        Me.lblHeaderFurEigenschaftsname.Name = "lblHeaderFurEigenschaftsname"
        Me.lblHeaderFurEigenschaftsname.Size = New System.Drawing.Size(222, 20)
        Me.lblHeaderFurEigenschaftsname.TabIndex = 0
        Me.lblHeaderFurEigenschaftsname.Text = "Header für Eigenschaftsname"
        '
        'chkCSVWithoutHeader
        '
        Me.chkCSVWithoutHeader.AutoSize = True
        Me.chkCSVWithoutHeader.Location = New System.Drawing.Point(19, 188)
        Me.chkCSVWithoutHeader.Name = "chkCSVWithoutHeader"
        Me.chkCSVWithoutHeader.Size = New System.Drawing.Size(248, 24)
        Me.chkCSVWithoutHeader.TabIndex = 86
        Me.chkCSVWithoutHeader.Text = "CSV ohne Header exportieren"
        Me.chkCSVWithoutHeader.UseVisualStyleBackColor = True
        '
        'lblFilename
        '
        Me.lblFilename.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblFilename.AutoSize = True
        Me.lblFilename.Location = New System.Drawing.Point(18, 699)
        Me.lblFilename.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblFilename.Name = "lblFilename"
        Me.lblFilename.Size = New System.Drawing.Size(87, 20)
        Me.lblFilename.TabIndex = 89
        Me.lblFilename.Text = "Dateiname"
        '
        'cmdGetOldName
        '
        Me.cmdGetOldName.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdGetOldName.Image = CType(resources.GetObject("cmdGetOldName.Image"), System.Drawing.Image)
        Me.cmdGetOldName.Location = New System.Drawing.Point(629, 719)
        Me.cmdGetOldName.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdGetOldName.Name = "cmdGetOldName"
        Me.cmdGetOldName.Size = New System.Drawing.Size(112, 34)
        Me.cmdGetOldName.TabIndex = 88
        Me.cmdGetOldName.UseVisualStyleBackColor = True
        '
        'txtFileName
        '
        Me.txtFileName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFileName.Location = New System.Drawing.Point(21, 723)
        Me.txtFileName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtFileName.Name = "txtFileName"
        Me.txtFileName.Size = New System.Drawing.Size(600, 26)
        Me.txtFileName.TabIndex = 87
        '
        'lblSeperator
        '
        Me.lblSeperator.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblSeperator.AutoSize = True
        Me.lblSeperator.Location = New System.Drawing.Point(21, 606)
        Me.lblSeperator.Name = "lblSeperator"
        Me.lblSeperator.Size = New System.Drawing.Size(179, 20)
        Me.lblSeperator.TabIndex = 90
        Me.lblSeperator.Text = "Wähle ein Trennzeichen"
        '
        'cboSeperator
        '
        Me.cboSeperator.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cboSeperator.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cboSeperator.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSeperator.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSeperator.FormattingEnabled = True
        Me.cboSeperator.Location = New System.Drawing.Point(218, 599)
        Me.cboSeperator.Name = "cboSeperator"
        Me.cboSeperator.Size = New System.Drawing.Size(121, 31)
        Me.cboSeperator.TabIndex = 91
        '
        'frmEasyProperties_CSVexport
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(878, 844)
        Me.Controls.Add(Me.cboSeperator)
        Me.Controls.Add(Me.lblSeperator)
        Me.Controls.Add(Me.lblFilename)
        Me.Controls.Add(Me.cmdGetOldName)
        Me.Controls.Add(Me.txtFileName)
        Me.Controls.Add(Me.chkCSVWithoutHeader)
        Me.Controls.Add(Me.tlpHeaderDefinition)
        Me.Controls.Add(Me.lstPropertySelection)
        Me.Controls.Add(Me.lblSavePath)
        Me.Controls.Add(Me.btnSetSavingPath)
        Me.Controls.Add(Me.btnGetPartLocation)
        Me.Controls.Add(Me.txtFolderPath)
        Me.Controls.Add(Me.pnlBottomFrame)
        Me.Controls.Add(Me.pnlTopPanel)
        Me.MinimumSize = New System.Drawing.Size(900, 900)
        Me.Name = "frmEasyProperties_CSVexport"
        Me.ShowIcon = False
        Me.Text = "SWXHelper"
        Me.pnlTopPanel.ResumeLayout(False)
        Me.pnlTopPanel.PerformLayout()
        CType(Me.picSWXHelper, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlBottomFrame.ResumeLayout(False)
        Me.tlpHeaderDefinition.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.pnlPropertyNameHeader.ResumeLayout(False)
        Me.pnlPropertyNameHeader.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents pnlTopPanel As Panel
    Friend WithEvents lblHeadline As Label
    Friend WithEvents picSWXHelper As PictureBox
    Friend WithEvents pnlBottomFrame As Panel
    Friend WithEvents btnApplyValues As Button
    Friend WithEvents btnBackToMenu As Button
    Friend WithEvents lblSavePath As Label
    Friend WithEvents btnSetSavingPath As Button
    Friend WithEvents btnGetPartLocation As Button
    Friend WithEvents txtFolderPath As TextBox
    Friend WithEvents lstPropertySelection As ListView
    Friend WithEvents chPropertyName As ColumnHeader
    Friend WithEvents chPropertyValue As ColumnHeader
    Friend WithEvents tlpHeaderDefinition As TableLayoutPanel
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Panel4 As Panel
    Friend WithEvents Panel5 As Panel
    Friend WithEvents Panel6 As Panel
    Friend WithEvents lblHeaderFurEigenschaftswert As Label
    Friend WithEvents pnlPropertyNameHeader As Panel
    Friend WithEvents lblHeaderFurEigenschaftsname As Label
    Friend WithEvents txtPropertyValueHeader As TextBox
    Friend WithEvents txtPropertyNameHeader As TextBox
    Friend WithEvents chkCSVWithoutHeader As CheckBox
    Friend WithEvents lblFilename As Label
    Friend WithEvents cmdGetOldName As Button
    Friend WithEvents txtFileName As TextBox
    Friend WithEvents lblSeperator As Label
    Friend WithEvents cboSeperator As ComboBox
End Class
