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
        Public Function ActiveView() As Object
            Return New ModelView
        End Function
        ''' <summary>The drawing's sheets: &lt;sheet&gt; elements, the active one marked active="1".</summary>
        Friend Function SheetElements() As IEnumerable(Of XElement)
            Return Xml.Root.Elements("sheet")
        End Function
        Friend Function ActiveSheetElement() As XElement
            Return If(SheetElements.FirstOrDefault(Function(s) Flag(s, "active")), SheetElements.FirstOrDefault)
        End Function
        Public Function GetCurrentSheet() As Object
            Dim sheet = ActiveSheetElement()
            Return If(sheet Is Nothing, Nothing, New Sheet(Me, sheet))
        End Function
        Public Function Extension() As Object
            Return New ModelDocExtension(Me)
        End Function
        ''' <summary>Removes the selected entities from the model.</summary>
        Public Function DeleteSelection(Confirm As Boolean) As Boolean
            If Selection.Count = 0 Then Return False
            For Each el In Selection
                If el.Parent IsNot Nothing Then el.Remove()
            Next
            Selection.Clear()
            Return True
        End Function
        Public Function ViewZoomTo2(Optional arg1 As Object = Nothing, Optional arg2 As Object = Nothing, Optional arg3 As Object = Nothing, Optional arg4 As Object = Nothing, Optional arg5 As Object = Nothing, Optional arg6 As Object = Nothing) As Object
            Throw New NotImplementedException("ModelDoc2.ViewZoomTo2")
        End Function
        Public Function SaveBMP(Optional arg1 As Object = Nothing, Optional arg2 As Object = Nothing, Optional arg3 As Object = Nothing) As Object
            Throw New NotImplementedException("ModelDoc2.SaveBMP")
        End Function
        ''' <summary>The stand-in has no graphics area, so there is nothing to zoom.</summary>
        Public Sub ViewZoomtofit()
        End Sub
        ''' <summary>The first view of a drawing is its active sheet; GetNextView gives its views.</summary>
        Public Function GetFirstView() As Object
            Dim sheet = ActiveSheetElement()
            Return If(sheet Is Nothing, Nothing, New View(Me, sheet))
        End Function
        Public Function GraphicsRedraw2() As Object
            Throw New NotImplementedException("ModelDoc2.GraphicsRedraw2")
        End Function
        Public Function IsOpenedReadOnly() As Object
            Throw New NotImplementedException("ModelDoc2.IsOpenedReadOnly")
        End Function
        Public Function GetEquationMgr() As Object
            Throw New NotImplementedException("ModelDoc2.GetEquationMgr")
        End Function
        Public Function Rebuild(Options As Integer) As Boolean
            Return True
        End Function
        Public Function SetSaveFlag() As Object
            Throw New NotImplementedException("ModelDoc2.SetSaveFlag")
        End Function
        Public Function Save3(Optional arg1 As Object = Nothing, Optional arg2 As Object = Nothing, Optional arg3 As Object = Nothing) As Object
            Throw New NotImplementedException("ModelDoc2.Save3")
        End Function
        ''' <summary>The file name with its extension, as SolidWorks shows it in the title bar.</summary>
        Public Function GetTitle() As String
            Return IO.Path.GetFileName(NativePath(PathName))
        End Function
        Public Function GetConfigurationByName(Optional arg1 As Object = Nothing) As Object
            Throw New NotImplementedException("ModelDoc2.GetConfigurationByName")
        End Function
        Public Function ConfigurationManager() As Object
            Throw New NotImplementedException("ModelDoc2.ConfigurationManager")
        End Function
        Public Function Save2(Optional arg1 As Object = Nothing) As Object
            Throw New NotImplementedException("ModelDoc2.Save2")
        End Function
        Public Sub UnLock()
            Locked = False
        End Sub
        Public Function SaveAs3(Optional arg1 As Object = Nothing, Optional arg2 As Object = Nothing, Optional arg3 As Object = Nothing) As Object
            Throw New NotImplementedException("ModelDoc2.SaveAs3")
        End Function
        Public Function Save() As Object
            Throw New NotImplementedException("ModelDoc2.Save")
        End Function
        Public Function SaveAs4(Name As String, Version As Integer, Options As Integer, ByRef Errors As Integer, ByRef Warnings As Integer) As Boolean
            Errors = 0
            Warnings = 0
            Return SaveTo(Name, Options, Nothing)
        End Function
        ''' <summary>
        ''' Saves the document to a path: a document extension writes the XML there (and the
        ''' document takes that path unless swSaveAsOptions_Copy); an export format writes a small
        ''' text file naming the source, its active configuration or the sheets exported, the format
        ''' and the export options.
        ''' </summary>
        Friend Function SaveTo(path As String, options As Integer, exportData As Object) As Boolean
            Dim format = IO.Path.GetExtension(path).TrimStart("."c).ToUpperInvariant
            Dim full = IO.Path.GetFullPath(NativePath(path))
            If Not IO.Directory.Exists(IO.Path.GetDirectoryName(full)) Then Return False
            If Not ExportFormats.Contains(format) Then
                Xml.Save(full)
                If (options And swSaveAsOptions_e.swSaveAsOptions_Copy) = 0 Then PathName = WindowsPath(full)
                Return True
            End If
            Dim lines As New List(Of String) From {"Export of " & PathName, "format: " & format}
            If TypeOf Me Is DrawingDoc Then
                Dim pdf = TryCast(exportData, ExportPdfData)
                Dim sheets As IEnumerable(Of String) = {CStr(ActiveSheetElement().Attribute("name"))}
                If pdf IsNot Nothing AndAlso pdf.Which = 1 Then sheets = GetSheetNames()
                If pdf IsNot Nothing AndAlso pdf.Which = 3 Then sheets = pdf.Sheets
                lines.Add("sheets: " & String.Join(", ", sheets))
            Else
                Dim config = Xml.Root.Elements("configuration").FirstOrDefault(Function(c) Flag(c, "active"))
                If config IsNot Nothing Then lines.Add("configuration: " & CStr(config.Attribute("name")))
            End If
            lines.AddRange(ExportOptions(format))
            IO.File.WriteAllLines(full, lines)
            Return True
        End Function
        ''' <summary>Makes the named sheet the active one (and leaves the sheet format).</summary>
        Public Function ActivateSheet(Name As String) As Boolean
            Dim sheet = SheetElements.FirstOrDefault(Function(s) String.Equals(CStr(s.Attribute("name")), Name, StringComparison.OrdinalIgnoreCase))
            If sheet Is Nothing Then Return False
            For Each s In SheetElements
                SetFlag(s, "active", s Is sheet)
            Next
            EditingFormat = False
            Return True
        End Function
        Public Function PageSetup() As Object
            Throw New NotImplementedException("ModelDoc2.PageSetup")
        End Function
        Public Function GetSheetCount() As Integer
            Return SheetElements.Count
        End Function
        Public Function GetSheetNames() As Object
            Return SheetElements.Select(Function(s) CStr(s.Attribute("name"))).ToArray
        End Function
        Public Function GetFeatureCount() As Object
            Throw New NotImplementedException("ModelDoc2.GetFeatureCount")
        End Function
        Public Function FeatureByPositionReverse(Optional arg1 As Object = Nothing) As Object
            Throw New NotImplementedException("ModelDoc2.FeatureByPositionReverse")
        End Function
        Public Function GetUserPreferenceToggle(Optional arg1 As Object = Nothing) As Object
            Throw New NotImplementedException("ModelDoc2.GetUserPreferenceToggle")
        End Function
        Public Function GetEntityName(Optional arg1 As Object = Nothing) As Object
            Throw New NotImplementedException("ModelDoc2.GetEntityName")
        End Function
        Public Sub ClearSelection2(All As Boolean)
            Selection.Clear()
        End Sub
        Public Function FirstFeature() As Object
            Dim first = Xml.Root.Element("feature")
            Return If(first Is Nothing, Nothing, New Feature(Me, first))
        End Function
        Public Function SetUserPreferenceToggle(Optional arg1 As Object = Nothing, Optional arg2 As Object = Nothing) As Object
            Throw New NotImplementedException("ModelDoc2.SetUserPreferenceToggle")
        End Function
        Public Function DeleteConfiguration2(Optional arg1 As Object = Nothing) As Object
            Throw New NotImplementedException("ModelDoc2.DeleteConfiguration2")
        End Function
        ''' <summary>The value of a custom property of a configuration ("" for the file's own), or "".</summary>
        Public Function CustomInfo2(Configuration As String, FieldName As String) As String
            Dim owner = Xml.Root
            If Configuration <> "" Then owner = Xml.Root.Elements("configuration").FirstOrDefault(Function(c) CStr(c.Attribute("name")) = Configuration)
            If owner Is Nothing Then Return ""
            Dim prop = owner.Elements("property").FirstOrDefault(Function(p) String.Equals(CStr(p.Attribute("name")), FieldName, StringComparison.OrdinalIgnoreCase))
            Return If(CStr(prop?.Attribute("value")), "")
        End Function
        ''' <summary>True while the sheet format of the active sheet is edited (EditTemplate).</summary>
        Friend EditingFormat As Boolean
        ''' <summary>The view whose focus is locked: new notes go into it.</summary>
        Friend FocusView As XElement

        Public Sub EditSheet()
            EditingFormat = False
        End Sub
        Public Function SelectByID(Optional arg1 As Object = Nothing, Optional arg2 As Object = Nothing, Optional arg3 As Object = Nothing, Optional arg4 As Object = Nothing, Optional arg5 As Object = Nothing) As Object
            Throw New NotImplementedException("ModelDoc2.SelectByID")
        End Function
        ''' <summary>
        ''' Adds a note (named DetailItemN) to the active sheet's format while it is edited, else to
        ''' the focus-locked view of the active sheet, else to the active sheet itself.
        ''' </summary>
        Public Function InsertNote(Text As String) As Note
            Dim sheet = ActiveSheetElement()
            If sheet Is Nothing Then Return Nothing
            Dim owner = sheet
            If EditingFormat Then
                owner = sheet.Element("format")
                If owner Is Nothing Then
                    owner = New XElement("format", New XAttribute("name", ""))
                    sheet.AddFirst(owner)
                End If
            ElseIf FocusView IsNot Nothing AndAlso FocusView.Parent Is sheet Then
                owner = FocusView
            End If
            Dim number = Xml.Descendants("note").Count + 1
            Do While Xml.Descendants("note").Any(Function(n) CStr(n.Attribute("name")) = "DetailItem" & number)
                number += 1
            Loop
            Dim el As New XElement("note", New XAttribute("name", "DetailItem" & number), New XAttribute("x", "0"), New XAttribute("y", "0"))
            owner.Add(el)
            Dim swNote As New Note(Me, el)
            swNote.SetText(Text)
            Return swNote
        End Function
        Public Function ShowConfiguration2(Optional arg1 As Object = Nothing) As Object
            Throw New NotImplementedException("ModelDoc2.ShowConfiguration2")
        End Function
        Public Function InsertSurfaceFinishSymbol2(Optional arg1 As Object = Nothing, Optional arg2 As Object = Nothing, Optional arg3 As Object = Nothing, Optional arg4 As Object = Nothing, Optional arg5 As Object = Nothing, Optional arg6 As Object = Nothing, Optional arg7 As Object = Nothing, Optional arg8 As Object = Nothing, Optional arg9 As Object = Nothing, Optional arg10 As Object = Nothing, Optional arg11 As Object = Nothing, Optional arg12 As Object = Nothing, Optional arg13 As Object = Nothing, Optional arg14 As Object = Nothing) As Object
            Throw New NotImplementedException("ModelDoc2.InsertSurfaceFinishSymbol2")
        End Function
        Public Sub EditTemplate()
            EditingFormat = True
        End Sub
        Public Function SketchManager() As Object
            Throw New NotImplementedException("ModelDoc2.SketchManager")
        End Function
        Public Function SketchModifyScale(Optional arg1 As Object = Nothing) As Object
            Throw New NotImplementedException("ModelDoc2.SketchModifyScale")
        End Function
        Public Function SetLineColor(Optional arg1 As Object = Nothing) As Object
            Throw New NotImplementedException("ModelDoc2.SetLineColor")
        End Function
        ''' <summary>True while a program holds the document against the user's changes.</summary>
        Friend Locked As Boolean

        Public Sub Lock()
            Locked = True
        End Sub
        Public Function Visible() As Object
            Throw New NotImplementedException("ModelDoc2.Visible")
        End Function
    End Class
End Namespace
