' Stand-in for the SolidWorks API type Gtol: only the members SWXHelper calls (see README.md).
Namespace SolidWorks.Interop.sldworks
    Public Class Gtol
        ''' <summary>The &lt;gtol&gt; element (View.vb) and its document.</summary>
        Inherits DocumentElement
        Friend Sub New(doc As ModelDoc2, element As XElement)
            MyBase.New(doc, element)
        End Sub

        Private Function Frame(n As Integer) As String()
            Dim parts = If(CStr(Element.Attribute("frame" & n)), "").Split("|"c).ToList
            Do While parts.Count < 7 : parts.Add("") : Loop
            Return parts.ToArray
        End Function
        ''' <summary>The values of frame 1 or 2 (after its symbol): tolerance 1, tolerance 2, datums; "" when empty.</summary>
        Public Function GetFrameValues(FrameNumber As Integer) As Object
            Return Frame(FrameNumber).Skip(1).ToArray
        End Function
        Public Function GetAnnotation() As Object
            Return New Annotation(Doc, Element)
        End Function
        ''' <summary>The note text beside the frames (attribute text), whichever part is asked.</summary>
        Public Function GetText(WhichText As Integer) As String
            Return If(CStr(Element.@text), "")
        End Function
        Public Function SetText(WhichText As Integer, Text As String) As Boolean
            Element.SetAttributeValue("text", Text)
            Return True
        End Function
        ''' <summary>The texts of the frames in order: each frame's symbol, then its non-empty values.</summary>
        Private Function Texts() As List(Of String)
            Return {Frame(1), Frame(2)}.SelectMany(Function(f) f).Where(Function(t) t <> "").ToList
        End Function
        Public Function GetTextCount() As Integer
            Return Texts.Count
        End Function
        Public Function GetTextAtIndex(Index As Integer) As String
            Return Texts()(Index)
        End Function
    End Class
End Namespace
