' Stand-in for the SolidWorks API type Face: only the members SWXHelper calls (see README.md).
Namespace SolidWorks.Interop.sldworks
    Public Class Face
        ''' <summary>The &lt;face name color&gt; element below a &lt;body&gt;, and its document.</summary>
        Friend ReadOnly Element As XElement
        Friend ReadOnly Model As ModelDoc

        Friend Sub New(element As XElement, model As ModelDoc)
            Me.Element = element
            Me.Model = model
        End Sub

        ''' <summary>Selects the face, added to the selection when Append, else alone.</summary>
        Public Function [Select](Append As Boolean) As Boolean
            If Not Append Then Model.Selection.Clear()
            Model.Selection.Add(Me)
            Return True
        End Function
        Public Function GetNextFace() As Face
            Dim nextFace = Element.ElementsAfterSelf("face").FirstOrDefault
            Return If(nextFace Is Nothing, Nothing, New Face(nextFace, Model))
        End Function
    End Class
End Namespace
