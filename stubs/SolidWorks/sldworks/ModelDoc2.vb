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
        Public Function GetConfigurationByName(name As String) As Object
            Dim config = Xml.Root.Elements("configuration").FirstOrDefault(Function(c) c.@name = name)
            Return If(config Is Nothing, Nothing, New Configuration(Me, config))
        End Function
        Public Function ConfigurationManager() As Object
            Return New ConfigurationManager(Me)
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
        Public Function GetFeatureCount() As Object
            Throw New NotImplementedException("ModelDoc2.GetFeatureCount")
        End Function
        Public Function FeatureByPositionReverse(Optional arg1 As Object = Nothing) As Object
            Throw New NotImplementedException("ModelDoc2.FeatureByPositionReverse")
        End Function
        ''' <summary>The &lt;preference&gt; named as the swUserPreferenceToggle_e member; off when there is none.</summary>
        Public Function GetUserPreferenceToggle(preference As Integer) As Boolean
            Return Me.Preference(If([Enum].GetName(GetType(swUserPreferenceToggle_e), preference), CStr(preference))) = "1"
        End Function
        ''' <summary>The value of &lt;preference name="…"&gt;, or Nothing.</summary>
        Friend Function Preference(name As String) As String
            Return Xml.Root.Elements("preference").FirstOrDefault(Function(p) p.@name = name)?.@value
        End Function
        Public Function GetEntityName(Optional arg1 As Object = Nothing) As Object
            Throw New NotImplementedException("ModelDoc2.GetEntityName")
        End Function
        Public Function ClearSelection2(Optional arg1 As Object = Nothing) As Object
            Throw New NotImplementedException("ModelDoc2.ClearSelection2")
        End Function
        Public Function FirstFeature() As Object
            Throw New NotImplementedException("ModelDoc2.FirstFeature")
        End Function
        Public Function SetUserPreferenceToggle(preference As Integer, onFlag As Boolean) As Boolean
            Dim name = If([Enum].GetName(GetType(swUserPreferenceToggle_e), preference), CStr(preference))
            Dim element = Xml.Root.Elements("preference").FirstOrDefault(Function(p) p.@name = name)
            If element Is Nothing Then
                element = New XElement("preference", New XAttribute("name", name))
                Xml.Root.Add(element)
            End If
            element.@value = If(onFlag, "1", "0")
            Return True
        End Function
        Public Function DeleteConfiguration2(Optional arg1 As Object = Nothing) As Object
            Throw New NotImplementedException("ModelDoc2.DeleteConfiguration2")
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
