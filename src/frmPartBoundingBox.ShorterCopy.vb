' Lets the user create or rebuild a bounding-box feature on the active part and write a custom
' property built from the box's length, width and thickness. On load the form localizes its
' captions and fills the multilingual name lists. Form_initialisieren then searches the feature
' tree for an existing box; if one is found, the settings and property areas are filled from that
' feature and from the model's custom properties. Creating a box deletes the found one first,
' builds a new definition from the checkboxes and plane choice, then repeats the search and refill
' so FeatureName and the BB*Name fields point at the new feature. Writing the property composes a
' text of $PRP references to those names and stores it in the active configuration or in every
' configuration.
Option Compare Text
Option Explicit On

Imports SolidWorks.Interop.sldworks
Imports SolidWorks.Interop.swconst
Imports System.Threading

Public Class frmPartBoundingBox

    ' ############## Deklarationen ############################################################
    Private swModel As ModelDoc2
    Private swFeat As Feature
    Private swCustPropMgr As CustomPropertyManager
    Private Boolstatus As Boolean

    ''' <summary>
    ''' Only BoundingBoxFeatureSuchen sets this. It decides whether btnCreateBoundingBox deletes a
    ''' box first and whether the property group is enabled at start.
    ''' </summary>
    Private BoundingBoxExist As Boolean = False
    ''' <summary>
    ''' Names that the box feature's generated properties may carry in each interface language.
    ''' Eigenschaftsfelder_vorbereiten tests property names for membership with List.Contains, which
    ''' compares with ordinal equality rather than Option Compare Text, so case, spacing and
    ''' prefixes must match exactly.
    ''' </summary>
    Private BoundingBoxLengthList As New List(Of String)
    Private BoundingBoxWidthList As New List(Of String)
    Private BoundingBoxThicknessList As New List(Of String)
    Private BoundingBoxVolumeList As New List(Of String)

    Private BodyFeatureList As New List(Of String)
    Private TopPlaneList As New List(Of String)
    Private FrontPlaneList As New List(Of String)
    Private RightPlaneList As New List(Of String)
    Private list2 As New List(Of String)({2, 3, 5, 7})

    ''' <summary>
    ''' Resolved property texts for X, Y and Z. They are shown in the labels and substituted by
    ''' PreviewString, and stay Nothing until Eigenschaftsfelder_vorbereiten has run.
    ''' </summary>
    Private BoundingBoxLengthValue As String
    Private BoundingBoxWidthValue As String
    Private BoundingBoxThicknessValue As String

    ''' <summary>
    ''' FeatureName is the name of the box feature found by the last search; it is used with
    ''' SelectByID2 and type "BBOXSKETCH" to reselect or delete that feature.
    ''' </summary>
    Private FeatureName As String
    ''' <summary>
    ''' Property names actually found in the model. If no match is found they keep their earlier
    ''' value, which is Nothing on the first run.
    ''' </summary>
    Private BBLengthName As String
    Private BBWidthName As String
    Private BBThicknessName As String
    Private BBVolumeName As String

    ''' <summary>
    ''' Position of a reference plane among the RefPlane features, counted from the top of the tree;
    ''' for example, Top = 2 means the second RefPlane encountered.
    ''' </summary>
    Private Enum swRefGeom_e
        Front = 1
        Top = 2
        Right = 3
    End Enum

    ''' <summary>
    ''' A single double-quote character, used to wrap property names inside $PRP expressions.
    ''' </summary>
    Const quote As String = """"

    ''' <summary>
    ''' Localized message texts; SetFormLanguage fills only indexes 0 and 1.
    ''' </summary>
    Dim msgtext(99) As String

    ' ############## Funktionen ##############################################################
    Private Sub ListenVorbereiten()

        'BBLänge
        BoundingBoxLengthList.Add("Begrenzungsrahmen - Gesamtlänge")    'de
        ' Only membership in these lists matters, so the order of languages is irrelevant. The
        ' lists are filled by Add on each call, so a repeated call only adds duplicates, which
        ' Contains ignores.
        BoundingBoxLengthList.Add("Total Bounding Box Length")         'en
        BoundingBoxLengthList.Add("Longueur totale du cube de visualisation")   'fr
        BoundingBoxLengthList.Add("celková délka vymezovacího rámečku") 'cz
        ' Variant with a leading space, so a property name carrying that space is also recognized.
        BoundingBoxLengthList.Add(" celková délka vymezovacího rámečku") 'cz CUSTOM
        BoundingBoxLengthList.Add("Longitud total del cuadro delimitador")        'es
        BoundingBoxLengthList.Add("Toplam Sınırlandırıcı Kutu Uzunluğu")    'tr
        BoundingBoxLengthList.Add("Lunghezza rettangolo di delimitazione totale")    'it
        BoundingBoxLengthList.Add("3D-Całkowita długość ramki granicznej")    'pl
        BoundingBoxLengthList.Add("境界ﾎﾞｯｸｽ長さの合計")                        'jp
        BoundingBoxLengthList.Add("전체 경계 상자 길이")                     'ko
        BoundingBoxLengthList.Add("Общая длина граничной рамки")          'ru
        BoundingBoxLengthList.Add("邊界方塊總長度")                          'zh
        BoundingBoxLengthList.Add("Comprimento total da caixa delimitadora")  'pt
        BoundingBoxLengthList.Add("合计边界框长度")                          'cs

        'BBBreite
        BoundingBoxWidthList.Add("Begrenzungsrahmen - Gesamtbreite")               'de
        BoundingBoxWidthList.Add("Total Bounding Box Width")                  'en
        BoundingBoxWidthList.Add("Largeur totale du cube de visualisation")   'fr
        BoundingBoxWidthList.Add("celková šířka vymezovacího rámečku")    'cz
        BoundingBoxWidthList.Add(" celková šířka vymezovacího rámečku")    'cz CUSTOM
        BoundingBoxWidthList.Add("Ancho total del cuadro delimitador")        'es
        BoundingBoxWidthList.Add("Toplam Sınırlandırıcı Kutu Genişliği")    'tr
        BoundingBoxWidthList.Add("Larghezza rettangolo di delimitazione totale")    'it
        BoundingBoxWidthList.Add("3D-Całkowita szerokość ramki granicznej")    'pl
        BoundingBoxWidthList.Add("境界ﾎﾞｯｸｽ幅の合計")                        'jp
        BoundingBoxWidthList.Add("전체 경계 상자 너비")                     'ko
        BoundingBoxWidthList.Add("Общая ширина граничной рамки")          'ru
        BoundingBoxWidthList.Add("邊界方塊總寬度")                          'zh
        BoundingBoxWidthList.Add("Largura total da caixa delimitadora")  'pt
        BoundingBoxWidthList.Add("合计边界框宽度")                          'cs

        'BBStärke
        BoundingBoxThicknessList.Add("Begrenzungsrahmen - Gesamtstärke")           'de
        BoundingBoxThicknessList.Add("Total Bounding Box Thickness")          'en
        BoundingBoxThicknessList.Add("Epaisseur totale du cube de visualisation")    'fr
        BoundingBoxThicknessList.Add("celková tloušťka vymezovacího rámečku")    'cz
        ' For thickness the variant has a "- " prefix instead of a space, and it matches only as
        ' written.
        BoundingBoxThicknessList.Add("- celková tloušťka vymezovacího rámečku")    'cz CUSTOM
        BoundingBoxThicknessList.Add("Grosor total del cuadro delimitador")        'es
        BoundingBoxThicknessList.Add("Toplam Sınırlandırıcı Kutu Kalınlığı")    'tr
        BoundingBoxThicknessList.Add("Spessore rettangolo di delimitazione totale")    'it
        BoundingBoxThicknessList.Add("3D-Całkowita grubość ramki granicznej")    'pl
        BoundingBoxThicknessList.Add("境界ﾎﾞｯｸｽ厚みの合計")                        'jp
        BoundingBoxThicknessList.Add("전체 경계 상자 두께")                     'ko
        BoundingBoxThicknessList.Add("Общая толщина граничной рамки")          'ru
        BoundingBoxThicknessList.Add("邊界方塊總厚度")                          'zh
        BoundingBoxThicknessList.Add("Espessura total da caixa delimitadora")  'pt
        BoundingBoxThicknessList.Add("合计边界框厚度")                          'cs

        'BBVolumen
        BoundingBoxVolumeList.Add("Begrenzungsrahmen - Gesamtvolumen")     'de
        BoundingBoxVolumeList.Add("Total Bounding Box Volume")          'en
        BoundingBoxVolumeList.Add("Volume total du cube de visualisation")   'fr
        BoundingBoxVolumeList.Add("celkový objem vymezovacího rámečku")    'cz
        BoundingBoxVolumeList.Add(" celkový objem vymezovacího rámečku")    'cz CUSTOM
        BoundingBoxVolumeList.Add("Volumen total del cuadro delimitador")        'es
        ' The Turkish and Polish volume names are spelled without diacritics, unlike the matching
        ' length, width and thickness entries, and they match only in that spelling.
        BoundingBoxVolumeList.Add("Toplam Sinirlandirici Kutu Hacmi")    'tr
        BoundingBoxVolumeList.Add("Volume rettangolo di delimitazione totale")    'it
        BoundingBoxVolumeList.Add("3D-Calkowita objetosc ramki granicznej")    'pl
        BoundingBoxVolumeList.Add("境界ﾎﾞｯｸｽ体積の合計")                        'jp
        BoundingBoxVolumeList.Add("전체 경계 상자 볼륨")                     'ko
        BoundingBoxVolumeList.Add("Общий объем граничной рамки")          'ru
        BoundingBoxVolumeList.Add("邊界方塊總體積")                          'zh
        BoundingBoxVolumeList.Add("Volume total da caixa delimitadora")  'pt
        BoundingBoxVolumeList.Add("合计边界框体积")                          'cs

    End Sub

    ''' <summary>
    ''' Leaves all closing work to GlobalCloseRoutine.
    ''' </summary>
    Private Sub btnEnd_Click(sender As Object, e As EventArgs) Handles btnEnd.Click
        GlobalCloseRoutine()
    End Sub

    ''' <summary>
    ''' The wait form stays visible while the captions, lists and model data load.
    ''' </summary>
    Private Sub frmBoundingBox_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim newfrm As New frmWait
        newfrm.Show()

        ' Analytics run on a background thread, given this form's name as argument, so they don't
        ' delay loading; IsBackground keeps the thread from holding the process open.
        Dim analyticsThread As New Thread(AddressOf AnalyticDataSender) With {.IsBackground = True}
        analyticsThread.Start(Me.Name)

        SetFormLanguage()
        ' The lists must be filled before Form_initialisieren, because
        ' Eigenschaftsfelder_vorbereiten matches property names against them.
        ListenVorbereiten()
        Form_initialisieren()

        ' After the wait form closes, Activate brings this form back to the front.
        newfrm.Close()
        Me.Activate()
    End Sub

    ''' <summary>
    ''' Each caption is looked up by form name and a key from *4300 to *4329. The comments beside
    ''' the calls give the German default texts.
    ''' </summary>
    Private Sub SetFormLanguage()

        gbCreateBoundingBox.Text = ReadFromLanguageFile(Me.Name, "*4300") '"Begrenzungsrahmen erzeugen" 
        gbOrientation.Text = ReadFromLanguageFile(Me.Name, "*4301") '"Ausrichtung"
        rbOptimal.Text = ReadFromLanguageFile(Me.Name, "*4302") '"Optimal"
        rbHauptebenen.Text = ReadFromLanguageFile(Me.Name, "*4303") '"Hauptebenen"

        gbSettings.Text = ReadFromLanguageFile(Me.Name, "*4304") '"Einstellungen"
        chkIncludeHiddenBodies.Text = ReadFromLanguageFile(Me.Name, "*4305") '"Verdeckte Körper einschließen"
        chkIncludeSurfaces.Text = ReadFromLanguageFile(Me.Name, "*4306") '"Oberflächen einschließen"

        gbVisibility.Text = ReadFromLanguageFile(Me.Name, "*4307") '"Sichtbarkeit - Modell"
        rbShown.Text = ReadFromLanguageFile(Me.Name, "*4308") '"Begrenzungsrahmen sichtbar"
        rbHidden.Text = ReadFromLanguageFile(Me.Name, "*4309") '"Begrenzungsrahmen ausblenden"
        btnCreateBoundingBox.Text = ReadFromLanguageFile(Me.Name, "*4310") '"Begrenzungsrahmen erstellen / aktualisieren"

        gbProperty.Text = ReadFromLanguageFile(Me.Name, "*4311") '"Dateieigenschaft"
        rbExistingProperty.Text = ReadFromLanguageFile(Me.Name, "*4312") '"Bestehende Eigenschaft"
        rbNewProperty.Text = ReadFromLanguageFile(Me.Name, "*4313") '"Neue Eigenschaft"
        gbFormat.Text = ReadFromLanguageFile(Me.Name, "*4314") '"Format"
        gbValues.Text = ReadFromLanguageFile(Me.Name, "*4315") '"Werte"
        gbPreview.Text = ReadFromLanguageFile(Me.Name, "*4316") '"Vorschau"
        btnCreateProperty.Text = ReadFromLanguageFile(Me.Name, "*4317") '"Dateieigenschaft erstellen / aktualisieren"
        ' Index 0 is shown when a new property name is blank; index 1 is shown when creating the
        ' feature fails.
        msgtext(0) = ReadFromLanguageFile(Me.Name, "*4318")
        msgtext(1) = ReadFromLanguageFile(Me.Name, "*4319")

        btnEnd.Text = ReadFromLanguageFile(Me.Name, "*4320") '"Beenden"
        rbFrontPlane.Text = ReadFromLanguageFile(Me.Name, "*4321")
        rbTopPlane.Text = ReadFromLanguageFile(Me.Name, "*4322")
        rbRightPlane.Text = ReadFromLanguageFile(Me.Name, "*4323")
        btnBackToMenu.Text = ReadFromLanguageFile(Me.Name, "*4324") '"Zurück"
        gbConfigurationFrame.Text = ReadFromLanguageFile(Me.Name, "*4325") 'Konfigurationen
        gbConfigurationProp.Text = ReadFromLanguageFile(Me.Name, "*4326") 'Konfigurationen
        chkAllConfigurationsFrame.Text = ReadFromLanguageFile(Me.Name, "*4327") 'in allen Konfigurationen
        chkAllConfigurationsProp.Text = ReadFromLanguageFile(Me.Name, "*4328") 'in allen Konfigurationen
        chkCloseAfterApply.Text = ReadFromLanguageFile(Me.Name, "*4329") 'Nach Übernahme...


    End Sub

    ''' <summary>
    ''' FeatureByPositionReverse(i) counts back from the last feature (0 is the last), so running i
    ''' from the count down to 0 walks the tree from top to bottom. The start value equals the count
    ''' and lies past the first feature, so the IsNot Nothing check skips it. The first
    ''' BoundingBoxProfileFeat found ends the search.
    ''' </summary>
    Private Sub BoundingBoxFeatureSuchen()

        swModel = swApp.ActiveDoc
        Try

            ' Tree updates are switched off during the walk and switched on again on both the
            ' normal path and the exception path.
            swModel.FeatureManager.EnableFeatureTree = False
            Dim Start As Integer = 0
            Dim FTAnzahl As Integer
            FTAnzahl = swModel.GetFeatureCount

            For i As Integer = FTAnzahl To 0 Step -1

                swFeat = swModel.FeatureByPositionReverse(i)

                If swFeat IsNot Nothing Then

                    If swFeat.GetTypeName = "BoundingBoxProfileFeat" Then

                        Dim featName = swFeat.Name
                        FeatureName = featName
                        BoundingBoxExist = True
                        Exit For

                    ElseIf FTAnzahl = 0 Then
                        BoundingBoxExist = False
                        Exit For
                    ElseIf swFeat.GetTypeName = "OriginProfileFeature" Then
                        ' The search stops three positions after the origin feature. For example,
                        ' with the origin at i = 20, Start becomes 17: positions 19 and 18 are
                        ' checked, and if 17 is not a box, BoundingBoxExist becomes False. The box
                        ' test comes first, so a box at exactly Start is still found.
                        Start = i - 3
                    ElseIf i = Start Then
                        BoundingBoxExist = False
                        Exit For
                    End If

                End If

            Next

            swModel.FeatureManager.EnableFeatureTree = True

        Catch ex As Exception

            swModel.FeatureManager.EnableFeatureTree = True

        End Try


    End Sub

    ''' <summary>
    ''' Runs on load and again after a property is written, so the combo box of existing properties
    ''' and the preview reflect the model's current state.
    ''' </summary>
    Private Sub Form_initialisieren()

        ' Ø marks the diameter format.
        lblDiameter.Text = ChrW(216)
        swModel = swApp.ActiveDoc

        BoundingBoxFeatureSuchen()

        ' The property area is enabled only when a box feature exists, because its inputs are the
        ' properties that box generates.
        If BoundingBoxExist = True Then
            gbProperty.Enabled = True
            BoundingBoxEinstellungenHolen()             'Bereich Einstellungen
            Eigenschaftsfelder_vorbereiten()            'Bereich Dateieigenschaft
        Else
            gbProperty.Enabled = False 'Dateieigenschaften zum ersten Mal ausgeben, nachdem der Begrenzungsrahmen selbst erstellt wurde
        End If

        ' Sichtbarkeit des Begrenzungsrahmens

        If swModelDoc.GetUserPreferenceToggle(684) Then
            ' Setting Checked raises rbShown_CheckedChanged, which writes the same toggle state
            ' back to the document.
            rbShown.Checked = True
        Else
            rbHidden.Checked = True
        End If

        'Eigenschaften wiederherstellen
        txtNewProperty.Text = ReadSingleUserSettings(Me.Name, txtNewProperty.Name)

        ' Checkbox settings are stored as "1" or "0" (see Convert.ToInt32 of a Boolean in the save
        ' calls). AndAlso keeps an empty or missing value away from Convert.ToInt32, and such a
        ' value leaves the box unchecked; a non-numeric value would make Convert.ToInt32 throw.
        Dim strTemp As String
        strTemp = ReadSingleUserSettings(Me.Name, chkAllConfigurationsFrame.Name)
        chkAllConfigurationsFrame.Checked = Not String.IsNullOrEmpty(strTemp) AndAlso Convert.ToInt32(strTemp) = 1
        strTemp = ReadSingleUserSettings(Me.Name, chkAllConfigurationsProp.Name)
        chkAllConfigurationsProp.Checked = Not String.IsNullOrEmpty(strTemp) AndAlso Convert.ToInt32(strTemp) = 1
        strTemp = ReadSingleUserSettings(Me.Name, chkCloseAfterApply.Name)
        chkCloseAfterApply.Checked = Not String.IsNullOrEmpty(strTemp) AndAlso Convert.ToInt32(strTemp) = 1

    End Sub


    ''' <summary>
    ''' Selects the box feature by FeatureName and reads its definition. The checkboxes are only
    ''' ever set to True here, so checks left from an earlier state are not cleared.
    ''' ReferenceFaceOrPlane 1 matches the value btnCreateBoundingBox writes for the optimal
    ''' orientation.
    ''' </summary>
    Private Sub BoundingBoxEinstellungenHolen()

        Boolstatus = swModel.Extension.SelectByID2(FeatureName, "BBOXSKETCH", 0, 0, 0, False, 0, Nothing, 0)
        Dim boxFeat As BoundingBoxFeatureData = CType(swModel.SelectionManager.GetSelectedObject6(1, 0), Feature).GetDefinition

        If boxFeat.IncludeHiddenBodies = True Then
            chkIncludeHiddenBodies.Checked = True
        End If
        If boxFeat.IncludeSurfaces = True Then
            chkIncludeSurfaces.Checked = True
        End If
        If boxFeat.ReferenceFaceOrPlane = 1 Then
            rbOptimal.Checked = True
        Else
            Dim pEnt As Entity = boxFeat.PlanarEntity
            ' For a datum plane, the plane is selected by its entity name and its parameter array
            ' is read. Select Case 1 compares the constant 1 with each case in order, so the first
            ' of elements 6, 7 and 8 that equals 1 picks right, top or front.
            If pEnt.GetType = swSelectType_e.swSelDATUMPLANES Then

                Boolstatus = swModel.Extension.SelectByID2(swModelDoc.GetEntityName(pEnt), "PLANE", 0, 0, 0, False, 0, Nothing, 0)
                Dim planeParams As Object = CType(CType(swModel.SelectionManager.GetSelectedObject6(1, 0), Feature).GetSpecificFeature2, RefPlane).GetRefPlaneParams

                Select Case 1
                    Case planeParams(6)
                        rbRightPlane.Checked = True
                    Case planeParams(7)
                        rbTopPlane.Checked = True
                    Case planeParams(8)
                        rbFrontPlane.Checked = True
                    Case Else
                        ' If none of the three elements equals 1, the plane is not one the form
                        ' can reproduce, so the creation group is disabled.
                        gbCreateBoundingBox.Enabled = False
                End Select

            ElseIf pEnt.GetType = swSelectType_e.swSelFACES Then
                ' A face or any other reference entity cannot be chosen on this form, so the
                ' creation group is disabled rather than allowing a rebuild that would change the
                ' reference.
                gbCreateBoundingBox.Enabled = False
            Else
                gbCreateBoundingBox.Enabled = False
            End If
        End If

    End Sub

    ''' <summary>
    ''' Repeats the checkbox reads, then fills the format combo boxes, finds the box's property
    ''' names and values, and builds the preview. Clearing Items first keeps repeated calls from
    ''' adding X, Y and Z again.
    ''' </summary>
    Private Sub Eigenschaftsfelder_vorbereiten()

        Boolstatus = swModel.Extension.SelectByID2(FeatureName, "BBOXSKETCH", 0, 0, 0, False, 0, Nothing, 0)
        Dim BBfeat As BoundingBoxFeatureData = swModel.SelectionManager.GetSelectedObject6(1, 0).GetDefinition
        If BBfeat.IncludeHiddenBodies = True Then
            chkIncludeHiddenBodies.Checked = True
        End If
        If BBfeat.IncludeSurfaces = True Then
            chkIncludeSurfaces.Checked = True
        End If
        If BBfeat.ReferenceFaceOrPlane = 1 Then
            rbOptimal.Checked = True
        End If

        'Formatvorschaubereich und Werte anpassen
        cbFirstValueFlat.Items.Clear()
        cbSecondValueFlat.Items.Clear()
        cbThirdValueFlat.Items.Clear()

        cbFirstValueDiameter.Items.Clear()
        cbSecondValueDiameter.Items.Clear()

        ' The defaults are X, Y, Z for the flat format and X, Y for the diameter format. Each
        ' SelectedIndex assignment raises a SelectedIndexChanged handler that rebuilds the
        ' preview.
        Dim DropDownList As String() = {"X", "Y", "Z"}
        cbFirstValueFlat.Items.AddRange(DropDownList)
        cbFirstValueFlat.SelectedIndex = 0

        cbSecondValueFlat.Items.AddRange(DropDownList)
        cbSecondValueFlat.SelectedIndex = 1

        cbThirdValueFlat.Items.AddRange(DropDownList)
        cbThirdValueFlat.SelectedIndex = 2

        cbFirstValueDiameter.Items.AddRange(DropDownList)
        cbFirstValueDiameter.SelectedIndex = 0

        cbSecondValueDiameter.Items.AddRange(DropDownList)
        cbSecondValueDiameter.SelectedIndex = 1

        'Dateieigenschaften anschauen und insbesondere Volumen suchen
        swCustPropMgr = swModel.Extension.CustomPropertyManager(swApp.GetActiveConfigurationName(swModel.GetTitle))
        ' Properties come from the manager of the active configuration, whose name is looked up
        ' through the document title. With zero properties the loops below do not run.
        Dim propCount As Integer = swCustPropMgr.Count

        Dim propName As Object
        Dim propType As Object
        Dim propValue As Object
        Dim resolvedValue As Object
        Dim propIsLinked As Object

        swCustPropMgr.GetAll3(propName, propType, propValue, resolvedValue, propIsLinked)

        'Falls alle Eigenschaften gelöscht, rbExistingProperty deaktivieren
        cbExistingProperty.Items.Clear()

        For i As Integer = 0 To propCount - 1
            ' Only editable properties are offered as targets in the existing-property list.
            If swCustPropMgr.IsCustomPropertyEditable(propName(i), swApp.GetActiveConfigurationName(swModel.GetTitle)) Then
                cbExistingProperty.Items.Add(propName(i))
            End If
        Next

        If cbExistingProperty.Items.Count = 0 Then
            rbExistingProperty.Enabled = False
        Else
            rbExistingProperty.Enabled = True
            cbExistingProperty.SelectedIndex = 0
        End If

        'die benötigten Namen nach möglicher vorhandener Langversion heraussuchen
        For i As Integer = 0 To propCount - 1
            ' The first property whose name appears in the list wins. Its exact spelling is stored
            ' so that the $PRP references built later point at this model's own name.
            If BoundingBoxLengthList.Contains(CType(propName(i), String)) Then
                BBLengthName = propName(i)
                Exit For
            End If
        Next

        For i As Integer = 0 To propCount - 1
            If BoundingBoxWidthList.Contains(CType(propName(i), String)) Then
                BBWidthName = propName(i)
                Exit For
            End If
        Next

        For i As Integer = 0 To propCount - 1
            If BoundingBoxThicknessList.Contains(CType(propName(i), String)) Then
                BBThicknessName = propName(i)
                Exit For
            End If
        Next

        For i As Integer = 0 To propCount - 1
            If BoundingBoxVolumeList.Contains(CType(propName(i), String)) Then
                BBVolumeName = propName(i)
                Exit For
            End If
        Next

        'Wenn alle Eigenschaften gelöscht wurden, rbExistingProperty deaktivieren
        If cbExistingProperty.Items.Count = 0 Then
            rbExistingProperty.Enabled = False
        Else
            rbExistingProperty.Enabled = True
            cbExistingProperty.SelectedIndex = 0
        End If


        'BBLänge, BBBreite und BBStärke für die Vorschau nehmen
        Dim link As String
        ' Get3 returns the raw expression into link, which is discarded, and the resolved text
        ' into the value field. The labels show the resolved text.
        swCustPropMgr.Get3(BBLengthName, False, link, BoundingBoxLengthValue)
        lblXValue.Text = "X = " & BoundingBoxLengthValue
        swCustPropMgr.Get3(BBWidthName, False, link, BoundingBoxWidthValue)
        lblYValue.Text = "Y = " & BoundingBoxWidthValue
        swCustPropMgr.Get3(BBThicknessName, False, link, BoundingBoxThicknessValue)
        lblZValue.Text = "Z = " & BoundingBoxThicknessValue

        'Vorschau generieren
        lblPreview.Text = PreviewString()
    End Sub

    ''' <summary>
    ''' Exactly one of the two name inputs is enabled, matching the chosen property target.
    ''' </summary>
    Private Sub rbNewProperty_CheckedChanged(sender As Object, e As EventArgs) Handles rbNewProperty.CheckedChanged
        If rbNewProperty.Checked = True Then
            txtNewProperty.Enabled = True
            cbExistingProperty.Enabled = False
        Else
            txtNewProperty.Enabled = False
            cbExistingProperty.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' The flat format uses three axes and the diameter format uses two, so only the matching set
    ''' of combo boxes is enabled, and the preview switches templates.
    ''' </summary>
    Private Sub rbFlatFormat_CheckedChanged(sender As Object, e As EventArgs) Handles rbFlatFormat.CheckedChanged
        If rbFlatFormat.Checked = True Then
            cbFirstValueFlat.Enabled = True
            cbSecondValueFlat.Enabled = True
            cbThirdValueFlat.Enabled = True

            cbFirstValueDiameter.Enabled = False
            cbSecondValueDiameter.Enabled = False
        Else
            cbFirstValueFlat.Enabled = False
            cbSecondValueFlat.Enabled = False
            cbThirdValueFlat.Enabled = False

            cbFirstValueDiameter.Enabled = True
            cbSecondValueDiameter.Enabled = True
        End If

        lblPreview.Text = PreviewString()
    End Sub

    ''' <summary>
    ''' Writes the composed property. If the new-property option is chosen and its name is blank, a
    ''' warning is shown and nothing is written.
    ''' </summary>
    Private Sub btnCreateProperty_Click(sender As Object, e As EventArgs) Handles btnCreateProperty.Click

        Dim proptext As String
        If rbExistingProperty.Checked = True Then
            proptext = cbExistingProperty.Text
        Else
            proptext = txtNewProperty.Text
            If Trim(proptext) = "" Then
                MessageBox.Show(msgtext(0), Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
        End If

        ' The form is hidden and the settings are saved as 1 or 0 before the model is changed;
        ' Form_initialisieren reads them back in that form.
        Me.Hide()
        WriteSingleUserSettings(Me.Name, txtNewProperty.Name, txtNewProperty.Text)
        WriteSingleUserSettings(Me.Name, chkAllConfigurationsProp.Name, Convert.ToInt32(chkAllConfigurationsProp.Checked))
        WriteSingleUserSettings(Me.Name, chkCloseAfterApply.Name, Convert.ToInt32(chkCloseAfterApply.Checked))

        Dim newfrm As New frmWait
        newfrm.Show()

        ' References such as $PRP:"Total Bounding Box Length" make the written property follow the
        ' box properties instead of copying their current numbers.
        Dim value1 As String = "$PRP:" & quote & BBLengthName & quote
        Dim value2 As String = "$PRP:" & quote & BBWidthName & quote
        Dim value3 As String = "$PRP:" & quote & BBThicknessName & quote

        Dim proptexttest As String
        ' The template holds placeholders like <X>. For example, flat with Y, X, Z selected gives
        ' "<Y> x <X> x <Z>", and each placeholder is then replaced by its $PRP reference; choosing
        ' the same axis twice repeats that reference.
        If rbFlatFormat.Checked = True Then
            proptexttest = "<" & cbFirstValueFlat.Text & "> x <" & cbSecondValueFlat.Text & "> x <" & cbThirdValueFlat.Text & ">"
        Else
            proptexttest = ChrW(216) & "<" & cbFirstValueDiameter.Text & "> x <" & cbSecondValueDiameter.Text & ">"
        End If

        proptexttest = proptexttest.Replace("<X>", value1)
        proptexttest = proptexttest.Replace("<Y>", value2)
        proptexttest = proptexttest.Replace("<Z>", value3)

        ' DeleteAndAdd replaces a property of the same name if one exists. The loop uses a
        ' separate manager for each configuration and leaves the field untouched, and a full
        ' rebuild follows.
        If chkAllConfigurationsProp.Checked = True Then
            Dim configNames As String() = CType(swModel.GetConfigurationNames, String())
            Dim swModelDocExt As ModelDocExtension = swModel.Extension
            For Each procName As String In configNames
                Dim swCustPropMgr As CustomPropertyManager = swModel.Extension.CustomPropertyManager(procName)
                swCustPropMgr.Add3(proptext, SolidWorks.Interop.swconst.swCustomInfoType_e.swCustomInfoText, proptexttest, SolidWorks.Interop.swconst.swCustomPropertyAddOption_e.swCustomPropertyDeleteAndAdd)
            Next
            swModel.Extension.EditRebuildAll()
        Else
            swCustPropMgr = swModel.Extension.CustomPropertyManager(swApp.GetActiveConfigurationName(swModel.GetTitle))
            Boolstatus = swCustPropMgr.Add3(proptext, SolidWorks.Interop.swconst.swCustomInfoType_e.swCustomInfoText, proptexttest, SolidWorks.Interop.swconst.swCustomPropertyAddOption_e.swCustomPropertyDeleteAndAdd)
        End If

        ' Reloading resets the format combo boxes to their defaults and refreshes the list of
        ' existing properties, which now includes the new one.
        Form_initialisieren()
        newfrm.Close()

        ' The saved close-after-apply choice decides between ending the session and showing the
        ' form again.
        If chkCloseAfterApply.Checked = True Then
            GlobalCloseRoutine()
        Else
            Me.Show()
            Me.Activate()
        End If

    End Sub

    ''' <summary>
    ''' Uses the same template as btnCreateProperty_Click but substitutes the resolved values. For
    ''' example, X = 100, Y = 50, Z = 5 with the defaults gives "100 x 50 x 5". A value that is
    ''' Nothing makes String.Replace remove the placeholder, so "&lt;X&gt; x &lt;Y&gt; x &lt;Z&gt;"
    ''' becomes " x  x ".
    ''' </summary>
    Private Function PreviewString() As String

        Dim Vorschau As String

        If rbFlatFormat.Checked Then
            Vorschau = "<" & cbFirstValueFlat.Text & "> x <" & cbSecondValueFlat.Text & "> x <" & cbThirdValueFlat.Text & ">"
        Else
            Vorschau = ChrW(216) & "<" & cbFirstValueDiameter.Text & "> x <" & cbSecondValueDiameter.Text & ">"
        End If

        Vorschau = Vorschau.Replace("<X>", BoundingBoxLengthValue)
        Vorschau = Vorschau.Replace("<Y>", BoundingBoxWidthValue)
        Vorschau = Vorschau.Replace("<Z>", BoundingBoxThicknessValue)

        Return Vorschau

    End Function

    ''' <summary>
    ''' Deletes the feature named by the last search, together with its children.
    ''' </summary>
    Private Sub BoundingBoxLoeschen()

        swModel = swApp.ActiveDoc

        Boolstatus = swModel.Extension.SelectByID2(FeatureName, "BBOXSKETCH", 0, 0, 0, False, 0, Nothing, 0)
        Dim vSelected As Feature = swModel.SelectionManager.GetSelectedObject6(1, 0)
        Boolstatus = swModel.Extension.DeleteSelection2(swDeleteSelectionOptions_e.swDelete_Children)

    End Sub


    ''' <summary>
    ''' The order is: save the all-configurations setting, delete any existing box, build a new
    ''' definition from the form, create the feature, then search again and refill the form from the
    ''' new feature.
    ''' </summary>
    Private Sub btnCreateBoundingBox_Click(sender As Object, e As EventArgs) Handles btnCreateBoundingBox.Click
        Me.Hide()
        Dim newfrm As New frmWait
        newfrm.Show()

        swModel = swApp.ActiveDoc
        WriteSingleUserSettings(Me.Name, chkAllConfigurationsFrame.Name, Convert.ToInt32(chkAllConfigurationsFrame.Checked))

        If BoundingBoxExist = True Then
            BoundingBoxLoeschen()
        End If

        Dim bbox As SolidWorks.Interop.sldworks.FeatureManager
        Dim swBBoxFeatData As SolidWorks.Interop.sldworks.BoundingBoxFeatureData

        bbox = swModel.FeatureManager
        ' Sets each flag explicitly from its checkbox, so the new definition does not depend on
        ' any default value.
        swBBoxFeatData = bbox.CreateDefinition(114)

        If chkIncludeHiddenBodies.Checked = True Then
            swBBoxFeatData.IncludeHiddenBodies = True
        Else
            swBBoxFeatData.IncludeHiddenBodies = False
        End If

        If chkIncludeSurfaces.Checked = True Then
            swBBoxFeatData.IncludeSurfaces = True
        Else
            swBBoxFeatData.IncludeSurfaces = False
        End If

        ' Value 1 selects the optimal orientation and value 2 a reference plane;
        ' BoundingBoxEinstellungenHolen reads back value 1 as optimal.
        If rbOptimal.Checked Then
            swBBoxFeatData.ReferenceFaceOrPlane = 1
        ElseIf rbHauptebenen.Checked Then

            ' The plane selected below becomes the feature's reference, so earlier selections are
            ' cleared first.
            swModel.ClearSelection2(True)

            Dim plane As Integer

            Select Case True
                Case rbFrontPlane.Checked
                    plane = swRefGeom_e.Front
                Case rbTopPlane.Checked
                    plane = swRefGeom_e.Top
                Case rbRightPlane.Checked
                    plane = swRefGeom_e.Right
            End Select

            ' Walks the tree from the top and selects the n-th RefPlane, where n comes from the
            ' plane radio buttons. For example, Top gives plane = 2, so the second RefPlane is
            ' selected. If no plane radio button is checked, plane stays 0, and because j starts
            ' at 1 nothing is selected.
            swFeat = swModel.FirstFeature
            Dim j As Integer = 1 'für RefPlanes
            Do While (Not swFeat Is Nothing)

                If swFeat.GetTypeName = "RefPlane" Then
                    If j = plane Then
                        bRet = swFeat.Select2(False, 0)
                        Exit Do
                    End If
                    j += 1
                End If

                swFeat = swFeat.GetNextFeature

            Loop
            swBBoxFeatData.ReferenceFaceOrPlane = 2
        End If

        ' Any previous box was already deleted above, so if creation returns Nothing the part is
        ' left without a box when the routine closes.
        swFeat = bbox.CreateFeature(swBBoxFeatData)

        If swFeat Is Nothing Then
            MessageBox.Show(msgtext(1), Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            GlobalCloseRoutine()
            Exit Sub
        End If


        ' The new feature's name is unknown until the search runs again; the two fill methods that
        ' follow depend on FeatureName.
        BoundingBoxFeatureSuchen()
        gbProperty.Enabled = True
        BoundingBoxEinstellungenHolen() 'Bereich Einstellungen
        Eigenschaftsfelder_vorbereiten()

        ' The new feature is unsuppressed in every configuration, so each configuration carries
        ' the box and its properties.
        If chkAllConfigurationsFrame.Checked Then
            Boolstatus = swModel.Extension.SelectByID2(FeatureName, "BBOXSKETCH", 0, 0, 0, False, 0, Nothing, 0)
            swFeat = swModel.SelectionManager.GetSelectedObject6(1, 0)
            swFeat.SetSuppression2(swFeatureSuppressionAction_e.swUnSuppressFeature, swInConfigurationOpts_e.swAllConfiguration, Nothing)
        End If

        newfrm.Close()
        Me.Show()
        Me.Activate()
        Me.BringToFront()
    End Sub

    ''' <summary>
    ''' Every axis change rebuilds the preview from the current template.
    ''' </summary>
    Private Sub cbFirstValueFlat_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbFirstValueFlat.SelectedIndexChanged
        lblPreview.Text = PreviewString()
    End Sub

    Private Sub cbSecondValueFlat_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbSecondValueFlat.SelectedIndexChanged
        lblPreview.Text = PreviewString()
    End Sub

    Private Sub cbThirdValueFlat_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbThirdValueFlat.SelectedIndexChanged
        lblPreview.Text = PreviewString()
    End Sub

    Private Sub cbFirstValueDiameter_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbFirstValueDiameter.SelectedIndexChanged
        lblPreview.Text = PreviewString()
    End Sub

    Private Sub cbSecondValueDiameter_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbSecondValueDiameter.SelectedIndexChanged
        lblPreview.Text = PreviewString()
    End Sub

    ''' <summary>
    ''' Two equal values are taken as the diameter, and the remaining axis as the second value. For
    ''' example, X = "50", Y = "50", Z = "200" selects X and Z, giving "Ø50 x 200". The comparison
    ''' is on the strings, so "50" and "50.0" differ. If no two values are equal, the current
    ''' selection stays.
    ''' </summary>
    Private Sub rbDiameterFormat_CheckedChanged(sender As Object, e As EventArgs) Handles rbDiameterFormat.CheckedChanged
        lblPreview.Text = PreviewString()
        If rbDiameterFormat.Checked = True Then
            If BoundingBoxLengthValue = BoundingBoxWidthValue Then
                cbFirstValueDiameter.SelectedIndex = 0
                cbSecondValueDiameter.SelectedIndex = 2
            ElseIf BoundingBoxLengthValue = BoundingBoxThicknessValue Then
                cbFirstValueDiameter.SelectedIndex = 0
                cbSecondValueDiameter.SelectedIndex = 1
            ElseIf BoundingBoxWidthValue = BoundingBoxThicknessValue Then
                cbFirstValueDiameter.SelectedIndex = 1
                cbSecondValueDiameter.SelectedIndex = 0
            End If
        End If

    End Sub

    Private Sub gbProperty_Enter(sender As Object, e As EventArgs) Handles gbProperty.Enter

    End Sub

    ''' <summary>
    ''' Writes the toggle in both directions. Because rbHidden is paired with this button, choosing
    ''' it unchecks rbShown and writes False.
    ''' </summary>
    Private Sub rbShown_CheckedChanged(sender As Object, e As EventArgs) Handles rbShown.CheckedChanged
        If rbShown.Checked = True Then
            swModelDoc.SetUserPreferenceToggle(684, True)
        Else
            swModelDoc.SetUserPreferenceToggle(684, False)
        End If
    End Sub

    Private Sub rbExistingProperty_CheckedChanged(sender As Object, e As EventArgs) Handles rbExistingProperty.CheckedChanged

    End Sub

    ''' <summary>
    ''' The plane choices apply only when orienting to main planes.
    ''' </summary>
    Private Sub rbHauptebenen_CheckedChanged(sender As Object, e As EventArgs) Handles rbHauptebenen.CheckedChanged
        If rbHauptebenen.Checked = False Then
            pnlPlaneOptions.Enabled = False
        Else
            pnlPlaneOptions.Enabled = True
        End If

    End Sub


    ''' <summary>
    ''' ShowDialog blocks until frmPart closes, so this form is disposed only after the user leaves
    ''' that menu.
    ''' </summary>
    Private Sub btnBackToMenu_Click(sender As Object, e As EventArgs) Handles btnBackToMenu.Click
        Me.Hide()
        Dim frmPart As New frmPart
        frmPart.ShowDialog()
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Only a close started by the user goes through GlobalCloseRoutine; closes started by code do
    ''' not trigger it here.
    ''' </summary>
    Private Sub frmPartBoundingBox_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        If e.CloseReason = CloseReason.UserClosing Then
            GlobalCloseRoutine()

        End If

    End Sub
End Class
