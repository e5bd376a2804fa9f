' Stand-in for the SolidWorks API type SketchManager: only the members SWXHelper calls (see README.md).
Namespace SolidWorks.Interop.sldworks
    Public Class SketchManager
        Public Function GetSketchBlockDefinitions() As Object
            Throw New NotImplementedException("SketchManager.GetSketchBlockDefinitions")
        End Function
    End Class
End Namespace
