' Stand-in for the SolidWorks API type Body2: only the members SWXHelper calls (see README.md).
Namespace SolidWorks.Interop.sldworks
    Public Class Body2
        Implements IBody2
        Public Function Copy() As Object
            Throw New NotImplementedException("Body2.Copy")
        End Function
        Public Function IsSheetMetal() As Object
            Throw New NotImplementedException("Body2.IsSheetMetal")
        End Function
    End Class
End Namespace
