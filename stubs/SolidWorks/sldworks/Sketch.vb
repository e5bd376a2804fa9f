' Stand-in for the SolidWorks API type Sketch: only the members SWXHelper calls (see README.md).
Namespace SolidWorks.Interop.sldworks
    Public Class Sketch
        Public Function GetSketchBlockInstances() As Object
            Throw New NotImplementedException("Sketch.GetSketchBlockInstances")
        End Function
    End Class
End Namespace
