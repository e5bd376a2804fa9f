Imports System.Drawing
Imports SolidWorks.Interop.swconst

''' <summary>
''' PartCostings (with the dimension pick) and ASMCostings, through their forms on copies of the
''' samples.
''' </summary>
Public Class CostingsTests

    ''' <summary>The texts of the message boxes answered, in order.</summary>
    Private ReadOnly Messages As New List(Of String)
    ''' <summary>What the next message boxes are answered.</summary>
    Private Answer As DialogResult = DialogResult.Yes

    ''' <summary>Drives the tool form (TestHost.DriveTool), its message boxes answered with Answer.</summary>
    Private Sub Drive(Of T As Form)(make As Func(Of T), script As Action(Of T))
        ' Messages keeps growing over every Drive call in one test, so counts are totals across
        ' drives. The Answer lambda is read each time a box appears, so a script that changes
        ' Answer (as the price-per-weight test does) changes the answer for the boxes that follow
        ' in the same drive.
        Messages.AddRange(DriveTool(Sub() make().ShowDialog(), script, Function() Answer))
    End Sub

    ''' <summary>
    ''' Reads the equations straight from the model's XML, in document order, so asserts see them as
    ''' text such as "name"=expression.
    ''' </summary>
    Private Shared Function Equations(doc As ModelDoc2) As String()
        Return doc.Xml.Root.Elements("equation").Select(Function(e) e.Value).ToArray
    End Function

    Private Shared Function Price(doc As ModelDoc2, config As String) As String
        ' resolved starts as "", so a property that Get2 does not fill reads back as an empty
        ' string, which the delete assertion relies on.
        Dim value = "", resolved = ""
        CType(doc.Extension.CustomPropertyManager(config), CustomPropertyManager).Get2("SWXHelper-Price", value, resolved)
        Return resolved
    End Function

    <Fact>
    Sub PricePerLengthTakesThePickedDimensionAndSetsThePrice()
        ' A pick file that does not exist yet: the pick creates it.
        Dim pick = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".txt")
        ' The environment variable points the dimension pick at this file; each line appended to
        ' it below is taken as one picked dimension. It is cleared in Finally so no later test
        ' picks from it.
        Environment.SetEnvironmentVariable("SLDWORKS_PICK", pick)
        Dim doc = StartOn("Bracket.SLDPRT")
        Try
            Drive(Function() New frmPartCostings,
                  Sub(f)
                      f.rbPricePerLength.Checked = True
                      f.cbLengthUnit.SelectedItem = "m"
                      f.NumPricePerLength.Value = 12.5D
                      f.txtSelectedDimension.Focus()
                      ' Focusing the dimension box starts the pick, and the form switches
                      ' SolidWorks to show feature dimensions for it. Waiting for that toggle,
                      ' plus a short pause, lets the pick start before the line is written.
                      WaitFor(Function() doc.GetUserPreferenceToggle(swUserPreferenceToggle_e.swDisplayFeatureDimensions))
                      Threading.Thread.Sleep(300)
                      File.AppendAllText(pick, "D1@Sketch1" & vbLf)
                      ' The pick is done once the form has filled the dimension box.
                      WaitFor(Function() f.txtSelectedDimension.Text <> "")
                      f.btnGenerateEquation.PerformClick()
                      ' All configurations, so both Default and Long get the price asserted below.
                      f.rbAddAllConfigurations.Checked = True
                      f.btnSetProperties.PerformClick()
                  End Sub)
        Finally
            Environment.SetEnvironmentVariable("SLDWORKS_PICK", Nothing)
        End Try
        ' D1@Sketch1 is 100 mm: 0.1 m at 12.5 per m.
        Assert.Contains("""SWXHelper-Costings-PPL""=""D1@Sketch1@Bracket.SLDPRT""*0.001*12.5", Equations(doc))
        ' Worked number: 100 mm times 0.001 is 0.1 m, and 0.1 times 12.5 is 1.25.
        Assert.Equal("1.25", Price(doc, "Default"))
        Assert.Equal("1.25", Price(doc, "Long"))
        ' Only one box was answered for generating plus setting the properties.
        Assert.Single(Messages)
    End Sub

    <Fact>
    Sub PricePerWeightIsReadBackAndChangingTheTypeAsksThenDeleteRemovesIt()
        Dim doc = StartOn("Bracket.SLDPRT")
        Drive(Function() New frmPartCostings,
              Sub(f)
                  f.rbPricePerWeigth.Checked = True
                  f.cbWeightUnit.SelectedItem = "lb"
                  f.NumPricePerWeight.Value = 2D
                  f.btnGenerateEquation.PerformClick()
                  f.rbAddThisConfiguration.Checked = True
                  f.btnSetProperties.PerformClick()
              End Sub)
        ' sw-mass is 392.5 g, 0.865 lb, at 2 per lb.
        Assert.Contains("""SWXHelper-Costings-PPW""=""sw-mass""*0.0022046226*2", Equations(doc))
        ' Traced: 392.5 times 0.0022046226 is 0.8653143705, and times 2 is 1.730628741. Only
        ' Default is checked, because only this configuration was chosen.
        Assert.Equal("1.730628741", Price(doc, "Default"))
        ' A fresh form reads the type, unit and price back from the equation it finds in the part.
        Drive(Function() New frmPartCostings,
              Sub(f)
                  Assert.True(f.rbPricePerWeigth.Checked)
                  Assert.Equal("lb", f.cbWeightUnit.Text)
                  Assert.Equal(2D, f.NumPricePerWeight.Value)
                  ' Answer No to the question about changing the price type, so the PPW equation
                  ' must still be there after Generate, as the next asserts check.
                  Answer = DialogResult.No
                  f.rbPricePerUnit.Checked = True
                  f.numPricePerUnit.Value = 5D
                  f.btnGenerateEquation.PerformClick()
                  Assert.Contains("""SWXHelper-Costings-PPW""=""sw-mass""*0.0022046226*2", Equations(doc))
                  ' With chkDelEquAndProp checked, the delete removes both the equation and the
                  ' price property.
                  f.chkDelEquAndProp.Checked = True
                  f.btnDelPriceInfo.PerformClick()
              End Sub)
        Assert.Empty(Equations(doc).Where(Function(e) e.Contains("SWXHelper")))
        Assert.Equal("", Price(doc, "Default"))
        ' Three boxes in total over both drives.
        Assert.Equal(3, Messages.Count)
    End Sub

    <Fact>
    Sub PoundsAreReadBackForAKilogramPartUnderACommaCulture()
        Dim culture = Threading.Thread.CurrentThread.CurrentCulture
        ' de-DE formats decimals with a comma. The old culture is put back in Finally so later
        ' tests keep their own formatting.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("de-DE")
        Try
            Dim doc = StartOn("Bracket.SLDPRT")
            ' The part's mass-unit preference is changed in its XML before the form reads it.
            doc.Xml.Root.Add(<preference name="swUnitsMassPropMass" value="3"/>)
            Drive(Function() New frmPartCostings,
                  Sub(f)
                      f.rbPricePerWeigth.Checked = True
                      f.cbWeightUnit.SelectedItem = "lb"
                      f.btnGenerateEquation.PerformClick()
                  End Sub)
            ' Only the unit is checked: reopening must find "lb" again from the equation written
            ' under the comma culture.
            Drive(Function() New frmPartCostings, Sub(f) Assert.Equal("lb", f.cbWeightUnit.Text))
            Dim top = StartOn("Frame.SLDASM")
            ' The same preference is set on the model of the assembly's first component, so the
            ' assembly form reads the same unit setting.
            CType(CType(CType(top, AssemblyDoc).GetComponents(True)(0), Component2).GetModelDoc2, ModelDoc2).Xml.Root.Add(<preference name="swUnitsMassPropMass" value="3"/>)
            Drive(Function() New frmASMCostings,
                  Sub(f)
                      f.tvAssemblyTree.SelectedNode = Node(f, "Bracket-1<Default>")
                      f.rbPricePerWeigth.Checked = True
                      f.cbWeightUnit.SelectedItem = "lb"
                      f.btnGenerateEquation.PerformClick()
                      ' The combo is set to g but nothing is generated. Selecting Bracket-2<Long>,
                      ' another configuration of the same part, must show the lb that is stored in
                      ' the part's equation, not the value left in the combo.
                      f.cbWeightUnit.SelectedItem = "g"
                      f.tvAssemblyTree.SelectedNode = Node(f, "Bracket-2<Long>")
                      Assert.Equal("lb", f.cbWeightUnit.Text)
                  End Sub)
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = culture
        End Try
    End Sub

    <Fact>
    Sub PricePerLengthWithoutADimensionKeepsTheEquationThereWas()
        Dim doc = StartOn("Bracket.SLDPRT")
        Drive(Function() New frmPartCostings,
              Sub(f)
                  f.rbPricePerLength.Checked = True
                  f.NumPricePerLength.Value = 3D
                  ' With no dimension picked, Generate must leave the properties group disabled.
                  f.btnGenerateEquation.PerformClick()
                  Assert.False(f.gbProperties.Enabled)
                  f.rbPricePerUnit.Checked = True
                  f.numPricePerUnit.Value = 5D
                  f.btnGenerateEquation.PerformClick()
                  f.rbPricePerLength.Checked = True
                  ' Back to price per length, still with no dimension: the PPU equation is kept
                  ' and the properties stay usable.
                  f.btnGenerateEquation.PerformClick()
                  Assert.True(f.gbProperties.Enabled)
              End Sub)
        Assert.Equal(2, Messages.Count)
        ' The count stays at two, with the PPU equation among them, so no PPL equation was added.
        Assert.Equal(2, Equations(doc).Length)
        Assert.Contains("""SWXHelper-Costings-PPU""=5", Equations(doc))
    End Sub

    <Fact>
    Sub AnEquationNamingNoDimensionIsRefusedInTheAssembly()
        Dim top = StartOn("Frame.SLDASM")
        Drive(Function() New frmASMCostings,
              Sub(f)
                  f.tvAssemblyTree.SelectedNode = Node(f, "Bracket-2<Long>")
                  f.numPricePerUnit.Value = 5D
                  f.btnGenerateEquation.PerformClick()
                  ' Without a dimension the price per unit stays.
                  f.rbPricePerLength.Checked = True
                  ' Without a dimension the per-unit price stays, and the properties group stays
                  ' enabled.
                  f.btnGenerateEquation.PerformClick()
                  Assert.True(f.gbProperties.Enabled)
                  ' A dimension name the part does not have, typed in by hand instead of picked.
                  f.txtSelectedDimension.Text = "D9@Sketch1"
                  f.btnGenerateEquation.PerformClick()
              End Sub)
        Assert.Contains("The equation could not be created.", Messages.Last)
        Assert.Equal(4, Messages.Count)
        ' The part file is read from disk next to the assembly. The backslashes are turned into
        ' slashes so Path.GetDirectoryName splits the path on the test runner.
        Dim part = XDocument.Load(Path.Combine(Path.GetDirectoryName(top.PathName.Replace("\"c, "/"c)), "Bracket.SLDPRT"))
        Assert.DoesNotContain(part.Root.Elements("equation"), Function(e) e.Value.Contains("SWXHelper"))
    End Sub

    <Fact>
    Sub TheCurrencyLockKeepsTheUnitForBothForms()
        StartOn("Bracket.SLDPRT")
        Drive(Function() New frmPartCostings,
              Sub(f)
                  ' Turning the lock off after typing the unit stores it for both costing forms,
                  ' not only this one.
                  f.tglCurrencyUnitLock.Checked = True
                  f.txtCurrencyUnit.Text = "CHF"
                  f.tglCurrencyUnitLock.Checked = False
              End Sub)
        Try
            Assert.Equal("CHF", ReadSingleUserSettings("frmPartCostings", "CurrencyUnit"))
            Assert.Equal("CHF", ReadSingleUserSettings("frmASMCostings", "CurrencyUnit"))
        Finally
            ' Both settings are reset to EUR so other tests start from the same currency.
            WriteSingleUserSettings("frmPartCostings", "CurrencyUnit", "EUR")
            WriteSingleUserSettings("frmASMCostings", "CurrencyUnit", "EUR")
        End Try
    End Sub

    Private Shared Function Node(f As frmASMCostings, text As String) As TreeNode
        Dim all As New List(Of TreeNode)
        ' walk is declared first, as Nothing, so the lambda can call itself for each node's
        ' children.
        Dim walk As Action(Of TreeNodeCollection) = Nothing
        walk = Sub(nodes)
                   For Each n As TreeNode In nodes
                       all.Add(n)
                       walk(n.Nodes)
                   Next
               End Sub
        walk(f.tvAssemblyTree.Nodes)
        ' Pre-order, depth-first order: the first match nearest the top wins. Nothing comes back
        ' when no node has that text.
        Return all.FirstOrDefault(Function(n) n.Text = text)
    End Function

    <Fact>
    Sub AssemblyCostingsPricesAPartByAPickedDimensionAndOverridesASubAssembly()
        ' GetTempFileName creates an empty file, so the pick starts from a file that already
        ' exists.
        Dim pick = Path.GetTempFileName()
        Environment.SetEnvironmentVariable("SLDWORKS_PICK", pick)
        Dim top = StartOn("Frame.SLDASM")
        Dim folder = Path.GetDirectoryName(top.PathName.Replace("\"c, "/"c))
        Drive(Function() New frmASMCostings,
              Sub(f)
                  ' Before any price is set: the sub-assembly is LightYellow and the unpriced part
                  ' LightPink.
                  Assert.Equal(Color.LightYellow, Node(f, "SubFrame-1<Default>").BackColor)
                  Assert.Equal(Color.LightPink, Node(f, "Bracket-1<Default>").BackColor)
                  f.tvAssemblyTree.SelectedNode = Node(f, "Bracket-1<Default>")
                  f.rbPricePerLength.Checked = True
                  f.NumPricePerLength.Value = 0.075D
                  f.txtSelectedDimension.Focus()
                  Threading.Thread.Sleep(300)
                  ' In the assembly the picked name carries the component instance, Bracket-1.
                  File.AppendAllText(pick, "D1@Sketch1@Bracket-1" & vbLf)
                  WaitFor(Function() f.txtSelectedDimension.Text <> "")
                  ' Focus leaves the dimension box and the pick variable is cleared, so no further
                  ' picks are read during the rest of the drive.
                  f.tvAssemblyTree.Focus()
                  Environment.SetEnvironmentVariable("SLDWORKS_PICK", Nothing)
                  f.btnGenerateEquation.PerformClick()
                  f.rbAddAllConfigurations.Checked = True
                  f.btnSetProperties.PerformClick()
                  ' Bracket-2 uses the Long configuration of the same part, and it was priced as
                  ' well because all configurations were set.
                  Assert.Equal(Color.LightGreen, Node(f, "Bracket-2<Long>").BackColor)
                  f.tvAssemblyTree.SelectedNode = Node(f, "Screw-1<M8x20>")
                  Assert.False(f.gbProperties.Enabled)
                  f.tvAssemblyTree.SelectedNode = f.tvAssemblyTree.Nodes(0)
                  ' The top node sums the priced parts below it.
                  Assert.Equal("22.5", f.txtCalculatedPrice.Text)
                  f.tvAssemblyTree.SelectedNode = Node(f, "SubFrame-1<Default>")
                  f.chkOverridePrice.Checked = True
                  f.numCustomAssemblyPrice.Value = 20D
                  f.rbAddThisConfigurationASM.Checked = True
                  ' This applies the override to SubFrame's configuration only.
                  f.btnASMApply.PerformClick()
                  ' With the override applied, the sub-assembly's children are taken out of the
                  ' tree.
                  Assert.Empty(Node(f, "SubFrame-1<Default>").Nodes)
                  Assert.Equal({"SWXHelper-Price=20", "SWXHelper-IgnoreChildPrice=1"}, SubFrameProperties(folder))
                  ' The override stands for the sub-assembly's bracket.
                  f.tvAssemblyTree.SelectedNode = f.tvAssemblyTree.Nodes(0)
                  ' Traced: 35 is 20 for the sub-assembly plus 15 for everything else. So, of the
                  ' earlier 22.5, 7.5 came through the sub-assembly and is now replaced by 20.
                  Assert.Equal("35", f.txtCalculatedPrice.Text)
                  f.tvAssemblyTree.SelectedNode = Node(f, "SubFrame-1<Default>")
                  f.rbDelFromAllConfigurationsASM.Checked = True
                  f.btnDelPriceInfoASM.PerformClick()
                  ' Deleting from all configurations gives the sub-assembly back its unpriced
                  ' colour.
                  Assert.Equal(Color.LightYellow, Node(f, "SubFrame-1<Default>").BackColor)
              End Sub)
        Dim part = XDocument.Load(Path.Combine(folder, "Bracket.SLDPRT"))
        ' D1@Sketch1 is 100 mm, at 0.075 per mm.
        Assert.Contains(part.Root.Elements("equation"), Function(e) e.Value = """SWXHelper-Costings-PPL""=""D1@Sketch1@Bracket-1@Frame""*1*0.075" AndAlso e.@value = "7.5")
        Assert.Empty(SubFrameProperties(folder))
    End Sub

    <Fact>
    Sub AssemblyCostingsWorksBesideADocumentNeverSaved()
        Dim running = CType(GetTheCurrentSolidworksInstance(), SldWorks)
        Dim unsaved = Host.NewDocument(".SLDPRT")
        ' A document with no path is added to the running instance. It is removed in Finally so
        ' later tests do not see it.
        running.Documents.Add(unsaved)
        StartOn("Frame.SLDASM")
        Dim editable As Boolean
        Try
            Drive(Function() New frmASMCostings,
                  Sub(f)
                      f.tvAssemblyTree.SelectedNode = Node(f, "Bracket-1<Default>")
                      ' The state is captured inside the drive and asserted only after the form
                      ' has closed.
                      editable = f.pnlPartProperties.Enabled
                  End Sub)
        Finally
            running.Documents.Remove(unsaved)
        End Try
        Assert.True(editable)
    End Sub

    <Fact>
    Sub AssemblyCostingsReportsAnActivePartWhenItRebuildsTheTree()
        Dim top = StartOn("Frame.SLDASM")
        Drive(Function() New frmASMCostings,
              Sub(f)
                  ' The user has brought a part's window to the front in SolidWorks.
                  swApp.OpenDoc6(Path.Combine(Folder(top), "Bracket.SLDPRT"), swDocumentTypes_e.swDocPART, 0, "", 0, 0)
                  f.rbDelFromThisConfigurationASM.Checked = True
                  ' The delete rebuilds the tree. With a part active, the tree stays empty and one
                  ' box reports it.
                  f.btnDelPriceInfoASM.PerformClick()
                  Assert.Empty(f.tvAssemblyTree.Nodes)
              End Sub)
        Assert.Equal({ReadFromLanguageFile("frmASMCostings", "*5040")}, Messages)
    End Sub

    Private Shared Function SubFrameProperties(folder As String) As String()
        Dim subFrame = XDocument.Load(Path.Combine(folder, "SubFrame.SLDASM"))
        ' Reads the properties of the first configuration element of SubFrame.SLDASM on disk as
        ' name=value, in file order, so the tests see what was actually saved.
        Return subFrame.Root.Element("configuration").Elements("property").Select(Function(p) p.@name & "=" & p.@value).ToArray
    End Function

End Class
