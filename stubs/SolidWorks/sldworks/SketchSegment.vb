' Stand-in for the SolidWorks API type SketchSegment: only the members SWXHelper calls (see README.md).
Namespace SolidWorks.Interop.sldworks
    Public Class SketchSegment
        ''' <summary>The &lt;sketchline&gt; element (SketchManager.vb) and its document.</summary>
        Inherits DocumentElement
        Friend Sub New(doc As ModelDoc2, element As XElement)
            MyBase.New(doc, element)
        End Sub

        Public Function [Select](Append As Boolean) As Boolean
            If Not Append Then Doc.Selection.Clear()
            Doc.Selection.Add(Me)
            Return True
        End Function
    End Class
End Namespace
