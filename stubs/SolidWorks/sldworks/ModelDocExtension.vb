' Stand-in for the SolidWorks API type ModelDocExtension: only the members SWXHelper calls (see README.md).
Namespace SolidWorks.Interop.sldworks
    Public Class ModelDocExtension
        Friend ReadOnly Doc As ModelDoc2

        Friend Sub New(doc As ModelDoc2)
            Me.Doc = doc
        End Sub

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
        ''' <summary>
        ''' The document's &lt;preference name="…" value="…"/&gt; named as the swUserPreferenceIntegerValue_e
        ''' member; without one, the default of a new metric document: mm, grams, else 0.
        ''' </summary>
        Public Function GetUserPreferenceInteger(preference As Integer, Optional preferenceOption As Integer = 0) As Integer
            Dim name = If([Enum].GetName(GetType(swUserPreferenceIntegerValue_e), preference), CStr(preference))
            Dim stored = Doc.Preference(name)
            If stored IsNot Nothing Then Return CInt(stored)
            Select Case preference
                Case swUserPreferenceIntegerValue_e.swUnitsMassPropMass : Return 2
                Case Else : Return 0
            End Select
        End Function
        ''' <summary>The custom properties of the named configuration, or of the file for "".</summary>
        Public Function CustomPropertyManager(configName As String) As CustomPropertyManager
            If String.IsNullOrEmpty(configName) Then Return New CustomPropertyManager(Doc, Doc.Xml.Root)
            Dim config = Doc.Xml.Root.Elements("configuration").FirstOrDefault(Function(c) c.@name = configName)
            Return If(config Is Nothing, Nothing, New CustomPropertyManager(Doc, config))
        End Function
    End Class
End Namespace
