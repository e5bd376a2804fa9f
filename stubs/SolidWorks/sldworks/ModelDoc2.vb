' Stand-in for the SolidWorks API type ModelDoc2: only the members SWXHelper calls (see README.md).
Namespace SolidWorks.Interop.sldworks
    Public Class ModelDoc2
        Inherits ModelDoc
        Implements IModelDoc2
        Public Shadows Function [GetType]() As Integer Implements IModelDoc2.GetType
            If TypeOf Me Is PartDoc Then Return swDocumentTypes_e.swDocPART
            If TypeOf Me Is AssemblyDoc Then Return swDocumentTypes_e.swDocASSEMBLY
            Return swDocumentTypes_e.swDocDRAWING
        End Function
        ''' <summary>The document's window view (graphics updates on or off).</summary>
        Public Function ActiveView() As ModelView
            Return WindowView
        End Function
        Friend ReadOnly WindowView As New ModelView With {.EnableGraphicsUpdate = True}
        ''' <summary>Drawing: the active &lt;sheet&gt; (see SheetElement).</summary>
        Public Function GetCurrentSheet() As Sheet
            Return New Sheet(Me, SheetElement())
        End Function
        ''' <summary>Drawing: the &lt;sheet&gt; elements in their order.</summary>
        Friend Function Sheets() As List(Of XElement)
            Return Xml.Root.Elements("sheet").ToList
        End Function
        ''' <summary>Drawing: the sheet marked active="1", else the first.</summary>
        Friend Function SheetElement() As XElement
            Return If(Sheets.Find(Function(s) CStr(s.Attribute("active")) = "1"), Sheets.FirstOrDefault)
        End Function
        Public Function Extension() As Object
            Return New ModelDocExtension(Me)
        End Function
        ''' <summary>Removes the selected annotations (notes, symbols) and features (as
        ''' Extension.DeleteSelection2) from the model.</summary>
        Public Function DeleteSelection(Optional confirm As Boolean = False) As Boolean
            Dim deleted = Selection.OfType(Of XElement).Where(Function(el) el.Name <> "sheet" AndAlso el.Name <> "view").ToList
            For Each el In deleted
                el.Remove()
            Next
            Dim features = Selection.OfType(Of Feature).Any
            If features Then Call New ModelDocExtension(Me).DeleteSelection2(0)
            Selection.Clear()
            Return deleted.Count > 0 OrElse features
        End Function
        ''' <summary>The point picked with the last selection (SelectByID).</summary>
        Friend PickPoint As Double() = {0, 0, 0}
        ''' <summary>The stand-in has no graphics area to zoom.</summary>
        Public Sub ViewZoomTo2(X1 As Double, Y1 As Double, Z1 As Double, X2 As Double, Y2 As Double, Z2 As Double)
        End Sub
        ''' <summary>Writes a blank bitmap of that size.</summary>
        Public Function SaveBMP(FileNameIn As String, WidthIn As Integer, HeightIn As Integer) As Boolean
            Using bmp As New Drawing.Bitmap(WidthIn, HeightIn)
                bmp.Save(NativePath(FileNameIn), Drawing.Imaging.ImageFormat.Bmp)
            End Using
            Return True
        End Function
        ''' <summary>The stand-in has no graphics area, so there is nothing to zoom.</summary>
        Public Sub ViewZoomtofit()
        End Sub
        ''' <summary>Raises the document's NewSelectionNotify (parts and assemblies have one).</summary>
        Friend Overridable Sub OnNewSelection()
        End Sub
        ''' <summary>Drawing: the current sheet, as SolidWorks gives it, is the first view.</summary>
        Public Function GetFirstView() As View
            Return New View(Me, SheetElement())
        End Function
        ''' <summary>The stand-in has no graphics to redraw.</summary>
        Public Sub GraphicsRedraw2()
        End Sub
        ''' <summary>True when the document's file is read-only.</summary>
        Public Function IsOpenedReadOnly() As Boolean
            Return (File.GetAttributes(NativePath(PathName)) And FileAttributes.ReadOnly) <> 0
        End Function
        Public Function GetEquationMgr() As Object
            Return New EquationMgr(Me)
        End Function
        ''' <summary>A rebuild solves the equations (swRebuildOptions_e asks only how much).</summary>
        Public Function Rebuild(Optional options As Integer = 0) As Boolean
            Return ForceRebuild3(False)
        End Function
        ''' <summary>True when the model has changes not yet saved.</summary>
        Friend Dirty As Boolean

        Public Sub SetSaveFlag()
            Dirty = True
        End Sub
        ''' <summary>Writes the model to its file; errors and warnings get 0.</summary>
        Public Function Save3(options As Integer, ByRef errors As Integer, ByRef warnings As Integer) As Boolean
            Xml.Save(NativePath(PathName))
            Dirty = False
            errors = 0
            warnings = 0
            Return True
        End Function
        ''' <summary>The file name with its extension, as SolidWorks shows it in the title bar.</summary>
        Public Function GetTitle() As String
            Return IO.Path.GetFileName(NativePath(PathName))
        End Function
        Public Function GetConfigurationByName(Name As String) As Object
            Dim conf = ConfigurationElement(Name)
            Return If(conf Is Nothing, Nothing, New Configuration(Me, conf))
        End Function
        Public Function ConfigurationManager() As Object
            Return New ConfigurationManager(Me)
        End Function
        ''' <summary>Writes the model back to its file.</summary>
        Public Function Save2(Silent As Boolean) As Boolean
            Return Save3(0, 0, 0)
        End Function
        Public Sub UnLock()
            Locked = False
        End Sub
        ''' <summary>Saves as ModelDocExtension.SaveAs does. Returns swFileSaveError_e (0 when saved).</summary>
        Public Function SaveAs3(NewName As String, SaveAsVersion As Integer, Options As Integer) As Integer
            Dim errors, warnings As Integer
            CType(Extension, ModelDocExtension).SaveAs(NewName, SaveAsVersion, Options, Nothing, errors, warnings)
            Return errors
        End Function
        Public Function Save() As Boolean
            Return Save3(0, 0, 0)
        End Function
        ''' <summary>Saves as ModelDocExtension.SaveAs does.</summary>
        Public Function SaveAs4(Name As String, Version As Integer, Options As Integer, ByRef Errors As Integer, ByRef Warnings As Integer) As Boolean
            Return CType(Extension, ModelDocExtension).SaveAs(Name, Version, Options, Nothing, Errors, Warnings)
        End Function
        ''' <summary>Drawing: marks the named sheet active="1".</summary>
        Public Function ActivateSheet(Optional name As String = "") As Boolean
            Dim target = Sheets.Find(Function(s) String.Equals(CStr(s.Attribute("name")), name, StringComparison.OrdinalIgnoreCase))
            If target Is Nothing Then Return False
            For Each s In Sheets()
                s.SetAttributeValue("active", If(s Is target, "1", Nothing))
            Next
            EditingFormat = False
            Return True
        End Function
        ''' <summary>The document's page setup, read by PrintOut3.</summary>
        Public Function PageSetup() As PageSetup
            Return DocPageSetup
        End Function
        Friend ReadOnly DocPageSetup As New PageSetup
        Friend ReadOnly DocPrintSpecification As New PrintSpecification
        Public Function GetSheetCount() As Integer
            Return Sheets.Count
        End Function
        Public Function GetSheetNames() As String()
            Return Sheets.Select(Function(s) CStr(s.Attribute("name"))).ToArray
        End Function
        ''' <summary>The number of features, sub-features included.</summary>
        Public Function GetFeatureCount() As Integer
            Return FeatureElements.Count
        End Function
        ''' <summary>The feature at that position counted from the last (0), or Nothing.</summary>
        Public Function FeatureByPositionReverse(Position As Integer) As Object
            Dim all = FeatureElements()
            Dim index = all.Count - 1 - Position
            Return If(index >= 0 AndAlso index < all.Count, New Feature(Me, all(index)), Nothing)
        End Function
        ''' <summary>A document preference toggle; off when unset.</summary>
        Public Function GetUserPreferenceToggle(UserPreferenceValue As Integer) As Boolean
            Return Preference(GetType(swUserPreferenceToggle_e), UserPreferenceValue) = "1"
        End Function
        ''' <summary>
        ''' The value of the document preference &lt;preference name="…" value="…"/&gt;, named as the
        ''' member of its enum (kind: swUserPreferenceToggle_e, swUserPreferenceIntegerValue_e) or by
        ''' its number where the enum has none; Nothing when unset.
        ''' </summary>
        Friend Function Preference(kind As Type, id As Integer) As String
            Return PreferenceElement(kind, id, False)?.@value
        End Function
        Friend Sub SetPreference(kind As Type, id As Integer, value As String)
            PreferenceElement(kind, id, True).@value = value
        End Sub
        Friend Function PreferenceElement(kind As Type, id As Integer, create As Boolean) As XElement
            Dim name = If([Enum].GetName(kind, id), CStr(id))
            Dim element = Xml.Root.Elements("preference").FirstOrDefault(Function(p) p.@name = name)
            If element Is Nothing AndAlso create Then
                element = New XElement("preference", New XAttribute("name", name))
                Xml.Root.Add(element)
            End If
            Return element
        End Function
        Public Function GetEntityName(Entity As Object) As String
            Return CStr(CType(Entity, Entity).Element.@name)
        End Function
        Public Function ClearSelection2(All As Boolean) As Boolean
            Selection.Clear()
            Return True
        End Function
        ''' <summary>The first top-level &lt;feature&gt; of the document, or Nothing.</summary>
        Public Function FirstFeature() As Object
            Return Feature.Make(Me, Xml.Root.Element("feature"))
        End Function
        Public Function SetUserPreferenceToggle(UserPreferenceValue As Integer, OnFlag As Boolean) As Boolean
            SetPreference(GetType(swUserPreferenceToggle_e), UserPreferenceValue, If(OnFlag, "1", "0"))
            Return True
        End Function
        ''' <summary>
        ''' Deletes a configuration with the configurations derived from it; the active one and an
        ''' unknown name give False.
        ''' </summary>
        Public Function DeleteConfiguration2(ConfigName As String) As Boolean
            Dim conf = ConfigurationElement(ConfigName)
            If conf Is Nothing OrElse conf Is ActiveConfigurationElement() Then Return False
            For Each child In Xml.Root.Elements("configuration").Where(Function(c) CStr(c.@parent) = CStr(conf.@name)).ToList
                DeleteConfiguration2(CStr(child.@name))
            Next
            conf.Remove()
            Return True
        End Function
        ''' <summary>The value of a configuration's &lt;property&gt; ("" when it has none).</summary>
        Public Function CustomInfo2(Configuration As String, FieldName As String) As String
            Dim manager = CType(Extension, ModelDocExtension).CustomPropertyManager(Configuration)
            Return If(manager Is Nothing, "", manager.Get(FieldName))
        End Function
        ''' <summary>Leaves any view being edited: the notes inserted next go onto the sheet.</summary>
        Public Sub EditSheet()
            Selection.RemoveAll(Function(o) TypeOf o Is XElement AndAlso CType(o, XElement).Name = "view")
            EditingFormat = False
        End Sub
        ''' <summary>True while the sheet format of the current sheet is edited (EditTemplate).</summary>
        Friend EditingFormat As Boolean
        ''' <summary>The view whose focus is locked (View.FocusLocked): new notes go into it.</summary>
        Friend FocusView As XElement
        ''' <summary>Selects a sheet or view by name ("SHEET", "DRAWINGVIEW") at the point x, y
        ''' (metres, on the sheet), where the notes and symbols inserted next are placed.</summary>
        Public Function SelectByID(Optional selectString As String = "", Optional objectType As String = "", Optional x As Double = 0, Optional y As Double = 0, Optional z As Double = 0) As Boolean
            Dim found As XElement = Nothing
            Select Case objectType.ToUpperInvariant
                Case "SHEET" : found = Sheets.Find(Function(s) String.Equals(CStr(s.Attribute("name")), selectString, StringComparison.OrdinalIgnoreCase))
                Case "DRAWINGVIEW" : found = Xml.Root.Descendants("view").FirstOrDefault(Function(v) CStr(v.Attribute("name")) = selectString)
            End Select
            Selection.Clear()
            If found Is Nothing Then Return False
            Selection.Add(found)
            PickPoint = {x, y, z}
            Return True
        End Function
        ''' <summary>Where inserted annotations go: the selected sheet or view, else the current sheet.
        ''' While the sheet format is edited, its &lt;format&gt; (made when missing); else a focus-locked
        ''' view of the current sheet.</summary>
        Friend Function AnnotationOwner() As XElement
            Dim sheet = SheetElement()
            If EditingFormat Then
                If sheet.Element("format") Is Nothing Then sheet.AddFirst(New XElement("format", New XAttribute("name", "")))
                Return sheet.Element("format")
            End If
            Dim selected = Selection.OfType(Of XElement).FirstOrDefault(Function(el) el.Name = "sheet" OrElse el.Name = "view")
            If selected IsNot Nothing Then Return selected
            Return If(FocusView IsNot Nothing AndAlso FocusView.Parent Is sheet, FocusView, sheet)
        End Function
        ''' <summary>Adds &lt;note text x y&gt; (metres) at the picked point of the selected sheet or
        ''' view, named DetailItem&lt;n&gt; as SolidWorks names them; also angle, balloon, fit, name,
        ''' font, points, bold as they are set (a leading &lt;FONT color=N&gt; sets color).</summary>
        Public Function InsertNote(Optional text As String = "") As Note
            Dim number = Xml.Descendants("note").Count + 1
            Do While Xml.Descendants("note").Any(Function(n) CStr(n.@name) = "DetailItem" & number)
                number += 1
            Loop
            Dim el As New XElement("note", New XAttribute("name", "DetailItem" & number))
            SetNum(el, "x", PickPoint(0))
            SetNum(el, "y", PickPoint(1))
            AnnotationOwner.Add(el)
            Dim added As New Note(Me, el)
            added.SetText(text)
            Return added
        End Function
        Public Function ShowConfiguration2(Optional arg1 As Object = Nothing) As Object
            Throw New NotImplementedException("ModelDoc2.ShowConfiguration2")
        End Function
        ''' <summary>Adds &lt;sfsymbol type x y&gt; with its texts (allowance, other, method, sampling,
        ''' maxrough, minrough, spacing) to the selected sheet or view; at the picked point when the
        ''' location given is 0, 0.</summary>
        Public Function InsertSurfaceFinishSymbol2(Optional symType As Integer = 0, Optional leaderType As Integer = 0, Optional locX As Double = 0, Optional locY As Double = 0, Optional locZ As Double = 0, Optional laySymbol As Integer = 0, Optional arrowType As Integer = 0, Optional machAllowText As String = "", Optional otherValText As String = "", Optional prodMethText As String = "", Optional sampleLenText As String = "", Optional maxRoughText As String = "", Optional minRoughText As String = "", Optional roughSpacingText As String = "") As Boolean
            Dim el As New XElement("sfsymbol", New XAttribute("type", symType),
                New XAttribute("allowance", If(machAllowText, "")), New XAttribute("other", If(otherValText, "")),
                New XAttribute("method", If(prodMethText, "")), New XAttribute("sampling", If(sampleLenText, "")),
                New XAttribute("maxrough", If(maxRoughText, "")), New XAttribute("minrough", If(minRoughText, "")),
                New XAttribute("spacing", If(roughSpacingText, "")))
            Dim atPick = locX = 0 AndAlso locY = 0
            SetNum(el, "x", If(atPick, PickPoint(0), locX))
            SetNum(el, "y", If(atPick, PickPoint(1), locY))
            AnnotationOwner.Add(el)
            Return True
        End Function
        Public Sub EditTemplate()
            EditingFormat = True
        End Sub
        Public Function SketchManager() As Object
            Return New SketchManager(Me)
        End Function
        ''' <summary>Scales the loose lines of the current sheet's sketch about its origin.</summary>
        Public Function SketchModifyScale(ScaleFactor As Double) As Boolean
            For Each line In SheetElement().Elements("sketchline")
                For Each a In {"x1", "y1", "x2", "y2"}
                    line.SetAttributeValue(a, CDbl(line.Attribute(a)) * ScaleFactor)
                Next
            Next
            Return True
        End Function
        ''' <summary>Colours the selected lines (attribute color, a COLORREF).</summary>
        Public Sub SetLineColor(Color As Integer)
            For Each line In Selection.OfType(Of SketchSegment)
                line.Element.SetAttributeValue("color", Color)
            Next
        End Sub
        ''' <summary>True while a program holds the document against the user's changes.</summary>
        Friend Locked As Boolean

        Public Sub Lock()
            Locked = True
        End Sub
        ''' <summary>True when the document is open in its own window (not only loaded as a reference).</summary>
        Public Function Visible() As Boolean
            Return SldWorks.Running.Documents.Contains(Me)
        End Function
    End Class
End Namespace
