<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmWatermark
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
        Me.cmdChangeColor = New System.Windows.Forms.Button()
        Me.cmdEnd = New System.Windows.Forms.Button()
        Me.cmdWatermark = New System.Windows.Forms.Button()
        Me.cmdCheckAll = New System.Windows.Forms.Button()
        Me.cmdUncheckAll = New System.Windows.Forms.Button()
        Me.cmdDeleteSelected = New System.Windows.Forms.Button()
        Me.FontDialog = New System.Windows.Forms.FontDialog()
        Me.ColorDialog = New System.Windows.Forms.ColorDialog()
        Me.lblTxtForWatermark = New System.Windows.Forms.Label()
        Me.lblFontName = New System.Windows.Forms.Label()
        Me.lblFontSize = New System.Windows.Forms.Label()
        Me.lblBold = New System.Windows.Forms.Label()
        Me.lblItalic = New System.Windows.Forms.Label()
        Me.TableLayoutPanel = New System.Windows.Forms.TableLayoutPanel()
        Me.lblBoldValue = New System.Windows.Forms.Label()
        Me.lblItalicValue = New System.Windows.Forms.Label()
        Me.lblFontSizeValue = New System.Windows.Forms.Label()
        Me.lblFontNameValue = New System.Windows.Forms.Label()
        Me.lblPreview = New System.Windows.Forms.Label()
        Me.txtWatermark = New System.Windows.Forms.TextBox()
        Me.pnlTopPanel = New System.Windows.Forms.Panel()
        Me.lblHeadline = New System.Windows.Forms.Label()
        Me.picSWXHelper = New System.Windows.Forms.PictureBox()
        Me.cmdFont = New System.Windows.Forms.Button()
        Me.lstSheetnames = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.bgwFindCurrentWatermarks = New System.ComponentModel.BackgroundWorker()
        Me.bgwDeleteSelected = New System.ComponentModel.BackgroundWorker()
        Me.bgwSetWatermarks = New System.ComponentModel.BackgroundWorker()
        Me.pnlBottomFrame = New System.Windows.Forms.Panel()
        Me.btnBackToMenu = New System.Windows.Forms.Button()
        Me.TableLayoutPanel.SuspendLayout
        Me.pnlTopPanel.SuspendLayout
        CType(Me.picSWXHelper,System.ComponentModel.ISupportInitialize).BeginInit
        Me.pnlBottomFrame.SuspendLayout
        Me.SuspendLayout
        '
        'cmdChangeColor
        '
        Me.cmdChangeColor.Location = New System.Drawing.Point(447, 132)
        Me.cmdChangeColor.Name = "cmdChangeColor"
        Me.cmdChangeColor.Size = New System.Drawing.Size(123, 31)
        Me.cmdChangeColor.TabIndex = 44
        Me.cmdChangeColor.Text = "Farbe"
        '
        'cmdEnd
        '
        Me.cmdEnd.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.cmdEnd.Location = New System.Drawing.Point(672, 11)
        Me.cmdEnd.Name = "cmdEnd"
        Me.cmdEnd.Size = New System.Drawing.Size(100, 31)
        Me.cmdEnd.TabIndex = 46
        Me.cmdEnd.Text = "Beenden"
        Me.cmdEnd.UseVisualStyleBackColor = true
        '
        'cmdWatermark
        '
        Me.cmdWatermark.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.cmdWatermark.BackColor = System.Drawing.SystemColors.Control
        Me.cmdWatermark.Location = New System.Drawing.Point(466, 11)
        Me.cmdWatermark.Name = "cmdWatermark"
        Me.cmdWatermark.Size = New System.Drawing.Size(200, 31)
        Me.cmdWatermark.TabIndex = 47
        Me.cmdWatermark.Text = "Wasserzeichen setzen"
        Me.cmdWatermark.UseVisualStyleBackColor = true
        '
        'cmdCheckAll
        '
        Me.cmdCheckAll.Location = New System.Drawing.Point(12, 391)
        Me.cmdCheckAll.Name = "cmdCheckAll"
        Me.cmdCheckAll.Size = New System.Drawing.Size(147, 31)
        Me.cmdCheckAll.TabIndex = 49
        Me.cmdCheckAll.Text = "Alle [x]"
        '
        'cmdUncheckAll
        '
        Me.cmdUncheckAll.Location = New System.Drawing.Point(165, 391)
        Me.cmdUncheckAll.Name = "cmdUncheckAll"
        Me.cmdUncheckAll.Size = New System.Drawing.Size(147, 31)
        Me.cmdUncheckAll.TabIndex = 50
        Me.cmdUncheckAll.Text = "Alle [  ]"
        '
        'cmdDeleteSelected
        '
        Me.cmdDeleteSelected.Location = New System.Drawing.Point(12, 428)
        Me.cmdDeleteSelected.Name = "cmdDeleteSelected"
        Me.cmdDeleteSelected.Size = New System.Drawing.Size(300, 31)
        Me.cmdDeleteSelected.TabIndex = 51
        Me.cmdDeleteSelected.Text = "Markierte Wasserzeichen entfernen"
        '
        'FontDialog
        '
        Me.FontDialog.ShowEffects = false
        '
        'lblTxtForWatermark
        '
        Me.lblTxtForWatermark.AutoSize = true
        Me.lblTxtForWatermark.Location = New System.Drawing.Point(321, 86)
        Me.lblTxtForWatermark.Name = "lblTxtForWatermark"
        Me.lblTxtForWatermark.Size = New System.Drawing.Size(119, 13)
        Me.lblTxtForWatermark.TabIndex = 56
        Me.lblTxtForWatermark.Text = "Text für Wasserzeichen"
        '
        'lblFontName
        '
        Me.lblFontName.AutoSize = true
        Me.lblFontName.Location = New System.Drawing.Point(3, 0)
        Me.lblFontName.Name = "lblFontName"
        Me.lblFontName.Size = New System.Drawing.Size(52, 13)
        Me.lblFontName.TabIndex = 58
        Me.lblFontName.Text = "Schriftart:"
        '
        'lblFontSize
        '
        Me.lblFontSize.AutoSize = true
        Me.lblFontSize.Location = New System.Drawing.Point(3, 21)
        Me.lblFontSize.Name = "lblFontSize"
        Me.lblFontSize.Size = New System.Drawing.Size(67, 13)
        Me.lblFontSize.TabIndex = 59
        Me.lblFontSize.Text = "Schriftgröße:"
        '
        'lblBold
        '
        Me.lblBold.AutoSize = true
        Me.lblBold.Location = New System.Drawing.Point(3, 63)
        Me.lblBold.Name = "lblBold"
        Me.lblBold.Size = New System.Drawing.Size(28, 13)
        Me.lblBold.TabIndex = 60
        Me.lblBold.Text = "Fett:"
        '
        'lblItalic
        '
        Me.lblItalic.AutoSize = true
        Me.lblItalic.Location = New System.Drawing.Point(3, 42)
        Me.lblItalic.Name = "lblItalic"
        Me.lblItalic.Size = New System.Drawing.Size(39, 13)
        Me.lblItalic.TabIndex = 61
        Me.lblItalic.Text = "Kursiv:"
        '
        'TableLayoutPanel
        '
        Me.TableLayoutPanel.ColumnCount = 2
        Me.TableLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel.Controls.Add(Me.lblFontSize, 0, 1)
        Me.TableLayoutPanel.Controls.Add(Me.lblBold, 0, 3)
        Me.TableLayoutPanel.Controls.Add(Me.lblItalic, 0, 2)
        Me.TableLayoutPanel.Controls.Add(Me.lblBoldValue, 1, 3)
        Me.TableLayoutPanel.Controls.Add(Me.lblItalicValue, 1, 2)
        Me.TableLayoutPanel.Controls.Add(Me.lblFontSizeValue, 1, 1)
        Me.TableLayoutPanel.Controls.Add(Me.lblFontName, 0, 0)
        Me.TableLayoutPanel.Controls.Add(Me.lblFontNameValue, 1, 0)
        Me.TableLayoutPanel.Location = New System.Drawing.Point(321, 169)
        Me.TableLayoutPanel.Name = "TableLayoutPanel"
        Me.TableLayoutPanel.RowCount = 4
        Me.TableLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 21!))
        Me.TableLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 21!))
        Me.TableLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 21!))
        Me.TableLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 21!))
        Me.TableLayoutPanel.Size = New System.Drawing.Size(450, 82)
        Me.TableLayoutPanel.TabIndex = 62
        '
        'lblBoldValue
        '
        Me.lblBoldValue.AutoSize = true
        Me.lblBoldValue.Location = New System.Drawing.Point(76, 63)
        Me.lblBoldValue.Name = "lblBoldValue"
        Me.lblBoldValue.Size = New System.Drawing.Size(38, 13)
        Me.lblBoldValue.TabIndex = 66
        Me.lblBoldValue.Text = "NONE"
        '
        'lblItalicValue
        '
        Me.lblItalicValue.AutoSize = true
        Me.lblItalicValue.Location = New System.Drawing.Point(76, 42)
        Me.lblItalicValue.Name = "lblItalicValue"
        Me.lblItalicValue.Size = New System.Drawing.Size(38, 13)
        Me.lblItalicValue.TabIndex = 65
        Me.lblItalicValue.Text = "NONE"
        '
        'lblFontSizeValue
        '
        Me.lblFontSizeValue.AutoSize = true
        Me.lblFontSizeValue.Location = New System.Drawing.Point(76, 21)
        Me.lblFontSizeValue.Name = "lblFontSizeValue"
        Me.lblFontSizeValue.Size = New System.Drawing.Size(38, 13)
        Me.lblFontSizeValue.TabIndex = 64
        Me.lblFontSizeValue.Text = "NONE"
        '
        'lblFontNameValue
        '
        Me.lblFontNameValue.AutoSize = true
        Me.lblFontNameValue.Location = New System.Drawing.Point(76, 0)
        Me.lblFontNameValue.Name = "lblFontNameValue"
        Me.lblFontNameValue.Size = New System.Drawing.Size(38, 13)
        Me.lblFontNameValue.TabIndex = 63
        Me.lblFontNameValue.Text = "NONE"
        '
        'lblPreview
        '
        Me.lblPreview.BackColor = System.Drawing.Color.FromArgb(CType(CType(230,Byte),Integer), CType(CType(230,Byte),Integer), CType(CType(219,Byte),Integer))
        Me.lblPreview.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPreview.Font = New System.Drawing.Font("Microsoft Sans Serif", 36!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lblPreview.ForeColor = System.Drawing.Color.Red
        Me.lblPreview.Location = New System.Drawing.Point(321, 261)
        Me.lblPreview.Name = "lblPreview"
        Me.lblPreview.Size = New System.Drawing.Size(451, 123)
        Me.lblPreview.TabIndex = 63
        Me.lblPreview.Text = "Muster"
        Me.lblPreview.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtWatermark
        '
        Me.txtWatermark.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtWatermark.Location = New System.Drawing.Point(321, 103)
        Me.txtWatermark.Name = "txtWatermark"
        Me.txtWatermark.Size = New System.Drawing.Size(451, 22)
        Me.txtWatermark.TabIndex = 64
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
        Me.pnlTopPanel.TabIndex = 65
        '
        'lblHeadline
        '
        Me.lblHeadline.AutoSize = true
        Me.lblHeadline.Font = New System.Drawing.Font("Verdana", 24!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic),System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lblHeadline.ForeColor = System.Drawing.Color.White
        Me.lblHeadline.Location = New System.Drawing.Point(65, 15)
        Me.lblHeadline.Name = "lblHeadline"
        Me.lblHeadline.Size = New System.Drawing.Size(237, 38)
        Me.lblHeadline.TabIndex = 25
        Me.lblHeadline.Text = "Watermarks"
        '
        'picSWXHelper
        '
        Me.picSWXHelper.Image = My.Resources.Resources.screwdriver_1294338_1280
        Me.picSWXHelper.Location = New System.Drawing.Point(11, 11)
        Me.picSWXHelper.Name = "picSWXHelper"
        Me.picSWXHelper.Size = New System.Drawing.Size(48, 49)
        Me.picSWXHelper.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picSWXHelper.TabIndex = 1
        Me.picSWXHelper.TabStop = false
        '
        'cmdFont
        '
        Me.cmdFont.Location = New System.Drawing.Point(321, 132)
        Me.cmdFont.Name = "cmdFont"
        Me.cmdFont.Size = New System.Drawing.Size(123, 31)
        Me.cmdFont.TabIndex = 66
        Me.cmdFont.Text = "Schriftart"
        '
        'lstSheetnames
        '
        Me.lstSheetnames.CheckBoxes = true
        Me.lstSheetnames.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2})
        Me.lstSheetnames.FullRowSelect = true
        Me.lstSheetnames.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lstSheetnames.HideSelection = false
        Me.lstSheetnames.Location = New System.Drawing.Point(12, 86)
        Me.lstSheetnames.Name = "lstSheetnames"
        Me.lstSheetnames.Size = New System.Drawing.Size(300, 299)
        Me.lstSheetnames.TabIndex = 67
        Me.lstSheetnames.UseCompatibleStateImageBehavior = false
        Me.lstSheetnames.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Blattnamen"
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Wasserzeichen"
        '
        'bgwFindCurrentWatermarks
        '
        Me.bgwFindCurrentWatermarks.WorkerReportsProgress = true
        Me.bgwFindCurrentWatermarks.WorkerSupportsCancellation = true
        '
        'bgwDeleteSelected
        '
        Me.bgwDeleteSelected.WorkerReportsProgress = true
        Me.bgwDeleteSelected.WorkerSupportsCancellation = true
        '
        'bgwSetWatermarks
        '
        Me.bgwSetWatermarks.WorkerReportsProgress = true
        Me.bgwSetWatermarks.WorkerSupportsCancellation = true
        '
        'pnlBottomFrame
        '
        Me.pnlBottomFrame.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.pnlBottomFrame.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlBottomFrame.Controls.Add(Me.btnBackToMenu)
        Me.pnlBottomFrame.Controls.Add(Me.cmdEnd)
        Me.pnlBottomFrame.Controls.Add(Me.cmdWatermark)
        Me.pnlBottomFrame.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlBottomFrame.Location = New System.Drawing.Point(0, 469)
        Me.pnlBottomFrame.Name = "pnlBottomFrame"
        Me.pnlBottomFrame.Size = New System.Drawing.Size(784, 55)
        Me.pnlBottomFrame.TabIndex = 68
        '
        'btnBackToMenu
        '
        Me.btnBackToMenu.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.btnBackToMenu.Location = New System.Drawing.Point(12, 11)
        Me.btnBackToMenu.Name = "btnBackToMenu"
        Me.btnBackToMenu.Size = New System.Drawing.Size(100, 31)
        Me.btnBackToMenu.TabIndex = 69
        Me.btnBackToMenu.Text = "Zurück"
        Me.btnBackToMenu.UseVisualStyleBackColor = true
        '
        'frmWatermark
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96!, 96!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(784, 524)
        Me.Controls.Add(Me.pnlBottomFrame)
        Me.Controls.Add(Me.lstSheetnames)
        Me.Controls.Add(Me.cmdFont)
        Me.Controls.Add(Me.pnlTopPanel)
        Me.Controls.Add(Me.txtWatermark)
        Me.Controls.Add(Me.lblPreview)
        Me.Controls.Add(Me.TableLayoutPanel)
        Me.Controls.Add(Me.lblTxtForWatermark)
        Me.Controls.Add(Me.cmdDeleteSelected)
        Me.Controls.Add(Me.cmdUncheckAll)
        Me.Controls.Add(Me.cmdCheckAll)
        Me.Controls.Add(Me.cmdChangeColor)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = false
        Me.Name = "frmWatermark"
        Me.ShowIcon = false
        Me.Text = "SWXHelper"
        Me.TableLayoutPanel.ResumeLayout(false)
        Me.TableLayoutPanel.PerformLayout
        Me.pnlTopPanel.ResumeLayout(false)
        Me.pnlTopPanel.PerformLayout
        CType(Me.picSWXHelper,System.ComponentModel.ISupportInitialize).EndInit
        Me.pnlBottomFrame.ResumeLayout(false)
        Me.ResumeLayout(false)
        Me.PerformLayout

End Sub
    Friend WithEvents cmdChangeColor As System.Windows.Forms.Button
    Friend WithEvents cmdEnd As System.Windows.Forms.Button
    Friend WithEvents cmdWatermark As System.Windows.Forms.Button
    Friend WithEvents cmdCheckAll As System.Windows.Forms.Button
    Friend WithEvents cmdUncheckAll As System.Windows.Forms.Button
    Friend WithEvents FontDialog As System.Windows.Forms.FontDialog
    Friend WithEvents ColorDialog As System.Windows.Forms.ColorDialog
    Friend WithEvents lblTxtForWatermark As System.Windows.Forms.Label
    Friend WithEvents lblFontName As System.Windows.Forms.Label
    Friend WithEvents lblFontSize As System.Windows.Forms.Label
    Friend WithEvents lblBold As System.Windows.Forms.Label
    Friend WithEvents lblItalic As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lblFontNameValue As System.Windows.Forms.Label
    Friend WithEvents lblBoldValue As System.Windows.Forms.Label
    Friend WithEvents lblItalicValue As System.Windows.Forms.Label
    Friend WithEvents lblFontSizeValue As System.Windows.Forms.Label
    Friend WithEvents lblPreview As System.Windows.Forms.Label
    Friend WithEvents cmdDeleteSelected As System.Windows.Forms.Button
    Friend WithEvents txtWatermark As System.Windows.Forms.TextBox
    Friend WithEvents pnlTopPanel As System.Windows.Forms.Panel
    Friend WithEvents lblHeadline As System.Windows.Forms.Label
    Friend WithEvents picSWXHelper As System.Windows.Forms.PictureBox
    Friend WithEvents cmdFont As System.Windows.Forms.Button
    Friend WithEvents lstSheetnames As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents bgwFindCurrentWatermarks As System.ComponentModel.BackgroundWorker
    Friend WithEvents bgwDeleteSelected As System.ComponentModel.BackgroundWorker
    Friend WithEvents bgwSetWatermarks As System.ComponentModel.BackgroundWorker
    Friend WithEvents pnlBottomFrame As System.Windows.Forms.Panel
    Friend WithEvents btnBackToMenu As System.Windows.Forms.Button
End Class
