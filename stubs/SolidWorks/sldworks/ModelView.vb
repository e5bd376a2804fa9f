' Stand-in for the SolidWorks API type ModelView: only the members SWXHelper calls (see README.md).
Namespace SolidWorks.Interop.sldworks
    Public Class ModelView
        Public Property EnableGraphicsUpdate As Object
    End Class
End Namespace
