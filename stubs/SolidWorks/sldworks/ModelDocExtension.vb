' Stand-in for the SolidWorks API type ModelDocExtension: only the members SWXHelper calls (see README.md).
Namespace SolidWorks.Interop.sldworks
    Public Class ModelDocExtension
        Friend ReadOnly Doc As ModelDoc2

        Friend Sub New(doc As ModelDoc2)
            Me.Doc = doc
        End Sub

        ''' <summary>
        ''' Selects an entity by name: a note by "name@owner" (Type "NOTE"; the owner a sheet, or a view
        ''' or the sheet format of the current sheet; picked at X, Y), a view of the current sheet
        ''' (Type "DRAWINGVIEW"), else the feature of that name (any type). Append keeps the earlier
        ''' selection.
        ''' </summary>
        Public Function SelectByID2(Name As String, Type As String, X As Double, Y As Double, Z As Double, Append As Boolean, Mark As Integer, Callout As Object, SelectOption As Integer) As Boolean
            Dim current = Doc.SheetElement()
            Dim found As XElement = Nothing
            Select Case Type.ToUpperInvariant
                Case "NOTE"
                    Dim at = Name.LastIndexOf("@"c)
                    If at < 0 Then Return False
                    Dim owners = Doc.Sheets.Concat(If(current Is Nothing, {}, current.Elements("view").Concat(current.Elements("format"))))
                    Dim owner = owners.FirstOrDefault(Function(o) String.Equals(CStr(o.@name), Name.Substring(at + 1), StringComparison.OrdinalIgnoreCase))
                    found = owner?.Descendants("note").FirstOrDefault(Function(n) CStr(n.@name) = Name.Substring(0, at))
                Case "DRAWINGVIEW"
                    found = current?.Elements("view").FirstOrDefault(Function(v) String.Equals(CStr(v.@name), Name, StringComparison.OrdinalIgnoreCase))
                Case "GENERALTABLEFEAT"
                    ' A general table on any sheet, by its name.
                    Dim table = Doc.Xml.Root.Descendants("table").FirstOrDefault(Function(e) CStr(e.@type) = "general" AndAlso CStr(e.@name) = Name)
                    Return table IsNot Nothing AndAlso New Feature(Doc, table).Select2(Append, Mark)
                Case "SKETCHHATCH"
                    ' "SketchHatchN": the hatch with id N.
                    Dim hatch = Doc.Xml.Root.Descendants("hatch").FirstOrDefault(Function(h) "SketchHatch" & CStr(h.@id) = Name)
                    Return hatch IsNot Nothing AndAlso New SketchHatch(Doc, hatch).Select4(Append, Nothing)
                Case Else
                    Dim feature = Doc.FeatureElements.FirstOrDefault(Function(e) String.Equals(CStr(e.@name), Name, StringComparison.OrdinalIgnoreCase))
                    If feature Is Nothing Then Return False
                    Return New Feature(Doc, feature).Select2(Append, Mark)
            End Select
            If found Is Nothing Then Return False
            If Not Append Then Doc.Selection.Clear()
            If Not Doc.Selection.Contains(found) Then Doc.Selection.Add(found)
            Doc.PickPoint = {X, Y, Z}
            Return True
        End Function

        Public Function SelectByID(Name As String, Type As String, X As Double, Y As Double, Z As Double, Append As Boolean, Mark As Integer, Callout As Object) As Boolean
            Return SelectByID2(Name, Type, X, Y, Z, Append, Mark, Callout, 0)
        End Function

        ''' <summary>The properties of the named configuration; "" gives the file's.</summary>
        Public Function CustomPropertyManager(ConfigName As String) As CustomPropertyManager
            If String.IsNullOrEmpty(ConfigName) Then Return New CustomPropertyManager(Doc, Doc.Xml.Root)
            Dim conf = Doc.ConfigurationElement(ConfigName)
            Return If(conf Is Nothing, Nothing, New CustomPropertyManager(Doc, conf))
        End Function

        ''' <summary>
        ''' Deletes the selected features with their sub-features (so absorbed sketches and
        ''' children go with them, whatever the swDeleteSelectionOptions_e), the properties they
        ''' wrote, the bodies named after one of them, their dimensions ("D1@Sketch1" belongs to
        ''' Sketch1) and the equations that name one of those dimensions.
        ''' </summary>
        Public Function DeleteSelection2(Options As Integer) As Boolean
            Dim features = Doc.Selection.OfType(Of Feature).Where(Function(f) f.Doc Is Doc).ToList
            For Each f In features
                For Each p In Doc.Xml.Root.Descendants("property").Where(Function(e) CStr(e.@source) = f.Name).ToList
                    p.Remove()
                Next
                Dim names = f.Element.DescendantsAndSelf("feature").Select(Function(e) CStr(e.@name)).ToList
                Doc.Xml.Root.Elements("body").Where(Function(b) names.Contains(CStr(b.@name))).Remove()
                Dim dimensions = Doc.Xml.Root.Elements("dimension").Where(Function(d) names.Contains(CStr(d.@name).Split("@"c).Last)).ToList
                Doc.Xml.Root.Elements("equation").Where(Function(q) dimensions.Any(Function(d) q.Value.Contains("""" & CStr(d.@name) & """"))).Remove()
                dimensions.Remove()
                f.Element.Remove()
            Next
            Doc.Selection.Clear()
            Return features.Count > 0
        End Function

        ''' <summary>The stand-in keeps its results up to date as it changes the model.</summary>
        Public Function EditRebuildAll() As Boolean
            Return True
        End Function

        ''' <summary>A persistent id of an annotation: its element's name.</summary>
        Public Function GetObjectId(Obj As Object) As String
            Return CStr(CType(Obj, Annotation).Element.@name)
        End Function
        ''' <summary>
        ''' Saves the document as Name. To its own document extension it writes the XML there and,
        ''' unless Options holds swSaveAsOptions_Copy (2), the document becomes that file and the
        ''' open assemblies' components of the old file refer to the new one. An assembly saved as
        ''' .SLDPRT gives a part holding its properties and the active configuration. An export
        ''' format gives a text file naming source document, active configuration and format. Errors:
        ''' 1 (swGenericSaveError) for a missing folder or a file another open document is,
        ''' 256 (swFileSaveAsInvalidFileExtension) for an extension it cannot write.
        ''' </summary>
        Public Function SaveAs(Name As String, Version As Integer, Options As Integer, ExportData As Object, ByRef Errors As Integer, ByRef Warnings As Integer) As Boolean
            Errors = 0 : Warnings = 0
            Dim target = IO.Path.GetFullPath(NativePath(Name))
            Dim full = WindowsPath(target)
            If Not IO.Directory.Exists(IO.Path.GetDirectoryName(target)) OrElse
                SldWorks.Running.GetDocuments.Any(Function(d) d IsNot Doc AndAlso String.Equals(CType(d, ModelDoc2).PathName, full, StringComparison.OrdinalIgnoreCase)) Then
                Errors = 1
                Return False
            End If
            Dim ext = IO.Path.GetExtension(target).ToLowerInvariant
            Dim ownExt = {".sldprt", ".sldasm", ".slddrw"}(Doc.GetType - 1)
            If ext = ownExt Then
                Doc.Xml.Save(target)
                If (Options And swSaveAsOptions_e.swSaveAsOptions_Copy) = 0 Then
                    Dim oldPath = Doc.PathName
                    Doc.PathName = full
                    For Each assembly In SldWorks.Running.GetDocuments.OfType(Of AssemblyDoc)
                        assembly.ReplaceComponentFile(oldPath, full)
                    Next
                End If
                Return True
            End If
            If ext = ".sldprt" AndAlso TypeOf Doc Is AssemblyDoc Then
                Dim part As New XDocument(Doc.Xml)
                part.Root.SetAttributeValue("type", "part")
                part.Root.Elements("component").Remove()
                part.Root.Elements("configuration").Where(Function(c) CStr(c.Attribute("active")) <> "1").Remove()
                part.Save(target)
                Return True
            End If
            Dim format = ExportFormat(ext, TryCast(ExportData, IExportPdfData))
            If format Is Nothing Then
                Errors = 256
                Return False
            End If
            Dim lines As New List(Of String) From {"Exported by the stand-in SolidWorks", "Source: " & Doc.PathName}
            If TypeOf Doc Is DrawingDoc Then
                ' The current sheet, or the sheets the PDF export data names (swExportDataSheetsToExport_e 1 all, 3 named).
                Dim pdf = TryCast(ExportData, ExportPdfData)
                Dim sheets As IEnumerable(Of String) = {CStr(Doc.SheetElement().@name)}
                If pdf IsNot Nothing AndAlso pdf.Which = 1 Then sheets = Doc.GetSheetNames()
                If pdf IsNot Nothing AndAlso pdf.Which = 3 Then sheets = pdf.Sheets
                lines.Add("Sheets: " & String.Join(", ", sheets))
            Else
                lines.Add("Configuration: " & CStr(Doc.ActiveConfigurationElement?.@name))
            End If
            lines.Add("Format: " & format)
            lines.AddRange(ExportOptions(ext))
            File.WriteAllLines(target, lines)
            Return True
        End Function

        ''' <summary>
        ''' The application's export options for a file extension, as the export reads them
        ''' (swUserPreferenceIntegerValue_e / swUserPreferenceToggle_e numbers), those set only.
        ''' </summary>
        Private Shared Function ExportOptions(ext As String) As List(Of String)
            Dim app = SldWorks.Running
            Dim lines As New List(Of String)
            Dim int = Sub(label As String, id As Integer)
                          If app.IntegerPreferences.ContainsKey(id) Then lines.Add(label & ": " & app.IntegerPreferences(id))
                      End Sub
            Dim toggle = Sub(label As String, id As Integer)
                             If app.TogglePreferences.ContainsKey(id) Then lines.Add(label & ": " & app.TogglePreferences(id))
                         End Sub
            Select Case ext
                Case ".dxf", ".dwg"
                    int("Version", 0)       ' swDxfVersion: 0 = R12 ... 8 = R2018
                    toggle("Splines", 358)
                Case ".tif", ".tiff", ".jpg", ".jpeg", ".png", ".psd"
                    int("Color", 7)         ' swTiffImageType: 0 black-and-white, 1 colour
                    int("Dpi", 9)
                    If ext.StartsWith(".tif") Then int("Compression", 8)
                    If ext.StartsWith(".jp") Then int("Quality", 385)
                Case ".pdf"
                    toggle("Color", 323)    ' swPDFExportInColor
                    int("Dpi", 534)
            End Select
            Return lines
        End Function

        ''' <summary>The export format of a file extension, Nothing for one SolidWorks does not
        ''' export to; STEP takes its protocol from user preference 75 (swStepAP).</summary>
        Friend Shared Function ExportFormat(ext As String, Optional pdfData As IExportPdfData = Nothing) As String
            Select Case ext
                Case ".igs", ".iges" : Return "IGES"
                Case ".step", ".stp" : Return "STEP AP" & SldWorks.Running.GetUserPreferenceIntegerValue(swUserPreferenceIntegerValue_e.swStepAP)
                Case ".x_t" : Return "Parasolid text (X_T)"
                Case ".x_b" : Return "Parasolid binary (X_B)"
                Case ".sat" : Return "ACIS (SAT)"
                Case ".stl" : Return "STL"
                Case ".eprt", ".easm", ".edrw" : Return "eDrawings"
                Case ".pdf" : Return If(pdfData IsNot Nothing AndAlso CBool(pdfData.ExportAs3D), "3D PDF", "PDF")
                Case ".dxf" : Return "DXF"
                Case ".dwg" : Return "DWG"
                Case ".tif", ".tiff" : Return "TIFF"
                Case ".jpg", ".jpeg" : Return "JPEG"
                Case ".png" : Return "PNG"
                Case ".psd" : Return "PSD"
            End Select
            Return Nothing
        End Function

        ''' <summary>The document's toolbox flag, the root attribute toolbox (swToolboxPartType_e:
        ''' 0 none, 1 standard toolbox part, 2 copied toolbox part); missing means 0.</summary>
        Public Property ToolboxPartType As Integer
            Get
                Return CInt(If(CStr(Doc.Xml.Root.Attribute("toolbox")), "0"))
            End Get
            Set(value As Integer)
                Doc.Xml.Root.SetAttributeValue("toolbox", If(value = 0, Nothing, CObj(value)))
            End Set
        End Property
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
                          If(Flag(v, "facetted"), " draft", ""), 12, top + 2)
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
        ''' <summary>
        ''' The document's integer preference (ModelDoc2.Preference); without one, the default of a
        ''' new metric document: mm, grams, else 0.
        ''' </summary>
        Public Function GetUserPreferenceInteger(preference As Integer, Optional preferenceOption As Integer = 0) As Integer
            Dim stored = Doc.Preference(GetType(swUserPreferenceIntegerValue_e), preference)
            If stored IsNot Nothing Then Return CInt(stored)
            Select Case preference
                Case swUserPreferenceIntegerValue_e.swUnitsMassPropMass : Return 2
                Case Else : Return 0
            End Select
        End Function
        ''' <summary>A text format preference: the document preference of that name with attributes
        ''' font and points (ModelDoc2.Preference), else SolidWorks' default (Century Gothic, 10 points).</summary>
        Public Function GetUserPreferenceTextFormat(preference As Integer, Optional preferenceOption As Integer = 0) As TextFormat
            Dim el = Doc.PreferenceElement(GetType(swUserPreferenceTextFormat_e), preference, False)
            Return New TextFormat With {
                .TypeFaceName = If(CStr(el?.@font), "Century Gothic"),
                .CharHeightInPts = If(el Is Nothing, 10, CInt(Num(el, "points", 10)))}
        End Function
    End Class
End Namespace
