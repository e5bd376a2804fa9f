' Stand-in for the SolidWorks API type Body2: only the members SWXHelper calls (see README.md).
Namespace SolidWorks.Interop.sldworks
    Public Class Body2
        Implements IBody2
        ''' <summary>The body element of the document (Host.vb).</summary>
        Friend ReadOnly Element As XElement

        Friend Sub New(element As XElement)
            Me.Element = element
        End Sub

        Public Function Copy() As Object
            Throw New NotImplementedException("Body2.Copy")
        End Function
        Public Function IsSheetMetal() As Boolean
            Return Flag(Element, "sheetmetal")
        End Function
    End Class
End Namespace
