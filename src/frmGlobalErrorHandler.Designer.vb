<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGlobalErrorHandler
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmGlobalErrorHandler))
        Me.pnlTopPanel = New System.Windows.Forms.Panel()
        Me.lblHeadline = New System.Windows.Forms.Label()
        Me.picSWXHelper = New System.Windows.Forms.PictureBox()
        Me.txtEmail = New System.Windows.Forms.TextBox()
        Me.lblErrorMessage = New System.Windows.Forms.Label()
        Me.cmdSend = New System.Windows.Forms.Button()
        Me.txtUserMessage = New System.Windows.Forms.TextBox()
        Me.txtWhatsHappened = New System.Windows.Forms.Label()
        Me.btnDontSend = New System.Windows.Forms.Button()
        Me.lblContactEmail = New System.Windows.Forms.Label()
        Me.lblEmailHinweis = New System.Windows.Forms.Label()
        Me.picHinweis = New System.Windows.Forms.PictureBox()
        Me.pnlTopPanel.SuspendLayout()
        CType(Me.picSWXHelper, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picHinweis, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlTopPanel
        '
        Me.pnlTopPanel.BackColor = System.Drawing.Color.Red
        Me.pnlTopPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlTopPanel.Controls.Add(Me.lblHeadline)
        Me.pnlTopPanel.Controls.Add(Me.picSWXHelper)
        Me.pnlTopPanel.Location = New System.Drawing.Point(0, 0)
        Me.pnlTopPanel.Name = "pnlTopPanel"
        Me.pnlTopPanel.Size = New System.Drawing.Size(686, 75)
        Me.pnlTopPanel.TabIndex = 2
        '
        'lblHeadline
        '
        Me.lblHeadline.AutoSize = True
        Me.lblHeadline.Font = New System.Drawing.Font("Verdana", 21.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeadline.ForeColor = System.Drawing.Color.White
        Me.lblHeadline.Location = New System.Drawing.Point(65, 15)
        Me.lblHeadline.Name = "lblHeadline"
        Me.lblHeadline.Size = New System.Drawing.Size(157, 35)
        Me.lblHeadline.TabIndex = 25
        Me.lblHeadline.Text = "Fehler !?"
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
        'txtEmail
        '
        Me.txtEmail.Location = New System.Drawing.Point(12, 140)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(287, 20)
        Me.txtEmail.TabIndex = 4
        '
        'lblErrorMessage
        '
        Me.lblErrorMessage.AutoSize = True
        Me.lblErrorMessage.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblErrorMessage.Location = New System.Drawing.Point(12, 95)
        Me.lblErrorMessage.Name = "lblErrorMessage"
        Me.lblErrorMessage.Size = New System.Drawing.Size(579, 16)
        Me.lblErrorMessage.TabIndex = 5
        Me.lblErrorMessage.Text = "Durch das Senden von Fehlerberichten können wir den SWXHelper gemeinsam besser mac" &
    "hen." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'cmdSend
        '
        Me.cmdSend.Location = New System.Drawing.Point(297, 406)
        Me.cmdSend.Name = "cmdSend"
        Me.cmdSend.Size = New System.Drawing.Size(155, 32)
        Me.cmdSend.TabIndex = 6
        Me.cmdSend.Text = "Fehlerbericht senden"
        Me.cmdSend.UseVisualStyleBackColor = True
        '
        'txtUserMessage
        '
        Me.txtUserMessage.Location = New System.Drawing.Point(12, 238)
        Me.txtUserMessage.Multiline = True
        Me.txtUserMessage.Name = "txtUserMessage"
        Me.txtUserMessage.Size = New System.Drawing.Size(662, 162)
        Me.txtUserMessage.TabIndex = 7
        '
        'txtWhatsHappened
        '
        Me.txtWhatsHappened.AutoSize = True
        Me.txtWhatsHappened.Location = New System.Drawing.Point(12, 222)
        Me.txtWhatsHappened.Name = "txtWhatsHappened"
        Me.txtWhatsHappened.Size = New System.Drawing.Size(87, 13)
        Me.txtWhatsHappened.TabIndex = 9
        Me.txtWhatsHappened.Text = "Was ist passiert?"
        '
        'btnDontSend
        '
        Me.btnDontSend.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDontSend.Location = New System.Drawing.Point(459, 406)
        Me.btnDontSend.Name = "btnDontSend"
        Me.btnDontSend.Size = New System.Drawing.Size(215, 32)
        Me.btnDontSend.TabIndex = 10
        Me.btnDontSend.Text = "Nichts zu beheben, ich war selbst schuld"
        Me.btnDontSend.UseVisualStyleBackColor = True
        '
        'lblContactEmail
        '
        Me.lblContactEmail.AutoSize = True
        Me.lblContactEmail.Location = New System.Drawing.Point(12, 124)
        Me.lblContactEmail.Name = "lblContactEmail"
        Me.lblContactEmail.Size = New System.Drawing.Size(78, 13)
        Me.lblContactEmail.TabIndex = 11
        Me.lblContactEmail.Text = "Email (optional)"
        '
        'lblEmailHinweis
        '
        Me.lblEmailHinweis.AutoSize = True
        Me.lblEmailHinweis.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEmailHinweis.Location = New System.Drawing.Point(50, 177)
        Me.lblEmailHinweis.Name = "lblEmailHinweis"
        Me.lblEmailHinweis.Size = New System.Drawing.Size(593, 32)
        Me.lblEmailHinweis.TabIndex = 12
        Me.lblEmailHinweis.Text = "Deine Emailadresse wird ausschließlich für die Kontaktaufnahme bezüglich des Fehle" &
    "rs verwendet." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Also KEINE Weitergabe an Dritte, Werbung, Umfr" &
    "agen, Newsletter oder anderes."
        '
        'picHinweis
        '
        Me.picHinweis.Image = CType(resources.GetObject("picHinweis.Image"), System.Drawing.Image)
        Me.picHinweis.Location = New System.Drawing.Point(12, 177)
        Me.picHinweis.Name = "picHinweis"
        Me.picHinweis.Size = New System.Drawing.Size(32, 32)
        Me.picHinweis.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picHinweis.TabIndex = 13
        Me.picHinweis.TabStop = False
        '
        'frmGlobalErrorHandler
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(686, 450)
        Me.Controls.Add(Me.picHinweis)
        Me.Controls.Add(Me.lblEmailHinweis)
        Me.Controls.Add(Me.txtEmail)
        Me.Controls.Add(Me.lblContactEmail)
        Me.Controls.Add(Me.btnDontSend)
        Me.Controls.Add(Me.txtUserMessage)
        Me.Controls.Add(Me.txtWhatsHappened)
        Me.Controls.Add(Me.cmdSend)
        Me.Controls.Add(Me.lblErrorMessage)
        Me.Controls.Add(Me.pnlTopPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmGlobalErrorHandler"
        Me.Text = "SWXHelper"
        Me.pnlTopPanel.ResumeLayout(False)
        Me.pnlTopPanel.PerformLayout()
        CType(Me.picSWXHelper, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picHinweis, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents pnlTopPanel As Panel
    Friend WithEvents lblHeadline As Label
    Friend WithEvents picSWXHelper As PictureBox
    Friend WithEvents txtEmail As TextBox
    Friend WithEvents lblErrorMessage As Label
    Friend WithEvents cmdSend As Button
    Friend WithEvents txtUserMessage As TextBox
    Friend WithEvents txtWhatsHappened As Label
    Friend WithEvents btnDontSend As Button
    Friend WithEvents lblContactEmail As Label
    Friend WithEvents lblEmailHinweis As Label
    Friend WithEvents picHinweis As PictureBox
End Class
