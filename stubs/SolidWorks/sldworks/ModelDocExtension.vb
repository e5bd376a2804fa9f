' Stand-in for the SolidWorks API type ModelDocExtension: only the members SWXHelper calls (see README.md).
Namespace SolidWorks.Interop.sldworks
    Public Class ModelDocExtension
        Friend ReadOnly Doc As ModelDoc2

        Friend Sub New(doc As ModelDoc2)
            Me.Doc = doc
        End Sub

        ''' <summary>The properties of the named configuration; "" gives the file's.</summary>
        Public Function CustomPropertyManager(ConfigName As String) As CustomPropertyManager
            If String.IsNullOrEmpty(ConfigName) Then Return New CustomPropertyManager(Doc.Xml.Root)
            Dim conf = Doc.ConfigurationElement(ConfigName)
            Return If(conf Is Nothing, Nothing, New CustomPropertyManager(conf))
        End Function

        Public Function GetObjectId(Optional arg1 As Object = Nothing) As Object
            Throw New NotImplementedException("ModelDocExtension.GetObjectId")
        End Function
        Public Function SaveAs(Optional arg1 As Object = Nothing, Optional arg2 As Object = Nothing, Optional arg3 As Object = Nothing, Optional arg4 As Object = Nothing, Optional arg5 As Object = Nothing, Optional arg6 As Object = Nothing) As Object
            Throw New NotImplementedException("ModelDocExtension.SaveAs")
        End Function
        Public Function GetPrintSpecification() As Object
            Throw New NotImplementedException("ModelDocExtension.GetPrintSpecification")
        End Function
        Public Property UsePageSetup As Object
        Public Function PrintOut3(Optional arg1 As Object = Nothing, Optional arg2 As Object = Nothing, Optional arg3 As Object = Nothing, Optional arg4 As Object = Nothing, Optional arg5 As Object = Nothing, Optional arg6 As Object = Nothing) As Object
            Throw New NotImplementedException("ModelDocExtension.PrintOut3")
        End Function
        Public Function GetUserPreferenceInteger(Optional arg1 As Object = Nothing, Optional arg2 As Object = Nothing) As Object
            Throw New NotImplementedException("ModelDocExtension.GetUserPreferenceInteger")
        End Function
    End Class
End Namespace
