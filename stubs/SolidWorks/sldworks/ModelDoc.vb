' Stand-in for the SolidWorks API type ModelDoc: only the members SWXHelper calls (see README.md).
Namespace SolidWorks.Interop.sldworks
    Public Class ModelDoc
        ''' <summary>The document's XML model (see Host.vb).</summary>
        Friend Xml As XDocument
        ''' <summary>The full path, with backslashes; empty for a document never saved.</summary>
        Friend PathName As String = ""

        Public Function GetPathName() As String
            Return PathName
        End Function
        ''' <summary>The configuration marked active="1", else the first one.</summary>
        Public Function GetActiveConfiguration() As Configuration
            Dim active = ConfigurationElements.FirstOrDefault(Function(c) CStr(c.Attribute("active")) = "1")
            If active Is Nothing Then active = ConfigurationElements.FirstOrDefault
            Return If(active Is Nothing, Nothing, New Configuration(active, Me))
        End Function
        ''' <summary>Makes the named configuration the active one; False when there is none of that name.</summary>
        Public Function ShowConfiguration(Name As String) As Boolean
            Dim target = FindConfiguration(Name)
            If target Is Nothing Then Return False
            For Each c In ConfigurationElements
                c.SetAttributeValue("active", If(c Is target, "1", Nothing))
            Next
            Return True
        End Function
        ''' <summary>The &lt;configuration&gt; elements below the document, in their order.</summary>
        Friend Function ConfigurationElements() As IEnumerable(Of XElement)
            Return Xml.Root.Elements("configuration")
        End Function
        Friend Function FindConfiguration(name As String) As XElement
            Return ConfigurationElements.FirstOrDefault(Function(c) String.Equals(CStr(c.Attribute("name")), name, StringComparison.OrdinalIgnoreCase))
        End Function
        ''' <summary>The selected objects (features, faces ...), in the order selected.</summary>
        Friend ReadOnly Selection As New List(Of Object)
        Public Function SelectionManager() As Object
            Throw New NotImplementedException("ModelDoc.SelectionManager")
        End Function
        Public Function EditRebuild3() As Object
            Throw New NotImplementedException("ModelDoc.EditRebuild3")
        End Function
        ''' <summary>The stand-in derives nothing from the history, so a rebuild has nothing to
        ''' redo and succeeds.</summary>
        Public Function ForceRebuild3(TopOnly As Boolean) As Boolean
            Return True
        End Function
        Public Function GetConfigurationCount() As Integer
            Return ConfigurationElements.Count
        End Function
        Public Function GetConfigurationNames() As String()
            Return ConfigurationElements.Select(Function(c) CStr(c.Attribute("name"))).ToArray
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
        ''' <summary>The &lt;body&gt; elements. The stand-in's bodies are all solid and visible, so
        ''' the type and visibility filters keep them all; Nothing when there is none.</summary>
        Public Function GetBodies2(BodyType As Integer, BVisibleOnly As Boolean) As Object
            Dim bodies = Xml.Root.Elements("body").Select(Function(b) New Body2(b, Me)).ToArray
            Return If(bodies.Length = 0, Nothing, bodies)
        End Function
        Public Function FeatureManager() As Object
            Return New FeatureManager(Me)
        End Function
        ''' <summary>The first body (the API of old, single-body parts).</summary>
        Public Function Body() As Body
            Dim first = Xml.Root.Element("body")
            Return If(first Is Nothing, Nothing, New Body2(first, Me))
        End Function
    End Class
End Namespace
