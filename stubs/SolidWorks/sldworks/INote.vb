' Stand-in for the SolidWorks API type INote: only the members SWXHelper calls (see README.md).
Namespace SolidWorks.Interop.sldworks
    Public Interface INote
        Function SetName(NameIn As String) As Boolean
        Function SetText(TextIn As String) As Boolean
        Property BehindSheet() As Object
        Function GetTextFormat() As Object
        Function GetAnnotation() As Object
        Function GetExtent() As Object
    End Interface
End Namespace
