' Stand-in for the SolidWorks API type Annotation: only the members SWXHelper calls (see README.md).
Namespace SolidWorks.Interop.sldworks
    ''' <summary>
    ''' An annotation: a note, dimension, tolerance or surface finish element (Host.AnnotationElements)
    ''' under its sheet, sheet format or view, with its position x, y (metres) and the flags
    ''' leader and dangling ("1").
    ''' </summary>
    Public Class Annotation
        Friend ReadOnly Doc As ModelDoc2
        Friend ReadOnly Xml As XElement

        Friend Sub New(doc As ModelDoc2, xml As XElement)
            Me.Doc = doc
            Me.Xml = xml
        End Sub

        Public Function GetPosition() As Object
            Return New Double() {Number(Xml, "x"), Number(Xml, "y"), 0}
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
        ''' <summary>Shows or hides the leader (the other options shape a leader the stand-in does not draw).</summary>
        Public Function SetLeader2(Leader As Boolean, LeaderSide As Integer, SmartArrowHeadStyle As Boolean, Perpendicular As Boolean, AllAround As Boolean, Multi As Boolean) As Integer
            SetFlag(Xml, "leader", Leader)
            Return 0
        End Function
        Public Function SetPosition(X As Double, Y As Double, Z As Double) As Boolean
            Xml.SetAttributeValue("x", Invariant(X))
            Xml.SetAttributeValue("y", Invariant(Y))
            Return True
        End Function
        ''' <summary>True when the geometry the annotation was attached to is gone.</summary>
        Public Function IsDangling() As Boolean
            Return Flag(Xml, "dangling")
        End Function
        Public Function Select3(AllowMultiSelect As Boolean, Data As Object) As Boolean
            If Not AllowMultiSelect Then Doc.Selection.Clear()
            If Not Doc.Selection.Contains(Xml) Then Doc.Selection.Add(Xml)
            Return True
        End Function
        ''' <summary>The next annotation of the same sheet, format or view, or Nothing.</summary>
        Public Function GetNext3() As Object
            Dim [next] = Xml.ElementsAfterSelf.FirstOrDefault(AddressOf IsAnnotation)
            Return If([next] Is Nothing, Nothing, New Annotation(Doc, [next]))
        End Function
        ''' <summary>Applies a text format (font, height, bold, italic, angle) to the annotation.</summary>
        Public Function SetTextFormat(TextFormatType As Integer, UseDoc As Boolean, TextFormat As Object) As Boolean
            Dim format = CType(TextFormat, TextFormat)
            Xml.SetAttributeValue("font", CStr(format.TypeFaceName))
            Xml.SetAttributeValue("height", Invariant(CDbl(format.CharHeightInPts)))
            SetFlag(Xml, "bold", CBool(format.Bold))
            SetFlag(Xml, "italic", CBool(format.Italic))
            Xml.SetAttributeValue("angle", Invariant(CDbl(format.Escapement)))
            Return True
        End Function
    End Class
End Namespace
