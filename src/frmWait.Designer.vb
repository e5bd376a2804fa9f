<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmWait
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
        lblWaitInfo = New Label()
        ProgressSpinner1 = New CNSpinner.ProgressSpinner()
        SuspendLayout()
        ' 
        ' lblWaitInfo
        ' 
        lblWaitInfo.AutoSize = True
        lblWaitInfo.Font = New Font("Microsoft Sans Serif", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        lblWaitInfo.Location = New Point(105, 20)
        lblWaitInfo.Margin = New Padding(4, 0, 4, 0)
        lblWaitInfo.Name = "lblWaitInfo"
        lblWaitInfo.Size = New Size(126, 25)
        lblWaitInfo.TabIndex = 1
        lblWaitInfo.Text = "Please wait..."
        ' 
        ' ProgressSpinner1
        ' 
        ProgressSpinner1.LoadGIFImage = My.Resources.Resources._712
        ProgressSpinner1.Location = New Point(24, 13)
        ProgressSpinner1.Margin = New Padding(4)
        ProgressSpinner1.Name = "ProgressSpinner1"
        ProgressSpinner1.Size = New Size(60, 60)
        ProgressSpinner1.TabIndex = 2
        ' 
        ' frmWait
        ' 
        AutoScaleDimensions = New SizeF(144F, 144F)
        AutoScaleMode = AutoScaleMode.Dpi
        ClientSize = New Size(318, 64)
        ControlBox = False
        Controls.Add(ProgressSpinner1)
        Controls.Add(lblWaitInfo)
        FormBorderStyle = FormBorderStyle.FixedSingle
        Margin = New Padding(4, 4, 4, 4)
        Name = "frmWait"
        ShowIcon = False
        ShowInTaskbar = False
        StartPosition = FormStartPosition.CenterScreen
        TopMost = True
        ResumeLayout(False)
        PerformLayout()
    End Sub

    Friend WithEvents lblWaitInfo As Label
    Friend WithEvents ProgressSpinner1 As CNSpinner.ProgressSpinner
End Class
