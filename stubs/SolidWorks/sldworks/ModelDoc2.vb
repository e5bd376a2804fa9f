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
        ''' <summary>The document's one graphics view (the stand-in draws nothing).</summary>
        Public Function ActiveView() As ModelView
            Return _activeView
        End Function
        Private ReadOnly _activeView As New ModelView
        Public Function GetCurrentSheet() As Object
            Throw New NotImplementedException("ModelDoc2.GetCurrentSheet")
        End Function
        Public Function Extension() As Object
            Throw New NotImplementedException("ModelDoc2.Extension")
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
        Public Function GetFirstView() As Object
            Throw New NotImplementedException("ModelDoc2.GetFirstView")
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
        Public Function GetUserPreferenceToggle(Optional arg1 As Object = Nothing) As Object
            Throw New NotImplementedException("ModelDoc2.GetUserPreferenceToggle")
        End Function
        Public Function GetEntityName(Optional arg1 As Object = Nothing) As Object
            Throw New NotImplementedException("ModelDoc2.GetEntityName")
        End Function
        Public Function ClearSelection2(Optional arg1 As Object = Nothing) As Object
            Throw New NotImplementedException("ModelDoc2.ClearSelection2")
        End Function
        ''' <summary>The first top-level &lt;feature&gt; of the document, or Nothing.</summary>
        Public Function FirstFeature() As Feature
            Return Feature.Make(Xml.Root.Element("feature"), Me)
        End Function
        Public Function SetUserPreferenceToggle(Optional arg1 As Object = Nothing, Optional arg2 As Object = Nothing) As Object
            Throw New NotImplementedException("ModelDoc2.SetUserPreferenceToggle")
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
        Public Function Visible() As Object
            Throw New NotImplementedException("ModelDoc2.Visible")
        End Function
    End Class
End Namespace
