' Stand-in for the SolidWorks API type Configuration: only the members SWXHelper calls (see README.md).
Namespace SolidWorks.Interop.sldworks
    Public Class Configuration
        ''' <summary>The &lt;configuration name active&gt; element and the document holding it.</summary>
        Friend ReadOnly Element As XElement
        Friend ReadOnly Model As ModelDoc

        Friend Sub New(element As XElement, model As ModelDoc)
            Me.Element = element
            Me.Model = model
        End Sub

        Public Property [Name] As String
            Get
                Return CStr(Element.Attribute("name"))
            End Get
            Set(value As String)
                Element.SetAttributeValue("name", value)
            End Set
        End Property
        Public Function CustomPropertyManager() As CustomPropertyManager
            Return New CustomPropertyManager(Element, Model)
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
