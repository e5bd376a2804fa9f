' Stand-in for the SolidWorks API type Annotation: only the members SWXHelper calls (see README.md).
Namespace SolidWorks.Interop.sldworks
    Public Class Annotation
        Inherits DocumentElement
        Public Function GetPosition() As Object
            Throw New NotImplementedException("Annotation.GetPosition")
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
                .Bold = Flag(Element, "bold")}
        End Function
        Public Function SetLeader2(Optional arg1 As Object = Nothing, Optional arg2 As Object = Nothing, Optional arg3 As Object = Nothing, Optional arg4 As Object = Nothing, Optional arg5 As Object = Nothing, Optional arg6 As Object = Nothing) As Object
            Throw New NotImplementedException("Annotation.SetLeader2")
        End Function
        Public Function SetPosition(Optional arg1 As Object = Nothing, Optional arg2 As Object = Nothing, Optional arg3 As Object = Nothing) As Object
            Throw New NotImplementedException("Annotation.SetPosition")
        End Function
        Public Function IsDangling() As Object
            Throw New NotImplementedException("Annotation.IsDangling")
        End Function
        Public Function Select3(Optional arg1 As Object = Nothing, Optional arg2 As Object = Nothing) As Object
            Throw New NotImplementedException("Annotation.Select3")
        End Function
        Public Function GetNext3() As Object
            Throw New NotImplementedException("Annotation.GetNext3")
        End Function
        Public Function SetTextFormat(Optional index As Integer = 0, Optional useDocumentFormat As Boolean = False, Optional textFormat As TextFormat = Nothing) As Boolean
            If useDocumentFormat OrElse textFormat Is Nothing Then
                Element.SetAttributeValue("font", Nothing)
                Element.SetAttributeValue("points", Nothing)
                Element.SetAttributeValue("bold", Nothing)
            Else
                Element.SetAttributeValue("font", textFormat.TypeFaceName)
                Element.SetAttributeValue("points", textFormat.CharHeightInPts)
                SetFlag(Element, "bold", textFormat.Bold)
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
