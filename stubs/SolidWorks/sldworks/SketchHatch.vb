' Stand-in for the SolidWorks API type SketchHatch: only the members SWXHelper calls (see README.md).
Namespace SolidWorks.Interop.sldworks
    Public Class SketchHatch
        ''' <summary>The &lt;hatch&gt; element (SketchManager.vb) and its document.</summary>
        Inherits DocumentElement
        Friend Sub New(doc As ModelDoc2, element As XElement)
            MyBase.New(doc, element)
        End Sub

        Public Function Select4(Append As Boolean, Data As Object) As Boolean
            If Not Append Then Doc.Selection.Clear()
            Doc.Selection.Add(Me)
            Return True
        End Function
        ''' <summary>The entity's ID: {type, number}; the number is the hatch's id attribute.</summary>
        Public Function GetID() As Object
            Return New Integer() {0, CInt(Element.@id)}
        End Function
        ''' <summary>The fill colour (COLORREF), attribute color.</summary>
        Public Property Color As Integer
            Get
                Return CInt(If(Element.@color, "0"))
            End Get
            Set(value As Integer)
                Element.SetAttributeValue("color", value)
            End Set
        End Property
        ''' <summary>Solid fill, attribute solid="1".</summary>
        Public Property SolidFill As Boolean
            Get
                Return Flag(Element, "solid")
            End Get
            Set(value As Boolean)
                SetFlag(Element, "solid", value)
            End Set
        End Property
    End Class
End Namespace
