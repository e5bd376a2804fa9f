' Stand-in for the SolidWorks API type DocumentSpecification: only the members SWXHelper calls (see README.md).
Namespace SolidWorks.Interop.sldworks
    Public Class DocumentSpecification
    End Class
End Namespace
