' Stand-in for the SolidWorks API type BoundingBoxFeatureData: only the members SWXHelper calls (see README.md).
Namespace SolidWorks.Interop.sldworks
    Public Class BoundingBoxFeatureData
        Implements IBoundingBoxFeatureData
        Public Function AccessSelections(Optional arg1 As Object = Nothing, Optional arg2 As Object = Nothing) As Object Implements IBoundingBoxFeatureData.AccessSelections
            Throw New NotImplementedException("BoundingBoxFeatureData.AccessSelections")
        End Function
        Public Function ReleaseSelectionAccess() As Object Implements IBoundingBoxFeatureData.ReleaseSelectionAccess
            Throw New NotImplementedException("BoundingBoxFeatureData.ReleaseSelectionAccess")
        End Function
        Public Property IncludeHiddenBodies As Object
        Public Property IncludeSurfaces As Object
        Public Property ReferenceFaceOrPlane As Object
        Public Function PlanarEntity() As Object
            Throw New NotImplementedException("BoundingBoxFeatureData.PlanarEntity")
        End Function
    End Class
End Namespace
