' Stand-in for the SolidWorks API type SketchBlockDefinition: only the members SWXHelper calls (see README.md).
Namespace SolidWorks.Interop.sldworks
    Public Class SketchBlockDefinition
        Public Function GetInstances() As Object
            Throw New NotImplementedException("SketchBlockDefinition.GetInstances")
        End Function
        Public Function GetFeature() As Object
            Throw New NotImplementedException("SketchBlockDefinition.GetFeature")
        End Function
        Public Function GetInstanceCount() As Object
            Throw New NotImplementedException("SketchBlockDefinition.GetInstanceCount")
        End Function
    End Class
End Namespace
