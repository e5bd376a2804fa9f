' Stand-in for the SolidWorks API type FeatureManager: only the members SWXHelper calls (see README.md).
Namespace SolidWorks.Interop.sldworks
    Public Class FeatureManager
        Friend ReadOnly Model As ModelDoc

        Friend Sub New(model As ModelDoc)
            Me.Model = model
        End Sub

        ''' <summary>The features in tree order, with their sub-features unless TopLevelOnly;
        ''' Nothing when there is none.</summary>
        Public Function GetFeatures(TopLevelOnly As Boolean) As Object
            Dim elements = If(TopLevelOnly, Model.Xml.Root.Elements("feature"), Model.Xml.Root.Descendants("feature"))
            Dim features = elements.Select(Function(f) New Feature(f, Model)).ToArray
            Return If(features.Length = 0, Nothing, features)
        End Function
        Public Function CreateDefinition(Optional arg1 As Object = Nothing) As Object
            Throw New NotImplementedException("FeatureManager.CreateDefinition")
        End Function
        Public Function CreateFeature(Optional arg1 As Object = Nothing) As Object
            Throw New NotImplementedException("FeatureManager.CreateFeature")
        End Function
    End Class
End Namespace
