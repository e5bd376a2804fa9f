' Stand-in for the SolidWorks API type Note: only the members SWXHelper calls (see README.md).
Namespace SolidWorks.Interop.sldworks
    Public Class Note
        Inherits DocumentElement
        Implements INote
        Public Function SetName(Optional arg1 As Object = Nothing) As Object Implements INote.SetName
            Throw New NotImplementedException("Note.SetName")
        End Function
        Public Function SetText(Optional arg1 As Object = Nothing) As Object Implements INote.SetText
            Throw New NotImplementedException("Note.SetText")
        End Function
        Public Property BehindSheet As Object Implements INote.BehindSheet
        ''' <summary>A note &lt;note text x y name angle balloon fit font points bold&gt; of a sheet
        ''' or view (see ModelDoc2.InsertNote).</summary>
        Friend Sub New(doc As ModelDoc2, element As XElement)
            MyBase.New(doc, element)
        End Sub

        Public Function GetTextFormat() As Object Implements INote.GetTextFormat
            Return New Annotation(Doc, Element).GetTextFormat(0)
        End Function
        Public Function GetAnnotation() As Object Implements INote.GetAnnotation
            Return New Annotation(Doc, Element)
        End Function
        Public Function GetExtent() As Object Implements INote.GetExtent
            Throw New NotImplementedException("Note.GetExtent")
        End Function
        ''' <summary>The text angle in radians.</summary>
        Public Property Angle As Double
            Get
                Return Num(Element, "angle", 0)
            End Get
            Set(value As Double)
                SetNum(Element, "angle", value)
            End Set
        End Property
        ''' <summary>swBalloonStyle_e (0 none, 4 box ...) and swBalloonFit_e.</summary>
        Public Function SetBalloon(Optional style As Integer = 0, Optional fit As Integer = 0) As Boolean
            Element.SetAttributeValue("balloon", style)
            Element.SetAttributeValue("fit", fit)
            Return True
        End Function
        Public Function SetTextFormat(Optional useDocumentFormat As Integer = 0, Optional textFormat As TextFormat = Nothing) As Boolean
            Return New Annotation(Doc, Element).SetTextFormat(0, useDocumentFormat <> 0, textFormat)
        End Function
        Public Function SetTextJustification(Optional arg1 As Object = Nothing) As Object
            Throw New NotImplementedException("Note.SetTextJustification")
        End Function
        Public Function GetText() As String
            Return CStr(Element.Attribute("text"))
        End Function
    End Class
End Namespace
