' Stand-in for the SolidWorks API type ISldWorks: only the members SWXHelper calls (see README.md).
Namespace SolidWorks.Interop.sldworks
    Public Interface ISldWorks
    End Interface
End Namespace
