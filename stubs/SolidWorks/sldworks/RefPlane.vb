' Stand-in for the SolidWorks API type RefPlane: only the members SWXHelper calls (see README.md).
Namespace SolidWorks.Interop.sldworks
    Public Class RefPlane
        ''' <summary>The RefPlane feature element (attribute normal, e.g. "0 0 1" for the front plane).</summary>
        Friend ReadOnly Element As XElement

        Friend Sub New(element As XElement)
            Me.Element = element
        End Sub

        ''' <summary>Nine numbers: root point (0-2, the origin here), 3-5 unused (0), the normal (6-8).</summary>
        Public Function GetRefPlaneParams() As Double()
            Return {0.0, 0, 0, 0, 0, 0}.Concat(Numbers(Element.@normal)).ToArray
        End Function
    End Class
End Namespace
