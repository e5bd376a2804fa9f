' Stand-in for the SolidWorks API type SketchBlockInstance: only the members SWXHelper calls (see README.md).
Namespace SolidWorks.Interop.sldworks
    Public Class SketchBlockInstance
        Inherits DocumentElement
        ''' <summary>The &lt;blockinstance&gt; element (SketchManager.vb) and its definition.</summary>
        Private ReadOnly Def As SketchBlockDefinition

        Friend Sub New(definition As SketchBlockDefinition, element As XElement)
            MyBase.New(definition.Doc, element)
            Def = definition
        End Sub

        ''' <summary>Where the block's insertion point sits on the sheet (attributes x, y).</summary>
        Public Property InstancePosition As MathPoint
            Get
                Return New MathPoint With {.ArrayData = New Double() {CDbl(Element.@x), CDbl(Element.@y), 0}}
            End Get
            Set(value As MathPoint)
                Dim p = CType(value.ArrayData, Double())
                Element.SetAttributeValue("x", p(0))
                Element.SetAttributeValue("y", p(1))
            End Set
        End Property
        Public Property [Name] As String
            Get
                Return CStr(Element.@name)
            End Get
            Set(value As String)
                Element.SetAttributeValue("name", value)
            End Set
        End Property
        Public Function Definition() As Object
            Return Def
        End Function
    End Class
End Namespace
