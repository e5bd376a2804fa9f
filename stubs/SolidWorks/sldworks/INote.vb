' Stand-in for the SolidWorks API type INote: only the members SWXHelper calls (see README.md).
Namespace SolidWorks.Interop.sldworks
    Public Interface INote
        Function SetName(Optional arg1 As Object = Nothing) As Object
        Function SetText(Optional arg1 As Object = Nothing) As Object
        Property BehindSheet() As Object
        Function GetTextFormat() As Object
        Function GetAnnotation() As Object
        Function GetExtent() As Object
    End Interface
End Namespace
