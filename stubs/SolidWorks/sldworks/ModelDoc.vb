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
        ''' <summary>The configuration marked active="1" (the first one when none is).</summary>
        Public Function GetActiveConfiguration() As Object
            Dim configs = Xml.Root.Elements("configuration")
            Dim active = If(configs.FirstOrDefault(Function(c) CStr(c.Attribute("active")) = "1"), configs.FirstOrDefault)
            If active Is Nothing Then Return Nothing
            Return New Configuration(active, DirectCast(Me, ModelDoc2))
        End Function
        ''' <summary>Makes the named configuration the active one; False when the document has none
        ''' of that name.</summary>
        Public Function ShowConfiguration(Name As String) As Boolean
            Dim target = Xml.Root.Elements("configuration").FirstOrDefault(Function(c) CStr(c.Attribute("name")) = Name)
            If target Is Nothing Then Return False
            For Each c In Xml.Root.Elements("configuration")
                c.SetAttributeValue("active", If(c Is target, "1", Nothing))
            Next
            Return True
        End Function
        Public Function SelectionManager() As Object
            Throw New NotImplementedException("ModelDoc.SelectionManager")
        End Function
        Public Function EditRebuild3() As Object
            Throw New NotImplementedException("ModelDoc.EditRebuild3")
        End Function
        ''' <summary>The stand-in keeps no geometry to rebuild: the model is up to date.</summary>
        Public Function ForceRebuild3(TopOnly As Boolean) As Boolean
            Return True
        End Function
        Public Function GetConfigurationCount() As Integer
            Return Xml.Root.Elements("configuration").Count
        End Function
        ''' <summary>The names of the configurations in document order.</summary>
        Public Function GetConfigurationNames() As Object
            Return Xml.Root.Elements("configuration").Select(Function(c) CStr(c.Attribute("name"))).ToArray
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
