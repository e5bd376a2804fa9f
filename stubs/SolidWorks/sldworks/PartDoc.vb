' Stand-in for the SolidWorks API type PartDoc: only the members SWXHelper calls (see README.md).
Namespace SolidWorks.Interop.sldworks
    Public Class PartDoc
        Inherits ModelDoc2
        Public Delegate Sub DPartDocEvents_NewSelectionNotifyEventHandler()
        Public Event NewSelectionNotify As DPartDocEvents_NewSelectionNotifyEventHandler
        Friend Overrides Sub OnNewSelection()
            RaiseEvent NewSelectionNotify()
        End Sub
        ''' <summary>
        ''' Inserts a part as a derived part: a &lt;feature type="Stock" path=...&gt; named after
        ''' the part, and copies of its bodies named after that feature.
        ''' </summary>
        Public Function InsertPart2(FileName As String, Options As Integer) As Feature
            If Not File.Exists(NativePath(FileName)) Then Return Nothing
            Dim source = LoadDocument(FileName)
            Dim name = Path.GetFileNameWithoutExtension(NativePath(FileName))
            Dim feature = New XElement("feature", New XAttribute("name", name), New XAttribute("type", "Stock"), New XAttribute("path", source.PathName))
            Xml.Root.Add(feature)
            For Each b In source.Xml.Root.Elements("body")
                Dim copy = New XElement(b)
                copy.SetAttributeValue("name", name)
                Xml.Root.Add(copy)
            Next
            Return New Feature(Me, feature)
        End Function
        ''' <summary>
        ''' Makes a body (e.g. a copy from Body2.Copy) a feature of its own: &lt;feature
        ''' type="BaseBody" name="Imported&lt;n&gt;"&gt; and the body, named after it.
        ''' </summary>
        Public Function CreateFeatureFromBody3(Body As Object, MakeRefSurface As Boolean, Options As Integer) As Feature
            Dim n = 1
            While FeatureElements.Any(Function(f) CStr(f.@name) = "Imported" & n)
                n += 1
            End While
            Dim feature = New XElement("feature", New XAttribute("name", "Imported" & n), New XAttribute("type", "BaseBody"))
            Xml.Root.Add(feature)
            Dim element = New XElement(CType(Body, Body).Element)
            element.SetAttributeValue("name", "Imported" & n)
            Xml.Root.Add(element)
            Return New Feature(Me, feature)
        End Function
    End Class
End Namespace
