' Stand-in for the SolidWorks API type Body2: only the members SWXHelper calls (see README.md).
Namespace SolidWorks.Interop.sldworks
    Public Class Body2
        Inherits Body
        Implements IBody2

        Friend Sub New(element As XElement, model As ModelDoc)
            MyBase.New(element, model)
        End Sub

        ''' <summary>A temporary body: a copy of the element that belongs to no document yet.</summary>
        Public Function Copy() As Body2
            Return New Body2(New XElement(Element), Model)
        End Function
        Public Function IsSheetMetal() As Object
            Throw New NotImplementedException("Body2.IsSheetMetal")
        End Function
    End Class
End Namespace
