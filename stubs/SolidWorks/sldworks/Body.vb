' Stand-in for the SolidWorks API type Body: only the members SWXHelper calls (see README.md).
Namespace SolidWorks.Interop.sldworks
    Public Class Body
        Inherits DocumentElement
        ''' <summary>The &lt;body name min max color&gt; element (with its &lt;face name color&gt;
        ''' children) and the document holding it; a copy not yet in a document has no parent.</summary>
        Friend Sub New(doc As ModelDoc2, element As XElement)
            MyBase.New(doc, element)
        End Sub

        ''' <summary>Removes the body's own colour (color="r g b"); the stand-in keeps one colour
        ''' for all configurations.</summary>
        Public Function RemoveMaterialProperty(Config_opt As Integer, Config_names As Object) As Boolean
            Element.SetAttributeValue("color", Nothing)
            Return True
        End Function
        Public Function GetFirstFace() As Face
            Dim first = Element.Element("face")
            Return If(first Is Nothing, Nothing, New Face(Doc, first))
        End Function
    End Class
End Namespace
