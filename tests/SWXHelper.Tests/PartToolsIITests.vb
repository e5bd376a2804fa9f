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

End Class
