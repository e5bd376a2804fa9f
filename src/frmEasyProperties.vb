' Lets the user view and edit the custom properties of the active SolidWorks document and of every
' component in its assembly tree, on two grids: one for document-level properties and one for
' configuration-specific properties. Load builds the tree from the root component, and selecting a
' node resolves that component's ModelDoc2 and stores two CustomPropertyManager fields. Every
' later read, delete and write goes through those two fields, so they must be set before the grids
' are filled or written back. Grid contents live in two DataTables that are rebuilt from the
' managers after each write, and the visibility of lblChangesSaved serves as the unsaved-changes
' flag. Saving deletes all properties from a manager and then adds one property for each grid row.
' Option Compare Text makes every = and Select Case string comparison here case-insensitive,
' including the matching of type names against OptionText.
Option Compare Text

Imports System.ComponentModel
Imports System.Globalization
Imports SolidWorks.Interop.sldworks
Imports SolidWorks.Interop.swconst

Public Class frmEasyProperties

    ''' <summary>
    ''' Set only by FindMyFileInTree or TraverseToFindComponent and reset to Nothing at the start of
    ''' each lookup. btnApply saves this document, and the CSV export dialog receives it.
    ''' </summary>
    Private CurrentChildModelDoc As ModelDoc2 'This is the ModelDoc2 that holds the file that is currently selected
    ''' <summary>
    ''' Manager for document-level properties, obtained with an empty configuration name. It must
    ''' already point at the selected node's document when CreateMainPropertiesDataTable or the main
    ''' delete/write routines run.
    ''' </summary>
    Private swCustPropMgrMain As CustomPropertyManager
    ''' <summary>
    ''' Manager for configuration-specific properties. For the root it uses the active configuration
    ''' of the assembly file; for a child it uses the configuration that the component references.
    ''' </summary>
    Private swCustPropMgrConf As CustomPropertyManager
    ''' <summary>
    ''' Indexes 0 to 3 are the four type names offered in the Type column and matched again when
    ''' rows are written back. Indexes 4 and 5 are the two choices of a yes/no value cell. Load
    ''' fills 4 and 5, SetFormLanguage fills the others.
    ''' </summary>
    Private OptionText(6) As String 'Wert steuert im DGV die auswählbaren Inhalte -> Kann der Benutzer ändern
    ''' <summary>
    ''' Localized texts: indexes 0 to 2 are the grid column headers, and 3 to 9 are the message box
    ''' texts used by the handlers below.
    ''' </summary>
    Private msgtext(99) As String
    ''' <summary>
    ''' Replaced by a new table on every CreateMainPropertiesDataTable call. The Name column is
    ''' unique, so the table rejects two rows with the same property name.
    ''' </summary>
    Private MainDataTableData As DataTable 'Needed for Treeview-Selection change
    Private ConfDataTableData As DataTable 'Needed for Treeview-Selection change
    Private blnSomeThingChanged As Boolean 'Needed for Treeview-Selection change
    ''' <summary>
    ''' The node that was painted with highlight colors when the tree lost focus; AfterSelect gives
    ''' it back the tree's normal colors.
    ''' </summary>
    Private previousSelectedNode As TreeNode
    Private lstStandardProperties

    ''' <summary>
    ''' Reads every caption and message from the language file under this form's name. It must run
    ''' before the grids are initialised, because their column headers and Type items are read from
    ''' msgtext and OptionText at that time.
    ''' </summary>
    Private Sub SetFormLanguage()

        OptionText(0) = ReadFromLanguageFile(Me.Name, "*4100")
        OptionText(1) = ReadFromLanguageFile(Me.Name, "*4101")
        OptionText(2) = ReadFromLanguageFile(Me.Name, "*4102")
        OptionText(3) = ReadFromLanguageFile(Me.Name, "*4103")
        TabPage1.Text = ReadFromLanguageFile(Me.Name, "*4104")
        TabPage2.Text = ReadFromLanguageFile(Me.Name, "*4105")
        msgtext(0) = ReadFromLanguageFile(Me.Name, "*4106")
        msgtext(1) = ReadFromLanguageFile(Me.Name, "*4107")
        msgtext(2) = ReadFromLanguageFile(Me.Name, "*4108")
        msgtext(3) = ReadFromLanguageFile(Me.Name, "*4109")
        msgtext(4) = ReadFromLanguageFile(Me.Name, "*4110")
        msgtext(5) = ReadFromLanguageFile(Me.Name, "*4111")
        msgtext(6) = ReadFromLanguageFile(Me.Name, "*4112")
        msgtext(7) = ReadFromLanguageFile(Me.Name, "*4113")

        gbForCurrentTab.Text = ReadFromLanguageFile(Me.Name, "*4114")
        gbForAllTabs.Text = ReadFromLanguageFile(Me.Name, "*4115")
        btnDeleteSelectedRow.Text = ReadFromLanguageFile(Me.Name, "*4116")
        btnDeleteAllRows.Text = ReadFromLanguageFile(Me.Name, "*4117")
        btnApply.Text = ReadFromLanguageFile(Me.Name, "*4118")
        btnReset.Text = ReadFromLanguageFile(Me.Name, "*4119")
        btnEnd.Text = ReadFromLanguageFile(Me.Name, "*4120")
        lblChangesSaved.Text = ReadFromLanguageFile(Me.Name, "*4121")
        btnBackToMenu.Text = ReadFromLanguageFile(Me.Name, "*4122")
        msgtext(8) = ReadFromLanguageFile(Me.Name, "*4123")
        msgtext(9) = ReadFromLanguageFile(Me.Name, "*4124")
        OptionText(6) = "Gleichung" 'MUSS mit einem einzigen Begriff in die XML

        btnCSVimport.Text = ReadFromLanguageFile(Me.Name, "*4130")
        btnCSVexport.Text = ReadFromLanguageFile(Me.Name, "*4131")

    End Sub

    ''' <summary>
    ''' When the unsaved flag is shown, the user chooses: Yes writes both grids into the document,
    ''' No discards them, and Cancel returns without closing. This path does not call Save2, so the
    ''' properties change only in the open document.
    ''' </summary>
    Private Sub btnEnd_Click(sender As Object, e As EventArgs) Handles btnEnd.Click

        If lblChangesSaved.Visible = True Then
            Select Case MessageBox.Show(msgtext(6), "SWXHelper", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Warning)
                Case DialogResult.Yes
                    lblChangesSaved.Visible = False

                    ' Deleting every property before writing means rows removed from the grid also
                    ' disappear from the document, and each remaining row is then added fresh
                    ' instead of meeting an existing name.
                    Benutzerdefinierte_Eigenschaften_Loeschen()
                    Benutzerdefinierte_Eigenschaften_von_DT_schreiben()
                    ' Reading back from the manager after the write shows what the document
                    ' actually holds, and it replaces the bound table with a new one.
                    Call CreateMainPropertiesDataTable()

                    dgvMainProp.DataSource = MainDataTableData

                    Konfigurationsspezifische_Eigenschaften_Loeschen()
                    Konfigurationsspezifische_Eigenschaften_von_DT_schreiben()
                    Call CreateCustomPropertiesDataTable()

                    dgvCustomProp.DataSource = ConfDataTableData

                Case DialogResult.No
                Case DialogResult.Cancel
                    Exit Sub
            End Select
        End If

        Call GlobalCloseRoutine()
    End Sub

    ''' <summary>
    ''' When focus leaves the tree, the selected node is painted in highlight colors so the user can
    ''' still see which component the grids belong to. The node is remembered so AfterSelect can
    ''' undo the coloring.
    ''' </summary>
    Private Sub tvAssemblyTree_Validating(sender As Object, e As CancelEventArgs) Handles tvAssemblyTree.Validating
        If tvAssemblyTree.SelectedNode Is Nothing Then Exit Sub
        tvAssemblyTree.SelectedNode.BackColor = SystemColors.Highlight
        tvAssemblyTree.SelectedNode.ForeColor = Color.White
        previousSelectedNode = tvAssemblyTree.SelectedNode
    End Sub


    ''' <summary>
    ''' Draws a grip of three gray 4x4 dots centred on the splitter bar. Example for a vertical
    ''' splitter with SplitterDistance 200, SplitterWidth 5 and height 400: xPos = 200 + 5 \ 2 = 202
    ''' and yPos = 200. The dots are drawn at y 190, 200 and 210, each offset by 2 so it is centred
    ''' on that point.
    ''' </summary>
    Private Sub SplitContainer1_Paint(sender As Object, e As PaintEventArgs) Handles SplitContainer1.Paint

        Dim myContainer As SplitContainer = CType(sender, SplitContainer)
        Dim myGraphics As Graphics = e.Graphics

        If myContainer.Orientation = Orientation.Vertical Then

            Dim TabDistance As Integer = myContainer.SplitterDistance
            Dim TabWidth As Integer = myContainer.SplitterWidth
            Dim xPos As Integer = TabDistance + (TabWidth \ 2) ' für vertical
            Dim yPos As Integer = myContainer.Height \ 2 ' Für Horizontal

            ' i runs from -1 to 1, which gives three dots spaced 10 pixels apart around the
            ' centre.
            For i As Integer = -1 To 1 'hier wird die Anzahl der Punkte geregelt

                myGraphics.FillEllipse(Brushes.Gray, xPos - 2, yPos + (i * 10) - 2, 4, 4)

            Next


        Else

            ' For a horizontal splitter the roles swap: the bar's centre line gives yPos, and the
            ' dots are spread along x across the middle of the width.
            Dim TabDistance As Integer = myContainer.SplitterDistance
            Dim TabWidth As Integer = myContainer.SplitterWidth
            Dim xPos As Integer = myContainer.Width \ 2 ' für vertical
            Dim yPos As Integer = TabDistance + (TabWidth \ 2) ' Für Horizontal


            For i As Integer = -1 To 1 'hier wird die Anzahl der Punkte geregelt

                myGraphics.FillEllipse(Brushes.Gray, xPos + (i * 10) - 2, yPos - 2, 4, 4)
            Next

        End If


    End Sub

    ''' <summary>
    ''' Repaints the container so the grip follows the bar; without this, the dots would stay at the
    ''' old splitter position.
    ''' </summary>
    Private Sub SplitContainer1_SplitterMoved(sender As Object, e As SplitterEventArgs) Handles SplitContainer1.SplitterMoved
        SplitContainer1.Invalidate()
    End Sub

    ''' <summary>
    ''' The splitter rectangle is built from the same SplitterDistance and SplitterWidth that Paint
    ''' uses. Only a press inside that bar clears the active control; presses elsewhere on the
    ''' container do nothing here.
    ''' </summary>
    Private Sub SplitContainer1_MouseDown(sender As Object, e As MouseEventArgs) Handles SplitContainer1.MouseDown
        Dim myContainer As SplitContainer = CType(sender, SplitContainer)
        Dim SplitterRect As Rectangle

        If myContainer.Orientation = Orientation.Vertical Then
            SplitterRect = New Rectangle(myContainer.SplitterDistance, 0, myContainer.SplitterWidth, myContainer.Height)
        Else
            SplitterRect = New Rectangle(0, myContainer.SplitterDistance, myContainer.Width, myContainer.SplitterWidth)
        End If

        If SplitterRect.Contains(e.Location) Then
            Me.ActiveControl = Nothing
        End If

    End Sub

    ''' <summary>
    ''' The analytics thread is a background thread, so it does not keep the process alive after the
    ''' form closes. It receives the form name as its start argument.
    ''' </summary>
    Private Sub frmEasyProperties_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Dim t1 As New System.Threading.Thread(AddressOf AnalyticDataSender)
        t1.IsBackground = True
        t1.Start(Me.Name)

        ' The two yes/no choices are fixed text and are not read from the language file; they must
        ' match the strings stored in yes/no property values.
        OptionText(4) = "Yes"
        OptionText(5) = "No"

        Call SetFormLanguage()


        ' The wait form stays up while the tree is traversed and is closed on every exit path
        ' below.
        Dim MyWaitForm As New frmWait
        MyWaitForm.Show()

        Dim imageList1 As New ImageList()
        imageList1.Images.Add("assembly", My.Resources._assembly)
        imageList1.Images.Add("part", My.Resources.part)
        tvAssemblyTree.ImageList = imageList1

        'Sonst gibt es einen Error beim Cellchange, da wärende dieser Prozedur der Übernehmen Button auslöst und einen Datagrid.DataSource sucht
        tcProperties.SelectedTab = Me.tcProperties.TabPages(0)
        tcProperties.SelectedTab = Me.tcProperties.TabPages(1)

        ' swModelDoc is not declared in this form, but FindMyFileInTree reads the same variable
        ' later, so it must keep holding this document.
        swModelDoc = swApp.ActiveDoc

        If swModelDoc IsNot Nothing Then
            LogMessage("ModelDoc isnt empty", "")

            Dim swBaseComponent As Component2
            ' If the active configuration returns no root component, the user is warned and the
            ' form stays with an empty tree.
            swBaseComponent = swModelDoc.ConfigurationManager.ActiveConfiguration.GetRootComponent

            If swBaseComponent Is Nothing Then
                MessageBox.Show(msgtext(8), Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                LogMessage("Cant access to RootComponent", "")
                MyWaitForm.Close()
                Exit Sub
            Else
                LogMessage("Get RootComponent", "")
                ' The size text "8" is converted to a Single for the Font constructor.
                tvAssemblyTree.Font = New Font(tvAssemblyTree.Font.FontFamily, "8")
                ' The root node's tag holds Name2 exactly, which is how FindMyFileInTree
                ' recognises a click on the root.
                Dim rootNode As TreeNode = tvAssemblyTree.Nodes.Add(swBaseComponent.Name2)
                rootNode.Tag = swBaseComponent.Name2
                rootNode.ImageKey = "assembly"
                rootNode.SelectedImageKey = rootNode.ImageKey

                LogMessage("Start traverse", "")
                Call TraverseComponent(rootNode, swBaseComponent)
                LogMessage("End traverse", "")

                ' Expand opens only the nodes it is called on, so just the top level is expanded
                ' and deeper subassemblies stay collapsed.
                For Each myNode As TreeNode In tvAssemblyTree.Nodes
                    myNode.Expand()
                Next

                LogMessage("TreeNode expand", "")

                MyWaitForm.Close()
                LogMessage("Waitform closed", "")

                Me.WindowState = FormWindowState.Normal
                Me.Activate()

                ' Selecting the root raises BeforeSelect and AfterSelect, and AfterSelect is what
                ' first fills both grids.
                tvAssemblyTree.SelectedNode = rootNode
                LogMessage("First Treenode selected", "")

            End If

        Else
            MyWaitForm.Close()
            MessageBox.Show("Cant find the current SOLIDWORKS model, please restart SOLIDWORKS or check your permissions", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        'Read ALL User settings
        Dim myAllUserSettings As String = ReadSingleUserSettings("EasyProperties-Profiles", "DEFAULT")
        ' Profile names are stored as one semicolon-separated setting. For example, "A;;B; "
        ' yields A and B, because empty and whitespace-only entries are dropped.
        Dim myProfiles() As String = myAllUserSettings.Split(";"c)
        Dim myProfileList As New List(Of String)
        For Each myProfile In myProfiles
            If Trim(myProfile) = "" Then
            Else
                myProfileList.Add(myProfile)
            End If
        Next

    End Sub


    ''' <summary>
    ''' Clears the binding and builds three fixed columns. Their DataPropertyName values match the
    ''' Name, Type and Value columns of the DataTable, so binding fills these columns. The rest of
    ''' the form addresses cells by position (1 = Type, 2 = Value), so the column order must not
    ''' change.
    ''' </summary>
    Private Sub dgvMainProp_Initialisieren()

        dgvMainProp.DataSource = Nothing
        dgvMainProp.Columns.Clear()
        dgvMainProp.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill

        Dim column1 As New DataGridViewTextBoxColumn()
        With column1
            .HeaderText = msgtext(0)
            .DataPropertyName = "Name"
            .SortMode = DataGridViewColumnSortMode.NotSortable
        End With

        Dim column2 As New DataGridViewComboBoxColumn()
        With column2
            .HeaderText = msgtext(1)
            ' A Type value that is not one of these four items would be reported through
            ' DataError. The table builders therefore map every type code to one of them.
            .Items.AddRange(OptionText(0), OptionText(1), OptionText(2), OptionText(3))
            .DataPropertyName = "Type"
            .SortMode = DataGridViewColumnSortMode.NotSortable
        End With

        Dim column3 As New DataGridViewTextBoxColumn
        With column3
            .Width = 300
            .HeaderText = msgtext(2)
            .DataPropertyName = "Value"
            .SortMode = DataGridViewColumnSortMode.NotSortable
        End With


        dgvMainProp.Columns.AddRange(New DataGridViewColumn() {column1, column2, column3})

    End Sub

    ''' <summary>
    ''' Same three-column layout as the main grid, used for the configuration-specific properties.
    ''' </summary>
    Private Sub dgvCustomProp_Initialisieren()

        dgvCustomProp.DataSource = Nothing
        dgvCustomProp.Columns.Clear()
        dgvCustomProp.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill

        Dim column1 As New DataGridViewTextBoxColumn()
        With column1
            .HeaderText = msgtext(0)
            .DataPropertyName = "Name"
            .SortMode = DataGridViewColumnSortMode.NotSortable
        End With

        Dim column2 As New DataGridViewComboBoxColumn()
        With column2
            .HeaderText = msgtext(1)
            .Items.AddRange(OptionText(0), OptionText(1), OptionText(2), OptionText(3))
            .DataPropertyName = "Type"
            .ValueMember = 0
            .SortMode = DataGridViewColumnSortMode.NotSortable
        End With

        Dim column3 As New DataGridViewTextBoxColumn
        With column3
            .Width = 300
            .HeaderText = msgtext(2)
            .DataPropertyName = "Value"
            .SortMode = DataGridViewColumnSortMode.NotSortable
        End With


        dgvCustomProp.Columns.AddRange(New DataGridViewColumn() {column1, column2, column3})

    End Sub

    ''' <summary>
    ''' Walks the component tree depth first and adds one node for each child of comp, then recurses
    ''' into that child. A node's text is the last part of the component name, and its tag keeps the
    ''' full name that the lookup later compares against.
    ''' </summary>
    Private Sub TraverseComponent(ByVal mynode As TreeNode, ByVal comp As Component2)


        Dim Vcomps As Object
        Dim ChildComp As Component2
        Dim i As Integer
        Dim myNewNode As TreeNode


        Vcomps = comp.GetChildren

        For i = 0 To UBound(Vcomps)
            ChildComp = Vcomps(i)


            ' States 0, 1 and 4 jump to the label before Next, so the component and its whole
            ' subtree are left out of the tree. All other states, including unknown ones, add a
            ' node.
            Select Case ChildComp.GetSuppression2
                Case 0 'unterdrückt
                    Debug.Print("Status: 0 Unterdrückt")
                    GoTo Suppressed
                Case 1 'Lightweight (Die Komponente OHNE die Kinder)
                    Debug.Print("Status: 1 Lightweight (Die Komponente OHNE die Kinder)")
                    GoTo Suppressed
                Case 2
                    Debug.Print("Status: 2 Voll geladen (Die Komponente und die Kinder )")
                Case 3
                    Debug.Print("Status: 3 Geladen (Die Komponente OHNE die Kinder)")
                Case 4
                    Debug.Print("Status: 4 Lightweight (Die Komponente und die Kinder)")
                    GoTo Suppressed
                Case 5
                    Debug.Print("Status: 4 Fehler (Fehlerhafte Komponente)")
                Case Else
                    Debug.Print("Unbekannter Status")
            End Select

            myNewNode = mynode.Nodes.Add(NameTransforming(ChildComp.Name))
            myNewNode.Tag = ChildComp.Name

            Dim thisModeldoc As ModelDoc2 = ChildComp.GetModelDoc2()

            If thisModeldoc IsNot Nothing Then
                ' A document type of 2 gets the assembly icon. Any other type, or a component
                ' without a loaded ModelDoc2, gets the part icon.
                Select Case CType(thisModeldoc, IModelDoc2).GetType
                    Case 2
                        myNewNode.ImageKey = "assembly"
                    Case Else
                        myNewNode.ImageKey = "part"
                End Select
            Else
                myNewNode.ImageKey = "part"
            End If

            thisModeldoc = Nothing


            ' Rekursive Funktion hier aufrufen, um alle Kinder auszulesen,
            ' dazu den aktuellen Knoten als Elternknoten übergeben.'

            Call TraverseComponent(myNewNode, ChildComp)

Suppressed:

        Next

    End Sub

    ''' <summary>
    ''' Returns the text after the last "/". For example, "Sub-1/Bolt-2" gives "Bolt-2". A name
    ''' without a slash makes InStrRev return 0, so Mid starts at 1 and the whole name comes back.
    ''' </summary>
    Private Function NameTransforming(ChildCompName As String)

        Dim str As String = Mid(ChildCompName, InStrRev(ChildCompName, "/") + 1)

        Return str
    End Function

    ''' <summary>
    ''' The order matters: the lookup must set CurrentChildModelDoc and both managers before the
    ''' grids are rebuilt and the tables read. The flag is hidden last, because rebuilding assigns
    ''' cell values, and those assignments pass through CellValueChanged, which shows the flag.
    ''' </summary>
    Private Sub tvAssemblyTree_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles tvAssemblyTree.AfterSelect
        Dim WaitForm As New frmWait
        WaitForm.Show()

        If previousSelectedNode IsNot Nothing Then
            previousSelectedNode.BackColor = tvAssemblyTree.BackColor
            previousSelectedNode.ForeColor = tvAssemblyTree.ForeColor
        End If

        ' Keeps the icon from switching to the tree's default selected image when the node is
        ' selected.
        tvAssemblyTree.SelectedNode.SelectedImageKey = tvAssemblyTree.SelectedNode.ImageKey
        FindMyFileInTree(tvAssemblyTree.SelectedNode.Tag)
        Debug.Print(CurrentChildModelDoc.GetPathName)

        dgvMainProp_Initialisieren()
        dgvCustomProp_Initialisieren()

        Call CreateCustomPropertiesDataTable()
        Call CreateMainPropertiesDataTable()

        lblChangesSaved.Visible = False
        WaitForm.Close()
        Me.Activate()

    End Sub

    ''' <summary>
    ''' Builds a new table from all document-level properties of the current manager, binds it, and
    ''' then sets the editor of each Value cell. Yes/no rows get a combo with the two choices, and
    ''' every other row gets a fresh text cell. The fresh text cell also replaces any combo left
    ''' behind from earlier type changes.
    ''' </summary>
    Private Sub CreateMainPropertiesDataTable()

        MainDataTableData = New DataTable()
        Dim column As DataColumn
        column = MainDataTableData.Columns.Add("Name", GetType(System.String))
        column.Unique = True

        MainDataTableData.Columns.Add("Type", GetType(System.String))
        MainDataTableData.Columns.Add("Value", GetType(System.String))

        Dim nCount, propType, nr As Integer
        Dim names, Values, resolves, TypeOfProp, ResolvedProperty, lstStandardProperties As Object

        ' The count sets the loop bound. With zero properties the loop does not run, and an empty
        ' table is bound.
        nCount = swCustPropMgrMain.Count
        nr = swCustPropMgrMain.GetAll3(names, TypeOfProp, Values, ResolvedProperty, lstStandardProperties)
        lstStandardProperties = swCustPropMgrMain.GetNames

        For i As Integer = 0 To nCount - 1
            propType = swCustPropMgrMain.GetType2(names(i))
            Dim strOptionText As String = ""

            Debug.Print("Propname: " & names(i) & " PropType: " & swCustPropMgrMain.GetType2(names(i)))


            ' The type codes map onto the four option texts, and the write routines turn those
            ' texts back into enum members. For example, code 11 shows as OptionText(3) and is
            ' later written as swCustomInfoYesOrNo. Any code not listed shows as OptionText(0) and
            ' is written back as text.
            Select Case propType
                Case 30
                    strOptionText = OptionText(0)

                Case 64
                    strOptionText = OptionText(1)

                Case 3
                    strOptionText = OptionText(2)

                Case 11
                    strOptionText = OptionText(3)

                Case Else
                    strOptionText = OptionText(0)

            End Select

            MainDataTableData.Rows.Add(names(i), strOptionText, Values(i))

            ' This line sits inside the loop, so the Type column default is set only when at least
            ' one property exists. New grid rows get their type from DefaultValuesNeeded in any
            ' case.
            MainDataTableData.Columns("Type").DefaultValue = OptionText(0)

            Debug.Print("    Name, swCustomInfoType_e value, and resolved value:  " & names(i) & ", " & propType & ", " & Values(i))

        Next

        dgvMainProp.DataSource = MainDataTableData

        For MyRowIndex As Integer = 0 To dgvMainProp.Rows.Count - 1

            ' Compared case-insensitively because of Option Compare Text.
            If CStr(dgvMainProp.Rows(MyRowIndex).Cells(1).Value) = OptionText(3) Then
                'Soll Combobox werden (Bool)
                'CurrentValue holen
                Dim CurrentVal As String = CStr(dgvMainProp.Rows(MyRowIndex).Cells(2).Value)
                'Celle ändern
                Dim newbookCell As New DataGridViewComboBoxCell
                newbookCell.Items.Add(OptionText(4))
                newbookCell.Items.Add(OptionText(5))
                dgvMainProp.Rows(MyRowIndex).Cells(2) = newbookCell
                ' Replacing the cell drops its value, so the value is read first and assigned
                ' again. A stored value that is neither of the two items would be reported through
                ' DataError.
                dgvMainProp.Rows(MyRowIndex).Cells(2).Value = CurrentVal
            Else
                Dim newBookCell As New DataGridViewTextBoxCell
                dgvMainProp.Rows(MyRowIndex).Cells(2) = newBookCell
            End If
        Next

    End Sub

    ''' <summary>
    ''' Same as CreateMainPropertiesDataTable, but reads the configuration-specific manager and does
    ''' not set a default for the Type column.
    ''' </summary>
    Private Sub CreateCustomPropertiesDataTable()

        ConfDataTableData = New DataTable()
        Dim column As DataColumn
        column = ConfDataTableData.Columns.Add("Name", GetType(System.String))
        column.Unique = True

        ConfDataTableData.Columns.Add("Type", GetType(System.String))
        ConfDataTableData.Columns.Add("Value", GetType(System.String))

        Dim nCount, propType, nr As Integer
        Dim names, Values, resolves, TypeOfProp, ResolvedProperty, lstStandardProperties As Object

        nCount = swCustPropMgrConf.Count
        nr = swCustPropMgrConf.GetAll3(names, TypeOfProp, Values, ResolvedProperty, lstStandardProperties)

        For i As Integer = 0 To nCount - 1
            propType = swCustPropMgrConf.GetType2(names(i))

            Dim strOptionText As String = ""

            Debug.Print("Propname: " & names(i) & " PropType: " & swCustPropMgrConf.GetType2(names(i)))


            Select Case propType
                Case 30
                    strOptionText = OptionText(0)
                    Debug.Print("PropType: " & strOptionText)
                Case 64
                    strOptionText = OptionText(1)
                    Debug.Print("PropType: " & strOptionText)
                Case 3
                    strOptionText = OptionText(2)
                    Debug.Print("PropType: " & strOptionText)
                Case 11
                    strOptionText = OptionText(3)
                    Debug.Print("PropType: " & strOptionText)
                Case Else
                    strOptionText = OptionText(0)
                    Debug.Print("PropType: " & strOptionText)
            End Select

            ConfDataTableData.Rows.Add(names(i), strOptionText, Values(i))
            Debug.Print("    Name, swCustomInfoType_e value, and resolved value:  " & names(i) & ", " & propType & ", " & Values(i))

        Next

        dgvCustomProp.DataSource = ConfDataTableData

        '       Check for occurence of Booleans

        For MyRowIndex As Integer = 0 To dgvCustomProp.Rows.Count - 1

            If CStr(dgvCustomProp.Rows(MyRowIndex).Cells(1).Value) = OptionText(3) Then
                'Soll Combobox werden (Bool)
                'CurrentValue holen
                Dim CurrentVal As String = CStr(dgvCustomProp.Rows(MyRowIndex).Cells(2).Value)
                'Celle ändern
                Dim newbookCell As New DataGridViewComboBoxCell
                newbookCell.Items.Add(OptionText(4))
                newbookCell.Items.Add(OptionText(5))
                dgvCustomProp.Rows(MyRowIndex).Cells(2) = newbookCell
                dgvCustomProp.Rows(MyRowIndex).Cells(2).Value = CurrentVal
            Else
                Dim newBookCell As New DataGridViewTextBoxCell
                dgvCustomProp.Rows(MyRowIndex).Cells(2) = newBookCell
            End If
        Next

    End Sub

    ''' <summary>
    ''' CurrentChildModelDoc is cleared first, so a tag that matches no component leaves it Nothing
    ''' instead of pointing at the previous node's document.
    ''' </summary>
    Private Sub FindMyFileInTree(swChildCompName As String)
        'Hier wird die Komponente gefunden, auf die geklickt wurde

        Dim swComp As Component2
        swComp = swModelDoc.ConfigurationManager.ActiveConfiguration.GetRootComponent
        CurrentChildModelDoc = Nothing

        If swComp.Name2 = swChildCompName Then
            'Assembly ist der Root

            CurrentChildModelDoc = swModelDoc

            swCustPropMgrMain = CurrentChildModelDoc.Extension.CustomPropertyManager("")
            ' For the root, the configuration name is the active configuration of the file whose
            ' name is GetCurrFileName with ".sldasm" appended.
            swCustPropMgrConf = CurrentChildModelDoc.Extension.CustomPropertyManager(swApp.GetActiveConfigurationName(GetCurrFileName & ".sldasm"))


        Else
            'Rekursive Traversierung der Sub-Component, da eine untergeordnete Komponente gesucht ist

            TraverseToFindComponent(swComp, swChildCompName)

        End If


    End Sub

    ''' <summary>
    ''' Depth-first search below swComp for the component whose Name2 equals the tag. On a match it
    ''' sets the document and both managers from the component's referenced configuration. Exit For
    ''' ends only the current level, so the calling levels continue with their remaining children.
    ''' Components left out of the tree are still searched here.
    ''' </summary>
    Private Sub TraverseToFindComponent(swComp As Component2, swChildCompName As String)
        'Rekursiv checken, ob Childkomponente
        'Dazu die Subcomponents auslesen

        Dim VChildComps As Object
        Dim swChildComp As Component2
        Dim l As Long

        VChildComps = swComp.GetChildren()

        For l = 0 To UBound(VChildComps) Step 1
            swChildComp = VChildComps(l)

            If swChildCompName = swChildComp.Name2 Then

                'Treffer: ModelDoc2 der Komponente holen
                Debug.Print("Komponente gefunden")

                CurrentChildModelDoc = swChildComp.GetModelDoc2



                swCustPropMgrMain = CurrentChildModelDoc.Extension.CustomPropertyManager("")
                swCustPropMgrConf = CurrentChildModelDoc.Extension.CustomPropertyManager(swChildComp.ReferencedConfiguration)

                Exit For

            Else

                TraverseToFindComponent(swChildComp, swChildCompName)

            End If

        Next


    End Sub

    ''' <summary>
    ''' Writes and reloads the document-level properties first, then the configuration-specific
    ''' ones. The save happens before the configuration table is rebuilt, so the saved file holds
    ''' what was written. This is the only path in the form that calls Save2, with the silent flag
    ''' set.
    ''' </summary>
    Private Sub btnApply_Click(sender As Object, e As EventArgs) Handles btnApply.Click

        lblChangesSaved.Visible = False

        Benutzerdefinierte_Eigenschaften_Loeschen()
        Benutzerdefinierte_Eigenschaften_von_DT_schreiben()
        Call CreateMainPropertiesDataTable()

        dgvMainProp.DataSource = MainDataTableData

        Konfigurationsspezifische_Eigenschaften_Loeschen()
        Konfigurationsspezifische_Eigenschaften_von_DT_schreiben()

        CurrentChildModelDoc.Save2(True)

        Call CreateCustomPropertiesDataTable()

        dgvCustomProp.DataSource = ConfDataTableData

    End Sub

    ''' <summary>
    ''' Reads the table that is currently bound to the configuration grid and adds one property to
    ''' the configuration manager for each row. Empty names are skipped: a DBNull name gives "", and
    ''' comparing a string with Nothing in Visual Basic is equal for "". Because every property was
    ''' deleted beforehand and the Name column is unique, each Add2 creates a distinct new property.
    ''' </summary>
    Private Sub Konfigurationsspezifische_Eigenschaften_von_DT_schreiben()

        Dim dt As New DataTable()

        dt = TryCast(dgvCustomProp.DataSource, DataTable)


        For Each row As DataRow In dt.Rows

            If row(0).ToString = Nothing Then
            Else

                Dim Prop_name As String = CStr(row(0))
                Dim Prop_type_str As String = CStr(row(1))
                Dim Prop_value As String = ""

                Debug.Print("TEST: " & Prop_name)

                Dim Prop_Type_int As String
                Dim addResult As Long

                ' The type text is matched case-insensitively against the four option texts. The
                ' enum member is kept in a String and converted back to a number when passed to
                ' Add2.
                Select Case Prop_type_str
                    Case OptionText(0)
                        Prop_Type_int = swCustomInfoType_e.swCustomInfoText
                        If IsDBNull(row(2)) Then
                            Prop_value = ""
                        Else
                            Prop_value = CStr(row(2))
                        End If

                    Case OptionText(1)
                        Prop_Type_int = swCustomInfoType_e.swCustomInfoDate
                        If IsDBNull(row(2)) Then
                            Prop_value = ""
                        Else
                            Prop_value = CStr(row(2))
                        End If

                    Case OptionText(2)
                        Prop_Type_int = swCustomInfoType_e.swCustomInfoNumber
                        If IsDBNull(row(2)) Then
                            ' An empty Number value is written as the integer 0 converted to the
                            ' string "0", while every other type writes an empty string.
                            Prop_value = 0
                        Else
                            Prop_value = CStr(row(2))
                        End If

                    Case OptionText(3)
                        Prop_Type_int = swCustomInfoType_e.swCustomInfoYesOrNo
                        If IsDBNull(row(2)) Then
                            Prop_value = ""
                        Else
                            Prop_value = CStr(row(2))
                        End If

                    Case Else
                        Prop_Type_int = swCustomInfoType_e.swCustomInfoText
                        If IsDBNull(row(2)) Then
                            Prop_value = ""
                        Else
                            Prop_value = CStr(row(2))
                        End If

                End Select
                addResult = swCustPropMgrConf.Add2(Prop_name, Prop_Type_int, Prop_value)

            End If

        Next

    End Sub

    ''' <summary>
    ''' Same as the configuration writer, but uses the document-level manager. Here the value is
    ''' read once before the type is known, which is what the yes/no branch writes, since that
    ''' branch sets no value of its own.
    ''' </summary>
    Private Sub Benutzerdefinierte_Eigenschaften_von_DT_schreiben()

        Dim dt As New DataTable()

        dt = TryCast(dgvMainProp.DataSource, DataTable)

        For Each row As DataRow In dt.Rows

            If row(0).ToString = Nothing Then
            Else

                Dim Prop_name As String = CStr(row(0))
                Dim Prop_type_str As String = CStr(row(1))
                Dim Prop_value As String

                If IsDBNull(row(2)) Then
                    Prop_value = ""
                Else
                    Prop_value = CStr(row(2))
                End If

                Debug.Print("TEST: " & Prop_name)

                Dim Prop_Type_int As String
                Dim addResult As Long

                Select Case Prop_type_str
                    Case OptionText(0)
                        Prop_Type_int = swCustomInfoType_e.swCustomInfoText
                        If IsDBNull(row(2)) Then
                            Prop_value = ""
                        Else
                            Prop_value = CStr(row(2))
                        End If

                    Case OptionText(1)
                        Prop_Type_int = swCustomInfoType_e.swCustomInfoDate
                        If IsDBNull(row(2)) Then
                            Prop_value = ""
                        Else
                            Prop_value = CStr(row(2))
                        End If

                    Case OptionText(2)
                        Prop_Type_int = swCustomInfoType_e.swCustomInfoNumber
                        If IsDBNull(row(2)) Then
                            Prop_value = 0
                        Else
                            Prop_value = CStr(row(2))
                        End If

                    Case OptionText(3)
                        Prop_Type_int = swCustomInfoType_e.swCustomInfoYesOrNo

                    Case Else
                        Prop_Type_int = swCustomInfoType_e.swCustomInfoText
                        If IsDBNull(row(2)) Then
                            Prop_value = ""
                        Else
                            Prop_value = CStr(row(2))
                        End If

                End Select
                addResult = swCustPropMgrMain.Add2(Prop_name, Prop_Type_int, Prop_value)
                Debug.Print(Prop_name & " geschrieben: " & CStr(addResult))

            End If

        Next

    End Sub


    ''' <summary>
    ''' Takes the names from GetAll3 as an array before deleting, so removing properties inside the
    ''' loop does not change which names are visited. The count is also read before the loop. The
    ''' return value of each Delete is only printed.
    ''' </summary>
    Private Sub Benutzerdefinierte_Eigenschaften_Loeschen()

        Dim nCount As Integer
        Dim names As Object
        Dim values As Object
        Dim resolves As Object
        Dim propType As Object
        Dim lstStandardProperties As Object
        Dim nr, i As Integer

        nCount = swCustPropMgrMain.Count
        nr = swCustPropMgrMain.GetAll3(names, propType, values, resolves, lstStandardProperties)

        For i = 0 To nCount - 1
            propType = swCustPropMgrMain.GetType2(names(i))

            Dim xOutput As Integer = 0
            xOutput = swCustPropMgrMain.Delete(names(i))
            Debug.Print(names(i) & " gelöscht?: " & xOutput)
        Next

    End Sub

    ''' <summary>
    ''' Same deletion for the configuration-specific manager; its Delete results are not checked.
    ''' </summary>
    Private Sub Konfigurationsspezifische_Eigenschaften_Loeschen()

        Dim nCount As Integer
        Dim names As Object
        Dim values As Object
        Dim resolves As Object
        Dim propType As Object
        Dim lstStandardProperties As Object
        Dim nr, i As Integer

        nCount = swCustPropMgrConf.Count
        nr = swCustPropMgrConf.GetAll3(names, propType, values, resolves, lstStandardProperties)

        For i = 0 To nCount - 1
            propType = swCustPropMgrConf.GetType2(names(i))

            swCustPropMgrConf.Delete(names(i))


        Next

    End Sub

    ''' <summary>
    ''' In any column after the first, a click on a combo cell makes it current, enters edit mode
    ''' and opens its list. A single click then chooses a type or a yes/no value. Header clicks (row
    ''' -1) are ignored.
    ''' </summary>
    Private Sub dgvMainProp_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvMainProp.CellClick
        If e.ColumnIndex > 0 And e.RowIndex <> -1 Then
            Dim dgv As DataGridView = CType(sender, DataGridView)
            If TypeOf dgvMainProp(e.ColumnIndex, e.RowIndex) Is DataGridViewComboBoxCell Then
                dgv.CurrentCell = dgv.Rows(e.RowIndex).Cells(e.ColumnIndex)
                dgv.BeginEdit(True)

                DirectCast(dgv.EditingControl, DataGridViewComboBoxEditingControl).DroppedDown = True

            End If
            dgv = Nothing
        End If
    End Sub

    Private Sub dgvCustomProp_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvCustomProp.CellClick

        If e.ColumnIndex > 0 And e.RowIndex <> -1 Then
            Dim dgv As DataGridView = CType(sender, DataGridView)
            If TypeOf dgvCustomProp(e.ColumnIndex, e.RowIndex) Is DataGridViewComboBoxCell Then
                dgv.CurrentCell = dgv.Rows(e.RowIndex).Cells(e.ColumnIndex)
                dgv.BeginEdit(True)

                DirectCast(dgv.EditingControl, DataGridViewComboBoxEditingControl).DroppedDown = True

            End If
            dgv = Nothing
        End If

    End Sub

    ''' <summary>
    ''' A new row starts with the text type, so its Type cell holds a valid combo item and is
    ''' written back as text.
    ''' </summary>
    Private Sub dgvCustomProp_DefaultValuesNeeded(sender As Object, e As DataGridViewRowEventArgs) Handles dgvCustomProp.DefaultValuesNeeded

        With e.Row
            .Cells(1).Value = OptionText(0)
        End With

    End Sub

    Private Sub dgvMainProp_DefaultValuesNeeded(sender As Object, e As DataGridViewRowEventArgs) Handles dgvMainProp.DefaultValuesNeeded
        With e.Row
            .Cells(1).Value = OptionText(0)
        End With
    End Sub

    ''' <summary>
    ''' Commits a combo choice immediately instead of when the cell is left. This makes
    ''' CellValueChanged rebuild the Value cell as soon as the type is picked.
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

    ''' <summary>
    ''' Returns True when the trimmed value contains at least one character other than 0-9. For
    ''' example, "12" gives False, while "1.5" and "-3" give True. The caller warns when the result
    ''' is True.
    ''' </summary>
    Private Function IntOnly(ByVal MyValue As String) As Boolean
        Return System.Text.RegularExpressions.Regex.IsMatch(MyValue.Trim, "[^0-9]+")
    End Function

    ''' <summary>
    ''' Acts only on the grid of the selected tab and does not touch the document until the grid is
    ''' written back. More than one row is required, and the current row must not be the new-row
    ''' line, which is counted in Rows.Count.
    ''' </summary>
    Private Sub btnDeleteSelectedRow_Click(sender As Object, e As EventArgs) Handles btnDeleteSelectedRow.Click
        If tcProperties.SelectedIndex = 0 Then
            If dgvMainProp.Rows.Count > 1 AndAlso Not dgvMainProp.CurrentRow.IsNewRow Then
                dgvMainProp.Rows.RemoveAt(dgvMainProp.CurrentRow.Index)
                lblChangesSaved.Visible = True
            Else
                MessageBox.Show(msgtext(3), "SWXHelper", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
        End If

        If tcProperties.SelectedIndex = 1 Then
            If dgvCustomProp.Rows.Count > 1 AndAlso Not dgvCustomProp.CurrentRow.IsNewRow Then
                dgvCustomProp.Rows.RemoveAt(dgvCustomProp.CurrentRow.Index)
                lblChangesSaved.Visible = True
            Else
                MessageBox.Show(msgtext(3), "SWXHelper", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        End If

    End Sub

    Private Sub dgvMainProp_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles dgvMainProp.CellValueChanged
        MyDGV_CellValueChanged(sender, e)
    End Sub

    Private Sub dgvCustomProp_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles dgvCustomProp.CellValueChanged
        MyDGV_CellValueChanged(sender, e)
    End Sub


    ''' <summary>
    ''' Shared by both grids. A change in a row's Type rebuilds its Value cell. The combo test looks
    ''' at the cell that changed: a Type cell is always a combo, so changing the type to text, date
    ''' or number puts a text cell in Value. An edit inside a Value text cell fails the test and
    ''' leaves the cell alone.
    ''' </summary>
    Private Sub MyDGV_CellValueChanged(MyDGV As DataGridView, e As DataGridViewCellEventArgs)

        Console.WriteLine("MyDGV_CellValueChanged")

        If (MyDGV.Rows(e.RowIndex).Cells(1) IsNot DBNull.Value) Then
            Try

                If CStr(MyDGV.Rows(e.RowIndex).Cells(1).Value) = OptionText(0) Then
                    If TypeOf MyDGV(e.ColumnIndex, e.RowIndex) Is DataGridViewComboBoxCell Then
                        Dim newBookCell As New DataGridViewTextBoxCell

                        MyDGV.Rows(e.RowIndex).Cells(2) = newBookCell
                    End If
                End If

                If CStr(MyDGV.Rows(e.RowIndex).Cells(1).Value) = OptionText(1) Then
                    If TypeOf MyDGV(e.ColumnIndex, e.RowIndex) Is DataGridViewComboBoxCell Then
                        Dim newBookCell As New DataGridViewTextBoxCell

                        MyDGV.Rows(e.RowIndex).Cells(2) = newBookCell
                    End If
                End If


                If CStr(MyDGV.Rows(e.RowIndex).Cells(1).Value) = OptionText(2) Then
                    If TypeOf MyDGV(e.ColumnIndex, e.RowIndex) Is DataGridViewComboBoxCell Then
                        'Soll Textbox werden?

                        Dim newBookCell As New DataGridViewTextBoxCell

                        MyDGV.Rows(e.RowIndex).Cells(2) = newBookCell
                    End If
                End If

                ' For the yes/no type, the Value cell becomes a two-item combo, and its value is
                ' normalised. Empty becomes Yes, Yes and No stay as they are, and anything else
                ' becomes Yes. For example, switching a row holding "abc" to yes/no sets it to
                ' OptionText(4).
                If CStr(MyDGV.Rows(e.RowIndex).Cells(1).Value) = OptionText(3) Then
                    'Soll Combobox werden (Bool)
                    Dim newbookCell As New DataGridViewComboBoxCell
                    newbookCell.Items.Add(OptionText(4))
                    newbookCell.Items.Add(OptionText(5))
                    MyDGV.Rows(e.RowIndex).Cells(2) = newbookCell


                    With MyDGV.Rows(e.RowIndex)
                        'Entweder oder ist wie immer die Lösung

                        If .Cells(1).Value = OptionText(3) And IsDBNull(.Cells(2).Value) Then
                            .Cells(2).Value = OptionText(4)
                        Else
                            If .Cells(1).Value = OptionText(3) And CStr(.Cells(2).Value) = OptionText(5) Then
                                .Cells(2).Value = OptionText(5)
                            Else
                                If .Cells(1).Value = OptionText(3) And CStr(.Cells(2).Value) = OptionText(4) Then
                                    .Cells(2).Value = OptionText(4)
                                Else
                                    If .Cells(1).Value = OptionText(3) And CStr(.Cells(2).Value) <> OptionText(4) And CStr(.Cells(2).Value) <> OptionText(5) Then
                                        .Cells(2).Value = OptionText(4)
                                    End If
                                End If
                            End If
                        End If

                    End With
                End If

            Catch ex As Exception
                Console.WriteLine("Error CellValueChanged: {0}", ex.Message)
            End Try

        End If


        ' Every change that reaches this point shows the unsaved flag, including values assigned
        ' by code during table rebuilds. AfterSelect and Reset hide it again after rebuilding.
        lblChangesSaved.Visible = True

        MyDGV.Invalidate()

    End Sub

    Private Sub dgvMainProp_CellLeave(sender As Object, e As DataGridViewCellEventArgs) Handles dgvMainProp.CellLeave
        MyDGV_CellLeave(sender, e)
    End Sub

    Private Sub dgvCustomProp_CellLeave(sender As Object, e As DataGridViewCellEventArgs) Handles dgvCustomProp.CellLeave
        MyDGV_CellLeave(sender, e)
    End Sub

    ''' <summary>
    ''' Runs when leaving any cell of a row and checks that row's Value according to its Type. Empty
    ''' or whitespace values pass. A number containing a non-digit gets a warning, but the value is
    ''' kept.
    ''' </summary>
    Private Sub MyDGV_CellLeave(MyDGV As DataGridView, e As DataGridViewCellEventArgs)

        Console.WriteLine("MyDGV_CellLeave")


        If CStr(MyDGV.Rows(e.RowIndex).Cells(1).Value) = OptionText(2) Then
            If MyDGV.Rows(e.RowIndex).Cells(2) IsNot DBNull.Value Then
                With MyDGV.Rows(e.RowIndex)
                    If Trim(.Cells(2).Value.ToString) = "" Then
                    Else

                        If IntOnly(.Cells(2).Value.ToString) Then
                            MessageBox.Show(msgtext(4), "SWXHelper", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            Exit Sub
                        End If
                    End If
                End With
            End If

        End If

        If CStr(MyDGV.Rows(e.RowIndex).Cells(1).Value) = OptionText(1) Then

            If MyDGV.Rows(e.RowIndex).Cells(2) IsNot DBNull.Value Then
                'Check: Ist einzig했 슾gabe ein korrektes Datum?
                With MyDGV.Rows(e.RowIndex)

                    If Trim(.Cells(2).Value.ToString) = "" Then
                    Else

                        ' Accepts day-month-four-digit-year with "-", "." or "/" as the separator
                        ' and with one- or two-digit day and month. InvariantCulture makes the
                        ' result independent of the user's locale.
                        Dim dateFormats() As String = {"d-MM-yyyy", "dd-MM-yyyy", "dd-M-yyyy", "d-M-yyyy", "d.MM.yyyy", "dd.MM.yyyy", "dd.M.yyyy", "d.M.yyyy", "d/MM/yyyy", "dd/MM/yyyy", "dd/M/yyyy", "d/M/yyyy"}
                        Dim initialDate As String = .Cells(2).Value.ToString

                        Dim finalDate As DateTime
                        If DateTime.TryParseExact(initialDate, dateFormats, CultureInfo.InvariantCulture, DateTimeStyles.None, finalDate) Then
                            Console.WriteLine("Success! {0}", finalDate.ToString)
                            Dim formatString As String = "dd.MM.yyyy"
                            ' A parsed date is stored as dd.MM.yyyy. For example, input in the
                            ' d/M/yyyy form with a single-digit day and month is rewritten with
                            ' two-digit day and month, separated by dots.
                            .Cells(2).Value = finalDate.ToString(formatString)
                        Else
                            MessageBox.Show(msgtext(5), "SWXHelper", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            ' An unparsable date gets a warning and the cell is cleared, so the
                            ' row is written back with an empty value.
                            .Cells(2).Value = DBNull.Value
                            Exit Sub

                        End If

                    End If

                End With
                Exit Sub
            End If
        End If


    End Sub

    ''' <summary>
    ''' Shared end-of-edit handler for both grids; it only writes a console trace.
    ''' </summary>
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
    ''' Reloads both tables from the managers and throws away grid edits that were not written back.
    ''' The document itself is not changed.
    ''' </summary>
    Private Sub btnReset_Click(sender As Object, e As EventArgs) Handles btnReset.Click


        Call CreateMainPropertiesDataTable()
        dgvMainProp.DataSource = MainDataTableData
        lblChangesSaved.Visible = False
        Call CreateCustomPropertiesDataTable()
        dgvCustomProp.DataSource = ConfDataTableData
        lblChangesSaved.Visible = False


    End Sub

    ''' <summary>
    ''' Runs before the selection moves, while the managers still point at the old node's document.
    ''' A Yes answer therefore writes the old grids to the old document, without saving the file.
    ''' Cancel keeps the current node selected.
    ''' </summary>
    Private Sub tvAssemblyTree_BeforeSelect(sender As Object, e As TreeViewCancelEventArgs) Handles tvAssemblyTree.BeforeSelect

        If lblChangesSaved.Visible = True Then
            Select Case MessageBox.Show(msgtext(6), "SWXHelper", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Warning)
                Case DialogResult.Yes
                    lblChangesSaved.Visible = False

                    Benutzerdefinierte_Eigenschaften_Loeschen()
                    Benutzerdefinierte_Eigenschaften_von_DT_schreiben()
                    Call CreateMainPropertiesDataTable()

                    dgvMainProp.DataSource = MainDataTableData

                    Konfigurationsspezifische_Eigenschaften_Loeschen()
                    Konfigurationsspezifische_Eigenschaften_von_DT_schreiben()
                    Call CreateCustomPropertiesDataTable()

                    dgvCustomProp.DataSource = ConfDataTableData

                Case DialogResult.No
                Case DialogResult.Cancel
                    e.Cancel = True
                    Exit Sub
            End Select
        End If


    End Sub

    ''' <summary>
    ''' Clears the underlying table of the current tab, which empties the grid. A grid whose only
    ''' row is the new-row line counts as empty and gets the warning instead.
    ''' </summary>
    Private Sub btnDeleteAllRows_Click(sender As Object, e As EventArgs) Handles btnDeleteAllRows.Click
        If tcProperties.SelectedIndex = 0 Then
            If dgvMainProp.Rows.Count > 1 Then
                MainDataTableData.Rows.Clear()
                lblChangesSaved.Visible = True
            Else
                MessageBox.Show(msgtext(3), "SWXHelper", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
        End If

        If tcProperties.SelectedIndex = 1 Then
            If dgvCustomProp.Rows.Count > 1 Then
                ConfDataTableData.Rows.Clear()
                lblChangesSaved.Visible = True
            Else
                MessageBox.Show(msgtext(3), "SWXHelper", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        End If

    End Sub


    Private Sub dgvMainProp_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles dgvMainProp.DataError
        MyDGV_DataError(sender, e)
    End Sub

    Private Sub dgvCustomProp_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles dgvCustomProp.DataError
        MyDGV_DataError(sender, e)
    End Sub

    ''' <summary>
    ''' Both grids report binding and conversion errors here with a single warning. The event is
    ''' marked cancelled.
    ''' </summary>
    Private Sub MyDGV_DataError(MyDGV As DataGridView, e As DataGridViewDataErrorEventArgs)
        MessageBox.Show(msgtext(7), "SWXHelper", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        e.Cancel = True
    End Sub

    ''' <summary>
    ''' Hides this form and shows the menu as a modal dialog. This form is disposed only after the
    ''' menu closes.
    ''' </summary>
    Private Sub btnBackToMenu_Click(sender As Object, e As EventArgs) Handles btnBackToMenu.Click
        Me.Hide()
        Dim MenuForm As New frmAssembly
        MenuForm.ShowDialog()
        MyBase.Dispose()
    End Sub

    ''' <summary>
    ''' Only a close started by the user gets the unsaved-changes prompt. Cancel keeps the form
    ''' open, and Yes writes the grids back without saving the file.
    ''' </summary>
    Private Sub frmEasyProperties_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        If e.CloseReason = CloseReason.UserClosing Then

            If lblChangesSaved.Visible = True Then
                Select Case MessageBox.Show(msgtext(6), "SWXHelper", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Warning)
                    Case DialogResult.Yes
                        lblChangesSaved.Visible = False

                        Benutzerdefinierte_Eigenschaften_Loeschen()
                        Benutzerdefinierte_Eigenschaften_von_DT_schreiben()
                        Call CreateMainPropertiesDataTable()

                        dgvMainProp.DataSource = MainDataTableData

                        Konfigurationsspezifische_Eigenschaften_Loeschen()
                        Konfigurationsspezifische_Eigenschaften_von_DT_schreiben()
                        Call CreateCustomPropertiesDataTable()

                        dgvCustomProp.DataSource = ConfDataTableData

                    Case DialogResult.No
                    Case DialogResult.Cancel
                        e.Cancel = True
                        Exit Sub
                End Select
            End If

            Call GlobalCloseRoutine()

        End If

    End Sub

    ''' <summary>
    ''' The import dialog fills the grid of the current tab and gets the text type as its default
    ''' type name. Only a result of OK marks the changes as unsaved, and nothing reaches the
    ''' document until the grid is written back.
    ''' </summary>
    Private Sub btnCSVimport_Click(sender As Object, e As EventArgs) Handles btnCSVimport.Click
        Dim myCSVimportForm As New frmEasyProperties_CSVimport

        If tcProperties.SelectedIndex = 0 Then
            myCSVimportForm.TargetDGV = dgvMainProp
        Else
            myCSVimportForm.TargetDGV = dgvCustomProp
        End If

        myCSVimportForm.OptionText = OptionText(0)

        If myCSVimportForm.ShowDialog = DialogResult.OK Then
            lblChangesSaved.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' The export dialog receives the grid of the current tab and the document resolved for the
    ''' selected node.
    ''' </summary>
    Private Sub btnCSVexport_Click(sender As Object, e As EventArgs) Handles btnCSVexport.Click
        Dim myCSVexportForm As New frmEasyProperties_CSVexport

        If tcProperties.SelectedIndex = 0 Then
            myCSVexportForm.TargetDGV = dgvMainProp
        Else
            myCSVexportForm.TargetDGV = dgvCustomProp
        End If

        myCSVexportForm.myCurrentChildModelDoc = CurrentChildModelDoc
        myCSVexportForm.ShowDialog()
    End Sub

    Private Sub dgvCustomProp_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvCustomProp.CellContentClick

    End Sub
End Class
