' Stand-in for the SolidWorks API type IBody2: only the members SWXHelper calls (see README.md).
Namespace SolidWorks.Interop.sldworks
    Public Interface IBody2
    End Interface
End Namespace
