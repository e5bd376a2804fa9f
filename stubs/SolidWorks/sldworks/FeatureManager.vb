' Stand-in for the SolidWorks API type FeatureManager: only the members SWXHelper calls (see README.md).
Namespace SolidWorks.Interop.sldworks
    Public Class FeatureManager
        Friend ReadOnly Doc As ModelDoc2

        Friend Sub New(doc As ModelDoc2)
            Me.Doc = doc
        End Sub

        ''' <summary>The features in tree order, with their sub-features unless TopLevelOnly;
        ''' Nothing when there is none.</summary>
        Public Function GetFeatures(TopLevelOnly As Boolean) As Object
            Dim elements = If(TopLevelOnly, Doc.Xml.Root.Elements("feature"), Doc.Xml.Root.Descendants("feature"))
            Dim features = elements.Select(Function(f) New Feature(Doc, f)).ToArray
            Return If(features.Length = 0, Nothing, features)
        End Function
        ''' <summary>Whether the FeatureManager tree updates: the stand-in has no tree to draw.</summary>
        Public Property EnableFeatureTree As Boolean = True
        ''' <summary>The data for a new feature: 114 (swFmBoundingBox) a bounding box.</summary>
        Public Function CreateDefinition(Type As Integer) As Object
            If Type = 114 Then Return New BoundingBoxFeatureData With {.Doc = Doc}
            Throw New NotImplementedException("FeatureManager.CreateDefinition " & Type)
        End Function
        ''' <summary>Makes the feature the data describe; Nothing when it cannot.</summary>
        Public Function CreateFeature(FeatureData As Object) As Feature
            If TypeOf FeatureData Is BoundingBoxFeatureData Then Return CType(FeatureData, BoundingBoxFeatureData).Create(Doc)
            Throw New NotImplementedException("FeatureManager.CreateFeature " & FeatureData.GetType.Name)
        End Function
    End Class
End Namespace
