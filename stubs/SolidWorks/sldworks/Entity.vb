' Stand-in for the SolidWorks API type Entity: only the members SWXHelper calls (see README.md).
Namespace SolidWorks.Interop.sldworks
    Public Class Entity
        ''' <summary>The element of the entity: a reference plane feature.</summary>
        Friend ReadOnly Element As XElement

        Friend Sub New(element As XElement)
            Me.Element = element
        End Sub

        ''' <summary>swSelectType_e: planes (4) for a reference plane, else nothing (0).</summary>
        Public Shadows Function [GetType]() As Integer
            Return If(CStr(Element.@type) = "RefPlane", swSelectType_e.swSelPLANES, 0)
        End Function
    End Class
End Namespace
