' Stand-in for the SolidWorks API type ModelDoc: only the members SWXHelper calls (see README.md).
Namespace SolidWorks.Interop.sldworks
    Public Class ModelDoc
        ''' <summary>The document's XML model (see Host.vb).</summary>
        Friend Xml As XDocument
        ''' <summary>The full path, with backslashes; empty for a document never saved.</summary>
        Friend PathName As String = ""
        ''' <summary>The selected objects, in the order selected (see also Pick.vb).</summary>
        Friend ReadOnly Selection As New List(Of Object)

        ''' <summary>All features in tree order, sub-features after their parent.</summary>
        Friend Function FeatureElements() As List(Of XElement)
            Return Xml.Root.Descendants("feature").ToList
        End Function

        ''' <summary>The configuration element of that name (without regard to case), or Nothing.</summary>
        Friend Function ConfigurationElement(name As String) As XElement
            Return Xml.Root.Elements("configuration").FirstOrDefault(Function(c) String.Equals(CStr(c.@name), name, StringComparison.OrdinalIgnoreCase))
        End Function

        ''' <summary>The active configuration (active="1"), else the first.</summary>
        Friend Function ActiveConfigurationElement() As XElement
            Dim all = Xml.Root.Elements("configuration")
            Return If(all.FirstOrDefault(Function(c) Flag(c, "active")), all.FirstOrDefault)
        End Function

        Public Function GetPathName() As String
            Return PathName
        End Function
        ''' <summary>The configuration marked active="1" (the first one when none is).</summary>
        Public Function GetActiveConfiguration() As Object
            Dim active = ActiveConfigurationElement()
            Return If(active Is Nothing, Nothing, New Configuration(CType(Me, ModelDoc2), active))
        End Function
        ''' <summary>Makes the named configuration the active one; False when the document has none
        ''' of that name.</summary>
        Public Function ShowConfiguration(Name As String) As Boolean
            Dim target = ConfigurationElement(Name)
            If target Is Nothing Then Return False
            For Each c In Xml.Root.Elements("configuration")
                c.SetAttributeValue("active", If(c Is target, "1", Nothing))
            Next
            Return True
        End Function
        Public Function SelectionManager() As Object
            Return New SelectionMgr(Me)
        End Function
        ''' <summary>The stand-in keeps no geometry to regenerate: the model is always up to date.</summary>
        Public Function EditRebuild3() As Boolean
            Return True
        End Function
        ''' <summary>A rebuild solves the equations; False when one fails.</summary>
        Public Function ForceRebuild3(Optional topOnly As Boolean = False) As Boolean
            Return New EquationMgr(CType(Me, ModelDoc2)).EvaluateAll() = 1
        End Function
        Public Function GetConfigurationCount() As Integer
            Return Xml.Root.Elements("configuration").Count
        End Function
        ''' <summary>The names of the configurations in document order.</summary>
        Public Function GetConfigurationNames() As Object
            Return Xml.Root.Elements("configuration").Select(Function(c) CStr(c.@name)).ToArray
        End Function
        ''' <summary>Colours the selected faces (color="r g b" on &lt;face&gt;), or with UsePartProps
        ''' removes their own colour so that they show the part's.</summary>
        Public Function SelectedFaceProperties(RgbColor As Integer, Ambient As Double, Diffuse As Double, Specular As Double, Shininess As Double, Transparency As Double, Emission As Double, UsePartProps As Boolean, Name As String) As Boolean
            Dim faces = Selection.OfType(Of Face).ToList
            For Each f In faces
                f.Element.SetAttributeValue("color", If(UsePartProps, Nothing, $"{RgbColor And 255} {(RgbColor >> 8) And 255} {(RgbColor >> 16) And 255}"))
            Next
            Return faces.Count > 0
        End Function
        Public Sub ClearSelection()
            Selection.Clear()
        End Sub
        ''' <summary>
        ''' The bodies of a type (swBodyType_e: 0 solid, 1 sheet i.e. surface="1", -1 all), without
        ''' hidden ones when BVisibleOnly; Nothing when there are none.
        ''' </summary>
        Public Function GetBodies2(BodyType As Integer, BVisibleOnly As Boolean) As Object
            Dim bodies = Xml.Root.Elements("body").Where(Function(b) (BodyType = -1 OrElse Flag(b, "surface") = (BodyType = 1)) AndAlso
                                                             Not (BVisibleOnly AndAlso Flag(b, "hidden"))).Select(Function(b) CObj(New Body2(CType(Me, ModelDoc2), b))).ToArray
            Return If(bodies.Length = 0, Nothing, bodies)
        End Function
        Public Function FeatureManager() As Object
            Return New FeatureManager(CType(Me, ModelDoc2))
        End Function
        ''' <summary>The first body (the API of old, single-body parts).</summary>
        Public Function Body() As Body
            Dim first = Xml.Root.Element("body")
            Return If(first Is Nothing, Nothing, New Body2(CType(Me, ModelDoc2), first))
        End Function
    End Class
End Namespace
