' Lets the user browse the active assembly's component tree, coloured by pricing state, and attach
' prices to its parts and subassemblies. A part's price lives in an equation whose name starts
' with SWXHelper-Costings. The suffix PPU, PPL or PPW means price per unit, per length of a picked
' dimension, or per weight from sw-mass, and the SWXHelper-Price custom property can reference
' that equation. An assembly instead carries its own SWXHelper-Price plus
' SWXHelper-IgnoreChildPrice set to "1". Selecting a tree node sets CurrentChildModelDoc, which
' every button handler then reads and writes; after a change the handlers save, rebuild the tree
' and reselect the node by its text.
Option Compare Text

Imports System.IO
Imports SolidWorks.Interop.sldworks
Imports SolidWorks.Interop.swconst
Imports System.Runtime.InteropServices

''' <summary>
''' The handlers share their state through fields rather than parameters. CurrentChildModelDoc,
''' EquatationName and EquatationExist describe the selected node, so a node selection has to have
''' run before any pricing button does its work.
''' </summary>
Public Class frmASMCostings
    Public PropertyFormPanel As New Form
    Private WithEvents swEventPart As PartDoc
    ''' <summary>
    ''' Assigned the top-level document only while the dimension text box has the focus. Its
    ''' NewSelectionNotify event is attached and removed by hand through SelectionHandler, not
    ''' through a Handles clause.
    ''' </summary>
    Private WithEvents swEventAssembly As AssemblyDoc
    ''' <summary>
    ''' Document of the node selected in the tree, set by FindMyFileInTree or
    ''' TraverseToFindComponent. It is the target of every read, write, save and rebuild in the
    ''' pricing handlers, and it is the top-level document itself when the root node is chosen.
    ''' </summary>
    Dim CurrentChildModelDoc As ModelDoc2
    Dim CurrentChildComp As Component2
    ''' <summary>
    ''' Refreshed on each node selection: the document-level manager here and, in swCustPropMgrConf,
    ''' the one for the configuration named at that time.
    ''' </summary>
    Dim swCustPropMgrMain As CustomPropertyManager
    Dim swCustPropMgrConf As CustomPropertyManager
    Dim OptionText(6) As String
    ''' <summary>
    ''' SetFormLanguage fills entries 0 to 18 from the language file; the message boxes pick their
    ''' text by index.
    ''' </summary>
    Dim msgtext(99) As String
    Dim MainDataTableData As DataTable
    Dim ConfDataTableData As DataTable
    Dim blnSomeThingChanged As Boolean
    Dim previousSelectedNode As TreeNode
    'Selection Handles
    Dim swSelMgr As SelectionMgr
    ''' <summary>
    ''' Selection type that HandleSelection accepts, so only a picked dimension fills the text box.
    ''' </summary>
    Dim swSelFilter As Integer = swSelectType_e.swSelDIMENSIONS
    'Units preparation
    Dim LengthUnitList As New List(Of String)
    Dim WeightUnitList As New List(Of String)
    ''' <summary>
    ''' The document's linear unit as the integer preference swUnitsLinear. The unit tables below
    ''' handle 0 to 10, named by their inline comments from millimeter to microinch.
    ''' </summary>
    Dim DocLengthUnitInt As Integer
    Dim FormLengthUnit As String
    ''' <summary>
    ''' The document's mass unit preference; the weight tables handle 1 to 4 (milligram, gram,
    ''' kilogram, pound per their comments).
    ''' </summary>
    Dim DocWeightUnitInt As Integer
    Dim MyDimensionName As String
    ''' <summary>
    ''' The dimension display toggle as it was when the text box got the focus, so LostFocus can put
    ''' it back.
    ''' </summary>
    Dim UserToggleValue As Boolean
    ''' <summary>
    ''' Set by GetCostingsValuesFromPart when a pricing equation is found;
    ''' CheckEquatationExistStatus turns it into the enabled state of the property and removal
    ''' groups.
    ''' </summary>
    Dim EquatationExist As Boolean
    ''' <summary>
    ''' Full name of the found equation, such as SWXHelper-Costings-PPU, or empty when there is
    ''' none. DeletePricingProperties compares it with the chosen mode, and btnSetProperties writes
    ''' it into the property value.
    ''' </summary>
    Dim EquatationName As String
    ''' <summary>
    ''' A single double-quote character; equation names, dimension names and sw-mass have to be
    ''' quoted inside equation strings.
    ''' </summary>
    Const quote As String = """"
    Const PropertyName As String = "SWXHelper-Price"
    ''' <summary>
    ''' When this property is "1" on an assembly configuration, its own SWXHelper-Price replaces the
    ''' sum of its children, and both tree walks stop descending at that assembly.
    ''' </summary>
    Const PropertyIgnoreChildState As String = "SWXHelper-IgnoreChildPrice"
    ''' <summary>
    ''' A Double, so writing it into txtCalculatedPrice formats it with the current culture's
    ''' decimal separator.
    ''' </summary>
    Dim CalculatedPrice As Double
    ''' <summary>
    ''' Currency text shown before " / " on the price labels. It is read from the user settings at
    ''' load, falls back to EUR when empty, and is changed by SetPriceUnitEditationState.
    ''' </summary>
    Dim CurrencyUnit As String

    Public Sub New()
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        ' The focus events start and stop listening to model selections; see
        ' txtSelectedDimension_GotFocus.
        AddHandler txtSelectedDimension.GotFocus, AddressOf txtSelectedDimension_GotFocus
        AddHandler txtSelectedDimension.LostFocus, AddressOf txtSelectedDimension_LostFocus
    End Sub

    Private Sub btnEnd_Click(sender As Object, e As EventArgs) Handles btnEnd.Click
        GlobalCloseRoutine()
    End Sub

    Private Sub btnBackToMenu_Click(sender As Object, e As EventArgs) Handles btnBackToMenu.Click
        ' Hides this form and shows the assembly menu modally; this form is disposed only once
        ' that menu has closed.
        Me.Hide()
        Dim assemblyMenu As New frmAssembly
        assemblyMenu.ShowDialog()
        Dispose()
    End Sub

    ''' <summary>
    ''' Both groups are enabled only when the selected part has a pricing equation, as last reported
    ''' by GetCostingsValuesFromPart.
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

    ''' <summary>
    ''' Replaces every comma with a dot, so a number turned into text under a comma-decimal culture
    ''' fits the equation syntax; for example 0,0254 becomes 0.0254. myValue is untyped, so a Double
    ''' or Decimal passed in is first converted to text with the current culture.
    ''' </summary>
    Private Function ChangeCommas(myValue) As String
        'Übersetzt Kommazahlen ins us-Format. 
        'Versetzt Punkt und Komma
        Dim result As String
        result = Replace(myValue, ",", ".", Compare:=vbTextCompare)
        ChangeCommas = result
    End Function

    Private Sub DeleteEquatation(swModel As ModelDoc2)
        'Löscht gefundene SWXHelper Gleichungen
        Dim EquMgr As EquationMgr
        EquMgr = swModel.GetEquationMgr()

        For I = EquMgr.GetCount - 1 To 0 Step -1
            If EquMgr.Equation(I).Contains("SWXHelper-Costings") Then
                EquMgr.Delete(I)
            End If
        Next
        ' Re-evaluates the remaining equations, then rebuilds CurrentChildModelDoc, which is the
        ' document both callers pass in.
        EquMgr.EvaluateAll()
        CurrentChildModelDoc.Rebuild(swRebuildOptions_e.swForceRebuildAll)
    End Sub

    ''' <summary>
    ''' Removes the pricing equations the same way as DeleteEquatation, then deletes SWXHelper-Price
    ''' from the active configuration only and logs which of the three Delete2 outcomes occurred.
    ''' </summary>
    Private Sub RemoveAllPricingInformations()
        Dim EquMgr As EquationMgr

        EquMgr = CurrentChildModelDoc.GetEquationMgr

        For I = EquMgr.GetCount - 1 To 0 Step -1
            If EquMgr.Equation(I).Contains("SWXHelper-Costings") Then
                EquMgr.Delete(I)
            End If
        Next

        Dim MPropName As Integer
        MPropName = CType(CurrentChildModelDoc.GetActiveConfiguration, Configuration).CustomPropertyManager.Delete2(PropertyName)

        If MPropName = swCustomInfoDeleteResult_e.swCustomInfoDeleteResult_OK Then
            LogMessage("PartCostings: Property deleted succesfully", "")
        ElseIf MPropName = swCustomInfoDeleteResult_e.swCustomInfoDeleteResult_NotPresent Then
            LogMessage("PartCostings: Property doesnt exist", "")
        Else
            LogMessage("PartCostings: Property cant delete", "")
        End If
        swModelDoc.ForceRebuild3(True)

    End Sub

    ''' <summary>
    ''' Returns the factor that turns the document's mass value into the unit chosen in
    ''' cbWeightUnit, and btnGenerateEquation multiplies sw-mass by it. For example, a document in
    ''' grams (2) with Kg chosen gives 0.001, so a 250 g part becomes 0.25 before the price per Kg
    ''' is applied. Factors are written with a dot, so they go into the equation unchanged.
    ''' </summary>
    Private Function GetWeightUnitConversionFactor() As String
        'Einheiten im Solidworks dokument abfragen
        'Einheiten und Werte vergleichen und korrekten Faktor berechnen
        Dim ConvertationFactor As String

        ' Also refreshes DocWeightUnitInt, which SetWeightUnit and GetDocumentUnits read in the
        ' same way.
        DocWeightUnitInt = CurrentChildModelDoc.Extension.GetUserPreferenceInteger(swUserPreferenceIntegerValue_e.swUnitsMassPropMass, swUserPreferenceOption_e.swDetailingNoOptionSpecified)

        Select Case DocWeightUnitInt

            Case 1 'doc unit = Milligramm
                ' Option Compare Text makes these matches case-insensitive, so "kg" would also
                ' reach the "Kg" case.
                Select Case cbWeightUnit.Text
                    Case "g"
                        ConvertationFactor = "0.001"
                    Case "Kg"
                        ConvertationFactor = "0.000001"
                    Case "lb"
                        ConvertationFactor = "0.0000022"
                End Select

            Case 2 'doc unit = Gramm
                Select Case cbWeightUnit.Text
                    Case "g"
                        ConvertationFactor = "1"
                    Case "Kg"
                        ConvertationFactor = "0.001"
                    Case "lb"
                        ConvertationFactor = "0.0022046226"
                End Select

            Case 3 'doc unit = Kilogramm
                Select Case cbWeightUnit.Text
                    Case "g"
                        ConvertationFactor = "1000"
                    Case "Kg"
                        ConvertationFactor = "1"
                    Case "lb"
                        ConvertationFactor = "2.2046223"
                End Select

            Case 4 'doc unit = Pfund
                Select Case cbWeightUnit.Text
                    Case "g"
                        ConvertationFactor = "453.5923"
                    Case "Kg"
                        ConvertationFactor = "0.4535923"
                    Case "lb"
                        ConvertationFactor = "1"
                End Select
        End Select
        ' Returns Nothing when the document unit is outside 1 to 4 or the combo text matches none
        ' of the three units.
        Return ConvertationFactor
    End Function

    ''' <summary>
    ''' Inverse of GetLengthUnitConversionFactor. Given the factor read back from a PPL equation, it
    ''' selects the form unit that produced that factor for the document's current unit. The match
    ''' is on text, so the factor must be spelled exactly as it was written. For example, a document
    ''' in mm (0) with the factor "0.1" selects cm. A factor with no match leaves the combo as it
    ''' is.
    ''' </summary>
    Private Sub SetLengthUnit(FoundValue As String)

        DocLengthUnitInt = CurrentChildModelDoc.Extension.GetUserPreferenceInteger(swUserPreferenceIntegerValue_e.swUnitsLinear, swUserPreferenceOption_e.swDetailingNoOptionSpecified)

        ' Each branch lists the four factors GetLengthUnitConversionFactor produces for that
        ' document unit, in the order mm, cm, m, inch.
        If DocLengthUnitInt = 0 Then
            If FoundValue = "1" Then
                cbLengthUnit.SelectedItem = "mm"
            ElseIf FoundValue = "0.1" Then
                cbLengthUnit.SelectedItem = "cm"
            ElseIf FoundValue = "0.001" Then
                cbLengthUnit.SelectedItem = "m"
            ElseIf FoundValue = "0.0393700787" Then
                cbLengthUnit.SelectedItem = "inch"
            End If
        ElseIf DocLengthUnitInt = 1 Then

            If FoundValue = "10" Then
                cbLengthUnit.SelectedItem = "mm"
            ElseIf FoundValue = "1" Then
                cbLengthUnit.SelectedItem = "cm"
            ElseIf FoundValue = "0.01" Then
                cbLengthUnit.SelectedItem = "m"
            ElseIf FoundValue = "0.393700787" Then
                cbLengthUnit.SelectedItem = "inch"
            End If

        ElseIf DocLengthUnitInt = 2 Then
            If FoundValue = "1000" Then
                cbLengthUnit.SelectedItem = "mm"
            ElseIf FoundValue = "100" Then
                cbLengthUnit.SelectedItem = "cm"
            ElseIf FoundValue = "1" Then
                cbLengthUnit.SelectedItem = "m"
            ElseIf FoundValue = "39.3700787" Then
                cbLengthUnit.SelectedItem = "inch"
            End If

        ElseIf DocLengthUnitInt = 3 Then
            If FoundValue = "25.4" Then
                cbLengthUnit.SelectedItem = "mm"
            ElseIf FoundValue = "2.54" Then
                cbLengthUnit.SelectedItem = "cm"
            ElseIf FoundValue = "0.0254" Then
                cbLengthUnit.SelectedItem = "m"
            ElseIf FoundValue = "1" Then
                cbLengthUnit.SelectedItem = "inch"
            End If

        ElseIf DocLengthUnitInt = 4 Then
            If FoundValue = "304.8" Then
                cbLengthUnit.SelectedItem = "mm"
            ElseIf FoundValue = "30.48" Then
                cbLengthUnit.SelectedItem = "cm"
            ElseIf FoundValue = "0.3048" Then
                cbLengthUnit.SelectedItem = "m"
            ElseIf FoundValue = "12" Then
                cbLengthUnit.SelectedItem = "inch"
            End If

        ElseIf DocLengthUnitInt = 5 Then
            ' A feet & inches document uses the same factors as an inch document, as in case 5 of
            ' GetLengthUnitConversionFactor.
            If FoundValue = "25.4" Then
                cbLengthUnit.SelectedItem = "mm"
            ElseIf FoundValue = "2.54" Then
                cbLengthUnit.SelectedItem = "cm"
            ElseIf FoundValue = "0.0254" Then
                cbLengthUnit.SelectedItem = "m"
            ElseIf FoundValue = "1" Then
                cbLengthUnit.SelectedItem = "inch"
            End If

        ElseIf DocLengthUnitInt = 6 Then
            ' Decimal values print in fixed-point form, such as 0.0000001, where a Double would
            ' print 1E-07. ChangeCommas then removes a culture's comma, so the text equals what
            ' btnGenerateEquation wrote for an Angstrom document.
            If FoundValue = ChangeCommas(CDec(1 * 10 ^ -7)) Then
                cbLengthUnit.SelectedItem = "mm"
            ElseIf FoundValue = ChangeCommas(CDec(1 * 10 ^ -8)) Then
                cbLengthUnit.SelectedItem = "cm"
            ElseIf FoundValue = ChangeCommas(CDec(1 * 10 ^ -10)) Then
                cbLengthUnit.SelectedItem = "m"
            ElseIf FoundValue = ChangeCommas(CDec(3.937007874 * 10 ^ -9)) Then
                cbLengthUnit.SelectedItem = "inch"
            End If

        ElseIf DocLengthUnitInt = 7 Then
            ' These literals already use dots, so ChangeCommas leaves them unchanged.
            If FoundValue = ChangeCommas("0.000001") Then
                cbLengthUnit.SelectedItem = "mm"
            ElseIf FoundValue = ChangeCommas("0.0000001") Then
                cbLengthUnit.SelectedItem = "cm"
            ElseIf FoundValue = ChangeCommas("0.000000001") Then
                cbLengthUnit.SelectedItem = "m"
            ElseIf FoundValue = ChangeCommas("0.00000003937007874") Then
                cbLengthUnit.SelectedItem = "inch"
            End If

        ElseIf DocLengthUnitInt = 8 Then
            If FoundValue = ChangeCommas(CDec(1 * 10 ^ -3)) Then
                cbLengthUnit.SelectedItem = "mm"
            ElseIf FoundValue = ChangeCommas(CDec(1 * 10 ^ -4)) Then
                cbLengthUnit.SelectedItem = "cm"
            ElseIf FoundValue = ChangeCommas(CDec(1 * 10 ^ -6)) Then
                cbLengthUnit.SelectedItem = "m"
            ElseIf FoundValue = ChangeCommas("0.00003937007874") Then
                cbLengthUnit.SelectedItem = "inch"
            End If
        ElseIf DocLengthUnitInt = 9 Then
            If FoundValue = "0.0254" Then
                cbLengthUnit.SelectedItem = "mm"
            ElseIf FoundValue = "0.00254" Then
                cbLengthUnit.SelectedItem = "cm"
            ElseIf FoundValue = "0.0000254" Then
                cbLengthUnit.SelectedItem = "m"
            ElseIf FoundValue = "0.001" Then
                cbLengthUnit.SelectedItem = "inch"
            End If
        ElseIf DocLengthUnitInt = 10 Then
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
            ' A document unit outside 0 to 10 only shows msgtext(0); the combo keeps its current
            ' item.
            MessageBox.Show(msgtext(0), Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub

    ''' <summary>
    ''' Inverse of GetWeightUnitConversionFactor for PPW equations. It maps the factor text back to
    ''' g, Kg or lb for document units 1 to 4. For example, a gram document (2) with the factor
    ''' "0.0022046226" selects lb; any other document unit shows msgtext(3).
    ''' </summary>
    Private Sub SetWeightUnit(FoundValue As String)

        DocWeightUnitInt = CurrentChildModelDoc.Extension.GetUserPreferenceInteger(swUserPreferenceIntegerValue_e.swUnitsMassPropMass, swUserPreferenceOption_e.swDetailingNoOptionSpecified)

        If DocWeightUnitInt = 1 Then
            ' For milligrams the factors are built as Decimals, so they print in fixed-point form
            ' (0.001, 0.000001, 0.0000022) like the strings GetWeightUnitConversionFactor returns.
            If FoundValue = ChangeCommas(CDec(1 * 10 ^ -3)) Then
                cbWeightUnit.SelectedItem = "g"
            ElseIf FoundValue = ChangeCommas(CDec(1 * 10 ^ -6)) Then
                cbWeightUnit.SelectedItem = "Kg"
            ElseIf FoundValue = ChangeCommas(CDec(2.2 * 10 ^ -6)) Then
                cbWeightUnit.SelectedItem = "lb"
            End If
        ElseIf DocWeightUnitInt = 2 Then
            If FoundValue = "1" Then
                cbWeightUnit.SelectedItem = "g"
            ElseIf FoundValue = ChangeCommas(CDec(1 * 10 ^ -3)) Then
                cbWeightUnit.SelectedItem = "Kg"
            ElseIf FoundValue = "0.0022046226" Then
                cbWeightUnit.SelectedItem = "lb"
            End If
        ElseIf DocWeightUnitInt = 3 Then
            If FoundValue = "1000" Then
                cbWeightUnit.SelectedItem = "g"
            ElseIf FoundValue = "1" Then
                cbWeightUnit.SelectedItem = "Kg"
            ElseIf FoundValue = "2.2046223" Then
                cbWeightUnit.SelectedItem = "lb"
            End If
        ElseIf DocWeightUnitInt = 4 Then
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
    ''' Returns the factor that converts the document's length unit into the unit in cbLengthUnit
    ''' for the PPL equation, where price = dimension × factor × price per unit. For example, a mm
    ''' document (0) with m chosen gives 0.001, so a 1500 mm dimension at 2 per m costs 1500 × 0.001
    ''' × 2 = 3. It also stores DocLengthUnitInt and FormLengthUnit.
    ''' </summary>
    Private Function GetLengthUnitConversionFactor() As String

        'Einheiten im Solidworksdokument abfragen
        'Einheiten und Werte vergleichen und korrekten Faktor berechen
        Dim ConvertationFactor As String
        DocLengthUnitInt = CurrentChildModelDoc.Extension.GetUserPreferenceInteger(swUserPreferenceIntegerValue_e.swUnitsLinear, swUserPreferenceOption_e.swDetailingNoOptionSpecified)
        FormLengthUnit = cbLengthUnit.Text

        Select Case DocLengthUnitInt
            Case 0  'DocUnit = Millimeter
                Select Case FormLengthUnit
                    Case "mm"
                        ConvertationFactor = 1
                    Case "cm"
                        ' Numeric literals are converted to String here with the current culture,
                        ' so 0.1 can come out as 0,1; btnGenerateEquation therefore passes the
                        ' result through ChangeCommas.
                        ConvertationFactor = 0.1
                    Case "m"
                        ConvertationFactor = 0.001
                    Case "inch"
                        ConvertationFactor = 0.0393700787
                End Select
            Case 1 'DocUnit = Centimeter
                Select Case FormLengthUnit
                    Case "mm"
                        ConvertationFactor = 10
                    Case "cm"
                        ConvertationFactor = 1
                    Case "m"
                        ConvertationFactor = 0.01
                    Case "inch"
                        ConvertationFactor = 0.393700787
                End Select
            Case 2 'DocUnit = Meter
                Select Case FormLengthUnit
                    Case "mm"
                        ConvertationFactor = 1000
                    Case "cm"
                        ConvertationFactor = 100
                    Case "m"
                        ConvertationFactor = 1
                    Case "inch"
                        ConvertationFactor = 39.3700787
                End Select
            Case 3 'DocUnit = Inch
                Select Case FormLengthUnit
                    Case "mm"
                        ConvertationFactor = 25.4
                    Case "cm"
                        ConvertationFactor = 2.54
                    Case "m"
                        ConvertationFactor = 0.0254
                    Case "inch"
                        ConvertationFactor = 1
                End Select
            Case 4 'DocUnit = Foot
                Select Case FormLengthUnit
                    Case "mm"
                        ConvertationFactor = 304.8
                    Case "cm"
                        ConvertationFactor = 30.48
                    Case "m"
                        ConvertationFactor = 0.3048
                    Case "inch"
                        ConvertationFactor = 12
                End Select
            Case 5 'DocUnit = Feet & Inches
                Select Case FormLengthUnit
                    Case "mm"
                        ' Feet & inches takes the inch factors, matching case 5 of SetLengthUnit.
                        ConvertationFactor = 25.4
                    Case "cm"
                        ConvertationFactor = 2.54
                    Case "m"
                        ConvertationFactor = 0.0254
                    Case "inch"
                        ConvertationFactor = 1
                End Select
            Case 6 'DocUnit = Angstrom
                Select Case FormLengthUnit
                    Case "mm"
                        ' CDec keeps the tiny factors in fixed-point text instead of exponent
                        ' form, so the text equals what SetLengthUnit compares against.
                        ConvertationFactor = CDec(1 * 10 ^ -7)
                    Case "cm"
                        ConvertationFactor = CDec(1 * 10 ^ -8)
                    Case "m"
                        ConvertationFactor = CDec(1 * 10 ^ -10)
                    Case "inch"
                        ConvertationFactor = CDec(3.937007874 * 10 ^ -9)
                End Select
            Case 7 'DocUnit = Nanometer
                Select Case FormLengthUnit
                    Case "mm"
                        ConvertationFactor = CDec(1 * 10 ^ -6)
                    Case "cm"
                        ConvertationFactor = CDec(1 * 10 ^ -7)
                    Case "m"
                        ConvertationFactor = CDec(1 * 10 ^ -9)
                    Case "inch"
                        ConvertationFactor = CDec(3.937007874 * 10 ^ -8)
                End Select
            Case 8 'DocUnit = Micron
                Select Case FormLengthUnit
                    Case "mm"
                        ConvertationFactor = CDec(1 * 10 ^ -3)
                    Case "cm"
                        ConvertationFactor = CDec(1 * 10 ^ -4)
                    Case "m"
                        ConvertationFactor = CDec(1 * 10 ^ -6)
                    Case "inch"
                        ConvertationFactor = CDec(3.937007874 * 10 ^ -5)
                End Select
            Case 9 'DocUnit = Mil
                Select Case FormLengthUnit
                    Case "mm"
                        ConvertationFactor = 0.0254
                    Case "cm"
                        ConvertationFactor = 0.00254
                    Case "m"
                        ConvertationFactor = 0.0000254
                    Case "inch"
                        ConvertationFactor = 0.001
                End Select
            Case 10 'DocUnit = Microinch
                Select Case FormLengthUnit
                    Case "mm"
                        ConvertationFactor = CDec(2.54 * 10 ^ -5)
                    Case "cm"
                        ConvertationFactor = CDec(2.54 * 10 ^ -6)
                    Case "m"
                        ConvertationFactor = CDec(2.54 * 10 ^ -8)
                    Case "inch"
                        ConvertationFactor = CDec(1 * 10 ^ -6)
                End Select
        End Select
        ' Returns Nothing when the document unit is outside 0 to 10 or the combo text matches none
        ' of the four units.
        Return ConvertationFactor

    End Function

    ''' <summary>
    ''' Removes both SWXHelper-Price and SWXHelper-IgnoreChildPrice from every configuration of
    ''' CurrentChildModelDoc. The Delete2 results are ignored, so a configuration that lacks either
    ''' property does not stop the loop.
    ''' </summary>
    Private Sub DeletePropertyFromAllConfigurations()
        Dim CustomPropertyManager As CustomPropertyManager
        Dim Configs As Object
        Dim Config As Object
        Configs = CurrentChildModelDoc.GetConfigurationNames

        For Each Config In Configs

            CustomPropertyManager = CType(CurrentChildModelDoc.GetConfigurationByName(Config), Configuration).CustomPropertyManager
            CustomPropertyManager.Delete2(PropertyName)
            CustomPropertyManager.Delete2(PropertyIgnoreChildState)
        Next
    End Sub

    ''' <summary>
    ''' Selects a component of swModelDoc by its slash-separated tree path, such as sub-1/part-2,
    ''' and returns SelectByID2's success flag. The assembly title up to its first dot becomes the
    ''' root name that ConvertToSelectByIDString appends after the first "@". For example, a title
    ''' A.B.SLDASM becomes A.
    ''' </summary>
    Public Function SelectComponentByName(ByVal assy As AssemblyDoc, ByVal name As String) As Boolean
        '-------------------------------
        Dim rootName As String
        Dim selectName As String
        '-------------------------------
        '
        'get rootname, for some special reasons ! 
        rootName = CType(assy, Object).GetTitle
        'remove extension ".sldasm"
        Dim position As Long = InStr(rootName, ".", CompareMethod.Text)
        If position > 0 Then
            rootName = Strings.Left(rootName, position - 1)
        End If

        'define name string for SelectByID2 
        selectName = ConvertToSelectByIDString(rootName, name)
        SelectComponentByName = swModelDoc.Extension.SelectByID2(selectName, "COMPONENT", 0, 0, 0, False, 0, Nothing, 0)

    End Function

    ''' <summary>
    ''' Builds the SelectByID2 name by tagging each path segment with the component that contains
    ''' it. Tracing rootName Top and name sub-1/part-2: the first segment gives sub-1@Top and str
    ''' becomes sub (the text before the last dash); then part-2@sub follows, giving
    ''' sub-1@Top/part-2@sub. Every segment needs a dash, because without one Strings.Left receives
    ''' length -1 and throws.
    ''' </summary>
    Private Function ConvertToSelectByIDString(ByVal rootName As String, ByVal name As String) As String
        ' example for parameters 
        ' structure name  = name/part-1/disc-1 ; 
        '                   name is the compenent in the root component assembly of the document called  
        ' selname = name/part<x>/disc<1> + "@rootname"
        ' if there is no configuartion part<x> it means the references configuration  
        Dim result As Object
        Dim str As String
        '
        ' example part-1/part-asm5-1/disc-1 
        ' convert to : part<name of the configuration for part-1 > + "/" + part-asm-5<name of the configuration of part-asm-5-1 > + "/disc-1" 
        '
        ' the parameter name contains the full path and component names according to the tree structure    
        result = Split(name, "/", -1, CompareMethod.Text)
        'array(0) contains the name of the rootcomponent --> which is the rootname of the document 
        str = rootName
        'loop over all string-parts
        For i = 0 To UBound(result)
            'cut  part-asm-1-1 into part-asm-1 and 1 : 1= configuration part-asm-1
            'split by searching the last occurrence of "-" and get the preceding string of it 
            Dim subitem As String = CStr(result(i))
            ' The function name doubles as the accumulator. It starts as Nothing, which VB treats
            ' as equal to an empty string, so no slash comes before the first segment.
            If ConvertToSelectByIDString <> "" Then ConvertToSelectByIDString = ConvertToSelectByIDString & "/"
            ConvertToSelectByIDString = ConvertToSelectByIDString & subitem & "@" & str
            ' load new str
            str = Strings.Left(subitem, InStrRev(subitem, "-", -1, CompareMethod.Text) - 1)
        Next
        Return ConvertToSelectByIDString
    End Function

    ''' <summary>
    ''' Kept in a field so that RemoveHandler in LostFocus receives the same delegate instance that
    ''' GotFocus added. A fresh lambda would not compare equal, and the handler would stay attached.
    ''' </summary>
    Dim SelectionHandler As AssemblyDoc.DAssemblyDocEvents_NewSelectionNotifyEventHandler = Sub() swEventAssembly_NewSelectionNotify()
    ''' <summary>
    ''' While the dimension box has the focus, a dimension picked in the model lands in it; the
    ''' dimensions are shown for the pick and the user's toggle is restored afterwards.
    ''' </summary>
    Private Sub txtSelectedDimension_GotFocus(sender As Object, e As EventArgs)
        ' The top-level document is the source of selection events, even when the part being
        ' priced lies deeper in the tree.
        swEventAssembly = swModelDoc
        AddHandler swEventAssembly.NewSelectionNotify, SelectionHandler
        UserToggleValue = swModelDoc.GetUserPreferenceToggle(swUserPreferenceToggle_e.swDisplayFeatureDimensions)
        swModelDoc.SetUserPreferenceToggle(swUserPreferenceToggle_e.swDisplayFeatureDimensions, True)
    End Sub

    Private Sub txtSelectedDimension_LostFocus(sender As Object, e As EventArgs)
        RemoveHandler swEventAssembly.NewSelectionNotify, SelectionHandler
        swModelDoc.SetUserPreferenceToggle(swUserPreferenceToggle_e.swDisplayFeatureDimensions, UserToggleValue)
    End Sub

    ''' <summary>
    ''' Runs for each new selection while the text box has the focus. It reads the selection manager
    ''' fresh each time, fills the text box and brings this application to the front. The Long
    ''' result is never assigned, so it returns 0.
    ''' </summary>
    Private Function swEventAssembly_NewSelectionNotify() As Long
        swSelMgr = swModelDoc.SelectionManager
        HandleSelection()
        MyApplicationToFront()
    End Function

    Private Sub HandleSelection()

        Dim swFace As Face2
        Dim swFeat As Feature
        Dim swEdge As Edge
        Dim swSketch As Sketch
        Dim swSketchSeg As SketchSegment
        Dim swRefPlane As RefPlane
        Dim swDispDim As DisplayDimension
        Dim swDimension As Dimension
        Dim swSketchPt As SketchPoint

        ' Mark -1 counts and reads selections of any mark. Only the first selected item is
        ' examined, and any other selection type leaves the text box unchanged.
        If swSelMgr.GetSelectedObjectCount2(-1) > 0 Then
            If swSelMgr.GetSelectedObjectType3(1, -1) = swSelFilter Then
                swDispDim = swSelMgr.GetSelectedObject6(1, 0)

                MyDimensionName = swDispDim.GetNameForSelection()

                ' The notification can arrive on a thread other than the form's, so the text is
                ' set through Invoke when the control requires it.
                If txtSelectedDimension.InvokeRequired Then
                    txtSelectedDimension.Invoke(Sub() txtSelectedDimension.Text = MyDimensionName)
                Else
                    txtSelectedDimension.Text = MyDimensionName
                End If

            End If
        End If

    End Sub

    ''' <summary>
    ''' Builds the image list that tree nodes refer to by the keys "assembly" and "part", fills the
    ''' tree (which already selects a node and loads its data), then applies the stored currency
    ''' unit to every price label.
    ''' </summary>
    Private Sub frmASMCostings_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        'Send usage data in background
        Dim th As New Threading.Thread(Sub(a0) AnalyticDataSender(CStr(a0))) With {.IsBackground = True}
        th.Start(Me.Name)

        Dim myImageList As New ImageList
        'Fill ImageList
        myImageList.Images.Add("assembly", My.Resources._assembly)
        myImageList.Images.Add("part", My.Resources.part)

        tvAssemblyTree.ImageList = myImageList

        TraverseAndFillTreeView()
        'Get Currency unit from registry
        CurrencyUnit = ReadSingleUserSettings(Me.Name, "CurrencyUnit")
        'Check if nothing defined. If, set to default EUR
        If CurrencyUnit = "" Then CurrencyUnit = "EUR"
        'Set CurrencyUnit to labels on form
        lblXPerUnit.Text = CurrencyUnit & " / " & ReadFromLanguageFile(Me.Name, "*5004")
        lblXPerUnitASM1.Text = CurrencyUnit & " / " & ReadFromLanguageFile(Me.Name, "*5004")
        lblXPerUnitASM2.Text = CurrencyUnit & " / " & ReadFromLanguageFile(Me.Name, "*5004")
        ' The length and weight labels end in " / " only; the unit itself comes from the unit
        ' combo boxes.
        lblXPerLength.Text = CurrencyUnit & " / "
        lblXPerWeigth.Text = CurrencyUnit & " / "
        txtCurrencyUnit.Text = CurrencyUnit

        SetFormLanguage()
    End Sub

    ''' <summary>
    ''' Loads every caption and message from the language file under this form's name. msgtext(i)
    ''' uses key *5015 + i for 0 to 12 and *5023 + i for 13 to 18, and several controls share a key,
    ''' such as *5007 for all the all-configurations radio buttons.
    ''' </summary>
    Private Sub SetFormLanguage()
        msgtext(0) = ReadFromLanguageFile(Me.Name, "*5015")
        msgtext(1) = ReadFromLanguageFile(Me.Name, "*5016")
        msgtext(2) = ReadFromLanguageFile(Me.Name, "*5017")
        msgtext(3) = ReadFromLanguageFile(Me.Name, "*5018")
        msgtext(4) = ReadFromLanguageFile(Me.Name, "*5019")
        msgtext(5) = ReadFromLanguageFile(Me.Name, "*5020")
        msgtext(6) = ReadFromLanguageFile(Me.Name, "*5021")
        msgtext(7) = ReadFromLanguageFile(Me.Name, "*5022")
        msgtext(8) = ReadFromLanguageFile(Me.Name, "*5023")
        msgtext(9) = ReadFromLanguageFile(Me.Name, "*5024")
        msgtext(10) = ReadFromLanguageFile(Me.Name, "*5025")
        msgtext(11) = ReadFromLanguageFile(Me.Name, "*5026")
        msgtext(12) = ReadFromLanguageFile(Me.Name, "*5027")

        gbPricingOptions.Text = ReadFromLanguageFile(Me.Name, "*5000")
        rbPricePerUnit.Text = ReadFromLanguageFile(Me.Name, "*5001")
        rbPricePerLength.Text = ReadFromLanguageFile(Me.Name, "*5002")
        rbPricePerWeigth.Text = ReadFromLanguageFile(Me.Name, "*5003")
        btnGenerateEquation.Text = ReadFromLanguageFile(Me.Name, "*5000")

        gbProperties.Text = ReadFromLanguageFile(Me.Name, "*5005")
        lblCreateProp.Text = ReadFromLanguageFile(Me.Name, "*5006")
        rbAddAllConfigurations.Text = ReadFromLanguageFile(Me.Name, "*5007")
        rbAddAllConfigurationsASM.Text = ReadFromLanguageFile(Me.Name, "*5007")
        rbAddThisConfiguration.Text = ReadFromLanguageFile(Me.Name, "*5008")
        rbAddThisConfigurationASM.Text = ReadFromLanguageFile(Me.Name, "*5008")
        btnSetProperties.Text = ReadFromLanguageFile(Me.Name, "*5005")


        gbRemovePricingInfo.Text = ReadFromLanguageFile(Me.Name, "*5009")
        chkDelProp.Text = ReadFromLanguageFile(Me.Name, "*5010")
        chkDelEquAndProp.Text = ReadFromLanguageFile(Me.Name, "*5011")
        rbDelFromAllConfigurations.Text = ReadFromLanguageFile(Me.Name, "*5007")
        rbDelFromAllConfigurationsASM.Text = ReadFromLanguageFile(Me.Name, "*5007")
        rbDelFromThisConfiguration.Text = ReadFromLanguageFile(Me.Name, "*5008")
        rbDelFromThisConfigurationASM.Text = ReadFromLanguageFile(Me.Name, "*5008")
        btnDelPriceInfo.Text = ReadFromLanguageFile(Me.Name, "*5012")
        btnDelPriceInfoASM.Text = ReadFromLanguageFile(Me.Name, "*5012")

        btnBackToMenu.Text = ReadFromLanguageFile(Me.Name, "*5013")
        btnEnd.Text = ReadFromLanguageFile(Me.Name, "*5014")

        gbCurrencySettings.Text = ReadFromLanguageFile(Me.Name, "*5028")
        lblCurrencySettings.Text = ReadFromLanguageFile(Me.Name, "*5029")

        gbAddAssemblyProperties.Text = ReadFromLanguageFile(Me.Name, "*5030")
        chkOverridePrice.Text = ReadFromLanguageFile(Me.Name, "*5031")
        lblCalculatedPrice.Text = ReadFromLanguageFile(Me.Name, "*5032")
        btnASMApply.Text = ReadFromLanguageFile(Me.Name, "*5033")


        gbDelAssemblyProperties.Text = ReadFromLanguageFile(Me.Name, "*5034")
        lblDelASMPrice.Text = ReadFromLanguageFile(Me.Name, "*5035")

        msgtext(13) = ReadFromLanguageFile(Me.Name, "*5036")
        msgtext(14) = ReadFromLanguageFile(Me.Name, "*5037")
        msgtext(15) = ReadFromLanguageFile(Me.Name, "*5038")
        msgtext(16) = ReadFromLanguageFile(Me.Name, "*5039")
        msgtext(17) = ReadFromLanguageFile(Me.Name, "*5040")
        msgtext(18) = ReadFromLanguageFile(Me.Name, "*5041")

    End Sub

    ''' <summary>
    ''' Depth-first search below swComp for the child whose Name2 equals the node tag. On a hit it
    ''' makes that child current, shows the part or assembly panel, loads the child's pricing and
    ''' leaves this level. Exit Sub ends only the current call, so the parent levels keep looping
    ''' over their remaining children, but nothing changes unless another component has the same
    ''' Name2.
    ''' </summary>
    Private Sub TraverseToFindComponent(swComp As Component2, swChildCompName As String)
        Dim swChildComp As Component2
        Dim swChildren As Object
        Dim i As Long

        swChildren = swComp.GetChildren
        For i = 0 To UBound(swChildren)
            swChildComp = swChildren(i)
            If swChildCompName = swChildComp.Name2 Then
                CurrentChildModelDoc = swChildComp.GetModelDoc2
                CurrentChildComp = swChildComp
                Select Case CurrentChildModelDoc.GetType
                    Case swDocumentTypes_e.swDocPART
                        pnlPartProperties.Visible = True
                        pnlAssemblyProperties.Visible = False
                        Size = New Drawing.Size(1055, 1000)

                        ' Order matters: PrepareLists binds the unit combos before
                        ' GetCostingsValuesFromPart selects items in them, and
                        ' CheckEquatationExistStatus runs last so it sees the EquatationExist
                        ' value just found.
                        PrepareLists()
                        GetDocumentUnits()
                        GetCostingsValuesFromPart()
                        CheckEquatationExistStatus()
                    Case swDocumentTypes_e.swDocASSEMBLY
                        pnlAssemblyProperties.Visible = True
                        pnlPartProperties.Visible = False
                        pnlAssemblyProperties.Location = New Point(280 * scaleFactor, 150 * scaleFactor)

                        GetCostingsValuesFromAssembly()
                End Select
                swCustPropMgrMain = CurrentChildModelDoc.Extension.CustomPropertyManager("")
                ' Uses the configuration the component references in the assembly, which need not
                ' be the part's active one.
                swCustPropMgrConf = CurrentChildModelDoc.Extension.CustomPropertyManager(swChildComp.ReferencedConfiguration)
                Exit Sub
            Else
                TraverseToFindComponent(swChildComp, swChildCompName)
            End If
        Next
    End Sub

    Private Sub TraverseAndFillTreeView()

        Dim rootComp As Component2
        Dim rootConfig As String
        Dim rootString As String
        Dim waitform As frmWait
        'Delete all possible existing nodes
        tvAssemblyTree.Nodes.Clear()

        'Get current Model (Assembly) back
        swModelDoc = swApp.ActiveDoc

        ' With no active document, msgtext(18) is shown and the tree stays empty.
        If swModelDoc IsNot Nothing Then
            'Get RootComponent back
            rootComp = swModelDoc.ConfigurationManager.ActiveConfiguration.GetRootComponent
            rootConfig = swModelDoc.GetActiveConfiguration.Name
            ' The ?. operator keeps this line from throwing when there is no root component; that
            ' case is reported just below.
            rootString = $"{rootComp?.Name2}<{rootConfig}>"

            If rootComp Is Nothing Then
                MessageBox.Show(msgtext(17), Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                LogMessage("Cant access to RootComponent", "")
                Exit Sub
            Else
                LogMessage("Get RootComponent", "")

                waitform = New frmWait
                waitform.Show()

                tvAssemblyTree.Font = New Font(tvAssemblyTree.Font.FontFamily, "8")
                Dim mynode = tvAssemblyTree.Nodes.Add(rootString)
                mynode.Tag = rootComp.Name2
                mynode.ImageKey = "assembly"
                mynode.SelectedImageKey = mynode.ImageKey

                Dim rootCompCustomPropertyManager As CustomPropertyManager
                rootCompCustomPropertyManager = CType(swModelDoc.GetActiveConfiguration, Configuration).CustomPropertyManager
                Dim CostingsValue As String = ""
                Dim EvalCostingsValue As String = ""
                rootCompCustomPropertyManager.Get2(PropertyName, EvalCostingsValue, CostingsValue)

                Dim ChildStateValue As String = ""
                Dim UserIgnoreChildState As Boolean = False
                rootCompCustomPropertyManager.Get2(PropertyIgnoreChildState, EvalCostingsValue, ChildStateValue)

                ' Only the exact text "1" sets the flag; any other value, or a missing property,
                ' leaves the root's children listed.
                If ChildStateValue = "1" Then
                    UserIgnoreChildState = True
                Else
                    UserIgnoreChildState = False
                End If

                LogMessage("Start traverse", "")
                ' A root without children gets no child nodes.
                If rootComp.IGetChildrenCount > 0 Then
                    TraverseComponent(mynode, rootComp, UserIgnoreChildState)
                End If

                'Expand all TreeNodes
                For Each node As TreeNode In tvAssemblyTree.Nodes
                    node.Expand()
                Next
                LogMessage("TreeNode expand", "")
                waitform.Close()
                LogMessage("Waitform closed", "")
                'Activate Form
                Activate()

                'Select first Treenode
                If mynode IsNot Nothing AndAlso mynode.Nodes.Count > 0 AndAlso mynode.Nodes(0) IsNot Nothing Then
                    tvAssemblyTree.SelectedNode = mynode.Nodes(0)
                    'Start AfterSelect Event
                End If
                'Select first treenode
                tvAssemblyTree.SelectedNode = mynode
                LogMessage("First Treenode selected", "")
            End If

        Else
            MessageBox.Show(msgtext(18), Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)

        End If

    End Sub

    ''' <summary>
    ''' Adds one node per child of comp and recurses, tagging each node with the component's Name
    ''' and showing only the text after the last slash plus the configuration. Colours: green when
    ''' the active configuration has a SWXHelper-Price value, pink when it has none, and yellow,
    ''' applied last, for an assembly whose children still count.
    ''' </summary>
    Private Sub TraverseComponent(mynode As TreeNode, comp As Component2, ChildsIgnoredState As Boolean)
        Dim i As Integer
        Dim Children As Object
        Dim myMainChildren As Component2
        Dim miIsSuppressed As Integer
        Dim newChildNode As TreeNode
        Dim newComp As ModelDoc2
        Dim newCompType As Integer

        Children = comp.GetChildren

        ' When the parent passed the ignore flag, its children get no nodes and their subtrees are
        ' not visited.
        If ChildsIgnoredState = False Then

            For i = 0 To UBound(Children)
                myMainChildren = Children(i)

                miIsSuppressed = myMainChildren.GetSuppression2
                ' Fully resolved, resolved and internal-ID-mismatch children fall through and are
                ' listed; the lightweight, fully lightweight and suppressed ones jump to the next
                ' child with their whole subtree.
                Select Case miIsSuppressed
                    Case swComponentSuppressionState_e.swComponentFullyResolved 'aufgelöst
                    Case swComponentSuppressionState_e.swComponentLightweight 'leichte Darstellung
                        Continue For
                    Case swComponentSuppressionState_e.swComponentResolved 'teilweise aufgelöst
                    Case swComponentSuppressionState_e.swComponentSuppressed 'unterdrückt
                        Continue For
                    Case swComponentSuppressionState_e.swComponentFullyLightweight 'aufgelöst, leichteDarstellung
                        Continue For
                    Case swComponentSuppressionState_e.swComponentInternalIdMismatch 'interne ID abweichend
                End Select

                newChildNode = mynode.Nodes.Add(NameTransforming(myMainChildren.Name & "<" & myMainChildren.ReferencedConfiguration & ">"))
                newChildNode.Tag = myMainChildren.Name

                newComp = myMainChildren.GetModelDoc2
                If newComp IsNot Nothing Then
                    newCompType = newComp.GetType
                    ' 2 is the assembly document type; every other type, and a child without a
                    ' loaded model, gets the part icon.
                    If newCompType = 2 Then
                        newChildNode.ImageKey = "assembly"
                    Else
                        newChildNode.ImageKey = "part"
                    End If
                Else
                    newChildNode.ImageKey = "part"
                End If

                Dim swCompCustomPropertyManager As CustomPropertyManager
                swCompCustomPropertyManager = CType(newComp.GetActiveConfiguration, Configuration).CustomPropertyManager
                Dim CostingsValue As String = ""
                Dim EvalCostingsValue As String = ""
                swCompCustomPropertyManager.Get2(PropertyName, EvalCostingsValue, CostingsValue)

                Dim ActualIgnoreChildState As Boolean
                If ChildsIgnoredState = True Then
                    ActualIgnoreChildState = True
                Else
                    'Get Actualignoredstate from actual child
                    Dim ChildStateValue As String = ""
                    ' The child's own flag decides whether the recursive call below lists the
                    ' child's subtree.
                    swCompCustomPropertyManager.Get2(PropertyIgnoreChildState, EvalCostingsValue, ChildStateValue)

                    If ChildStateValue = "1" Then
                        ActualIgnoreChildState = True
                    Else
                        ActualIgnoreChildState = False
                    End If
                End If


                If CostingsValue <> "" Then
                    newChildNode.BackColor = Color.LightGreen
                Else
                    newChildNode.BackColor = Color.LightPink
                End If
                'Aktuell State is not set and Type is Assembly
                If ActualIgnoreChildState = False And newCompType = 2 Then
                    newChildNode.BackColor = Color.LightYellow
                End If

                newComp = Nothing

                TraverseComponent(newChildNode, myMainChildren, ActualIgnoreChildState)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Makes the document for the given node tag current. A tag equal to the root component's Name2
    ''' means the top-level assembly, whose pricing is read here directly. Any other tag is searched
    ''' among the root's descendants, and if nothing matches, CurrentChildModelDoc stays the
    ''' top-level document set just below.
    ''' </summary>
    Private Sub FindMyFileInTree(swChildCompName As String)

        Dim swChildComp As Component2

        swChildComp = swModelDoc.ConfigurationManager.ActiveConfiguration.GetRootComponent

        CurrentChildModelDoc = swModelDoc

        If swChildComp.Name2 = swChildCompName Then
            CurrentChildModelDoc = Nothing

            CurrentChildModelDoc = swModelDoc

            pnlAssemblyProperties.Visible = True
            pnlPartProperties.Visible = False
            pnlAssemblyProperties.Location = New Point(280 * scaleFactor, 150 * scaleFactor)
            Size = New Drawing.Size(1055, 600)

            swCustPropMgrMain = CurrentChildModelDoc.Extension.CustomPropertyManager("")
            swCustPropMgrConf = CurrentChildModelDoc.Extension.CustomPropertyManager(swApp.GetActiveConfigurationName(GetCurrFileName() & ".sldasm"))

            Dim rootCompCustomPropertyManager As CustomPropertyManager
            rootCompCustomPropertyManager = CType(CurrentChildModelDoc.GetActiveConfiguration, Configuration).CustomPropertyManager

            Dim CostingsValue As String = ""
            Dim EvalCostingsValue As String = ""
            rootCompCustomPropertyManager.Get2(PropertyName, EvalCostingsValue, CostingsValue)
            Dim ChildStateValue As String = ""
            rootCompCustomPropertyManager.Get2(PropertyIgnoreChildState, EvalCostingsValue, ChildStateValue)
            ' Same logic as GetCostingsValuesFromAssembly, applied to the top-level document. With
            ' the flag set, the stored price (blank becomes 0) goes into numCustomAssemblyPrice,
            ' so the value must convert to a Decimal. Otherwise the checkbox is cleared, and its
            ' handler resets the price box to 0 when the state changes.
            If ChildStateValue = "1" Then
                chkOverridePrice.Checked = True
                If Trim(CostingsValue) = "" Then
                    CostingsValue = 0
                End If
                numCustomAssemblyPrice.Value = CostingsValue
            Else
                chkOverridePrice.Checked = False
            End If

        Else
            TraverseToFindComponent(swChildComp, swChildCompName)
        End If

    End Sub

    ''' <summary>
    ''' Returns the text after the last slash, so sub-1/part-2&lt;Default&gt; becomes
    ''' part-2&lt;Default&gt;. A name without a slash is returned whole, because InStrRev gives 0
    ''' and Mid then starts at 1.
    ''' </summary>
    Private Function NameTransforming(ChildCompName As String)
        Return Mid(ChildCompName, InStrRev(ChildCompName, "/") + 1)
    End Function

    ''' <summary>
    ''' Loads the clicked node's document and refreshes the panels while the form is disabled and a
    ''' wait form is shown. For an assembly, it recomputes the price of all its components into
    ''' txtCalculatedPrice. Afterwards both panels are disabled, with a message, when the document
    ''' is open in its own window or was opened read-only.
    ''' </summary>
    Private Sub tvAssemblyTree_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles tvAssemblyTree.AfterSelect
        Dim swDocSpec As DocumentSpecification

        pnlAssemblyProperties.Enabled = True
        pnlPartProperties.Enabled = True

        Dim waitform As frmWait
        waitform = New frmWait
        waitform.Show()

        Me.Enabled = False
        'Color coded treenodes as backup
        If previousSelectedNode IsNot Nothing Then
            previousSelectedNode.BackColor = tvAssemblyTree.BackColor
            previousSelectedNode.ForeColor = tvAssemblyTree.ForeColor
        End If
        'SelectedImageKey set to avoid strage functionality with imagekey or imageIndex - everytime selected node is grey
        tvAssemblyTree.SelectedNode.SelectedImageKey = tvAssemblyTree.SelectedNode.ImageKey
        ' The Tag holds the component name that FindMyFileInTree looks up; it is passed as Object
        ' and converted to String.
        FindMyFileInTree(tvAssemblyTree.SelectedNode.Tag)
        If CurrentChildModelDoc.GetType = swDocumentTypes_e.swDocASSEMBLY Then
            Dim objs As Object() = CType(CurrentChildModelDoc, Object).GetComponents(True)
            Dim comp As Component2
            ' CalculatedPrice is reset for every selected assembly and accumulated by
            ' TraverseSpecificComponent, which walks the levels below each top-level component.
            CalculatedPrice = 0
            If Not objs Is Nothing Then
                For Each comp In objs

                    TraverseSpecificComponent(comp)
                Next
                ' The total is written only when the assembly has components; otherwise the box
                ' keeps its previous text.
                txtCalculatedPrice.Text = CalculatedPrice
            End If
        End If

        Me.Enabled = True

        waitform.Close()
        Activate()

        ' Index is the node's position among its siblings, so every node at position 0, the root
        ' included, skips this check.
        If IsModelOpenInOwnWindow(swApp, CurrentChildModelDoc.GetPathName) = True And tvAssemblyTree.SelectedNode.Index <> 0 Then
            MessageBox.Show(msgtext(15), Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            'Panel disablen / Bevor CurrentChildModelDoc bestimmt wurde, wird schon aufgerufen.
            pnlAssemblyProperties.Enabled = False
            pnlPartProperties.Enabled = False


            Exit Sub
        End If

        ' The read-only check applies to every node. The panels stay disabled until the next
        ' selection enables them again at the top of this handler.
        If CurrentChildModelDoc.IsOpenedReadOnly = True Then
            MessageBox.Show(msgtext(16), Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            'Panel disablen / Bevor CurrentChildModelDoc bestimmt wurde, wird schon aufgerufen.
            pnlAssemblyProperties.Enabled = False
            pnlPartProperties.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Adds the resolved price of the component's active configuration to CalculatedPrice, then
    ''' recurses into its children, unless its override flag is set: that price stands for them.
    ''' ForceResolve errors are ignored, so components that cannot be resolved are still visited.
    ''' A component without a model document adds nothing, and its children are skipped.
    ''' </summary>
    Private Sub TraverseSpecificComponent(ByVal comp As Component2)
        Try
            CType(comp, Object).ForceResolve()
        Catch ex As Exception

        End Try
        ' 1. Suche nach der Konfiguration
        Dim swModel As ModelDoc2
        swModel = comp.GetModelDoc2
        If swModel Is Nothing Then
            swModel = comp.GetModelDoc2
        End If

        Dim path As String = comp.GetPathName
        Dim CompName As String = comp.Name2

        Console.WriteLine("Komponente: " & CompName)
        Console.WriteLine("Pfad: " & path)

        If Not swModel Is Nothing Then
            ' Konfiguration nach Name suchen und auswählen
            Dim EvalCostingsValue As String = ""
            Dim CostingsValue As String = ""
            Dim _config As Configuration
            _config = swModel.GetActiveConfiguration()
            ' Get2's third argument is the resolved value, not the raw text, so a part whose
            ' property references its pricing equation contributes that equation's current result.
            ' The value comes from the model's active configuration.
            swModel.Extension.CustomPropertyManager(_config.Name).Get2(PropertyName, EvalCostingsValue, CostingsValue)

            Console.WriteLine("SWXHelper-Price: " & CostingsValue)
            If CostingsValue = "" Then
                CostingsValue = 0
            End If

            ' A blank value was replaced by 0 just above; for example, two parts priced 12.5 and 7
            ' add 19.5 to the total.
            CalculatedPrice = CalculatedPrice + ParseDoubleMitKomma(CostingsValue)

            Dim children As Object() = comp.GetChildren()
            Dim ChildStateValue As String = ""
            swModel.Extension.CustomPropertyManager(_config.Name).Get2(PropertyIgnoreChildState, EvalCostingsValue, ChildStateValue)
            ' Replacing the children with an empty array stops the walk here. A subassembly priced
            ' 100 with the flag set over parts of 30 and 40 adds 100; without the flag it adds its
            ' own value plus 70.
            If ChildStateValue = "1" Then children = {}

            ' Rekursiver Aufruf für die Kindkomponenten
            For Each childComp As Component2 In children
                TraverseSpecificComponent(childComp)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Fills the unit lists and binds them to the combo boxes. The entries must match the Case
    ''' labels of the conversion functions and the items SetLengthUnit and SetWeightUnit select.
    ''' </summary>
    Private Sub PrepareLists()

        LengthUnitList.Add("mm")
        LengthUnitList.Add("cm")
        LengthUnitList.Add("m")
        LengthUnitList.Add("inch")

        cbLengthUnit.DataSource = LengthUnitList

        WeightUnitList.Add("Kg")
        WeightUnitList.Add("g")
        WeightUnitList.Add("lb")

        cbWeightUnit.DataSource = WeightUnitList

    End Sub

    ''' <summary>
    ''' Each radio button raises this event both when it is checked and when it is unchecked, so
    ''' SetCheckState can run twice per switch; it reads all three buttons each time.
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

    ''' <summary>
    ''' The inactive price fields are reset to 0, so switching the mode never keeps an old value.
    ''' txtSelectedDimension is enabled only for price per length; while it has the focus,
    ''' HandleSelection fills it from a dimension picked in SolidWorks.
    ''' </summary>
    Private Sub SetCheckState()

        If rbPricePerLength.Checked = True Then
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

        If rbPricePerUnit.Checked = True Then

            lblXPerUnit.Enabled = True
            numPricePerUnit.Enabled = True

            lblXPerLength.Enabled = False
            cbLengthUnit.Enabled = False
            txtSelectedDimension.Enabled = False
            txtSelectedDimension.Text = ""
            NumPricePerLength.Enabled = False
            NumPricePerLength.Value = 0

            lblXPerWeigth.Enabled = False
            cbWeightUnit.Enabled = False
            NumPricePerWeight.Enabled = False
            NumPricePerWeight.Value = 0

        End If

        If rbPricePerWeigth.Checked = True Then

            lblXPerWeigth.Enabled = True
            cbWeightUnit.Enabled = True
            NumPricePerWeight.Enabled = True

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
    ''' <summary>
    ''' Caches both unit preferences; the conversion and Set…Unit methods read them again
    ''' themselves.
    ''' </summary>
    Private Sub GetDocumentUnits()
        DocLengthUnitInt = CurrentChildModelDoc.Extension.GetUserPreferenceInteger(swUserPreferenceIntegerValue_e.swUnitsLinear, swUserPreferenceOption_e.swDetailingNoOptionSpecified)
        DocWeightUnitInt = CurrentChildModelDoc.Extension.GetUserPreferenceInteger(swUserPreferenceIntegerValue_e.swUnitsMassPropMass, swUserPreferenceOption_e.swDetailingNoOptionSpecified)
    End Sub

    ''' <summary>
    ''' Reads back the pricing equation of CurrentChildModelDoc and sets the mode radio button and
    ''' price fields to match. The right-hand side is split on "*". For example,
    ''' "SWXHelper-Costings-PPL"="D1@Sketch1"*0.001*2 yields the dimension D1@Sketch1, the factor
    ''' 0.001 (turned into a unit by SetLengthUnit) and the price 2.
    ''' </summary>
    Private Sub GetCostingsValuesFromPart()

        Dim MyEquMgr As EquationMgr
        'Update downstream equations
        MyEquMgr = CurrentChildModelDoc.GetEquationMgr

        If MyEquMgr IsNot Nothing Then
            MyEquMgr.EvaluateAll()
        End If

        Dim EquCount As Integer
        EquCount = MyEquMgr.GetCount

        Dim EquString As String = ""

        'Scan Equlist and find SWXHelper Equ.
        For I = EquCount - 1 To 0 Step -1
            If MyEquMgr.Equation(I).Contains("SWXHelper-Costings") Then
                EquString = MyEquMgr.Equation(I)
                EquatationExist = True
                Exit For
            Else
                EquatationExist = False
            End If
        Next

        'Found Equatationstring match case with SelectCase.. 
        If EquString = "" Then
            ' A part without equations never enters the scan, so both are reset here.
            EquatationExist = False
            EquatationName = ""
            rbPricePerUnit.Checked = True
            numPricePerUnit.Value = Val(0)
        ElseIf EquString.Contains("SWXHelper-Costings-PPU") Then
            EquatationName = "SWXHelper-Costings-PPU"
            rbPricePerUnit.Checked = True
            Dim CostingsValue As String
            ' Split("=")(1) is the right-hand side, here just the number, such as 12.5. Val reads
            ' it with a dot decimal whatever the culture.
            CostingsValue = EquString.Split("=")(1)
            numPricePerUnit.Value = Val(CostingsValue)

        ElseIf EquString.Contains("SWXHelper-Costings-PPL") Then


            EquatationName = "SWXHelper-Costings-PPL"
            rbPricePerLength.Checked = True
            Dim CostingsValue As String
            Dim CostingsDimension As String
            Dim DimensionUnit As String

            CostingsValue = EquString.Split("=")(1)

            Dim IndexOfQuotes As List(Of Integer)
            IndexOfQuotes = IndexesOf(CostingsValue, """"c)

            ' Mid is 1-based while IndexesOf is 0-based. With the opening quote at 0 and the
            ' closing one at 11, start 2 and length 10 take exactly the 10 characters between
            ' them, so the right-hand side must begin with the quote.
            CostingsDimension = Mid(CostingsValue, IndexOfQuotes(0) + 2, IndexOfQuotes(1) - 1)
            txtSelectedDimension.Text = CostingsDimension

            ' Segment 1 after the split on "*" is the conversion factor and segment 2 the price,
            ' in the order btnGenerateEquation writes them.
            DimensionUnit = CostingsValue.Split("*")(1)
            SetLengthUnit(DimensionUnit)

            CostingsValue = CostingsValue.Split("*")(2)

            NumPricePerLength.Value = Val(CostingsValue)

        ElseIf EquString.Contains("SWXHelper-Costings-PPW") Then

            EquatationName = "SWXHelper-Costings-PPW"
            rbPricePerWeigth.Checked = True
            Dim CostingsValue As String
            Dim DimensionUnit As String
            Dim PriceValue As String

            CostingsValue = EquString.Split("=")(1)
            ' Same layout as PPL, with sw-mass in place of the dimension: "sw-mass"*factor*price.
            DimensionUnit = CostingsValue.Split("*")(1)
            SetWeightUnit(DimensionUnit)
            PriceValue = CostingsValue.Split("*")(2)
            NumPricePerWeight.Value = Val(PriceValue)

        End If


    End Sub

    ''' <summary>
    ''' Same as the root branch of FindMyFileInTree, for an assembly deeper in the tree: the
    ''' override price is shown only when SWXHelper-IgnoreChildPrice is "1".
    ''' </summary>
    Private Sub GetCostingsValuesFromAssembly()

        Dim rootCompCustomPropertyManager As CustomPropertyManager
        rootCompCustomPropertyManager = CType(CurrentChildModelDoc.GetActiveConfiguration, Configuration).CustomPropertyManager

        Dim CostingsValue As String = ""
        Dim EvalCostingsValue As String = ""

        rootCompCustomPropertyManager.Get2(PropertyName, EvalCostingsValue, CostingsValue)

        Dim ChildStateValue As String = ""
        rootCompCustomPropertyManager.Get2(PropertyIgnoreChildState, EvalCostingsValue, ChildStateValue)
        'Check Childstate. If 1 set to true and write prc if ok
        If ChildStateValue = "1" Then
            chkOverridePrice.Checked = True
            If Trim(CostingsValue) = "" Then
                CostingsValue = 0
            End If
            numCustomAssemblyPrice.Value = CostingsValue
        Else
            chkOverridePrice.Checked = False
        End If

    End Sub

    ''' <summary>
    ''' Returns every zero-based position of c in s in ascending order, or an empty list when c does
    ''' not occur. For example, the text "a"*2 with c a double quote gives 0 and 2.
    ''' </summary>
    Private Function IndexesOf(ByVal s As String, ByVal c As Char) As List(Of Integer)
        Dim result As New List(Of Integer)
        Dim i As Integer = s.IndexOf(c)
        While i >= 0
            result.Add(i)
            i = s.IndexOf(c, i + 1)
        End While
        Return result
    End Function

    ''' <summary>
    ''' Replaces the part's pricing equation with one built from the form. It validates the input,
    ''' opens and activates the part, asks about stale properties, deletes the old pricing equations
    ''' and adds the new one. It then evaluates, rebuilds, saves, closes and reloads the form from
    ''' the part. The value is a price, "dimension"*factor*price, or "sw-mass"*factor*price.
    ''' </summary>
    Private Sub btnGenerateEquation_Click(sender As Object, e As EventArgs) Handles btnGenerateEquation.Click
        Dim newComp As Integer
        Dim MyEquMgr As EquationMgr

        'Check if Dimension selected and quit if not, before the part is opened and its pricing removed
        If rbPricePerLength.Checked = True And txtSelectedDimension.Text = "" Then
            MessageBox.Show(msgtext(5), Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' Recorded before OpenDoc6, so the part is closed again only when it was not already open
        ' in a window of its own.
        Dim IsAlreadyOpen As Boolean = IsModelOpenInOwnWindow(swApp, CurrentChildModelDoc.GetPathName)

        'Open ChildComp Modeldoc
        CurrentChildModelDoc = swApp.OpenDoc6(CurrentChildModelDoc.GetPathName, swDocumentTypes_e.swDocPART, swOpenDocOptions_e.swOpenDocOptions_Silent, "", 0, 0)
        'Get Modeldoc active
        swApp.ActivateDoc3(CurrentChildModelDoc.GetPathName, True, swRebuildOnActivation_e.swRebuildActiveDoc, 0)
        'Delete old and existing pricing properties
        DeletePricingProperties()
        'Delete old possible existing equation
        DeleteEquatation(CurrentChildModelDoc)

        ' Both groups stay disabled until GetCostingsValuesFromPart finds the new equation and
        ' CheckEquatationExistStatus enables them again. The early exit without an equation
        ' manager leaves them disabled.
        gbProperties.Enabled = False
        gbRemovePricingInfo.Enabled = False
        'Set EquatationExist to false to prevent possible wrong case...
        EquatationExist = False

        Dim swModelname As String = CurrentChildModelDoc.GetPathName
        MyEquMgr = CurrentChildModelDoc.GetEquationMgr


        If MyEquMgr Is Nothing Then
            MessageBox.Show(msgtext(4), Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        If rbPricePerLength.Checked = True Then
            Dim ConvertationFactor As String

            ConvertationFactor = GetLengthUnitConversionFactor()
            ' The factor passes through ChangeCommas because the conversion function can return it
            ' with a comma, and the Decimal price is treated the same way. For example, a mm
            ' document with m chosen and dimension D1@Sketch1 gives
            ' "SWXHelper-Costings-PPL"="D1@Sketch1"*0.001* followed by the price.
            ConvertationFactor = ChangeCommas(ConvertationFactor)
            Dim PricePerLength As String
            PricePerLength = ChangeCommas(NumPricePerLength.Value)

            Dim strEquation As String
            strEquation = quote & "SWXHelper-Costings-PPL" & quote & "=" & quote & _
                          txtSelectedDimension.Text & quote & "*" & ConvertationFactor & "*" & PricePerLength

            ' A part with one configuration uses Add2; otherwise Add3 with swAllConfiguration puts
            ' the same equation into every configuration.
            If CurrentChildModelDoc.GetConfigurationCount = 1 Then
                newComp = MyEquMgr.Add2(-1, strEquation, True)
            Else
                newComp = MyEquMgr.Add3(-1, strEquation, True, swInConfigurationOpts_e.swAllConfiguration, Nothing)
            End If

        ElseIf rbPricePerUnit.Checked = True Then

            Dim NumOfConfigurations As Integer
            NumOfConfigurations = CurrentChildModelDoc.GetConfigurationCount

            Dim PricePerUnit As String
            PricePerUnit = ChangeCommas(numPricePerUnit.Value)

            Dim strEquation As String
            ' PPU needs no conversion, because the equation's value is the price itself, such as
            ' "SWXHelper-Costings-PPU"=12.5.
            strEquation = quote & "SWXHelper-Costings-PPU" & quote & "=" & PricePerUnit

            If NumOfConfigurations = 1 Then

                newComp = MyEquMgr.Add2(-1, strEquation, True)
            Else
                newComp = MyEquMgr.Add3(-1, strEquation, True, swInConfigurationOpts_e.swAllConfiguration, Nothing)
            End If

        ElseIf rbPricePerWeigth.Checked = True Then

            Dim ConvertationFactor As String

            ConvertationFactor = GetWeightUnitConversionFactor()
            ConvertationFactor = ChangeCommas(ConvertationFactor)
            Dim PricePerWeight As String
            PricePerWeight = ChangeCommas(NumPricePerWeight.Value)
            Dim strEquation As String
            ' sw-mass is quoted like a dimension name, so the equation follows the part's mass.
            ' With a kilogram document and g chosen, the factor is 1000.
            strEquation = quote & "SWXHelper-Costings-PPW" & quote & "=" & quote & "sw-mass" & quote & "*" & ConvertationFactor & "*" & PricePerWeight

            If CurrentChildModelDoc.GetConfigurationCount = 1 Then
                newComp = MyEquMgr.Add2(-1, strEquation, True)
            Else
                newComp = MyEquMgr.Add3(-1, strEquation, True, swInConfigurationOpts_e.swAllConfiguration, Nothing)
            End If

        End If

        ' The equations are evaluated and the part force-rebuilt before saving, so the stored file
        ' carries the new result; SetSaveFlag marks the part as changed for Save3.
        MyEquMgr.EvaluateAll()
        CurrentChildModelDoc.ForceRebuild3(True)
        CurrentChildModelDoc.SetSaveFlag()

        CurrentChildModelDoc.Save3(swSaveAsOptions_e.swSaveAsOptions_Silent, 0, 0)
        swApp.CloseDoc(CurrentChildModelDoc.GetTitle)
        GetCostingsValuesFromPart()
        CheckEquatationExistStatus()

        If IsAlreadyOpen = False Then
            swApp.CloseDoc(CurrentChildModelDoc.GetTitle)
        End If

        ' Add2 and Add3 return -1 on failure, which selects the error message; any other value is
        ' the new equation's index.
        If newComp = -1 Then
            MessageBox.Show(msgtext(13), Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else
            MessageBox.Show(msgtext(14), Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub

    ''' <summary>
    ''' Acts only when the part already has a pricing equation of a different mode than the one now
    ''' chosen, because an existing property would still name the old equation. After the user
    ''' confirms, both pricing properties go from every configuration. With the same mode nothing is
    ''' asked, and declining only returns from here, so btnGenerateEquation still continues.
    ''' </summary>
    Private Sub DeletePricingProperties()
        'Check if EquName from part is different. If yes set rb to equ and act.

        If EquatationName = "SWXHelper-Costings-PPU" And rbPricePerUnit.Checked = False Then

            Dim MsgResult As DialogResult

            MsgResult = MessageBox.Show(msgtext(1) & vbNewLine & vbNewLine & msgtext(2), Application.ProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Warning)

            If MsgResult <> DialogResult.Yes Then Exit Sub

            DeletePropertyFromAllConfigurations()

        ElseIf EquatationName = "SWXHelper-Costings-PPL" And rbPricePerLength.Checked = False Then
            Dim MsgResult As DialogResult

            MsgResult = MessageBox.Show(msgtext(1) & vbNewLine & vbNewLine & msgtext(2), Application.ProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Warning)

            If MsgResult <> DialogResult.Yes Then Exit Sub

            DeletePropertyFromAllConfigurations()

        ElseIf EquatationName = "SWXHelper-Costings-PPW" And rbPricePerWeigth.Checked = False Then
            Dim MsgResult As DialogResult

            MsgResult = MessageBox.Show(msgtext(1) & vbNewLine & vbNewLine & msgtext(2), Application.ProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Warning)

            If MsgResult <> DialogResult.Yes Then Exit Sub

            DeletePropertyFromAllConfigurations()
        End If
    End Sub

    ''' <summary>
    ''' Returns the index of the first equation whose left side, trimmed and stripped of its outer
    ''' quotes, equals name ignoring case, or -1 when there is none. For example,
    ''' "SWXHelper-Costings-PPU"= 5 matches the name swxhelper-costings-ppu.
    ''' </summary>
    Public Function GetEquationIndexByName(eqMgr As EquationMgr, name As String) As Integer
        GetEquationIndexByName = -1
        For j = 0 To eqMgr.GetCount - 1
            ' extract left side of equation
            Dim tmpstr As String = Trim(Split(eqMgr.Equation(j), "=")(0))

            ' remove quotes
            tmpstr = Mid(tmpstr, 2, Len(tmpstr) - 2)

            If UCase(tmpstr) = UCase(name) Then
                GetEquationIndexByName = j
                Exit For
            End If
        Next
    End Function

    Private Sub btnSetProperties_Click(sender As Object, e As EventArgs) Handles btnSetProperties.Click
        Dim swConfig As Configuration
        Dim swCustPropMgr As CustomPropertyManager

        Dim CurrentFileName As String
        Dim ConfName As String
        Dim oneConfName As Object

        Dim OverallErrors As Integer
        Dim OverallWarnings As Integer

        ' Takes the text after the last backslash of the path and drops its last seven characters,
        ' the length of ".SLDPRT", then the next line adds the extension in upper case; so
        ' …\Bracket.sldprt becomes Bracket.SLDPRT.
        CurrentFileName = Strings.Left(Mid(CurrentChildModelDoc.GetPathName(), InStrRev(CurrentChildModelDoc.GetPathName(), "\") + 1, Len(CurrentChildModelDoc.GetPathName())), Len(Mid(CurrentChildModelDoc.GetPathName(), InStrRev(CurrentChildModelDoc.GetPathName(), "\") + 1, Len(CurrentChildModelDoc.GetPathName()))) - 7)
        CurrentFileName = CurrentFileName & ".SLDPRT"


        If rbAddThisConfiguration.Checked = True Then
            swConfig = CurrentChildModelDoc.GetActiveConfiguration()
            swCustPropMgr = swConfig.CustomPropertyManager
            ConfName = swConfig.Name
            ' The active configuration keeps an existing property and only has its value replaced,
            ' while the all-configurations loop below deletes each one and adds it again.
            swCustPropMgr.Add3(PropertyName, swCustomInfoType_e.swCustomInfoText, """" & EquatationName & "@" & ConfName & "@" & CurrentFileName & """", swCustomPropertyAddOption_e.swCustomPropertyReplaceValue)

            MessageBox.Show(msgtext(6), Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        ElseIf rbAddAllConfigurations.Checked = True Then
            Dim Configs As Object
            Dim Config As Object
            Configs = CurrentChildModelDoc.GetConfigurationNames

            For Each Config In Configs

                swCustPropMgr = CType(CurrentChildModelDoc.GetConfigurationByName(Config), Configuration).CustomPropertyManager()

                swCustPropMgr.Add3(PropertyName, swCustomInfoType_e.swCustomInfoText, """" & EquatationName & "@" & Config & "@" & CurrentFileName & """", swCustomPropertyAddOption_e.swCustomPropertyDeleteAndAdd)

            Next
            MessageBox.Show(msgtext(7), Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If


        CurrentChildModelDoc.Save3(swSaveAsOptions_e.swSaveAsOptions_Silent, OverallErrors, OverallWarnings)
        ' The node text is captured first because TraverseAndFillTreeView replaces every node and
        ' selects the root; SelectNodeByText then reselects the first node with that text.
        Dim NodeTEXT As String = tvAssemblyTree.SelectedNode.Text
        TraverseAndFillTreeView()
        SelectNodeByText(tvAssemblyTree, NodeTEXT)
        Activate()

    End Sub

    ''' <summary>
    ''' With chkDelEquAndProp ticked, the property goes from all configurations (its CheckedChanged
    ''' handler forces that choice) and every pricing equation is deleted. With chkDelProp alone,
    ''' only the property goes, from all or the active configuration, and the form is reloaded from
    ''' the part. Either way the part is saved and the tree rebuilt.
    ''' </summary>
    Private Sub btnDelPriceInfo_Click(sender As Object, e As EventArgs) Handles btnDelPriceInfo.Click
        Dim swConfig As Configuration
        Dim swCustPropMgr As CustomPropertyManager

        Dim CurrentFileName As String
        Dim ConfName As String
        Dim oneConfName As Object

        Dim OverallErrors As Integer
        Dim OverallWarnings As Integer

        CurrentFileName = CStr(GetCurrFileName()) & ".SLDPRT"

        ' At least one box must be ticked; otherwise msgtext(9) is shown and nothing is changed or
        ' saved.
        If chkDelEquAndProp.Checked = False And chkDelProp.Checked = False Then
            MessageBox.Show(msgtext(9), Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        '
        If chkDelEquAndProp.Checked = True Then
            If rbDelFromAllConfigurations.Checked = True Then
                DeletePropertyFromAllConfigurations()
            ElseIf rbDelFromThisConfiguration.Checked = True Then
                swConfig = CurrentChildModelDoc.GetActiveConfiguration()
                swCustPropMgr = swConfig.CustomPropertyManager
                ConfName = swConfig.Name
                swCustPropMgr.Delete2(PropertyName)
            End If
            DeleteEquatation(CurrentChildModelDoc)

            MessageBox.Show(msgtext(10), Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        ElseIf chkDelEquAndProp.Checked = False And chkDelProp.Checked = True Then
            If rbDelFromAllConfigurations.Checked = True Then
                DeletePropertyFromAllConfigurations()
                MessageBox.Show(msgtext(11), Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            ElseIf rbDelFromThisConfiguration.Checked = True Then
                swConfig = CurrentChildModelDoc.GetActiveConfiguration()
                swCustPropMgr = swConfig.CustomPropertyManager
                ConfName = swConfig.Name
                swCustPropMgr.Delete2(PropertyName)

                MessageBox.Show(msgtext(12), Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
            GetCostingsValuesFromPart()
            CheckEquatationExistStatus()
        End If

        CurrentChildModelDoc.Save3(swSaveAsOptions_e.swSaveAsOptions_Silent, OverallErrors, OverallWarnings)

        Dim NodeTEXT As String = tvAssemblyTree.SelectedNode.Text
        TraverseAndFillTreeView()

        SelectNodeByText(tvAssemblyTree, NodeTEXT)
    End Sub

    ''' <summary>
    ''' While the box is ticked, deleting the equation always takes the property from all
    ''' configurations, because both options are locked to that choice. Unticking enables them again
    ''' but leaves chkDelProp and the chosen radio button as they were.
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
    ''' With the override ticked, the price and SWXHelper-IgnoreChildPrice "1" are written to the
    ''' active configuration or to every configuration of the assembly. Unticked, both properties
    ''' are removed, so the price is summed from the children again. If neither radio button is
    ''' chosen, msgtext(8) is shown, and the document is still saved and the tree rebuilt.
    ''' </summary>
    Private Sub btnASMApply_Click(sender As Object, e As EventArgs) Handles btnASMApply.Click
        Dim swConfig As Configuration
        Dim swCustPropMgr As CustomPropertyManager
        Dim ConfName As String

        Dim CurrentFileName As String
        Dim ConfNames As Object
        Dim oneConfName As Object

        Dim OverallErrors As Integer
        Dim OverallWarnings As Integer

        CurrentFileName = CStr(GetCurrFileName()) & ".SLDPRT"
        If rbAddThisConfigurationASM.Checked = True Then
            swConfig = CurrentChildModelDoc.GetActiveConfiguration()
            swCustPropMgr = swConfig.CustomPropertyManager
            ConfName = swConfig.Name
            If chkOverridePrice.Checked = True Then
                ' The Decimal value is converted to text with the current culture, so a comma can
                ' be stored; TraverseSpecificComponent reads it back through ParseDoubleMitKomma.
                swCustPropMgr.Add3(PropertyName, swCustomInfoType_e.swCustomInfoText, numCustomAssemblyPrice.Value, swCustomPropertyAddOption_e.swCustomPropertyReplaceValue)
                swCustPropMgr.Add3(PropertyIgnoreChildState, swCustomInfoType_e.swCustomInfoText, "1", swCustomPropertyAddOption_e.swCustomPropertyReplaceValue)

                MessageBox.Show(msgtext(6), Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                swCustPropMgr.Delete2(PropertyName)
                swCustPropMgr.Delete2(PropertyIgnoreChildState)
            End If

        ElseIf rbAddAllConfigurationsASM.Checked = True Then
            ConfNames = CurrentChildModelDoc.GetConfigurationNames

            For Each oneConfName In ConfNames

                swCustPropMgr = CType(CurrentChildModelDoc.GetConfigurationByName(oneConfName), Configuration).CustomPropertyManager()

                If chkOverridePrice.Checked = True Then
                    swCustPropMgr.Add3(PropertyName, swCustomInfoType_e.swCustomInfoText, numCustomAssemblyPrice.Value, swCustomPropertyAddOption_e.swCustomPropertyReplaceValue)
                    swCustPropMgr.Add3(PropertyIgnoreChildState, swCustomInfoType_e.swCustomInfoText, "1", swCustomPropertyAddOption_e.swCustomPropertyReplaceValue)

                Else
                    swCustPropMgr.Delete2(PropertyName)
                    swCustPropMgr.Delete2(PropertyIgnoreChildState)
                End If

            Next
            MessageBox.Show(msgtext(7), Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            MessageBox.Show(msgtext(8), Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If

        CurrentChildModelDoc.Save3(swSaveAsOptions_e.swSaveAsOptions_Silent, OverallErrors, OverallWarnings)
        Dim NodeTEXT As String = tvAssemblyTree.SelectedNode.Text
        TraverseAndFillTreeView()
        SelectNodeByText(tvAssemblyTree, NodeTEXT)

    End Sub

    ''' <summary>
    ''' Also runs when FindMyFileInTree or GetCostingsValuesFromAssembly untick the box while
    ''' loading a node, which clears a price left over from the previous node.
    ''' </summary>
    Private Sub chkOverridePrice_CheckedChanged(sender As Object, e As EventArgs) Handles chkOverridePrice.CheckedChanged
        If chkOverridePrice.Checked = False Then
            'If false set NumBox to 0
            numCustomAssemblyPrice.Value = 0
        End If
    End Sub

    ''' <summary>
    ''' Removes the assembly price either from all configurations together with the override flag,
    ''' or as SWXHelper-Price alone from the active configuration, which leaves any
    ''' SWXHelper-IgnoreChildPrice there in place. The form, document and tree are then refreshed as
    ''' in the other handlers.
    ''' </summary>
    Private Sub btnDelPriceInfoASM_Click(sender As Object, e As EventArgs) Handles btnDelPriceInfoASM.Click
        Dim swConfig As Configuration
        Dim swCustPropMgr As CustomPropertyManager
        Dim ConfName As String

        Dim CurrentFileName As String
        Dim ConfNames As Object
        Dim oneConfName As Object

        Dim OverallErrors As Integer
        Dim OverallWarnings As Integer

        CurrentFileName = CStr(GetCurrFileName()) & ".SLDPRT"
        If rbDelFromAllConfigurationsASM.Checked = True Then
            DeletePropertyFromAllConfigurations()
        ElseIf rbDelFromThisConfigurationASM.Checked = True Then

            swConfig = CurrentChildModelDoc.GetActiveConfiguration
            swCustPropMgr = swConfig.CustomPropertyManager
            ConfName = swConfig.Name
            swCustPropMgr.Delete2(PropertyName)
        End If
        GetCostingsValuesFromPart()
        CheckEquatationExistStatus()

        CurrentChildModelDoc.Save3(swSaveAsOptions_e.swSaveAsOptions_Silent, OverallErrors, OverallWarnings)
        Dim NodeTEXT As String = tvAssemblyTree.SelectedNode.Text
        TraverseAndFillTreeView()
        SelectNodeByText(tvAssemblyTree, NodeTEXT)
    End Sub

    ''' <summary>
    ''' Searches each root depth-first and selects the first node whose text matches,
    ''' case-insensitively under Option Compare Text. Node texts show only the last name segment and
    ''' the configuration, so when two components share both, the first one in tree order is chosen.
    ''' No match leaves the selection the rebuild made.
    ''' </summary>
    Private Sub SelectNodeByText(treeView As TreeView, searchText As String)
        For Each node As TreeNode In treeView.Nodes
            Dim foundNode As TreeNode = FindNodeByTextRecursive(node, searchText)
            If foundNode IsNot Nothing Then
                treeView.SelectedNode = foundNode
                foundNode.EnsureVisible() ' Optional: Scrollt zum ausgewählten Knoten
                treeView.Focus() ' Optional: Setzt den Fokus auf den TreeView

                Return
            End If
        Next
    End Sub

    ''' <summary>
    ''' Checks the node itself before its children, so a match higher in the tree wins over one
    ''' below it.
    ''' </summary>
    Private Function FindNodeByTextRecursive(node As TreeNode, searchText As String) As TreeNode
        If node.Text = searchText Then
            Return node
        Else
            For Each childNode As TreeNode In node.Nodes
                Dim foundNode As TreeNode = FindNodeByTextRecursive(childNode, searchText)
                If foundNode IsNot Nothing Then
                    Return foundNode
                End If
            Next
        End If

        Return Nothing
    End Function

    Private Sub tglCurrencyUnitLock_CheckedChanged(sender As Object, e As EventArgs) Handles tglCurrencyUnitLock.CheckedChanged

        SetPriceUnitEditationState()

    End Sub

    ''' <summary>
    ''' The toggle works as an edit lock: checked lets the user type, and unchecking commits the
    ''' text to CurrencyUnit (blank becomes EUR), refreshes the price labels and stores the value
    ''' under both form names, so both costing forms load the same currency.
    ''' </summary>
    Private Sub SetPriceUnitEditationState()
        If tglCurrencyUnitLock.Checked = True Then
            txtCurrencyUnit.Enabled = True
        Else
            txtCurrencyUnit.Enabled = False
            'Write CurrencyUnit to variable to set new CostingsFactor in PartCostings tab
            CurrencyUnit = txtCurrencyUnit.Text
            If Trim(CurrencyUnit) = "" Then
                CurrencyUnit = "EUR"
                txtCurrencyUnit.Text = CurrencyUnit
            End If

            'Set to cuccrentChildForm
            lblXPerUnit.Text = CurrencyUnit & " / " & ReadFromLanguageFile(Me.Name, "*5004")
            lblXPerUnitASM1.Text = CurrencyUnit & " / " & ReadFromLanguageFile(Me.Name, "*5004")
            lblXPerUnitASM2.Text = CurrencyUnit & " / " & ReadFromLanguageFile(Me.Name, "*5004")
            lblXPerLength.Text = CurrencyUnit & " / "
            lblXPerWeigth.Text = CurrencyUnit & " / "

            WriteSingleUserSettings("frmPartCostings", "CurrencyUnit", txtCurrencyUnit.Text)
            WriteSingleUserSettings("frmASMCostings", "CurrencyUnit", txtCurrencyUnit.Text)
        End If
    End Sub
End Class
