' Stand-in for the SolidWorks API type ModelDoc: only the members SWXHelper calls (see README.md).
Namespace SolidWorks.Interop.sldworks
    Public Class ModelDoc
        ''' <summary>The document's XML model (see Host.vb).</summary>
        Friend Xml As XDocument
        ''' <summary>The full path, with backslashes; empty for a document never saved.</summary>
        Friend PathName As String = ""

        Public Function GetPathName() As String
            Return PathName
        End Function
        Public Function GetActiveConfiguration() As Object
            Throw New NotImplementedException("ModelDoc.GetActiveConfiguration")
        End Function
        Public Function ShowConfiguration(Optional arg1 As Object = Nothing) As Object
            Throw New NotImplementedException("ModelDoc.ShowConfiguration")
        End Function
        ''' <summary>The selected entities, each the element of the model that stands for it.</summary>
        Friend ReadOnly Selection As New List(Of XElement)

        Public Function SelectionManager() As Object
            Return New SelectionMgr(Me)
        End Function
        ''' <summary>The stand-in keeps no geometry to regenerate: the model is always up to date.</summary>
        Public Function EditRebuild3() As Boolean
            Return True
        End Function
        Public Function ForceRebuild3(TopOnly As Boolean) As Boolean
            Return True
        End Function
        Public Function GetConfigurationCount() As Object
            Throw New NotImplementedException("ModelDoc.GetConfigurationCount")
        End Function
        Public Function GetConfigurationNames() As Object
            Throw New NotImplementedException("ModelDoc.GetConfigurationNames")
        End Function
        Public Function SelectedFaceProperties(Optional arg1 As Object = Nothing, Optional arg2 As Object = Nothing, Optional arg3 As Object = Nothing, Optional arg4 As Object = Nothing, Optional arg5 As Object = Nothing, Optional arg6 As Object = Nothing, Optional arg7 As Object = Nothing, Optional arg8 As Object = Nothing, Optional arg9 As Object = Nothing) As Object
            Throw New NotImplementedException("ModelDoc.SelectedFaceProperties")
        End Function
        Public Sub ClearSelection()
            Selection.Clear()
        End Sub
        Public Function GetBodies2(Optional arg1 As Object = Nothing, Optional arg2 As Object = Nothing) As Object
            Throw New NotImplementedException("ModelDoc.GetBodies2")
        End Function
        Public Function FeatureManager() As Object
            Throw New NotImplementedException("ModelDoc.FeatureManager")
        End Function
        Public Function Body() As Object
            Throw New NotImplementedException("ModelDoc.Body")
        End Function
    End Class
End Namespace
