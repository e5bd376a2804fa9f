<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPartEasyProperties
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPartEasyProperties))
        Me.pnlTopPanel = New System.Windows.Forms.Panel()
        Me.lblHeadline = New System.Windows.Forms.Label()
        Me.picSWXHelper = New System.Windows.Forms.PictureBox()
        Me.pnlBottomFrame = New System.Windows.Forms.Panel()
        Me.btnBackToMenu = New System.Windows.Forms.Button()
        Me.btnEnd = New System.Windows.Forms.Button()
        Me.tlpRight = New System.Windows.Forms.TableLayoutPanel()
        Me.tcProperties = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.dgvMainProp = New System.Windows.Forms.DataGridView()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.dgvCustomProp = New System.Windows.Forms.DataGridView()
        Me.gbForCurrentTab = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.btnDeleteAllRows = New System.Windows.Forms.Button()
        Me.btnDeleteSelectedRow = New System.Windows.Forms.Button()
        Me.btnCSVimport = New System.Windows.Forms.Button()
        Me.btnCSVexport = New System.Windows.Forms.Button()
        Me.gbForAllTabs = New System.Windows.Forms.GroupBox()
        Me.btnApply = New System.Windows.Forms.Button()
        Me.btnReset = New System.Windows.Forms.Button()
        Me.lblChangesSaved = New System.Windows.Forms.Label()
        Me.pnlTopPanel.SuspendLayout()
        CType(Me.picSWXHelper, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlBottomFrame.SuspendLayout()
        Me.tlpRight.SuspendLayout()
        Me.tcProperties.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.dgvMainProp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        CType(Me.dgvCustomProp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbForCurrentTab.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.gbForAllTabs.SuspendLayout()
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
        Me.pnlTopPanel.Size = New System.Drawing.Size(1134, 87)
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
        Me.lblHeadline.Size = New System.Drawing.Size(358, 48)
        Me.lblHeadline.TabIndex = 25
        Me.lblHeadline.Text = "EasyProperties"
        '
        'picSWXHelper
        '
        Me.picSWXHelper.Image = CType(resources.GetObject("picSWXHelper.Image"), System.Drawing.Image)
        Me.picSWXHelper.Location = New System.Drawing.Point(11, 14)
        Me.picSWXHelper.Margin = New System.Windows.Forms.Padding(4)
        Me.picSWXHelper.Name = "picSWXHelper"
        Me.picSWXHelper.Size = New System.Drawing.Size(60, 60)
        Me.picSWXHelper.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picSWXHelper.TabIndex = 1
        Me.picSWXHelper.TabStop = False
        '
        'pnlBottomFrame
        '
        Me.pnlBottomFrame.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.pnlBottomFrame.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlBottomFrame.Controls.Add(Me.btnBackToMenu)
        Me.pnlBottomFrame.Controls.Add(Me.btnEnd)
        Me.pnlBottomFrame.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlBottomFrame.Location = New System.Drawing.Point(0, 636)
        Me.pnlBottomFrame.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlBottomFrame.Name = "pnlBottomFrame"
        Me.pnlBottomFrame.Size = New System.Drawing.Size(1134, 68)
        Me.pnlBottomFrame.TabIndex = 23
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
        'btnEnd
        '
        Me.btnEnd.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEnd.Location = New System.Drawing.Point(993, 15)
        Me.btnEnd.Margin = New System.Windows.Forms.Padding(4)
        Me.btnEnd.Name = "btnEnd"
        Me.btnEnd.Size = New System.Drawing.Size(125, 38)
        Me.btnEnd.TabIndex = 7
        Me.btnEnd.Text = "Beenden"
        Me.btnEnd.UseVisualStyleBackColor = True
        '
        'tlpRight
        '
        Me.tlpRight.ColumnCount = 1
        Me.tlpRight.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpRight.Controls.Add(Me.tcProperties, 0, 0)
        Me.tlpRight.Controls.Add(Me.gbForCurrentTab, 0, 1)
        Me.tlpRight.Controls.Add(Me.gbForAllTabs, 0, 2)
        Me.tlpRight.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpRight.Location = New System.Drawing.Point(0, 87)
        Me.tlpRight.Margin = New System.Windows.Forms.Padding(0)
        Me.tlpRight.Name = "tlpRight"
        Me.tlpRight.RowCount = 3
        Me.tlpRight.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpRight.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 145.0!))
        Me.tlpRight.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 96.0!))
        Me.tlpRight.Size = New System.Drawing.Size(1134, 549)
        Me.tlpRight.TabIndex = 24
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
        Me.tcProperties.Size = New System.Drawing.Size(1126, 300)
        Me.tcProperties.TabIndex = 6
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.dgvMainProp)
        Me.TabPage1.Location = New System.Drawing.Point(4, 25)
        Me.TabPage1.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(4)
        Me.TabPage1.Size = New System.Drawing.Size(1118, 271)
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
        Me.dgvMainProp.Size = New System.Drawing.Size(1110, 263)
        Me.dgvMainProp.TabIndex = 2
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.dgvCustomProp)
        Me.TabPage2.Location = New System.Drawing.Point(4, 25)
        Me.TabPage2.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(4)
        Me.TabPage2.Size = New System.Drawing.Size(1118, 271)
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
        Me.dgvCustomProp.Size = New System.Drawing.Size(1110, 263)
        Me.dgvCustomProp.TabIndex = 1
        '
        'gbForCurrentTab
        '
        Me.gbForCurrentTab.Controls.Add(Me.TableLayoutPanel1)
        Me.gbForCurrentTab.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbForCurrentTab.Location = New System.Drawing.Point(4, 312)
        Me.gbForCurrentTab.Margin = New System.Windows.Forms.Padding(4)
        Me.gbForCurrentTab.Name = "gbForCurrentTab"
        Me.gbForCurrentTab.Padding = New System.Windows.Forms.Padding(4)
        Me.gbForCurrentTab.Size = New System.Drawing.Size(1126, 137)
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
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(1118, 114)
        Me.TableLayoutPanel1.TabIndex = 16
        '
        'btnDeleteAllRows
        '
        Me.btnDeleteAllRows.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDeleteAllRows.Location = New System.Drawing.Point(563, 8)
        Me.btnDeleteAllRows.Margin = New System.Windows.Forms.Padding(4)
        Me.btnDeleteAllRows.Name = "btnDeleteAllRows"
        Me.btnDeleteAllRows.Size = New System.Drawing.Size(551, 40)
        Me.btnDeleteAllRows.TabIndex = 11
        Me.btnDeleteAllRows.Text = "Alle Einträge entfernen"
        Me.btnDeleteAllRows.UseVisualStyleBackColor = True
        '
        'btnDeleteSelectedRow
        '
        Me.btnDeleteSelectedRow.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDeleteSelectedRow.Location = New System.Drawing.Point(4, 8)
        Me.btnDeleteSelectedRow.Margin = New System.Windows.Forms.Padding(4)
        Me.btnDeleteSelectedRow.Name = "btnDeleteSelectedRow"
        Me.btnDeleteSelectedRow.Size = New System.Drawing.Size(551, 40)
        Me.btnDeleteSelectedRow.TabIndex = 9
        Me.btnDeleteSelectedRow.Text = "Aktuellen Eintrag entfernen"
        Me.btnDeleteSelectedRow.UseVisualStyleBackColor = True
        '
        'btnCSVimport
        '
        Me.btnCSVimport.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCSVimport.Location = New System.Drawing.Point(4, 65)
        Me.btnCSVimport.Margin = New System.Windows.Forms.Padding(4)
        Me.btnCSVimport.Name = "btnCSVimport"
        Me.btnCSVimport.Size = New System.Drawing.Size(551, 40)
        Me.btnCSVimport.TabIndex = 13
        Me.btnCSVimport.Text = "CSV importieren"
        Me.btnCSVimport.UseVisualStyleBackColor = True
        '
        'btnCSVexport
        '
        Me.btnCSVexport.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCSVexport.Location = New System.Drawing.Point(563, 65)
        Me.btnCSVexport.Margin = New System.Windows.Forms.Padding(4)
        Me.btnCSVexport.Name = "btnCSVexport"
        Me.btnCSVexport.Size = New System.Drawing.Size(551, 40)
        Me.btnCSVexport.TabIndex = 12
        Me.btnCSVexport.Text = "CSV exportieren"
        Me.btnCSVexport.UseVisualStyleBackColor = True
        '
        'gbForAllTabs
        '
        Me.gbForAllTabs.Controls.Add(Me.btnApply)
        Me.gbForAllTabs.Controls.Add(Me.btnReset)
        Me.gbForAllTabs.Controls.Add(Me.lblChangesSaved)
        Me.gbForAllTabs.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbForAllTabs.Location = New System.Drawing.Point(4, 457)
        Me.gbForAllTabs.Margin = New System.Windows.Forms.Padding(4)
        Me.gbForAllTabs.Name = "gbForAllTabs"
        Me.gbForAllTabs.Padding = New System.Windows.Forms.Padding(4)
        Me.gbForAllTabs.Size = New System.Drawing.Size(1126, 88)
        Me.gbForAllTabs.TabIndex = 12
        Me.gbForAllTabs.TabStop = False
        Me.gbForAllTabs.Text = "Globale Optionen"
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
        'frmPartEasyProperties
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1134, 704)
        Me.Controls.Add(Me.tlpRight)
        Me.Controls.Add(Me.pnlBottomFrame)
        Me.Controls.Add(Me.pnlTopPanel)
        Me.Name = "frmPartEasyProperties"
        Me.ShowIcon = False
        Me.Text = "SWXHelper"
        Me.pnlTopPanel.ResumeLayout(False)
        Me.pnlTopPanel.PerformLayout()
        CType(Me.picSWXHelper, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlBottomFrame.ResumeLayout(False)
        Me.tlpRight.ResumeLayout(False)
        Me.tcProperties.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        CType(Me.dgvMainProp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        CType(Me.dgvCustomProp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbForCurrentTab.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.gbForAllTabs.ResumeLayout(False)
        Me.gbForAllTabs.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents pnlTopPanel As Panel
    Friend WithEvents lblHeadline As Label
    Friend WithEvents picSWXHelper As PictureBox
    Friend WithEvents pnlBottomFrame As Panel
    Friend WithEvents btnBackToMenu As Button
    Friend WithEvents btnEnd As Button
    Friend WithEvents tlpRight As TableLayoutPanel
    Private WithEvents tcProperties As TabControl
    Friend WithEvents TabPage1 As TabPage
    Friend WithEvents dgvMainProp As DataGridView
    Friend WithEvents TabPage2 As TabPage
    Friend WithEvents dgvCustomProp As DataGridView
    Friend WithEvents gbForCurrentTab As GroupBox
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents btnDeleteAllRows As Button
    Friend WithEvents btnDeleteSelectedRow As Button
    Friend WithEvents btnCSVimport As Button
    Friend WithEvents btnCSVexport As Button
    Friend WithEvents gbForAllTabs As GroupBox
    Friend WithEvents btnApply As Button
    Friend WithEvents btnReset As Button
    Friend WithEvents lblChangesSaved As Label
End Class
