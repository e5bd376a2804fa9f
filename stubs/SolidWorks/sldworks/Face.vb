' Stand-in for the SolidWorks API type Face: only the members SWXHelper calls (see README.md).
Namespace SolidWorks.Interop.sldworks
    Public Class Face
        Inherits DocumentElement
        ''' <summary>The &lt;face name color&gt; element below a &lt;body&gt;, and its document.</summary>
        Friend Sub New(doc As ModelDoc2, element As XElement)
            MyBase.New(doc, element)
        End Sub

        ''' <summary>Selects the face, added to the selection when Append, else alone.</summary>
        Public Function [Select](Append As Boolean) As Boolean
            If Not Append Then Doc.Selection.Clear()
            Doc.Selection.Add(Me)
            Return True
        End Function
        Public Function GetNextFace() As Face
            Dim nextFace = Element.ElementsAfterSelf("face").FirstOrDefault
            Return If(nextFace Is Nothing, Nothing, New Face(Doc, nextFace))
        End Function
    End Class
End Namespace
