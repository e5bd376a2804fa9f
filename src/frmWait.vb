' Shows a wait message read from the language file and runs a progress spinner from the time the
' form loads until it closes.
Imports System.ComponentModel

Public Class frmWait
    Private Sub frmWait_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        SetFormLanguage()
        ProgressSpinner1.Start()
    End Sub

    Private Sub frmWait_Closing(sender As Object, e As CancelEventArgs) Handles MyBase.Closing
        ' Pairs with the Start call in Load.
        ProgressSpinner1.Stop()
    End Sub

#Region "Form specific functions and subs"
    Private Sub SetFormLanguage()
        ' The text is looked up by this form's name and the key "*3500".
        lblWaitInfo.Text = CStr(ReadFromLanguageFile(Me.Name, "*3500"))
    End Sub
#End Region
End Class
