' Keeps a pricing equation in a SolidWorks part's equation manager and links it to a custom
' property in one or all configurations, so the model itself computes the part's price. On load
' the form reads the marker equation back and splits its text on "=" and "*" to restore the
' pricing mode, the dimension name, the unit factor and the price. Generating writes one of three
' equations: a fixed price, a dimension times a length factor times a price, or "sw-mass" times a
' weight factor times a price. Unit factors come from tables keyed on the document unit and the
' chosen unit, and matching tables turn a stored factor back into a unit. EquatationName, set
' while reading, ties the steps together: property values reference it, and a change of mode
' removes properties built on the old name.
Option Compare Text

Imports SolidWorks.Interop.sldworks
Imports SolidWorks.Interop.swconst

Public Class frmPartCostings

    ''' <summary>
    ''' Holds the part only while the dimension box has the focus and is Nothing otherwise; the
    ''' focus handlers use that state to avoid attaching or detaching the selection handler twice.
    ''' </summary>
    Private WithEvents swPart As PartDoc
    ''' <summary>
    ''' Double quote character that wraps the equation name, dimension names and "sw-mass" inside
    ''' equation text, and also the property value.
    ''' </summary>
    Private Const quote As String = Chr(34)
    ''' <summary>
    ''' Custom property written to configurations; its value points at the pricing equation, and
    ''' every delete path removes it by this name.
    ''' </summary>
    Private Const PropertyName As String = "SWXHelper-Price"
    ''' <summary>
    ''' Refreshed from swModelDoc on each selection notification before HandleSelection reads it.
    ''' </summary>
    Dim swSelMgr As SelectionMgr
    ''' <summary>
    ''' Selection type that HandleSelection compares against, so only dimension picks fill the
    ''' dimension box.
    ''' </summary>
    Dim swSelFilter As Integer = swSelectType_e.swSelDIMENSIONS

    ' Form gets loaded
    Private Sub frmPartCostings_Load(sender As Object, e As EventArgs) Handles Me.Load

        'Start new Thread for Analytics
        Dim t As New Threading.Thread(Sub(a0) AnalyticDataSender(CStr(a0))) With {.IsBackground = True}
        ' Analytics run on a background thread so a slow send does not hold up loading, and
        ' IsBackground keeps the thread from holding the process open at exit; the form name
        ' travels as the Start argument and is turned back into text.
        t.Start(Me.Name)

        'Prepare Form
        txtSelectedDimension.ReadOnly = True

        'Get actual selected currency
        CurrencyUnit = ReadSingleUserSettings(Me.Name, "CurrencyUnit")

        ' A missing setting falls back to EUR, the same default SetPriceUnitEditationState applies
        ' to a blank entry.
        If CurrencyUnit = "" Then
            CurrencyUnit = "EUR"
        End If

        'Display selected currency
        lblXPerUnit.Text = CurrencyUnit + " / " & ReadFromLanguageFile(Me.Name, "*4904")
        ' The length and weight labels end at the slash; the unit itself is picked in the combo
        ' boxes beside them.
        lblXPerLength.Text = CurrencyUnit + " / "
        lblXPerWeigth.Text = CurrencyUnit + " / "
        txtCurrencyUnit.Text = CurrencyUnit

        'Prepare Form for Usage
        SetFormLanguage()
        ' Order matters here. SetFormLanguage fills msgtext before SetLengthUnit or SetWeightUnit
        ' may show a message. PrepareLists binds the unit items before GetCostingsValuesFromPart
        ' selects one. CheckEquatationExistStatus must follow the read that sets EquatationExist.
        PrepareLists()
        GetDocumentUnits()
        GetCostingsValuesFromPart()
        CheckEquatationExistStatus()

    End Sub

    ''' <summary>
    ''' Localized message texts; slots 0 to 12 are filled in SetFormLanguage and indexed directly by
    ''' message boxes elsewhere in the form, so a new message needs both a slot here and a key
    ''' there.
    ''' </summary>
    Dim msgtext(99) As String
    Private Sub SetFormLanguage()

        'Prepare choosen language
        msgtext(0) = ReadFromLanguageFile(Me.Name, "*4915")
        msgtext(1) = ReadFromLanguageFile(Me.Name, "*4916")
        msgtext(2) = ReadFromLanguageFile(Me.Name, "*4917")
        msgtext(3) = ReadFromLanguageFile(Me.Name, "*4918")
        msgtext(4) = ReadFromLanguageFile(Me.Name, "*4919")
        msgtext(5) = ReadFromLanguageFile(Me.Name, "*4920")
        msgtext(6) = ReadFromLanguageFile(Me.Name, "*4921")
        msgtext(7) = ReadFromLanguageFile(Me.Name, "*4922")
        msgtext(8) = ReadFromLanguageFile(Me.Name, "*4923")
        msgtext(9) = ReadFromLanguageFile(Me.Name, "*4924")
        msgtext(10) = ReadFromLanguageFile(Me.Name, "*4925")
        msgtext(11) = ReadFromLanguageFile(Me.Name, "*4926")
        msgtext(12) = ReadFromLanguageFile(Me.Name, "*4927")

        'Apply choosen language to the Form
        gbPricingOptions.Text = ReadFromLanguageFile(Me.Name, "*4900")
        rbPricePerUnit.Text = ReadFromLanguageFile(Me.Name, "*4901")
        rbPricePerLength.Text = ReadFromLanguageFile(Me.Name, "*4902")
        rbPricePerWeigth.Text = ReadFromLanguageFile(Me.Name, "*4903")
        ' The generate button reuses the pricing group's caption key, and the properties button
        ' reuses its group's key in the same way.
        btnGenerateEquation.Text = ReadFromLanguageFile(Me.Name, "*4900")
        gbProperties.Text = ReadFromLanguageFile(Me.Name, "*4905")
        lblCreateProp.Text = ReadFromLanguageFile(Me.Name, "*4906")
        rbAddAllConfigurations.Text = ReadFromLanguageFile(Me.Name, "*4907")
        rbAddThisConfiguration.Text = ReadFromLanguageFile(Me.Name, "*4908")
        btnSetProperties.Text = ReadFromLanguageFile(Me.Name, "*4905")
        gbRemovePricingInfo.Text = ReadFromLanguageFile(Me.Name, "*4909")
        chkDelProp.Text = ReadFromLanguageFile(Me.Name, "*4910")
        chkDelEquAndProp.Text = ReadFromLanguageFile(Me.Name, "*4911")
        ' Both delete-scope buttons share their captions with the add group's configuration
        ' buttons.
        rbDelFromAllConfigurations.Text = ReadFromLanguageFile(Me.Name, "*4907")
        rbDelFromThisConfiguration.Text = ReadFromLanguageFile(Me.Name, "*4908")
        btnDelPriceInfo.Text = ReadFromLanguageFile(Me.Name, "*4912")
        btnBackToMenu.Text = ReadFromLanguageFile(Me.Name, "*4913")
        btnEnd.Text = ReadFromLanguageFile(Me.Name, "*4914")
        gbCurrencySettings.Text = ReadFromLanguageFile(Me.Name, "*4928")
        lblCurrencySettings.Text = ReadFromLanguageFile(Me.Name, "*4929")

    End Sub

    ''' <summary>
    ''' Display toggles as they were before the dimension box took focus, so LostFocus can put back
    ''' the user's own settings.
    ''' </summary>
    Dim UserToggleValueDisplayFeatureDimensions As Boolean
    Dim UserToggleValueDisplayAnnotations As Boolean

    ' While the dimension box has the focus, a dimension picked in the model lands in it: the
    ' part's selections are taken in and its dimensions shown; losing the focus undoes this and
    ' puts back the user's display toggles.
    Dim SelectionHandler As PartDoc.DPartDocEvents_NewSelectionNotifyEventHandler = Sub() swPart_NewSelectionNotify()
    Private Sub txtSelectedDimension_GotFocus(sender As Object, e As EventArgs) Handles txtSelectedDimension.GotFocus
        ' A second GotFocus without a LostFocus in between returns here, so the handler is never
        ' attached twice.
        If swPart IsNot Nothing Then Exit Sub
        swPart = swModelDoc
        AddHandler swPart.NewSelectionNotify, SelectionHandler
        ' Toggles are saved before being forced on; saving afterwards would record the forced
        ' values and LostFocus could not restore the user's originals.
        UserToggleValueDisplayFeatureDimensions = swModelDoc.GetUserPreferenceToggle(swUserPreferenceToggle_e.swDisplayFeatureDimensions)
        UserToggleValueDisplayAnnotations = swModelDoc.GetUserPreferenceToggle(swUserPreferenceToggle_e.swDisplayAnnotations)
        swModelDoc.SetUserPreferenceToggle(swUserPreferenceToggle_e.swDisplayAnnotations, True)
        swModelDoc.SetUserPreferenceToggle(swUserPreferenceToggle_e.swDisplayFeatureDimensions, True)
    End Sub

    Private Sub txtSelectedDimension_LostFocus(sender As Object, e As EventArgs) Handles txtSelectedDimension.LostFocus
        ' Skips when GotFocus attached nothing, so the RemoveHandler below always pairs with an
        ' earlier AddHandler.
        If swPart Is Nothing Then Exit Sub
        RemoveHandler swPart.NewSelectionNotify, SelectionHandler
        swPart = Nothing
        ' Puts back the two toggles from the values GotFocus saved.
        swModelDoc.SetUserPreferenceToggle(swUserPreferenceToggle_e.swDisplayFeatureDimensions, UserToggleValueDisplayFeatureDimensions)
        swModelDoc.SetUserPreferenceToggle(swUserPreferenceToggle_e.swDisplayAnnotations, UserToggleValueDisplayAnnotations)
    End Sub
    ''' <summary>
    ''' Set by GetCostingsValuesFromPart when an equation carries the SWXHelper-Costings marker and
    ''' cleared by DeleteEquatation; it gates the properties and removal groups.
    ''' </summary>
    Dim EquatationExist As Boolean
    ''' <summary>
    ''' Marker name of the equation last read back, such as SWXHelper-Costings-PPL; btnSetProperties
    ''' builds property values from it, and btnGenerateEquation compares it with the chosen mode.
    ''' </summary>
    Dim EquatationName As String
    ''' <summary>
    ''' Properties and removal act on an existing equation, so both groups stay disabled until one
    ''' has been found.
    ''' </summary>
    Private Sub CheckEquatationExistStatus()
        If EquatationExist = False Then
            gbProperties.Enabled = False
            gbRemovePricingInfo.Enabled = False
        Else
            gbProperties.Enabled = True
            gbRemovePricingInfo.Enabled = True
        End If
    End Sub

    'Fills up the Costings options with the Stored Properties from the SolidWorks Part
    Private Sub GetCostingsValuesFromPart()

        Dim swEqnMgr As EquationMgr = swModelDoc.GetEquationMgr
        swEqnMgr.EvaluateAll()

        Dim EquCount As Integer = swEqnMgr.GetCount()
        Dim i As Integer
        Dim FoundValue As String = ""

        'Loop True all the Equatations to find the once from SWXHelper
        For i = EquCount - 1 To 0 Step -1
            ' Scanning from the last index down, the first hit sets the flag and stops, so the
            ' highest-indexed marker equation is the one read; each miss before that hit clears
            ' the flag.
            If swEqnMgr.Equation(i).Contains("SWXHelper-Costings") Then
                FoundValue = swEqnMgr.Equation(i)
                EquatationExist = True
                Exit For
            Else
                EquatationExist = False
            End If
        Next

        'Normalize Value
        If FoundValue <> "" Then
            'User selected to get the Price per Unit
            If FoundValue.Contains("SWXHelper-Costings-PPU") Then
                ' Example: "SWXHelper-Costings-PPU"=12.5 splits on "=" to 12.5. Val reads a period
                ' as the decimal separator whatever the culture, which is why the write side
                ' passes numbers through ChangeCommas.
                EquatationName = "SWXHelper-Costings-PPU"
                ' The radio button is set before the value because its CheckedChanged runs
                ' SetCheckState, which zeroes the prices of the other modes; writing the value
                ' afterwards keeps it.
                rbPricePerUnit.Checked = True
                ' After this split FoundValue holds only the price, so the PPL and PPW tests below
                ' cannot match it.
                FoundValue = FoundValue.Split("=")(1)
                numPricePerUnit.Value = Val(FoundValue)
            End If

            'User selected to get the Price per Length
            If FoundValue.Contains("SWXHelper-Costings-PPL") Then
                EquatationName = "SWXHelper-Costings-PPL"
                rbPricePerLength.Checked = True

                'Set Name of the Dimension
                FoundValue = FoundValue.Split("=")(1)
                ' Positions of the double quotes around the dimension name; the name is expected
                ' to open the right side, at index 0.
                Dim LocList As List(Of Integer) = Me.IndexesOf(FoundValue, Chr(34))   'CHR(34) is a Quotas ("") that are in the sting to specify the name, so the name needs to be found always in between 2 quotas
                ' Worked example: for "SWXHelper-Costings-PPL"="D1@Sketch1"*0.001*12.5 the right
                ' side is "D1@Sketch1"*0.001*12.5. The quotes sit at indexes 0 and 11, and Mid
                ' from position 2 for 10 characters yields D1@Sketch1.
                txtSelectedDimension.Text = Mid(FoundValue, LocList(0) + 2, LocList(1) - 1)

                'Set Length Unit from costings
                Dim FoundUnitValue As String
                ' Splitting on "*" gives the quoted name, the unit factor and the price, in the
                ' order btnGenerateEquation writes them; SetLengthUnit maps the factor text back
                ' to a unit.
                FoundUnitValue = FoundValue.Split("*")(1)
                SetLengthUnit(FoundUnitValue)

                'Set Value in Swxhelper Form from costings
                FoundValue = FoundValue.Split("*")(2)
                ' With the example above, the price field gets 12.5.
                NumPricePerLength.Value = Val(FoundValue)
            End If

            'User selected to get the Price per Weigth
            If FoundValue.Contains("SWXHelper-Costings-PPW") Then
                ' FoundValue is not overwritten in this branch; the right side goes into interm
                ' instead.
                EquatationName = "SWXHelper-Costings-PPW"
                rbPricePerWeigth.Checked = True

                'Intermediate Variable
                Dim interm As String

                'Get stored weight unit
                interm = FoundValue.Split("=")(1)
                ' The right side reads "sw-mass"*factor*price, so the factor is piece 1 and the
                ' price is piece 2, for example 1 and 3.5 for "sw-mass"*1*3.5.
                Dim FoundUnitValue As String = interm.Split("*")(1)

                'Set Weight Unit from costings
                SetWeightUnit(FoundUnitValue)

                'Set Value in FormfromCostings
                Dim FoundWeightValue As String = interm.Split("*")(2)
                NumPricePerWeight.Value = Val(FoundWeightValue)


            End If

        End If

    End Sub

    ''' <summary>
    ''' Returns every zero-based position of c in s, in ascending order, by restarting IndexOf one
    ''' past each hit. Returns an empty list when c is absent. Example: the text quote, a, quote, b
    ''' gives 0 and 2.
    ''' </summary>
    Private Function IndexesOf(ByVal s As String, ByVal c As Char) As List(Of Integer)
        Dim val As New List(Of Integer)
        Dim i As Integer = s.IndexOf(c)
        While i >= 0
            val.Add(i)
            ' Searching from i + 1 moves past the current hit; starting at i would find the same
            ' hit again and never end.
            i = s.IndexOf(c, i + 1)
        End While
        Return val
    End Function

    ''' <summary>
    ''' Document length unit code; GetLengthUnitConversionFactor and SetLengthUnit re-read it before
    ''' use.
    ''' </summary>
    Dim DocLengthUnitInt As Integer
    ''' <summary>
    ''' Text of the length combo box at the time a factor was last computed.
    ''' </summary>
    Dim FormLengthUnit As String
    ''' <summary>
    ''' Document mass unit code; the weight conversion methods re-read it rather than relying on the
    ''' load-time value.
    ''' </summary>
    Dim DocWeightUnitInt As Integer
    ''' <summary>
    ''' Currency text shown in the price labels; set from user settings on load and from the
    ''' currency box when it is locked again.
    ''' </summary>
    Dim CurrencyUnit As String
    ''' <summary>
    ''' Name of the last dimension picked in the model; kept in a field so the Invoke lambda in
    ''' HandleSelection can read it.
    ''' </summary>
    Dim MyDimensionName As String

    'Get Document Units in Int.Value
    Private Sub GetDocumentUnits()
        ' Each conversion method refreshes these cached values before using them, so unit changes
        ' made in SolidWorks after load are still followed.
        DocLengthUnitInt = swModelDoc.Extension.GetUserPreferenceInteger(swUserPreferenceIntegerValue_e.swUnitsLinear, swUserPreferenceOption_e.swDetailingNoOptionSpecified)
        ' The weight factor is keyed on the document's mass unit (1 mg, 2 g, 3 kg, 4 lb in the
        ' Select Case).
        DocWeightUnitInt = swModelDoc.Extension.GetUserPreferenceInteger(swUserPreferenceIntegerValue_e.swUnitsMassPropMass, swUserPreferenceOption_e.swDetailingNoOptionSpecified)
    End Sub

    ' Form receives input from SolidWorks Model
    Private Function swPart_NewSelectionNotify() As Long

        'Load selection manager
        swSelMgr = swModelDoc.SelectionManager

        'execute selection process
        HandleSelection()

        'Set Form to ForegroundWindows
        Dim AppHandle As Long = FindWindow(Nothing, "SWXHelper")

        ' The lookup by the title SWXHelper gives zero when nothing matches; only a found window
        ' is brought forward, so the user can keep working in the form after picking in the model.
        If AppHandle <> 0 Then
            SetForegroundWindow(AppHandle)
        End If

        ' Return Nothing yields 0 for the Long result.
        Return Nothing
    End Function

    ' The selected object will be processed
    Private Sub HandleSelection()

        'Save selected Dimension to Costings if selection is dimension and selected object has objecttype "dimension"
        If swSelMgr.GetSelectedObjectCount2(-1) > 0 AndAlso swSelMgr.GetSelectedObjectType3(1, -1) = swSelFilter Then

            ' AndAlso above keeps the type query from running on an empty selection; index 1 is
            ' the first selected object, since SolidWorks selection indexes start at 1.
            Dim swDispDim As DisplayDimension
            swDispDim = swSelMgr.GetSelectedObject6(1, 0)

            'Write name of selected Dimension to the Form
            MyDimensionName = swDispDim.GetNameForSelection                     'Makes the name suitable for an Equatation

            'Use Control.Invoke
            If txtSelectedDimension.InvokeRequired Then
                ' The notification may arrive on a thread other than the form's, so when
                ' InvokeRequired says so the text is set through Invoke.
                txtSelectedDimension.Invoke(New MethodInvoker(Sub() txtSelectedDimension.Text = MyDimensionName))
            Else
                txtSelectedDimension.Text = MyDimensionName
            End If

        End If

    End Sub

    'Adds the Items to the Combobox that can be selected
    Dim LengthUnitList As New List(Of String)
    ''' <summary>
    ''' These item texts are the exact strings the conversion Select Cases test and that
    ''' SetLengthUnit and SetWeightUnit assign to SelectedItem; renaming one means changing all
    ''' three places.
    ''' </summary>
    Dim WeightUnitList As New List(Of String)
    ''' <summary>
    ''' Runs once from Load; another call would append the same units again to the lists.
    ''' </summary>
    Private Sub PrepareLists()

        'Prepare Length Units
        LengthUnitList.Add("mm")
        LengthUnitList.Add("cm")
        LengthUnitList.Add("m")
        LengthUnitList.Add("inch")
        ' Binding must happen before GetCostingsValuesFromPart, because SelectedItem can only take
        ' values present in the bound list.
        cbLengthUnit.DataSource = LengthUnitList

        'Prepare Weight Units
        WeightUnitList.Add("Kg")
        WeightUnitList.Add("g")
        WeightUnitList.Add("lb")
        cbWeightUnit.DataSource = WeightUnitList

    End Sub

    ''' <summary>
    ''' All three buttons route to SetCheckState, which reads every button's state rather than only
    ''' the sender's.
    ''' </summary>
    Private Sub rbPricePerLength_CheckedChanged(sender As Object, e As EventArgs) Handles rbPricePerLength.CheckedChanged
        SetCheckState()
    End Sub

    Private Sub rbPricePerUnit_CheckedChanged(sender As Object, e As EventArgs) Handles rbPricePerUnit.CheckedChanged
        SetCheckState()
    End Sub

    Private Sub rbPricePerWeigth_CheckedChanged(sender As Object, e As EventArgs) Handles rbPricePerWeigth.CheckedChanged
        SetCheckState()
    End Sub

    'Sets the Look of the Form depending on what Checkbox is activated
    Private Sub SetCheckState()

        'Set use Control state
        If rbPricePerLength.Checked = True Then
            ' Each mode enables its own controls and disables the others, resetting their prices
            ' to 0, so a generated equation never carries a leftover price from another mode.
            lblXPerLength.Enabled = True
            cbLengthUnit.Enabled = True
            txtSelectedDimension.Enabled = True
            NumPricePerLength.Enabled = True

            lblXPerWeigth.Enabled = False
            cbWeightUnit.Enabled = False
            NumPricePerWeight.Enabled = False
            NumPricePerWeight.Value = 0

            lblXPerUnit.Enabled = False
            numPricePerUnit.Enabled = False
            numPricePerUnit.Value = 0

        End If

        'Set use Control state
        If rbPricePerUnit.Checked = True Then
            lblXPerUnit.Enabled = True
            numPricePerUnit.Enabled = True

            lblXPerLength.Enabled = False
            cbLengthUnit.Enabled = False
            txtSelectedDimension.Enabled = False
            ' Leaving length mode clears the picked dimension, so switching back requires a new
            ' pick before generating.
            txtSelectedDimension.Text = ""
            NumPricePerLength.Enabled = False
            NumPricePerLength.Value = 0

            lblXPerWeigth.Enabled = False
            cbWeightUnit.Enabled = False
            NumPricePerWeight.Enabled = False
            NumPricePerWeight.Value = 0

        End If

        'Set use Control state
        If rbPricePerWeigth.Checked = True Then
            lblXPerWeigth.Enabled = True
            NumPricePerWeight.Enabled = True
            cbWeightUnit.Enabled = True

            lblXPerLength.Enabled = False
            cbLengthUnit.Enabled = False
            txtSelectedDimension.Enabled = False
            txtSelectedDimension.Text = ""
            NumPricePerLength.Enabled = False
            NumPricePerLength.Value = 0

            lblXPerUnit.Enabled = False
            numPricePerUnit.Enabled = False
            numPricePerUnit.Value = 0

        End If

    End Sub

    'Routines to be executed on Form Closing
    Private Sub frmPartCostings_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Only a close started by the user runs the global routine; other close reasons skip it.
        If e.CloseReason = CloseReason.UserClosing Then
            'Execute Global Close Routine
            GlobalCloseRoutine()
        End If
    End Sub

    'Closes the Program
    Private Sub btnEnd_Click(sender As Object, e As EventArgs) Handles btnEnd.Click
        ' Hidden first so the form disappears before GlobalCloseRoutine runs.
        Me.Hide()

        'Execute Global Close Routine
        GlobalCloseRoutine()
    End Sub

    'Goes back to Parts Menu
    Private Sub btnBackToMenu_Click(sender As Object, e As EventArgs) Handles btnBackToMenu.Click

        'Hide thisDialog
        Me.Hide()

        'Load Form
        Dim frm = New frmPart()
        ' ShowDialog blocks until the parts menu closes; only then is this form disposed, so it
        ' stays alive but hidden in the meantime.
        frm.ShowDialog()

        'Unload your Form
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Makes culture-formatted numbers fit equation text and the literals in the unit lookups. CStr
    ''' uses the current culture, so 12.5 may come out as 12,5, and every comma becomes a period; a
    ''' factor of 0,001 becomes 0.001.
    ''' </summary>
    Private Function ChangeCommas(myValue) As String
        Dim ConvValue As String = Replace(CStr(myValue), ",", ".", , -1, vbTextCompare)
        Return ConvValue
    End Function

    ''' <summary>
    ''' Removes every equation carrying the marker, not just the first, and then disables the groups
    ''' that need one.
    ''' </summary>
    Private Sub DeleteEquatation()
        Dim swEqnMgr As EquationMgr = swModelDoc.GetEquationMgr
        Dim EquCount As Integer = swEqnMgr.GetCount()
        Dim i As Integer

        'Delete existing Equatation
        'Loop True all the Equatations to find the once from SWXHelper
        For i = EquCount - 1 To 0 Step -1
            ' Walking from the end keeps indexes valid: deleting index 3 leaves index 1 where it
            ' was, whereas a forward loop would pass over the equation that slides into a deleted
            ' slot.
            If swEqnMgr.Equation(i).Contains("SWXHelper-Costings") Then
                swEqnMgr.Delete(i)
            End If
        Next
        ' Disabling here keeps the groups consistent with the cleared flag without another read of
        ' the equations.
        gbProperties.Enabled = False
        gbRemovePricingInfo.Enabled = False
        EquatationExist = False
    End Sub

    ''' <summary>
    ''' Removes the marker equations as DeleteEquatation does, but deletes the property only from
    ''' the active configuration, logs Delete2's result and forces a rebuild; it leaves the form's
    ''' groups and flag as they are.
    ''' </summary>
    Private Sub RemoveAllPricingInformations()

        'Delete All SWXHelper Costings
        Dim swEqnMgr As EquationMgr = swModelDoc.GetEquationMgr

        Dim EquCount As Integer = swEqnMgr.GetCount()
        Dim i As Integer

        'Loop True all the Equatations to find the once from SWXHelper
        For i = EquCount - 1 To 0 Step -1
            If swEqnMgr.Equation(i).Contains("SWXHelper-Costings") Then
                swEqnMgr.Delete(i)
            End If
        Next
        'Delete All Costings Properties
        Dim swConf As Configuration
        swConf = swModelDoc.GetActiveConfiguration()
        Dim swCustPropMgr As CustomPropertyManager = swConf.CustomPropertyManager
        Dim iRetVal As Integer = swCustPropMgr.Delete2(PropertyName)
        ' Delete2 reports OK, not present, or another code, and each gets its own log line.
        If iRetVal = swCustomInfoDeleteResult_e.swCustomInfoDeleteResult_OK Then
            LogMessage("PartCostings: Property deleted succesfully", "")
        ElseIf iRetVal = swCustomInfoDeleteResult_e.swCustomInfoDeleteResult_NotPresent Then
            LogMessage("PartCostings: Property doesnt exist", "")
        Else
            LogMessage("PartCostings: Property cant delete", "")
        End If
        'Get Updated Properties
        swModelDoc.ForceRebuild3(True)

    End Sub


    ''' <summary>
    ''' Returns the factor as text in the current culture, so the caller passes it through
    ''' ChangeCommas. Each value here needs a counterpart in SetWeightUnit that reads the same after
    ''' ChangeCommas, or the weight unit is not restored when the form loads again. Any other mass
    ''' unit or unit text leaves ConversionFactor unassigned, and Nothing is returned.
    ''' </summary>
    Private Function GetWeightUnitConversionFactor() As String
        Dim ConversionFactor As String
        ' Reading the mass unit here means a unit changed in SolidWorks since load is the one
        ' used.
        DocWeightUnitInt = swModelDoc.Extension.GetUserPreferenceInteger(swUserPreferenceIntegerValue_e.swUnitsMassPropMass, swUserPreferenceOption_e.swDetailingNoOptionSpecified)
        Dim FormWeightUnit As String = cbWeightUnit.Text

        ' Example: a part in kilograms (3) priced per g gets factor 1000, so 2 kg of mass becomes
        ' 2000 before it is multiplied by the price per gram.
        Select Case DocWeightUnitInt

            Case 1      'milligrams
                ' Under Option Compare Text these string cases ignore case, so a text of kg would
                ' still match Kg.
                Select Case FormWeightUnit
                    Case "g"
                        ConversionFactor = 1 * 10 ^ -3
                    Case "Kg"
                        ConversionFactor = 1 * 10 ^ -6
                    Case "lb"
                        ConversionFactor = 2.2 * 10 ^ -6
                End Select

            Case 2  'grams
                Select Case FormWeightUnit
                    Case "g"
                        ConversionFactor = 1
                    Case "Kg"
                        ConversionFactor = 1 * 10 ^ -3
                    Case "lb"
                        ConversionFactor = 0.0022046226
                End Select

            Case 3  'kilograms
                Select Case FormWeightUnit
                    Case "g"
                        ConversionFactor = 1000
                    Case "Kg"
                        ConversionFactor = 1
                    Case "lb"
                        ConversionFactor = 2.2046223
                End Select

            Case 4  'pounds
                Select Case FormWeightUnit
                    Case "g"
                        ConversionFactor = 453.5923
                    Case "Kg"
                        ConversionFactor = 0.4535923
                    Case "lb"
                        ConversionFactor = 1
                End Select
        End Select

        Return ConversionFactor

    End Function

    ''' <summary>
    ''' Inverse of GetLengthUnitConversionFactor: for the document's current unit, it compares the
    ''' stored factor text with the literals that method writes and selects the matching unit. Text
    ''' that matches none leaves the selection as it was, and a unit outside the listed ones shows
    ''' msgtext(0).
    ''' </summary>
    Private Sub SetLengthUnit(ByVal FoundValue As String)

        DocLengthUnitInt = swModelDoc.Extension.GetUserPreferenceInteger(swUserPreferenceIntegerValue_e.swUnitsLinear, swUserPreferenceOption_e.swDetailingNoOptionSpecified)

        If DocLengthUnitInt = swLengthUnit_e.swMM Then
            ' Matching is on text, so the stored factor must read exactly as written here.
            If FoundValue = "1" Then
                cbLengthUnit.SelectedItem = "mm"
            ElseIf FoundValue = "0.1" Then
                cbLengthUnit.SelectedItem = "cm"
            ElseIf FoundValue = "0.001" Then
                cbLengthUnit.SelectedItem = "m"
            ElseIf FoundValue = "0.0393700787" Then
                cbLengthUnit.SelectedItem = "inch"
            End If
        ElseIf DocLengthUnitInt = swLengthUnit_e.swCM Then
            ' Example: a part in centimetres whose equation holds factor 0.01 gets m selected.
            If FoundValue = "10" Then
                cbLengthUnit.SelectedItem = "mm"
            ElseIf FoundValue = "1" Then
                cbLengthUnit.SelectedItem = "cm"
            ElseIf FoundValue = "0.01" Then
                cbLengthUnit.SelectedItem = "m"
            ElseIf FoundValue = "0.393700787" Then
                cbLengthUnit.SelectedItem = "inch"
            End If
        ElseIf DocLengthUnitInt = swLengthUnit_e.swMETER Then
            If FoundValue = "1000" Then
                cbLengthUnit.SelectedItem = "mm"
            ElseIf FoundValue = "100" Then
                cbLengthUnit.SelectedItem = "cm"
            ElseIf FoundValue = "1" Then
                cbLengthUnit.SelectedItem = "m"
            ElseIf FoundValue = "39.3700787" Then
                cbLengthUnit.SelectedItem = "inch"
            End If
        ElseIf DocLengthUnitInt = swLengthUnit_e.swINCHES Then
            If FoundValue = "25.4" Then
                cbLengthUnit.SelectedItem = "mm"
            ElseIf FoundValue = "2.54" Then
                cbLengthUnit.SelectedItem = "cm"
            ElseIf FoundValue = "0.0254" Then
                cbLengthUnit.SelectedItem = "m"
            ElseIf FoundValue = "1" Then
                cbLengthUnit.SelectedItem = "inch"
            End If
        ElseIf DocLengthUnitInt = swLengthUnit_e.swFEET Then
            If FoundValue = "304.8" Then
                cbLengthUnit.SelectedItem = "mm"
            ElseIf FoundValue = "30.48" Then
                cbLengthUnit.SelectedItem = "cm"
            ElseIf FoundValue = "0.3048" Then
                cbLengthUnit.SelectedItem = "m"
            ElseIf FoundValue = "12" Then
                cbLengthUnit.SelectedItem = "inch"
            End If
        ElseIf DocLengthUnitInt = swLengthUnit_e.swFEETINCHES Then
            ' Feet-and-inches documents use the inch factors, as the factor table does for that
            ' unit.
            If FoundValue = "25.4" Then
                cbLengthUnit.SelectedItem = "mm"
            ElseIf FoundValue = "2.54" Then
                cbLengthUnit.SelectedItem = "cm"
            ElseIf FoundValue = "0.0254" Then
                cbLengthUnit.SelectedItem = "m"
            ElseIf FoundValue = "1" Then
                cbLengthUnit.SelectedItem = "inch"
            End If
        ElseIf DocLengthUnitInt = swLengthUnit_e.swANGSTROM Then 'Angstrom
            ' These units compare against the same CDec expressions the factor method writes;
            ' Decimal text avoids the exponent form a Double prints for such small values, so both
            ' sides read alike after ChangeCommas.
            If FoundValue = ChangeCommas(CDec(1 * 10 ^ -7)) Then
                cbLengthUnit.SelectedItem = "mm"
            ElseIf FoundValue = ChangeCommas(CDec(1 * 10 ^ -8)) Then
                cbLengthUnit.SelectedItem = "cm"
            ElseIf FoundValue = ChangeCommas(CDec(1 * 10 ^ -10)) Then
                cbLengthUnit.SelectedItem = "m"
            ElseIf FoundValue = ChangeCommas(CDec(3.937007874 * 10 ^ -9)) Then
                cbLengthUnit.SelectedItem = "inch"
            End If
        ElseIf DocLengthUnitInt = swLengthUnit_e.swNANOMETER Then
            If FoundValue = ChangeCommas(CDec(1 * 10 ^ -6)) Then
                cbLengthUnit.SelectedItem = "mm"
            ElseIf FoundValue = ChangeCommas(CDec(1 * 10 ^ -7)) Then
                cbLengthUnit.SelectedItem = "cm"
            ElseIf FoundValue = ChangeCommas(CDec(1 * 10 ^ -9)) Then
                cbLengthUnit.SelectedItem = "m"
            ElseIf FoundValue = ChangeCommas(CDec(3.937007874 * 10 ^ -8)) Then
                cbLengthUnit.SelectedItem = "inch"
            End If
        ElseIf DocLengthUnitInt = swLengthUnit_e.swMICRON Then
            If FoundValue = ChangeCommas(CDec(1 * 10 ^ -3)) Then
                cbLengthUnit.SelectedItem = "mm"
            ElseIf FoundValue = ChangeCommas(CDec(1 * 10 ^ -4)) Then
                cbLengthUnit.SelectedItem = "cm"
            ElseIf FoundValue = ChangeCommas(CDec(1 * 10 ^ -6)) Then
                cbLengthUnit.SelectedItem = "m"
            ElseIf FoundValue = ChangeCommas(CDec(3.937007874 * 10 ^ -5)) Then
                cbLengthUnit.SelectedItem = "inch"
            End If
        ElseIf DocLengthUnitInt = swLengthUnit_e.swMIL Then
            If FoundValue = "0.0254" Then
                cbLengthUnit.SelectedItem = "mm"
            ElseIf FoundValue = "0.00254" Then
                cbLengthUnit.SelectedItem = "cm"
            ElseIf FoundValue = "0.0000254" Then
                cbLengthUnit.SelectedItem = "m"
            ElseIf FoundValue = "0.001" Then
                cbLengthUnit.SelectedItem = "inch"
            End If
        ElseIf DocLengthUnitInt = swLengthUnit_e.swUIN Then
            If FoundValue = ChangeCommas(CDec(2.54 * 10 ^ -5)) Then
                cbLengthUnit.SelectedItem = "mm"
            ElseIf FoundValue = ChangeCommas(CDec(2.54 * 10 ^ -6)) Then
                cbLengthUnit.SelectedItem = "cm"
            ElseIf FoundValue = ChangeCommas(CDec(2.54 * 10 ^ -8)) Then
                cbLengthUnit.SelectedItem = "m"
            ElseIf FoundValue = ChangeCommas(CDec(1 * 10 ^ -6)) Then
                cbLengthUnit.SelectedItem = "inch"
            End If
        Else
            ' Reached for any unit code outside the ones tested above.
            MessageBox.Show(msgtext(0), Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If

    End Sub
    ''' <summary>
    ''' Unmatched text leaves the selection unchanged. A mass unit other than 1 to 4 shows
    ''' msgtext(3).
    ''' </summary>
    Private Sub SetWeightUnit(ByVal FoundValue As String)

        ' Reads the mass unit afresh, as GetWeightUnitConversionFactor does, so both sides key on
        ' the same unit.
        DocWeightUnitInt = swModelDoc.Extension.GetUserPreferenceInteger(swUserPreferenceIntegerValue_e.swUnitsMassPropMass, swUserPreferenceOption_e.swDetailingNoOptionSpecified)

        If DocWeightUnitInt = 1 Then    'milligrams
            ' Some cases compare with literal text and others with ChangeCommas of a CDec value;
            ' either way, the text must equal what ChangeCommas made of the factor when the
            ' equation was written.
            If FoundValue = ChangeCommas(CDec(1 * 10 ^ -3)) Then
                cbWeightUnit.SelectedItem = "g"
            ElseIf FoundValue = ChangeCommas(CDec(1 * 10 ^ -6)) Then
                cbWeightUnit.SelectedItem = "Kg"
            ElseIf FoundValue = ChangeCommas(CDec(2.2 * 10 ^ -6)) Then
                cbWeightUnit.SelectedItem = "lb"
            End If
        ElseIf DocWeightUnitInt = 2 Then  'grams
            ' Example: a gram part whose equation holds 0.0022046226 gets lb selected.
            If FoundValue = "1" Then
                cbWeightUnit.SelectedItem = "g"
            ElseIf FoundValue = ChangeCommas(CDec(1 * 10 ^ -3)) Then
                cbWeightUnit.SelectedItem = "Kg"
            ElseIf FoundValue = "0.0022046226" Then
                cbWeightUnit.SelectedItem = "lb"
            End If
        ElseIf DocWeightUnitInt = 3 Then  'kilograms
            If FoundValue = "1000" Then
                cbWeightUnit.SelectedItem = "g"
            ElseIf FoundValue = "1" Then
                cbWeightUnit.SelectedItem = "Kg"
            ElseIf FoundValue = "2.2046223" Then
                cbWeightUnit.SelectedItem = "lb"
            End If
        ElseIf DocWeightUnitInt = 4 Then  'pounds
            If FoundValue = "453.5923" Then
                cbWeightUnit.SelectedItem = "g"
            ElseIf FoundValue = "0.4535923" Then
                cbWeightUnit.SelectedItem = "Kg"
            ElseIf FoundValue = "1" Then
                cbWeightUnit.SelectedItem = "lb"
            End If
        Else
            MessageBox.Show(msgtext(3), Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If

    End Sub

    ''' <summary>
    ''' Maps the document length unit code and the chosen unit text to the factor that turns the
    ''' dimension's value into the chosen unit. The factor comes back as current-culture text for
    ''' ChangeCommas, and an unlisted code or text returns Nothing.
    ''' </summary>
    Private Function GetLengthUnitConversionFactor() As String
        Dim ConversionFactor As String
        ' Fetched anew so the factor follows the document's unit at the time of generation.
        DocLengthUnitInt = swModelDoc.Extension.GetUserPreferenceInteger(swUserPreferenceIntegerValue_e.swUnitsLinear, swUserPreferenceOption_e.swDetailingNoOptionSpecified)

        'Length Units
        FormLengthUnit = cbLengthUnit.Text

        ' Each integer case must name the same unit as the swLengthUnit_e member SetLengthUnit
        ' tests for it, and each factor must read back as one of that method's literals.
        Select Case DocLengthUnitInt
            ' Example: a part in mm priced per m gets 0.001, so a 500 mm dimension counts as 0.5
            ' m.
            Case 0 'mm                                                                     ' 0 = Millimeters (mm)
                Select Case FormLengthUnit
                    Case "mm"
                        ConversionFactor = 1
                    Case "cm"
                        ConversionFactor = 0.1
                    Case "m"
                        ConversionFactor = 0.001
                    Case "inch"
                        ConversionFactor = 0.0393700787
                End Select
            Case 1 'cm                                                                     ' 1 = Centimeters (cm)
                Select Case FormLengthUnit
                    Case "mm"
                        ConversionFactor = 10
                    Case "cm"
                        ConversionFactor = 1
                    Case "m"
                        ConversionFactor = 0.01
                    Case "inch"
                        ConversionFactor = 0.393700787
                End Select
            Case 2 'meter                                                                   ' 2 = Meters (m)
                Select Case FormLengthUnit
                    Case "mm"
                        ConversionFactor = 1000
                    Case "cm"
                        ConversionFactor = 100
                    Case "m"
                        ConversionFactor = 1
                    Case "inch"
                        ConversionFactor = 39.3700787
                End Select
            Case 3 'inch                                                                     ' 3 = Inches (in)
                Select Case FormLengthUnit
                    Case "mm"
                        ConversionFactor = 25.4
                    Case "cm"
                        ConversionFactor = 2.54
                    Case "m"
                        ConversionFactor = 0.0254
                    Case "inch"
                        ConversionFactor = 1
                End Select
            Case 4 'feet                                                                     ' 4 = Feet (ft)
                Select Case FormLengthUnit
                    Case "mm"
                        ConversionFactor = 304.8
                    Case "cm"
                        ConversionFactor = 30.48
                    Case "m"
                        ConversionFactor = 0.3048
                    Case "inch"
                        ConversionFactor = 12
                End Select
            ' Feet and inches reuses the inch factors, as SetLengthUnit expects.
            Case 5 'feet and inches                                                          ' 5 = Feet and inches
                Select Case FormLengthUnit
                    Case "mm"
                        ConversionFactor = 25.4
                    Case "cm"
                        ConversionFactor = 2.54
                    Case "m"
                        ConversionFactor = 0.0254
                    Case "inch"
                        ConversionFactor = 1
                End Select
            Case 6 'Angstrom                                                             ' 6 = Angstroms (angstrom)
                Select Case FormLengthUnit
                    Case "mm"
                        ' CDec keeps these tiny factors as Decimal so their text is plain digits
                        ' rather than an exponent form.
                        ConversionFactor = CDec(1 * 10 ^ -7)
                    Case "cm"
                        ConversionFactor = CDec(1 * 10 ^ -8)
                    Case "m"
                        ConversionFactor = CDec(1 * 10 ^ -10)
                    Case "inch"
                        ConversionFactor = CDec(3.937007874 * 10 ^ -9)
                End Select
            Case 7 'nanometer                                                              ' 7 = Nanometers (nm)
                Select Case FormLengthUnit
                    Case "mm"
                        ConversionFactor = CDec(1 * 10 ^ -6)
                    Case "cm"
                        ConversionFactor = CDec(1 * 10 ^ -7)
                    Case "m"
                        ConversionFactor = CDec(1 * 10 ^ -9)
                    Case "inch"
                        ConversionFactor = CDec(3.937007874 * 10 ^ -8)
                End Select
            Case 8 'micron                                                                  ' 8 = Microns (micron)
                Select Case FormLengthUnit
                    Case "mm"
                        ConversionFactor = CDec(1 * 10 ^ -3)
                    Case "cm"
                        ConversionFactor = CDec(1 * 10 ^ -4)
                    Case "m"
                        ConversionFactor = CDec(1 * 10 ^ -6)
                    Case "inch"
                        ConversionFactor = CDec(3.937007874 * 10 ^ -5)
                End Select
            Case 9 'mil                                                                       ' 9 = Mils (mil)
                Select Case FormLengthUnit
                    Case "mm"
                        ConversionFactor = 0.0254
                    Case "cm"
                        ConversionFactor = 0.00254
                    Case "m"
                        ConversionFactor = 0.0000254
                    Case "inch"
                        ConversionFactor = 0.001
                End Select
            Case 10 'micro inches                                                   ' 10 = Micro-inches (uin)
                Select Case FormLengthUnit
                    Case "mm"
                        ConversionFactor = CDec(2.54 * 10 ^ -5)
                    Case "cm"
                        ConversionFactor = CDec(2.54 * 10 ^ -6)
                    Case "m"
                        ConversionFactor = CDec(2.54 * 10 ^ -8)
                    Case "inch"
                        ConversionFactor = CDec(1 * 10 ^ -6)
                End Select
        End Select

        Return ConversionFactor

    End Function

    ''' <summary>
    ''' Writes the marker equation for the chosen mode. It validates the input, asks before
    ''' abandoning an equation of another mode, removes old marker equations and adds the new one.
    ''' It then reads the equation back so that EquatationName and the form state follow.
    ''' </summary>
    Private Sub btnGenerateEquation_Click(sender As Object, e As EventArgs) Handles btnGenerateEquation.Click

        Dim swEqnMgr As EquationMgr

        'Check Errors: a price per length needs its dimension before anything is deleted
        If rbPricePerLength.Checked And txtSelectedDimension.Text = "" Then
            MessageBox.Show(msgtext(5), Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        ' Switching modes changes the equation name, and properties built on the old name would
        ' point at an equation about to be deleted, so the user must agree to removing them from
        ' all configurations; No leaves everything untouched.
        If EquatationName = "SWXHelper-Costings-PPU" And rbPricePerUnit.Checked = False Then
            Dim msg As DialogResult = MessageBox.Show(msgtext(1) & vbNewLine & vbNewLine & msgtext(2), Application.ProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation)

            Select Case msg
                Case DialogResult.No
                    Exit Sub
                Case DialogResult.Yes
                    DeletePropertyFromAllConfigurations()
            End Select
        ElseIf EquatationName = "SWXHelper-Costings-PPL" And rbPricePerLength.Checked = False Then
            Dim msg As DialogResult = MessageBox.Show(msgtext(1) & vbNewLine & vbNewLine & msgtext(2), Application.ProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation)
            Select Case msg
                Case DialogResult.No
                    Exit Sub
                Case DialogResult.Yes
                    DeletePropertyFromAllConfigurations()
            End Select
        ElseIf EquatationName = "SWXHelper-Costings-PPW" And rbPricePerWeigth.Checked = False Then
            Dim msg As DialogResult = MessageBox.Show(msgtext(1) & vbNewLine & vbNewLine & msgtext(2), Application.ProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation)
            Select Case msg
                Case DialogResult.Yes
                    DeletePropertyFromAllConfigurations()
                Case DialogResult.No
                    Exit Sub
            End Select
        End If

        'Delete old Equatation
        DeleteEquatation()

        'get EquationMgr Object
        swEqnMgr = swModelDoc.GetEquationMgr

        'Check for Errors
        If swEqnMgr Is Nothing Then
            MessageBox.Show(msgtext(4), Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        'Create PriceEquatation
        If rbPricePerLength.Checked Then

            'Set Length Unit
            Dim LengthUnitConversionFactor As String = GetLengthUnitConversionFactor()
            ' The factor's culture comma becomes a period so the equation text parses, for example
            ' 0,001 to 0.001.
            LengthUnitConversionFactor = ChangeCommas(LengthUnitConversionFactor)

            'Set Price/Length
            Dim NumPriceLengthCommaCorrected As String = ChangeCommas(NumPricePerLength.Value)

            ' Worked example: dimension D1@Sketch1 in an mm part priced per m at 12.5 gives
            ' "SWXHelper-Costings-PPL"="D1@Sketch1"*0.001*12.5, which evaluates to 6.25 for a 500
            ' mm dimension.
            Dim TxtEQ As String = quote & "SWXHelper-Costings-PPL" & quote & "=" & quote & txtSelectedDimension.Text & quote & "*" & LengthUnitConversionFactor & "*" & NumPriceLengthCommaCorrected
            ' A single configuration takes the plain Add2; with several, Add3 with
            ' swAllConfiguration puts the equation in every configuration.
            If swModelDoc.GetConfigurationCount = 1 Then
                swEqnMgr.Add2(0, TxtEQ, True)
            Else
                swEqnMgr.Add3(0, TxtEQ, True, swInConfigurationOpts_e.swAllConfiguration, vbNullString)
            End If

        ElseIf rbPricePerUnit.Checked Then
            Dim ConfigCount As Integer = swModelDoc.GetConfigurationCount()
            'Set Price

            Dim NumPriceUnitCommaCorrected As String = ChangeCommas(numPricePerUnit.Value)

            ' Example: a price of 12.5 gives "SWXHelper-Costings-PPU"=12.5, which
            ' GetCostingsValuesFromPart splits on "=" to restore.
            Dim TxtEQ As String = quote & "SWXHelper-Costings-PPU" & quote & "=" & NumPriceUnitCommaCorrected
            If ConfigCount = 1 Then
                swEqnMgr.Add2(-1, TxtEQ, True)
            Else
                swEqnMgr.Add3(-1, TxtEQ, True, swInConfigurationOpts_e.swAllConfiguration, vbNullString)
            End If

        ElseIf rbPricePerWeigth.Checked Then

            'Set Weigth Unit
            Dim WeigthUnitConversionFactor As String = GetWeightUnitConversionFactor()
            ' Same period conversion as for the length factor.
            WeigthUnitConversionFactor = ChangeCommas(WeigthUnitConversionFactor)

            'Set Price/Weigth
            Dim NumPriceWeigthCommaCorrected As String = ChangeCommas(NumPricePerWeight.Value)

            ' The mass comes from "sw-mass" inside the equation. Example: mass unit 4 (lb) and form
            ' unit "lb" give factor 1, so the equation is
            ' "SWXHelper-Costings-PPW"="sw-mass"*1*3.5.
            Dim TxtEQ As String = quote & "SWXHelper-Costings-PPW" & quote & "=" & quote & "sw-mass" & quote & "*" & WeigthUnitConversionFactor & "*" & NumPriceWeigthCommaCorrected
            If swModelDoc.GetConfigurationCount = 1 Then
                swEqnMgr.Add2(0, TxtEQ, True)
            Else
                swEqnMgr.Add3(0, TxtEQ, True, swInConfigurationOpts_e.swAllConfiguration, vbNullString)
            End If

        End If

        'Transfer Value (Get PricePerUnit Value for Field)
        GetCostingsValuesFromPart()

        'Update Form State (depening on EquatationExist Boolean)
        CheckEquatationExistStatus()

        'Update Equations in Part
        swEqnMgr.EvaluateAll()

    End Sub

    ''' <summary>
    ''' Deleting the equation would orphan properties in every configuration, so this choice forces
    ''' property deletion across all configurations and locks those options until it is cleared.
    ''' </summary>
    Private Sub chkDelEquAndProp_CheckedChanged(sender As Object, e As EventArgs) Handles chkDelEquAndProp.CheckedChanged

        If chkDelEquAndProp.Checked = True Then
            chkDelProp.Checked = True
            chkDelProp.Enabled = False
            rbDelFromAllConfigurations.Checked = True
            rbDelFromAllConfigurations.Enabled = False
            rbDelFromThisConfiguration.Enabled = False
        Else
            chkDelProp.Enabled = True
            rbDelFromAllConfigurations.Enabled = True
            rbDelFromThisConfiguration.Enabled = True
        End If

    End Sub
    ''' <summary>
    ''' Writes into one or every configuration a text property whose value names the equation, the
    ''' configuration and the part file, using EquatationName from the last read.
    ''' </summary>
    Private Sub btnSetProperties_Click(sender As Object, e As EventArgs) Handles btnSetProperties.Click

        'Delcarations
        Dim PartName As String
        Dim entry As Object
        Dim Config As String
        Dim swConf As Configuration
        Dim swCustPropMgr As CustomPropertyManager

        'Set Name and Value
        PartName = GetCurrFileName()
        ' The extension is appended to what GetCurrFileName returns.
        PartName = PartName & ".SLDPRT"

        If rbAddThisConfiguration.Checked = True Then

            'Add Property to Configuration
            swConf = swModelDoc.GetActiveConfiguration()
            swCustPropMgr = swConf.CustomPropertyManager()
            Config = swConf.Name
            swCustPropMgr.Add3(PropertyName, swCustomInfoType_e.swCustomInfoText, quote & EquatationName & "@" & Config & "@" & PartName & quote, swCustomPropertyAddOption_e.swCustomPropertyReplaceValue)
            MessageBox.Show(msgtext(6), Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)

        ElseIf rbAddAllConfigurations.Checked = True Then

            'Add Property to All Configuration
            Dim ConfNames As Object
            ConfNames = swModelDoc.GetConfigurationNames()
            ' Each configuration gets its own name in the value, so each reference points at the
            ' equation in that configuration.
            For Each entry In ConfNames

                'Add PriceInfo with actual Config.Name
                swConf = swModelDoc.GetConfigurationByName(entry)
                swCustPropMgr = swConf.CustomPropertyManager

                'Set PartName on Costings
                swCustPropMgr.Add3(PropertyName, swCustomInfoType_e.swCustomInfoText, quote & EquatationName & "@" & entry & "@" & PartName & quote, swCustomPropertyAddOption_e.swCustomPropertyReplaceValue)
            Next

            MessageBox.Show(msgtext(7), Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            ' Reached only when neither configuration button is checked.
            MessageBox.Show(msgtext(8), Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If

    End Sub

    ''' <summary>
    ''' Deletes the property from the active configuration or from every configuration, and also
    ''' deletes the marker equations when the combined box is ticked. With neither box ticked it
    ''' only warns.
    ''' </summary>
    Private Sub btnDelPriceInfo_Click(sender As Object, e As EventArgs) Handles btnDelPriceInfo.Click

        'Declarations
        Dim PartName As String

        Dim swConf As Configuration
        Dim swCustPropMgr As CustomPropertyManager

        'Set Name and Value
        PartName = GetCurrFileName()
        PartName = PartName & ".SLDPRT"

        If chkDelEquAndProp.Checked = False And chkDelProp.Checked = False Then
            MessageBox.Show(msgtext(9), Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        ' In the combined case the scope buttons were forced to all configurations, and
        ' DeleteEquatation itself clears the flag and disables the groups, so no re-read follows.
        If chkDelEquAndProp.Checked = True Then
            If rbDelFromAllConfigurations.Checked Then
                DeletePropertyFromAllConfigurations()
            ElseIf rbDelFromThisConfiguration.Checked Then
                'Add Property to Configuration
                swConf = swModelDoc.GetActiveConfiguration()
                swCustPropMgr = swConf.CustomPropertyManager()
                Dim Config As String = swConf.Name
                swCustPropMgr.Delete2(PropertyName)
            End If
            DeleteEquatation()
            MessageBox.Show(msgtext(10), Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        ElseIf chkDelEquAndProp.Checked = False And chkDelProp.Checked = True Then
            'Add Property to All Configuration
            If rbDelFromAllConfigurations.Checked Then
                DeletePropertyFromAllConfigurations()
                MessageBox.Show(msgtext(11), Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            ElseIf rbDelFromThisConfiguration.Checked Then
                'Add Property to Configuration
                swConf = swModelDoc.GetActiveConfiguration()
                swCustPropMgr = swConf.CustomPropertyManager()
                Dim Config As String = swConf.Name
                swCustPropMgr.Delete2(PropertyName)
                MessageBox.Show(msgtext(12), Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
            ' Only the property was removed, so the equation is read again to refresh the fields
            ' and the enabled state.
            Call GetCostingsValuesFromPart()                                            'Update Displayed Data
            Call CheckEquatationExistStatus()                                           'Update Form State
        End If

    End Sub

    ''' <summary>
    ''' Removes the price property from every configuration, looking each one up by name; used both
    ''' when the pricing mode changes and when price information is deleted.
    ''' </summary>
    Private Sub DeletePropertyFromAllConfigurations()
        Dim ConfNames As Object
        Dim Config As String
        Dim swConf As Configuration
        Dim swCustPropMgr As CustomPropertyManager

        'Add Property to All Configuration
        ConfNames = swModelDoc.GetConfigurationNames()
        For Each entry In ConfNames
            Config = entry

            'Add PriceInfo with actual Config.Name
            swConf = swModelDoc.GetConfigurationByName(Config)
            swCustPropMgr = swConf.CustomPropertyManager()

            swCustPropMgr.Delete2(PropertyName)
        Next
    End Sub

    ''' <summary>
    ''' The box is read-only, so its text changes only through selection handling, the load read and
    ''' SetCheckState.
    ''' </summary>
    Private Sub txtSelectedDimension_TextChanged(sender As Object, e As EventArgs) Handles txtSelectedDimension.TextChanged
        'Intentionally no Action
    End Sub

    ''' <summary>
    ''' Checking the toggle unlocks the currency box; unchecking it commits the text.
    ''' </summary>
    Private Sub tglCurrencyUnitLock_CheckedChanged(sender As Object, e As EventArgs) Handles tglCurrencyUnitLock.CheckedChanged
        SetPriceUnitEditationState()
    End Sub

    Private Sub SetPriceUnitEditationState()
        If tglCurrencyUnitLock.Checked = True Then
            txtCurrencyUnit.Enabled = True
        Else
            txtCurrencyUnit.Enabled = False

            'Get User Input and Trim any whitespaces
            CurrencyUnit = txtCurrencyUnit.Text

            ' A blank or whitespace-only entry reverts to EUR, matching the load default.
            If Trim(CurrencyUnit) = "" Then
                CurrencyUnit = "EUR"
                txtCurrencyUnit.Text = CurrencyUnit
            End If

            ' Labels are rebuilt the same way as on load, so the new currency shows at once.
            lblXPerUnit.Text = CurrencyUnit + " / " & ReadFromLanguageFile(Me.Name, "*4904")
            lblXPerLength.Text = CurrencyUnit + " / "
            lblXPerWeigth.Text = CurrencyUnit + " / "

            'Write to the user settings for this Form
            WriteSingleUserSettings("frmPartCostings", "CurrencyUnit", txtCurrencyUnit.Text)
            ' Also stored under the assembly costing form's name, so both forms share the
            ' currency.
            WriteSingleUserSettings("frmASMCostings", "CurrencyUnit", txtCurrencyUnit.Text)

        End If
    End Sub

End Class
