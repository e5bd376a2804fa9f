' Stand-in for the SolidWorks API type Body2: only the members SWXHelper calls (see README.md).
Namespace SolidWorks.Interop.sldworks
    Public Class Body2
        Inherits Body
        Implements IBody2

        Friend Sub New(doc As ModelDoc2, element As XElement)
            MyBase.New(doc, element)
        End Sub

        ''' <summary>A temporary body: a copy of the element that belongs to no document yet.</summary>
        Public Function Copy() As Body2
            Return New Body2(Doc, New XElement(Element))
        End Function
        Public Function IsSheetMetal() As Boolean
            Return Flag(Element, "sheetmetal")
        End Function
    End Class
End Namespace
