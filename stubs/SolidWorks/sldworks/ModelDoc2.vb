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
        ''' <summary>The drawing's active sheet (active="1"), else its first.</summary>
        Public Function GetCurrentSheet() As Object
            Return New Sheet(Me, CurrentSheetElement)
        End Function
        Friend Function CurrentSheetElement() As XElement
            Dim all = Xml.Root.Elements("sheet")
            Return If(all.FirstOrDefault(Function(s) Flag(s, "active")), all.FirstOrDefault)
        End Function
        Public Function Extension() As Object
            Return New ModelDocExtension(Me)
        End Function
        ''' <summary>Deletes the selected features (as Extension.DeleteSelection2).</summary>
        Public Function DeleteSelection(Confirm As Boolean) As Boolean
            Return New ModelDocExtension(Me).DeleteSelection2(0)
        End Function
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
        ''' <summary>The current sheet, standing as the first view (View.vb).</summary>
        Public Function GetFirstView() As Object
            Return New View(Me, CurrentSheetElement)
        End Function
        ''' <summary>The stand-in has no graphics to redraw.</summary>
        Public Sub GraphicsRedraw2()
        End Sub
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
        Public Function GetConfigurationByName(Name As String) As Object
            Dim conf = ConfigurationElement(Name)
            Return If(conf Is Nothing, Nothing, New Configuration(conf))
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
        Public Function ActivateSheet(Optional arg1 As Object = Nothing) As Object
            Throw New NotImplementedException("ModelDoc2.ActivateSheet")
        End Function
        Public Function PageSetup() As Object
            Throw New NotImplementedException("ModelDoc2.PageSetup")
        End Function
        Public Function GetSheetCount() As Object
            Throw New NotImplementedException("ModelDoc2.GetSheetCount")
        End Function
        Public Function GetSheetNames() As Object
            Throw New NotImplementedException("ModelDoc2.GetSheetNames")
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
        ''' <summary>A document preference toggle (element preference, id and value); False when unset.</summary>
        Public Function GetUserPreferenceToggle(UserPreferenceValue As Integer) As Boolean
            Dim p = Xml.Root.Elements("preference").FirstOrDefault(Function(e) CInt(e.@id) = UserPreferenceValue)
            Return p IsNot Nothing AndAlso Flag(p, "value")
        End Function
        Public Function GetEntityName(Entity As Object) As String
            Return CStr(CType(Entity, Entity).Element.@name)
        End Function
        Public Function ClearSelection2(All As Boolean) As Boolean
            Selection.Clear()
            Return True
        End Function
        Public Function FirstFeature() As Object
            Dim first = Xml.Root.Elements("feature").FirstOrDefault
            Return If(first Is Nothing, Nothing, New Feature(Me, first))
        End Function
        Public Function SetUserPreferenceToggle(UserPreferenceValue As Integer, OnFlag As Boolean) As Boolean
            Dim p = Xml.Root.Elements("preference").FirstOrDefault(Function(e) CInt(e.@id) = UserPreferenceValue)
            If p Is Nothing Then
                p = New XElement("preference", New XAttribute("id", UserPreferenceValue))
                Xml.Root.Add(p)
            End If
            SetFlag(p, "value", OnFlag)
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
        Public Function CustomInfo2(Optional arg1 As Object = Nothing, Optional arg2 As Object = Nothing) As Object
            Throw New NotImplementedException("ModelDoc2.CustomInfo2")
        End Function
        ''' <summary>The stand-in draws into the current sheet anyway.</summary>
        Public Sub EditSheet()
        End Sub
        Public Function SelectByID(Optional arg1 As Object = Nothing, Optional arg2 As Object = Nothing, Optional arg3 As Object = Nothing, Optional arg4 As Object = Nothing, Optional arg5 As Object = Nothing) As Object
            Throw New NotImplementedException("ModelDoc2.SelectByID")
        End Function
        ''' <summary>A note at the sheet origin: &lt;note name="DetailItemN" text= x="0" y="0"/&gt; on the current sheet.</summary>
        Public Function InsertNote(Text As String) As Note
            Dim note = New XElement("note", New XAttribute("name", "DetailItem" & (Xml.Root.Descendants("note").Count + 1)), New XAttribute("text", Text), New XAttribute("x", 0), New XAttribute("y", 0))
            CurrentSheetElement.Add(note)
            Return New Note(Me, note)
        End Function
        Public Function ShowConfiguration2(Optional arg1 As Object = Nothing) As Object
            Throw New NotImplementedException("ModelDoc2.ShowConfiguration2")
        End Function
        Public Function InsertSurfaceFinishSymbol2(Optional arg1 As Object = Nothing, Optional arg2 As Object = Nothing, Optional arg3 As Object = Nothing, Optional arg4 As Object = Nothing, Optional arg5 As Object = Nothing, Optional arg6 As Object = Nothing, Optional arg7 As Object = Nothing, Optional arg8 As Object = Nothing, Optional arg9 As Object = Nothing, Optional arg10 As Object = Nothing, Optional arg11 As Object = Nothing, Optional arg12 As Object = Nothing, Optional arg13 As Object = Nothing, Optional arg14 As Object = Nothing) As Object
            Throw New NotImplementedException("ModelDoc2.InsertSurfaceFinishSymbol2")
        End Function
        Public Function EditTemplate() As Object
            Throw New NotImplementedException("ModelDoc2.EditTemplate")
        End Function
        Public Function SketchManager() As Object
            Return New SketchManager(Me)
        End Function
        ''' <summary>Scales the loose lines of the current sheet's sketch about its origin.</summary>
        Public Function SketchModifyScale(ScaleFactor As Double) As Boolean
            For Each line In CurrentSheetElement.Elements("sketchline")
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
        Public Function Visible() As Object
            Throw New NotImplementedException("ModelDoc2.Visible")
        End Function
    End Class
End Namespace
