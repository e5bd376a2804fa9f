' Edits the file-level and configuration-specific custom properties of components of the active
' SolidWorks assembly. Load builds a component tree; selecting a node makes FindMyFileInTree set
' CurrentChildModelDoc and both property managers, and the Create...DataTable methods copy each
' manager's properties into a table bound to a grid. Grid edits swap value cells between text and
' yes/no combo cells and show lblChangesSaved, whose visibility is the unsaved-changes flag.
' Writing deletes every property of a manager and re-adds each table row. Option Compare Text
' makes = and Select Case string tests here case-insensitive.
Option Compare Text

Imports System.Globalization
Imports System.Text.RegularExpressions

Partial Public Class frmASMEasyProperties
    ''' <summary>
    ''' Document of the component selected in the tree. FindMyFileInTree resets it to Nothing and
    ''' then sets it from the root or from a matching child. btnApply_Click saves it, and the CSV
    ''' export receives it.
    ''' </summary>
    Private CurrentChildModelDoc As SolidWorks.Interop.sldworks.ModelDoc2
    ''' <summary>
    ''' Manager obtained with an empty configuration name, read and rewritten for the first tab
    ''' (dgvMainProp). It is replaced on each tree selection that finds a match.
    ''' </summary>
    Private swCustPropMgrMain As SolidWorks.Interop.sldworks.CustomPropertyManager
    ''' <summary>
    ''' Manager for one named configuration, feeding the second tab (dgvCustomProp). For the root it
    ''' is the assembly's active configuration. For a child it is the configuration the component
    ''' instance references.
    ''' </summary>
    Private swCustPropMgrConf As SolidWorks.Interop.sldworks.CustomPropertyManager
    ''' <summary>
    ''' Indices 0 to 3 are the Type labels offered in both Type columns and stored in the tables'
    ''' Type column. Indices 4 and 5 are the two choices of a yes/no value cell. Index 6 is filled
    ''' in SetFormLanguage but is not added to either Type column.
    ''' </summary>
    Private OptionText(6) As String
    ''' <summary>
    ''' Localized captions and messages. Slots 0 to 9 are filled in SetFormLanguage and read by
    ''' index throughout the form.
    ''' </summary>
    Private msgtext(99) As String
    ''' <summary>
    ''' Rebuilt as new objects on every load or reload, so any reference to an older table no longer
    ''' reflects the grid. The Name column is unique, so a second row with an existing name is
    ''' rejected by the table.
    ''' </summary>
    Private MainDataTableData, ConfDataTableData As DataTable
    Private blnSomeThingChanged As Boolean
    ''' <summary>
    ''' Node last colored by the Validating handler. AfterSelect restores the tree's normal colors
    ''' on it.
    ''' </summary>
    Private previousSelectedNode As TreeNode
    Dim lstStandardProperties


    ''' <summary>
    ''' Fills captions and message slots from the language file, keyed by the form name and a code.
    ''' It must run before the grid initializers, because the column headers and the Type combo
    ''' items are copied from msgtext and OptionText at that time.
    ''' </summary>
    Private Sub SetFormLanguage()
        ' Frage: Optiontexte: Texte
        OptionText(0) = ReadFromLanguageFile(Me.Name, "*4100")   ' "Text"
        OptionText(1) = ReadFromLanguageFile(Me.Name, "*4101") ' "Datum"
        OptionText(2) = ReadFromLanguageFile(Me.Name, "*4102")  ' "Zahl"
        OptionText(3) = ReadFromLanguageFile(Me.Name, "*4103") ' "Ja/Nein"
        ' Tabpages
        TabPage1.Text = ReadFromLanguageFile(Me.Name, "*4104")      ' "Main Properties"
        TabPage2.Text = ReadFromLanguageFile(Me.Name, "*4105")   ' "Custom Properties"

        ' Meldungen und Fehlertexte
        msgtext(0) = ReadFromLanguageFile(Me.Name, "*4106") ' "Name"
        msgtext(1) = ReadFromLanguageFile(Me.Name, "*4107") ' "Format"
        msgtext(2) = ReadFromLanguageFile(Me.Name, "*4108") ' "Wert"
        msgtext(3) = ReadFromLanguageFile(Me.Name, "*4109") ' "DataGrid enthält nur einen Eintrag" & vbCrLf & "und kann NICHT gelöscht werden"
        msgtext(4) = ReadFromLanguageFile(Me.Name, "*4110") ' "DIN 6776 Ziffern dürfen nur Ganzzahlen enthalten!"
        msgtext(5) = ReadFromLanguageFile(Me.Name, "*4111") ' "Das eingegebene Datum wurde nicht erkannt!"
        ' Used as the save-before-leaving prompt in btnEnd_Click, tvAssemblyTree_BeforeSelect and
        ' the FormClosing handler.
        msgtext(6) = ReadFromLanguageFile(Me.Name, "*4112")
        msgtext(7) = ReadFromLanguageFile(Me.Name, "*4113") '"Bei der Datenübernahme in die DataGrid kam es" & vbCrLf & "zu einem Fehler. Meist wird dieser durch eine" & vbCrLf & "fehlerhafte Datumsformatierung ausgelöst"

        gbForCurrentTab.Text = ReadFromLanguageFile(Me.Name, "*4114") ' Aktionen für den aktuellen Tab
        gbForAllTabs.Text = ReadFromLanguageFile(Me.Name, "*4115") ' Global für beide Tabs
        'Buttons
        btnDeleteSelectedRow.Text = ReadFromLanguageFile(Me.Name, "*4116")    'btnDeleteSelectedRow: "Aktuellen Eintrag entfernen"
        btnDeleteAllRows.Text = ReadFromLanguageFile(Me.Name, "*4117")   '   btnDeleteAllRow: "Alle Einträge entfernen"
        btnApply.Text = ReadFromLanguageFile(Me.Name, "*4118")       '   btnApply: "Übernehmen"
        btnReset.Text = ReadFromLanguageFile(Me.Name, "*4119")         '   btnReset: "Zurücksetzen"
        btnEnd.Text = ReadFromLanguageFile(Me.Name, "*4120")         '   btnEnd: "Beenden"
        ' The label's visibility, not its text, is what the rest of the form tests to decide
        ' whether unwritten edits exist.
        lblChangesSaved.Text = ReadFromLanguageFile(Me.Name, "*4121")
        btnBackToMenu.Text = ReadFromLanguageFile(Me.Name, "*4122")        '   btnBackToMenu: "Zurück"
        ' Slots 8 and 9 are the two load-failure messages: no root component, and no active
        ' document.
        msgtext(8) = ReadFromLanguageFile(Me.Name, "*4123")        '   "Error: Cant access to RootComponent"
        msgtext(9) = ReadFromLanguageFile(Me.Name, "*4124")        '   Es kann keine Props geladen werden,
        ' A fixed literal, not read from the language file; it never reaches a Type combo.
        OptionText(6) = "Gleichung" '******* Equation soll nicht im ersten Cut dabei sein ******
        btnCSVimport.Text = ReadFromLanguageFile(Me.Name, "*4130") 'btnCSVimport : CSV importieren
        btnCSVexport.Text = ReadFromLanguageFile(Me.Name, "*4131") 'btnCSVexport : CSV exportieren
    End Sub

    ''' <summary>
    ''' Closes the form. If the unsaved flag is shown, it first offers to write both tabs to the
    ''' property managers. The document itself is not saved here; only btnApply_Click calls Save2.
    ''' </summary>
    Private Sub btnEnd_Click(sender As Object, e As EventArgs) Handles btnEnd.Click
        If lblChangesSaved.Visible Then
            ' Yes writes and then closes. No falls through and closes, discarding the grid edits.
            ' Cancel returns and keeps the form open.
            Dim result = MessageBox.Show(msgtext(6), "SWXHelper", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Exclamation)
            Select Case result
                Case DialogResult.Yes
                    lblChangesSaved.Visible = False
                    ' Deleting first makes properties removed from the grid disappear from the
                    ' document. Rebuilding the table afterwards lets the grid show what the
                    ' manager now holds.
                    Benutzerdefinierte_Eigenschaften_Loeschen()
                    Benutzerdefinierte_Eigenschaften_von_DT_schreiben()
                    CreateMainPropertiesDataTable()
                    dgvMainProp.DataSource = MainDataTableData
                    Konfigurationsspezifische_Eigenschaften_Loeschen()
                    Konfigurationsspezifische_Eigenschaften_von_DT_schreiben()
                    CreateCustomPropertiesDataTable()
                    dgvCustomProp.DataSource = ConfDataTableData
                Case DialogResult.No
                Case DialogResult.Cancel
                    Return
            End Select
        End If
        GlobalCloseRoutine()
    End Sub

    Private Sub tvAssemblyTree_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles tvAssemblyTree.Validating
        ' Colors the selected node so it stays visible when focus leaves the tree. The node is
        ' remembered so AfterSelect can restore its colors. A tree left empty by a failed load has none.
        If Me.tvAssemblyTree.SelectedNode Is Nothing Then Return
        Me.tvAssemblyTree.SelectedNode.BackColor = SystemColors.Highlight
        Me.tvAssemblyTree.SelectedNode.ForeColor = Color.White
        Me.previousSelectedNode = Me.tvAssemblyTree.SelectedNode
    End Sub

    ''' <summary>
    ''' Draws a grip of three gray dots across the splitter bar, 10 pixels apart. For example, with
    ''' SplitterDistance 200 and SplitterWidth 4, xMid is 202. The dots are then centered at
    ''' yMid-10, yMid and yMid+10, and the -2 offsets center each 4x4 ellipse on those points.
    ''' </summary>
    Private Sub SplitContainer1_Paint(ByVal sender As Object, ByVal e As PaintEventArgs) Handles SplitContainer1.Paint
        Dim splitter As SplitContainer = CType(sender, SplitContainer)
        Dim g As Graphics = e.Graphics

        If splitter.Orientation = Orientation.Vertical Then
            ' vertical splitter
            Dim x As Integer = splitter.SplitterDistance
            Dim w As Integer = splitter.SplitterWidth
            ' Integer division, so an odd splitter width rounds the center toward the left edge.
            Dim xMid As Integer = x + w \ 2
            Dim yMid As Integer = splitter.Height \ 2
            For yOffset As Integer = -1 To 1
                g.FillEllipse(Brushes.Gray, xMid - 2, yMid + yOffset * 10 - 2, 4, 4)
            Next
        Else
            ' horizontal splitter
            Dim y As Integer = splitter.SplitterDistance
            Dim h As Integer = splitter.SplitterWidth
            Dim xMid As Integer = splitter.Width \ 2
            Dim yMid As Integer = y + h \ 2
            For xOffset As Integer = -1 To 1
                g.FillEllipse(Brushes.Gray, xMid + xOffset * 10 - 2, yMid - 2, 4, 4)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Repaints the whole container so the grip is drawn at the new splitter position and not left
    ''' at the old one.
    ''' </summary>
    Private Sub SplitContainer1_SplitterMoved(ByVal sender As Object, ByVal e As SplitterEventArgs) Handles SplitContainer1.SplitterMoved
        SplitContainer1.Invalidate()
    End Sub

    ''' <summary>
    ''' Builds the bar's rectangle from the same geometry used for painting, so that only clicks on
    ''' the bar itself are handled.
    ''' </summary>
    Private Sub SplitContainer1_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles SplitContainer1.MouseDown
        Dim splitter As SplitContainer = CType(sender, SplitContainer)
        Dim r As Rectangle
        If splitter.Orientation = Orientation.Vertical Then
            ' vertical splitter
            r = New Rectangle(splitter.SplitterDistance, 0, splitter.SplitterWidth, splitter.Height)
        Else
            ' horizontal splitter
            r = New Rectangle(0, splitter.SplitterDistance, splitter.Width, splitter.SplitterWidth)
        End If
        ' Clicks elsewhere in the container leave the focus unchanged.
        If r.Contains(e.Location) Then
            ' this line removes the focus so that the splitter is not painted as having it
            Me.ActiveControl = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Starts a background thread, sets the yes/no labels, localizes the form and builds the
    ''' component tree from the active document. Selecting the top node at the end raises
    ''' AfterSelect, which loads the grids. If there is no document or no root component, the sub
    ''' returns with an empty tree.
    ''' </summary>
    Private Sub frmASMEasyProperties_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim analyticsThread As System.Threading.Thread

        ' when starting a new thread, that evaluates the  current environment, the main thread will jump away
        ' therefor you will experience an behavior like the main thread has crashed..
        ' So be sure you are executing this part in the new thread
        analyticsThread = New System.Threading.Thread(AddressOf AnalyticDataSender)
        ' As a background thread it does not keep the process alive when the form's thread ends.
        ' The form name is passed to AnalyticDataSender as the start parameter.
        analyticsThread.IsBackground = True
        analyticsThread.Start(Me.Name)
        ' now you can begin your initialisation

        OptionText(4) = "Yes" '  ' JA
        OptionText(5) = "No" ' ' NEIN

        ' Die Sprache für Form und Konsolenprogramm einlesen
        SetFormLanguage()

        ' WaitForms öffnen
        Dim myWaitForm As New frmWait
        myWaitForm.Show()

        ' ImageList aufbauen
        Dim myList As ImageList
        myList = New ImageList
        ' The keys "assembly" and "part" must match the ImageKey values set here in Load and in
        ' TraverseComponent, or nodes show no icon.
        myList.Images.Add("assembly", My.Resources._assembly)
        myList.Images.Add("part", My.Resources.part)
        tvAssemblyTree.ImageList = myList

        ' Tab 0 is selected first and then replaced, so the form opens on the
        ' configuration-specific tab.
        tcProperties.SelectedTab = tcProperties.TabPages(0)
        tcProperties.SelectedTab = tcProperties.TabPages(1)

        ' Derzeitiger aktiv geöffnete Assembly Part ist:
        swModelDoc = CType(swApp.ActiveDoc, SolidWorks.Interop.sldworks.ModelDoc2)

        Dim swComp As SolidWorks.Interop.sldworks.Component2
        Dim StandardProfileName As String
        Dim arrstringinput() As String
        Dim AllProperties As List(Of String)

        ' Falls eine Assembly aktiv geöffnet ist:
        If Not swModelDoc Is Nothing Then ' Checkt ob ein Dokument aktiv geöffnet ist nichts wenn nicht
            LogMessage("ModelDoc isnt empty", "")

            swComp = swModelDoc.ConfigurationManager.ActiveConfiguration.GetRootComponent
            If swComp Is Nothing Then
                MessageBox.Show(msgtext(8), Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                LogMessage("Cant access to RootComponent", "")
                Exit Sub
            End If
            LogMessage("Get RootComponent", "")

            ' Baum frisch erstellen
            tvAssemblyTree.Font = New Font(tvAssemblyTree.Font.FontFamily, "8")
            Dim TopNode As TreeNode

            ' Root text and Tag are both Name2. FindMyFileInTree recognizes the root by comparing
            ' the Tag with the root component's Name2.
            TopNode = tvAssemblyTree.Nodes.Add(swComp.Name2)
            TopNode.Tag = swComp.Name2
            TopNode.ImageKey = "assembly"
            TopNode.SelectedImageKey = TopNode.ImageKey
            LogMessage("Start traverse", "")
            TraverseComponent(TopNode, swComp)
            LogMessage("End traverse", "")
            Dim CurrentNode As TreeNode
            ' Only the root is a top-level node, so this expands one level and shows its direct
            ' children. Deeper levels stay collapsed.
            For Each CurrentNode In Me.tvAssemblyTree.Nodes
                CurrentNode.Expand()
            Next CurrentNode
            LogMessage("TreeNode expand", "")
            ' Launch waitform abgelaufen oder durch Systemeingriff geschlossen ?
            myWaitForm.Close()
            LogMessage("Waitform closed", "")

            Me.WindowState = FormWindowState.Normal
            Me.Activate()
            ' Ersten Treenode auswählen 
            tvAssemblyTree.SelectedNode = TopNode
            LogMessage("First Treenode selected", "")


        Else
            ' Reached when SolidWorks has no active document. Load ends before the profile
            ' settings are read.
            MessageBox.Show(msgtext(9), Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If


        ' The setting is a semicolon-separated string. Entries that are empty or only whitespace
        ' are dropped, but kept entries are not trimmed: " A;;B " gives " A" and "B ".
        StandardProfileName = ReadSingleUserSettings("EasyProperties-Profiles", "DEFAULT")
        arrstringinput = StandardProfileName.Split(";"c)


        AllProperties = New List(Of String)
        For Each Schlüssel As String In arrstringinput
            If Trim(Schlüssel) <> "" Then AllProperties.Add(Schlüssel)
        Next Schlüssel


    End Sub

    ' Datagrid mit benötigten Einstellungen Initialisieren
    Private Sub dgvMainProp_Initialisieren()
        ' Clearing DataSource before Columns.Clear drops the previous binding. The three new
        ' columns then map to the table's Name, Type and Value columns through DataPropertyName,
        ' so binding fills them instead of generating extra columns.
        dgvMainProp.DataSource = Nothing
        dgvMainProp.Columns.Clear()
        dgvMainProp.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
        ' Spalte 0 = Name, Spalte 1 = Type (ComboBox), Spalte 2 = Value
        Dim column_0 As New DataGridViewTextBoxColumn
        column_0.HeaderText = msgtext(0)  ' Name           
        column_0.DataPropertyName = "Name"
        column_0.SortMode = DataGridViewColumnSortMode.NotSortable

        Dim column_1 As New DataGridViewComboBoxColumn
        With column_1
            .HeaderText = msgtext(1)  'Type  "Type"
            ' The combo holds exactly the four labels the loaders write into Type. A Type value
            ' outside this list cannot be shown by the combo cell and makes the grid raise
            ' DataError.
            .Items.AddRange(OptionText(0), OptionText(1), OptionText(2), OptionText(3))
            .DataPropertyName = "Type"
            .SortMode = DataGridViewColumnSortMode.NotSortable
        End With
        Dim column_2 As New DataGridViewTextBoxColumn
        column_2.Width = 300
        column_2.HeaderText = msgtext(2)  'Value
        column_2.DataPropertyName = "Value"
        column_2.SortMode = DataGridViewColumnSortMode.NotSortable
        ' Column order Name, Type, Value is relied on by index elsewhere: Cells(1) and Cells(2) in
        ' the handlers, and Item(0) to Item(2) in the writers.
        dgvMainProp.Columns.AddRange(column_0, column_1, column_2)

    End Sub


    ' Datagrid mit benötigten Einstellungen Initialisieren
    Private Sub dgvCustomProp_Initialisieren()

        ' Same column layout as dgvMainProp_Initialisieren, built for the configuration-specific
        ' grid.
        dgvCustomProp.DataSource = Nothing
        dgvCustomProp.Columns.Clear()
        dgvCustomProp.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
        ' Spalte 0 = Name, Spalte 1 = Type (ComboBox), Spalte 2 = Value
        Dim column_0 As New DataGridViewTextBoxColumn
        column_0.HeaderText = msgtext(0)  ' Name           
        column_0.DataPropertyName = "Name"
        column_0.SortMode = DataGridViewColumnSortMode.NotSortable

        Dim column_1 As New DataGridViewComboBoxColumn
        With column_1
            .HeaderText = msgtext(1)  'Type  "Type"
            .Items.AddRange(OptionText(0), OptionText(1), OptionText(2), OptionText(3))
            .DataPropertyName = "Type"
            .ValueMember = 0
            .SortMode = DataGridViewColumnSortMode.NotSortable
        End With
        Dim column_2 As New DataGridViewTextBoxColumn
        column_2.Width = 300
        column_2.HeaderText = msgtext(2)  'Value
        column_2.DataPropertyName = "Value"
        column_2.SortMode = DataGridViewColumnSortMode.NotSortable
        dgvCustomProp.Columns.AddRange(column_0, column_1, column_2)

    End Sub
    ''' <summary>
    ''' Recursively adds one node per child component, depth first, and descends into each added
    ''' node. Node text is the short name from NameTransforming, while Tag keeps the full Name. The
    ''' icon is chosen from the child's document type.
    ''' </summary>
    Private Sub TraverseComponent(ByVal mynode As TreeNode, ByVal comp As SolidWorks.Interop.sldworks.Component2)
        'Call membership function with Child component
        Dim vChildComp As Object
        vChildComp = comp.GetChildren()
        Dim i As Integer
        Dim swChildComp As SolidWorks.Interop.sldworks.Component2
        Dim swChildNode As TreeNode
        For i = 0 To UBound(vChildComp)
            swChildComp = vChildComp(i)
            ' Components with suppression state 0, 1 or 4 are skipped together with their whole
            ' subtree. States 2, 3 and 5, and any value not listed, are added and descended into.
            Select Case swChildComp.GetSuppression2
                Case 0, 1, 4
                    GoTo weiter
                Case 2, 3, 5
                    'Continue, other states
            End Select
            ' Only the displayed text is shortened. FindMyFileInTree later receives the Tag, so it
            ' searches with the full name.
            swChildNode = mynode.Nodes.Add(NameTransforming(swChildComp.Name))
            swChildNode.Tag = swChildComp.Name
            Dim swModelDoc As SolidWorks.Interop.sldworks.ModelDoc2
            ' A document type of 2 gets the assembly icon. Any other type, and a child that
            ' returns no document, gets the part icon.
            swModelDoc = swChildComp.GetModelDoc2
            If swModelDoc IsNot Nothing Then
                If swModelDoc.GetType = 2 Then
                    swChildNode.ImageKey = "assembly"
                Else
                    swChildNode.ImageKey = "part"
                End If
            Else
                swChildNode.ImageKey = "part"
            End If
            swModelDoc = Nothing
            'Recursive call to function.
            TraverseComponent(swChildNode, swChildComp)

' Jump target for skipped components: node creation and recursion are bypassed and the loop moves
' to the next child.
weiter:

        Next i
    End Sub

    ''' <summary>
    ''' Returns the text after the last "/". "Sub1-1/Part2-1" gives "Part2-1". A name without "/"
    ''' makes InStrRev return 0, so Mid starts at 1 and returns the whole name.
    ''' </summary>
    Private Function NameTransforming(ByVal ChildCompName As String)

        ' Name für treenode erstellen
        Dim swShortName As Object
        swShortName = Mid(ChildCompName, InStrRev(ChildCompName, "/", , CompareMethod.Text) + 1)

        NameTransforming = swShortName

    End Function


    ''' <summary>
    ''' Loads the selected component into both grids. FindMyFileInTree must run first because the
    ''' table builders read the property managers it sets. The grids are re-initialized before the
    ''' tables are bound so that the custom columns exist.
    ''' </summary>
    Private Sub tvAssemblyTree_AfterSelect(ByVal sender As Object, ByVal e As TreeViewEventArgs) Handles tvAssemblyTree.AfterSelect
        ' WaitForms öffnen
        Dim myWaitForm As New frmWait
        myWaitForm.Show()
        If Not Me.previousSelectedNode Is Nothing Then
            Me.previousSelectedNode.BackColor = tvAssemblyTree.BackColor
            Me.previousSelectedNode.ForeColor = tvAssemblyTree.ForeColor
        End If
        ' Using the same key for the selected state keeps the icon unchanged when the node is
        ' selected.
        tvAssemblyTree.SelectedNode.SelectedImageKey = tvAssemblyTree.SelectedNode.ImageKey
        FindMyFileInTree(tvAssemblyTree.SelectedNode.Tag)
        dgvMainProp_Initialisieren()
        dgvCustomProp_Initialisieren()
        CreateCustomPropertiesDataTable()
        CreateMainPropertiesDataTable()
        ' Loading replaces and fills cells, which raises CellValueChanged and shows the flag.
        ' Hiding it after both tables are built keeps a fresh load from counting as an edit.
        lblChangesSaved.Visible = False
        ' Launch waitform abgelaufen oder durch Systemeingriff geschlossen ?
        myWaitForm.Close()
        Me.Activate()
    End Sub


    ''' <summary>
    ''' Builds a new table from the file-level manager, binds it to dgvMainProp and then gives each
    ''' row a Value cell matching its type. A Yes/No property with value "Yes" becomes the row
    ''' (name, OptionText(3), "Yes") with a combo cell offering OptionText(4) and OptionText(5).
    ''' </summary>
    Private Sub CreateMainPropertiesDataTable()
        MainDataTableData = New DataTable
        MainDataTableData.Columns.Add("Name", GetType(String)).Unique = True
        MainDataTableData.Columns.Add("Type", GetType(String))
        MainDataTableData.Columns.Add("Value", GetType(String))
        Dim numProps As Integer
        Dim vFieldNamesArr As Object
        Dim vTypeArr As Object
        Dim vValArr As Object
        Dim vResValArr As Object
        Dim propLinks As Object
        Dim preVal As String
        ' The loop runs Count times over the name and value arrays filled by GetAll3. With zero
        ' properties the loop body never runs and the table stays empty.
        numProps = swCustPropMgrMain.Count
        ' N.B. : getAll3 schlägt (nicht meldend) häufig fehl und gibt auch hinten an den returnvaues keine Nummer zurück (nämlich (als Testen) den Status, dann müsste dort eine 0 stehen) ..
        swCustPropMgrMain.GetAll3(vFieldNamesArr, vTypeArr, vValArr, vResValArr, propLinks)

        Dim swPropTypes As Object
        swPropTypes = swCustPropMgrMain.GetNames

        For byteCount2 As Integer = 0 To numProps - 1
            Dim retValType As Integer
            retValType = swCustPropMgrMain.GetType2(vFieldNamesArr(byteCount2))
            ' "Text", "Datum", "Zahl", "Ja/Nein"
            Select Case retValType
                Case SolidWorks.Interop.swconst.swCustomInfoType_e.swCustomInfoText
                    preVal = OptionText(0)

                Case SolidWorks.Interop.swconst.swCustomInfoType_e.swCustomInfoDate
                    preVal = OptionText(1)

                Case SolidWorks.Interop.swconst.swCustomInfoType_e.swCustomInfoNumber
                    preVal = OptionText(2)

                Case SolidWorks.Interop.swconst.swCustomInfoType_e.swCustomInfoYesOrNo
                    preVal = OptionText(3)

                Case Else
                    preVal = OptionText(0)
            End Select
            ' The value column takes the raw value array from GetAll3, not the resolved-value
            ' array, so writing it back keeps what was stored rather than its evaluated result.
            MainDataTableData.Rows.Add(vFieldNamesArr(byteCount2), preVal, vValArr(byteCount2))
            ' Rows added to this table without a Type get the Text label.
            MainDataTableData.Columns("Type").DefaultValue = OptionText(0)
        Next byteCount2
        ' Cells can only be swapped after binding, because the loop below walks grid rows, not
        ' table rows.
        dgvMainProp.DataSource = MainDataTableData

        'Für die Ja/Nein-Fragen müssen ComboBoxen in die Spalte geschrieben werden
        For rowcount As Integer = 0 To dgvMainProp.Rows.Count - 1
            Dim OldTextofValue As String
            ' An Object compared with a String under Option Compare Text, so label case does not
            ' matter. Any row whose Type is not the Yes/No label, including an empty new row,
            ' takes the Else branch.
            If dgvMainProp.Rows(rowcount).Cells(1).Value = OptionText(3) Then  'für Option "Ja/Nein"
                OldTextofValue = dgvMainProp.Rows(rowcount).Cells(2).Value
                Dim myComboBoxCellJN As New DataGridViewComboBoxCell
                myComboBoxCellJN.Items.Add(OptionText(4))
                myComboBoxCellJN.Items.Add(OptionText(5))
                MakeRoomForCell(dgvMainProp.Rows(rowcount), 2)      ' Mono inserts on Cells(2) = cell (UiHelper)
                dgvMainProp.Rows(rowcount).Cells(2) = myComboBoxCellJN
                ' The new combo cell starts empty, so the old value is put back. A stored value
                ' that is neither choice cannot be shown by the combo and leads to the DataError
                ' message.
                dgvMainProp.Rows(rowcount).Cells(2).Value = OldTextofValue
            Else
                Dim myTextBoxCell As New DataGridViewTextBoxCell
                MakeRoomForCell(dgvMainProp.Rows(rowcount), 2)      ' Mono inserts on Cells(2) = cell (UiHelper)
                ' Text cells stay bound to the table, so no value has to be copied back here.
                dgvMainProp.Rows(rowcount).Cells(2) = myTextBoxCell
            End If
        Next rowcount

    End Sub

    ''' <summary>
    ''' Same procedure as CreateMainPropertiesDataTable, but for the configuration-specific manager
    ''' and dgvCustomProp; no default is set for its Type column.
    ''' </summary>
    Private Sub CreateCustomPropertiesDataTable()
        ConfDataTableData = New DataTable
        ConfDataTableData.Columns.Add("Name", GetType(String)).Unique = True
        ConfDataTableData.Columns.Add("Type", GetType(String))
        ConfDataTableData.Columns.Add("Value", GetType(String))

        Dim numProps As Integer
        Dim vFieldNamesArr As Object
        Dim vTypeArr As Object
        Dim vValArr As Object
        Dim vResValArr As Object
        Dim propLinks As Object
        Dim preVal As String
        numProps = swCustPropMgrConf.Count
        ' N.B. : getAll3 schlägt (nicht meldend) häufig fehl und gibt auch hinten an den returnvaues keine Nummer zurück (nämlich (als Testen) den Status, dann müsste dort eine 0 stehen) ..
        swCustPropMgrConf.GetAll3(vFieldNamesArr, vTypeArr, vValArr, vResValArr, propLinks)

        For byteCount2 As Integer = 0 To numProps - 1
            Dim retValType As Integer
            retValType = swCustPropMgrConf.GetType2(vFieldNamesArr(byteCount2))

            Select Case retValType
                Case SolidWorks.Interop.swconst.swCustomInfoType_e.swCustomInfoText
                    preVal = OptionText(0)

                Case SolidWorks.Interop.swconst.swCustomInfoType_e.swCustomInfoDate
                    preVal = OptionText(1)

                Case SolidWorks.Interop.swconst.swCustomInfoType_e.swCustomInfoNumber
                    preVal = OptionText(2)

                Case SolidWorks.Interop.swconst.swCustomInfoType_e.swCustomInfoYesOrNo
                    preVal = OptionText(3)

                Case Else
                    preVal = OptionText(0)
            End Select
            ' Value comes from the raw value array, as in the file-level table.
            ConfDataTableData.Rows.Add(vFieldNamesArr(byteCount2), preVal, vValArr(byteCount2))
        Next byteCount2
        dgvCustomProp.DataSource = ConfDataTableData

        'Für die Ja/Nein-Fragen müssen ComboBoxen in die Spalte geschrieben werden
        For rowcount As Integer = 0 To dgvCustomProp.Rows.Count - 1
            Dim OldTextofValue As String
            If dgvCustomProp.Rows(rowcount).Cells(1).Value = OptionText(3) Then  'für Option "Ja/Nein"
                OldTextofValue = dgvCustomProp.Rows(rowcount).Cells(2).Value
                Dim myComboBoxCellJN As New DataGridViewComboBoxCell
                myComboBoxCellJN.Items.Add(OptionText(4))
                myComboBoxCellJN.Items.Add(OptionText(5))
                MakeRoomForCell(dgvCustomProp.Rows(rowcount), 2)      ' Mono inserts on Cells(2) = cell (UiHelper)
                dgvCustomProp.Rows(rowcount).Cells(2) = myComboBoxCellJN
                dgvCustomProp.Rows(rowcount).Cells(2).Value = OldTextofValue
            Else
                Dim myTextBoxCell As New DataGridViewTextBoxCell
                MakeRoomForCell(dgvCustomProp.Rows(rowcount), 2)      ' Mono inserts on Cells(2) = cell (UiHelper)
                dgvCustomProp.Rows(rowcount).Cells(2) = myTextBoxCell
            End If
        Next rowcount

    End Sub

    ''' <summary>
    ''' Resolves a node's Tag to a document and its two property managers. The root is matched by
    ''' Name2, and any other name is searched among the children. When no component matches,
    ''' CurrentChildModelDoc stays Nothing while both managers keep their previous objects.
    ''' </summary>
    Private Sub FindMyFileInTree(ByVal swChildCompName As String)
        Dim swRootComp As SolidWorks.Interop.sldworks.Component2
        swRootComp = swModelDoc.ConfigurationManager.ActiveConfiguration.GetRootComponent
        CurrentChildModelDoc = Nothing
        If swRootComp.Name2 = swChildCompName Then
            CurrentChildModelDoc = swModelDoc
            swCustPropMgrMain = CurrentChildModelDoc.Extension.CustomPropertyManager("")
            ' The configuration name comes from GetActiveConfigurationName for GetCurrFileName
            ' plus ".sldasm", so the root tab shows that active configuration's properties.
            swCustPropMgrConf = CurrentChildModelDoc.Extension.CustomPropertyManager(swApp.GetActiveConfigurationName(GetCurrFileName & ".sldasm"))
        Else
            TraverseToFindComponent(swRootComp, swChildCompName)
        End If
    End Sub

    ''' <summary>
    ''' Depth-first search comparing each child's Name2 with the requested name. A match sets the
    ''' document and both managers. Exit Sub leaves only the current recursion level, and the
    ''' caller's loop goes on with later siblings.
    ''' </summary>
    Private Sub TraverseToFindComponent(ByVal swComp As SolidWorks.Interop.sldworks.Component2, ByVal swChildCompName As String)
        'Call membership function with Child component
        Dim vChildComp As Object
        vChildComp = swComp.GetChildren()
        Dim i As Long
        Dim swChildComp As SolidWorks.Interop.sldworks.Component2

        For i = 0 To UBound(vChildComp)
            swChildComp = vChildComp(i)
            If swChildCompName = swChildComp.Name2 Then
                CurrentChildModelDoc = swChildComp.GetModelDoc2
                swCustPropMgrMain = CurrentChildModelDoc.Extension.CustomPropertyManager("")
                ' Uses the configuration this component instance references in the assembly, which
                ' can differ from that document's own active configuration.
                swCustPropMgrConf = CurrentChildModelDoc.Extension.CustomPropertyManager(swChildComp.ReferencedConfiguration)
                Exit Sub
            Else
                'Recursive call to function.
                TraverseToFindComponent(swChildComp, swChildCompName)
            End If
        Next i
    End Sub

    ''' <summary>
    ''' Writes both tabs and saves the selected document. Each tab first deletes every property in
    ''' its manager, then adds each table row, then reloads its table from the manager. Save2 runs
    ''' after both property sets are written, so the saved file holds both.
    ''' </summary>
    Private Sub btnApply_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnApply.Click
        lblChangesSaved.Visible = False
        Benutzerdefinierte_Eigenschaften_Loeschen()
        Benutzerdefinierte_Eigenschaften_von_DT_schreiben()
        CreateMainPropertiesDataTable()
        dgvMainProp.DataSource = MainDataTableData
        Konfigurationsspezifische_Eigenschaften_Loeschen()
        Konfigurationsspezifische_Eigenschaften_von_DT_schreiben()
        CurrentChildModelDoc.Save2(True)
        CreateCustomPropertiesDataTable()
        dgvCustomProp.DataSource = ConfDataTableData

    End Sub

    ''' <summary>
    ''' Adds every row of the grid's bound table to the configuration-specific manager. A row's Type
    ''' label picks the SolidWorks type, and the Value is sent as text. A Number row with an empty
    ''' value is written as "0", and every other empty value is written as "".
    ''' </summary>
    Private Sub Konfigurationsspezifische_Eigenschaften_von_DT_schreiben()
        Dim myDataTable As New DataTable
        Dim myDataRow As DataRow
        Dim schlüssel, Typenname, strWert As String
        Dim typeofProperty As String
        Dim longstatus As Long
        ' Reads the table through the grid's DataSource, so it writes whatever table is bound at
        ' that moment, including rows added by CSV import.
        myDataTable = TryCast(dgvCustomProp.DataSource, DataTable)
        For Each myDataRow In myDataTable.Rows
            ' A DBNull name gives "" from ToString, and "" equals Nothing in a Visual Basic string
            ' comparison, so rows without a name are skipped. A name made only of spaces is still
            ' written.
            If myDataRow.Item(0).ToString <> Nothing Then
                schlüssel = myDataRow.Item(0)
                Typenname = myDataRow.Item(1)
                strWert = ""
                ' Matching is case-insensitive under Option Compare Text. A label matching none of
                ' the four, such as one brought in by CSV import, is written as Text.
                Select Case Typenname
                    Case OptionText(0)  '    30 ' Text
                        ' typeofProperty is a String, so the enum is stored as its numeric text
                        ' and converted back to a number when passed to Add2.
                        typeofProperty = SolidWorks.Interop.swconst.swCustomInfoType_e.swCustomInfoText
                        If IsDBNull(myDataRow.Item(2)) Then
                            strWert = ""
                        Else
                            strWert = myDataRow.Item(2)
                        End If
                    Case OptionText(1)   ' 64 ' Date
                        typeofProperty = SolidWorks.Interop.swconst.swCustomInfoType_e.swCustomInfoDate
                        If IsDBNull(myDataRow.Item(2)) Then
                            strWert = ""
                        Else
                            strWert = myDataRow.Item(2)
                        End If
                    Case OptionText(2)  ' 3 ' Number
                        typeofProperty = SolidWorks.Interop.swconst.swCustomInfoType_e.swCustomInfoNumber
                        If IsDBNull(myDataRow.Item(2)) Then
                            ' Assigning 0 to a String stores "0", so an empty Number is written
                            ' with that value.
                            strWert = 0
                        Else
                            strWert = myDataRow.Item(2)
                        End If
                    Case OptionText(3)   ' 11 ' Yes/No
                        typeofProperty = SolidWorks.Interop.swconst.swCustomInfoType_e.swCustomInfoYesOrNo
                        If IsDBNull(myDataRow.Item(2)) Then
                            strWert = ""
                        Else
                            strWert = myDataRow.Item(2)
                        End If
                    Case Else
                        typeofProperty = SolidWorks.Interop.swconst.swCustomInfoType_e.swCustomInfoText
                        If IsDBNull(myDataRow.Item(2)) Then
                            strWert = ""
                        Else
                            strWert = myDataRow.Item(2)
                        End If
                End Select
                longstatus = swCustPropMgrConf.Add2(schlüssel, typeofProperty, strWert)
            End If
        Next myDataRow
    End Sub

    ''' <summary>
    ''' Same as the configuration-specific writer, but for the file-level manager and dgvMainProp's
    ''' table. The value is read once before the type is matched, and that first read is what the
    ''' Yes/No branch writes.
    ''' </summary>
    Private Sub Benutzerdefinierte_Eigenschaften_von_DT_schreiben()
        Dim myDataTable As New DataTable
        Dim myDataRow As DataRow
        Dim schlüssel, Typenname, strWert As String
        Dim typeofProperty As String
        Dim longstatus As Long
        myDataTable = TryCast(dgvMainProp.DataSource, DataTable)
        For Each myDataRow In myDataTable.Rows
            If myDataRow.Item(0).ToString <> Nothing Then
                schlüssel = myDataRow.Item(0)
                Typenname = myDataRow.Item(1)
                ' The Yes/No case below does not reread the value, so this is where a yes/no row's
                ' value (or "" for DBNull) is taken.
                If IsDBNull(myDataRow.Item(2)) Then
                    strWert = ""
                Else
                    strWert = myDataRow.Item(2)
                End If
                Select Case Typenname
                    Case OptionText(0)   ' 30 ' Text
                        typeofProperty = SolidWorks.Interop.swconst.swCustomInfoType_e.swCustomInfoText
                        If IsDBNull(myDataRow.Item(2)) Then
                            strWert = ""
                        Else
                            strWert = myDataRow.Item(2)
                        End If
                    Case OptionText(1)  ' 64 ' Date
                        typeofProperty = SolidWorks.Interop.swconst.swCustomInfoType_e.swCustomInfoDate
                        If IsDBNull(myDataRow.Item(2)) Then
                            strWert = ""
                        Else
                            strWert = myDataRow.Item(2)
                        End If
                    Case OptionText(2)   ' 3 ' Number
                        typeofProperty = SolidWorks.Interop.swconst.swCustomInfoType_e.swCustomInfoNumber
                        If IsDBNull(myDataRow.Item(2)) Then
                            strWert = 0
                        Else
                            strWert = myDataRow.Item(2)
                        End If
                    Case OptionText(3) '  11 ' Yes/No
                        typeofProperty = SolidWorks.Interop.swconst.swCustomInfoType_e.swCustomInfoYesOrNo
                    Case Else
                        typeofProperty = SolidWorks.Interop.swconst.swCustomInfoType_e.swCustomInfoText
                        If IsDBNull(myDataRow.Item(2)) Then
                            strWert = ""
                        Else
                            strWert = myDataRow.Item(2)
                        End If
                End Select
                longstatus = swCustPropMgrMain.Add2(schlüssel, typeofProperty, strWert)
            End If
        Next myDataRow
    End Sub
    ''' <summary>
    ''' Deletes every file-level property that GetAll3 lists, up to Count entries. With no
    ''' properties nothing happens. The writer relies on this to start from an empty set.
    ''' </summary>
    Private Sub Benutzerdefinierte_Eigenschaften_Loeschen()
        Dim numProps As Integer
        Dim strType, sCustPropName As String
        Dim vFieldNamesArr As Object
        Dim vTypeArr As Object
        Dim vValArr As Object
        Dim vResValArr As Object
        Dim propLinks As Object
        numProps = swCustPropMgrMain.Count
        ' N.B. : getAll3 schlägt (nicht meldend) häufig fehl und gibt auch hinten an den returnvaues keine Nummer zurück (nämlich (als Testen) den Status, dann müsste dort eine 0 stehen) ..
        swCustPropMgrMain.GetAll3(vFieldNamesArr, vTypeArr, vValArr, vResValArr, propLinks)

        For byteCount As Integer = 0 To numProps - 1
            strType = swCustPropMgrMain.GetType2(vFieldNamesArr(byteCount))
            sCustPropName = vFieldNamesArr(byteCount)
            swCustPropMgrMain.Delete(sCustPropName)
        Next byteCount

    End Sub

    ''' <summary>
    ''' Counterpart for the configuration-specific manager, run before
    ''' Konfigurationsspezifische_Eigenschaften_von_DT_schreiben.
    ''' </summary>
    Private Sub Konfigurationsspezifische_Eigenschaften_Loeschen()
        Dim numProps As Integer
        Dim strType, sCustPropName As String
        Dim vFieldNamesArr As Object
        Dim vTypeArr As Object
        Dim vValArr As Object
        Dim vResValArr As Object
        Dim propLinks As Object
        numProps = swCustPropMgrConf.Count
        ' N.B. : getAll3 schlägt (nicht meldend) häufig fehl und gibt auch hinten an den returnvaues keine Nummer zurück (nämlich (als Testen) den Status, dann müsste dort eine 0 stehen) ..
        swCustPropMgrConf.GetAll3(vFieldNamesArr, vTypeArr, vValArr, vResValArr, propLinks)

        For byteCount As Integer = 0 To numProps - 1
            strType = swCustPropMgrConf.GetType2(vFieldNamesArr(byteCount))
            sCustPropName = vFieldNamesArr(byteCount)
            swCustPropMgrConf.Delete(sCustPropName)
        Next byteCount

    End Sub

    ''' <summary>
    ''' Opens combo lists with a single click. Column 0 (Name) and header clicks (RowIndex -1) are
    ''' ignored. For a combo cell it makes the cell current, starts editing and drops the list down.
    ''' That cast holds only because the cell was checked to be a combo cell.
    ''' </summary>
    Private Sub dgvMainProp_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvMainProp.CellClick
        If e.ColumnIndex > 0 And e.RowIndex <> -1 Then
            Dim mydgv As System.Windows.Forms.DataGridView
            mydgv = sender
            If TypeOf dgvMainProp(e.ColumnIndex, e.RowIndex) Is System.Windows.Forms.DataGridViewComboBoxCell Then
                mydgv.CurrentCell = mydgv.Rows(e.RowIndex).Cells(e.ColumnIndex)
                mydgv.BeginEdit(True)
                CType(mydgv.EditingControl, DataGridViewComboBoxEditingControl).DroppedDown = True
            End If
            mydgv = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Same single-click opening for the configuration-specific grid.
    ''' </summary>
    Private Sub dgvCustomProp_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvCustomProp.CellClick
        If e.ColumnIndex > 0 And e.RowIndex <> -1 Then
            Dim mydgv As System.Windows.Forms.DataGridView
            mydgv = sender
            If TypeOf dgvCustomProp(e.ColumnIndex, e.RowIndex) Is System.Windows.Forms.DataGridViewComboBoxCell Then
                mydgv.CurrentCell = mydgv.Rows(e.RowIndex).Cells(e.ColumnIndex)
                mydgv.BeginEdit(True)
                CType(mydgv.EditingControl, DataGridViewComboBoxEditingControl).DroppedDown = True
            End If
            mydgv = Nothing
        End If
    End Sub

    ''' <summary>
    ''' A row the user starts in the grid gets the Text label, so its Type combo has a valid value
    ''' and the writer stores it as Text.
    ''' </summary>
    Private Sub dgvCustomProp_DefaultValuesNeeded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowEventArgs) Handles dgvCustomProp.DefaultValuesNeeded
        e.Row.Cells(1).Value = OptionText(0)
    End Sub

    Private Sub dgvMainProp_DefaultValuesNeeded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowEventArgs) Handles dgvMainProp.DefaultValuesNeeded
        e.Row.Cells(1).Value = OptionText(0)
    End Sub


    ''' <summary>
    ''' Commits an edit as soon as the cell becomes dirty. A combo choice then raises
    ''' CellValueChanged immediately, not only when the cell is left, so the Value cell is swapped
    ''' while the user is still on the row.
    ''' </summary>
    Private Sub dgvMainProp_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvMainProp.CurrentCellDirtyStateChanged
        If Me.dgvMainProp.IsCurrentCellDirty Then
            Me.dgvMainProp.CommitEdit(DataGridViewDataErrorContexts.Commit)
        End If
    End Sub
    Private Sub dgvCustomProp_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvCustomProp.CurrentCellDirtyStateChanged
        If Me.dgvCustomProp.IsCurrentCellDirty Then
            Me.dgvCustomProp.CommitEdit(DataGridViewDataErrorContexts.Commit)
        End If
    End Sub

    ''' <summary>
    ''' Examples: "12" gives False, while "1.5", "-3" and "1 2" give True. An empty or all-space
    ''' value gives False. MyDGV_CellLeave shows the integer message when this returns True.
    ''' </summary>
    Private Function IntOnly(ByVal MyValue As String) As Boolean
        ' True, wenn der Wert andere Zeichen als Ziffern enthält
        Return Regex.IsMatch(MyValue.Trim(), "[^0-9]+")
    End Function

    ''' <summary>
    ''' Removes the current row of the grid on the visible tab. It requires more than one grid row
    ''' and a current row that is not the grid's new-row placeholder; otherwise msgtext(3) is shown.
    ''' The flag marks the removal for the next write.
    ''' </summary>
    Private Sub btnDeleteSelectedRow_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDeleteSelectedRow.Click
        If tcProperties.SelectedIndex = 0 Then
            If dgvMainProp.Rows.Count > 1 AndAlso Not dgvMainProp.CurrentRow.IsNewRow Then
                ' Deleted in the bound table, as Mono's grid needs (UiHelper).
                DeleteCurrentRow(dgvMainProp)
                lblChangesSaved.Visible = True
            Else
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


    Private Sub dgvMainProp_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvMainProp.CellValueChanged
        MyDGV_CellValueChanged(sender, e)
    End Sub
    Private Sub dgvCustomProp_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvCustomProp.CellValueChanged
        MyDGV_CellValueChanged(sender, e)
    End Sub

    ''' <summary>
    ''' Shared handler for both grids, keeping the Value cell in step with the row's Type. When a
    ''' change is made in a combo cell, a Text, Date or Number row gets a fresh text cell. A Yes/No
    ''' row always gets a new combo cell, and its value is normalized.
    ''' </summary>
    Private Sub MyDGV_CellValueChanged(ByVal MyDGV As DataGridView, _
                                       ByVal e As DataGridViewCellEventArgs)
        Console.WriteLine("MyDGV_CellValueChanged")
        If MyDGV.Rows(e.RowIndex).Cells(1) Is DBNull.Value Then
        Else
            ' Any exception is only logged to the console, so the flag below is still set.
            Try
                If CStr(MyDGV.Rows(e.RowIndex).Cells(1).Value) = OptionText(0) Then
                    If TypeOf MyDGV(e.ColumnIndex, e.RowIndex) Is DataGridViewComboBoxCell Then
                        Dim myTextBoxCell As New DataGridViewTextBoxCell
                        MakeRoomForCell(MyDGV.Rows(e.RowIndex), 2)      ' Mono inserts on Cells(2) = cell (UiHelper)
                        MyDGV.Rows(e.RowIndex).Cells(2) = myTextBoxCell
                    End If
                End If
                If CStr(MyDGV.Rows(e.RowIndex).Cells(1).Value) = OptionText(1) Then
                    If TypeOf MyDGV(e.ColumnIndex, e.RowIndex) Is DataGridViewComboBoxCell Then
                        Dim myTextBoxCell As New DataGridViewTextBoxCell
                        MakeRoomForCell(MyDGV.Rows(e.RowIndex), 2)      ' Mono inserts on Cells(2) = cell (UiHelper)
                        MyDGV.Rows(e.RowIndex).Cells(2) = myTextBoxCell
                    End If
                End If


                If CStr(MyDGV.Rows(e.RowIndex).Cells(1).Value) = OptionText(2) Then
                    If TypeOf MyDGV(e.ColumnIndex, e.RowIndex) Is DataGridViewComboBoxCell Then
                        Dim myTextBoxCell As New DataGridViewTextBoxCell
                        MakeRoomForCell(MyDGV.Rows(e.RowIndex), 2)      ' Mono inserts on Cells(2) = cell (UiHelper)
                        MyDGV.Rows(e.RowIndex).Cells(2) = myTextBoxCell
                    End If
                End If


                If CStr(MyDGV.Rows(e.RowIndex).Cells(1).Value) = OptionText(3) Then
                    Dim myComboBoxCellJN As New DataGridViewComboBoxCell
                    myComboBoxCellJN.Items.Add(OptionText(4))
                    myComboBoxCellJN.Items.Add(OptionText(5))
                    MakeRoomForCell(MyDGV.Rows(e.RowIndex), 2)      ' Mono inserts on Cells(2) = cell (UiHelper)
                    MyDGV.Rows(e.RowIndex).Cells(2) = myComboBoxCellJN
                    ' Prüfen, ob Wert in Value-Spalte nach Umwandlung in Combobox "passt"
                    With MyDGV.Rows(e.RowIndex)
                        ' Case-insensitive comparisons under Option Compare Text mean "yes" is
                        ' rewritten as "Yes" and "no" as "No". An empty value becomes "Yes", and
                        ' any other text, such as "abc", also becomes "Yes".
                        If .Cells(1).Value = OptionText(3) And IsDBNull(.Cells(2).Value) Then  'für "Ja/Nein"
                            .Cells(2).Value = OptionText(4) 'wenn value  = Nothing, dann auf "Ja" stellen
                        ElseIf .Cells(1).Value = OptionText(3) And CStr(.Cells(2).Value) = OptionText(5) Then 'für "Ja/Nein"
                            .Cells(2).Value = OptionText(5) 'wenn valuebefüllt und "nein"
                        ElseIf .Cells(1).Value = OptionText(3) And CStr(.Cells(2).Value) = OptionText(4) Then 'für "Ja/Nein"
                            .Cells(2).Value = OptionText(4) 'wenn value  = "Ja" dann auf "Ja"
                        ElseIf .Cells(1).Value = OptionText(3) And CStr(.Cells(2).Value) <> OptionText(4) And CStr(.Cells(2).Value) <> OptionText(5) Then 'für "Ja/Nein"
                            .Cells(2).Value = OptionText(4) 'wenn value   ungleich "Ja" oder "Nein" dann auf "Ja"
                        End If
                    End With
                End If
            Catch ex As Exception
                Console.WriteLine("Error CellValueChanged: {0}", ex.Message)
            End Try

        End If
        ' Set for every value change, including those raised while tables are loaded; AfterSelect
        ' hides it again after loading.
        lblChangesSaved.Visible = True
        ' Repaints the grid so swapped cells are drawn with their new editor type.
        MyDGV.Invalidate()
    End Sub
    Private Sub dgvMainProp_CellLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvMainProp.CellLeave
        MyDGV_CellLeave(sender, e)
    End Sub

    Private Sub dgvCustomProp_CellLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvCustomProp.CellLeave
        MyDGV_CellLeave(sender, e)
    End Sub
    ''' <summary>
    ''' Shared check run when any cell of a row is left. In a Number row, a value with non-digit
    ''' characters gets a warning but stays as typed. In a Date row, the value is parsed and
    ''' rewritten in one fixed format, or cleared with a warning.
    ''' </summary>
    Private Sub MyDGV_CellLeave(ByVal MyDGV As DataGridView, _
                                        ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)
        Console.WriteLine("MyDGV_CellLeave")
        ' The test uses the row, not the column that was left, so leaving the Name or Type cell of
        ' a Number row checks its value as well.
        If CStr(MyDGV.Rows(e.RowIndex).Cells(1).Value) = OptionText(2) Then
            If Not DBNull.Value.Equals(MyDGV.Rows(e.RowIndex).Cells(2)) Then
                With MyDGV.Rows(e.RowIndex)
                    If Trim(.Cells(2).Value.ToString) <> "" Then
                        If IntOnly(.Cells(2).Value.ToString) Then
                            MessageBox.Show(msgtext(4), "SWXHelper", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            Exit Sub
                        End If
                    End If
                End With
            End If
        End If
        ' Rows of any type other than Date end here.
        If Not CStr(MyDGV.Rows(e.RowIndex).Cells(1).Value) = OptionText(1) Then
            Exit Sub
        End If
        If DBNull.Value.Equals(MyDGV.Rows(e.RowIndex).Cells(2)) Then
            Exit Sub
        End If
        With MyDGV.Rows(e.RowIndex)
            If Trim(.Cells(2).Value.ToString) <> "" Then
                ' Day first, then month, one or two digits each, a four-digit year, and "-", "."
                ' or "/" as separator. A two-digit year or a month-first layout with a day above
                ' 12 fails to parse.
                Dim dateFormats() As String = {"d-MM-yyyy", "dd-MM-yyyy", "dd-M-yyyy", "d-M-yyyy", "d.MM.yyyy", "dd.MM.yyyy", "dd.M.yyyy", "d.M.yyyy", "d/MM/yyyy", "dd/MM/yyyy", "dd/M/yyyy", "d/M/yyyy"}
                Dim parsedDate As DateTime

                ' InvariantCulture with exact formats makes the parse independent of the machine's
                ' regional settings.
                If DateTime.TryParseExact(.Cells(2).Value.ToString, dateFormats, _
                                          CultureInfo.InvariantCulture, _
                                          DateTimeStyles.None, parsedDate) Then
                    Console.WriteLine("Success! {0}", parsedDate.ToString())
                    Dim FormatToUse As String = "dd.MM.yyyy"
                    ' Every accepted date is stored as two-digit day and month separated by dots
                    ' with a four-digit year. That text is what the writers send as the Date
                    ' property.
                    .Cells(2).Value = parsedDate.ToString(FormatToUse)
                Else
                    MessageBox.Show(msgtext(5), "SWXHelper", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    ' A rejected date is cleared, so the writers later send "" for it.
                    .Cells(2).Value = DBNull.Value
                    Exit Sub
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Only logs to the console; both grids route CellEndEdit here.
    ''' </summary>
    Private Sub MyDGV_CellEndEdit(ByVal MyDGV As DataGridView, _
                                          ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)
        Console.WriteLine("MyDGV_CellEndEdit")
    End Sub

    Private Sub dgvMainProp_CellEndEdit(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles dgvMainProp.CellEndEdit
        MyDGV_CellEndEdit(sender, e)
    End Sub

    Private Sub dgvCustomProp_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvCustomProp.CellEndEdit
        MyDGV_CellEndEdit(sender, e)
    End Sub

    ''' <summary>
    ''' Rebuilds both tables from the current managers, discarding every grid edit not yet written.
    ''' Nothing is written to the document.
    ''' </summary>
    Private Sub btnReset_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnReset.Click
        CreateMainPropertiesDataTable()
        dgvMainProp.DataSource = MainDataTableData
        lblChangesSaved.Visible = False
        CreateCustomPropertiesDataTable()
        dgvCustomProp.DataSource = ConfDataTableData
        lblChangesSaved.Visible = False
    End Sub

    ''' <summary>
    ''' Runs before the selection moves, while the managers still belong to the old node, so Yes
    ''' writes the pending edits to the component being left. No lets AfterSelect reload from the
    ''' new node, discarding the edits. Cancel keeps the current node selected.
    ''' </summary>
    Private Sub tvAssemblyTree_BeforeSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewCancelEventArgs) Handles tvAssemblyTree.BeforeSelect
        If lblChangesSaved.Visible Then
            Dim result = MessageBox.Show(msgtext(6), "SWXHelper", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Exclamation)
            Select Case result
                Case DialogResult.Yes   'Übernehmen
                    lblChangesSaved.Visible = False
                    Benutzerdefinierte_Eigenschaften_Loeschen()
                    Benutzerdefinierte_Eigenschaften_von_DT_schreiben()
                    CreateMainPropertiesDataTable()
                    dgvMainProp.DataSource = MainDataTableData
                    Konfigurationsspezifische_Eigenschaften_Loeschen()
                    Konfigurationsspezifische_Eigenschaften_von_DT_schreiben()
                    CreateCustomPropertiesDataTable()
                    dgvCustomProp.DataSource = ConfDataTableData
                Case DialogResult.No   'Verwerfen
                Case DialogResult.Cancel
                    e.Cancel = True
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Clears the bound table on the visible tab when its grid has more than one row. The next
    ''' write then deletes every property of that manager and adds none, removing them all from the
    ''' document.
    ''' </summary>
    Private Sub btnDeleteAllRows_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteAllRows.Click
        If tcProperties.SelectedIndex = 0 Then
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

    Private Sub dgvMainProp_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles dgvMainProp.DataError
        MyDGV_DataError(sender, e)
    End Sub

    Private Sub dgvCustomProp_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles dgvCustomProp.DataError
        MyDGV_DataError(sender, e)
    End Sub

    ''' <summary>
    ''' Shows msgtext(7) for any error either grid reports, such as a value a combo cell cannot
    ''' display. Cancel is then set on the event.
    ''' </summary>
    Private Sub MyDGV_DataError(ByVal MyDGV As DataGridView, _
          ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs)
        MessageBox.Show(msgtext(7), "SWXHelper", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        e.Cancel = True

    End Sub

    ''' <summary>
    ''' Hides this form and shows frmAssembly modally. This form is disposed only after that dialog
    ''' has closed.
    ''' </summary>
    Private Sub btnBackToMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBackToMenu.Click
        Me.Hide()
        Dim myAssemblyMenu As New frmAssembly
        myAssemblyMenu.ShowDialog()
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Prompts only when the user closes the window; other close reasons skip both the prompt and
    ''' GlobalCloseRoutine. Yes writes both tabs without saving the document, No discards the edits,
    ''' and Cancel keeps the form open.
    ''' </summary>
    Private Sub frmASMEasyProperties_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If e.CloseReason = CloseReason.UserClosing Then
            If lblChangesSaved.Visible Then
                Dim result = MessageBox.Show(msgtext(6), "SWXHelper", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Exclamation)
                Select Case result
                    Case DialogResult.Yes
                        lblChangesSaved.Visible = False
                        Benutzerdefinierte_Eigenschaften_Loeschen()
                        Benutzerdefinierte_Eigenschaften_von_DT_schreiben()
                        CreateMainPropertiesDataTable()
                        dgvMainProp.DataSource = MainDataTableData
                        Konfigurationsspezifische_Eigenschaften_Loeschen()
                        Konfigurationsspezifische_Eigenschaften_von_DT_schreiben()
                        CreateCustomPropertiesDataTable()
                        dgvCustomProp.DataSource = ConfDataTableData
                    Case DialogResult.No
                    Case DialogResult.Cancel
                        e.Cancel = True
                        Return
                End Select
            End If
            GlobalCloseRoutine()
        End If
    End Sub

    ''' <summary>
    ''' Opens the import dialog for the grid on the visible tab and passes the Text label as its
    ''' OptionText. Confirming with OK only shows the unsaved flag; nothing reaches the document
    ''' until it is written.
    ''' </summary>
    Private Sub btnCSVimport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCSVimport.Click
        Dim myfrmASMEasyProperties_CSVimport As New frmASMEasyProperties_CSVimport
        If tcProperties.SelectedIndex = 0 Then
            myfrmASMEasyProperties_CSVimport.TargetDGV = dgvMainProp
        Else
            myfrmASMEasyProperties_CSVimport.TargetDGV = dgvCustomProp
        End If
        myfrmASMEasyProperties_CSVimport.OptionText = OptionText(0)
        If myfrmASMEasyProperties_CSVimport.ShowDialog = DialogResult.OK Then
            lblChangesSaved.Visible = True

        End If

    End Sub
    ''' <summary>
    ''' Opens the export dialog for the grid on the visible tab and passes the selected component's
    ''' document along.
    ''' </summary>
    Private Sub btnCSVexport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCSVexport.Click
        Dim myfrmASMEasyProperties_CSVexport As New frmASMEasyProperties_CSVexport
        If tcProperties.SelectedIndex = 0 Then
            myfrmASMEasyProperties_CSVexport.TargetDGV = dgvMainProp
        Else
            myfrmASMEasyProperties_CSVexport.TargetDGV = dgvCustomProp
        End If
        myfrmASMEasyProperties_CSVexport.myCurrentChildModelDoc = CurrentChildModelDoc
        myfrmASMEasyProperties_CSVexport.ShowDialog()

    End Sub

    Private Sub dgvMainProp_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvMainProp.CellContentClick

    End Sub
End Class
