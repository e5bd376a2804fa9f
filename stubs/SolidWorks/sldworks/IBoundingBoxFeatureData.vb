' Stand-in for the SolidWorks API type IBoundingBoxFeatureData: only the members SWXHelper calls (see README.md).
Namespace SolidWorks.Interop.sldworks
    Public Interface IBoundingBoxFeatureData
        Function AccessSelections(Optional arg1 As Object = Nothing, Optional arg2 As Object = Nothing) As Object
        Function ReleaseSelectionAccess() As Object
    End Interface
End Namespace
