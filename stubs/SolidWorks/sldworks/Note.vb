' Stand-in for the SolidWorks API type Note: only the members SWXHelper calls (see README.md).
Namespace SolidWorks.Interop.sldworks
    Public Class Note
        Inherits DocumentElement
        Implements INote
        Public Function SetName(NameIn As String) As Boolean Implements INote.SetName
            Element.SetAttributeValue("name", NameIn)
            Return True
        End Function
        ''' <summary>Sets the text; a leading &lt;FONT color=N&gt; tag sets the note's colour.</summary>
        Public Function SetText(TextIn As String) As Boolean Implements INote.SetText
            Dim tag = System.Text.RegularExpressions.Regex.Match(TextIn, "^<FONT color=(\d+)>", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
            If tag.Success Then
                Element.SetAttributeValue("color", tag.Groups(1).Value)
                TextIn = TextIn.Substring(tag.Length)
            End If
            Element.SetAttributeValue("text", TextIn)
            Return True
        End Function
        ''' <summary>The note lies behind the sheet (attribute behindsheet="1").</summary>
        Public Property BehindSheet As Object Implements INote.BehindSheet
            Get
                Return Flag(Element, "behindsheet")
            End Get
            Set(value As Object)
                SetFlag(Element, "behindsheet", CBool(value))
            End Set
        End Property
        ''' <summary>A note &lt;note text x y name angle balloon fit font points bold&gt; of a sheet,
        ''' sheet format or view (see ModelDoc2.InsertNote); also color (Win32 colour number),
        ''' italic, behindsheet, justification, leader and dangling.</summary>
        Friend Sub New(doc As ModelDoc2, element As XElement)
            MyBase.New(doc, element)
        End Sub

        Public Function GetTextFormat() As Object Implements INote.GetTextFormat
            Return New Annotation(Doc, Element).GetTextFormat(0)
        End Function
        Public Function GetAnnotation() As Object Implements INote.GetAnnotation
            Return New Annotation(Doc, Element)
        End Function
        ''' <summary>
        ''' The box around the text, unrotated: xmin, ymin, z, xmax, ymax, z in metres, from its
        ''' position (lower left), its character height and a character width of 0.6 heights.
        ''' </summary>
        Public Function GetExtent() As Object Implements INote.GetExtent
            Dim x = Num(Element, "x"), y = Num(Element, "y")
            Dim height = Num(Element, "points", 10) * 0.0254 / 72
            Dim width = If(CStr(Element.Attribute("text")), "").Length * height * 0.6
            Return New Double() {x, y, 0, x + width, y + height, 0}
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
        ''' <summary>swTextJustification_e: 1 left, 2 centre, 3 right.</summary>
        Public Function SetTextJustification(Justification As Integer) As Boolean
            Element.SetAttributeValue("justification", Justification)
            Return True
        End Function
        Public Function GetText() As String
            Return CStr(Element.Attribute("text"))
        End Function
    End Class
End Namespace
