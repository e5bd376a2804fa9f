' Stand-in for the SolidWorks API type Configuration: only the members SWXHelper calls (see README.md).
Namespace SolidWorks.Interop.sldworks
    Public Class Configuration
        ''' <summary>A &lt;configuration&gt; element of a document.</summary>
        Friend ReadOnly Doc As ModelDoc2
        Friend ReadOnly Element As XElement

        Friend Sub New(doc As ModelDoc2, element As XElement)
            Me.Doc = doc
            Me.Element = element
        End Sub

        Public Property [Name] As String
            Get
                Return Element.@name
            End Get
            Set(value As String)
                Element.@name = value
            End Set
        End Property
        Public Function CustomPropertyManager() As CustomPropertyManager
            Return New CustomPropertyManager(Doc, Element)
        End Function
        ''' <summary>The assembly itself as the root of its component tree.</summary>
        Public Function GetRootComponent() As Component2
            Return New Component2(Doc, Nothing, "")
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
