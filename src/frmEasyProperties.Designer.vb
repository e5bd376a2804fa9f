<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEasyProperties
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
        Me.tvAssemblyTree = New System.Windows.Forms.TreeView()
        Me.btnDeleteSelectedRow = New System.Windows.Forms.Button()
        Me.btnApply = New System.Windows.Forms.Button()
        Me.btnEnd = New System.Windows.Forms.Button()
        Me.btnReset = New System.Windows.Forms.Button()
        Me.lblChangesSaved = New System.Windows.Forms.Label()
        Me.btnDeleteAllRows = New System.Windows.Forms.Button()
        Me.gbForAllTabs = New System.Windows.Forms.GroupBox()
        Me.gbForCurrentTab = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.btnCSVimport = New System.Windows.Forms.Button()
        Me.btnCSVexport = New System.Windows.Forms.Button()
        Me.pnlBottomFrame = New System.Windows.Forms.Panel()
        Me.btnBackToMenu = New System.Windows.Forms.Button()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.tcProperties = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.dgvMainProp = New System.Windows.Forms.DataGridView()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.dgvCustomProp = New System.Windows.Forms.DataGridView()
        Me.Splitter1 = New System.Windows.Forms.Splitter()
        Me.pnlTopPanel.SuspendLayout()
        CType(Me.picSWXHelper, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbForAllTabs.SuspendLayout()
        Me.gbForCurrentTab.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.pnlBottomFrame.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.tcProperties.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.dgvMainProp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        CType(Me.dgvCustomProp, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.pnlTopPanel.Size = New System.Drawing.Size(1056, 70)
        Me.pnlTopPanel.TabIndex = 3
        '
        'lblHeadline
        '
        Me.lblHeadline.AutoSize = True
        Me.lblHeadline.Font = New System.Drawing.Font("Verdana", 21.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeadline.ForeColor = System.Drawing.Color.White
        Me.lblHeadline.Location = New System.Drawing.Point(65, 15)
        Me.lblHeadline.Name = "lblHeadline"
        Me.lblHeadline.Size = New System.Drawing.Size(257, 35)
        Me.lblHeadline.TabIndex = 25
        Me.lblHeadline.Text = "EasyProperties"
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
        'tvAssemblyTree
        '
        Me.tvAssemblyTree.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tvAssemblyTree.Location = New System.Drawing.Point(3, 5)
        Me.tvAssemblyTree.Name = "tvAssemblyTree"
        Me.tvAssemblyTree.Size = New System.Drawing.Size(341, 489)
        Me.tvAssemblyTree.TabIndex = 4
        '
        'btnDeleteSelectedRow
        '
        Me.btnDeleteSelectedRow.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDeleteSelectedRow.Location = New System.Drawing.Point(3, 3)
        Me.btnDeleteSelectedRow.Name = "btnDeleteSelectedRow"
        Me.btnDeleteSelectedRow.Size = New System.Drawing.Size(298, 25)
        Me.btnDeleteSelectedRow.TabIndex = 9
        Me.btnDeleteSelectedRow.Text = "Aktuellen Eintrag entfernen"
        Me.btnDeleteSelectedRow.UseVisualStyleBackColor = True
        '
        'btnApply
        '
        Me.btnApply.Location = New System.Drawing.Point(20, 24)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.Size = New System.Drawing.Size(114, 32)
        Me.btnApply.TabIndex = 6
        Me.btnApply.Text = "Übernehmen"
        Me.btnApply.UseVisualStyleBackColor = True
        '
        'btnEnd
        '
        Me.btnEnd.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEnd.Location = New System.Drawing.Point(943, 12)
        Me.btnEnd.Name = "btnEnd"
        Me.btnEnd.Size = New System.Drawing.Size(100, 30)
        Me.btnEnd.TabIndex = 7
        Me.btnEnd.Text = "Beenden"
        Me.btnEnd.UseVisualStyleBackColor = True
        '
        'btnReset
        '
        Me.btnReset.Location = New System.Drawing.Point(140, 24)
        Me.btnReset.Name = "btnReset"
        Me.btnReset.Size = New System.Drawing.Size(114, 32)
        Me.btnReset.TabIndex = 8
        Me.btnReset.Text = "Zurücksetzen"
        Me.btnReset.UseVisualStyleBackColor = True
        '
        'lblChangesSaved
        '
        Me.lblChangesSaved.AutoSize = True
        Me.lblChangesSaved.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblChangesSaved.Location = New System.Drawing.Point(260, 31)
        Me.lblChangesSaved.Name = "lblChangesSaved"
        Me.lblChangesSaved.Size = New System.Drawing.Size(309, 17)
        Me.lblChangesSaved.TabIndex = 10
        Me.lblChangesSaved.Text = "Achtung! Änderungen noch NICHT übernommen"
        Me.lblChangesSaved.Visible = False
        '
        'btnDeleteAllRows
        '
        Me.btnDeleteAllRows.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDeleteAllRows.Location = New System.Drawing.Point(307, 3)
        Me.btnDeleteAllRows.Name = "btnDeleteAllRows"
        Me.btnDeleteAllRows.Size = New System.Drawing.Size(298, 25)
        Me.btnDeleteAllRows.TabIndex = 11
        Me.btnDeleteAllRows.Text = "Alle Einträge entfernen"
        Me.btnDeleteAllRows.UseVisualStyleBackColor = True
        '
        'gbForAllTabs
        '
        Me.gbForAllTabs.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbForAllTabs.Controls.Add(Me.btnApply)
        Me.gbForAllTabs.Controls.Add(Me.btnReset)
        Me.gbForAllTabs.Controls.Add(Me.lblChangesSaved)
        Me.gbForAllTabs.Location = New System.Drawing.Point(7, 417)
        Me.gbForAllTabs.Name = "gbForAllTabs"
        Me.gbForAllTabs.Size = New System.Drawing.Size(614, 71)
        Me.gbForAllTabs.TabIndex = 12
        Me.gbForAllTabs.TabStop = False
        Me.gbForAllTabs.Text = "Globale Optionen"
        '
        'gbForCurrentTab
        '
        Me.gbForCurrentTab.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbForCurrentTab.Controls.Add(Me.TableLayoutPanel1)
        Me.gbForCurrentTab.Location = New System.Drawing.Point(9, 335)
        Me.gbForCurrentTab.Name = "gbForCurrentTab"
        Me.gbForCurrentTab.Size = New System.Drawing.Size(614, 82)
        Me.gbForCurrentTab.TabIndex = 13
        Me.gbForCurrentTab.TabStop = False
        Me.gbForCurrentTab.Text = "Aktionen für den aktuellen Tab"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.btnCSVimport, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.btnCSVexport, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.btnDeleteAllRows, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.btnDeleteSelectedRow, 0, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(3, 16)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(608, 63)
        Me.TableLayoutPanel1.TabIndex = 16
        '
        'btnCSVimport
        '
        Me.btnCSVimport.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCSVimport.Location = New System.Drawing.Point(3, 34)
        Me.btnCSVimport.Name = "btnCSVimport"
        Me.btnCSVimport.Size = New System.Drawing.Size(298, 26)
        Me.btnCSVimport.TabIndex = 13
        Me.btnCSVimport.Text = "CSV importieren"
        Me.btnCSVimport.UseVisualStyleBackColor = True
        '
        'btnCSVexport
        '
        Me.btnCSVexport.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCSVexport.Location = New System.Drawing.Point(307, 34)
        Me.btnCSVexport.Name = "btnCSVexport"
        Me.btnCSVexport.Size = New System.Drawing.Size(298, 26)
        Me.btnCSVexport.TabIndex = 12
        Me.btnCSVexport.Text = "CSV exportieren"
        Me.btnCSVexport.UseVisualStyleBackColor = True
        '
        'pnlBottomFrame
        '
        Me.pnlBottomFrame.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.pnlBottomFrame.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlBottomFrame.Controls.Add(Me.btnBackToMenu)
        Me.pnlBottomFrame.Controls.Add(Me.btnEnd)
        Me.pnlBottomFrame.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlBottomFrame.Location = New System.Drawing.Point(0, 586)
        Me.pnlBottomFrame.Name = "pnlBottomFrame"
        Me.pnlBottomFrame.Size = New System.Drawing.Size(1056, 55)
        Me.pnlBottomFrame.TabIndex = 14
        '
        'btnBackToMenu
        '
        Me.btnBackToMenu.Location = New System.Drawing.Point(11, 12)
        Me.btnBackToMenu.Name = "btnBackToMenu"
        Me.btnBackToMenu.Size = New System.Drawing.Size(100, 30)
        Me.btnBackToMenu.TabIndex = 8
        Me.btnBackToMenu.Text = "Zurück"
        Me.btnBackToMenu.UseVisualStyleBackColor = True
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainer1.Location = New System.Drawing.Point(8, 75)
        Me.SplitContainer1.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.BackColor = System.Drawing.SystemColors.Control
        Me.SplitContainer1.Panel1.Controls.Add(Me.tvAssemblyTree)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.tcProperties)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Splitter1)
        Me.SplitContainer1.Panel2.Controls.Add(Me.gbForAllTabs)
        Me.SplitContainer1.Panel2.Controls.Add(Me.gbForCurrentTab)
        Me.SplitContainer1.Size = New System.Drawing.Size(1041, 495)
        Me.SplitContainer1.SplitterDistance = 346
        Me.SplitContainer1.SplitterWidth = 8
        Me.SplitContainer1.TabIndex = 15
        '
        'tcProperties
        '
        Me.tcProperties.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tcProperties.Controls.Add(Me.TabPage1)
        Me.tcProperties.Controls.Add(Me.TabPage2)
        Me.tcProperties.Location = New System.Drawing.Point(7, 5)
        Me.tcProperties.Name = "tcProperties"
        Me.tcProperties.SelectedIndex = 0
        Me.tcProperties.Size = New System.Drawing.Size(620, 325)
        Me.tcProperties.TabIndex = 6
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.dgvMainProp)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3, 3, 3, 3)
        Me.TabPage1.Size = New System.Drawing.Size(612, 299)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "TabPage1"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'dgvMainProp
        '
        Me.dgvMainProp.AllowUserToResizeRows = False
        Me.dgvMainProp.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvMainProp.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvMainProp.Location = New System.Drawing.Point(6, 6)
        Me.dgvMainProp.Name = "dgvMainProp"
        Me.dgvMainProp.RowHeadersWidth = 62
        Me.dgvMainProp.Size = New System.Drawing.Size(608, 285)
        Me.dgvMainProp.TabIndex = 2
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.dgvCustomProp)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3, 3, 3, 3)
        Me.TabPage2.Size = New System.Drawing.Size(611, 299)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "TabPage2"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'dgvCustomProp
        '
        Me.dgvCustomProp.AllowUserToResizeRows = False
        Me.dgvCustomProp.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvCustomProp.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvCustomProp.Location = New System.Drawing.Point(6, 6)
        Me.dgvCustomProp.Name = "dgvCustomProp"
        Me.dgvCustomProp.RowHeadersWidth = 62
        Me.dgvCustomProp.Size = New System.Drawing.Size(607, 285)
        Me.dgvCustomProp.TabIndex = 1
        '
        'Splitter1
        '
        Me.Splitter1.Location = New System.Drawing.Point(0, 0)
        Me.Splitter1.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(2, 495)
        Me.Splitter1.TabIndex = 0
        Me.Splitter1.TabStop = False
        '
        'frmEasyProperties
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(1056, 641)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.pnlBottomFrame)
        Me.Controls.Add(Me.pnlTopPanel)
        Me.MinimumSize = New System.Drawing.Size(1072, 680)
        Me.Name = "frmEasyProperties"
        Me.ShowIcon = False
        Me.Text = "SWXHelper"
        Me.pnlTopPanel.ResumeLayout(False)
        Me.pnlTopPanel.PerformLayout()
        CType(Me.picSWXHelper, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbForAllTabs.ResumeLayout(False)
        Me.gbForAllTabs.PerformLayout()
        Me.gbForCurrentTab.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.pnlBottomFrame.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.tcProperties.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        CType(Me.dgvMainProp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        CType(Me.dgvCustomProp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlTopPanel As System.Windows.Forms.Panel
    Friend WithEvents lblHeadline As System.Windows.Forms.Label
    Friend WithEvents picSWXHelper As System.Windows.Forms.PictureBox
    Friend WithEvents tvAssemblyTree As System.Windows.Forms.TreeView
    Friend WithEvents btnApply As System.Windows.Forms.Button
    Friend WithEvents btnEnd As System.Windows.Forms.Button
    Friend WithEvents btnReset As System.Windows.Forms.Button
    Friend WithEvents btnDeleteSelectedRow As System.Windows.Forms.Button
    Friend WithEvents lblChangesSaved As System.Windows.Forms.Label
    Friend WithEvents btnDeleteAllRows As System.Windows.Forms.Button
    Friend WithEvents gbForAllTabs As System.Windows.Forms.GroupBox
    Friend WithEvents gbForCurrentTab As System.Windows.Forms.GroupBox
    Friend WithEvents pnlBottomFrame As System.Windows.Forms.Panel
    Friend WithEvents btnBackToMenu As System.Windows.Forms.Button
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Private WithEvents tcProperties As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents dgvMainProp As System.Windows.Forms.DataGridView
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents dgvCustomProp As System.Windows.Forms.DataGridView
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents btnCSVimport As Button
    Friend WithEvents btnCSVexport As Button
End Class
