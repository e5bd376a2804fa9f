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
        ''' <summary>Removes the selected annotations (notes, symbols) from the model.</summary>
        Public Function DeleteSelection(Optional confirm As Boolean = False) As Boolean
            Dim deleted = Selection.Where(Function(el) el.Name <> "sheet" AndAlso el.Name <> "view").ToList
            For Each el In deleted
                el.Remove()
            Next
            Selection.Clear()
            Return deleted.Count > 0
        End Function
        ''' <summary>The selected elements of the model, and the point picked with the last one.</summary>
        Friend ReadOnly Selection As New List(Of XElement)
        Friend PickPoint As Double() = {0, 0, 0}
        Public Function ViewZoomTo2(Optional arg1 As Object = Nothing, Optional arg2 As Object = Nothing, Optional arg3 As Object = Nothing, Optional arg4 As Object = Nothing, Optional arg5 As Object = Nothing, Optional arg6 As Object = Nothing) As Object
            Throw New NotImplementedException("ModelDoc2.ViewZoomTo2")
        End Function
        Public Function SaveBMP(Optional arg1 As Object = Nothing, Optional arg2 As Object = Nothing, Optional arg3 As Object = Nothing) As Object
            Throw New NotImplementedException("ModelDoc2.SaveBMP")
        End Function
        ''' <summary>The stand-in has no graphics area, so there is nothing to zoom.</summary>
        Public Sub ViewZoomtofit()
        End Sub
        ''' <summary>Drawing: the current sheet, as SolidWorks gives it, is the first view.</summary>
        Public Function GetFirstView() As View
            Return New View(Me, SheetElement())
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
        Public Function Rebuild(Optional arg1 As Object = Nothing) As Object
            Throw New NotImplementedException("ModelDoc2.Rebuild")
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
        Public Function SaveAs4(Optional arg1 As Object = Nothing, Optional arg2 As Object = Nothing, Optional arg3 As Object = Nothing, Optional arg4 As Object = Nothing, Optional arg5 As Object = Nothing) As Object
            Throw New NotImplementedException("ModelDoc2.SaveAs4")
        End Function
        ''' <summary>Drawing: marks the named sheet active="1".</summary>
        Public Function ActivateSheet(Optional name As String = "") As Boolean
            Dim target = Sheets.Find(Function(s) String.Equals(CStr(s.Attribute("name")), name, StringComparison.OrdinalIgnoreCase))
            If target Is Nothing Then Return False
            For Each s In Sheets()
                s.SetAttributeValue("active", If(s Is target, "1", Nothing))
            Next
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
        Public Function ClearSelection2(Optional all As Boolean = True) As Boolean
            Selection.Clear()
            Return True
        End Function
        ''' <summary>The first top-level &lt;feature&gt; of the document.</summary>
        Public Function FirstFeature() As Feature
            Dim el = Xml.Root.Element("feature")
            Return If(el Is Nothing, Nothing, New Feature(Me, el))
        End Function
        Public Function SetUserPreferenceToggle(Optional arg1 As Object = Nothing, Optional arg2 As Object = Nothing) As Object
            Throw New NotImplementedException("ModelDoc2.SetUserPreferenceToggle")
        End Function
        Public Function DeleteConfiguration2(Optional arg1 As Object = Nothing) As Object
            Throw New NotImplementedException("ModelDoc2.DeleteConfiguration2")
        End Function
        ''' <summary>The value of a configuration's &lt;property&gt; ("" when it has none).</summary>
        Public Function CustomInfo2(Optional configuration As String = "", Optional fieldName As String = "") As String
            Return Extension.CustomPropertyManager(configuration).Get(fieldName)
        End Function
        ''' <summary>Leaves any view being edited: the notes inserted next go onto the sheet.</summary>
        Public Sub EditSheet()
            Selection.RemoveAll(Function(el) el.Name = "view")
        End Sub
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
        ''' <summary>Where inserted annotations go: the selected sheet or view, else the current sheet.</summary>
        Friend Function AnnotationOwner() As XElement
            Return If(Selection.FirstOrDefault(Function(el) el.Name = "sheet" OrElse el.Name = "view"), SheetElement())
        End Function
        ''' <summary>Adds &lt;note text x y&gt; (metres) at the picked point of the selected sheet or
        ''' view; also angle, balloon, fit, name, font, points, bold as they are set.</summary>
        Public Function InsertNote(Optional text As String = "") As Note
            Dim el As New XElement("note", New XAttribute("text", text))
            SetNum(el, "x", PickPoint(0))
            SetNum(el, "y", PickPoint(1))
            AnnotationOwner.Add(el)
            Return New Note(Me, el)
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
        Public Function EditTemplate() As Object
            Throw New NotImplementedException("ModelDoc2.EditTemplate")
        End Function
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
