' Finds the bounding box feature of the active SolidWorks part, lets the user rebuild it with
' chosen options, and writes a text custom property that joins its length, width and thickness as
' a formula. On load, the localized property name lists are filled first, then Form_initialisieren
' scans the feature tree; FeatureName and BoundingBoxExist from that scan decide whether the
' property group is usable. When a feature exists, its definition is read back into the controls,
' and its properties are searched for names in those lists. The matched names and resolved values
' stored in fields feed both PreviewString and btnCreateProperty_Click. With Option Compare Text,
' the = and <> string tests below ignore case, but List.Contains and String.Replace stay exact.
Option Compare Text

Imports SolidWorks.Interop.sldworks
Imports SolidWorks.Interop.swconst

Public Class frmPartBoundingBox
    ''' <summary>
    ''' Reassigned from swApp.ActiveDoc by the scan, by deletion and by creation, so every later
    ''' call works on whichever document was active at that time.
    ''' </summary>
    Private swModel As ModelDoc2
    Private swFeat As Feature
    ''' <summary>
    ''' Set for the active configuration in Eigenschaftsfelder_vorbereiten; single-configuration
    ''' writes fetch it again.
    ''' </summary>
    Private swCustPropMgr As CustomPropertyManager
    Private Boolstatus As Boolean
    ''' <summary>
    ''' Written only by BoundingBoxFeatureSuchen; it is not reset before a scan, so a scan that
    ''' exits without deciding keeps the earlier result.
    ''' </summary>
    Dim BoundingBoxExist As Boolean = False
    ''' <summary>
    ''' Each list holds the accepted spellings of one property name; a custom property counts only
    ''' if its name equals an entry exactly.
    ''' </summary>
    Private BoundingBoxLengthList As New List(Of String)
    Private BoundingBoxWidthList As New List(Of String)
    Private BoundingBoxThicknessList As New List(Of String)
    Private BoundingBoxVolumeList As New List(Of String)
    Private BodyFeatureList As New List(Of String)
    Private TopPlaneList As New List(Of String)
    Private FrontPlaneList As New List(Of String)
    Private RightPlaneList As New List(Of String)
    Private list2 As New List(Of [String])(New [String]() {2, 3, 5, 7})
    ''' <summary>
    ''' Resolved texts of the three properties, read in Eigenschaftsfelder_vorbereiten and used by
    ''' PreviewString and the diameter pairing.
    ''' </summary>
    Private BoundingBoxLengthValue As String
    Private BoundingBoxWidthValue As String
    Private BoundingBoxThicknessValue As String
    ''' <summary>
    ''' Ordinal position among RefPlane features, counted from the top of the feature tree: Front
    ''' picks the first RefPlane met, Top the second and Right the third.
    ''' </summary>
    Private Enum swRefGeom_e
        Front = 1
        Top = 2
        Right = 3
    End Enum
    ''' <summary>
    ''' Name of the bounding box feature found by the last scan, used to select it again by name
    ''' with the BBOXSKETCH type.
    ''' </summary>
    Private FeatureName As String
    ''' <summary>
    ''' Property names matched against the lists; each stays unchanged when no property matches, and
    ''' is then used as is in Get3 and in the $PRP references.
    ''' </summary>
    Private BBLengthName As String
    Private BBWidthName As String
    Private BBThicknessName As String
    Private BBVolumeName As String
    ''' <summary>
    ''' A single double-quote character, used to wrap property names in $PRP references.
    ''' </summary>
    Private Const quote As String = """"
    ''' <summary>
    ''' Only entries 0 and 1 are filled: 0 is shown for an empty new property name, 1 when feature
    ''' creation fails.
    ''' </summary>
    Dim msgtext(99) As String

    ''' <summary>
    ''' Fills the four name lists and must run before Form_initialisieren, which matches property
    ''' names against them; calling it twice only adds duplicate entries.
    ''' </summary>
    Private Sub ListenVorbereiten()

        BoundingBoxLengthList.Add("Begrenzungsrahmen - Gesamtlänge")
        BoundingBoxLengthList.Add("Total Bounding Box Length")
        BoundingBoxLengthList.Add("Longueur totale du cube de visualisation")
        BoundingBoxLengthList.Add("celková délka vymezovacího rámečku")
        BoundingBoxLengthList.Add(" celková délka vymezovacího rámečku")
        BoundingBoxLengthList.Add("Longitud total del cuadro delimitador")
        BoundingBoxLengthList.Add("Toplam Sınırlandırıcı Kutu Uzunluğu")
        BoundingBoxLengthList.Add("Lunghezza rettangolo di delimitazione totale")
        BoundingBoxLengthList.Add("3D-Całkowita długość ramki granicznej")
        BoundingBoxLengthList.Add("境界ﾎﾞｯｸｽ長さの合計")
        BoundingBoxLengthList.Add("전체 경계 상자 길이")
        BoundingBoxLengthList.Add("Общая длина граничной рамки")
        BoundingBoxLengthList.Add("邊界方塊總長度")
        BoundingBoxLengthList.Add("Comprimento total da caixa delimitadora")
        BoundingBoxLengthList.Add("合计边界框长度")

        BoundingBoxWidthList.Add("Begrenzungsrahmen - Gesamtbreite")
        BoundingBoxWidthList.Add("Total Bounding Box Width")
        BoundingBoxWidthList.Add("Largeur totale du cube de visualisation")
        BoundingBoxWidthList.Add("celková šířka vymezovacího rámečku")
        BoundingBoxWidthList.Add(" celková šířka vymezovacího rámečku")
        BoundingBoxWidthList.Add("Ancho total del cuadro delimitador")
        BoundingBoxWidthList.Add("Toplam Sınırlandırıcı Kutu Genişliği")
        BoundingBoxWidthList.Add("Larghezza rettangolo di delimitazione totale")
        BoundingBoxWidthList.Add("3D-Całkowita szerokość ramki granicznej")
        BoundingBoxWidthList.Add("境界ﾎﾞｯｸｽ幅の合計")
        BoundingBoxWidthList.Add("전체 경계 상자 너비")
        BoundingBoxWidthList.Add("Общая ширина граничной рамки")
        BoundingBoxWidthList.Add("邊界方塊總寬度")
        BoundingBoxWidthList.Add("Largura total da caixa delimitadora")
        BoundingBoxWidthList.Add("合计边界框宽度")

        BoundingBoxThicknessList.Add("Begrenzungsrahmen - Gesamtstärke")
        BoundingBoxThicknessList.Add("Total Bounding Box Thickness")
        BoundingBoxThicknessList.Add("Epaisseur totale du cube de visualisation")
        BoundingBoxThicknessList.Add("celková tloušťka vymezovacího rámečku")
        BoundingBoxThicknessList.Add("- celková tloušťka vymezovacího rámečku")
        BoundingBoxThicknessList.Add("Grosor total del cuadro delimitador")
        BoundingBoxThicknessList.Add("Toplam Sınırlandırıcı Kutu Kalınlığı")
        BoundingBoxThicknessList.Add("Spessore rettangolo di delimitazione totale")
        BoundingBoxThicknessList.Add("3D-Całkowita grubość ramki granicznej")
        BoundingBoxThicknessList.Add("境界ﾎﾞｯｸｽ厚みの合計")
        BoundingBoxThicknessList.Add("전체 경계 상자 두께")
        BoundingBoxThicknessList.Add("Общая толщина граничной рамки")
        BoundingBoxThicknessList.Add("邊界方塊總厚度")
        BoundingBoxThicknessList.Add("Espessura total da caixa delimitadora")
        BoundingBoxThicknessList.Add("合计边界框厚度")

        BoundingBoxVolumeList.Add("Begrenzungsrahmen - Gesamtvolumen")
        BoundingBoxVolumeList.Add("Total Bounding Box Volume")
        BoundingBoxVolumeList.Add("Volume total du cube de visualisation")
        BoundingBoxVolumeList.Add("celkový objem vymezovacího rámečku")
        BoundingBoxVolumeList.Add(" celkový objem vymezovacího rámečku")
        BoundingBoxVolumeList.Add("Volumen total del cuadro delimitador")
        BoundingBoxVolumeList.Add("Toplam Sinirlandirici Kutu Hacmi")
        BoundingBoxVolumeList.Add("Volume rettangolo di delimitazione totale")
        BoundingBoxVolumeList.Add("3D-Calkowita objetosc ramki granicznej")
        BoundingBoxVolumeList.Add("境界ﾎﾞｯｸｽ体積の合計")
        BoundingBoxVolumeList.Add("전체 경계 상자 볼륨")
        BoundingBoxVolumeList.Add("Общий объем граничной рамки")
        BoundingBoxVolumeList.Add("邊界方塊總體積")
        BoundingBoxVolumeList.Add("Volume total da caixa delimitadora")
        BoundingBoxVolumeList.Add("合计边界框体积")

    End Sub

    ''' <summary>
    ''' Leaves everything to the shared close routine, as the user-initiated FormClosing does.
    ''' </summary>
    Private Sub btnEnd_Click(sender As Object, e As EventArgs) Handles btnEnd.Click

        Call GlobalCloseRoutine()

    End Sub

    Private Sub frmPartBoundingBox_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' The wait form stays up while the feature tree and properties are read, and is closed
        ' before the dialog is activated.
        Dim f As New frmWait : f.Show()
        ' The background flag keeps this thread from holding the process open once the forms are
        ' gone.
        Dim thdSender As New System.Threading.Thread(AddressOf AnalyticDataSender) With {
                .IsBackground = True
            }
        thdSender.Start(Me.Name)

        ' Texts and messages are loaded first so that later steps can show msgtext entries; the
        ' lists must exist before initialisation searches property names.
        Call SetFormLanguage()
        Call ListenVorbereiten()
        Call Form_initialisieren()
        f.Close()
        Me.Activate()

    End Sub

    ''' <summary>
    ''' Every caption is read by this form's name and a key; msgtext(0) and msgtext(1) are kept for
    ''' message boxes instead of being put on controls.
    ''' </summary>
    Private Sub SetFormLanguage()

        Me.gbCreateBoundingBox.Text = ReadFromLanguageFile(Me.Name, "*4300")
        Me.gbOrientation.Text = ReadFromLanguageFile(Me.Name, "*4301")
        Me.rbOptimal.Text = ReadFromLanguageFile(Me.Name, "*4302")
        Me.rbHauptebenen.Text = ReadFromLanguageFile(Me.Name, "*4303")
        Me.gbSettings.Text = ReadFromLanguageFile(Me.Name, "*4304")
        Me.chkIncludeHiddenBodies.Text = ReadFromLanguageFile(Me.Name, "*4305")
        Me.chkIncludeSurfaces.Text = ReadFromLanguageFile(Me.Name, "*4306")
        Me.gbVisibility.Text = ReadFromLanguageFile(Me.Name, "*4307")
        Me.rbShown.Text = ReadFromLanguageFile(Me.Name, "*4308")
        Me.rbHidden.Text = ReadFromLanguageFile(Me.Name, "*4309")
        Me.btnCreateBoundingBox.Text = ReadFromLanguageFile(Me.Name, "*4310")
        Me.gbProperty.Text = ReadFromLanguageFile(Me.Name, "*4311")
        Me.rbExistingProperty.Text = ReadFromLanguageFile(Me.Name, "*4312")
        Me.rbNewProperty.Text = ReadFromLanguageFile(Me.Name, "*4313")
        Me.gbFormat.Text = ReadFromLanguageFile(Me.Name, "*4314")
        Me.gbValues.Text = ReadFromLanguageFile(Me.Name, "*4315")
        Me.gbPreview.Text = ReadFromLanguageFile(Me.Name, "*4316")
        Me.btnCreateProperty.Text = ReadFromLanguageFile(Me.Name, "*4317")
        msgtext(0) = ReadFromLanguageFile(Me.Name, "*4318")
        msgtext(1) = ReadFromLanguageFile(Me.Name, "*4319")
        Me.btnEnd.Text = ReadFromLanguageFile(Me.Name, "*4320")
        Me.rbFrontPlane.Text = ReadFromLanguageFile(Me.Name, "*4321")
        Me.rbTopPlane.Text = ReadFromLanguageFile(Me.Name, "*4322")
        Me.rbRightPlane.Text = ReadFromLanguageFile(Me.Name, "*4323")
        Me.btnBackToMenu.Text = ReadFromLanguageFile(Me.Name, "*4324")
        Me.gbConfigurationFrame.Text = ReadFromLanguageFile(Me.Name, "*4325")
        Me.gbConfigurationProp.Text = ReadFromLanguageFile(Me.Name, "*4326")
        Me.chkAllConfigurationsFrame.Text = ReadFromLanguageFile(Me.Name, "*4327")
        Me.chkAllConfigurationsProp.Text = ReadFromLanguageFile(Me.Name, "*4328")
        Me.chkCloseAfterApply.Text = ReadFromLanguageFile(Me.Name, "*4329")


    End Sub

    ''' <summary>
    ''' Looks for a feature of type BoundingBoxProfileFeat and, on success, stores its name in
    ''' FeatureName and sets BoundingBoxExist.
    ''' </summary>
    Private Sub BoundingBoxFeatureSuchen()

        ' Overwrites swModel so that the scan always targets the currently active document.
        swModel = swApp.ActiveDoc
        Try
            ' The feature tree is turned off during the scan and turned back on in both the normal
            ' and the exception path.
            swModel.FeatureManager.EnableFeatureTree = False

            Dim sName As String
            Dim bFeature As Int32
            bFeature = 0

            Dim featurecount As Int32
            Dim featureNumber As Int32

            ' Positions are walked from featurecount down to 0 through FeatureByPositionReverse; a
            ' position that returns Nothing is skipped.
            featurecount = swModel.GetFeatureCount()

            For featureNumber = featurecount To 0 Step -1

                swFeat = swModel.FeatureByPositionReverse(featureNumber)

                If Not swFeat Is Nothing Then

                    ' Because of Option Compare Text this type-name test ignores case.
                    If swFeat.GetTypeName = "BoundingBoxProfileFeat" Then

                        sName = swFeat.Name
                        FeatureName = sName
                        BoundingBoxExist = True
                        Exit For

                    Else
                        ' With a count of zero the loop runs only once, at position 0, and reports
                        ' no bounding box.
                        If featurecount = 0 Then
                            BoundingBoxExist = False
                            Exit For

                        ElseIf swFeat.GetTypeName = "OriginProfileFeature" Then

                            ' Once the origin feature is met, the search ends three positions
                            ' later; for example, origin at position 10 gives bFeature 7, and a
                            ' non-box feature at 7 ends the loop with BoundingBoxExist False.
                            bFeature = featureNumber - 3

                        End If

                        ' bFeature starts at 0, so without an origin hit the last position reached
                        ' still ends the search as not found.
                        If featureNumber = bFeature Then

                            BoundingBoxExist = False

                            Exit For

                        End If

                    End If

                End If

            Next featureNumber
            swModel.FeatureManager.EnableFeatureTree = True

        Catch ex As Exception
            ' Any exception ends the scan silently; FeatureName and BoundingBoxExist keep whatever
            ' they held before.
            swModel.FeatureManager.EnableFeatureTree = True
        End Try

    End Sub

    ''' <summary>
    ''' Rebuilds the dialog state from the model; it runs on load and again after a property is
    ''' written, so labels, lists and preview show the new values.
    ''' </summary>
    Private Sub Form_initialisieren()

        ' ChrW(216) is the same character that PreviewString and the formula put before diameter
        ' values.
        lblDiameter.Text = ChrW(216)
        swModel = swApp.ActiveDoc
        Call BoundingBoxFeatureSuchen()
        ' The property group depends on an existing feature, because the formula refers to the
        ' feature's length, width and thickness properties.
        If BoundingBoxExist = True Then

            gbProperty.Enabled = True
            Call BoundingBoxEinstellungenHolen()
            Call Eigenschaftsfelder_vorbereiten()

        Else

            gbProperty.Enabled = False

        End If

        ' The visibility radio buttons mirror this preference toggle of swModelDoc; checking one
        ' can raise rbShown_CheckedChanged, which writes the same value back.
        If swModelDoc.GetUserPreferenceToggle(684) = True Then
            rbShown.Checked = True
        Else
            rbHidden.Checked = True
        End If

        ' Stored settings are read by form name and control name.
        txtNewProperty.Text = ReadSingleUserSettings(Me.Name, txtNewProperty.Name)
        Dim checkValue As String = ReadSingleUserSettings(Me.Name, chkAllConfigurationsFrame.Name)
        ' A box is checked only when the stored text is non-empty and converts to 1; AndAlso keeps
        ' an empty value away from Convert.ToInt32, and any other number leaves it unchecked.
        chkAllConfigurationsFrame.Checked = Not String.IsNullOrEmpty(checkValue) AndAlso Convert.ToInt32(checkValue) = 1
        checkValue = ReadSingleUserSettings(Me.Name, chkAllConfigurationsProp.Name)
        chkAllConfigurationsProp.Checked = Not String.IsNullOrEmpty(checkValue) AndAlso Convert.ToInt32(checkValue) = 1
        checkValue = ReadSingleUserSettings(Me.Name, chkCloseAfterApply.Name)
        chkCloseAfterApply.Checked = Not String.IsNullOrEmpty(checkValue) AndAlso Convert.ToInt32(checkValue) = 1

    End Sub

    ''' <summary>
    ''' Copies the existing feature's definition into the creation controls so that a rebuild starts
    ''' from the current options.
    ''' </summary>
    Private Sub BoundingBoxEinstellungenHolen()

        ' The feature is found by selecting it by name; Append False replaces whatever was
        ' selected before.
        Boolstatus = swModel.Extension.SelectByID2(FeatureName, "BBOXSKETCH", 0, 0, 0,
        False, 0, Nothing, 0)

        Dim swFeat As Feature
        ' Index 1 is the first selected object, that is, the feature just selected by name.
        swFeat = swModel.SelectionManager.GetSelectedObject6(1, 0)
        Dim swBoundingBoxFeatData As BoundingBoxFeatureData

        swBoundingBoxFeatData = swFeat.GetDefinition()
        ' These checks only ever set boxes; a box already checked by a stored state is not cleared
        ' when the feature says False.
        If swBoundingBoxFeatData.IncludeHiddenBodies = True Then

            chkIncludeHiddenBodies.Checked = True

        End If

        If swBoundingBoxFeatData.IncludeSurfaces = True Then

            chkIncludeSurfaces.Checked = True

        End If

        ' 1 is the value this form pairs with the optimal option; btnCreateBoundingBox_Click
        ' writes 1 for optimal and 2 for a chosen plane.
        If swBoundingBoxFeatData.ReferenceFaceOrPlane = 1 Then

            rbOptimal.Checked = True

        Else

            ' Any other reference is read from PlanarEntity, and the creation group is disabled
            ' whenever it cannot be mapped to one of the three plane buttons.
            Dim plane As Entity
            plane = swBoundingBoxFeatData.PlanarEntity

            If plane.GetType = swSelectType_e.swSelPLANES Then
                ' The plane is selected by its entity name so that its feature, and then its
                ' RefPlane, can be reached through the selection.
                Boolstatus = swModel.Extension.SelectByID2(swModelDoc.GetEntityName(plane), "PLANE", 0, 0, 0, False, 0, Nothing, 0)
                Dim swPlaneFeat As Feature = swModel.SelectionManager.GetSelectedObject6(1, 0)
                Dim swRefPlane As RefPlane = swPlaneFeat.GetSpecificFeature2
                ' The returned parameter array is indexed by position; entries 6, 7 and 8 are each
                ' compared with 1 to choose a plane button.
                Dim planeParams As Object = swRefPlane.GetRefPlaneParams
                Dim argValue As Integer = 1
                ' The first entry equal to 1 wins, in the order right, top, front; if none equals
                ' 1, the creation group is disabled.
                If argValue = planeParams(6) Then

                    rbRightPlane.Checked = True

                ElseIf argValue = planeParams(7) Then

                    rbTopPlane.Checked = True

                ElseIf argValue = planeParams(8) Then

                    rbFrontPlane.Checked = True

                Else : gbCreateBoundingBox.Enabled = False

                End If

            ElseIf plane.GetType = swSelectType_e.swSelFACES Then

                ' A face reference has no matching radio button, so the creation group is
                ' disabled.
                gbCreateBoundingBox.Enabled = False

            Else : gbCreateBoundingBox.Enabled = False

            End If

        End If

    End Sub

    ''' <summary>
    ''' Reads the feature definition again, fills the axis combos and the existing-property list,
    ''' finds the localized property names and shows their resolved values.
    ''' </summary>
    Private Sub Eigenschaftsfelder_vorbereiten()

        ' Same select-by-name step as in BoundingBoxEinstellungenHolen, repeated here because this
        ' method also runs directly after creating a feature.
        Boolstatus = swModel.Extension.SelectByID2(FeatureName, "BBOXSKETCH", 0, 0, 0,
        False, 0, Nothing, 0)

        Dim swFeat As Feature

        swFeat = swModel.SelectionManager.GetSelectedObject6(1, 0)
        Dim swBoundingBoxFeatData As BoundingBoxFeatureData
        swBoundingBoxFeatData = swFeat.GetDefinition()


        If swBoundingBoxFeatData.IncludeHiddenBodies = True Then

            chkIncludeHiddenBodies.Checked = True

        End If

        If swBoundingBoxFeatData.IncludeSurfaces = True Then

            chkIncludeSurfaces.Checked = True

        End If

        If swBoundingBoxFeatData.ReferenceFaceOrPlane = 1 Then

            rbOptimal.Checked = True

        End If


        ' The letters become the <X>, <Y> and <Z> placeholders that PreviewString and the formula
        ' replace.
        Dim sList As String() = New String() {"X", "Y", "Z"}

        cbFirstValueFlat.Items.Clear()
        cbFirstValueFlat.Items.AddRange(sList)
        ' Setting SelectedIndex raises the combo handlers, which refresh the preview with the
        ' values held at that moment; the final preview is set at the end of this method.
        cbFirstValueFlat.SelectedIndex = 0
        cbSecondValueFlat.Items.Clear()
        cbSecondValueFlat.Items.AddRange(sList)
        cbSecondValueFlat.SelectedIndex = 1
        cbThirdValueFlat.Items.Clear()
        cbThirdValueFlat.Items.AddRange(sList)
        cbThirdValueFlat.SelectedIndex = 2

        cbFirstValueDiameter.Items.Clear()
        cbFirstValueDiameter.Items.AddRange(sList)
        cbFirstValueDiameter.SelectedIndex = 0
        cbSecondValueDiameter.Items.Clear()
        cbSecondValueDiameter.Items.AddRange(sList)
        cbSecondValueDiameter.SelectedIndex = 1

        ' Properties are read from the configuration active in the document with this title.
        swCustPropMgr = swModel.Extension.CustomPropertyManager(swApp.GetActiveConfigurationName(swModel.GetTitle))

        ' The count taken before GetAll3 bounds every loop below; zero properties means no loop
        ' runs.
        Dim iLen As Integer = swCustPropMgr.Count

        Dim vNames As Object
        Dim vTypes As Object

        Dim vValues As Object
        Dim vValues2 As Object
        Dim vResolvedValues As Object

        Dim nn As Integer

        ' Only the names array is used further; Get3 below reads the values one by one.
        swCustPropMgr.GetAll3(vNames, vTypes, vValues, vValues2, vResolvedValues)


        ' The list is rebuilt on each call, so items from an earlier call do not pile up.
        cbExistingProperty.Items.Clear()
        Dim sValOut As String
        Dim sResolvedValOut As String
        For nn = 0 To (iLen - 1)

            ' Only properties editable in the active configuration are offered as targets (the API
            ' answers 0 for them, 1 if not). Linked or evaluated ones are left out.
            If swCustPropMgr.IsCustomPropertyEditable(vNames(nn), swApp.GetActiveConfigurationName(swModel.GetTitle)) = False Then
                cbExistingProperty.Items.Add(vNames(nn))
            End If

        Next nn

        ' With nothing to choose, the existing-property option is disabled; otherwise the first
        ' entry is preselected.
        If cbExistingProperty.Items.Count = 0 Then

            rbExistingProperty.Enabled = False

        Else

            rbExistingProperty.Enabled = True
            cbExistingProperty.SelectedIndex = 0

        End If


        'Alle benötigten Dateieigenschaften finden!!

        For nn = 0 To (iLen - 1)

            ' List.Contains compares exactly even under Option Compare Text, so the variant
            ' spellings with a leading space or dash are separate entries; the first property that
            ' matches wins.
            If (BoundingBoxLengthList.Contains(vNames(nn))) Then

                BBLengthName = vNames(nn)

                Exit For

            End If

        Next nn

        For nn = 0 To (iLen - 1)

            If (BoundingBoxWidthList.Contains(vNames(nn))) Then

                BBWidthName = vNames(nn)

                Exit For

            End If

        Next nn

        For nn = 0 To (iLen - 1)

            If (BoundingBoxThicknessList.Contains(vNames(nn))) Then

                BBThicknessName = vNames(nn)

                Exit For

            End If

        Next nn

        For nn = 0 To (iLen - 1)

            If (BoundingBoxVolumeList.Contains(vNames(nn))) Then

                BBVolumeName = vNames(nn)

                Exit For

            End If

        Next nn

        ' Same enabling rule as above, applied again after the name search.
        If cbExistingProperty.Items.Count = 0 Then

            rbExistingProperty.Enabled = False

        Else

            rbExistingProperty.Enabled = True
            cbExistingProperty.SelectedIndex = 0

        End If

        ' False asks for fresh values instead of cached ones; the resolved text is what the labels
        ' and preview show.
        swCustPropMgr.Get3(BBLengthName, False, sValOut, sResolvedValOut)
        lblXValue.Text = "X = " + sResolvedValOut
        ' Kept for PreviewString and for the equal-value pairing in
        ' rbDiameterFormat_CheckedChanged.
        BoundingBoxLengthValue = sResolvedValOut
        swCustPropMgr.Get3(BBWidthName, False, sValOut, sResolvedValOut)
        lblYValue.Text = "Y = " + sResolvedValOut
        BoundingBoxWidthValue = sResolvedValOut
        swCustPropMgr.Get3(BBThicknessName, False, sValOut, sResolvedValOut)
        lblZValue.Text = "Z = " + sResolvedValOut
        BoundingBoxThicknessValue = sResolvedValOut
        ' Set last, after all combos have their defaults, so that the preview reflects the final
        ' selection.
        lblPreview.Text = PreviewString()

    End Sub

    ''' <summary>
    ''' Exactly one of the two name inputs is usable at a time, following this radio button.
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
    ''' Flat format uses three axis combos, diameter format uses two; only the set that belongs to
    ''' the chosen format stays enabled.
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

        ' The preview follows the format change right away.
        lblPreview.Text = PreviewString()

    End Sub

    ''' <summary>
    ''' Writes a text property whose value is a $PRP formula built from the chosen format and axes,
    ''' in one or all configurations.
    ''' </summary>
    Private Sub btnCreateProperty_Click(sender As Object, e As EventArgs) Handles btnCreateProperty.Click

        Dim Propertyname As String
        ' The target name comes from the combo for an existing property, otherwise from the text
        ' box.
        If rbExistingProperty.Checked = True Then

            Propertyname = cbExistingProperty.Text

        Else
            Propertyname = txtNewProperty.Text
            ' A blank or whitespace-only new name stops the write before the form is hidden or any
            ' setting is saved.
            If Trim(Propertyname) = "" Then

                MessageBox.Show(msgtext(0), Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

                Exit Sub


            End If
        End If

        ' Settings are saved only once the name has passed the check.
        Me.Hide()
        WriteSingleUserSettings(Me.Name, txtNewProperty.Name, txtNewProperty.Text)
        WriteSingleUserSettings(Me.Name, chkAllConfigurationsProp.Name, Convert.ToInt32(chkAllConfigurationsProp.Checked))
        WriteSingleUserSettings(Me.Name, chkCloseAfterApply.Name, Convert.ToInt32(chkCloseAfterApply.Checked))


        Dim f As New frmWait : f.Show()

        Dim formel As String
        ' Each placeholder turns into a $PRP reference to the matched property name wrapped in
        ' quotes.
        Dim PropertyLenght As String = "$PRP:" & quote & BBLengthName & quote
        Dim PropertyWidth As String = "$PRP:" & quote & BBWidthName & quote
        Dim PropertyThicknes As String = "$PRP:" & quote & BBThicknessName & quote
        ' The template repeats the one in PreviewString, so the preview shows what the written
        ' formula will resolve to.
        If rbFlatFormat.Checked = True Then

            formel = "<" + cbFirstValueFlat.Text + "> x <" + cbSecondValueFlat.Text + "> x <" + cbThirdValueFlat.Text + ">"

        Else

            ' This uses the same ChrW(216) character as lblDiameter, so the label, preview and
            ' property all match.
            formel = ChrW(216) + "<" + cbFirstValueDiameter.Text + "> x <" + cbSecondValueDiameter.Text + ">"

        End If

        ' For example, flat X, Y, Z with the English names gives $PRP:"Total Bounding Box Length"
        ' x $PRP:"Total Bounding Box Width" x $PRP:"Total Bounding Box Thickness".
        formel = formel.Replace("<X>", PropertyLenght)
        formel = formel.Replace("<Y>", PropertyWidth)
        formel = formel.Replace("<Z>", PropertyThicknes)


        ' With all configurations, every configuration gets its own copy of the property, and
        ' DeleteAndAdd replaces any value with that name.
        If chkAllConfigurationsProp.Checked = True Then

            Dim vConfNames As String()
            vConfNames = swModel.GetConfigurationNames
            Dim mConfMgr As ModelDocExtension
            mConfMgr = swModel.Extension

            For Each vConfName As String In vConfNames
                swModel.Extension.CustomPropertyManager(vConfName).Add3(Propertyname, swCustomInfoType_e.swCustomInfoText, formel, swCustomPropertyAddOption_e.swCustomPropertyDeleteAndAdd)

            Next
            ' A full rebuild follows the writes to all configurations; the single-configuration
            ' path does not rebuild.
            swModel.Extension.EditRebuildAll()

        Else

            ' The manager is fetched again for the active configuration before writing.
            swCustPropMgr = swModel.Extension.CustomPropertyManager(swApp.GetActiveConfigurationName(swModel.GetTitle))
            Boolstatus = swCustPropMgr.Add3(Propertyname, swCustomInfoType_e.swCustomInfoText, formel, swCustomPropertyAddOption_e.swCustomPropertyDeleteAndAdd)

        End If
        ' Re-reading the model refreshes the existing-property list and the preview after the
        ' write.
        Call Form_initialisieren()

        f.Close()

        ' The form is either closed through the shared routine or shown again, depending on the
        ' saved close option.
        If chkCloseAfterApply.Checked = True Then

            Call GlobalCloseRoutine()

        Else

            Me.Show()
            Me.Activate()

        End If

    End Sub

    ''' <summary>
    ''' This builds the same template as the written formula but fills it with the current resolved
    ''' values. For example, diameter X, Z with X=10 and Z=5 gives the ChrW(216) character followed
    ''' by 10 x 5.
    ''' </summary>
    Private Function PreviewString() As String

        ' The substitution works on the current combo texts, so it can run at any point once
        ' values are loaded.
        Dim rString As String
        Dim varString As String
        If rbFlatFormat.Checked = True Then


            varString = ("<" + cbFirstValueFlat.Text + "> x <" + cbSecondValueFlat.Text + "> x <" + cbThirdValueFlat.Text + ">")

        Else

            varString = (ChrW(216) + "<" + cbFirstValueDiameter.Text + "> x <" + cbSecondValueDiameter.Text + ">")

        End If

        ' If a stored value is Nothing, String.Replace removes the placeholder, so an unread
        ' dimension appears as empty text.
        varString = varString.Replace("<X>", BoundingBoxLengthValue)
        varString = varString.Replace("<Y>", BoundingBoxWidthValue)
        varString = varString.Replace("<Z>", BoundingBoxThicknessValue)

        rString = varString

        Return rString

    End Function


    ''' <summary>
    ''' Deletes the feature named FeatureName together with its children, using the same
    ''' select-by-name step as the readers.
    ''' </summary>
    Private Sub BoundingBoxLoeschen()

        swModel = swApp.ActiveDoc

        Boolstatus = swModel.Extension.SelectByID2(FeatureName, "BBOXSKETCH", 0, 0, 0,
        False, 0, Nothing, 0)

        Dim swFeat As Feature
        swFeat = swModel.SelectionManager.GetSelectedObject6(1, 0)
        ' Deletion acts on the current selection, which the select-by-name call above just
        ' replaced.
        Boolstatus = swModel.Extension.DeleteSelection2(swDeleteSelectionOptions_e.swDelete_Children)


    End Sub

    ''' <summary>
    ''' Replaces any existing bounding box feature with a new one built from the controls, then
    ''' reloads the dialog from it.
    ''' </summary>
    Private Sub btnCreateBoundingBox_Click(sender As Object, e As EventArgs) Handles btnCreateBoundingBox.Click

        ' The dialog stays hidden during creation and is shown again at the end unless creation
        ' fails.
        Me.Hide()

        Dim f As New frmWait : f.Show()

        swModel = swApp.ActiveDoc
        WriteSingleUserSettings(Me.Name, chkAllConfigurationsFrame.Name, Convert.ToInt32(chkAllConfigurationsFrame.Checked))

        ' The old feature is deleted before the new one is created, so a failed creation leaves
        ' the part without one.
        If BoundingBoxExist = True Then
            Call BoundingBoxLoeschen()
        End If

        Dim swFM As FeatureManager
        Dim swBoundingBoxFeatData As BoundingBoxFeatureData

        swFM = swModel.FeatureManager

        ' The definition object returned here is filled from the checkboxes and radio buttons
        ' below.
        swBoundingBoxFeatData = swFM.CreateDefinition(114)

        If chkIncludeHiddenBodies.Checked = True Then

            swBoundingBoxFeatData.IncludeHiddenBodies = True
        Else

            swBoundingBoxFeatData.IncludeHiddenBodies = False
        End If

        If chkIncludeSurfaces.Checked = True Then

            swBoundingBoxFeatData.IncludeSurfaces = True
        Else

            swBoundingBoxFeatData.IncludeSurfaces = False
        End If

        ' Optimal writes 1 and the main-plane choice writes 2; if neither is checked, the value is
        ' left as CreateDefinition set it.
        If rbOptimal.Checked = True Then

            swBoundingBoxFeatData.ReferenceFaceOrPlane = 1

        ElseIf rbHauptebenen.Checked Then

            ' Clearing the selection first makes sure that only the chosen plane is selected when
            ' the feature is created.
            swModel.ClearSelection2(True)

            Dim nRefGeom As Integer
            ' Select Case True takes the first checked plane button; with none checked, nRefGeom
            ' stays 0 and no plane is selected.
            Select Case True

                Case rbFrontPlane.Checked : nRefGeom = swRefGeom_e.Front
                Case rbTopPlane.Checked : nRefGeom = swRefGeom_e.Top
                Case rbRightPlane.Checked : nRefGeom = swRefGeom_e.Right

            End Select


            ' RefPlane features are counted from the top of the tree; for example, Top gives
            ' nRefGeom 2, so the second RefPlane met is selected.
            swFeat = swModel.FirstFeature
            Dim nCnt As Integer = 1
            ' Only RefPlane features advance the counter, so other features between the planes do
            ' not shift the position.
            Do While swFeat IsNot Nothing

                If swFeat.GetTypeName = "RefPlane" Then

                    If nCnt = nRefGeom Then

                        bRet = swFeat.Select2(False, 0)
                        Exit Do

                    End If
                    nCnt = nCnt + 1

                End If
                swFeat = swFeat.GetNextFeature

            Loop


            ' The plane is handed over only through the current selection; PlanarEntity is not
            ' assigned here.
            swBoundingBoxFeatData.ReferenceFaceOrPlane = 2

        End If

        swFeat = swFM.CreateFeature(swBoundingBoxFeatData)

        ' Creation failure shows msgtext(1) and closes through the shared routine instead of
        ' returning to the dialog.
        If swFeat Is Nothing Then

            MessageBox.Show(msgtext(1), Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Call GlobalCloseRoutine()
            Exit Sub

        End If

        ' A new scan stores the created feature's name before the readers select it by name.
        Call BoundingBoxFeatureSuchen()

        gbProperty.Enabled = True
        Call BoundingBoxEinstellungenHolen()
        Call Eigenschaftsfelder_vorbereiten()
        ' After creation, the feature is unsuppressed in every configuration when the frame option
        ' asks for all configurations.
        If chkAllConfigurationsFrame.Checked Then
            Boolstatus = swModel.Extension.SelectByID2(FeatureName, "BBOXSKETCH", 0, 0, 0, False, 0, Nothing, 0)
            swFeat = swModel.SelectionManager.GetSelectedObject6(1, 0)
            swFeat.SetSuppression2(swFeatureSuppressionAction_e.swUnSuppressFeature, swInConfigurationOpts_e.swAllConfiguration, Nothing)
        End If
        ' The wait form closes before the dialog comes back to the front.
        f.Close()
        Me.Show()
        Me.Activate()
        Me.BringToFront()

    End Sub

    ''' <summary>
    ''' Each axis combo change rebuilds the preview from the stored values.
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
    ''' The preview is refreshed first; a changed index below raises the combo handlers, which
    ''' refresh it again.
    ''' </summary>
    Private Sub rbDiameterFormat_CheckedChanged(sender As Object, e As EventArgs) Handles rbDiameterFormat.CheckedChanged
        lblPreview.Text = PreviewString()
        If rbDiameterFormat.Checked = True Then

            ' Two equal dimensions are treated as the diameter, so the pair becomes that value and
            ' the third one; for example, X=50, Y=50, Z=200 gives X and Z, shown as the diameter
            ' sign, 50 x 200. The tests compare text, so 50 and 50.0 differ, and with three
            ' different values the combos keep their indices.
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
    ''' The change is written to the preference at once, not when a button is pressed.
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
    ''' The plane choice panel is usable only while the main-plane option is selected.
    ''' </summary>
    Private Sub rbHauptebenen_CheckedChanged(sender As Object, e As EventArgs) Handles rbHauptebenen.CheckedChanged

        If rbHauptebenen.Checked = False Then

            pnlPlaneOptions.Enabled = False

        Else

            pnlPlaneOptions.Enabled = True

        End If

    End Sub

    ''' <summary>
    ''' The menu is shown modally, and this form is disposed only after that dialog returns.
    ''' </summary>
    Private Sub btnBackToMenu_Click(sender As Object, e As EventArgs) Handles btnBackToMenu.Click

        Me.Hide()

        Dim f As New frmPart
        f.ShowDialog()
        Me.Dispose()

    End Sub

    ''' <summary>
    ''' Only closes started by the user run the shared close routine; other close reasons return
    ''' without it.
    ''' </summary>
    Private Sub frmPartBoundingBox_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        If Not e.CloseReason = CloseReason.UserClosing Then Exit Sub
        Call GlobalCloseRoutine()

    End Sub
End Class
