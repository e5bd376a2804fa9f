''' <summary>
''' Logs the choice and opens the part bounding box dialog modally, but only when GetSWVersionYear
''' returns 2018 or later; otherwise it shows a language-file message.
''' </summary>
Module mExternalFunctions

    Public Sub OpenPartBoundingBox()
        If GetSWVersionYear() < 2018 Then
            MessageBox.Show(ReadFromLanguageFile("General", "*1008"), Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        LogMessage("PartBoundingBox selected", "")

        Dim frm As New frmPartBoundingBox
        frm.ShowDialog()
    End Sub

End Module
