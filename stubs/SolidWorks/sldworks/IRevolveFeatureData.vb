' Stand-in for the SolidWorks API type IRevolveFeatureData: only the members SWXHelper calls (see README.md).
Namespace SolidWorks.Interop.sldworks
    Public Interface IRevolveFeatureData
    End Interface
End Namespace
