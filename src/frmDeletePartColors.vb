Imports SolidWorks.Interop.sldworks
Imports SolidWorks.Interop.swconst

Imports System.Threading


''' <summary>
''' Dialog that strips colour overrides from the active part's faces, features and bodies, as chosen
''' by the three check boxes.
''' </summary>
Public Class frmDeletePartColors

    'Declaration of global variables
    Dim swModel As ModelDoc
    Dim swBody As Body
    Dim swFace As Face
    Dim swFeature As Feature
    Dim msgtext(100) As String


    '-----------------------------------------------------------------------------------------------------------------
    'btnEnd_Click:  Funktion um das Programm zu beenden

    Private Sub btnEnd_Click(sender As Object, e As EventArgs) Handles btnEnd.Click
        GlobalCloseRoutine()

    End Sub


    '-----------------------------------------------------------------------------------------------------------------
    'btnDeleteColors_Click: Delete all colors from the selected location

    Private Sub btnDeleteColors_Click(sender As Object, e As EventArgs) Handles btnDeleteColors.Click
        'Active SolidWorks document is the object
        swModel = swApp.ActiveDoc

        'If no choocebox was checked, the routine will be aborted
        If (chkRemoveFromFaces.Checked = False And chkRemoveFromFeatures.Checked = False And chkRemoveFromBody.Checked = False) Then
            ' The form is still visible here because the check runs before Hide and before the
            ' wait window is shown.
            MessageBox.Show(msgtext(0), "SWXHelper", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If


        'Hide the form, save user settings
        Me.Hide()
        SaveUserSettings(Me, Me.Name)

        'Show the wait window
        Dim frmW As New frmWait
        ' Show is non-modal, so this handler keeps running while the window is up. It is closed
        ' again after the rebuild.
        frmW.Show()

        '-------------------------------------------------------------------------------------------------------------
        'Perform tasks depending on user settings

        'Delete colors from faces
        If chkRemoveFromFaces.Checked = True Then
            ' Faces are handled first, then features, then bodies, and one rebuild follows all of
            ' them.
            Call DeleteColorsFromFaces()
        End If

        'Delete colors from features
        If chkRemoveFromFeatures.Checked = True Then
            Call DeleteColorsFromFeatures()
        End If

        'Delete colors from bodies
        If chkRemoveFromBody.Checked = True Then
            Call DeleteColorsFromBodies()
        End If

        '------------------------------------------------------------------------------------------------------------
        'The user's choice was processed. Let's rebuild the part and close the wait window
        swModel.ForceRebuild3(True)
        frmW.Close()

        'Show the form again
        Me.Show()

    End Sub


    '-----------------------------------------------------------------------------------------------------------------
    'DeleteColorsFromFaces(): Funktion um die selectierten Farben von den Flächen zu löschen

    Private Sub DeleteColorsFromFaces()
        swModel.ClearSelection()
        Dim swAllBodies As Object = swModel.GetBodies2(swBodyType_e.swAllBodies, False)
        Dim loopcount As Integer
        If IsNothing(swAllBodies) Then Exit Sub

        'Select all faces
        ' Select(True) appends, so after the ClearSelection above every face of these bodies ends up
        ' in one selection. SelectedFaceProperties then applies to all of them at once, and its
        ' True argument sets them back to the part's properties.
        For loopcount = 0 To UBound(swAllBodies)
            swBody = swAllBodies(loopcount)
            swFace = swBody.GetFirstFace
            Do While Not swFace Is Nothing
                swFace.Select(True)
                swFace = swFace.GetNextFace
            Loop
        Next

        'Delete Colors
        swModel.SelectedFaceProperties(0, 0, 0, 0, 0, 0, 0, True, "")

    End Sub


    '-----------------------------------------------------------------------------------------------------------------
    'DeleteColorsFromBodies(): Funktion um die selectierten Farben von den Körpern zu löschen

    Private Sub DeleteColorsFromBodies()
        'Declaration of local variables
        Dim swAllBodies As Object
        Dim loopcount As Integer


        swModel.ClearSelection()

        'Get all bodies and delete color properties
        swAllBodies = swModel.GetBodies2(swBodyType_e.swAllBodies, False)

        ' GetBodies2 can return Nothing, for example when there are no bodies. UBound would fail
        ' on it.
        If IsNothing(swAllBodies) = False Then
            For loopcount = 0 To UBound(swAllBodies)
                swBody = swAllBodies(loopcount)
                ' swAllConfiguration removes the colour in every configuration, not only the
                ' active one.
                swBody.RemoveMaterialProperty(swInConfigurationOpts_e.swAllConfiguration, Nothing)
            Next
        End If

    End Sub


    '-----------------------------------------------------------------------------------------------------------------
    'DeleteColorsFromFeatures(): Funktion um die selectierten Farben von den Features zu löschen

    Private Sub DeleteColorsFromFeatures()
        'Declaration of local variables
        Dim swFeats As Object
        Dim loopcount As Integer


        swModel.ClearSelection()


        '-------------------------------------------------------------------------------------------------------------
        'Get all features and delete color properties

        swFeats = swModel.FeatureManager.GetFeatures(False)

        ' Guards UBound against a Nothing result from GetFeatures.
        If IsNothing(swFeats) = False Then
            For loopcount = 0 To UBound(swFeats)
                swFeature = swFeats(loopcount)
                swFeature.RemoveMaterialProperty2(swInConfigurationOpts_e.swAllConfiguration, Nothing)
            Next
        End If

    End Sub


    '-----------------------------------------------------------------------------------------------------------------
    'frmDeletePartColors_Load: Diese Funktion wird beim Laden des Formulars ausgeführt

    Private Sub frmDeletePartColors_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'Send analytic data
        Dim analytic_thread1 As New System.Threading.Thread(AddressOf AnalyticDataSender) With {.IsBackground = True}
        ' Runs as a background thread, so it cannot keep the process alive at exit. The form name
        ' is passed as its argument.
        analytic_thread1.Start(Me.Name)

        ' Fills msgtext(0), which the delete button shows when no box is checked.
        SetFormLanguage()
    End Sub


    '-----------------------------------------------------------------------------------------------------------------
    'SetFormLanguage(): Funktion um die Sprache von dem Formular zu dekodieren

    Private Sub SetFormLanguage()
        ' Keys *3900 to *3908 are looked up under this form's name.
        lblUserWarning.Text = ReadFromLanguageFile(Me.Name, "*3900")
        lblDeleteFrom.Text = ReadFromLanguageFile(Me.Name, "*3901")
        chkRemoveFromFaces.Text = ReadFromLanguageFile(Me.Name, "*3902")
        chkRemoveFromFeatures.Text = ReadFromLanguageFile(Me.Name, "*3903")
        chkRemoveFromBody.Text = ReadFromLanguageFile(Me.Name, "*3904")
        btnDeleteColors.Text = ReadFromLanguageFile(Me.Name, "*3905")
        btnEnd.Text = ReadFromLanguageFile(Me.Name, "*3906")

        'Fill MessageBox commands
        msgtext(0) = ReadFromLanguageFile(Me.Name, "*3907")

        'Set global button texts
        btnBackToMenu.Text = ReadFromLanguageFile(Me.Name, "*3908")

    End Sub


    '-----------------------------------------------------------------------------------------------------------------
    'btnBackToMenu_CLick(): Funktion um zurück zu dem partMenu zu gehen

    Private Sub btnBackToMenu_Click(sender As Object, e As EventArgs) Handles btnBackToMenu.Click
        'Hide this menu
        Me.Hide()
        'Show the part menu
        Dim partMenu As New frmPart
        ' ShowDialog blocks until the part menu is closed; only then is this hidden form disposed.
        partMenu.ShowDialog()

        'Dispose this menu
        Me.Dispose()
    End Sub


    '-----------------------------------------------------------------------------------------------------------------
    'frmDeletePartColors_FormClosing(): Funktion zum Beenden des SW Programms, wenn der User auf das x klickt

    Private Sub frmDeletePartColors_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        ' Only a user close runs the global close routine, so Dispose in the back-to-menu path
        ' does not end the program.
        If e.CloseReason = CloseReason.UserClosing Then
            GlobalCloseRoutine()
        End If
    End Sub
End Class
