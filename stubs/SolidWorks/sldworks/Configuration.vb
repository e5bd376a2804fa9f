' Stand-in for the SolidWorks API type Configuration: only the members SWXHelper calls (see README.md).
Namespace SolidWorks.Interop.sldworks
    Public Class Configuration
        ''' <summary>The document's &lt;configuration name=".." [active="1"]&gt; element.</summary>
        Friend ReadOnly Element As XElement
        Friend ReadOnly Doc As ModelDoc2

        Friend Sub New(element As XElement, doc As ModelDoc2)
            Me.Element = element
            Me.Doc = doc
        End Sub

        Public Property [Name] As String
            Get
                Return CStr(Element.Attribute("name"))
            End Get
            Set(value As String)
                Element.SetAttributeValue("name", value)
            End Set
        End Property
        Public Function CustomPropertyManager() As Object
            Throw New NotImplementedException("Configuration.CustomPropertyManager")
        End Function
        Public Function IsDerived() As Object
            Throw New NotImplementedException("Configuration.IsDerived")
        End Function
        Public Property AlternateName As Object
        Public Property BOMPartNoSource As Object
        Public Property UseAlternateNameInBOM As Object
        Public Property SuppressNewFeatures As Object
        Public Property AddRebuildSaveMark As Object
    End Class
End Namespace
