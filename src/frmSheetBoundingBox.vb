' Lets the user turn a sheet-metal part's cut-list bounding-box length, width and thickness into
' one text custom property of the active configuration. On load the form checks the active part
' for a sheet-metal body and fills the cut-list combo. Selecting an item reads its three values
' into fields that the labels and PreviewString show, and every format change rebuilds that
' preview. On create, the same template is filled with quoted links to the cut-list properties
' instead of numbers and written with Add3. Option Compare Text makes string = comparisons here
' ignore case, such as the feature type name and the cut-list name.
Option Compare Text

Imports SolidWorks.Interop.sldworks
Imports SolidWorks.Interop.swconst

Public Class frmSheetBoundingBox
    ''' <summary>
    ''' Active document, taken on load and again in BoundingBoxFeatureSuchen; every later API call
    ''' works on it.
    ''' </summary>
    Private swModel As ModelDoc2
    Private swFeat As Feature
    ''' <summary>
    ''' Custom property manager of the active configuration, fetched again right before Add3 so the
    ''' write goes to the configuration active at that moment.
    ''' </summary>
    Private swCustPropMgr As CustomPropertyManager
    Dim Boolstatus As Boolean
    Dim BoundingBoxExist As Boolean = False
    ''' <summary>
    ''' Untyped array of cut-list Feature objects returned by GetCutLists, or Nothing;
    ''' GetValuesFromCutlist searches it by feature name.
    ''' </summary>
    Dim vCutLists
    ''' <summary>
    ''' Each list holds one property name per user-interface language. A cut-list property counts as
    ''' length, width or thickness when its name is in the matching list. List.Contains is an exact,
    ''' case-sensitive match, untouched by Option Compare Text.
    ''' </summary>
    Dim BoundingBoxLengthList As New List(Of String)
    Dim BoundingBoxWidthList As New List(Of String)
    Dim BoundingBoxThicknessList As New List(Of String)
    Dim BoundingBoxVolumeList As New List(Of String)
    Dim BodyFeatureList As New List(Of String)
    ''' <summary>
    ''' Values read from the selected cut-list item, kept as text; they are overwritten only when a
    ''' matching property is found.
    ''' </summary>
    Dim BoundingBoxLengthValue As String
    Dim BoundingBoxWidthValue As String
    Dim BoundingBoxThicknessValue As String
    Dim FeatureName As String
    ''' <summary>
    ''' Property names as actually found on the cut-list item; the link expressions use them, so a
    ''' link names the property in the language the part was made in.
    ''' </summary>
    Dim BBLengthName As String
    Dim BBWidthName As String
    Dim BBThicknessName As String
    Dim BBVolumeName As String
    ''' <summary>
    ''' Double quote that wraps each link expression written into the property value.
    ''' </summary>
    Const quote As String = Chr(34)
    ''' <summary>
    ''' Message texts filled by SetFormLanguage; indices 0 to 2 are used.
    ''' </summary>
    Dim msgtext(99) As String

    Private Sub lblHeadline_Click(sender As Object, e As EventArgs) Handles lblHeadline.Click

    End Sub

    ''' <summary>
    ''' Looks up each text by key under this form's name. It must run before any MessageBox call,
    ''' because msgtext is empty until then.
    ''' </summary>
    Private Sub SetFormLanguage()
        gbCutList.text = ReadFromLanguageFile(Name, "*4500") 'Zuschnittlistenelement
        lblChooseCutlist.text = ReadFromLanguageFile(Name, "*4501") 'Wähle ein Zuschnittlistenelement
        gbProperties.text = ReadFromLanguageFile(Name, "*4502") 'Dateieigenschaft
        rbExistingProperty.text = ReadFromLanguageFile(Name, "*4503") 'Bestehende Eigenschaft
        rbNewProperty.text = ReadFromLanguageFile(Name, "*4504") 'Neue Eigenschaft
        gbFormat.text = ReadFromLanguageFile(Name, "*4505") 'Format
        gbValues.text = ReadFromLanguageFile(Name, "*4506") 'Werte
        gbPreview.text = ReadFromLanguageFile(Name, "*4507") 'Vorschau
        btnCreateProperty.text = ReadFromLanguageFile(Name, "*4508") 'Dateieigenschaft erstellen / aktualisieren
        btnCancel.text = ReadFromLanguageFile(Name, "*4509") 'Beenden
        msgtext(0) = ReadFromLanguageFile(Name, "*4510") 'Bitte eine Dateieigenschaft wählen!
        msgtext(1) = ReadFromLanguageFile(Name, "*4511") 'Es konnten keine Zuschnittlisten gefunden werden!
        msgtext(2) = ReadFromLanguageFile(Name, "*4512") 'Dieses Bauteil erfüllt nicht die Vorraussetzungen für das Tool!
        btnBackToMenu.Text = ReadFromLanguageFile(Name, "*4513") 'Zurück
    End Sub

    Private Sub frmSheetBoundingBox_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' A background thread does not keep the process alive once the forms close; it receives
        ' the form name as its argument.
        Dim analyticThread As New Threading.Thread(AddressOf AnalyticDataSender) With {.IsBackground = True}
        analyticThread.Start(Me.Name)
        swModel = swApp.ActiveDoc
        ' Order matters: the name lists must exist before the cut-list combo gets its first
        ' selection, and SetFormLanguage must run before the sheet-metal check shows msgtext(2).
        ListenVorbereiten()
        SetFormLanguage()

        'Prüfen ob die Datei ein Blechteil ist.
        If IsSheetMetalComponent(swModel) = False Then
            MessageBox.Show(msgtext(2), Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            GlobalCloseRoutine()
        End If

        'Zuschnittlisten suchen
        BoundingBoxFeatureSuchen()

        'Eigenschaftsfelder vorbereiten
        Eigenschaftsfelder_vorbereiten()
        ' Restores the last typed new-property name, which cancel, back and create all save.
        txtNewProperty.Text = ReadSingleUserSettings(Name, txtNewProperty.Name)
    End Sub

    Public Function IsSheetMetalComponent(ByVal MyModel As ModelDoc2) As Boolean
        ' The cast needs a part document. The value 0 asks for solid bodies, and False includes
        ' hidden ones.
        Dim vBodyList As Object = CType(MyModel, PartDoc).GetBodies2(0, False)
        If Not vBodyList Is Nothing Then
            For i As Integer = 0 To UBound(vBodyList)
                Dim swBody As Body2 = CType(vBodyList(i), Body2)
                ' The first sheet-metal body is enough; no bodies, or none marked sheet metal,
                ' gives False.
                If swBody.IsSheetMetal = True Then Return True
            Next
        End If
        Return False
    End Function

    Private Sub BoundingBoxFeatureSuchen()
        swModel = swApp.ActiveDoc

        vCutLists = GetCutLists(swModel)


        If Not vCutLists Is Nothing Then
            Dim i As Integer
            Dim MyCutList As Feature
            For i = 0 To UBound(vCutLists)
                MyCutList = CType(vCutLists(i), Feature)
                ' Names are added in array order. The combo text is later used to find the feature
                ' again by name.
                cbCutListNames.Items.Add(MyCutList.Name)
            Next
        Else
            MessageBox.Show(msgtext(1), Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            GlobalCloseRoutine()
        End If
        ' Setting the index to 0 fires SelectedIndexChanged, which loads the first item's values
        ' and preview.
        cbCutListNames.SelectedIndex = 0

    End Sub

    ''' <summary>
    ''' Walks the feature tree by reverse position, collecting features whose type name is
    ''' CutListFolder into a growing array. It returns Nothing when none match, which the caller
    ''' tests for.
    ''' </summary>
    Function GetCutLists(ByVal comp As ModelDoc2) As Object
        Dim swFeat As Feature
        Dim i As Integer
        Dim FoundCutLists() As Feature
        Dim bCutListFound As Boolean

        bCutListFound = False

        For i = swModel.GetFeatureCount To 0 Step -1
            swFeat = CType(swModel.FeatureByPositionReverse(i), Feature)
            If Not swFeat Is Nothing Then
                ' With Option Compare Text, this matches regardless of case.
                If swFeat.GetTypeName2 = "CutListFolder" Then
                    If Not bCutListFound Then
                        bCutListFound = True
                        ReDim FoundCutLists(0)
                    Else
                        ReDim Preserve FoundCutLists(UBound(FoundCutLists) + 1)
                    End If
                    FoundCutLists(UBound(FoundCutLists)) = swFeat
                    Exit For
                End If
            End If
        Next

        If bCutListFound Then
            GetCutLists = FoundCutLists
        Else
            GetCutLists = Nothing
        End If

    End Function

    ''' <summary>
    ''' Builds the format template and fills in the current numbers. For example, with X=500, Y=200
    ''' and Z=2 and the default order, flat gives "500 x 200 x 2". Diameter prefixes ChrW(216) and
    ''' uses two values.
    ''' </summary>
    Private Function PreviewString() As String
        Dim VorProperty As String
        'Base format.
        If rbFlatFormat.Checked = True Then
            VorProperty = "<" + cbFirstValueFlat.Text + "> x <" + cbSecondValueFlat.Text + "> x <" + cbThirdValueFlat.Text + ">"
        Else
            VorProperty = ChrW(216) + "<" + cbFirstValueDiameter.Text + "> x <" + cbSecondValueDiameter.Text + ">"
        End If
        VorProperty = VorProperty.Replace("<X>", BoundingBoxLengthValue)
        VorProperty = VorProperty.Replace("<Y>", BoundingBoxWidthValue)
        VorProperty = VorProperty.Replace("<Z>", BoundingBoxThicknessValue)
        Return VorProperty
    End Function

    Private Sub cmbCutListNames_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbCutListNames.SelectedIndexChanged
        ' Each selection change reloads the three values, the X/Y/Z labels and the preview.
        GetValuesFromCutlist(cbCutListNames.SelectedText)

    End Sub


    ''' <summary>
    ''' Finds the cut-list feature named like the combo text and reads all its properties as
    ''' parallel arrays. For each of the three lists, the first property whose name is in that list
    ''' supplies both the name and the value.
    ''' </summary>
    Private Sub GetValuesFromCutlist(ByVal CutListName As String)
        Dim x As Integer
        Dim CompList As Feature
        Dim names As Object
        Dim types As Object
        Dim values As Object
        Dim configs As Object
        Dim links As Object
        Dim numprops As Integer
        Dim i As Integer

        If Not vCutLists Is Nothing Then
            For x = 0 To UBound(vCutLists)
                CompList = CType(vCutLists(x), Feature)
                If CompList.Name = cbCutListNames.Text Then
                    numprops = CompList.CustomPropertyManager.GetAll3(names, types, values, configs, links)
                    'Loop through the retrieved values.
                    For i = 0 To numprops - 1
                        ' Example: a property "Bounding Box Length" with value "500" sets
                        ' BBLengthName to that name and BoundingBoxLengthValue to "500".
                        If BoundingBoxLengthList.Contains(names(i)) Then
                            BBLengthName = names(i)
                            BoundingBoxLengthValue = CStr(values(i))
                            Exit For
                        End If
                    Next i
                    For i = 0 To numprops - 1
                        If BoundingBoxWidthList.Contains(names(i)) Then
                            BBWidthName = names(i)
                            BoundingBoxWidthValue = CStr(values(i))
                            Exit For
                        End If
                    Next i
                    For i = 0 To numprops - 1
                        If BoundingBoxThicknessList.Contains(names(i)) Then
                            BBThicknessName = names(i)
                            BoundingBoxThicknessValue = CStr(values(i))
                            Exit For
                        End If
                    Next i
                    lblXValue.Text = "X = " + BoundingBoxLengthValue
                    lblYValue.Text = "Y = " + BoundingBoxWidthValue
                    lblZValue.Text = "Z = " + BoundingBoxThicknessValue

                    ' Once all three values are set, the preview can be filled in; with 500, 200
                    ' and 2 and the default order it reads "500 x 200 x 2".
                    lblPreview.Text = PreviewString()
                End If
            Next x
        End If

    End Sub

    ''' <summary>
    ''' Loads X, Y and Z into every format combo with default orders X-Y-Z and X-Y. Each
    ''' SelectedIndex assignment fires a preview refresh, which is why the cut-list values are read
    ''' first. It then lists custom properties of the active configuration.
    ''' </summary>
    Private Sub Eigenschaftsfelder_vorbereiten()
        Dim Values() As String = {"X", "Y", "Z"}

        ' Flat format.
        cbFirstValueFlat.Items.Clear()
        cbFirstValueFlat.Items.AddRange(Values)
        cbFirstValueFlat.SelectedIndex = 0
        cbSecondValueFlat.Items.Clear()
        cbSecondValueFlat.Items.AddRange(Values)
        cbSecondValueFlat.SelectedIndex = 1
        cbThirdValueFlat.Items.Clear()
        cbThirdValueFlat.Items.AddRange(Values)
        cbThirdValueFlat.SelectedIndex = 2

        ' Diameter format.
        cbFirstValueDiameter.Items.Clear()
        cbFirstValueDiameter.Items.AddRange(Values)
        cbFirstValueDiameter.SelectedIndex = 0
        cbSecondValueDiameter.Items.Clear()
        cbSecondValueDiameter.Items.AddRange(Values)
        cbSecondValueDiameter.SelectedIndex = 1

        ' Custom properties are taken per configuration, keyed by the active configuration's name.
        swCustPropMgr = swModel.Extension.CustomPropertyManager(swApp.GetActiveConfigurationName(swModel.gettitle))

        Dim numProps As Integer, Names As Object, propValues As Object, Types As Object, resolved As Object, Link As Object
        ' Count sets the loop bound over the arrays that GetAll3 fills.
        numProps = swCustPropMgr.Count

        swCustPropMgr.GetAll3(Names, Types, propValues, resolved, Link)

        cbExistingProperty.Items.Clear()
        For i = 0 To numProps - 1
            ' Only properties that can be edited in the active configuration are offered (the API
            ' answers 0 for them, 1 if not), so Add3 is not aimed at one it cannot change.
            If Not swCustPropMgr.IsCustomPropertyEditable(Names(i), swApp.GetActiveConfigurationName(swModel.gettitle)) Then
                cbExistingProperty.Items.Add(Names(i))
            End If
        Next

        ' With nothing to offer, the existing-property option is disabled, so only a new name can
        ' be used.
        If cbExistingProperty.Items.Count = 0 Then
            rbExistingProperty.Enabled = False
        Else
            rbExistingProperty.Enabled = True
            cbExistingProperty.SelectedIndex = 0
        End If

    End Sub

    ''' <summary>
    ''' Fills the three name lists. A name missing here means that property is never recognised, and
    ''' its value stays unset.
    ''' </summary>
    Private Sub ListenVorbereiten()
        'Längenliste
        BoundingBoxLengthList.Add("Rahmenlänge")
        BoundingBoxLengthList.Add("Bounding Box Length")
        BoundingBoxLengthList.Add("Longueur du flanc de tôle")
        BoundingBoxLengthList.Add("Délka vymezovacího rámečku")
        BoundingBoxLengthList.Add("Largo del envolvente")
        BoundingBoxLengthList.Add("Sınırlandırma Kutusu Uzunluğu")
        BoundingBoxLengthList.Add("Lunghezza contorno")
        BoundingBoxLengthList.Add("Długość ramki granicznej")
        BoundingBoxLengthList.Add("境界ﾎﾞｯｸｽ 長さ")                  '日本語訳
        BoundingBoxLengthList.Add("경계 상자 길이")                  '韓国語
        BoundingBoxLengthList.Add("Длина граничной рамки")          'ロシア語
        BoundingBoxLengthList.Add("邊界方塊長度")                   '台湾語
        BoundingBoxLengthList.Add("Comprimento da Caixa delimitadora") 'ポルトガル語
        BoundingBoxLengthList.Add("边界框长度")                     '中国語

        'Breitenliste
        BoundingBoxWidthList.Add("Rahmenbreite")
        BoundingBoxWidthList.Add("Bounding Box Width")
        BoundingBoxWidthList.Add("Largeur du flanc de tôle")
        BoundingBoxWidthList.Add("Šířka vymezovacího rámečku")
        BoundingBoxWidthList.Add("Ancho del envolvente")
        BoundingBoxWidthList.Add("Sınırlandırma Kutusu Genişliği")
        BoundingBoxWidthList.Add("Larghezza contorno")
        BoundingBoxWidthList.Add("Szerokość ramki granicznej")
        BoundingBoxWidthList.Add("境界ﾎﾞｯｸｽ 幅")               '日本語訳
        BoundingBoxWidthList.Add("경계 상자 너비")               '韓国語
        BoundingBoxWidthList.Add("Ширина граничной рамки")       'ロシア語
        BoundingBoxWidthList.Add("邊界方塊寬度")                  '台湾語
        BoundingBoxWidthList.Add("Largura da Caixa delimitadora") 'ポルトガル語
        BoundingBoxWidthList.Add("边界框宽度")                     '中国語

        'Dickenliste
        BoundingBoxThicknessList.Add("Blechdicke")
        BoundingBoxThicknessList.Add("Sheet Metal Thickness")
        BoundingBoxThicknessList.Add("Epaisseur de tôlerie")
        BoundingBoxThicknessList.Add("Tloušťka plechu")
        BoundingBoxThicknessList.Add("Espesor de chapa metálica")
        BoundingBoxThicknessList.Add("Sac Levha Kalınlığı")
        BoundingBoxThicknessList.Add("Spessore lamiera")
        BoundingBoxThicknessList.Add("Grubość arkusza blachy")
        BoundingBoxThicknessList.Add("板金 厚み") '日本語訳
        BoundingBoxThicknessList.Add("판금 두께") '韓国語
        BoundingBoxThicknessList.Add("Толщина листового металла") 'ロシア語
        BoundingBoxThicknessList.Add("鈑金厚度") '台湾語
        BoundingBoxThicknessList.Add("Espessura da Chapa metálica") 'ポルトガル語
        BoundingBoxThicknessList.Add("钣金厚度") '中国語

    End Sub

    ''' <summary>
    ''' Each format combo change rebuilds the preview from the current values.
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
    ''' Switching format changes both the template and the number of slots, from three to two.
    ''' </summary>
    Private Sub rbDiameterFormat_CheckedChanged(sender As Object, e As EventArgs) Handles rbDiameterFormat.CheckedChanged
        lblPreview.Text = PreviewString()
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        ' Saves the typed name before closing so the next load restores it.
        WriteSingleUserSettings(Name, txtNewProperty.Name, txtNewProperty.Text)
        GlobalCloseRoutine()
    End Sub

    ''' <summary>
    ''' Chooses the property name, builds the template with link expressions instead of numbers, and
    ''' writes it as text to the active configuration.
    ''' </summary>
    Private Sub btnCreateProperty_Click(sender As Object, e As EventArgs) Handles btnCreateProperty.Click
        Dim VorEigenschaftsString As String = ""
        Dim EigenschaftsName As String = ""

        If rbExistingProperty.Checked = True Then
            EigenschaftsName = cbExistingProperty.Text
        Else
            EigenschaftsName = txtNewProperty.Text
            ' Only a blank new name is rejected; the existing-property combo always has a
            ' selection when enabled.
            If Trim(EigenschaftsName) = "" Then
                MessageBox.Show(msgtext(0), Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation) 'Bitte eine Dateieigenschaft wählen!
                Exit Sub
            End If
        End If

        ' The form is hidden and a wait box is shown while the property is written; both are
        ' undone at the end.
        Me.Hide()
        Dim frmWaitBox As New frmWait
        frmWaitBox.Show()

        WriteSingleUserSettings(Name, txtNewProperty.Name, txtNewProperty.Text)
        Dim modelPath As String = swModel.gettitle
        ' Example: name "Bounding Box Length", cut list "Cut-List-Item1" and title "Part1" give
        ' "SW-Bounding Box Length@@@Cut-List-Item1@Part1" in quotes. The value then links to the
        ' cut-list property instead of copying its current number.
        Dim expBBLengthName As String = quote + "SW-" & BBLengthName & "@@@" & cbCutListNames.Text & "@" & modelPath + quote
        Dim expBBWidthName As String = quote + "SW-" & BBWidthName & "@@@" & cbCutListNames.Text & "@" & modelPath + quote
        Dim expBBThicknessName As String = quote + "SW-" & BBThicknessName & "@@@" & cbCutListNames.Text & "@" & modelPath + quote


        ' This template must stay the same as the one in PreviewString, or the preview will not
        ' match what is written.
        If rbFlatFormat.Checked = True Then
            VorEigenschaftsString = "<" + cbFirstValueFlat.Text + "> x <" + cbSecondValueFlat.Text + "> x <" + cbThirdValueFlat.Text + ">"
        Else
            VorEigenschaftsString = ChrW(216) + "<" + cbFirstValueDiameter.Text + "> x <" + cbSecondValueDiameter.Text + ">"
        End If

        ' If one letter is chosen in two slots, both slots get the same link; for example, X, X, Z
        ' shows as "500 x 500 x 2" in the preview.
        VorEigenschaftsString = VorEigenschaftsString.Replace("<X>", expBBLengthName)
        VorEigenschaftsString = VorEigenschaftsString.Replace("<Y>", expBBWidthName)
        VorEigenschaftsString = VorEigenschaftsString.Replace("<Z>", expBBThicknessName)

        swCustPropMgr = swModel.Extension.CustomPropertyManager(swApp.GetActiveConfigurationName(swModel.gettitle))

        ' DeleteAndAdd replaces a property with the same name, so picking an existing property
        ' updates it instead of failing.
        Boolstatus = swCustPropMgr.Add3(EigenschaftsName, swCustomInfoType_e.swCustomInfoText, VorEigenschaftsString, swCustomPropertyAddOption_e.swCustomPropertyDeleteAndAdd)
        frmWaitBox.Close()
        Me.Show()
        ' Brings the form back to the front after the wait box closes.
        Activate()
    End Sub

    ''' <summary>
    ''' The radio buttons share a group, so this fires for both checking and unchecking; only the
    ''' input for the chosen option stays enabled.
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
    ''' Enables only the combos of the chosen format and refreshes the preview for that format.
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

    Private Sub btnBackToMenu_Click(sender As Object, e As EventArgs) Handles btnBackToMenu.Click
        Me.Hide()
        ' Saves the typed name before the part menu opens.
        WriteSingleUserSettings(Name, txtNewProperty.Name, txtNewProperty.Text)
        Dim partMenu As New frmPart
        ' ShowDialog blocks until the part menu closes; only then is this form disposed.
        partMenu.ShowDialog()
        Dispose()
    End Sub

    Private Sub frmSheetBoundingBox_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        ' Only a close by the user runs GlobalCloseRoutine; closes for other reasons skip it.
        If e.CloseReason = CloseReason.UserClosing Then
            GlobalCloseRoutine()
        End If

    End Sub
End Class
