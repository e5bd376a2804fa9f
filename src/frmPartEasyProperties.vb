' Lets the user view and edit the custom properties of the open model in two grids, one for
' document-level properties and one for the configuration that is active when the form loads. On
' load, SetFormLanguage fills the texts first. The grid columns are built next. Then each grid is
' filled from its CustomPropertyManager through a DataTable that the create method builds and
' binds. Edits stay in the bound tables only, and lblChangesSaved marks that something is pending.
' Apply, or Yes when closing, deletes every property in a manager, re-adds one property per table
' row and rebuilds the table from the model, so the grid shows what was actually stored. The Type
' column holds the localized labels OptionText(0) to (3), which map to swCustomInfoType_e, and
' Yes/No rows get a combo cell for their value.
Option Compare Text

Imports System.Globalization
Imports System.Threading
Imports System.Windows.Forms
Imports SolidWorks.Interop.sldworks
Imports SolidWorks.Interop.swconst

Public Class frmPartEasyProperties
    ''' <summary>
    ''' Model document whose properties are edited. It is taken from swModelDoc once on load, saved
    ''' by Apply and handed to the CSV export dialog.
    ''' </summary>
    Private CurrentChildModelDoc As ModelDoc2
    ''' <summary>
    ''' Manager for the document-level properties, obtained with an empty configuration name.
    ''' CreateMainPropertiesDataTable reads it, and the main delete/write pair rewrites it.
    ''' </summary>
    Private swCustPropMgrMain As CustomPropertyManager
    ''' <summary>
    ''' Manager for the properties of the configuration that was active at load time. Activating
    ''' another configuration later does not re-point it.
    ''' </summary>
    Private swCustPropMgrConf As CustomPropertyManager

    ''' <summary>
    ''' Indices 0 to 3 are the localized type labels Text, Date, Number and Yes/No, shown in the
    ''' Type combo column and matched back to swCustomInfoType_e. Indices 4 and 5 are the two values
    ''' offered for Yes/No rows.
    ''' </summary>
    Private OptionText(6) As String
    ''' <summary>
    ''' Localized headers and message texts filled by SetFormLanguage. Indices 0 to 9 are filled.
    ''' </summary>
    Private msgtext(99) As String                          '99 = Platzhalter, Anpassung nach Kapazität!

    ''' <summary>
    ''' Backing table of the document-level grid. It is replaced by a new instance on every rebuild,
    ''' so it must be read again after each rebuild rather than kept.
    ''' </summary>
    Private MainDataTableData As DataTable
    ''' <summary>
    ''' Backing table of the configuration grid. Like MainDataTableData, it is a new instance after
    ''' every call of CreateCustomPropertiesDataTable.
    ''' </summary>
    Private ConfDataTableData As DataTable

    Private blnSomeThingChanged As Boolean

    Private previousSelectedNode As TreeNode

    Private lstStandardProperties As Object

    Private Sub frmPartEasyProperties_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Runs AnalyticDataSender on a background thread with the form name as its argument, so
        ' loading does not wait for it and the thread does not keep the process alive after the UI
        ' ends.
        Dim t As Thread = New Thread(AddressOf AnalyticDataSender)
        t.IsBackground = True
        t.Start(Me.Name)

        ' Must come before the grid setup, because the column headers and combo items are read
        ' from msgtext and OptionText, which are Nothing until this runs.
        SetFormLanguage()

        'Wartebildschirm:
        Dim objWaitForm As New frmWait
        objWaitForm.Show()

        Dim strConfigurationName As String
        ' The configuration active right now decides which configuration-specific properties this
        ' form edits.
        strConfigurationName = swModelDoc.ConfigurationManager.ActiveConfiguration.Name

        ' An empty configuration name yields the document-level manager rather than one for a
        ' configuration.
        swCustPropMgrMain = swModelDoc.Extension.CustomPropertyManager("")
        swCustPropMgrConf = swModelDoc.Extension.CustomPropertyManager(strConfigurationName)
        CurrentChildModelDoc = swModelDoc

        '- 1. - Reiter: Allgemeiner Datenbereich
        dgvMainProp_Initialisieren()
        ' Columns are created before any DataSource is set. Their DataPropertyName values Name,
        ' Type and Value match the DataTable columns created below, so binding fills these columns
        ' instead of generating new ones.
        dgvCustomProp_Initialisieren()

        ' Create datatable and fill it with main properties
        CreateCustomPropertiesDataTable()
        ' Each create method binds its own table to its grid and then swaps the Value cell of each
        ' row to suit the row type.
        CreateMainPropertiesDataTable()

        ' The grids now mirror the model, so nothing is pending.
        lblChangesSaved.Visible = False

        objWaitForm.Close()

        LogMessage("Waitform closed", "")
    End Sub

#Region "Initiale Einstellungen"
    ''' <summary>
    ''' Loads the captions and texts from the language file by form name and key.
    ''' </summary>
    Private Sub SetFormLanguage()
        'Hier Steuerelemente legen die KEINE EXTERNE Bedeutung haben
        OptionText(0) = ReadFromLanguageFile(Me.Name, "*5300")
        OptionText(1) = ReadFromLanguageFile(Me.Name, "*5301")
        OptionText(2) = ReadFromLanguageFile(Me.Name, "*5302")
        OptionText(3) = ReadFromLanguageFile(Me.Name, "*5303")
        TabPage1.Text = ReadFromLanguageFile(Me.Name, "*5304")
        TabPage2.Text = ReadFromLanguageFile(Me.Name, "*5305")
        msgtext(0) = ReadFromLanguageFile(Me.Name, "*5306")
        msgtext(1) = ReadFromLanguageFile(Me.Name, "*5307")
        msgtext(2) = ReadFromLanguageFile(Me.Name, "*5308")
        msgtext(3) = ReadFromLanguageFile(Me.Name, "*5309")
        msgtext(4) = ReadFromLanguageFile(Me.Name, "*5310")
        msgtext(5) = ReadFromLanguageFile(Me.Name, "*5311")
        msgtext(6) = ReadFromLanguageFile(Me.Name, "*5312")
        msgtext(7) = ReadFromLanguageFile(Me.Name, "*5313")
        gbForCurrentTab.Text = ReadFromLanguageFile(Me.Name, "*5314")
        gbForAllTabs.Text = ReadFromLanguageFile(Me.Name, "*5315")
        btnDeleteSelectedRow.Text = ReadFromLanguageFile(Me.Name, "*5316")
        btnDeleteAllRows.Text = ReadFromLanguageFile(Me.Name, "*5317")
        btnApply.Text = ReadFromLanguageFile(Me.Name, "*5318")
        btnReset.Text = ReadFromLanguageFile(Me.Name, "*5319")
        btnEnd.Text = ReadFromLanguageFile(Me.Name, "*5320")
        lblChangesSaved.Text = ReadFromLanguageFile(Me.Name, "*5321")
        btnBackToMenu.Text = ReadFromLanguageFile(Me.Name, "*5322")
        msgtext(8) = ReadFromLanguageFile(Me.Name, "*5323")
        msgtext(9) = ReadFromLanguageFile(Me.Name, "*5324")

        'Hier Steuerelemente aus der Konstanten Mapping, die aber Auswirkungen haben - also Speichern in SW, speichern im CSV
        OptionText(4) = "Yes"
        OptionText(5) = "No"
        OptionText(6) = "Gleichung"

        'CBX2-DGV-Bereich
        btnCSVimport.Text = ReadFromLanguageFile(Me.Name, "*5330")
        btnCSVexport.Text = ReadFromLanguageFile(Me.Name, "*5331")

    End Sub

    ''' <summary>
    ''' Builds the three columns of the document-level grid: a Name text column, a Type combo column
    ''' limited to the four type labels and a Value text column.
    ''' </summary>
    Private Sub dgvMainProp_Initialisieren()
        'DataGridView löschen (Achtung: Sonst bleiben Dubletten!)
        dgvMainProp.DataSource = Nothing

        dgvMainProp.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill

        Dim dgvMainPropColumn1 As New DataGridViewTextBoxColumn
        dgvMainPropColumn1.HeaderText = msgtext(0)
        dgvMainPropColumn1.DataPropertyName = "Name"
        dgvMainPropColumn1.SortMode = DataGridViewColumnSortMode.NotSortable

        Dim dgvMainPropColumn2 As New DataGridViewComboBoxColumn
        With dgvMainPropColumn2
            .HeaderText = msgtext(1)
            ' The combo accepts only these four labels. A bound Type value outside them raises
            ' DataError, which MyDGV_DataError answers with msgtext(7).
            .Items.AddRange(OptionText(0), OptionText(1), OptionText(2), OptionText(3))
            .DataPropertyName = "Type"
            .SortMode = DataGridViewColumnSortMode.NotSortable
        End With

        Dim dgvMainPropColumn3 As New DataGridViewTextBoxColumn
        dgvMainPropColumn3.Width = 300    'Verwendung AutoSizeColumnsMode als Fill erfordert die Angabe von Width!
        dgvMainPropColumn3.HeaderText = msgtext(2)
        dgvMainPropColumn3.DataPropertyName = "Value"
        dgvMainPropColumn3.SortMode = DataGridViewColumnSortMode.NotSortable

        'Spalten der DataGridView hinzufügen
        dgvMainProp.Columns.AddRange({dgvMainPropColumn1, dgvMainPropColumn2, dgvMainPropColumn3})

    End Sub

    ''' <summary>
    ''' Same column layout as dgvMainProp_Initialisieren, for the configuration grid. Setting
    ''' ValueMember on the Type column is the only difference.
    ''' </summary>
    Private Sub dgvCustomProp_Initialisieren()
        'DataGridView löschen (Achtung: Sonst bleiben Dubletten!)
        dgvCustomProp.DataSource = Nothing

        dgvCustomProp.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill

        Dim dgvCustomPropColumn1 As New DataGridViewTextBoxColumn
        dgvCustomPropColumn1.HeaderText = msgtext(0)
        dgvCustomPropColumn1.DataPropertyName = "Name"
        dgvCustomPropColumn1.SortMode = DataGridViewColumnSortMode.NotSortable

        Dim dgvCustomPropColumn2 As New DataGridViewComboBoxColumn
        With dgvCustomPropColumn2
            .HeaderText = msgtext(1)
            .Items.AddRange(OptionText(0), OptionText(1), OptionText(2), OptionText(3))
            .DataPropertyName = "Type"
            .ValueMember = 0
            .SortMode = DataGridViewColumnSortMode.NotSortable
        End With

        Dim dgvCustomPropColumn3 As New DataGridViewTextBoxColumn
        dgvCustomPropColumn3.Width = 300    'Verwendung AutoSizeColumnsMode als Fill erfordert die Angabe von Width!
        dgvCustomPropColumn3.HeaderText = msgtext(2)
        dgvCustomPropColumn3.DataPropertyName = "Value"
        dgvCustomPropColumn3.SortMode = DataGridViewColumnSortMode.NotSortable

        'Spalten der DataGridView hinzufügen
        dgvCustomProp.Columns.AddRange({dgvCustomPropColumn1, dgvCustomPropColumn2, dgvCustomPropColumn3})

    End Sub

    ''' <summary>
    ''' With changes pending, the user is asked Yes/No/Cancel. Yes writes both tabs back to the
    ''' model the way Apply does, but without Save2. No discards the edits and goes on closing.
    ''' Cancel leaves the form open.
    ''' </summary>
    Private Sub btnEnd_Click(sender As Object, e As EventArgs) Handles btnEnd.Click
        If lblChangesSaved.Visible = True Then
            Dim RueckfrageBeenden As DialogResult
            RueckfrageBeenden = MessageBox.Show(msgtext(6), "SWXHelper", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Exclamation)
            Select Case RueckfrageBeenden
                ' Same delete/write/rebuild order as btnApply_Click, so both managers match the
                ' grids before GlobalCloseRoutine runs.
                Case DialogResult.Yes
                    lblChangesSaved.Visible = False

                    'Main
                    Benutzerdefinierte_Eigenschaften_Loeschen()
                    Benutzerdefinierte_Eigenschaften_von_DT_schreiben()
                    CreateMainPropertiesDataTable()
                    dgvMainProp.DataSource = MainDataTableData

                    'Config-spez.
                    Konfigurationsspezifische_Eigenschaften_Loeschen()
                    Konfigurationsspezifische_Eigenschaften_von_DT_schreiben()
                    CreateCustomPropertiesDataTable()
                    dgvCustomProp.DataSource = ConfDataTableData

                ' The edits are dropped and control falls through to GlobalCloseRoutine.
                Case DialogResult.No

                Case DialogResult.Cancel
                    Exit Sub

            End Select
        End If

        GlobalCloseRoutine()
    End Sub

    ''' <summary>
    ''' Writes each grid back to its manager by deleting all existing properties and re-adding every
    ''' table row, so properties end up in table order. Each write reads the grid's current
    ''' DataSource, so the table rebuild must follow the write. Rebuilding first would replace the
    ''' user's edits with the old model data.
    ''' </summary>
    Private Sub btnApply_Click(sender As Object, e As EventArgs) Handles btnApply.Click
        'GridView "Main" - Reiter 1
        lblChangesSaved.Visible = False

        'Beide Reiter erneut einlesen - dann ist eigentlich ein permanenter Vergleich gegen SW nicht erforderlich
        'Problem: In "DGV" stehen auch weitere Einträge, die nicht als Schreibkommando hinterlegt sind

        'Main
        Benutzerdefinierte_Eigenschaften_Loeschen()
        Benutzerdefinierte_Eigenschaften_von_DT_schreiben()
        CreateMainPropertiesDataTable()
        dgvMainProp.DataSource = MainDataTableData

        'Config-spez.
        Konfigurationsspezifische_Eigenschaften_Loeschen()
        Konfigurationsspezifische_Eigenschaften_von_DT_schreiben()
        ' Called after both managers are written, so one save covers the document-level and the
        ' configuration changes. The argument True requests a silent save.
        CurrentChildModelDoc.Save2(True)
        ' The rebuild shows what the model accepted. For example, a row whose type label was not
        ' recognized comes back with type Text.
        CreateCustomPropertiesDataTable()
        dgvCustomProp.DataSource = ConfDataTableData
    End Sub

#End Region

#Region "Leseschreibroutinen"
    ''' <summary>
    ''' Removes every document-level property. The count and names are taken before any deletion, so
    ''' the loop walks a fixed snapshot and deleting does not shift the indices. With zero
    ''' properties, the loop body never runs and the name array is not touched.
    ''' </summary>
    Private Sub Benutzerdefinierte_Eigenschaften_Loeschen()
        Dim intCount As Integer = swCustPropMgrMain.Count

        Dim vPropNames As Object
        Dim vPropTypes As Object
        Dim vPropValues As Object
        Dim vResolvedValues As Object
        Dim vLinkToBOM As Object

        swCustPropMgrMain.GetAll3(vPropNames, vPropTypes, vPropValues, vResolvedValues, vLinkToBOM)   '3 is catching also null
        For i = 0 To intCount - 1
            swCustPropMgrMain.GetType2(vPropNames(i))
            swCustPropMgrMain.Delete(vPropNames(i))
        Next i

    End Sub

    ''' <summary>
    ''' Adds one document-level property per table row whose Name is not empty, turning the Type
    ''' label back into a swCustomInfoType_e value. A DBNull or empty Name gives "" from ToString,
    ''' which equals Nothing in a VB string compare, so such rows are skipped.
    ''' </summary>
    Private Sub Benutzerdefinierte_Eigenschaften_von_DT_schreiben()
        Dim MyData As New DataTable
        ' Uses whatever table is bound right now, including rows added by CSV import and edits not
        ' yet stored.
        MyData = TryCast(dgvMainProp.DataSource, DataTable)

        For Each DataRows As DataRow In MyData.Rows
            If DataRows.Item(0).ToString <> Nothing Then
                Dim Col_MainPropName As String
                Dim Col_MainPropValue As String
                Dim Col_MainPropType As String

                Col_MainPropName = CStr(DataRows.Item(0))
                Col_MainPropType = CStr(DataRows.Item(1))
                ' The value is normalized once here, so the Yes/No case below, which does not set
                ' it again, carries the cell text or "".
                If IsDBNull(DataRows.Item(2)) Then
                    Col_MainPropValue = ""
                Else
                    Col_MainPropValue = CStr(DataRows.Item(2))
                End If

                Dim myInternalTypeConvert As String

                ' Option Compare Text makes this label match ignore case. A label that is none of
                ' the four is stored as Text.
                Select Case Col_MainPropType
                    Case OptionText(0)
                        myInternalTypeConvert = swCustomInfoType_e.swCustomInfoText
                        If (IsDBNull(DataRows.Item(2))) Then
                            Col_MainPropValue = ""
                        Else
                            Col_MainPropValue = CStr(DataRows.Item(2))
                        End If

                    Case OptionText(1)
                        myInternalTypeConvert = swCustomInfoType_e.swCustomInfoDate
                        If (IsDBNull(DataRows.Item(2))) Then
                            Col_MainPropValue = ""
                        Else
                            Col_MainPropValue = CStr(DataRows.Item(2))
                        End If

                    Case OptionText(2)
                        myInternalTypeConvert = swCustomInfoType_e.swCustomInfoNumber
                        If (IsDBNull(DataRows.Item(2))) Then
                            ' Example: a Number row with an empty Value cell is written as
                            ' Add2(name, Number, "0").
                            Col_MainPropValue = CStr(0)     'Da Zahl kein Leerzeichen verträgt, wird 0 eingesetzt
                        Else
                            Col_MainPropValue = CStr(DataRows.Item(2))
                        End If

                    Case OptionText(3)
                        ' A Yes/No row keeps the value read above, normally OptionText(4) or
                        ' OptionText(5) picked in its combo cell.
                        myInternalTypeConvert = swCustomInfoType_e.swCustomInfoYesOrNo

                    Case Else
                        myInternalTypeConvert = swCustomInfoType_e.swCustomInfoText
                        If (IsDBNull(DataRows.Item(2))) Then
                            Col_MainPropValue = ""
                        Else
                            Col_MainPropValue = CStr(DataRows.Item(2))
                        End If

                End Select

                ' SWResult is not inspected. A row the model rejects shows up only as missing
                ' after the rebuild that follows.
                Dim SWResult As Long
                SWResult = swCustPropMgrMain.Add2(Col_MainPropName, myInternalTypeConvert, Col_MainPropValue)
            End If
        Next DataRows
    End Sub

    ''' <summary>
    ''' Rebuilds the document-level table from the model. It creates a new DataTable keyed on Name
    ''' and adds one row per property with its type label and unresolved value. Then it binds the
    ''' table and gives each row a combo Value cell if the type is Yes/No, or a text cell otherwise.
    ''' </summary>
    Private Sub CreateMainPropertiesDataTable()
        'Delarieren der Variablen 
        Dim MainPropType As Integer

        Dim myMainPropNames As Object
        Dim myMainPropTypes As Object
        Dim myMainPropValues As Object
        Dim myMainPropResolvedValues As Object
        Dim myMainPropLinkToBOMs As Object

        Dim intCountMainProperties As Integer

        ' Create dgv-Main-Data-Table and define columns
        MainDataTableData = New DataTable
        ' Unique makes Name a key. A name typed twice raises a constraint error when the row is
        ' committed, and the grid reports that through DataError.
        MainDataTableData.Columns.Add("Name", GetType(String)).Unique = True
        MainDataTableData.Columns.Add("Type", GetType(String))
        MainDataTableData.Columns.Add("Value", GetType(String))

        'Hohlen Anzahl der vorhandenen Dokument-Eigenschaften
        intCountMainProperties = swCustPropMgrMain.Count

        'Hohlen aller Eigenschaftsnamen
        swCustPropMgrMain.GetAll3(myMainPropNames, myMainPropTypes, myMainPropValues, myMainPropResolvedValues, myMainPropLinkToBOMs)

        Dim myMainPropertyNames As Object
        myMainPropertyNames = swCustPropMgrMain.GetNames     'Neu: Get names replaces GetPropertyNames (deprecated in 2005),
        'because ni does not support multi-lang. We changed to GetNames, because getPropertynames not existed in VBA

        For i = 0 To intCountMainProperties - 1
            'Holen der SW-internen INTEGER Zahl
            MainPropType = swCustPropMgrMain.GetType2(myMainPropNames(i))
            'Umwandeln der intern bekannnten Zahl in eine bekannte Option aus dem Typumwandlungsselectcase schreiben
            Dim myTypeConvertSelectCase As String
            ' Types other than the four known ones are shown as Text, so a later Apply writes them
            ' back as Text.
            Select Case MainPropType
                Case swCustomInfoType_e.swCustomInfoText
                    myTypeConvertSelectCase = OptionText(0)
                Case swCustomInfoType_e.swCustomInfoDate
                    myTypeConvertSelectCase = OptionText(1)
                Case swCustomInfoType_e.swCustomInfoNumber
                    myTypeConvertSelectCase = OptionText(2)
                Case swCustomInfoType_e.swCustomInfoYesOrNo
                    myTypeConvertSelectCase = OptionText(3)
                Case Else
                    myTypeConvertSelectCase = OptionText(0)
            End Select

            ' To add a new row to the DataTable, create a DataRow object, and then add it to the Rows collection.
            MainDataTableData.Rows.Add(myMainPropNames(i), myTypeConvertSelectCase, myMainPropValues(i))

            ' Sets the default Type for rows added to the table later. Being inside the loop, it
            ' runs only when at least one property exists.
            MainDataTableData.Columns("Type").DefaultValue = OptionText(0)
        Next i

        ' Binding must come before the cell swap below, because the grid rows exist only once the
        ' table is bound.
        dgvMainProp.DataSource = MainDataTableData

        ' Set ComboBox-Column for the 3rd coloumn (idx 2)
        Dim idxRow As Integer
        ' Rows.Count includes the grid's empty new row at the end, which gets a text cell here.
        For idxRow = 0 To dgvMainProp.Rows.Count - 1 Step 1
            ' Example: a Yes/No property with value Yes gets a combo offering OptionText(4) and
            ' OptionText(5), and its stored value is put back into that combo.
            If CStr(dgvMainProp.Rows(idxRow).Cells.Item(1).Value) = OptionText(3) Then
                'Wert Zelle sichern
                Dim MyValue As String
                ' The value is kept first because the replacement cell starts without one.
                MyValue = dgvMainProp.Rows(idxRow).Cells.Item(2).Value

                ' Create a combobox
                Dim myCBX As New DataGridViewComboBoxCell
                myCBX.Items.Add(OptionText(4))
                myCBX.Items.Add(OptionText(5))
                MakeRoomForCell(dgvMainProp.Rows(idxRow), 2)      ' Mono inserts on Cells(2) = cell (UiHelper)
                dgvMainProp.Rows(idxRow).Cells(2) = myCBX
                dgvMainProp.Rows(idxRow).Cells(2).Value = MyValue

            Else
                ' Every other row gets a fresh text cell, so the kind of Value cell always matches
                ' the row's type after a rebuild.
                Dim MyNewTextCell As New DataGridViewTextBoxCell
                MakeRoomForCell(dgvMainProp.Rows(idxRow), 2)      ' Mono inserts on Cells(2) = cell (UiHelper)
                dgvMainProp.Rows(idxRow).Cells(2) = MyNewTextCell
            End If
        Next

    End Sub

    ''' <summary>
    ''' Same snapshot-then-delete loop as Benutzerdefinierte_Eigenschaften_Loeschen, run on the
    ''' configuration manager.
    ''' </summary>
    Private Sub Konfigurationsspezifische_Eigenschaften_Loeschen()
        Dim intCount As Integer = swCustPropMgrConf.Count

        Dim vPropNames As Object
        Dim vPropTypes As Object
        Dim vPropValues As Object
        Dim vResolvedValues As Object
        Dim vLinkToBOM As Object

        swCustPropMgrConf.GetAll3(vPropNames, vPropTypes, vPropValues, vResolvedValues, vLinkToBOM)   '3 is catching also null
        For i = 0 To intCount - 1
            swCustPropMgrConf.GetType2(vPropNames(i))
            swCustPropMgrConf.Delete(vPropNames(i))
        Next i

    End Sub

    ''' <summary>
    ''' Writes the configuration table back the same way as the document-level writer. Here the
    ''' value starts as "" and each case fills it, with the Yes/No case copying the cell only when
    ''' it is not DBNull.
    ''' </summary>
    Private Sub Konfigurationsspezifische_Eigenschaften_von_DT_schreiben()
        Dim MyData As New DataTable
        MyData = TryCast(dgvCustomProp.DataSource, DataTable)

        For Each DataRows As DataRow In MyData.Rows
            If DataRows.Item(0).ToString <> Nothing Then
                Dim Col_ConfPropName As String
                Dim Col_ConfPropValue As String
                Dim Col_ConfPropType As String

                Col_ConfPropName = CStr(DataRows.Item(0))
                Col_ConfPropType = CStr(DataRows.Item(1))
                Col_ConfPropValue = ""

                Dim myInternalTypeConvert As String

                ' Option Compare Text makes this label match ignore case, and unknown labels fall
                ' to Text.
                Select Case Col_ConfPropType
                    Case OptionText(0)
                        myInternalTypeConvert = swCustomInfoType_e.swCustomInfoText
                        If (IsDBNull(DataRows.Item(2))) Then
                            Col_ConfPropValue = ""
                        Else
                            Col_ConfPropValue = CStr(DataRows.Item(2))
                        End If

                    Case OptionText(1)
                        myInternalTypeConvert = swCustomInfoType_e.swCustomInfoDate
                        If (IsDBNull(DataRows.Item(2))) Then
                            Col_ConfPropValue = ""
                        Else
                            Col_ConfPropValue = CStr(DataRows.Item(2))
                        End If

                    Case OptionText(2)
                        myInternalTypeConvert = swCustomInfoType_e.swCustomInfoNumber
                        If (IsDBNull(DataRows.Item(2))) Then
                            ' Example: an empty Number cell is written as "0".
                            Col_ConfPropValue = CStr(0)     'Da Zahl kein Leerzeichen verträgt, wird 0 eingesetzt
                        Else
                            Col_ConfPropValue = CStr(DataRows.Item(2))
                        End If

                    Case OptionText(3)
                        myInternalTypeConvert = swCustomInfoType_e.swCustomInfoYesOrNo
                        If Not IsDBNull(DataRows.Item(2)) Then Col_ConfPropValue = CStr(DataRows.Item(2))

                    Case Else
                        myInternalTypeConvert = swCustomInfoType_e.swCustomInfoText
                        If (IsDBNull(DataRows.Item(2))) Then
                            Col_ConfPropValue = ""
                        Else
                            Col_ConfPropValue = CStr(DataRows.Item(2))
                        End If

                End Select

                Dim SWResult As Long
                ' As with the document-level writer, a rejected row is visible only after the
                ' rebuild.
                SWResult = swCustPropMgrConf.Add2(Col_ConfPropName, myInternalTypeConvert, Col_ConfPropValue)
            End If
        Next DataRows
    End Sub

    ''' <summary>
    ''' Same rebuild as CreateMainPropertiesDataTable, for the configuration manager and grid. No
    ''' Type default is set on this table, so new rows get their Type from
    ''' dgvCustomProp_DefaultValuesNeeded.
    ''' </summary>
    Private Sub CreateCustomPropertiesDataTable()
        'Delarieren der Variablen 
        Dim ConfPropType As Integer

        Dim myConfPropNames As Object
        Dim myConfPropTypes As Object
        Dim myConfPropValues As Object
        Dim myConfPropResolvedValues As Object
        Dim myConfPropLinkToBOMs As Object

        Dim intCountConfProperties As Integer

        ' Create dgv-Custom-Data-Table and define columns
        ConfDataTableData = New DataTable
        ConfDataTableData.Columns.Add("Name", GetType(String)).Unique = True
        ConfDataTableData.Columns.Add("Type", GetType(String))
        ConfDataTableData.Columns.Add("Value", GetType(String))

        'Hohlen Anzahl der vorhandenen Dokument-Eigenschaften
        intCountConfProperties = swCustPropMgrConf.Count

        'Hohlen aller Eigenschaftsnamen
        swCustPropMgrConf.GetAll3(myConfPropNames, myConfPropTypes, myConfPropValues, myConfPropResolvedValues, myConfPropLinkToBOMs)


        For i = 0 To intCountConfProperties - 1
            'Holen der SW-internen INTEGER Zahl
            ConfPropType = swCustPropMgrConf.GetType2(myConfPropNames(i))
            'Umwandeln der intern bekannnten Zahl in eine bekannte Option aus dem Typumwandlungsselectcase schreiben
            Dim myTypeConvertSelectCase As String
            Select Case ConfPropType
                Case swCustomInfoType_e.swCustomInfoText
                    myTypeConvertSelectCase = OptionText(0)
                Case swCustomInfoType_e.swCustomInfoDate
                    myTypeConvertSelectCase = OptionText(1)
                Case swCustomInfoType_e.swCustomInfoNumber
                    myTypeConvertSelectCase = OptionText(2)
                Case swCustomInfoType_e.swCustomInfoYesOrNo
                    myTypeConvertSelectCase = OptionText(3)
                Case Else
                    myTypeConvertSelectCase = OptionText(0)
            End Select

            ' To add a new row to the DataTable, create a DataRow object, and then add it to the Rows collection.
            ConfDataTableData.Rows.Add(myConfPropNames(i), myTypeConvertSelectCase, myConfPropValues(i))
        Next i

        ' Binding first creates the grid rows that the loop below converts.
        dgvCustomProp.DataSource = ConfDataTableData

        ' Set ComboBox-Column for the 3rd coloumn (idx 2)
        Dim idxRow As Integer
        ' The trailing new row is counted as well and receives a text cell.
        For idxRow = 0 To dgvCustomProp.Rows.Count - 1 Step 1
            If CStr(dgvCustomProp.Rows(idxRow).Cells(1).Value) = OptionText(3) Then
                'Wert Zelle sichern
                Dim MyValue As String
                MyValue = dgvCustomProp.Rows(idxRow).Cells(2).Value

                'Neue Combobox initiieren
                Dim myCBX As New DataGridViewComboBoxCell
                myCBX.Items.Add(OptionText(4))
                myCBX.Items.Add(OptionText(5))
                MakeRoomForCell(dgvCustomProp.Rows(idxRow), 2)      ' Mono inserts on Cells(2) = cell (UiHelper)
                dgvCustomProp.Rows(idxRow).Cells(2) = myCBX
                dgvCustomProp.Rows(idxRow).Cells(2).Value = MyValue
            Else
                Dim MyNewTextCell As New DataGridViewTextBoxCell
                MakeRoomForCell(dgvCustomProp.Rows(idxRow), 2)      ' Mono inserts on Cells(2) = cell (UiHelper)
                dgvCustomProp.Rows(idxRow).Cells(2) = MyNewTextCell
            End If
        Next
    End Sub

    ''' <summary>
    ''' Hides this form, shows the part menu modally and disposes this form once that menu closes.
    ''' Pending edits are not written.
    ''' </summary>
    Private Sub btnBackToMenu_Click(sender As Object, e As EventArgs) Handles btnBackToMenu.Click
        Me.Hide()
        Dim objPartForm As New frmPart
        objPartForm.ShowDialog()

        'CloseActualForm
        Me.Dispose()
    End Sub

#End Region

#Region "Zeilen verschieben, löschen, alle Löschen"
    'Aktuellen Eintrag entfernen
    Private Sub btnDeleteSelectedRow_Click(sender As Object, e As EventArgs) Handles btnDeleteSelectedRow.Click

        ' Tab index 0 holds the document-level grid and index 1 the configuration grid. Only the
        ' visible tab is affected.
        If tcProperties.SelectedIndex = 0 Then
            ' A grid always carries its new-row placeholder, so Count > 1 means at least one real
            ' row. The placeholder itself is refused.
            If dgvMainProp.Rows.Count > 1 AndAlso Not dgvMainProp.CurrentRow.IsNewRow Then
                ' Deleted in the bound table, as Mono's grid needs (UiHelper).
                DeleteCurrentRow(dgvMainProp)
                lblChangesSaved.Visible = True
            Else
                ' msgtext(3) is shown when there is no row that can be deleted.
                MessageBox.Show(msgtext(3), "SWXHelper", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
        End If

        If tcProperties.SelectedIndex = 1 Then
            If dgvCustomProp.Rows.Count > 1 AndAlso Not dgvCustomProp.CurrentRow.IsNewRow Then
                ' Deleted in the bound table, as Mono's grid needs (UiHelper).
                DeleteCurrentRow(dgvCustomProp)
                lblChangesSaved.Visible = True
            Else
                MessageBox.Show(msgtext(3), "SWXHelper", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
        End If
    End Sub

    'Alle Einträge im aktuellen Reiter entfernen
    Private Sub btnDeleteAllRows_Click(sender As Object, e As EventArgs) Handles btnDeleteAllRows.Click
        ' Clears the bound DataTable, and the grid follows through binding. The model is unchanged
        ' until Apply, where an empty table makes the delete remove all properties and the write
        ' add none.
        If tcProperties.SelectedIndex = 0 Then
            ' More than the placeholder row means there is something to clear.
            If dgvMainProp.Rows.Count > 1 Then
                MainDataTableData.Rows.Clear()
                lblChangesSaved.Visible = True
            Else
                MessageBox.Show(msgtext(3), "SWXHelper", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
        End If

        If tcProperties.SelectedIndex = 1 Then
            If dgvCustomProp.Rows.Count > 1 Then
                ConfDataTableData.Rows.Clear()
                lblChangesSaved.Visible = True
            Else
                MessageBox.Show(msgtext(3), "SWXHelper", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
        End If
    End Sub
#End Region

#Region "CSVimport/export"
    ''' <summary>
    ''' Opens the import dialog on the grid of the visible tab. OK only marks changes as pending,
    ''' and the imported rows reach the model on Apply.
    ''' </summary>
    Private Sub btnCSVimport_Click(sender As Object, e As EventArgs) Handles btnCSVimport.Click
        Dim ThisWindow As New frmASMEasyProperties_CSVimport
        If tcProperties.SelectedIndex = 0 Then
            ThisWindow.TargetDGV = dgvMainProp
        Else
            ThisWindow.TargetDGV = dgvCustomProp
        End If

        ' Only the Text label is passed, as a single string rather than the whole array.
        ThisWindow.OptionText = OptionText(0)

        Dim objResult As DialogResult

        objResult = ThisWindow.ShowDialog

        If objResult = DialogResult.OK Then
            'DialogResult.OK
            lblChangesSaved.Visible = True
        Else
            'DialogResult.Cancel
        End If
    End Sub

    'CSV-Export
    Private Sub btnCSVexport_Click(sender As Object, e As EventArgs) Handles btnCSVexport.Click
        ' The export dialog gets the visible grid and the model document. It does not change the
        ' pending state.
        Dim ThisWindow As New frmASMEasyProperties_CSVexport

        If tcProperties.SelectedIndex = 0 Then
            ThisWindow.TargetDGV = dgvMainProp
        Else
            ThisWindow.TargetDGV = dgvCustomProp
        End If
        ThisWindow.myCurrentChildModelDoc = CurrentChildModelDoc
        ThisWindow.ShowDialog()
    End Sub
#End Region

    ''' <summary>
    ''' Reads both tables again from the model, discarding every edit not yet applied.
    ''' </summary>
    Private Sub btnReset_Click(sender As Object, e As EventArgs) Handles btnReset.Click
        CreateMainPropertiesDataTable()
        ' The create method has already bound this table, so this assignment repeats that binding.
        dgvMainProp.DataSource = MainDataTableData
        lblChangesSaved.Visible = False

        CreateCustomPropertiesDataTable()
        dgvCustomProp.DataSource = ConfDataTableData
        lblChangesSaved.Visible = False
    End Sub

#Region "Zellenrohdaten"
    ''' <summary>
    ''' Checks the Value cell of the row being left according to the row type. Number values must be
    ''' digits only, and Date values are rewritten as dd.MM.yyyy.
    ''' </summary>
    Private Sub MyDGV_CellLeave(MyDGV As DataGridView, e As DataGridViewCellEventArgs)
        Console.WriteLine("MyDGV_CellLeave")
        'Wert auf Validität Prüfen
        If CStr(MyDGV.Rows(e.RowIndex).Cells(1).Value) = OptionText(2) Then       'Zahl
            If Not (MyDGV.Rows(e.RowIndex).Cells(2) Is DBNull.Value) Then
                Dim dgvRow1 As DataGridViewRow = MyDGV.Rows(e.RowIndex)
                If Not Trim(dgvRow1.Cells(2).Value.ToString) = "" Then
                    'Bei Zahl nur Ganzzahlen zulassen
                    If IntOnly(dgvRow1.Cells(2).Value.ToString) = True Then
                        'Achtung! Nur Ganzzahl!
                        MessageBox.Show(msgtext(4), "SWXHelper", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

                        'Wert NICHT leeren, da Standard "", wenn Wert leer ist...
                        Exit Sub
                    End If
                End If
            End If
        End If

        If CStr(MyDGV.Rows(e.RowIndex).Cells(1).Value) = OptionText(1) Then       'Datum
            If Not (MyDGV.Rows(e.RowIndex).Cells(2) Is DBNull.Value) Then
                Dim dgvRow1 As DataGridViewRow = MyDGV.Rows(e.RowIndex)
                If Not Trim(dgvRow1.Cells(2).Value.ToString) = "" Then
                    Dim parseDate1 As Date
                    ' Day and month may have one or two digits, separated by "-", "." or "/",
                    ' followed by a four-digit year. Day always comes before month.
                    Dim formatStrings As String() = {"d-MM-yyyy", "dd-MM-yyyy", "dd-M-yyyy", "d-M-yyyy", "d.MM.yyyy", "dd.MM.yyyy", "dd.M.yyyy", "d.M.yyyy", "d/MM/yyyy", "dd/MM/yyyy", "dd/M/yyyy", "d/M/yyyy"}

                    ' InvariantCulture keeps parsing independent of the user's regional settings.
                    ' For example, day 5 and month 3 typed with slashes comes out with two-digit
                    ' day and month joined by dots.
                    If Date.TryParseExact(dgvRow1.Cells(2).Value.ToString, formatStrings, CultureInfo.InvariantCulture, DateTimeStyles.None, parseDate1) Then
                        Console.WriteLine("Success! {0}", parseDate1.ToString())

                        Dim myNewFormatString As String = "dd.MM.yyyy"
                        dgvRow1.Cells(2).Value = parseDate1.ToString(myNewFormatString)
                    Else
                        MessageBox.Show(msgtext(5), "SWXHelper", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        ' An unparsable date is cleared to DBNull, which the writers store as "".
                        dgvRow1.Cells(2).Value = DBNull.Value
                        Exit Sub
                    End If

                End If
            End If
        End If
    End Sub

    Private Sub dgvMainProp_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvMainProp.CellContentClick

    End Sub

    Private Sub MyDGV_CellEndEdit(MyDGV As DataGridView, e As DataGridViewCellEventArgs)
        Console.WriteLine("MyDGV_CellEndEdit")
    End Sub

    Private Sub dgvMainProp_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles dgvMainProp.CellEndEdit
        MyDGV_CellEndEdit(sender, e)
    End Sub

    Private Sub dgvCustomProp_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles dgvCustomProp.CellEndEdit
        MyDGV_CellEndEdit(sender, e)
    End Sub

    ''' <summary>
    ''' CellLeave fires for every column, so the check also runs when the user leaves the Name or
    ''' Type cell.
    ''' </summary>
    Private Sub dgvMainProp_CellLeave(sender As Object, e As DataGridViewCellEventArgs) Handles dgvMainProp.CellLeave
        MyDGV_CellLeave(sender, e)
    End Sub

    Private Sub dgvCustomProp_CellLeave(sender As Object, e As DataGridViewCellEventArgs) Handles dgvCustomProp.CellLeave
        MyDGV_CellLeave(sender, e)
    End Sub

    ''' <summary>
    ''' Returns True when the trimmed text holds any character other than 0-9. For example, "42"
    ''' gives False, "4 2" gives True and "" gives False.
    ''' </summary>
    Private Function IntOnly(ByVal MyValue As String) As Boolean
        Dim matchIsNotNum As Boolean
        matchIsNotNum = System.Text.RegularExpressions.Regex.IsMatch(MyValue.Trim(), "[^0-9]+")

        Return matchIsNotNum
    End Function

#End Region

#Region "Value changes"
    Private Sub dgvMainProp_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles dgvMainProp.CellValueChanged
        MyDGV_CellValueChanged(sender, e)
    End Sub

    Private Sub dgvCustomProp_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles dgvCustomProp.CellValueChanged
        MyDGV_CellValueChanged(sender, e)
    End Sub

    ''' <summary>
    ''' Runs on every committed change. Type picks are committed at once by the
    ''' CurrentCellDirtyStateChanged handlers, so switching a row's type swaps its Value cell
    ''' immediately and sets the pending marker.
    ''' </summary>
    Private Sub MyDGV_CellValueChanged(MyDGV As DataGridView, e As DataGridViewCellEventArgs)
        Console.WriteLine("MyDGV_CellValueChanged")


        If Not MyDGV.Rows(e.RowIndex).Cells(1) Is DBNull.Value Then
            Try
                If CStr(MyDGV.Rows(e.RowIndex).Cells(1).Value) = OptionText(0) Then         'Text
                    ' The changed cell is a combo cell when the Type column changed. A switch to
                    ' Text therefore turns the Value cell back into a text cell, while typing in a
                    ' text Value cell leaves it alone.
                    If TypeOf (MyDGV(e.ColumnIndex, e.RowIndex)) Is DataGridViewComboBoxCell Then
                        Dim myNewTextCell As New DataGridViewTextBoxCell
                        MakeRoomForCell(MyDGV.Rows(e.RowIndex), 2)      ' Mono inserts on Cells(2) = cell (UiHelper)
                        MyDGV.Rows(e.RowIndex).Cells(2) = myNewTextCell
                    End If
                End If

                If CStr(MyDGV.Rows(e.RowIndex).Cells(1).Value) = OptionText(1) Then         'Datum
                    If TypeOf (MyDGV(e.ColumnIndex, e.RowIndex)) Is DataGridViewComboBoxCell Then
                        Dim myNewTextCell As New DataGridViewTextBoxCell
                        MakeRoomForCell(MyDGV.Rows(e.RowIndex), 2)      ' Mono inserts on Cells(2) = cell (UiHelper)
                        MyDGV.Rows(e.RowIndex).Cells(2) = myNewTextCell
                    End If
                End If

                If CStr(MyDGV.Rows(e.RowIndex).Cells(1).Value) = OptionText(2) Then         'Zahlendefinition
                    If TypeOf (MyDGV(e.ColumnIndex, e.RowIndex)) Is DataGridViewComboBoxCell Then
                        Dim myNewTextCell As New DataGridViewTextBoxCell
                        MakeRoomForCell(MyDGV.Rows(e.RowIndex), 2)      ' Mono inserts on Cells(2) = cell (UiHelper)
                        MyDGV.Rows(e.RowIndex).Cells(2) = myNewTextCell
                    End If
                End If

                'If Swap to YesNo, replace textbox with ComboBox
                If CStr(MyDGV.Rows(e.RowIndex).Cells(1).Value) = OptionText(3) Then         'Ja/Nein - wechsel der Wertzelle zu ComboBox VerticalScrollingOffset
                    Dim myCBX As New DataGridViewComboBoxCell
                    myCBX.Items.Add(OptionText(4))
                    myCBX.Items.Add(OptionText(5))
                    MakeRoomForCell(MyDGV.Rows(e.RowIndex), 2)      ' Mono inserts on Cells(2) = cell (UiHelper)
                    MyDGV.Rows(e.RowIndex).Cells(2) = myCBX

                    With MyDGV.Rows(e.RowIndex)
                        ' Normalization rules: an empty value becomes OptionText(4), OptionText(4)
                        ' and OptionText(5) are kept and anything else becomes OptionText(4). For
                        ' example, switching a Text row holding "abc" to Yes/No gives "Yes".
                        If .Cells(1).Value = OptionText(3) And IsDBNull(.Cells(2).Value) Then
                            .Cells(2).Value = OptionText(4)         'nein
                        ElseIf .Cells(1).Value = OptionText(3) And CStr(.Cells(2).Value) = OptionText(5) Then
                            .Cells(2).Value = OptionText(5)         'ja
                        ElseIf .Cells(1).Value = OptionText(3) And CStr(.Cells(2).Value) = OptionText(4) Then
                            .Cells(2).Value = OptionText(4)         'nein
                        ElseIf .Cells(1).Value = OptionText(3) And CStr(.Cells(2).Value) <> OptionText(4) And CStr(.Cells(2).Value) <> OptionText(5) Then
                            .Cells(2).Value = OptionText(4)         'nein
                        End If
                    End With
                End If

            Catch excp As Exception
                ' A failure while swapping cells is only written to the console, and the change is
                ' still flagged below.
                Console.WriteLine("Error CellValueChanged: {0}", excp.Message)
            End Try
        End If

        lblChangesSaved.Visible = True   'Anzeige Änderungen noch übernehmen.

        ' Forces a repaint so a swapped cell shows at once.
        MyDGV.Invalidate()
    End Sub

    ''' <summary>
    ''' A row the user starts typing in begins with type Text instead of an empty Type cell.
    ''' </summary>
    Private Sub dgvCustomProp_DefaultValuesNeeded(sender As Object, e As DataGridViewRowEventArgs) Handles dgvCustomProp.DefaultValuesNeeded
        e.Row.Cells(1).Value = OptionText(0)            'Texttyp als Standard einrichten
    End Sub

    Private Sub dgvMainProp_DefaultValuesNeeded(sender As Object, e As DataGridViewRowEventArgs) Handles dgvMainProp.DefaultValuesNeeded
        e.Row.Cells(1).Value = OptionText(0)            'Texttyp als Standard einrichten
    End Sub

    ''' <summary>
    ''' Commits a combo pick immediately instead of on cell leave, so CellValueChanged fires as soon
    ''' as a type or Yes/No value is chosen.
    ''' </summary>
    Private Sub dgvMainProp_CurrentCellDirtyStateChanged(sender As Object, e As EventArgs) Handles dgvMainProp.CurrentCellDirtyStateChanged
        If dgvMainProp.IsCurrentCellDirty Then
            dgvMainProp.CommitEdit(DataGridViewDataErrorContexts.Commit)
        End If
    End Sub

    Private Sub dgvCustomProp_CurrentCellDirtyStateChanged(sender As Object, e As EventArgs) Handles dgvCustomProp.CurrentCellDirtyStateChanged
        If dgvCustomProp.IsCurrentCellDirty Then
            dgvCustomProp.CommitEdit(DataGridViewDataErrorContexts.Commit)
        End If
    End Sub

    Private Sub dgvMainProp_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles dgvMainProp.DataError
        MyDGV_DataError(sender, e)
    End Sub

    Private Sub dgvCustomProp_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles dgvCustomProp.DataError
        MyDGV_DataError(sender, e)
    End Sub

    ''' <summary>
    ''' Any binding or conversion error, such as a duplicate Name or an unknown Type label, shows
    ''' msgtext(7) and cancels the failing operation.
    ''' </summary>
    Private Sub MyDGV_DataError(MyDGV As DataGridView, e As DataGridViewDataErrorEventArgs)
        MessageBox.Show(msgtext(7), "SWXHelper", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        e.Cancel = True
    End Sub
#End Region

End Class
