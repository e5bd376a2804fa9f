Imports System.Reflection

''' <summary>
''' Issue 4, part tools II: PartBoundingBox (and the -partboundingbox switch), SheetBoundingBox,
''' PartConfigurationManager and Part3DPrint, each through its form on a copy of a sample part.
''' </summary>
Public Class PartToolsIITests

    ''' <summary>The text of a message box the program shows (Mono's MessageBoxForm keeps it in a field).</summary>
    Private Shared Function MessageText(f As Form) As String
        Dim field = f.GetType.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
        Return If(field Is Nothing, f.Text, CStr(field.GetValue(f)))
    End Function

    ''' <summary>Answers a message box with the button of that result.</summary>
    Private Shared Sub Answer(f As Form, result As DialogResult)
        f.DialogResult = result
        f.Close()
    End Sub

    ''' <summary>A property of a configuration of the document model, or Nothing.</summary>
    Private Shared Function ConfigProperty(doc As ModelDoc2, config As String, name As String) As String
        Dim conf = doc.Xml.Root.Elements("configuration").Single(Function(c) CStr(c.@name) = config)
        Return CStr(conf.Elements("property").FirstOrDefault(Function(p) CStr(p.@name) = name)?.@value)
    End Function

    <Fact>
    Sub PartBoundingBoxSwitchMakesTheBoxOnAPlaneAndWritesTheSizeProperty()
        Dim doc = StartOn("Bracket.SLDPRT")
        Dim preview As String = Nothing
        Dim forms = DriveModal(AddressOf OpenPartBoundingBox,
            Sub(f)
                Dim box = TryCast(f, frmPartBoundingBox)
                If box Is Nothing Then Exit Sub
                Assert.False(box.gbProperty.Enabled)
                box.rbHauptebenen.Checked = True
                box.rbTopPlane.Checked = True
                box.chkAllConfigurationsFrame.Checked = True
                box.btnCreateBoundingBox.PerformClick()
                box.rbNewProperty.Checked = True
                box.txtNewProperty.Text = "Size"
                box.chkAllConfigurationsProp.Checked = False
                box.btnCreateProperty.PerformClick()
                preview = box.lblPreview.Text
                CloseQuietly(box)
            End Sub)
        Dim feature = doc.Xml.Root.Elements("feature").Single(Function(e) CStr(e.@type) = "BoundingBoxProfileFeat")
        Assert.Equal("Origin", CStr(CType(feature.PreviousNode, XElement).@name))
        Assert.Equal("Top Plane", CStr(feature.@plane))
        ' On the top plane the thickness is the extent along Y (50 mm).
        Assert.Equal("50", ConfigProperty(doc, "Long", "Total Bounding Box Thickness"))
        Assert.Equal("100 x 10 x 50", preview)
        Assert.Equal("$PRP:""Total Bounding Box Length"" x $PRP:""Total Bounding Box Width"" x $PRP:""Total Bounding Box Thickness""",
                     ConfigProperty(doc, "Default", "Size"))
        Assert.Null(ConfigProperty(doc, "Long", "Size"))
    End Sub

    <Fact>
    Sub SheetBoundingBoxWritesTheCutListSizeToTheActiveConfiguration()
        Dim doc = StartOn("Sheet.SLDPRT")
        Dim preview As String = Nothing
        DriveModal(Sub() Call New frmSheetBoundingBox().ShowDialog(),
            Sub(f)
                Dim sheet = TryCast(f, frmSheetBoundingBox)
                If sheet Is Nothing Then Exit Sub
                Assert.Equal("Cut-List-Item1", sheet.cbCutListNames.Text)
                sheet.cbFirstValueFlat.SelectedIndex = 2
                sheet.cbThirdValueFlat.SelectedIndex = 0
                sheet.rbNewProperty.Checked = True
                sheet.txtNewProperty.Text = "Blank"
                sheet.btnCreateProperty.PerformClick()
                preview = sheet.lblPreview.Text
                CloseQuietly(sheet)
            End Sub)
        Assert.Equal("2 x 80 x 120", preview)
        Assert.Equal("""SW-Sheet Metal Thickness@@@Cut-List-Item1@Sheet.SLDPRT"" x ""SW-Bounding Box Width@@@Cut-List-Item1@Sheet.SLDPRT"" x ""SW-Bounding Box Length@@@Cut-List-Item1@Sheet.SLDPRT""",
                     ConfigProperty(doc, "Default", "Blank"))
        Assert.Null(ConfigProperty(doc, "Perforated", "Blank"))
    End Sub

    <Fact>
    Sub PartConfigurationManagerSetsBomNamesAddsAndDeletesPropertiesAndConfigurations()
        Dim doc = StartOn("Bracket.SLDPRT")
        Dim messages As New List(Of String), offered As List(Of String) = Nothing, longName As String = Nothing
        DriveModal(Sub() Call New frmPartConfigurationManager().ShowDialog(),
            Sub(f)
                Dim pcm = TryCast(f, frmPartConfigurationManager)
                If pcm Is Nothing Then
                    messages.Add(MessageText(f))
                    Answer(f, DialogResult.OK)
                    Exit Sub
                End If
                ' Posted, so that the driver's timer sees the message boxes the clicks show.
                pcm.BeginInvoke(New Action(
                Sub()
                ' BOM part number: user-specified, the grid's name for Long, the configuration name else.
                pcm.rbUserSpecificName.Checked = True
                pcm.rbRepConfigurationName.Checked = True
                CType(pcm.dgvConfigurationNames.DataSource, DataTable).Rows(1)("Value") = "BR-LONG"
                pcm.chkSuppressNewFeatures.Checked = True
                pcm.btnSetBOMandAdvancedOptions.PerformClick()
                longName = CStr(doc.Xml.Root.Elements("configuration")(1).@alternate)
                ' A Number property on both configurations, then deleted from Long (a button
                ' clicks only on the tab page shown).
                pcm.tbConfigOptions.SelectedTab = pcm.tcpProperties
                For Each item As ListViewItem In pcm.lstConfigNames2.Items
                    item.Checked = True
                Next
                pcm.rbNewProperty.Checked = True
                pcm.txtNewProperty.Text = "Holes"
                pcm.cbType.SelectedIndex = 2
                pcm.gbValue.Controls("undefValue").Text = "4"
                pcm.btnGenerateOrUpdateProperties.PerformClick()
                pcm.lstConfigNames2.Items(1).Checked = True
                pcm.cmbProperties.SelectedItem = "Holes"
                pcm.btnDeletePropertieFromConfig.PerformClick()
                ' The active configuration is not offered for deletion.
                pcm.tbConfigOptions.SelectedTab = pcm.tcpDeleteConfigs
                offered = pcm.lstConfigNames.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).ToList
                pcm.cmdCheckAll.PerformClick()
                pcm.btnDeleteSelectedConfigurations.PerformClick()
                CloseQuietly(pcm)
                End Sub))
            End Sub)
        Assert.Equal({"Long"}, offered)
        Assert.Equal("BR-LONG", longName)
        Dim def = doc.Xml.Root.Elements("configuration").Single
        Assert.Equal({"8", "Default", "1", "1"}, {def.@bompartno, def.@alternate, def.@usealternate, def.@suppressnew})
        Assert.Equal("4", ConfigProperty(doc, "Default", "Holes"))
        Assert.Equal("3", CStr(def.Elements("property").Single(Function(p) p.@name = "Holes").@type))
        Assert.Equal({"The property was created / updated in the selected configurations.",
                      "The property was deleted from the selected configurations.",
                      "Deleted 1 of 1 selected configurations."}, messages)
    End Sub

End Class
