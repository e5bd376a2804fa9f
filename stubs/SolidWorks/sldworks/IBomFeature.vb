' Stand-in for the SolidWorks API type IBomFeature: only the members SWXHelper calls (see README.md).
Namespace SolidWorks.Interop.sldworks
    Public Interface IBomFeature
        Function GetTableAnnotationCount() As Object
        Function IGetTableAnnotations(Optional arg1 As Object = Nothing) As Object
    End Interface
End Namespace
