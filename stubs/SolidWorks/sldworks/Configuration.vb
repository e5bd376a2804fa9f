' Stand-in for the SolidWorks API type Configuration: only the members SWXHelper calls (see README.md).
Namespace SolidWorks.Interop.sldworks
    Public Class Configuration
        Inherits DocumentElement
        ''' <summary>A &lt;configuration&gt; element of a document.</summary>
        Friend Sub New(doc As ModelDoc2, element As XElement)
            MyBase.New(doc, element)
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
        ''' <summary>The assembly itself as the root of its component tree; Nothing for a part or drawing.</summary>
        Public Function GetRootComponent() As Component2
            If TypeOf Doc IsNot AssemblyDoc Then Return Nothing
            Return New Component2(Doc, Nothing, "")
        End Function
        ''' <summary>A derived configuration names its parent (attribute parent).</summary>
        Public Function IsDerived() As Boolean
            Return Element.Attribute("parent") IsNot Nothing
        End Function
        ''' <summary>The user-specified part number for the BOM (attribute alternate).</summary>
        Public Property AlternateName As String
            Get
                Return If(CStr(Element.@alternate), "")
            End Get
            Set(value As String)
                Element.SetAttributeValue("alternate", value)
            End Set
        End Property
        ''' <summary>swBOMPartNumberSource_e (attribute bompartno): 1 document name, 2 configuration
        ''' name, 8 user-specified name; 1 when not set.</summary>
        Public Property BOMPartNoSource As Integer
            Get
                Return If(CType(Element.Attribute("bompartno"), Integer?), 1)
            End Get
            Set(value As Integer)
                Element.SetAttributeValue("bompartno", value)
            End Set
        End Property
        Public Property UseAlternateNameInBOM As Boolean
            Get
                Return Flag(Element, "usealternate")
            End Get
            Set(value As Boolean)
                SetFlag(Element, "usealternate", value)
            End Set
        End Property
        Public Property SuppressNewFeatures As Boolean
            Get
                Return Flag(Element, "suppressnew")
            End Get
            Set(value As Boolean)
                SetFlag(Element, "suppressnew", value)
            End Set
        End Property
        Public Property AddRebuildSaveMark As Boolean
            Get
                Return Flag(Element, "rebuildmark")
            End Get
            Set(value As Boolean)
                SetFlag(Element, "rebuildmark", value)
            End Set
        End Property
    End Class
End Namespace
