' Stand-in for the SolidWorks API type SketchBlockDefinition: only the members SWXHelper calls (see README.md).
Namespace SolidWorks.Interop.sldworks
    Public Class SketchBlockDefinition
        ''' <summary>The block's &lt;feature type="SketchBlockDef"&gt; element (SketchManager.vb).</summary>
        Inherits DocumentElement
        Friend Sub New(doc As ModelDoc2, element As XElement)
            MyBase.New(doc, element)
        End Sub

        Private Function InstanceElements() As List(Of XElement)
            Return Doc.Xml.Root.Descendants("blockinstance").Where(Function(b) CStr(b.@definition) = CStr(Element.@name)).ToList
        End Function

        ''' <summary>The instances on all sheets; Nothing when there are none.</summary>
        Public Function GetInstances() As Object
            Dim all = InstanceElements()
            If all.Count = 0 Then Return Nothing
            Return all.Select(Function(b) New SketchBlockInstance(Me, b)).ToArray
        End Function
        Public Function GetFeature() As Feature
            Return New Feature(Doc, Element)
        End Function
        Public Function GetInstanceCount() As Integer
            Return InstanceElements.Count
        End Function
    End Class
End Namespace
