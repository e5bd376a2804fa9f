' Stand-in for the SolidWorks API type SketchManager: only the members SWXHelper calls (see README.md).
Namespace SolidWorks.Interop.sldworks
    Public Class SketchManager
        ''' <summary>The drawing whose current sheet is the sketch drawn into.</summary>
        Friend ReadOnly Doc As ModelDoc2

        Friend Sub New(doc As ModelDoc2)
            Me.Doc = doc
        End Sub

        ''' <summary>Kept for the caller: the stand-in always stores exact coordinates.</summary>
        Public Property AddToDB As Boolean = True
        Public Property AutoInference As Boolean = True

        ''' <summary>
        ''' A line on the current sheet: &lt;sketchline x1= y1= x2= y2=/&gt; (metres; color= once set).
        ''' </summary>
        Public Function CreateLine(X1 As Double, Y1 As Double, Z1 As Double, X2 As Double, Y2 As Double, Z2 As Double) As SketchSegment
            Dim line = New XElement("sketchline", New XAttribute("x1", X1), New XAttribute("y1", Y1), New XAttribute("x2", X2), New XAttribute("y2", Y2))
            Doc.SheetElement.Add(line)
            Return New SketchSegment(Doc, line)
        End Function

        ''' <summary>
        ''' Fills the area the selected lines enclose: &lt;hatch id= pattern= scale= angle= boundary="i j k"/&gt;
        ''' on the current sheet, boundary naming the lines by their index on the sheet; Nothing
        ''' when fewer than three lines are selected (no closed area).
        ''' </summary>
        Public Function CreateBoundaryHatch(Angle As Double, Scale As Double, Solid As Integer, Pattern As String, Layer As String) As Object
            Dim sheet = Doc.SheetElement
            Dim lines = Doc.Selection.OfType(Of SketchSegment).ToList
            If lines.Count < 3 Then Return Nothing
            Dim allLines = sheet.Elements("sketchline").ToList
            Dim id = Doc.Xml.Root.Descendants("hatch").Count + 1
            Dim hatch = New XElement("hatch", New XAttribute("id", id), New XAttribute("pattern", Pattern), New XAttribute("scale", Scale), New XAttribute("angle", Angle),
                                     New XAttribute("boundary", String.Join(" ", lines.Select(Function(l) allLines.IndexOf(l.Element)))))
            sheet.Add(hatch)
            Return New Object() {New SketchHatch(Doc, hatch)}
        End Function

        ''' <summary>
        ''' Makes the selected lines, hatches and notes into a block: a feature
        ''' &lt;feature type="SketchBlockDef" name="BlockN" x= y=&gt; at the document's end holding
        ''' them (insertion point x, y), and on the current sheet one
        ''' &lt;blockinstance definition= name= x= y=/&gt; placed at that point.
        ''' </summary>
        Public Function MakeSketchBlockFromSelected(InsertionPoint As Object) As SketchBlockDefinition
            Dim parts = Doc.Selection.Select(Function(s) SketchElement(s)).Where(Function(e) e IsNot Nothing).ToList
            If parts.Count = 0 Then Return Nothing
            Dim point = CType(CType(InsertionPoint, MathPoint).ArrayData, Double())
            Dim n = Doc.Xml.Root.Descendants("feature").Count(Function(f) CStr(f.@type) = "SketchBlockDef") + 1
            Dim def = New XElement("feature", New XAttribute("name", "Block" & n), New XAttribute("type", "SketchBlockDef"), New XAttribute("x", point(0)), New XAttribute("y", point(1)))
            For Each p In parts
                p.Remove()
                def.Add(p)
            Next
            Doc.Xml.Root.Add(def)
            Doc.SheetElement.Add(New XElement("blockinstance", New XAttribute("definition", def.@name), New XAttribute("name", def.@name & "-1"), New XAttribute("x", point(0)), New XAttribute("y", point(1))))
            Doc.Selection.Clear()
            Return New SketchBlockDefinition(Doc, def)
        End Function

        ''' <summary>A selected line or hatch, or a selected note (selected as its element).</summary>
        Private Shared Function SketchElement(selected As Object) As XElement
            If TypeOf selected Is SketchSegment OrElse TypeOf selected Is SketchHatch Then Return CType(selected, DocumentElement).Element
            Dim note = TryCast(selected, XElement)
            Return If(note IsNot Nothing AndAlso note.Name = "note", note, Nothing)
        End Function

        Public Function GetSketchBlockDefinitions() As Object
            Dim defs = Doc.Xml.Root.Descendants("feature").Where(Function(f) CStr(f.@type) = "SketchBlockDef").Select(Function(f) New SketchBlockDefinition(Doc, f)).ToArray
            Return If(defs.Length = 0, Nothing, defs)
        End Function
    End Class
End Namespace
