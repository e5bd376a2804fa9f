' Builds a "destroyed" copy of the active SolidWorks part: the part is saved under a new name
' ending in "_destroyed", the copy is opened and activated, and its feature tree is replaced by
' plain features made from copies of its bodies. Load stores the active document in Part and fills
' the folder and file-name boxes, and the destroy handler then saves, defeatures and optionally
' closes the copy. Defeature and NewFeatExist act on swApp.ActiveDoc, so the copy must be active
' before they run. Option Compare Text makes every string comparison here case-insensitive,
' including feature type names and the "\" test.
Option Compare Text
Imports System.Drawing.Imaging
Imports Microsoft.VisualBasic.ApplicationServices
Imports System.Runtime.CompilerServices
Imports SolidWorks.Interop.sldworks
Imports System.Collections.ObjectModel

Imports SolidWorks.Interop.swconst
Imports System.IO.Compression
Imports System.Net.Http
Public Class frmPartDestroy

    Dim ModelDoc As Object
    Dim vBodies As Object
    Dim vBody As Object
    Dim Body As IBody2
    Dim Feature
    Dim FeatCount As Long
    Dim counter As Long
    Dim i As Long
    Dim BodyType(5) As String
    ''' <summary>
    ''' Document the handlers act on; set at load, then switched to the copy during destruction and
    ''' back to the original if the copy is closed.
    ''' </summary>
    Dim Part As ModelDoc2
    Dim Conf As Object
    Dim names
    Dim PartOldName As String
    Dim PartNewName As String
    Dim PartPath As String
    Dim PathLen As Long
    Dim NameLen As Long
    Dim FileLen As Long
    Dim FileName As String
    Dim sFilepath As String
    Dim longstatus As Long
    Dim FSO As Object
    Dim CurrPartPath As String
    Dim Errors As Long
    Dim Warnings As Long
    ''' <summary>
    ''' Localised message texts; only indices 0 to 2 are filled, by SetFormLanguage, which must run
    ''' before any handler shows them.
    ''' </summary>
    Dim msgtext(100) As String
    Dim swModel As ModelDoc2

    Const swDocPART = 1
    Const swAllBodies = -1
    Const swSolidBody = 0
    Const swSheetBody = 1
    Const swWireBody = 2
    Const swMinimumBody = 3
    Const swGeneralBody = 4
    Const swEmptyBody = 5
    ''' <summary>
    ''' Type name of the features made from bodies; NewFeatExist does not count these as remaining
    ''' user features.
    ''' </summary>
    Const swTnBaseBody = "BaseBody"
    Const swTnRefSurface = "RefSurface"

    ''' <summary>
    ''' Linear search of a 1-based Collection that compares by reference identity (Is), not by
    ''' value, so an equal but distinct object is not found.
    ''' </summary>
    Private Function IsContains(coll As Collection, item As Object) As Boolean
        Dim e As Integer = 0
        Dim n = coll.Count
        For e = 1 To n
            If (coll(e) Is item) Then
                Return True
            End If
        Next
        Return False
    End Function

    ''' <summary>
    ''' Puts the file name, without folder and extension, into the file-name box.
    ''' </summary>
    Private Sub cmdGetOldName_Click(sender As Object, e As EventArgs) Handles cmdGetOldName.Click
        PartOldName = Part.GetPathName
        NameLen = Len(PartOldName)
        For i = NameLen To 1 Step -1
            PartPath = Strings.Left(PartOldName, i)
            If Strings.Right(PartPath, 1) = "\" Then
                Exit For
            End If
        Next
        PathLen = Len(PartPath)
        ' The 7 subtracted is the length of ".sldprt"; for "C:\a\b.sldprt" NameLen is 13 and
        ' PathLen is 5, so FileLen is 1 and the name is "b".
        FileLen = NameLen - PathLen - 7
        FileName = Mid(PartOldName, PathLen + 1, FileLen)
        txtFileName.Text = FileName
    End Sub
    Private Sub cmdDestroyFile_Click(sender As Object, e As EventArgs) Handles cmdDestroyFile.Click

        ' A part with nothing after the origin except BaseBody features has nothing to destroy, so
        ' the user gets a message instead.
        If NewFeatExist() = False Then
            MessageBox.Show(msgtext(2), "SWXHelper", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        Me.Hide()
        swApp = GetTheCurrentSolidworksInstance()
        swModel = swApp.IActiveDoc
        swView = swModel.ActiveView()
        ' Graphics updates stay off while the copy is built; each exit path below turns them on
        ' again and shows the form.
        swView.EnableGraphicsUpdate = False
        Dim FrmLadebalken As New frmWait
        FrmLadebalken.Show()

        FSO = CreateObject("Scripting.FileSystemObject")

        CurrPartPath = Part.GetPathName
        ' The folder box must end in "\" for this plain concatenation to form a valid path.
        PartNewName = txtFolderPath.Text + txtFileName.Text + "_destroyed" + ".sldprt"

        If FSO.FileExists(PartNewName) = True Then
            '              2705	Die Datei gibt es schon. Überschreiben?
            Dim response As MsgBoxResult = MsgBox(msgtext(0), MsgBoxStyle.Question + MsgBoxStyle.YesNo, "SWXHelper")
            If response = MsgBoxResult.Yes Then
            Else
                FrmLadebalken.Close()
                swView.EnableGraphicsUpdate = True
                Me.Show()
                Exit Sub
            End If
        End If

        ' The Copy option writes the new file while the open original keeps its own path and stays
        ' unchanged.
        longstatus = Part.SaveAs3(PartNewName, swSaveAsVersion_e.swSaveAsCurrentVersion, swSaveAsOptions_e.swSaveAsOptions_Copy)
        Part = swApp.OpenDoc6(PartNewName, swDocumentTypes_e.swDocPART, swOpenDocOptions_e.swOpenDocOptions_Silent, "", Errors, Warnings)
        ' Activation is required because Defeature and NewFeatExist work on swApp.ActiveDoc, not
        ' on Part. Until the copy is closed again, Part refers to the copy.
        Part = swApp.ActivateDoc2(PartNewName, True, longstatus)

        ' Each Defeature is followed by a save, so the file on disk holds the body-only tree.
        Defeature()
        Part.Save2(True)

        ' If features other than BaseBody remain after the first pass, one more pass is made; no
        ' further passes follow.
        If NewFeatExist() = True Then
            Defeature()
            Part.Save2(True)
        End If

        ' When the copy is not to be shown it is closed and the original, remembered in
        ' CurrPartPath, is made active and held in Part again.
        If chkShowAfterGenerate.Checked = False Then
            swApp.CloseDoc(PartNewName)
            Part = swApp.ActivateDoc2(CurrPartPath, True, longstatus)
        End If

        FrmLadebalken.Close()
        swView.EnableGraphicsUpdate = True
        Me.Show()
        Activate()
    End Sub
    Private Sub cmdEnd_Click(sender As Object, e As EventArgs) Handles cmdEnd.Click
        Me.Hide()
        GlobalCloseRoutine()

    End Sub
    ''' <summary>
    ''' Same backward search for the last "\" as cmdGetOldName_Click, but keeps the folder part,
    ''' including the trailing "\", for the folder box.
    ''' </summary>
    Private Sub cmdGetOldPath_Click(sender As Object, e As EventArgs)
        PartOldName = Part.GetPathName
        NameLen = Len(PartOldName)
        For i = NameLen To 1 Step -1
            PartPath = Strings.Left(PartOldName, i)
            If Strings.Right(PartPath, 1) = "\" Then
                Exit For
            End If
        Next
        txtFolderPath.Text = PartPath
    End Sub

    Private Sub cmdGetPath_Click(sender As Object, e As EventArgs) Handles cmdGetPath.Click
        Dim MyFolder As String = Strings.Left(Part.GetPathName(), InStrRev(Part.GetPathName(), "\") - 1)

        ' The dialog starts in the current working directory; cancelling leaves the folder box
        ' unchanged.
        FolderBrowserDialog.Description = msgtext(1)                    ' "Zielordner festlegen"
        FolderBrowserDialog.SelectedPath = GetCurrWorkingDir()          ' Aktuelles Verzeichnis als Vorgabe wählen
        If FolderBrowserDialog.ShowDialog() <> DialogResult.OK Then Exit Sub

        'Auswahl in einer Variablen speichern
        Dim MeinOrdner As String = FolderBrowserDialog.SelectedPath

        'Es soll auch unter '\' enden, damit später der Teilename dran gehängt werden kann
        If MeinOrdner <> Nothing Then
            MeinOrdner = MeinOrdner & "\"
        End If
        txtFolderPath.Text = MeinOrdner
    End Sub

    Private Sub frmPartDestroy_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Analytics are sent on a background thread with the form name, so loading is not delayed
        ' and the thread does not keep the process alive.
        Dim t As New Threading.Thread(AddressOf AnalyticDataSender)
        t.IsBackground = True
        t.Start(Me.Name)

        Part = swApp.ActiveDoc
        txtFolderPath.Text = GetCurrWorkingDir() & "\"                  ' Aktuelles Verzeichnis als Vorgabe wählen
        txtFileName.Text = GetCurrFileName()
        SetFormLanguage()
    End Sub
    ''' <summary>
    ''' Order matters: bodies are copied before the features are deleted, because deleting the
    ''' features removes the bodies they produce; the copies then become new features.
    ''' </summary>
    Private Sub Defeature()

        Dim swPart As PartDoc
        Dim vBodies As Object

        swPart = swApp.ActiveDoc
        vBodies = GetBodyCopies(swPart)
        DeleteAllUserFeatures(swPart)
        CreateFeaturesForBodies(swPart, vBodies)

    End Sub
    Private Function NewFeatExist() As Boolean

        Dim swPart As PartDoc
        Dim swFeat As Feature
        Dim SkipFeat As Boolean

        swPart = swApp.ActiveDoc
        swPart.ClearSelection2(True)

        swFeat = swPart.FirstFeature
        Do Until swFeat Is Nothing

            ' Features up to and including the origin are default entries and are ignored; the
            ' first feature after it that is not BaseBody yields True.
            If swFeat.GetTypeName = "OriginProfileFeature" Then
                SkipFeat = True
                swFeat = swFeat.GetNextFeature
            Else
                If SkipFeat And swFeat.GetTypeName <> swTnBaseBody Then
                    Return True
                End If
                swFeat = swFeat.GetNextFeature
            End If
        Loop

        Return False

    End Function
    Private Function GetBodyCopies(Part As PartDoc) As Object

        Dim vBodies As Object
        Dim i As Integer
        Dim Body As Body2

        ' Takes bodies of every type (swAllBodies); the second argument is the visible-only flag,
        ' so hidden bodies are not copied.
        vBodies = Part.GetBodies2(swAllBodies, True)
        For i = 0 To UBound(vBodies)
            Body = vBodies(i)

            ' Body.Copy returns a copy held in memory that no feature owns, so it survives the
            ' later deletion of all features.
            Body = Body.Copy

            vBodies(i) = Body

        Next i

        GetBodyCopies = vBodies

    End Function
    Private Sub CreateFeaturesForBodies(Part As PartDoc, vBodies As Object)

        Dim i As Integer
        Dim Body As Body2

        For i = 0 To UBound(vBodies)
            Body = vBodies(i)

            ' Each copied body becomes its own feature, so a part with three bodies gets three
            ' features.
            Part.CreateFeatureFromBody3(Body, False, 2)


        Next

    End Sub
    Private Sub DeleteAllUserFeatures(model As ModelDoc2)

        SelectAllTopLevelUserFeatures(model)
        ' Absorbed and child features are deleted together with the selection, so sketches and
        ' dependent features do not stay behind.
        model.Extension.DeleteSelection2(swDeleteSelectionOptions_e.swDelete_Absorbed + swDeleteSelectionOptions_e.swDelete_Children)

    End Sub
    Private Sub SelectAllTopLevelUserFeatures(model As ModelDoc2)

        Dim swFeat As Feature
        Dim SkipFeat As Boolean

        model.ClearSelection2(True)

        swFeat = model.FirstFeature
        Do Until swFeat Is Nothing

            If SkipFeat Then
                ' Append is True, so every feature after the origin is added to one selection;
                ' features before it stay unselected.
                swFeat.Select2(True, -1)
            Else
                If swFeat.GetTypeName2 = "OriginProfileFeature" Then
                    SkipFeat = True
                End If
            End If

            swFeat = swFeat.GetNextFeature
        Loop

    End Sub
    Private Sub SetFormLanguage()
        ' The trailing comments give the German default text for each language key.
        cmdEnd.Text = ReadFromLanguageFile(Me.Name, "*2700")                     ' Beenden
        cmdDestroyFile.Text = ReadFromLanguageFile(Me.Name, "*2701")             ' Teil zerstören
        lblSaveFolder.Text = ReadFromLanguageFile(Me.Name, "*2702")              ' Speicherort
        lblFileName.Text = ReadFromLanguageFile(Me.Name, "*2703")                ' Dateiname
        lblRemark.Text = ReadFromLanguageFile(Me.Name, "*2704")                  ' der Part wird nicht verändert! aber ...
        msgtext(0) = ReadFromLanguageFile(Me.Name, "*2705")                      ' Die Datei gibt es schon. Überschreiben?
        msgtext(1) = ReadFromLanguageFile(Me.Name, "*2706")                      ' Zielordner festlegen
        msgtext(2) = ReadFromLanguageFile(Me.Name, "*2707")                      ' WICHTIG: Es soll eine zerstörte Datei generiert werden. Die Original-Datei wird automatisch geöffnet.Bitte die geöffnete Datei NICHT speichern. Nur die Original-Datei bleibt als .sldprt auf der Festplatte
        chkShowAfterGenerate.Text = ReadFromLanguageFile(Me.Name, "*2708")       ' Zerstörten Part nach dem Erstellen anzeigen      
        btnBackToMenu.Text = ReadFromLanguageFile(Me.Name, "*2709")              ' Zurück
    End Sub
    ''' <summary>
    ''' The menu form is shown modally, so this form is disposed only after that form closes.
    ''' </summary>
    Private Sub btnBackToMenu_Click(sender As Object, e As EventArgs) Handles btnBackToMenu.Click
        Me.Hide()
        Dim frmPart As New frmPart
        frmPart.ShowDialog()
        Dispose()
    End Sub


    Private Sub frmPartDestroy_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        ' Only a close made by the user runs the global close routine; closes made by code skip
        ' it.
        If e.CloseReason = CloseReason.UserClosing Then
            GlobalCloseRoutine()
        End If
    End Sub
End Class
