' Stand-in for the SolidWorks API type Note: only the members SWXHelper calls (see README.md).
Namespace SolidWorks.Interop.sldworks
    ''' <summary>
    ''' A note: &lt;note name= text= x= y= [color= font= height= bold= italic= angle=
    ''' behindsheet= justification= leader= balloon= dangling=]&gt; under its sheet, sheet format
    ''' or view. color is a Win32 colour number, height in points, angle in radians.
    ''' </summary>
    Public Class Note
        Implements INote
        Friend ReadOnly Doc As ModelDoc2
        Friend ReadOnly Xml As XElement

        Friend Sub New(doc As ModelDoc2, xml As XElement)
            Me.Doc = doc
            Me.Xml = xml
        End Sub

        Public Function SetName(NameIn As String) As Boolean Implements INote.SetName
            Xml.SetAttributeValue("name", NameIn)
            Return True
        End Function
        ''' <summary>Sets the text; a leading &lt;FONT color=N&gt; tag sets the note's colour.</summary>
        Public Function SetText(TextIn As String) As Boolean Implements INote.SetText
            Dim tag = System.Text.RegularExpressions.Regex.Match(TextIn, "^<FONT color=(\d+)>", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
            If tag.Success Then
                Xml.SetAttributeValue("color", tag.Groups(1).Value)
                TextIn = TextIn.Substring(tag.Length)
            End If
            Xml.SetAttributeValue("text", TextIn)
            Return True
        End Function
        Public Property BehindSheet As Object Implements INote.BehindSheet
            Get
                Return Flag(Xml, "behindsheet")
            End Get
            Set(value As Object)
                SetFlag(Xml, "behindsheet", CBool(value))
            End Set
        End Property
        ''' <summary>A copy of the note's text format; Annotation.SetTextFormat applies a changed one.</summary>
        Public Function GetTextFormat() As Object Implements INote.GetTextFormat
            Return New TextFormat With {
                .TypeFaceName = If(CStr(Xml.Attribute("font")), "Century Gothic"),
                .CharHeightInPts = Number(Xml, "height", 10),
                .Bold = Flag(Xml, "bold"),
                .Italic = Flag(Xml, "italic"),
                .Escapement = Number(Xml, "angle")}
        End Function
        Public Function GetAnnotation() As Object Implements INote.GetAnnotation
            Return New Annotation(Doc, Xml)
        End Function
        ''' <summary>
        ''' The box around the text, unrotated: xmin, ymin, z, xmax, ymax, z in metres, from its
        ''' position (lower left), its character height and a character width of 0.6 heights.
        ''' </summary>
        Public Function GetExtent() As Object Implements INote.GetExtent
            Dim x = Number(Xml, "x"), y = Number(Xml, "y")
            Dim height = Number(Xml, "height", 10) * 0.0254 / 72
            Dim width = If(CStr(Xml.Attribute("text")), "").Length * height * 0.6
            Return New Double() {x, y, 0, x + width, y + height, 0}
        End Function
        ''' <summary>The angle of the text in radians.</summary>
        Public Property Angle As Object
            Get
                Return Number(Xml, "angle")
            End Get
            Set(value As Object)
                Xml.SetAttributeValue("angle", Invariant(CDbl(value)))
            End Set
        End Property
        ''' <summary>swBalloonStyle_e; 0 is none.</summary>
        Public Function SetBalloon(Style As Integer, Size As Integer) As Boolean
            Xml.SetAttributeValue("balloon", If(Style = 0, Nothing, CStr(Style)))
            Return True
        End Function
        Public Function SetTextFormat(Optional arg1 As Object = Nothing, Optional arg2 As Object = Nothing) As Object
            Throw New NotImplementedException("Note.SetTextFormat")
        End Function
        ''' <summary>swTextJustification_e: 1 left, 2 centre, 3 right.</summary>
        Public Function SetTextJustification(Justification As Integer) As Boolean
            Xml.SetAttributeValue("justification", Justification)
            Return True
        End Function
        Public Function GetText() As Object
            Return If(CStr(Xml.Attribute("text")), "")
        End Function
    End Class
End Namespace
