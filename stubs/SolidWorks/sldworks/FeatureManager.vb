' Stand-in for the SolidWorks API type FeatureManager: only the members SWXHelper calls (see README.md).
Namespace SolidWorks.Interop.sldworks
    Public Class FeatureManager
        Public Function CreateDefinition(Optional arg1 As Object = Nothing) As Object
            Throw New NotImplementedException("FeatureManager.CreateDefinition")
        End Function
        Public Function CreateFeature(Optional arg1 As Object = Nothing) As Object
            Throw New NotImplementedException("FeatureManager.CreateFeature")
        End Function
    End Class
End Namespace
