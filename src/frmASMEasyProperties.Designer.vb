<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmASMEasyProperties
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
        Me.tlpRight = New System.Windows.Forms.TableLayoutPanel()
        Me.tcProperties = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.dgvMainProp = New System.Windows.Forms.DataGridView()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.dgvCustomProp = New System.Windows.Forms.DataGridView()
        Me.pnlBottomFrame = New System.Windows.Forms.Panel()
        Me.btnBackToMenu = New System.Windows.Forms.Button()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.pnlTopPanel.SuspendLayout()
        CType(Me.picSWXHelper, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbForAllTabs.SuspendLayout()
        Me.gbForCurrentTab.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.tlpRight.SuspendLayout()
        Me.tcProperties.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.dgvMainProp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        CType(Me.dgvCustomProp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlBottomFrame.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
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
        Me.pnlTopPanel.Size = New System.Drawing.Size(1320, 87)
        Me.pnlTopPanel.TabIndex = 3
        '
        'lblHeadline
        '
        Me.lblHeadline.AutoSize = True
        Me.lblHeadline.Font = New System.Drawing.Font("Verdana", 21.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeadline.ForeColor = System.Drawing.Color.White
        Me.lblHeadline.Location = New System.Drawing.Point(81, 19)
        Me.lblHeadline.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblHeadline.Name = "lblHeadline"
        Me.lblHeadline.Size = New System.Drawing.Size(332, 45)
        Me.lblHeadline.TabIndex = 25
        Me.lblHeadline.Text = "EasyProperties"
        '
        'picSWXHelper
        '
        Me.picSWXHelper.Image = My.Resources.screwdriver_1294338_1280
        Me.picSWXHelper.Location = New System.Drawing.Point(14, 14)
        Me.picSWXHelper.Margin = New System.Windows.Forms.Padding(4)
        Me.picSWXHelper.Name = "picSWXHelper"
        Me.picSWXHelper.Size = New System.Drawing.Size(60, 60)
        Me.picSWXHelper.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picSWXHelper.TabIndex = 1
        Me.picSWXHelper.TabStop = False
        '
        'tvAssemblyTree
        '
        Me.tvAssemblyTree.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tvAssemblyTree.Location = New System.Drawing.Point(0, 0)
        Me.tvAssemblyTree.Margin = New System.Windows.Forms.Padding(12)
        Me.tvAssemblyTree.Name = "tvAssemblyTree"
        Me.tvAssemblyTree.Size = New System.Drawing.Size(344, 643)
        Me.tvAssemblyTree.TabIndex = 4
        '
        'btnDeleteSelectedRow
        '
        Me.btnDeleteSelectedRow.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDeleteSelectedRow.Location = New System.Drawing.Point(4, 8)
        Me.btnDeleteSelectedRow.Margin = New System.Windows.Forms.Padding(4)
        Me.btnDeleteSelectedRow.Name = "btnDeleteSelectedRow"
        Me.btnDeleteSelectedRow.Size = New System.Drawing.Size(467, 40)
        Me.btnDeleteSelectedRow.TabIndex = 9
        Me.btnDeleteSelectedRow.Text = "Aktuellen Eintrag entfernen"
        Me.btnDeleteSelectedRow.UseVisualStyleBackColor = True
        '
        'btnApply
        '
        Me.btnApply.Location = New System.Drawing.Point(25, 30)
        Me.btnApply.Margin = New System.Windows.Forms.Padding(4)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.Size = New System.Drawing.Size(142, 40)
        Me.btnApply.TabIndex = 6
        Me.btnApply.Text = "Übernehmen"
        Me.btnApply.UseVisualStyleBackColor = True
        '
        'btnEnd
        '
        Me.btnEnd.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEnd.Location = New System.Drawing.Point(1179, 15)
        Me.btnEnd.Margin = New System.Windows.Forms.Padding(4)
        Me.btnEnd.Name = "btnEnd"
        Me.btnEnd.Size = New System.Drawing.Size(125, 38)
        Me.btnEnd.TabIndex = 7
        Me.btnEnd.Text = "Beenden"
        Me.btnEnd.UseVisualStyleBackColor = True
        '
        'btnReset
        '
        Me.btnReset.Location = New System.Drawing.Point(175, 30)
        Me.btnReset.Margin = New System.Windows.Forms.Padding(4)
        Me.btnReset.Name = "btnReset"
        Me.btnReset.Size = New System.Drawing.Size(142, 40)
        Me.btnReset.TabIndex = 8
        Me.btnReset.Text = "Zurücksetzen"
        Me.btnReset.UseVisualStyleBackColor = True
        '
        'lblChangesSaved
        '
        Me.lblChangesSaved.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblChangesSaved.AutoSize = True
        Me.lblChangesSaved.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblChangesSaved.Location = New System.Drawing.Point(325, 39)
        Me.lblChangesSaved.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblChangesSaved.Name = "lblChangesSaved"
        Me.lblChangesSaved.Size = New System.Drawing.Size(401, 23)
        Me.lblChangesSaved.TabIndex = 10
        Me.lblChangesSaved.Text = "Achtung! Änderungen noch NICHT übernommen"
        Me.lblChangesSaved.Visible = False
        '
        'btnDeleteAllRows
        '
        Me.btnDeleteAllRows.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDeleteAllRows.Location = New System.Drawing.Point(479, 8)
        Me.btnDeleteAllRows.Margin = New System.Windows.Forms.Padding(4)
        Me.btnDeleteAllRows.Name = "btnDeleteAllRows"
        Me.btnDeleteAllRows.Size = New System.Drawing.Size(467, 40)
        Me.btnDeleteAllRows.TabIndex = 11
        Me.btnDeleteAllRows.Text = "Alle Einträge entfernen"
        Me.btnDeleteAllRows.UseVisualStyleBackColor = True
        '
        'gbForAllTabs
        '
        Me.gbForAllTabs.Controls.Add(Me.btnApply)
        Me.gbForAllTabs.Controls.Add(Me.btnReset)
        Me.gbForAllTabs.Controls.Add(Me.lblChangesSaved)
        Me.gbForAllTabs.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbForAllTabs.Location = New System.Drawing.Point(4, 551)
        Me.gbForAllTabs.Margin = New System.Windows.Forms.Padding(4)
        Me.gbForAllTabs.Name = "gbForAllTabs"
        Me.gbForAllTabs.Padding = New System.Windows.Forms.Padding(4)
        Me.gbForAllTabs.Size = New System.Drawing.Size(958, 88)
        Me.gbForAllTabs.TabIndex = 12
        Me.gbForAllTabs.TabStop = False
        Me.gbForAllTabs.Text = "Globale Optionen"
        '
        'gbForCurrentTab
        '
        Me.gbForCurrentTab.Controls.Add(Me.TableLayoutPanel1)
        Me.gbForCurrentTab.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbForCurrentTab.Location = New System.Drawing.Point(4, 406)
        Me.gbForCurrentTab.Margin = New System.Windows.Forms.Padding(4)
        Me.gbForCurrentTab.Name = "gbForCurrentTab"
        Me.gbForCurrentTab.Padding = New System.Windows.Forms.Padding(4)
        Me.gbForCurrentTab.Size = New System.Drawing.Size(958, 137)
        Me.gbForCurrentTab.TabIndex = 13
        Me.gbForCurrentTab.TabStop = False
        Me.gbForCurrentTab.Text = "Aktionen für den aktuellen Tab"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.btnDeleteAllRows, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.btnDeleteSelectedRow, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.btnCSVimport, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.btnCSVexport, 1, 1)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(4, 19)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(2)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(950, 114)
        Me.TableLayoutPanel1.TabIndex = 16
        '
        'btnCSVimport
        '
        Me.btnCSVimport.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCSVimport.Location = New System.Drawing.Point(4, 65)
        Me.btnCSVimport.Margin = New System.Windows.Forms.Padding(4)
        Me.btnCSVimport.Name = "btnCSVimport"
        Me.btnCSVimport.Size = New System.Drawing.Size(467, 40)
        Me.btnCSVimport.TabIndex = 13
        Me.btnCSVimport.Text = "CSV importieren"
        Me.btnCSVimport.UseVisualStyleBackColor = True
        '
        'btnCSVexport
        '
        Me.btnCSVexport.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCSVexport.Location = New System.Drawing.Point(479, 65)
        Me.btnCSVexport.Margin = New System.Windows.Forms.Padding(4)
        Me.btnCSVexport.Name = "btnCSVexport"
        Me.btnCSVexport.Size = New System.Drawing.Size(467, 40)
        Me.btnCSVexport.TabIndex = 12
        Me.btnCSVexport.Text = "CSV exportieren"
        Me.btnCSVexport.UseVisualStyleBackColor = True
        '
        'tlpRight
        '
        Me.tlpRight.ColumnCount = 1
        Me.tlpRight.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpRight.Controls.Add(Me.tcProperties, 0, 0)
        Me.tlpRight.Controls.Add(Me.gbForCurrentTab, 0, 1)
        Me.tlpRight.Controls.Add(Me.gbForAllTabs, 0, 2)
        Me.tlpRight.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpRight.Location = New System.Drawing.Point(0, 0)
        Me.tlpRight.Margin = New System.Windows.Forms.Padding(0)
        Me.tlpRight.Name = "tlpRight"
        Me.tlpRight.RowCount = 3
        Me.tlpRight.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpRight.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 145.0!))
        Me.tlpRight.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 96.0!))
        Me.tlpRight.Size = New System.Drawing.Size(966, 643)
        Me.tlpRight.TabIndex = 16
        '
        'tcProperties
        '
        Me.tcProperties.Controls.Add(Me.TabPage1)
        Me.tcProperties.Controls.Add(Me.TabPage2)
        Me.tcProperties.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tcProperties.Location = New System.Drawing.Point(4, 4)
        Me.tcProperties.Margin = New System.Windows.Forms.Padding(4)
        Me.tcProperties.Name = "tcProperties"
        Me.tcProperties.SelectedIndex = 0
        Me.tcProperties.Size = New System.Drawing.Size(958, 394)
        Me.tcProperties.TabIndex = 6
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.dgvMainProp)
        Me.TabPage1.Location = New System.Drawing.Point(4, 25)
        Me.TabPage1.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(4)
        Me.TabPage1.Size = New System.Drawing.Size(950, 365)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "TabPage1"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'dgvMainProp
        '
        Me.dgvMainProp.AllowUserToResizeRows = False
        Me.dgvMainProp.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvMainProp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvMainProp.Location = New System.Drawing.Point(4, 4)
        Me.dgvMainProp.Margin = New System.Windows.Forms.Padding(4)
        Me.dgvMainProp.Name = "dgvMainProp"
        Me.dgvMainProp.RowHeadersWidth = 62
        Me.dgvMainProp.Size = New System.Drawing.Size(942, 357)
        Me.dgvMainProp.TabIndex = 2
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.dgvCustomProp)
        Me.TabPage2.Location = New System.Drawing.Point(4, 25)
        Me.TabPage2.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(4)
        Me.TabPage2.Size = New System.Drawing.Size(950, 365)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "TabPage2"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'dgvCustomProp
        '
        Me.dgvCustomProp.AllowUserToResizeRows = False
        Me.dgvCustomProp.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvCustomProp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvCustomProp.Location = New System.Drawing.Point(4, 4)
        Me.dgvCustomProp.Margin = New System.Windows.Forms.Padding(4)
        Me.dgvCustomProp.Name = "dgvCustomProp"
        Me.dgvCustomProp.RowHeadersWidth = 62
        Me.dgvCustomProp.Size = New System.Drawing.Size(942, 357)
        Me.dgvCustomProp.TabIndex = 1
        '
        'pnlBottomFrame
        '
        Me.pnlBottomFrame.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.pnlBottomFrame.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlBottomFrame.Controls.Add(Me.btnBackToMenu)
        Me.pnlBottomFrame.Controls.Add(Me.btnEnd)
        Me.pnlBottomFrame.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlBottomFrame.Location = New System.Drawing.Point(0, 730)
        Me.pnlBottomFrame.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlBottomFrame.Name = "pnlBottomFrame"
        Me.pnlBottomFrame.Size = New System.Drawing.Size(1320, 68)
        Me.pnlBottomFrame.TabIndex = 14
        '
        'btnBackToMenu
        '
        Me.btnBackToMenu.Location = New System.Drawing.Point(14, 15)
        Me.btnBackToMenu.Margin = New System.Windows.Forms.Padding(4)
        Me.btnBackToMenu.Name = "btnBackToMenu"
        Me.btnBackToMenu.Size = New System.Drawing.Size(125, 38)
        Me.btnBackToMenu.TabIndex = 8
        Me.btnBackToMenu.Text = "Zurück"
        Me.btnBackToMenu.UseVisualStyleBackColor = True
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 87)
        Me.SplitContainer1.Margin = New System.Windows.Forms.Padding(2)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.BackColor = System.Drawing.SystemColors.Control
        Me.SplitContainer1.Panel1.Controls.Add(Me.tvAssemblyTree)
        Me.SplitContainer1.Panel1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SplitContainer1.Panel1MinSize = 300
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.tlpRight)
        Me.SplitContainer1.Panel2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SplitContainer1.Panel2MinSize = 300
        Me.SplitContainer1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SplitContainer1.Size = New System.Drawing.Size(1320, 643)
        Me.SplitContainer1.SplitterDistance = 344
        Me.SplitContainer1.SplitterWidth = 10
        Me.SplitContainer1.TabIndex = 15
        '
        'frmASMEasyProperties
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(120.0!, 120.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(1320, 798)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.pnlBottomFrame)
        Me.Controls.Add(Me.pnlTopPanel)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MinimumSize = New System.Drawing.Size(1336, 835)
        Me.Name = "frmASMEasyProperties"
        Me.ShowIcon = False
        Me.Text = "SWXHelper"
        Me.pnlTopPanel.ResumeLayout(False)
        Me.pnlTopPanel.PerformLayout()
        CType(Me.picSWXHelper, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbForAllTabs.ResumeLayout(False)
        Me.gbForAllTabs.PerformLayout()
        Me.gbForCurrentTab.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.tlpRight.ResumeLayout(False)
        Me.tcProperties.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        CType(Me.dgvMainProp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        CType(Me.dgvCustomProp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlBottomFrame.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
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
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents tlpRight As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents btnCSVimport As System.Windows.Forms.Button
    Friend WithEvents btnCSVexport As System.Windows.Forms.Button
End Class
