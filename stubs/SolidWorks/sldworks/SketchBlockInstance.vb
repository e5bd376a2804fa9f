' Stand-in for the SolidWorks API type SketchBlockInstance: only the members SWXHelper calls (see README.md).
Namespace SolidWorks.Interop.sldworks
    Public Class SketchBlockInstance
        Public Property InstancePosition As Object
        Public Property [Name] As Object
        Public Function Definition() As Object
            Throw New NotImplementedException("SketchBlockInstance.Definition")
        End Function
    End Class
End Namespace
