' Stand-in for the SolidWorks API type ModelDocExtension: only the members SWXHelper calls (see README.md).
Namespace SolidWorks.Interop.sldworks
    Public Class ModelDocExtension
        Public Function GetObjectId(Optional arg1 As Object = Nothing) As Object
            Throw New NotImplementedException("ModelDocExtension.GetObjectId")
        End Function
        Public Function SaveAs(Optional arg1 As Object = Nothing, Optional arg2 As Object = Nothing, Optional arg3 As Object = Nothing, Optional arg4 As Object = Nothing, Optional arg5 As Object = Nothing, Optional arg6 As Object = Nothing) As Object
            Throw New NotImplementedException("ModelDocExtension.SaveAs")
        End Function
        Friend Sub New(doc As ModelDoc2)
            Me.Doc = doc
        End Sub
        Friend ReadOnly Doc As ModelDoc2

        ''' <summary>The document's print specification (kept with the open document).</summary>
        Public Function GetPrintSpecification() As PrintSpecification
            Return Doc.DocPrintSpecification
        End Function
        Public Property UsePageSetup As Object
        ''' <summary>
        ''' Prints the sheets that pageArray names (pairs of 1-based from/to sheet numbers) as one
        ''' job to the printer queue, one page per sheet, with the document's PageSetup: the paper
        ''' whose printer code is PrinterPaperSize (0, the code CUPS gives most papers, keeps the
        ''' printer's default paper), orientation, colour or black and white, fit to the page or
        ''' 1:1. The job is named "title - sheet, sheet"; printFileName prints to a file.
        ''' </summary>
        Public Function PrintOut3(Optional pageArray As Object = Nothing, Optional copies As Integer = 1, Optional collate As Boolean = True, Optional printer As String = "", Optional printFileName As String = "", Optional convertToHighQuality As Boolean = False) As Boolean
            Dim sheets = Doc.Sheets
            Dim pages As New List(Of XElement)
            For k = 0 To UBound(pageArray) - 1 Step 2
                For n = CInt(pageArray(k)) To CInt(pageArray(k + 1))
                    If n >= 1 AndAlso n <= sheets.Count Then pages.Add(sheets(n - 1))
                Next
            Next
            If pages.Count = 0 Then Return False
            Dim setup = Doc.DocPageSetup
            Dim color = setup.DrawingColor <> swPageSetupDrawingColor_e.swPageSetup_BlackAndWhite
            Using job As New Drawing.Printing.PrintDocument
                job.PrintController = New Drawing.Printing.StandardPrintController
                job.DocumentName = Doc.GetTitle & " - " & String.Join(", ", pages.Select(Function(s) CStr(s.Attribute("name"))))
                job.PrinterSettings.PrinterName = printer
                If Not job.PrinterSettings.IsValid Then Return False
                job.PrinterSettings.Copies = CShort(copies)
                job.PrinterSettings.Collate = collate
                If printFileName <> "" Then
                    job.PrinterSettings.PrintToFile = True
                    job.PrinterSettings.PrintFileName = NativePath(printFileName)
                End If
                For Each paper As Drawing.Printing.PaperSize In job.PrinterSettings.PaperSizes
                    If setup.PrinterPaperSize <> 0 AndAlso paper.RawKind = setup.PrinterPaperSize Then
                        job.DefaultPageSettings.PaperSize = paper
                        Exit For
                    End If
                Next
                job.DefaultPageSettings.Landscape = setup.Orientation = 2
                job.DefaultPageSettings.Color = color
                Dim page = 0
                AddHandler job.PrintPage,
                    Sub(sender, e)
                        DrawSheet(e, pages(page), setup.ScaleToFit, color, convertToHighQuality)
                        page += 1
                        e.HasMorePages = page < pages.Count
                    End Sub
                job.Print()
            End Using
            Return True
        End Function

        ''' <summary>
        ''' Draws a sheet on a page: its frame at the sheet's size (1:1 in millimetres, or fitted to
        ''' the page), a title line, each view as a box with its model, and the notes and surface
        ''' finish symbols at their places (sheet origin bottom left).
        ''' </summary>
        Private Sub DrawSheet(e As Drawing.Printing.PrintPageEventArgs, page As XElement, fit As Boolean, color As Boolean, highQuality As Boolean)
            Dim g = e.Graphics
            g.ResetTransform()
            g.PageUnit = Drawing.GraphicsUnit.Point
            Dim size = Sheet.PaperSize(page)
            Dim w = CSng(size(0) * 1000), h = CSng(size(1) * 1000)
            ' Page units are points: k of them to a millimetre of the sheet (margins come in
            ' hundredths of an inch).
            Dim k = 72 / 25.4F, ox = 0F, oy = 0F
            If fit Then
                Dim bounds = e.MarginBounds
                k = Math.Min(bounds.Width / w, bounds.Height / h) * 0.72F
                ox = bounds.Left * 0.72F
                oy = bounds.Top * 0.72F
            End If
            Dim at = Function(x As Single, y As Single) New Drawing.PointF(ox + x * k, oy + y * k)
            Dim ink = If(color, Drawing.Brushes.DarkBlue, Drawing.Brushes.Black)
            Using pen As New Drawing.Pen(ink, 0.35F * k), font As New Drawing.Font("Sans", 3.5F * k, Drawing.GraphicsUnit.Point)
                Dim write = Sub(text As String, x As Single, y As Single) g.DrawString(text, font, ink, at(x, y))
                g.DrawRectangle(pen, ox, oy, w * k, h * k)
                write(Doc.GetTitle & " - " & CStr(page.Attribute("name")) & " (paper " & Sheet.PaperCode(page) & ", " &
                      If(color, "colour", "black and white") & If(highQuality, ", high quality", ", draft") & ")", 5, 5)
                Dim top = 15.0F
                For Each v In page.Elements("view")
                    g.DrawRectangle(pen, at(10, top).X, at(10, top).Y, w / 2 * k, 10 * k)
                    write(CStr(v.Attribute("name")) & ": " & CStr(v.Attribute("model")) & " (" & CStr(v.Attribute("configuration")) & ")" &
                          If(Num(v, "facetted", 0) = 0, "", " draft"), 12, top + 2)
                    top += 15
                Next
                For Each a In page.Descendants("note")
                    Dim x = CSng(Num(a, "x") * 1000), y = h - CSng(Num(a, "y") * 1000)
                    write(CStr(a.Attribute("text")), x, y - 5)
                    If Num(a, "balloon", 0) = 4 Then
                        g.DrawRectangle(pen, at(x, y - 5).X, at(x, y - 5).Y, g.MeasureString(CStr(a.Attribute("text")), font).Width, 5.5F * k)
                    End If
                Next
                ' A surface finish symbol at its point: its tick (with a bar when machining is
                ' required, a circle when it is prohibited), the roughness and the method above.
                For Each a In page.Descendants("sfsymbol")
                    Dim x = CSng(Num(a, "x") * 1000), y = h - CSng(Num(a, "y") * 1000)
                    g.DrawLines(pen, {at(x, y - 3), at(x + 2, y), at(x + 5, y - 7), at(x + 15, y - 7)})
                    If Num(a, "type", 0) = 1 Then g.DrawLine(pen, at(x, y - 3), at(x + 3.5F, y - 3))
                    If Num(a, "type", 0) = 2 Then g.DrawEllipse(pen, at(x + 1, y - 3.5F).X, at(x + 1, y - 3.5F).Y, 2 * k, 2 * k)
                    write(CStr(a.Attribute("method")), x + 5, y - 12)
                    write(CStr(a.Attribute("sampling")), x + 5, y - 6.5F)
                Next
            End Using
        End Sub
        Public Function GetUserPreferenceInteger(Optional arg1 As Object = Nothing, Optional arg2 As Object = Nothing) As Object
            Throw New NotImplementedException("ModelDocExtension.GetUserPreferenceInteger")
        End Function
        ''' <summary>Selects an entity by "name@sheet" and type; "NOTE" finds a &lt;note&gt; by
        ''' its name on that sheet or its views.</summary>
        Public Function SelectByID2(Optional name As String = "", Optional type As String = "", Optional x As Double = 0, Optional y As Double = 0, Optional z As Double = 0, Optional append As Boolean = False, Optional mark As Integer = 0, Optional callout As Object = Nothing, Optional selectOption As Integer = 0) As Boolean
            If Not append Then Doc.Selection.Clear()
            Dim at = name.LastIndexOf("@"c)
            Dim sheet = Doc.Sheets.Find(Function(s) at >= 0 AndAlso String.Equals(CStr(s.Attribute("name")), name.Substring(at + 1), StringComparison.OrdinalIgnoreCase))
            If sheet Is Nothing OrElse type.ToUpperInvariant <> "NOTE" Then Return False
            Dim found = sheet.Descendants("note").FirstOrDefault(Function(n) CStr(n.Attribute("name")) = name.Substring(0, at))
            If found Is Nothing Then Return False
            Doc.Selection.Add(found)
            Doc.PickPoint = {x, y, z}
            Return True
        End Function
        ''' <summary>The custom properties of a configuration ("" for the file's own).</summary>
        Public Function CustomPropertyManager(Optional configuration As String = "") As CustomPropertyManager
            Return New CustomPropertyManager(Doc, configuration)
        End Function
        ''' <summary>A text format preference: &lt;textformat of="surfacefinish" font points&gt;,
        ''' else SolidWorks' default (Century Gothic, 10 points).</summary>
        Public Function GetUserPreferenceTextFormat(Optional preference As swUserPreferenceTextFormat_e = 0, Optional preferenceOption As swUserPreferenceOption_e = 0) As TextFormat
            Dim el = Doc.Xml.Root.Elements("textformat").FirstOrDefault(Function(t) CStr(t.Attribute("of")) = "surfacefinish")
            Return New TextFormat With {
                .TypeFaceName = If(el Is Nothing, "Century Gothic", CStr(el.Attribute("font"))),
                .CharHeightInPts = If(el Is Nothing, 10, CInt(Num(el, "points", 10)))}
        End Function
    End Class
End Namespace
