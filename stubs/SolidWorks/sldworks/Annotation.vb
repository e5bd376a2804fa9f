' Stand-in for the SolidWorks API type Annotation: only the members SWXHelper calls (see README.md).
Namespace SolidWorks.Interop.sldworks
    Public Class Annotation
        Inherits DocumentElement
        Public Function GetPosition() As Object
            Return New Double() {Num(Element, "x"), Num(Element, "y"), 0}
        End Function
        ''' <summary>A note or surface finish symbol element (name, x, y in metres, font, points,
        ''' bold attributes).</summary>
        Friend Sub New(doc As ModelDoc2, element As XElement)
            MyBase.New(doc, element)
        End Sub

        Public Function SetName(Optional name As String = "") As Boolean
            Element.SetAttributeValue("name", name)
            Return True
        End Function
        Public Function SetPosition2(Optional x As Double = 0, Optional y As Double = 0, Optional z As Double = 0) As Boolean
            SetNum(Element, "x", x)
            SetNum(Element, "y", y)
            Return True
        End Function
        Public Function GetName() As String
            Return If(CStr(Element.Attribute("name")), "")
        End Function
        ''' <summary>The annotation's own font, else the document's default.</summary>
        Public Function GetTextFormat(Optional index As Integer = 0) As TextFormat
            Return New TextFormat With {
                .TypeFaceName = If(CStr(Element.Attribute("font")), "Century Gothic"),
                .CharHeightInPts = CInt(Num(Element, "points", 10)),
                .Bold = Flag(Element, "bold"),
                .Italic = Flag(Element, "italic"),
                .Escapement = Num(Element, "angle", 0)}
        End Function
        ''' <summary>Shows or hides the leader (the other options shape a leader the stand-in does not draw).</summary>
        Public Function SetLeader2(Leader As Boolean, LeaderSide As Integer, SmartArrowHeadStyle As Boolean, Perpendicular As Boolean, AllAround As Boolean, Multi As Boolean) As Integer
            SetFlag(Element, "leader", Leader)
            Return 0
        End Function
        Public Function SetPosition(X As Double, Y As Double, Z As Double) As Boolean
            Return SetPosition2(X, Y, Z)
        End Function
        ''' <summary>True when the geometry the annotation was attached to is gone.</summary>
        Public Function IsDangling() As Boolean
            Return Flag(Element, "dangling")
        End Function
        Public Function Select3(AllowMultiSelect As Boolean, Data As Object) As Boolean
            If Not AllowMultiSelect Then Doc.Selection.Clear()
            If Not Doc.Selection.Contains(Element) Then Doc.Selection.Add(Element)
            Return True
        End Function
        ''' <summary>The next annotation of the same sheet, format or view, or Nothing.</summary>
        Public Function GetNext3() As Object
            Dim [next] = Element.ElementsAfterSelf.FirstOrDefault(AddressOf IsAnnotation)
            Return If([next] Is Nothing, Nothing, New Annotation(Doc, [next]))
        End Function
        Public Function SetTextFormat(Optional index As Integer = 0, Optional useDocumentFormat As Boolean = False, Optional textFormat As TextFormat = Nothing) As Boolean
            If useDocumentFormat OrElse textFormat Is Nothing Then
                Element.SetAttributeValue("font", Nothing)
                Element.SetAttributeValue("points", Nothing)
                Element.SetAttributeValue("bold", Nothing)
                Element.SetAttributeValue("italic", Nothing)
            Else
                Element.SetAttributeValue("font", textFormat.TypeFaceName)
                Element.SetAttributeValue("points", textFormat.CharHeightInPts)
                SetFlag(Element, "bold", textFormat.Bold)
                SetFlag(Element, "italic", textFormat.Italic)
                SetNum(Element, "angle", textFormat.Escapement)
            End If
            Return True
        End Function
        ''' <summary>Selects the annotation (added to the selection when append is True).</summary>
        Public Function Select2(Optional append As Boolean = False, Optional mark As Integer = 0) As Boolean
            If Not append Then Doc.Selection.Clear()
            Doc.Selection.Add(Element)
            Return True
        End Function
    End Class
End Namespace
