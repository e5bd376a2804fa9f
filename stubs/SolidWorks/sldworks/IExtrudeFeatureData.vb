' Stand-in for the SolidWorks API type IExtrudeFeatureData: only the members SWXHelper calls (see README.md).
Namespace SolidWorks.Interop.sldworks
    Public Interface IExtrudeFeatureData
    End Interface
End Namespace
