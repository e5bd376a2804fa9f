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
            Throw New NotImplementedException("ModelDoc2.ActiveView")
        End Function
        Public Function GetCurrentSheet() As Object
            Throw New NotImplementedException("ModelDoc2.GetCurrentSheet")
        End Function
        Public Function Extension() As Object
            Return New ModelDocExtension(Me)
        End Function
        Public Function DeleteSelection(Optional arg1 As Object = Nothing) As Object
            Throw New NotImplementedException("ModelDoc2.DeleteSelection")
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
        ''' <summary>Raises the document's NewSelectionNotify (parts and assemblies have one).</summary>
        Friend Overridable Sub OnNewSelection()
        End Sub
        Public Function GetFirstView() As Object
            Throw New NotImplementedException("ModelDoc2.GetFirstView")
        End Function
        Public Function GraphicsRedraw2() As Object
            Throw New NotImplementedException("ModelDoc2.GraphicsRedraw2")
        End Function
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
        Private Function PreferenceElement(kind As Type, id As Integer, create As Boolean) As XElement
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
        Public Function FirstFeature() As Object
            Dim first = Xml.Root.Elements("feature").FirstOrDefault
            Return If(first Is Nothing, Nothing, New Feature(Me, first))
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
        Public Function CustomInfo2(Optional arg1 As Object = Nothing, Optional arg2 As Object = Nothing) As Object
            Throw New NotImplementedException("ModelDoc2.CustomInfo2")
        End Function
        Public Function EditSheet() As Object
            Throw New NotImplementedException("ModelDoc2.EditSheet")
        End Function
        Public Function SelectByID(Optional arg1 As Object = Nothing, Optional arg2 As Object = Nothing, Optional arg3 As Object = Nothing, Optional arg4 As Object = Nothing, Optional arg5 As Object = Nothing) As Object
            Throw New NotImplementedException("ModelDoc2.SelectByID")
        End Function
        Public Function InsertNote(Optional arg1 As Object = Nothing) As Object
            Throw New NotImplementedException("ModelDoc2.InsertNote")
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
        ''' <summary>True when the document is open in its own window (not only loaded as a reference).</summary>
        Public Function Visible() As Boolean
            Return SldWorks.Running.Documents.Contains(Me)
        End Function
    End Class
End Namespace
