Option Compare Text

Imports System.Threading

Imports SolidWorks.Interop.sldworks
Imports SolidWorks.Interop.swconst

Imports System.Text.RegularExpressions

Public Class frmPartFeatureTranslation

    Private Sub frmPartFeatureTranslation_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Creating a new Thread
        Dim thrAnalyticDataSender As New Thread(AddressOf AnalyticDataSender) With {.IsBackground = True}
        ' As a background thread it does not keep the process alive after the forms close.
        thrAnalyticDataSender.Start(Name)

        ' The combo box must be filled before EvaluateCheckbox selects an item in it.
        SetComboBoxValues()
        SetFormLanguage()
        EvaluateCheckbox()

    End Sub

    Private Function TranslateFeatureName(CurrentName As String, TargetLanguage As String) As String
    ' Rückgabe: übersetzter Name oder der Original-Name, falls nichts gefunden wurde
    ' Ablauf:
    ' 1. Iteriert über alle Einträge in FeatureTranslationResources.Names.
    ' 2. Wählt die Übersetzung für die Zielsprache.
    ' 3. Sucht alle Sprachformen dieses Eintrags im Namen.
    ' 4. Akzeptiert nur Treffer, die nicht von Buchstaben begrenzt sind (Leerzeichen/Zahlen zählen als Grenze).
    ' 5. Behält das längste Match, damit auch längere Formen bevorzugt werden.

        Dim bestMatch As Match = Nothing
        Dim bestReplacement As String = Nothing
        Dim bestMatchLength As Integer = 0

        For Each translationEntry In FeatureTranslationResources.Names
            Dim languageTranslations = translationEntry.Value
            Dim targetTranslation As String = Nothing

            ' Entries with no usable text for the target language are skipped entirely, even when
            ' one of their forms occurs in the name.
            If Not languageTranslations.TryGetValue(TargetLanguage, targetTranslation) OrElse String.IsNullOrEmpty(targetTranslation) Then
                Continue For
            End If

            ' Every language form of the entry is searched, including the target form itself, so a
            ' name already in the target language matches and is rewritten to the same text.
            For Each shortForm In languageTranslations.Values
                If String.IsNullOrEmpty(shortForm) Then Continue For

                ' Grenzen: nur Buchstaben/Kombinationsmarks verhindern Wort-Treffer wie "Gewindetieffreilauf".
                ' Leerzeichen, Zahlen oder Sonderzeichen stellen eine erlaubte Wortgrenze dar.
                Dim pattern As String = "(?<![\p{L}\p{M}])" & Regex.Escape(shortForm) & "(?![\p{L}\p{M}])"
                ' Option Compare Text does not affect Regex, so case-insensitivity comes only from
                ' RegexOptions.IgnoreCase.
                Dim candidate As Match = Regex.Match(CurrentName, pattern, RegexOptions.IgnoreCase Or RegexOptions.CultureInvariant)

                ' Strict ">" means that on a tie the first entry found wins. A form shared by
                ' several entries or languages is then replaced only once.
                If candidate.Success AndAlso candidate.Length > bestMatchLength Then
                ' Identische Formen öfter in allen Sprachen verwendet und sollen daher nur einmal Substituiert werden
                    bestMatchLength = candidate.Length
                    bestMatch = candidate
                    bestReplacement = targetTranslation
                End If
            Next
        Next

        If bestMatch IsNot Nothing Then
            ' Only the single best match is spliced in. With a match at Index 0 and Length 7 in a
            ' 9-character name, the replacement is followed by the last 2 characters unchanged.
            Return CurrentName.Substring(0, bestMatch.Index) & bestReplacement & CurrentName.Substring(bestMatch.Index + bestMatch.Length)
        End If

        Return CurrentName
    End Function
    Private Sub SetFormLanguage()

        gbLanguageSettings.Text = ReadFromLanguageFile(Name, "*5400")
        chkLanguageOverride.Text = ReadFromLanguageFile(Name, "*5401")
        lblHint.Text = ReadFromLanguageFile(Name, "*5402")
        btnBackToMenu.Text = ReadFromLanguageFile(Name, "*5403")
        btnTranslateFeature.Text = ReadFromLanguageFile(Name, "*5404")
        btnEnd.Text = ReadFromLanguageFile(Name, "*5405")

    End Sub
    Private Sub SetComboBoxValues()
        With cbTargetLanguage
            .Items.Clear()
            ' The list is built from the first table entry's language keys, so all entries are
            ' expected to use the same keys. An empty table makes First throw.
            .Items.AddRange(FeatureTranslationResources.Names.First().Value.Keys.ToArray())
            .SelectedIndex = 0

            Dim CurrentLanguage As String = swApp.GetCurrentLanguage()
            ' FindStringExact returns -1 when the SolidWorks language is not in the list. This
            ' clears the selection, and TraverseFeatures then reads an empty target language.
            cbTargetLanguage.SelectedIndex = cbTargetLanguage.FindStringExact(CurrentLanguage)
        End With

    End Sub
    Private Sub btnTranslateFeature_Click(sender As Object, e As EventArgs) Handles btnTranslateFeature.Click

    ' Ablauf:
    ' 1. Feature-Tree temporär deaktivieren, um UI-Refreshes zu vermeiden.
    ' 2. Feature-Namen über die Unterläufe Übersetzen.
    ' 3. Bei Fehlern Tree ebenfalls wieder aktivieren.

        Me.Enabled = False
        Dim frmWait As New frmWait
        frmWait.Show()

        Try
            swModelDoc.FeatureManager.EnableFeatureTree = False
            TraverseFeatures()
            swModelDoc.FeatureManager.EnableFeatureTree = True
        Catch ex As Exception
            ' Errors are reported to the user, and the tree is re-enabled so the FeatureManager does
            ' not stay frozen.
            swModelDoc.FeatureManager.EnableFeatureTree = True
            MessageBox.Show(ex.Message, Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        frmWait.Close()
        Me.Enabled = True
        Me.Activate()
        ' This brings the tool back to the foreground after the wait form closes.
        AppActivate(Process.GetCurrentProcess().Id)

    End Sub
    Private Sub TraverseFeatures()
    ' Ablauf:
    ' 1. Zielsprache auswählen.
    ' 2. Alle FeatureNodes in der SW-Datei durchlaufen.
    ' 3. Feature-Namen übersetzen, Bohrungsassistent-Features über RefreshHoleWizardName aktualisieren.

        Dim TargetLanguage As String = cbTargetLanguage.Text
        Dim swFeature As SolidWorks.Interop.sldworks.Feature = Nothing

        '(Re)Build vor Feature Traverse
        swFeature = swModelDoc.FirstFeature()
        ' This runs after FirstFeature has already been fetched.
        swModelDoc.FeatureManager.UpdateFeatureTree()

        While (swFeature IsNot Nothing)

            Dim CurrentName As String = swFeature.Name

        'Bei Bohrungsassistent-Feature die den Assistenten aktualisierende Routine benutzen
            If swFeature.GetTypeName2() = "HoleWzd" Then
                RefreshHoleWizardName(swFeature, swModelDoc)
                ' The loop must advance before Continue While, otherwise the same feature repeats
                ' forever.
                swFeature = swFeature.GetNextFeature()
                Continue While
            End If

            swFeature.Name = TranslateFeatureName(CurrentName, TargetLanguage)

            swFeature = swFeature.GetNextFeature()

        End While

    End Sub
    Private Function RefreshHoleWizardName(ByVal swFeat As Feature, ByVal swModelDoc As ModelDoc2) As Boolean
        ' Rückgabe: true, falls der Name des Bohrungsassistenten sich durch "refresh" verändert hat,
        '           false, in allen anderen Fällen
        ' Ablauf:
        ' 1. Eigenschaft "IWizardHoleFeatureData2" (via GetDefinition) holen
        ' 2. Zugriff auf die Daten mittels AccessSelections einleiten.
        ' 3. Mittels ChangeStandard Bohrungsassistenten aktualisieren. 
        ' https://help.solidworks.com/2023/english/api/sldworksapi/solidworks.interop.sldworks~solidworks.interop.sldworks.iwizardholefeaturedata2~changestandard.html
        ' 4. Zugriff auflösen und neue Namen speichern.

        If swFeat Is Nothing OrElse swModelDoc Is Nothing Then
            Return False
        End If

        Dim wizData As IWizardHoleFeatureData2 = Nothing
        Dim accessAcquired As Boolean = False
        Dim changeStandardApplied As Boolean = False

        Try

            'Überprüfung, ob das übergebene Feature vom typ Bohrungsassistent ist
            If swFeat.GetTypeName2 <> "HoleWzd" Then Return False

        'Aktuellen Namen als Referenz festlegen
            Dim originalName As String = swFeat.Name

        'Definition des Bohrungsassistenten holen; ohne Definition wird False zurückgegeben
            wizData = TryCast(swFeat.GetDefinition, IWizardHoleFeatureData2)

            If wizData Is Nothing Then Return False

        'Zugriffsberechtigung benötigt, um Änderungen am Bohrungsassistenten vorzunehmen.

            accessAcquired = wizData.AccessSelections(swModelDoc, Nothing)

            If accessAcquired = False Then Return False

        'Standardwerte lesen
            Dim standard As Integer = wizData.Standard2
            Dim fastenerType As Integer = wizData.FastenerType2
            Dim fastenerSize As String = wizData.FastenerSize

        'Standardwerte als Parameter um keine Änderungen vorzunehmen
            changeStandardApplied = wizData.ChangeStandard(standard, fastenerType, fastenerSize)

            If changeStandardApplied = False Then Return False

            'Bohrung mit aktualisierten Werten (modify-definition) modifizieren
            Return swFeat.ModifyDefinition(wizData, swModelDoc, Nothing) AndAlso Not String.Equals(originalName, swFeat.Name, StringComparison.Ordinal)

        Catch
            Return False
        Finally
            'Zugriff auflösen (ReleaseSelectionAccess)
            If accessAcquired AndAlso Not changeStandardApplied Then
                wizData.ReleaseSelectionAccess()
            End If
        End Try

    End Function
    Private Sub btnBackToMenu_Click(sender As Object, e As EventArgs) Handles btnBackToMenu.Click

    ' Ablauf:
    ' 1. Aktuelle Formularinstanz verstecken und HauptFormular (frmPart) initialisieren
    ' 2. Instance disposen

        Me.Hide()
        Dim frmPart As New frmPart
        frmPart.ShowDialog()
        ' This runs only after the menu form's dialog has closed.
        Me.Dispose()

    End Sub
    Private Sub btnEnd_Click(sender As Object, e As EventArgs) Handles btnEnd.Click

        Me.Hide()
        GlobalCloseRoutine()

    End Sub

    Private Sub chkLanguageOverride_CheckedChanged(sender As Object, e As EventArgs) Handles chkLanguageOverride.CheckedChanged
        EvaluateCheckbox()
    End Sub
    Private Sub EvaluateCheckbox()

    ' Ablauf:
    ' 1. Falls checkbox "LanguageOverride" aktiviert ist, comboBox "cbTargetLanguage" aktivieren
    ' 2. Falls checkbox "LanguageOverride" deaktiviert ist, comboBox "cbTargetLanguage" deaktivieren und Auswahl auf aktuelle SWX-Sprache einstellen.

        If chkLanguageOverride.Checked Then
            cbTargetLanguage.Enabled = True

        Else
            cbTargetLanguage.Enabled = False

            Dim CurrentLanguage As String = swApp.GetCurrentLanguage

        ' Auswahl auf die aktuelle Sprache setzen
            cbTargetLanguage.SelectedIndex = cbTargetLanguage.FindStringExact(CurrentLanguage)
        End If

    End Sub

End Class
