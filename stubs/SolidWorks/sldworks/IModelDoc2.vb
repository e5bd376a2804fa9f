' Stand-in for the SolidWorks API type IModelDoc2: only the members SWXHelper calls (see README.md).
Namespace SolidWorks.Interop.sldworks
    Public Interface IModelDoc2
        Function [GetType]() As Integer
    End Interface
End Namespace
