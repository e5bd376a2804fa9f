' Stand-in for the SolidWorks API type Annotation: only the members SWXHelper calls (see README.md).
Namespace SolidWorks.Interop.sldworks
    Public Class Annotation
        ''' <summary>The annotation's element (a note; Note.vb) and its document.</summary>
        Friend ReadOnly Element As XElement
        Friend ReadOnly Doc As ModelDoc2

        Friend Sub New(doc As ModelDoc2, element As XElement)
            Me.Doc = doc
            Me.Element = element
        End Sub

        ''' <summary>The text format of a note: attributes font (default "Century Gothic") and height (points, default 10).</summary>
        Friend Shared Function ReadTextFormat(e As XElement) As TextFormat
            Return New TextFormat With {.TypeFaceName = If(CStr(e.@font), "Century Gothic"), .CharHeightInPts = CDbl(If(CStr(e.@height), "10")),
                .Bold = False, .Italic = False, .Underline = False, .Strikeout = False}
        End Function

        Public Function GetPosition() As Object
            Return New Double() {CDbl(If(CStr(Element.@x), "0")), CDbl(If(CStr(Element.@y), "0")), 0}
        End Function
        Public Function SetName(Optional arg1 As Object = Nothing) As Object
            Throw New NotImplementedException("Annotation.SetName")
        End Function
        Public Function SetPosition2(Optional arg1 As Object = Nothing, Optional arg2 As Object = Nothing, Optional arg3 As Object = Nothing) As Object
            Throw New NotImplementedException("Annotation.SetPosition2")
        End Function
        Public Function GetName() As Object
            Throw New NotImplementedException("Annotation.GetName")
        End Function
        Public Function GetTextFormat(Optional arg1 As Object = Nothing) As Object
            Throw New NotImplementedException("Annotation.GetTextFormat")
        End Function
        ''' <summary>Leader on or off (attribute leader="1"/"0").</summary>
        Public Function SetLeader2(Leader As Boolean, LeaderSide As Integer, SmartArrowHeadStyle As Boolean, Perpendicular As Boolean, AllAttach As Boolean, UnderlineText As Boolean) As Boolean
            SetFlag(Element, "leader", Leader)
            Return True
        End Function
        ''' <summary>Moves the annotation: attributes x, y (metres on the sheet).</summary>
        Public Function SetPosition(X As Double, Y As Double, Z As Double) As Boolean
            Element.SetAttributeValue("x", X)
            Element.SetAttributeValue("y", Y)
            Return True
        End Function
        Public Function IsDangling() As Object
            Throw New NotImplementedException("Annotation.IsDangling")
        End Function
        Public Function Select3(Append As Boolean, Data As Object) As Boolean
            If Not Append Then Doc.Selection.Clear()
            Doc.Selection.Add(Me)
            Return True
        End Function
        Public Function GetNext3() As Object
            Throw New NotImplementedException("Annotation.GetNext3")
        End Function
        ''' <summary>Writes font and height of the format to the note (the default flag is ignored).</summary>
        Public Function SetTextFormat(TextFormatType As Integer, UseDoc As Boolean, TextFormat As Object) As Boolean
            Dim tf = CType(TextFormat, TextFormat)
            Element.SetAttributeValue("font", tf.TypeFaceName)
            Element.SetAttributeValue("height", tf.CharHeightInPts)
            Return True
        End Function
    End Class
End Namespace
