' Collects the drawing's surface finish symbols and rebuilds them as one row beside a user-defined
' standard symbol. AnalyzeDrawing fills the shared state: sfsList holds the standard symbol at
' index 0 and each distinct unnamed symbol from index 1 to sfsCount, while oldSFS records symbols
' this form placed earlier. On a click, RemNote and RemSFS delete the previous row, CalcWidths
' measures every entry, and SymbolSetzen and BezugshinweisSetzen place items leftwards from a
' per-paper-size start point. Both placement methods read the shared XPosition, YPosition and
' sheetName. Option Compare Text makes every string comparison here case-insensitive, including
' the name-prefix test and the duplicate search.
Option Compare Text

Imports System.Drawing.Drawing2D
Imports SolidWorks.Interop.sldworks
Imports SolidWorks.Interop.swconst
Imports SWXHelper.mMainModule
Imports SWXHelper.mOpenSubsAndFunctions

Public Class frmSurfaceFinish
    ''' <summary>
    ''' Bracket notes are named NoteID followed by "R" or "L". RemNote finds them by that name plus
    ''' "@" and the sheet name.
    ''' </summary>
    Const NoteID As String = "SWXHelperSurfaceFinishNote"

    ''' <summary>
    ''' Every symbol this form inserts is named with this prefix and a two-digit id. AnalyzeDrawing
    ''' treats any symbol whose name starts with it as one of its own, to be deleted and re-placed.
    ''' </summary>
    Const SymbolID As String = "SWXHelperSurfaceFinishSymbol_"


    ''' <summary>
    ''' Horizontal gap in metres. It is added to every stored methodeWidth and is left before the
    ''' left bracket.
    ''' </summary>
    Const DeltaXDistance = 0.008

    ''' <summary>
    ''' The sheet point selected for a bracket note lies this many metres above the note's target Y.
    ''' </summary>
    Const DeltaYDistance = 0.018

    Const SFSXDistance = 0.008
    '***
    Dim XPosition As Double
    ''' <summary>
    ''' XPosition and YPosition are the current placement point in metres. The click handler moves
    ''' XPosition leftwards after each item, and SymbolSetzen reads both values.
    ''' </summary>
    Dim YPosition As Double


    ''' <summary>
    ''' SymbolType is 0, 1 or 2, set by the option buttons. It becomes the standard symbol's type
    ''' and selects the preview drawing.
    ''' </summary>
    Dim SymbolType As Integer


    ''' <summary>
    ''' Font name and initial point size (copied into NumFontSize on load) used for the bracket
    ''' notes.
    ''' </summary>
    Const bFontName As String = "SWISOP1"
    Const bFontSize As Long = 50
    Public fontXScale As Double = 1


    Dim view

    ''' <summary>
    ''' Used only to switch graphics updates off while the row is rebuilt.
    ''' </summary>
    Dim swModelView As ModelView


    Dim sheetLockUsr As Boolean
    Dim sheetLockCur As Boolean
    ''' <summary>
    ''' Set by RemNote and used by every later sheet selection, so RemNote must run before any
    ''' placement.
    ''' </summary>
    Dim sheetName As String

    Dim nSpace As Long


    Dim p0(1) As Double

    Dim pN(1) As Double

    Dim d0 As Double = 0.0048
    Dim d1 As Double = 0.007
    Dim d2 As Double = 0.01
    Dim d3 As Double = 0.0038
    Dim d4 As Double = 0.0021
    Dim d5 As Double = DeltaYDistance

    Dim drwPosX(5) As Double
    Dim drwPosY(5) As Double

    Dim noteStr As String
    Dim sFontName As String
    Dim sFontSize As Long
    Dim useDocFont As Long

    ''' <summary>
    ''' One symbol's texts and layout data. The id goes into the symbol's name, and both widths are
    ''' in metres, filled by CalcWidths.
    ''' </summary>
    Public Structure sfsObject
        Dim id As Long
        Dim maxRoughStr As String
        Dim methodestr As String
        Dim MinRoughness As String
        Dim MaxRoughness As String
        Dim OtherRoughnessValue As String
        Dim MaterialRemovalAllowance As String
        Dim RoughnessSpacing As String
        Dim SFSFontName As String
        Dim SFSFontSize As String
        ''' <summary>
        ''' methodeWidth is the main text column width plus DeltaXDistance. FrontMethodeWidth is the
        ''' extra room the symbol's left-hand texts need.
        ''' </summary>
        Dim methodeWidth As Double
        Dim FrontMethodeWidth As Double
        Dim sfsType As Long
        Dim x As Double
        Dim y As Double
    End Structure

    ''' <summary>
    ''' Index 0 is the standard symbol. Indices 1 to sfsCount are the distinct symbols gathered by
    ''' AnalyzeDrawing, whose id equals their index.
    ''' </summary>
    Dim sfsList(99) As sfsObject


    Dim methodeWidthSum As Double

    ''' <summary>
    ''' Symbols carrying the SymbolID prefix, found by the last AnalyzeDrawing. RemSFS deletes the
    ''' first oldSFScount entries.
    ''' </summary>
    Dim oldSFS(20)
    Dim oldSFScount As Long

    Dim sfsCount As Long
    Dim lastIndex As Long

    Dim SurfaceFinishFont As String
    Dim SurfaceFinishFontSize As Integer
    ''' <summary>
    ''' Two-digit suffix that marks the standard symbol in a name, e.g. prefix plus "99".
    ''' </summary>
    Public Const StandardID As Integer = 99
    Public Const CounterID_Len As Integer = 2
    Public Const SymbolID_Len As Integer = 16
    Public Const x As Integer = 0
    Public Const y As Integer = 1

    ''' <summary>
    ''' Control captions are read from the language file using the form name and a key per control.
    ''' </summary>
    Private Sub SetFormLanguage()
        'Each control must be put in Here because the language
        'file defines them
        Me.gbGeneralFinish.Text = ReadFromLanguageFile(Me.Name, "*3300")
        Me.obRoh.Text = ReadFromLanguageFile(Me.Name, "*3301")
        Me.cmdEnd.Text = ReadFromLanguageFile(Me.Name, "*3311")
        Me.obGrundlegend.Text = ReadFromLanguageFile(Me.Name, "*3303")
        Me.obSpanend.Text = ReadFromLanguageFile(Me.Name, "*3302")

        Me.lblA4Hoch.Text = ReadFromLanguageFile(Me.Name, "*3308")
        Me.lblA4Quer.Text = ReadFromLanguageFile(Me.Name, "*3307")
        Me.cmdDeleteSurfaceFinish.Text = ReadFromLanguageFile(Me.Name, "*3309")
        Me.cmdSetSurfaceSymbols.Text = ReadFromLanguageFile(Me.Name, "*3310")

        Me.lblXPosition.Text = ReadFromLanguageFile(Me.Name, "*3305")
        Me.lblYPosition.Text = ReadFromLanguageFile(Me.Name, "*3306")
        Me.gbPosition.Text = ReadFromLanguageFile(Me.Name, "*3304")
        Me.lblAQuer.Text = ReadFromLanguageFile(Me.Name, "*3312")
        Me.lblAHoch.Text = ReadFromLanguageFile(Me.Name, "*3313")
        Me.btnBackToMenu.Text = ReadFromLanguageFile(Me.Name, "*3314")
        Me.lblFontsize.Text = ReadFromLanguageFile(Me.Name, "*3315")
        Me.gbFont.Text = ReadFromLanguageFile(Me.Name, "*3316")
        Me.lblUserDefined.Text = ReadFromLanguageFile(Me.Name, "*3317")
    End Sub

    ''' <summary>
    ''' The analytic sender runs on a background thread so the form load does not wait for it.
    ''' </summary>
    Private Sub frmSurfaceFinish_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim t As New System.Threading.Thread(AddressOf mSpecificSubsAndFunctions.AnalyticDataSender)
        t.IsBackground = True
        t.Start(Me.Name)

        Dim TextFormat As TextFormat
        ' The document's surface finish font and size are kept because CalcWidths measures symbol
        ' texts with them.
        TextFormat = swModelDoc.Extension.GetUserPreferenceTextFormat(swUserPreferenceTextFormat_e.swDetailingSurfaceFinishTextFormat, swUserPreferenceOption_e.swDetailingNoOptionSpecified)
        SurfaceFinishFont = TextFormat.TypeFaceName
        SurfaceFinishFontSize = TextFormat.CharHeightInPts

        NumFontSize.Value = bFontSize

        'Get the settings for the sheet
        AnalyzeDrawing()

        SetFormLanguage()

        ' The chosen item is prepended to the roughness text, so index 1 with "6,3" gives "Rz
        ' 6,3".
        With cmdRType
            .Items.Clear()
            .Items.Add("") '0
            .Items.Add("Rz ") '1
            .Items.Add("Ra ") '2
            .SelectedIndex = 1
        End With

        ' Matches obSpanend's type, the default preview.
        SymbolType = 1

        ' Default start points in millimetres for paper size indices 0 to 12. ReadUserSettings
        ' runs afterwards, so saved values override these.
        txtXPos0.Value = 200
        txtYPos0.Value = 80

        txtXPos1.Value = 100
        txtYPos1.Value = 80

        txtXPos2.Value = 330
        txtYPos2.Value = 80

        txtXPos3.Value = 459
        txtYPos3.Value = 80

        txtXPos4.Value = 764
        txtYPos4.Value = 80

        txtXPos5.Value = 1018
        txtYPos5.Value = 80

        txtXPos6.Value = 200
        txtYPos6.Value = 80

        txtXPos7.Value = 100
        txtYPos7.Value = 80

        txtXPos8.Value = 320
        txtYPos8.Value = 80

        txtXPos9.Value = 490
        txtYPos9.Value = 80

        txtXPos10.Value = 740
        txtYPos10.Value = 80

        txtXPos11.Value = 1090
        txtYPos11.Value = 80

        txtXPos12.Value = 1000
        txtYPos12.Value = 80

        ReadUserSettings(Me, Me.Name)
    End Sub

    ''' <summary>
    ''' Stores the standard symbol, deletes the old row, measures the widths, then places items
    ''' right to left: right bracket, gathered symbols from last to first, left bracket, and the
    ''' standard symbol at the far left. AnalyzeDrawing runs at the end so the lists match the new
    ''' drawing.
    ''' </summary>
    Private Sub cmdSetSurfaceSymbols_Click(sender As Object, e As EventArgs) Handles cmdSetSurfaceSymbols.Click
        Dim objPB As New frmWait

        objPB.Show()

        swModelView = swModelDoc.ActiveView
        ' Graphics updates stay off during the many inserts and deletions and are switched back on
        ' near the end.
        swModelView.EnableGraphicsUpdate = False


        sfsList(0).sfsType = SymbolType
        sfsList(0).methodestr = stdSFSMet.Text
        sfsList(0).maxRoughStr = cmdRType.Text & txtRoughness.Text
        sfsList(0).MaxRoughness = txtMaxRoughness.Text
        sfsList(0).MinRoughness = txtMinRoughness.Text
        sfsList(0).RoughnessSpacing = txtRoughnessSpacing.Text
        sfsList(0).MaterialRemovalAllowance = txtMaterialRemovalAllowance.Text
        ' Removes any gathered symbol identical to the new standard one, so it is not placed
        ' twice. This must happen before CalcWidths and the placement loop use sfsCount.
        DoubleCheck2()
        Me.Hide()


        ' RemNote also sets sheetName, which RemSFS, SymbolSetzen and BezugshinweisSetzen need.
        ' RemSFS uses oldSFS from the previous AnalyzeDrawing.
        RemNote()
        RemSFS()
        CalcWidths()

        ' The first sheet property is the paper size index, which selects the matching position
        ' fields. Millimetres become metres, e.g. 200 becomes 0.2. An index outside 0 to 12 keeps
        ' the earlier XPosition and YPosition.
        Select Case CType(swModelDoc.GetCurrentSheet, Sheet).GetProperties()(0)
            Case 0
                XPosition = txtXPos0.Text / 1000
                YPosition = txtYPos0.Text / 1000
            Case 1
                XPosition = txtXPos1.Text / 1000
                YPosition = txtYPos1.Text / 1000
            Case 2
                XPosition = txtXPos2.Text / 1000
                YPosition = txtYPos2.Text / 1000
            Case 3
                XPosition = txtXPos3.Text / 1000
                YPosition = txtYPos3.Text / 1000
            Case 4
                XPosition = txtXPos4.Text / 1000
                YPosition = txtYPos4.Text / 1000
            Case 5
                XPosition = txtXPos5.Text / 1000
                YPosition = txtYPos5.Text / 1000
            Case 6
                XPosition = txtXPos6.Text / 1000
                YPosition = txtYPos6.Text / 1000
            Case 7
                XPosition = txtXPos7.Text / 1000
                YPosition = txtYPos7.Text / 1000
            Case 8
                XPosition = txtXPos8.Text / 1000
                YPosition = txtYPos8.Text / 1000
            Case 9
                XPosition = txtXPos9.Text / 1000
                YPosition = txtYPos9.Text / 1000
            Case 10
                XPosition = txtXPos10.Text / 1000
                YPosition = txtYPos10.Text / 1000
            Case 11
                XPosition = txtXPos11.Text / 1000
                YPosition = txtYPos11.Text / 1000
            Case 12
                XPosition = txtXPos12.Text / 1000
                YPosition = txtYPos12.Text / 1000
        End Select

        ' Brackets are drawn only when gathered symbols exist. The right bracket sits at the start
        ' point itself.
        If sfsCount > 0 Then
            BezugshinweisSetzen("SWXHelperSurfaceFinishNoteR", ")", XPosition, YPosition)
        End If

        swModelDoc.ActivateSheet(sheetName)
        ' The highest index ends up rightmost. The first symbol steps left by its own
        ' methodeWidth, and each later one also steps past the FrontMethodeWidth of its right
        ' neighbour. Example: start 0.2, symbol 2 width 0.013 gives 0.187. Symbol 1 with width
        ' 0.015, plus symbol 2's front width 0.002, gives 0.17.
        For i = sfsCount To 1 Step -1
            If (i < sfsCount) Then
                XPosition = XPosition - sfsList(i).methodeWidth - sfsList(i + 1).FrontMethodeWidth
            Else
                XPosition = XPosition - sfsList(i).methodeWidth
            End If
            SymbolSetzen(sfsList(i))
            ' Type 2 symbols get an extra 4 mm gap after placement.
            If sfsList(i).sfsType = 2 Then
                XPosition = XPosition - 0.004
            End If

        Next i
        If sfsCount > 0 Then
            ' The left bracket goes DeltaXDistance further left, plus the front width of the
            ' leftmost gathered symbol.
            XPosition = XPosition - DeltaXDistance - sfsList(1).FrontMethodeWidth - 0
            BezugshinweisSetzen("SWXHelperSurfaceFinishNoteL", "(", XPosition, YPosition)
        End If

        ' The standard symbol is always placed, even when no gathered symbols exist, left of the
        ' left bracket.
        XPosition = XPosition - sfsList(0).methodeWidth
        SymbolSetzen(sfsList(0))

        ' Re-scanning records the newly named symbols in oldSFS, so a later click or delete can
        ' remove them.
        AnalyzeDrawing()

        swModelView.EnableGraphicsUpdate = True
        objPB.Close()

        Me.Show()
    End Sub

    ''' <summary>
    ''' Settings are saved before the shared close routine runs.
    ''' </summary>
    Private Sub cmdEnd_Click(sender As Object, e As EventArgs) Handles cmdEnd.Click
        SaveUserSettings(Me, Me.Name)
        GlobalCloseRoutine()
    End Sub

    ''' <summary>
    ''' Deletes the left and right bracket notes on the current sheet, if present, by their names.
    ''' </summary>
    Private Sub RemNote()
        sheetName = swModelDoc.GetCurrentSheet.GetName

        If swModelDoc.Extension.SelectByID2(NoteID & "R" & "@" & sheetName, "NOTE", 0, 0, 0, False, 0, Nothing, 0) Then
            swModelDoc.DeleteSelection(True)
        End If

        If swModelDoc.Extension.SelectByID2(NoteID & "L" & "@" & sheetName, "NOTE", 0, 0, 0, False, 0, Nothing, 0) Then
            swModelDoc.DeleteSelection(True)
        End If
    End Sub

    ''' <summary>
    ''' Each recorded symbol is selected without appending and then deleted, so each deletion
    ''' removes only that symbol.
    ''' </summary>
    Private Sub RemSFS()
        Dim i As Long
        For i = 0 To oldSFScount - 1
            If oldSFS(i).GetAnnotation.Select2(False, 0) Then
                swModelDoc.DeleteSelection(True)
            End If
        Next i
    End Sub

    ''' <summary>
    ''' The sheet point at the current position is selected so the insert lands there. The method
    ''' then names the last symbol in the first view's list, taking it as the one just inserted.
    ''' Example: id 3 gets suffix "03" and the standard symbol gets "99". If that list is empty, no
    ''' name is set.
    ''' </summary>
    Private Sub SymbolSetzen(ByVal newSFS As sfsObject)
        swModelDoc.SelectByID(sheetName, "SHEET", XPosition, YPosition, 0)
        swModelDoc.InsertSurfaceFinishSymbol2(CInt(newSFS.sfsType), 0, 0, 0, 0, 0, 1, newSFS.MaterialRemovalAllowance, newSFS.OtherRoughnessValue, newSFS.methodestr, newSFS.maxRoughStr, newSFS.MaxRoughness, newSFS.MinRoughness, newSFS.RoughnessSpacing)

        view = swModelDoc.GetFirstView

        Dim sfsAnn
        sfsAnn = view.GetFirstSFSymbol

        If sfsAnn Is Nothing Then Exit Sub
        Do While Not sfsAnn.GetNext Is Nothing
            sfsAnn = sfsAnn.GetNext
        Loop

        CType(sfsAnn.GetAnnotation, Annotation).SetName(SymbolID & Format(newSFS.id, "00"))
    End Sub

    ''' <summary>
    ''' Clears the selection, switches to sheet editing, inserts the note at a sheet point
    ''' DeltaYDistance above the target, applies bFontName at the chosen size without a balloon,
    ''' names it, then moves it. The final Y is raised by size × 0.001 × 0.2646 metres, e.g. 50
    ''' gives 0.01323.
    ''' </summary>
    Private Sub BezugshinweisSetzen(ByVal NoteName As String, ByVal NoteText As String, ByVal NoteXPos As Double, ByVal NoteYPos As Double)
        swModelDoc.ClearSelection2(True)
        swModelDoc.EditSheet()
        swModelDoc.SelectByID(sheetName, "SHEET", NoteXPos, NoteYPos + DeltaYDistance, 0)

        Dim swNote As Note
        swNote = swModelDoc.InsertNote(NoteText)

        If swNote IsNot Nothing Then
            swNote.Angle = 0
            swNote.SetBalloon(swBalloonStyle_e.swBS_None, swBalloonFit_e.swBF_Tight)
            Dim swTextFormat As TextFormat = swNote.GetTextFormat

            swTextFormat.TypeFaceName = bFontName
            swTextFormat.CharHeightInPts = NumFontSize.Value
            swTextFormat.Bold = False

            swNote.SetTextFormat(0, swTextFormat)

            Dim swSFSName As Annotation
            swSFSName = swNote.GetAnnotation

            swSFSName.SetName(NoteName)

            swSFSName.SetPosition2(NoteXPos, NoteYPos + NumFontSize.Value * 0.001 * 0.2646, 0)

        End If
    End Sub

    ''' <summary>
    ''' Walks every view's surface finish symbols. Prefixed symbols go to oldSFS, and those ending
    ''' "99" also reload sfsList(0). Each unnamed symbol is appended only if no identical entry
    ''' exists yet. The sampling-length text is stored in maxRoughStr.
    ''' </summary>
    Private Sub AnalyzeDrawing()
        Dim sfsSymbolType As Long
        Dim maxRoughStr As String
        Dim methodestr As String

        Dim MinRoughness As String
        Dim MaxRoughness As String

        Dim OtherRoughnessValue As String
        Dim MaterialRemovalAllowance As String
        Dim RoughnessSpacing As String
        Dim sfsAnn
        Dim sfsName As String

        sfsCount = 0
        oldSFScount = 0

        ' The standard entry keeps id 99 whether or not a "99" symbol is found.
        sfsList(0).id = StandardID

        view = swModelDoc.GetFirstView
        Do While Not view Is Nothing
            sfsAnn = view.GetFirstSFSymbol
            Do While Not sfsAnn Is Nothing

                sfsSymbolType = sfsAnn.GetSymbolType
                maxRoughStr = sfsAnn.GetText(swSurfaceFinishSymbolText_e.swSFSymbolSamplingLength)
                methodestr = sfsAnn.GetText(swSurfaceFinishSymbolText_e.swSFSymbolProductionMethod)
                MinRoughness = sfsAnn.GetText(swSurfaceFinishSymbolText_e.swSFSymbolMinimumRoughness)
                MaxRoughness = sfsAnn.GetText(swSurfaceFinishSymbolText_e.swSFSymbolMaximumRoughness)
                OtherRoughnessValue = sfsAnn.GetText(swSurfaceFinishSymbolText_e.swSFSymbolOtherRoughnessValue)
                MaterialRemovalAllowance = sfsAnn.GetText(swSurfaceFinishSymbolText_e.swSFSymbolMaterialRemovalAllowance)
                RoughnessSpacing = sfsAnn.GetText(swSurfaceFinishSymbolText_e.swSFSymbolRoughnessSpacing)


                Dim sfsAnnName As Annotation
                sfsAnnName = sfsAnn.GetAnnotation
                sfsName = sfsAnnName.GetName

                Dim annTextFormat As TextFormat
                annTextFormat = sfsAnnName.GetTextFormat(0)

                sfsList(sfsCount).SFSFontName = annTextFormat.TypeFaceName
                sfsList(sfsCount).SFSFontSize = annTextFormat.CharHeightInPts

                If Microsoft.VisualBasic.Left(sfsName, SymbolID.Length) = SymbolID Then
                    ' When the array is full it grows by exactly one slot, preserving earlier
                    ' entries.
                    If oldSFScount > UBound(oldSFS) Then ReDim Preserve oldSFS(oldSFScount)
                    oldSFS(oldSFScount) = sfsAnn
                    oldSFScount = oldSFScount + 1
                    ' The last two name characters are compared with StandardID, so a name ending
                    ' "99" counts as the standard symbol.
                    If Microsoft.VisualBasic.Right(sfsName, 2) = StandardID Then
                        sfsList(0).id = 99
                        sfsList(0).sfsType = sfsSymbolType
                        sfsList(0).maxRoughStr = maxRoughStr
                        sfsList(0).methodestr = methodestr
                        sfsList(0).MinRoughness = MinRoughness
                        sfsList(0).MaxRoughness = MaxRoughness
                        sfsList(0).OtherRoughnessValue = OtherRoughnessValue
                        sfsList(0).MaterialRemovalAllowance = MaterialRemovalAllowance
                        sfsList(0).RoughnessSpacing = RoughnessSpacing
                    End If
                Else
                    ' A result of -1 means no identical entry exists. sfsCount grows first, so
                    ' entries start at index 1 and id equals the index.
                    If (DoubleCheck(sfsSymbolType, maxRoughStr, methodestr, MinRoughness, MaxRoughness, OtherRoughnessValue, MaterialRemovalAllowance, RoughnessSpacing) = -1) Then
                        sfsCount = sfsCount + 1
                        sfsList(sfsCount).id = sfsCount
                        sfsList(sfsCount).sfsType = sfsSymbolType
                        sfsList(sfsCount).maxRoughStr = maxRoughStr
                        sfsList(sfsCount).methodestr = methodestr
                        sfsList(sfsCount).MinRoughness = MinRoughness
                        sfsList(sfsCount).MaxRoughness = MaxRoughness
                        sfsList(sfsCount).OtherRoughnessValue = OtherRoughnessValue
                        sfsList(sfsCount).MaterialRemovalAllowance = MaterialRemovalAllowance
                        sfsList(sfsCount).RoughnessSpacing = RoughnessSpacing
                    End If
                End If
                sfsAnn = sfsAnn.GetNext
            Loop
            view = view.GetNextView
        Loop
    End Sub

    ''' <summary>
    ''' Each option handler sets its type only when it is checked, then repaints the preview.
    ''' </summary>
    Private Sub obSpanend_CheckedChanged(sender As Object, e As EventArgs) Handles obSpanend.CheckedChanged
        If obSpanend.Checked = True Then
            SymbolType = 1
        End If
        PictureBox2.Refresh()
    End Sub

    Private Sub obRoh_CheckedChanged(sender As Object, e As EventArgs) Handles obRoh.CheckedChanged
        If obRoh.Checked = True Then
            SymbolType = 2
        End If
        PictureBox2.Refresh()
    End Sub

    Private Sub obGrundlegend_CheckedChanged(sender As Object, e As EventArgs) Handles obGrundlegend.CheckedChanged
        If obGrundlegend.Checked = True Then
            SymbolType = 0
        End If
        PictureBox2.Refresh()
    End Sub

    ''' <summary>
    ''' Deletes the bracket notes and the form's own symbols, then re-scans so oldSFS holds nothing
    ''' already deleted.
    ''' </summary>
    Private Sub cmdDeleteSurfaceFinish_Click(sender As Object, e As EventArgs) Handles cmdDeleteSurfaceFinish.Click
        Me.Hide()

        Dim objPB As New frmWait

        objPB.Show()
        RemNote()
        RemSFS()
        AnalyzeDrawing()
        objPB.Close()

        Me.Show()
    End Sub

    Private Sub lblBracketFontSize_Click(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' Linear search over indices 1 to sfsCount comparing all eight fields. It returns the first
    ''' matching index, or -1. Index 0 is never searched.
    ''' </summary>
    Private Function DoubleCheck(ByVal symType As Long, ByVal maxRough As String, ByVal methode As String, ByVal minRough As String, ByVal maxRoughness As String, ByVal otherRough As String, ByVal removalAllowance As String, ByVal roughSpacing As String) As Long
        Dim i As Long
        Dim ret As Long = -1
        For i = 1 To sfsCount
            If (sfsList(i).sfsType = symType) And (sfsList(i).maxRoughStr = maxRough) And (sfsList(i).methodestr = methode) And (sfsList(i).MinRoughness = minRough) And (sfsList(i).MaxRoughness = maxRoughness) And (sfsList(i).OtherRoughnessValue = otherRough) And (sfsList(i).MaterialRemovalAllowance = removalAllowance) And (sfsList(i).RoughnessSpacing = roughSpacing) Then
                ret = i
                Exit For
            End If
        Next
        DoubleCheck = ret
    End Function

    ''' <summary>
    ''' On a match the later entries shift down one place. Example: with sfsCount 3 and a match at
    ''' 2, entry 3 is copied to 2 and sfsCount becomes 2. The shifted entries keep their old ids.
    ''' </summary>
    Private Sub DoubleCheck2()
        Dim i As Long = DoubleCheck(sfsList(0).sfsType, sfsList(0).maxRoughStr, sfsList(0).methodestr, sfsList(0).MinRoughness, sfsList(0).MaxRoughness, sfsList(0).OtherRoughnessValue, sfsList(0).MaterialRemovalAllowance, sfsList(0).RoughnessSpacing)
        If (i <> -1) Then
            Dim ii As Long
            For ii = i To sfsCount - 1
                sfsList(ii) = sfsList(ii + 1)
            Next
            sfsCount = sfsCount - 1
        End If
    End Sub


    ''' <summary>
    ''' The drawing menu is shown modally, and this form is disposed only after that menu closes.
    ''' </summary>
    Private Sub btnBackToMenu_Click(sender As Object, e As EventArgs) Handles btnBackToMenu.Click
        Me.Hide()
        SaveUserSettings(Me, Me.Name)
        Dim frmDrawingForm As New frmDrawing
        frmDrawingForm.ShowDialog()
        Me.Dispose()
    End Sub


    ''' <summary>
    ''' Measures the pixel width of the text, converts pixels to millimetres with 0.26458333, then
    ''' to metres. Example: 100 pixels gives about 0.026458. Empty text returns 0.
    ''' </summary>
    Function getTextWidth(Optional ByVal txt As String = "", Optional ByVal fontName As String = "SWISOP1", Optional ByVal fontHeight As Long = 14) As Double
        Dim newFont As Font
        newFont = CreateFont(fontName, fontHeight, False, False, False)

        Dim newSize As Size
        newSize = System.Windows.Forms.TextRenderer.MeasureText(txt, newFont)
        newFont.Dispose()

        If txt <> "" Then
            getTextWidth = newSize.Width * 0.26458333
            getTextWidth = getTextWidth / 1000
        Else
            getTextWidth = 0
        End If
    End Function

    ''' <summary>
    ''' For indices 0 to sfsCount, the main width is the largest of 5 mm, maxRoughStr plus the
    ''' other-roughness text, the spacing text and the method text. The front width is the longer of
    ''' the min and max roughness texts minus 5 mm (never below 0), or the removal allowance width
    ''' if that is larger. Example: widths 0.009, 0.007/0.004 and allowance 0.001 give a stored
    ''' methodeWidth of 0.017 and a front width of 0.002.
    ''' </summary>
    Private Sub CalcWidths()
        methodeWidthSum = 0

        Dim i As Long
        For i = 0 To sfsCount
            Dim methodeWidth As Double = 5 / 1000

            Dim rmStrWidth As Double = getTextWidth(sfsList(i).maxRoughStr, SurfaceFinishFont, SurfaceFinishFontSize)
            Dim MethodeStrWidth As Double = getTextWidth(sfsList(i).methodestr, SurfaceFinishFont, SurfaceFinishFontSize)
            Dim otherRoughWidth As Double = getTextWidth(sfsList(i).OtherRoughnessValue, SurfaceFinishFont, SurfaceFinishFontSize)
            Dim roughSpacingWidth As Double = getTextWidth(sfsList(i).RoughnessSpacing, SurfaceFinishFont, SurfaceFinishFontSize)
            Dim minRoughStrWidth As Double = getTextWidth(sfsList(i).MinRoughness, SurfaceFinishFont, SurfaceFinishFontSize)
            Dim maxRoughStrWidth As Double = getTextWidth(sfsList(i).MaxRoughness, SurfaceFinishFont, SurfaceFinishFontSize)
            Dim materialRemovalAllowanceWidth As Double = getTextWidth(sfsList(i).MaterialRemovalAllowance, SurfaceFinishFont, SurfaceFinishFontSize)

            If rmStrWidth + otherRoughWidth > methodeWidth Then
                methodeWidth = rmStrWidth + otherRoughWidth
            End If

            If roughSpacingWidth > methodeWidth Then
                methodeWidth = roughSpacingWidth
            End If

            If MethodeStrWidth > methodeWidth Then
                methodeWidth = MethodeStrWidth
            End If

            ' Equal widths take the same value as the larger one, so this is simply the maximum.
            Dim longestFrontTextWidth As Double
            If minRoughStrWidth > maxRoughStrWidth Then
                longestFrontTextWidth = minRoughStrWidth
            ElseIf minRoughStrWidth < maxRoughStrWidth Then
                longestFrontTextWidth = maxRoughStrWidth
            ElseIf minRoughStrWidth = maxRoughStrWidth Then
                longestFrontTextWidth = maxRoughStrWidth
            End If

            Dim frontMethodWidth As Double = 0
            If longestFrontTextWidth > 5 / 1000 Then
                frontMethodWidth = longestFrontTextWidth - 5 / 1000
            Else
                frontMethodWidth = 0
            End If

            If materialRemovalAllowanceWidth > frontMethodWidth Then
                frontMethodWidth = materialRemovalAllowanceWidth
            End If
            sfsList(i).FrontMethodeWidth = frontMethodWidth

            sfsList(i).methodeWidth = methodeWidth + DeltaXDistance
        Next i
    End Sub

    ''' <summary>
    ''' Drops left characters from the start and right characters from the end, e.g. "(abc)" with 1
    ''' and 1 gives "abc". It returns the string unchanged when it is not longer than their sum.
    ''' </summary>
    Private Function cutStr(ByVal str As String, Optional ByVal left As Long = 0, Optional ByVal right As Long = 0) As String
        Dim L As Long = Len(str)
        cutStr = str
        If L > left + right Then
            cutStr = Mid(str, 1 + left, L - left - right)
        End If
    End Function


    ''' <summary>
    ''' Draws in a 200 by 80 design space, scaled by the smaller axis factor so the shape keeps its
    ''' proportions. Type 1 adds a bar across the left arm, type 0 is the plain tick with the top
    ''' line, and type 2 drops the top line and adds a circle.
    ''' </summary>
    Private Sub PictureBox2_Paint(sender As Object, e As PaintEventArgs) Handles PictureBox2.Paint
        Dim g As Graphics = e.Graphics
        g.SmoothingMode = SmoothingMode.AntiAlias

        Dim originalWidth As Single = 200
        Dim originalHeight As Single = 80

        ' Berechne Skalierungsfaktoren
        Dim scaleWidth As Single = PictureBox2.ClientSize.Width / originalWidth
        Dim scaleHeight As Single = PictureBox2.ClientSize.Height / originalHeight

        ' Verwende den kleineren Skalierungsfaktor, um das Seitenverhältnis beizubehalten
        Dim scale As Single = Math.Min(scaleWidth, scaleHeight)

        ' Wende die Skalierung auf das Grafikobjekt an
        g.ScaleTransform(scale, scale)

        ' Definiere den Stift, den du zum Zeichnen der Linien verwenden möchtest
        Using blackPen As New Pen(Color.Black, 2)
            ' Zeichne die Linien

            Select Case SymbolType
                Case 1
                    g.DrawLine(blackPen, 20, 40, 60, 40)
                    g.DrawLine(blackPen, 20, 40, 40, 80)
                    g.DrawLine(blackPen, 40, 80, 80, 1)
                    g.DrawLine(blackPen, 80, 1, 200, 1)
                Case 0
                    g.DrawLine(blackPen, 20, 40, 40, 80)
                    g.DrawLine(blackPen, 40, 80, 80, 1)
                    g.DrawLine(blackPen, 80, 1, 200, 1)
                Case 2
                    g.DrawLine(blackPen, 20, 40, 40, 80)
                    g.DrawLine(blackPen, 40, 80, 80, 1)
                    Dim centerX As Integer = 40
                    Dim centerY As Integer = 53
                    Dim radius As Integer = 12
                    g.DrawEllipse(blackPen, centerX - radius, centerY - radius, radius * 2, radius * 2)
            End Select
        End Using
    End Sub

    ''' <summary>
    ''' Only digits, '.', ',' and backspace are accepted as typed keys.
    ''' </summary>
    Private Sub txtRoughness_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txtRoughness.KeyPress
        If (Not Char.IsNumber(e.KeyChar)) AndAlso Not (".,").Contains(e.KeyChar) AndAlso e.KeyChar <> ControlChars.Back Then
            e.Handled = True
        End If
    End Sub

    Private Sub Form_Closing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Only user-initiated closes run the global close routine; other close reasons skip it.
        If e.CloseReason = CloseReason.UserClosing Then
            GlobalCloseRoutine()
        End If
    End Sub

End Class
