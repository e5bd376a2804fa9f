' Stand-in for the SolidWorks API type Configuration: only the members SWXHelper calls (see README.md).
Namespace SolidWorks.Interop.sldworks
    Public Class Configuration
        ''' <summary>The configuration element of the document (Host.vb).</summary>
        Friend ReadOnly Element As XElement

        Friend Sub New(element As XElement)
            Me.Element = element
        End Sub

        Public Property [Name] As String
            Get
                Return CStr(Element.@name)
            End Get
            Set(value As String)
                Element.SetAttributeValue("name", value)
            End Set
        End Property
        ''' <summary>The root component of the open assembly this configuration belongs to;
        ''' Nothing for a part or drawing.</summary>
        Public Function GetRootComponent() As Component2
            Dim doc = SldWorks.Running.Documents.Find(Function(d) d.Xml Is Element.Document)
            If TypeOf doc IsNot AssemblyDoc Then Return Nothing
            Return New Component2(doc, Nothing, "")
        End Function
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
