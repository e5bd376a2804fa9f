' Builds edge-condition symbols in the active SolidWorks drawing sheet: sketch lines, filled
' arrowheads and text notes, grouped into a sketch block and placed by paper size. The form's
' fields are shared between the drawing steps. SymboleZeichnen fills MyskSegment,
' LinienFarbeSetzen, PfeileFuellen and BlockErzeugen then select from it, and BezugshinweiseSetzen
' must run before BlockErzeugen because BlockErzeugen finds the notes and hatches by the names and
' IDs stored earlier. scalefactor is read once on Load and scales every symbol coordinate. The
' special-symbol path repeats the same draw, note and block sequence with two lines and up to two
' notes.
Option Compare Text

Imports SolidWorks.Interop.sldworks


''' <summary>
''' Option Compare Text above makes the string comparisons here ignore case, including the
''' sheet-name match in CurrentSheetNumber and the empty-input checks.
''' </summary>
Public Class frmWorkpieceEdges
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the return flags of SolidWorks calls; each call overwrites them and none is checked.
    ''' </summary>
    Dim boolstatus As Boolean
    Dim longstatus, longwarnings As Long

    ''' <summary>
    ''' Eleven-or-more slots are declared; the general symbol uses indices 0 to 15 and the special
    ''' symbol overwrites 0 and 1, so later selection loops rely on these exact index ranges.
    ''' </summary>
    Dim MyskSegment(20) As SketchSegment 'Liniensegmente
    ''' <summary>
    ''' Keeps the caller's AddToDB setting so each drawing routine can restore it after forcing
    ''' direct database insertion.
    ''' </summary>
    Dim addToDbOrig As Boolean 'Soll Segment in die Datenbank aufgenommen werden

    '############# Fuellflächen ##########
    Dim swSketchHatch As SketchHatch
    ''' <summary>
    ''' Set only in UngenutzteLoeschen; the drawing routines go through
    ''' mMainModule.swModelDoc.SketchManager directly.
    ''' </summary>
    Dim swSketchManager As SketchManager
    Dim swNote As Note
    Dim swAnnotation As Annotation
    Dim swTextformat As TextFormat
    Dim swBlockDef As SketchBlockDefinition
    Dim swBlockInst As SketchBlockInstance
    ''' <summary>
    ''' Second element of each arrow hatch's GetID result, later turned into the selection name
    ''' "SketchHatch" plus this number; when CreateBoundaryHatch returns several hatches, only the
    ''' last ID is kept.
    ''' </summary>
    Dim HatchID_01, HatchID_02 As Integer
    Dim SketchHatchArray As Object ' sketch hatch array/fuellflaeche
    Dim vID As Object

    Private swModelView As ModelView
    Private swSheet As Sheet
    Private swDraw As DrawingDoc
    Dim swSelMgr As SelectionMgr
    Dim swFeat As Feature
    ''' <summary>
    ''' Form-wide loop counter reused by several methods (For i and For Me.i), so no method may rely
    ''' on its value after calling another.
    ''' </summary>
    Dim i As Integer
    Private TheMouse As Mouse
    ''' <summary>
    ''' Only index 0 is filled, with the localized message shown when a special-symbol text box is
    ''' empty.
    ''' </summary>
    Dim msgtext(100) As String

    ''' <summary>
    ''' Ratio of sheet scale denominator to numerator, e.g. a 1:2 sheet gives 2 / 1 = 2, so a 5 mm
    ''' symbol line becomes 10 mm after scaling.
    ''' </summary>
    Dim scalefactor As Double
    ''' <summary>
    ''' Insertion position in metres taken from the paper-size text boxes; as fields they keep their
    ''' last value when no paper-size branch matches.
    ''' </summary>
    Dim XPosition, YPosition As Double
    Dim vSheetProps As Object

    ''' <summary>
    ''' Saves the form's current settings before the shared close routine runs.
    ''' </summary>
    Private Sub btnEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnd.Click
        SaveUserSettings(Me, Me.Name)
        GlobalCloseRoutine()
    End Sub
    ''' <summary>
    ''' Both generate buttons share one text key, as do the two definition group boxes.
    ''' </summary>
    Private Sub SetFormLanguage()
        'Sprachdatei-Abhängige Formularelemente

        btnGenerate.Text = ReadFromLanguageFile(Me.Name, "*3700")
        btnGenerateSpecSign.Text = ReadFromLanguageFile(Me.Name, "*3700")
        btnDeleteUnusedBlocks.Text = ReadFromLanguageFile(Me.Name, "*3701")
        btnEnd.Text = ReadFromLanguageFile(Me.Name, "*3702")

        lblA4Hoch.Text = ReadFromLanguageFile(Me.Name, "*3703")
        lblA4Quer.Text = ReadFromLanguageFile(Me.Name, "*3704")

        lblXPosition.Text = ReadFromLanguageFile(Me.Name, "*3705")
        lblYPosition.Text = ReadFromLanguageFile(Me.Name, "*3706")
        gbPosition.Text = ReadFromLanguageFile(Me.Name, "*3707")

        gbAllgKanten.Text = ReadFromLanguageFile(Me.Name, "*3708")
        gbDef1.Text = ReadFromLanguageFile(Me.Name, "*3714")
        gbDef2.Text = ReadFromLanguageFile(Me.Name, "*3714")

        gbSpezSymbole.Text = ReadFromLanguageFile(Me.Name, "*3709")
        lblGratrichtung.Text = ReadFromLanguageFile(Me.Name, "*3710")
        lblMehrMat.Text = ReadFromLanguageFile(Me.Name, "*3711")
        lblReduMat.Text = ReadFromLanguageFile(Me.Name, "*3712")

        msgtext(0) = ReadFromLanguageFile(Me.Name, "*3713")

        lblAQuer.Text = ReadFromLanguageFile(Me.Name, "*3715")
        lblAHoch.Text = ReadFromLanguageFile(Me.Name, "*3716")

        btnBackToMenu.Text = ReadFromLanguageFile(Me.Name, "*3717")
        lblUserDefined.Text = ReadFromLanguageFile(Me.Name, "*3718")

    End Sub

    ''' <summary>
    ''' Runs the shared close routine only when the user closes the window; closes started by code,
    ''' such as Dispose after returning to the menu, skip it.
    ''' </summary>
    Private Sub Form_Closing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If e.CloseReason = CloseReason.UserClosing Then 'Wenn User über den "X" das Form schließt
            GlobalCloseRoutine()
        End If
    End Sub

    Private Sub frmWorkpieceEdges_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '########### Starte Thread der die Anzahl der Userzahlen hochzählt ##############
        Dim threadParameter As New System.Threading.ParameterizedThreadStart(AddressOf AnalyticDataSender)
        ' A background thread does not keep the process alive, so the analytics call cannot block
        ' shutdown; it receives the form name as its only argument.
        Dim thrAnalytics As New System.Threading.Thread(threadParameter)
        thrAnalytics.IsBackground = True
        thrAnalytics.Start(Me.Name)
        '#######################################

        SetFormLanguage()

        'Initialisiere alle Textboxen mit Standartwerten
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

        rbGratBeliebig.Checked = True

        ' Runs after the hard-coded defaults so stored user values replace them; the defaults
        ' apply only where nothing was saved.
        ReadUserSettings(Me, Me.Name)

        ' The scale is read once here; changing the sheet or its scale while the form is open
        ' keeps the old factor until the form is reloaded.
        swSheet = mMainModule.swModelDoc.GetCurrentSheet
        vSheetProps = swSheet.GetProperties()
        ' Sheet.GetProperties returns the scale numerator at index 2 and the denominator at index
        ' 3.
        scalefactor = vSheetProps(3) / vSheetProps(2)

    End Sub

    'Bestimme Size der Zeichenfläche von PictureBox2
    Private Sub PictureBox2_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PictureBox2.Paint
        Dim g As Graphics = e.Graphics
        g.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
        'Bestimme Größe der Picturebox
        Dim pictureWidth As Single = 210.0F
        ' The drawing is laid out in a fixed 210 by 90 logical frame and scaled uniformly to fit;
        ' e.g. a 420 by 135 box gives scaleX 2 and scaleY 1.5, so drawScale is 1.5 and nothing is
        ' clipped.
        Dim pictureHeight As Single = 90.0F
        Dim scaleX As Single = PictureBox2.ClientSize.Width / pictureWidth
        Dim scaleY As Single = PictureBox2.ClientSize.Height / pictureHeight
        Dim drawScale As Single = Math.Min(scaleX, scaleY)
        g.ScaleTransform(drawScale, drawScale)

        'Zeichne
        Using blackPen As New Pen(Color.Black, 2.0F / drawScale)
            ' Pen widths are divided by drawScale so that after the transform the lines stay 2 and
            ' 1 device pixels wide, whatever the box size.
            Using blackBrush As New SolidBrush(Color.Black)
                'Kante Links mit z.B. Pfeilhoch
                g.DrawLine(blackPen, 20, 60, 50, 60)
                ' Five lines per edge form the step outline; the left edge runs from (20,60)
                ' across to (110,30) with the arrow vertex at (50,60).
                g.DrawLine(blackPen, 50, 60, 50, 90)
                g.DrawLine(blackPen, 50, 60, 80, 30)
                g.DrawLine(blackPen, 80, 30, 80, 0)
                g.DrawLine(blackPen, 80, 30, 110, 30)
                blackPen.Width = 1.0F / drawScale
                ' The small triangle at the step corner is drawn and then filled to form a solid
                ' arrowhead, mirroring the hatched arrow built in the drawing.
                Dim triangleLinks() As Point = New Point() {New Point(50, 60), New Point(60, 53), New Point(57, 50)}
                g.DrawPolygon(blackPen, triangleLinks)
                g.FillPolygon(blackBrush, triangleLinks)

                'Kante Rechts mit z.B. Pfeilniedrig
                blackPen.Width = 2.0F / drawScale
                ' Same outline shifted by 100 units, but with the vertical leg pointing up from
                ' (150,60) instead of down.
                g.DrawLine(blackPen, 150, 60, 150, 30)
                g.DrawLine(blackPen, 150, 60, 180, 60)
                g.DrawLine(blackPen, 150, 60, 180, 30)
                g.DrawLine(blackPen, 180, 30, 180, 0)
                g.DrawLine(blackPen, 180, 30, 210, 30)
                blackPen.Width = 1.0F / drawScale
                Dim triangleRechts() As Point = New Point() {New Point(150, 60), New Point(160, 53), New Point(157, 50)}
                g.DrawPolygon(blackPen, triangleRechts)
                g.FillPolygon(blackBrush, triangleRechts)

            End Using
        End Using

    End Sub

    'Vergleichbar zu eben nur mit dem neueren Picturebox3
    Private Sub PictureBox3_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PictureBox3.Paint
        ' Uses its own 150 by 100 frame, so the same fit-by-minimum logic applies with different
        ' reference sizes.
        Dim g As Graphics = e.Graphics
        g.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
        Dim pictureWidth As Single = 150.0F
        Dim pictureHeight As Single = 100.0F
        Dim scaleX As Single = PictureBox3.ClientSize.Width / pictureWidth
        Dim scaleY As Single = PictureBox3.ClientSize.Height / pictureHeight
        Dim drawScale As Single = Math.Min(scaleX, scaleY)
        g.ScaleTransform(drawScale, drawScale)
        Using blackPen As New Pen(Color.Black, 2.0F / drawScale)
            Using blackBrush As New SolidBrush(Color.Black)
                'Kante Links mit z.B. Pfeilhoch
                g.DrawLine(blackPen, 50, 100, 100, 50)
                g.DrawLine(blackPen, 100, 50, 100, 0)
                g.DrawLine(blackPen, 100, 50, 150, 50)
                blackPen.Width = 1.0F / drawScale
                Dim triangleLinks() As Point = New Point() {New Point(50, 100), New Point(60, 95), New Point(55, 90)}
                g.DrawPolygon(blackPen, triangleLinks)
                g.FillPolygon(blackBrush, triangleLinks)
            End Using
        End Using
    End Sub

    Private Sub btnGenerate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGenerate.Click
        Me.Enabled = False
        Dim wait As New frmWait()
        wait.Show()

        ' Graphics updates are suspended so the many sketch and annotation operations do not
        ' redraw the view one by one; they are switched back on after BlockErzeugen.
        swModelView = mMainModule.swModelDoc.ActiveView
        ' The call order below matters: segments must exist before colouring and filling, and
        ' notes and hatches must exist before BlockErzeugen selects them by name.
        swModelView.EnableGraphicsUpdate = False

        'Zeichne Liniensymbole
        SymboleZeichnen()
        'Setze Linienfarbe
        LinienFarbeSetzen()
        'Fülle Pfeile
        PfeileFuellen()
        'Setze Bezugshinweise
        BezugshinweiseSetzen()
        'Blockerzeugung
        BlockErzeugen()

        swModelView.EnableGraphicsUpdate = True
        wait.Close()
        Me.Enabled = True
        Me.Activate()
    End Sub

    Private Sub SymboleZeichnen()
        'Symbolerzeugung
        mMainModule.swModelDoc.ClearSelection2(True) 'Alle Selektierungen aufheben, True

        ' EditSheet puts the sheet sketch into edit mode so CreateLine adds segments to the sheet
        ' rather than to a view.
        mMainModule.swModelDoc.EditSheet() 'Ins Sheet wechseln

        'Soll Segment in die Datenbank aufgenommen werden
        addToDbOrig = mMainModule.swModelDoc.SketchManager.AddToDB
        ' AddToDB forces lines straight into the sketch without snapping or merging with existing
        ' geometry, so each CreateLine returns its own segment for the array.
        mMainModule.swModelDoc.SketchManager.AddToDB = True

        ' Coordinates are in metres around the sheet origin; segments 0 to 4 form the first edge
        ' outline, for example 0 to 5 mm along y = -20 mm, then down to -25 mm.
        MyskSegment(0) = mMainModule.swModelDoc.SketchManager.CreateLine(0, -0.02, 0, 0.005, -0.02, 0)
        MyskSegment(1) = mMainModule.swModelDoc.SketchManager.CreateLine(0.005, -0.02, 0, 0.005, -0.025, 0)
        MyskSegment(2) = mMainModule.swModelDoc.SketchManager.CreateLine(0.005, -0.02, 0, 0.008, -0.017, 0)
        MyskSegment(3) = mMainModule.swModelDoc.SketchManager.CreateLine(0.008, -0.017, 0, 0.013, -0.017, 0)
        MyskSegment(4) = mMainModule.swModelDoc.SketchManager.CreateLine(0.008, -0.017, 0, 0.008, -0.012, 0)
        mMainModule.swModelDoc.SketchManager.AutoInference = False 'Schaltet Auto-Schnappeffekte aus um korrekte Pfeilinnengeometrie zu erhalten
        MyskSegment(5) = mMainModule.swModelDoc.SketchManager.CreateLine(0.005, -0.02, 0, 0.006, -0.0194, 0) 'Innengeometrie ist defekt ohne autoinference = false
        MyskSegment(6) = mMainModule.swModelDoc.SketchManager.CreateLine(0.006, -0.0194, 0, 0.0056, -0.019, 0)
        MyskSegment(7) = mMainModule.swModelDoc.SketchManager.CreateLine(0.0056, -0.019, 0, 0.005, -0.02, 0)
        mMainModule.swModelDoc.SketchManager.AutoInference = True 'Einschalten der Schnappeffekte
        'Segment 8 - 15 (Pfeil niedrig + innengeometrie fuer F2)
        MyskSegment(8) = mMainModule.swModelDoc.SketchManager.CreateLine(0.02, -0.02, 0, 0.02, -0.015, 0)
        ' Segments 8 to 15 repeat the layout 15 mm to the right with the short leg pointing up,
        ' matching the right-hand preview in PictureBox2.
        MyskSegment(9) = mMainModule.swModelDoc.SketchManager.CreateLine(0.02, -0.02, 0, 0.025, -0.02, 0)
        MyskSegment(10) = mMainModule.swModelDoc.SketchManager.CreateLine(0.02, -0.02, 0, 0.023, -0.017, 0)
        MyskSegment(11) = mMainModule.swModelDoc.SketchManager.CreateLine(0.023, -0.017, 0, 0.028, -0.017, 0)
        MyskSegment(12) = mMainModule.swModelDoc.SketchManager.CreateLine(0.023, -0.017, 0, 0.023, -0.012, 0)
        mMainModule.swModelDoc.SketchManager.AutoInference = False
        MyskSegment(13) = mMainModule.swModelDoc.SketchManager.CreateLine(0.02, -0.02, 0, 0.021, -0.0194, 0)
        MyskSegment(14) = mMainModule.swModelDoc.SketchManager.CreateLine(0.021, -0.0194, 0, 0.0206, -0.019, 0)
        MyskSegment(15) = mMainModule.swModelDoc.SketchManager.CreateLine(0.0206, -0.019, 0, 0.02, -0.02, 0)
        mMainModule.swModelDoc.SketchManager.AutoInference = True

        'AddToDB zurücksetzen
        mMainModule.swModelDoc.SketchManager.AddToDB = addToDbOrig

        ' Scaling runs after AddToDB is restored and uses the factor read on Load, so the symbol
        ' keeps its printed size at any sheet scale.
        mMainModule.swModelDoc.SketchModifyScale(scalefactor)   'Skalierung der Symbole mit dem Blatt
    End Sub

    ''' <summary>
    ''' Selects all sixteen segments, appending each with Select(True), and sets their colour to 0,
    ''' the same value RGB(0,0,0) gives the hatches.
    ''' </summary>
    Private Sub LinienFarbeSetzen()
        'Pfeillinie und F1 setzen
        mMainModule.swModelDoc.ClearSelection()
        For i = 0 To 15
            MyskSegment(i).Select(True)
        Next
        mMainModule.swModelDoc.SetLineColor(0)
    End Sub

    ''' <summary>
    ''' Each arrowhead is filled by selecting its three closed triangle segments and creating a
    ''' boundary hatch from that selection.
    ''' </summary>
    Private Sub PfeileFuellen()

        '###########Sektion Pfeile füllen###########

        mMainModule.swModelDoc.ClearSelection() 'auswahl aufheben

        ' Segmente (Dreiecklinien ) selektieren
        For i = 5 To 7
            ' Segments 5 to 7 close the triangle (5,-20), (6,-19.4), (5.6,-19) mm, which is the
            ' boundary the hatch needs.
            MyskSegment(i).Select(True)
        Next

        'pfeil in Volldruck (Volldruck -> Solid, Unterbrochen -> Dash) und ohne Unterlegung('Hatchstyle -> Nothing') füllen
        SketchHatchArray = mMainModule.swModelDoc.SketchManager.CreateBoundaryHatch(0, 1, 0, "Solid", "EigenerLayername")

        ' CreateBoundaryHatch returns Nothing if no hatch was made, in which case HatchID_01 keeps
        ' its previous value.
        If Not IsNothing(SketchHatchArray) Then
            For Me.i = 0 To UBound(SketchHatchArray, 1)
                swSketchHatch = SketchHatchArray(i)
                boolstatus = swSketchHatch.Select4(True, Nothing)
                vID = swSketchHatch.GetID

                ' ID Speichern für Holen von Komponente drausen
                HatchID_01 = vID(1)
                ' Solid black fill turns the hatched region into a filled arrowhead.
                swSketchHatch.Color = RGB(0, 0, 0)
                swSketchHatch.SolidFill = True
            Next
        End If

        mMainModule.swModelDoc.ClearSelection() 'auswahl aufheben

        ' Segmente (Dreiecklinien ) selektieren
        For i = 13 To 15
            ' Segments 13 to 15 are the second triangle, shifted 15 mm to the right.
            MyskSegment(i).Select(True)
        Next


        'pfeil in Volldruck (Volldruck -> Solid, Unterbrochen -> Dash) und ohne Unterlegung('Hatchstyle -> Nothing') füllen
        SketchHatchArray = mMainModule.swModelDoc.SketchManager.CreateBoundaryHatch(0, 1, 0, "Solid", "EigenerLayername")

        If Not IsNothing(SketchHatchArray) Then
            For Me.i = 0 To UBound(SketchHatchArray, 1)
                swSketchHatch = SketchHatchArray(i)
                boolstatus = swSketchHatch.Select4(True, Nothing)
                vID = swSketchHatch.GetID

                ' ID Speichern für Holen von Komponente drausen
                HatchID_02 = vID(1)
                swSketchHatch.Color = RGB(0, 0, 0)
                swSketchHatch.SolidFill = True
            Next
        End If

        '##########Ende Sektion Pfeile füllen##########
    End Sub

    ''' <summary>
    ''' Creates four notes from the general text boxes, names them PE-SWXHelper_01 to _04 so
    ''' BlockErzeugen can select them, and positions them around the two symbols.
    ''' </summary>
    Private Sub BezugshinweiseSetzen()
        ' ############### Bezug setzen #####################

        mMainModule.swModelDoc.ClearSelection2(True)
        ' Each note uses the same steps: insert, name, build the text format from this note,
        ' remove the leader, apply the format, then move it.
        swNote = mMainModule.swModelDoc.InsertNote(txtAllgemeinAussenUnten.Text)
        ' The name is what BlockErzeugen later combines with the sheet name in SelectByID; a name
        ' clash on the sheet would make that lookup miss this note.
        longstatus = swNote.SetName("PE-SWXHelper_01")

        ' Textformat
        Call TextFormatSetzen()

        'resize und verschiebung vom Bezugshinweis
        swAnnotation = swNote.GetAnnotation

        If Not swAnnotation Is Nothing Then
            ' The leader is switched off so the note is plain text inside the symbol.
            longstatus = swAnnotation.SetLeader2(False, 0, True, False, False, False)
            boolstatus = swAnnotation.SetTextFormat(0, 0, swTextformat)

            'Position setzen
            swAnnotation.Select3(True, Nothing)
            ' Positions are multiplied by scalefactor like the scaled geometry; e.g. at factor 2
            ' this note goes to (17, -27) mm.
            boolstatus = swAnnotation.SetPosition(0.0085 * scalefactor, -0.0135 * scalefactor, 0)
        End If

        mMainModule.swModelDoc.ClearSelection2(True)
        swNote = mMainModule.swModelDoc.InsertNote(txtAllgemeinAussenOben.Text)
        longstatus = swNote.SetName("PE-SWXHelper_02")

        ' Textformat
        Call TextFormatSetzen()

        'resize und verschiebung vom Bezugshinweis
        swAnnotation = swNote.GetAnnotation

        If Not swAnnotation Is Nothing Then
            longstatus = swAnnotation.SetLeader2(False, 0, True, False, False, False)
            boolstatus = swAnnotation.SetTextFormat(0, 0, swTextformat)

            'Position setzen
            swAnnotation.Select3(True, Nothing)
            ' Same x as the first note but 3 mm higher, placing the second text above the first.
            boolstatus = swAnnotation.SetPosition(0.0085 * scalefactor, -0.0105 * scalefactor, 0)
        End If

        mMainModule.swModelDoc.ClearSelection2(True)
        swNote = mMainModule.swModelDoc.InsertNote(txtAllgemeinInnenUnten.Text)
        longstatus = swNote.SetName("PE-SWXHelper_03")

        ' Textformat
        Call TextFormatSetzen()

        'resize und verschiebung vom Bezugshinweis
        swAnnotation = swNote.GetAnnotation

        If Not swAnnotation Is Nothing Then
            longstatus = swAnnotation.SetLeader2(False, 0, True, False, False, False)
            boolstatus = swAnnotation.SetTextFormat(0, 0, swTextformat)

            'Position setzen
            swAnnotation.Select3(True, Nothing)
            ' Shifted 15 mm right to sit beside the second arrow.
            boolstatus = swAnnotation.SetPosition(0.0235 * scalefactor, -0.0135 * scalefactor, 0)
        End If

        mMainModule.swModelDoc.ClearSelection2(True)
        swNote = mMainModule.swModelDoc.InsertNote(txtAllgemeinInnenOben.Text)
        longstatus = swNote.SetName("PE-SWXHelper_04")

        ' Textformat
        Call TextFormatSetzen()

        'resize und verschiebung vom Bezugshinweis
        swAnnotation = swNote.GetAnnotation

        If Not swAnnotation Is Nothing Then
            longstatus = swAnnotation.SetLeader2(False, 0, True, False, False, False)
            boolstatus = swAnnotation.SetTextFormat(0, 0, swTextformat)

            'Position setzen
            swAnnotation.Select3(True, Nothing)
            boolstatus = swAnnotation.SetPosition(0.0235 * scalefactor, -0.0105 * scalefactor, 0)
        End If


        'clear selection
        mMainModule.swModelDoc.ClearSelection2(True)
    End Sub

    ''' <summary>
    ''' Groups the segments, the four notes and the two hatches into one sketch block, then moves
    ''' its instance to the position for the current paper size and renames it.
    ''' </summary>
    Private Sub BlockErzeugen()
        'Segmente, Bezugshinweise und Füllungen selektieren
        mMainModule.swModelDoc.ClearSelection() 'auswahl aufheben

        ' Segmente
        For i = 0 To 15
            ' Selection appends to the cleared set, so all parts below accumulate into one
            ' selection before MakeSketchBlockFromSelected.
            MyskSegment(i).Select(True)
        Next

        Dim activeSheetName As String
        ' Notes are addressed as Name@SheetName, so the name must come from the sheet that is
        ' active while the notes were created.
        activeSheetName = mMainModule.swModelDoc.GetCurrentSheet.GetName
        'Bezugshinweise selektieren
        boolstatus = mMainModule.swModelDoc.Extension.SelectByID("PE-SWXHelper_01@" & activeSheetName, "NOTE", 0, 0, 0, True, 0, Nothing)
        ' A missing note makes SelectByID return False; the block is still made from whatever was
        ' selected.
        boolstatus = mMainModule.swModelDoc.Extension.SelectByID("PE-SWXHelper_02@" & activeSheetName, "NOTE", 0, 0, 0, True, 0, Nothing)
        boolstatus = mMainModule.swModelDoc.Extension.SelectByID("PE-SWXHelper_03@" & activeSheetName, "NOTE", 0, 0, 0, True, 0, Nothing)
        boolstatus = mMainModule.swModelDoc.Extension.SelectByID("PE-SWXHelper_04@" & activeSheetName, "NOTE", 0, 0, 0, True, 0, Nothing)

        'Fuellungen selektieren
        boolstatus = mMainModule.swModelDoc.Extension.SelectByID2("SketchHatch" & HatchID_01, "SKETCHHATCH", 0, 0, 0, True, 0, Nothing, 0)
        ' Hatches are selected through the names built from the IDs stored in PfeileFuellen.
        boolstatus = mMainModule.swModelDoc.Extension.SelectByID2("SketchHatch" & HatchID_02, "SKETCHHATCH", 0, 0, 0, True, 0, Nothing, 0)

        'Punkt erstellen
        Dim MyPoint(2) As Double
        Dim MathPoint As MathPoint
        Dim MathUtil As MathUtility
        MyPoint(0) = 0
        ' The block's insertion point is the bottom end of segment 1, (0, -25 mm), scaled like the
        ' geometry.
        MyPoint(1) = -0.025 * scalefactor
        MyPoint(2) = 0
        MathUtil = mMainModule.swApp.GetMathUtility
        MathPoint = MathUtil.CreatePoint(MyPoint)

        ' Block erstellen
        swBlockDef = mMainModule.swModelDoc.SketchManager.MakeSketchBlockFromSelected(MathPoint)


        'Position im sheet ermitteln
        Dim instances As Object

        ' Index 0 of the sheet properties is the paper size code; codes 0 to 12 each pick their
        ' own pair of position text boxes, and any other code leaves the previous XPosition and
        ' YPosition.
        Dim visuProp = mMainModule.swModelDoc.GetCurrentSheet.GetProperties
        If visuProp(0) = 0 Then
            XPosition = txtXPos0.Text
            YPosition = txtYPos0.Text
            ' The text boxes hold millimetres; e.g. "200" becomes 0.2 m, which the API expects.
            XPosition = XPosition / 1000
            YPosition = YPosition / 1000
        ElseIf visuProp(0) = 1 Then
            XPosition = txtXPos1.Text
            YPosition = txtYPos1.Text
            XPosition = XPosition / 1000
            YPosition = YPosition / 1000
        ElseIf visuProp(0) = 2 Then
            XPosition = txtXPos2.Text
            YPosition = txtYPos2.Text
            XPosition = XPosition / 1000
            YPosition = YPosition / 1000
        ElseIf visuProp(0) = 3 Then
            XPosition = txtXPos3.Text
            YPosition = txtYPos3.Text
            XPosition = XPosition / 1000
            YPosition = YPosition / 1000
        ElseIf visuProp(0) = 4 Then
            XPosition = txtXPos4.Text
            YPosition = txtYPos4.Text
            XPosition = XPosition / 1000
            YPosition = YPosition / 1000
        ElseIf visuProp(0) = 5 Then
            XPosition = txtXPos5.Text
            YPosition = txtYPos5.Text
            XPosition = XPosition / 1000
            YPosition = YPosition / 1000
        ElseIf visuProp(0) = 6 Then
            XPosition = txtXPos6.Text
            YPosition = txtYPos6.Text
            XPosition = XPosition / 1000
            YPosition = YPosition / 1000
        ElseIf visuProp(0) = 7 Then
            XPosition = txtXPos7.Text
            YPosition = txtYPos7.Text
            XPosition = XPosition / 1000
            YPosition = YPosition / 1000
        ElseIf visuProp(0) = 8 Then
            XPosition = txtXPos8.Text
            YPosition = txtYPos8.Text
            XPosition = XPosition / 1000
            YPosition = YPosition / 1000
        ElseIf visuProp(0) = 9 Then
            XPosition = txtXPos9.Text
            YPosition = txtYPos9.Text
            XPosition = XPosition / 1000
            YPosition = YPosition / 1000
        ElseIf visuProp(0) = 10 Then
            XPosition = txtXPos10.Text
            YPosition = txtYPos10.Text
            XPosition = XPosition / 1000
            YPosition = YPosition / 1000
        ElseIf visuProp(0) = 11 Then
            XPosition = txtXPos11.Text
            YPosition = txtYPos11.Text
            XPosition = XPosition / 1000
            YPosition = YPosition / 1000
        ElseIf visuProp(0) = 12 Then
            XPosition = txtXPos12.Text
            YPosition = txtYPos12.Text
            XPosition = XPosition / 1000
            YPosition = YPosition / 1000
        End If

        ' Position bestimmen
        Dim MyPoint2(2) As Double
        Dim MathPoint2 As MathPoint
        ' Scaled so the placement keeps its place on the printed sheet; e.g. 0.2 m at factor 2
        ' becomes 0.4 m in sheet coordinates.
        MyPoint2(0) = XPosition * scalefactor
        MyPoint2(1) = YPosition * scalefactor
        MyPoint2(2) = 0
        MathPoint2 = MathUtil.CreatePoint(MyPoint2)

        ' Block verschieben
        instances = swBlockDef.GetInstances()
        ' Every instance of the new definition is moved to the same point and given the same name.
        If Not IsNothing(instances) Then
            For Me.i = 0 To UBound(instances, 1)

                ' Block selektien und verschieben
                swBlockInst = instances(i)


                ' Block Verschieben
                swBlockInst.InstancePosition = MathPoint2

                ' Blockname ändern
                swBlockInst.Name = "PE-SWXHelper"
            Next
        End If

    End Sub

    ''' <summary>
    ''' Builds swTextformat from swNote's current format with fixed values: plain style, 10 pt, the
    ''' SWISOP1 font and neutral spacing and orientation; callers apply it with SetTextFormat.
    ''' </summary>
    Private Sub TextFormatSetzen() ' Texformat

        Dim newTextFormat As TextFormat
        ' Starting from the note's own format keeps any properties not set below.
        newTextFormat = swNote.GetTextFormat
        newTextFormat.Italic = False
        newTextFormat.Underline = False
        newTextFormat.Strikeout = False
        newTextFormat.Bold = False
        newTextFormat.Escapement = 0
        newTextFormat.LineSpacing = 0.001
        newTextFormat.CharHeightInPts = 10
        newTextFormat.TypeFaceName = "SWISOP1"
        newTextFormat.WidthFactor = 1
        newTextFormat.ObliqueAngle = 0
        newTextFormat.LineLength = 0
        newTextFormat.Vertical = False
        newTextFormat.BackWards = False
        newTextFormat.UpsideDown = False
        newTextFormat.CharSpacingFactor = 1
        swTextformat = newTextFormat
    End Sub

    ''' <summary>
    ''' Deletes every block definition in the document that has no instances, one at a time.
    ''' </summary>
    Private Sub UngenutzteLoeschen()
        Dim Blocks As Object
        Dim oBlock As Object
        Dim swFeat As Feature
        swSketchManager = mMainModule.swModelDoc.SketchManager

        ' Blocks im ModelDoc
        Blocks = swSketchManager.GetSketchBlockDefinitions
        ' GetSketchBlockDefinitions returns Nothing when the document has no blocks.
        If Not IsNothing(Blocks) Then
            For Each oBlock In Blocks
                ' SketchBlockDefinition
                Dim myBlock As SketchBlockDefinition
                myBlock = oBlock
                swFeat = myBlock.GetFeature
                If myBlock.GetInstanceCount = 0 Then
                    ' Select2(False) replaces the selection, so DeleteSelection removes only this
                    ' definition's feature.
                    swFeat.Select2(False, -1)
                    mMainModule.swModelDoc.DeleteSelection(False)
                End If
            Next oBlock
        End If
    End Sub

    'Current Sheet
    Private Function CurrentSheetNumber() As Integer
        'Wenn die Sheetnummer gebraucht ist darf diese Routine nur dann angesprochen werden wenn das Drawing im "EditSheet"-Modus ist.
        Dim swDraw As DrawingDoc
        ' Compares the active sheet name with the list in order and returns its zero-based index;
        ' if no name matches, the loop ends with i one past the last index.
        swDraw = mMainModule.swModelDoc
        Dim CSheet As String 'Name of current sheet
        Dim Sheets As Object  'Array mit allen Sheetnamen
        Dim i As Long 'Sheetindex

        CSheet = swDraw.GetCurrentSheet.GetName
        Sheets = swDraw.GetSheetNames
        For i = 0 To UBound(Sheets)
            If CSheet = Sheets(i) Then Exit For
        Next i

        CurrentSheetNumber = i
    End Function

    ''' <summary>
    ''' Looks for an instance of the definition first in the active sketch, then in the named
    ''' sheet's template sketch, and returns Nothing if neither holds one.
    ''' </summary>
    Public Function GetSketchBlockInstance(ByVal skBlockDef As SolidWorks.Interop.sldworks.SketchBlockDefinition, _
        ByVal sheetName As String) As SolidWorks.Interop.sldworks.SketchBlockInstance

        swDraw = mMainModule.swModelDoc
        Dim drawSheet As Sheet = swDraw.Item(sheetName)
        ' The active sketch is the sheet sketch only while the drawing is in sheet-edit mode.
        Dim sheetSketch As Sketch = mMainModule.swModelDoc.SketchManager.ActiveSketch

        Dim skBlockInst As SketchBlockInstance = GetSketchBlockInstanceFromSketch(skBlockDef, sheetSketch)

        If skBlockInst Is Nothing Then

            ' The template sketch is searched only when the first search found nothing.
            Dim viewSketch As Sketch = drawSheet.GetTemplateSketch

            skBlockInst = GetSketchBlockInstanceFromSketch(skBlockDef, viewSketch)
        End If

        Return skBlockInst
    End Function

    ''' <summary>
    ''' Lets the user remove definitions left behind, for example after block instances were
    ''' deleted.
    ''' </summary>
    Private Sub btnDeleteUnusedBlocks_Click(ByVal sender As Object, _
  ByVal e As System.EventArgs) _
   Handles btnDeleteUnusedBlocks.Click
        UngenutzteLoeschen()
    End Sub

    ''' <summary>
    ''' Each radio handler enables only the text boxes its option uses; the three handlers together
    ''' keep exactly one input group editable.
    ''' </summary>
    Private Sub rbGratBeliebig_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbGratBeliebig.CheckedChanged
        If rbGratBeliebig.Checked Then      'Ist Radiobutton beliebig aktiviert?
            txtSpezBeliebigOben.Enabled = True
            txtSpezBeliebigUnten.Enabled = True
            txtSpezHorizontal.Enabled = False
            txtSpezVertikal.Enabled = False
        End If
    End Sub

    Private Sub rbGratHorizontal_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbGratHorizontal.CheckedChanged
        If rbGratHorizontal.Checked Then      'Ist Radiobutton horizontal aktiviert?
            txtSpezBeliebigOben.Enabled = False
            txtSpezBeliebigUnten.Enabled = False
            txtSpezHorizontal.Enabled = True
            txtSpezVertikal.Enabled = False
        End If
    End Sub

    Private Sub rbGratVertikal_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbGratVertikal.CheckedChanged
        If rbGratVertikal.Checked Then      'Ist Radiobutton vertikal aktiviert?
            txtSpezBeliebigOben.Enabled = False
            txtSpezBeliebigUnten.Enabled = False
            txtSpezHorizontal.Enabled = False
            txtSpezVertikal.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Validates before anything is drawn: the free option needs at least one of its two texts, the
    ''' other options need their single text.
    ''' </summary>
    Private Sub btnGenerateSpecSign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGenerateSpecSign.Click

        'Ist das Eingabefeld leer?
        If rbGratBeliebig.Checked And Trim(txtSpezBeliebigOben.Text) = "" And Trim(txtSpezBeliebigUnten.Text) = "" Then
            ' Exit Sub returns before the form is disabled, so the sheet stays unchanged.
            MsgBox(msgtext(0))
            Exit Sub

        ElseIf rbGratHorizontal.Checked And Trim(txtSpezHorizontal.Text) = "" Then
            MsgBox(msgtext(0))
            Exit Sub

        ElseIf rbGratVertikal.Checked And Trim(txtSpezVertikal.Text) = "" Then
            MsgBox(msgtext(0))
            Exit Sub

        End If

        ' Mirrors btnGenerate: the form is locked and redraws are paused while the symbol is
        ' built.
        Me.Enabled = False
        Dim wait As New frmWait()
        wait.Show()

        'Grafikaktualisierung aussetzen
        swModelView = mMainModule.swModelDoc.ActiveView
        swModelView.EnableGraphicsUpdate = False

        'Zeichne spez. Liniensymbole
        SpezialSymboleZeichnen()

        swModelView.EnableGraphicsUpdate = True
        wait.Close()
        Me.Enabled = True
        Me.Activate()

    End Sub

    ''' <summary>
    ''' Draws only the corner lines of the general symbol, adds one or two notes depending on the
    ''' selected option and groups them into a block whose origin is that corner.
    ''' </summary>
    Private Sub SpezialSymboleZeichnen()

        ' Uebergebendes Sketch selektieren und bearbeiten
        mMainModule.swModelDoc.ClearSelection2(True)
        ' The same sheet-edit and AddToDB handling as SymboleZeichnen, so segments go into the
        ' sheet sketch and are returned one by one.
        mMainModule.swModelDoc.EditSheet()

        'Soll Segment in die Datenbank aufgenommen werden
        addToDbOrig = mMainModule.swModelDoc.SketchManager.AddToDB
        mMainModule.swModelDoc.SketchManager.AddToDB = True

        'Segmente 0-1 (F1)
        MyskSegment(0) = mMainModule.swModelDoc.SketchManager.CreateLine(0.008, -0.017, 0, 0.013, -0.017, 0)
        ' These two lines match segments 3 and 4 of the general symbol and overwrite slots 0 and 1
        ' of MyskSegment.
        MyskSegment(1) = mMainModule.swModelDoc.SketchManager.CreateLine(0.008, -0.017, 0, 0.008, -0.012, 0)

        'AddToDB zurücksetzen
        mMainModule.swModelDoc.SketchManager.AddToDB = addToDbOrig

        ' Scaling follows the same sheet factor as the general symbol.
        mMainModule.swModelDoc.SketchModifyScale(scalefactor) 'Skalierung der Symbole mit dem Blatt

        'Setzt die Linenfarbe
        mMainModule.swModelDoc.ClearSelection()
        For i = 0 To 1
            MyskSegment(i).Select(True)
        Next
        mMainModule.swModelDoc.SetLineColor(0)

        'Bezugshinweise erzeugen und einsetzten
        mMainModule.swModelDoc.ClearSelection2(True)

        'Bezugshingweis setzen
        Dim activeSheetName As String

        'Select Case innerhalb des Radiobutton-Status
        Select Case True
            ' Select Case True runs the first branch whose radio is checked; only one can be
            ' checked at a time.
            Case rbGratBeliebig.Checked
                ' Under the free option each note is created only if its text is non-empty, so the
                ' block may contain one or two notes.
                If Trim(txtSpezBeliebigUnten.Text) <> "" Then
                    swNote = mMainModule.swModelDoc.InsertNote(txtSpezBeliebigUnten.Text)
                    longstatus = swNote.SetName("PE-SWXHelper_01")
                    ' Textformat
                    Call TextFormatSetzen()

                    'resize and verschiebung vom Bezugshinweis
                    swAnnotation = swNote.GetAnnotation

                    If Not swAnnotation Is Nothing Then
                        longstatus = swAnnotation.SetLeader2(False, 0, True, False, False, False)
                        boolstatus = swAnnotation.SetTextFormat(0, 0, swTextformat)

                        'Position setzen
                        swAnnotation.Select3(True, Nothing)
                        ' These positions are given without scalefactor.
                        boolstatus = swAnnotation.SetPosition(0.0085, -0.0135, 0)
                    End If

                    mMainModule.swModelDoc.ClearSelection2(True)
                End If
                If Trim(txtSpezBeliebigOben.Text) <> "" Then
                    swNote = mMainModule.swModelDoc.InsertNote(txtSpezBeliebigOben.Text)
                    longstatus = swNote.SetName("PE-SWXHelper_02")
                    ' Textformat
                    Call TextFormatSetzen()

                    'resize and verschiebung vom Bezugshinweis
                    swAnnotation = swNote.GetAnnotation

                    If Not swAnnotation Is Nothing Then
                        longstatus = swAnnotation.SetLeader2(False, 0, True, False, False, False)
                        boolstatus = swAnnotation.SetTextFormat(0, 0, swTextformat)

                        'Position setzen
                        swAnnotation.Select3(True, Nothing)
                        boolstatus = swAnnotation.SetPosition(0.0085, -0.0105, 0)
                    End If
                    mMainModule.swModelDoc.ClearSelection2(True)
                End If

            ' The horizontal and vertical options each create one note named PE-SWXHelper_01 at
            ' their own position.
            Case rbGratHorizontal.Checked
                swNote = mMainModule.swModelDoc.InsertNote(txtSpezHorizontal.Text)
                longstatus = swNote.SetName("PE-SWXHelper_01")
                ' Textformat
                Call TextFormatSetzen()

                'resize and verschiebung vom Bezugshinweis
                swAnnotation = swNote.GetAnnotation

                If Not swAnnotation Is Nothing Then
                    longstatus = swAnnotation.SetLeader2(False, 0, True, False, False, False)
                    boolstatus = swAnnotation.SetTextFormat(0, 0, swTextformat)

                    'Position setzen
                    swAnnotation.Select3(True, Nothing)
                    boolstatus = swAnnotation.SetPosition(0.013, -0.015, 0)
                End If

                mMainModule.swModelDoc.ClearSelection2(True)

            Case rbGratVertikal.Checked
                swNote = mMainModule.swModelDoc.InsertNote(txtSpezVertikal.Text)
                longstatus = swNote.SetName("PE-SWXHelper_01")
                ' Textformat
                Call TextFormatSetzen()

                'resize and verschiebung vom Bezugshinweis
                swAnnotation = swNote.GetAnnotation

                If Not swAnnotation Is Nothing Then
                    longstatus = swAnnotation.SetLeader2(False, 0, True, False, False, False)
                    boolstatus = swAnnotation.SetTextFormat(0, 0, swTextformat)

                    'Position setzen
                    swAnnotation.Select3(True, Nothing)
                    boolstatus = swAnnotation.SetPosition(0.008, -0.008, 0)
                End If

                mMainModule.swModelDoc.ClearSelection2(True)

        End Select

        'Auswahl aufheben
        mMainModule.swModelDoc.ClearSelection()

        ' Segmente 0-1 selektieren
        For i = 0 To 1
            ' Only the two new segments are selected; the notes are appended below by name.
            MyskSegment(i).Select(True)
        Next


        ' Bestimmung des Blockursprungs
        Dim MyPoint11(2) As Double
        Dim MathPoint11 As MathPoint
        Dim MathUtil1 As MathUtility
        ' The block origin is the corner (8, -17) mm where both lines meet, scaled like the lines.
        MyPoint11(0) = 0.008 * scalefactor
        MyPoint11(1) = -0.017 * scalefactor
        MyPoint11(2) = 0
        MathUtil1 = mMainModule.swApp.GetMathUtility
        MathPoint11 = MathUtil1.CreatePoint(MyPoint11)

        'Symbol zusammenbaun -> Blockkonstruktion
        'Blattname bestimmen
        activeSheetName = mMainModule.swModelDoc.GetCurrentSheet.GetName
        'Bezugshinweise selektieren
        boolstatus = mMainModule.swModelDoc.Extension.SelectByID("PE-SWXHelper_01@" & activeSheetName, "NOTE", 0, 0, 0, True, 0, Nothing)
        ' Under the horizontal or vertical option no _02 note exists, so this selection returns
        ' False and the block holds one note.
        boolstatus = mMainModule.swModelDoc.Extension.SelectByID("PE-SWXHelper_02@" & activeSheetName, "NOTE", 0, 0, 0, True, 0, Nothing)

        ' Block erstellen
        swBlockDef = mMainModule.swModelDoc.SketchManager.MakeSketchBlockFromSelected(MathPoint11)

    End Sub

    ''' <summary>
    ''' Hides this form, saves its settings, shows the menu modally and disposes this form once the
    ''' menu closes.
    ''' </summary>
    Private Sub btnBackToMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBackToMenu.Click
        Me.Hide()
        SaveUserSettings(Me, Me.Name) 'Die momentanen Einstellungen werden gespeichert

        Dim frmDrawingTemp As New frmDrawing
        frmDrawingTemp.ShowDialog()
        Me.Dispose()
    End Sub

    'Sketchblock aus Sketch
    Private Function GetSketchBlockInstanceFromSketch(ByVal skBlockDef As SolidWorks.Interop.sldworks.SketchBlockDefinition, _
    ByVal sheetSketch As SolidWorks.Interop.sldworks.Sketch) _
            As SolidWorks.Interop.sldworks.SketchBlockInstance

        ' GetSketchBlockInstances returns Nothing when the sketch holds no block instances.
        Dim sheetSkBlockInstances As Object = sheetSketch.GetSketchBlockInstances
        If IsNothing(sheetSkBlockInstances) Then Return Nothing
        Dim skBlockInst As SketchBlockInstance
        Dim i As Integer
        For i = 0 To UBound(sheetSkBlockInstances)
            skBlockInst = sheetSkBlockInstances(i)
            ' Compares object references, so only an instance of this exact definition object
            ' matches.
            If skBlockInst.Definition Is skBlockDef Then
                GetSketchBlockInstanceFromSketch = skBlockInst
                Exit Function
            End If
        Next i

        ' Reached when no instance in the sketch uses the definition.
        Return Nothing
    End Function

End Class
