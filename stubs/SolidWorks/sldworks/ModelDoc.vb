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
        ''' <summary>The &lt;configuration active="1"&gt;, else the first.</summary>
        Public Function GetActiveConfiguration() As Object
            Dim configs = Xml.Root.Elements("configuration")
            Dim active = If(configs.FirstOrDefault(Function(c) c.@active = "1"), configs.FirstOrDefault)
            Return If(active Is Nothing, Nothing, New Configuration(CType(Me, ModelDoc2), active))
        End Function
        Public Function ShowConfiguration(Optional arg1 As Object = Nothing) As Object
            Throw New NotImplementedException("ModelDoc.ShowConfiguration")
        End Function
        ''' <summary>The selected objects, in the order picked (see Pick.vb).</summary>
        Friend ReadOnly Selection As New List(Of Object)

        Public Function SelectionManager() As Object
            Return New SelectionMgr(Me)
        End Function
        Public Function EditRebuild3() As Object
            Throw New NotImplementedException("ModelDoc.EditRebuild3")
        End Function
        ''' <summary>A rebuild solves the equations; False when one fails.</summary>
        Public Function ForceRebuild3(Optional topOnly As Boolean = False) As Boolean
            Return New EquationMgr(CType(Me, ModelDoc2)).EvaluateAll() = 1
        End Function
        Public Function GetConfigurationCount() As Integer
            Return Xml.Root.Elements("configuration").Count
        End Function
        Public Function GetConfigurationNames() As Object
            Return Xml.Root.Elements("configuration").Select(Function(c) CStr(c.@name)).ToArray
        End Function
        Public Function SelectedFaceProperties(Optional arg1 As Object = Nothing, Optional arg2 As Object = Nothing, Optional arg3 As Object = Nothing, Optional arg4 As Object = Nothing, Optional arg5 As Object = Nothing, Optional arg6 As Object = Nothing, Optional arg7 As Object = Nothing, Optional arg8 As Object = Nothing, Optional arg9 As Object = Nothing) As Object
            Throw New NotImplementedException("ModelDoc.SelectedFaceProperties")
        End Function
        Public Function ClearSelection() As Object
            Throw New NotImplementedException("ModelDoc.ClearSelection")
        End Function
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
