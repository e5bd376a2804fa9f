' Stand-in for the SolidWorks API type Note: only the members SWXHelper calls (see README.md).
Namespace SolidWorks.Interop.sldworks
    Public Class Note
        Implements INote
        ''' <summary>The &lt;note&gt; element (name, text, x, y; font, height, leader) and its document.</summary>
        Friend ReadOnly Element As XElement
        Friend ReadOnly Doc As ModelDoc2

        Friend Sub New(doc As ModelDoc2, element As XElement)
            Me.Doc = doc
            Me.Element = element
        End Sub

        Public Function SetName(Optional Name As Object = Nothing) As Object Implements INote.SetName
            Element.SetAttributeValue("name", Name)
            Return True
        End Function
        Public Function SetText(Optional arg1 As Object = Nothing) As Object Implements INote.SetText
            Throw New NotImplementedException("Note.SetText")
        End Function
        Public Property BehindSheet As Object Implements INote.BehindSheet
        Public Function GetTextFormat() As Object Implements INote.GetTextFormat
            Return Annotation.ReadTextFormat(Element)
        End Function
        Public Function GetAnnotation() As Object Implements INote.GetAnnotation
            Return New Annotation(Doc, Element)
        End Function
        Public Function GetExtent() As Object Implements INote.GetExtent
            Throw New NotImplementedException("Note.GetExtent")
        End Function
        Public Property Angle As Object
        Public Function SetBalloon(Optional arg1 As Object = Nothing, Optional arg2 As Object = Nothing) As Object
            Throw New NotImplementedException("Note.SetBalloon")
        End Function
        Public Function SetTextFormat(Optional arg1 As Object = Nothing, Optional arg2 As Object = Nothing) As Object
            Throw New NotImplementedException("Note.SetTextFormat")
        End Function
        Public Function SetTextJustification(Optional arg1 As Object = Nothing) As Object
            Throw New NotImplementedException("Note.SetTextJustification")
        End Function
        Public Function GetText() As Object
            Throw New NotImplementedException("Note.GetText")
        End Function
    End Class
End Namespace
