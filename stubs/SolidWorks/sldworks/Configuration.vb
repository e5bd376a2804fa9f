' Stand-in for the SolidWorks API type Configuration: only the members SWXHelper calls (see README.md).
Namespace SolidWorks.Interop.sldworks
    Public Class Configuration
        Public Property [Name] As Object
        Public Function CustomPropertyManager() As Object
            Throw New NotImplementedException("Configuration.CustomPropertyManager")
        End Function
        Public Function IsDerived() As Object
            Throw New NotImplementedException("Configuration.IsDerived")
        End Function
        Public Property AlternateName As Object
        Public Property BOMPartNoSource As Object
        Public Property UseAlternateNameInBOM As Object
        Public Property SuppressNewFeatures As Object
        Public Property AddRebuildSaveMark As Object
    End Class
End Namespace
