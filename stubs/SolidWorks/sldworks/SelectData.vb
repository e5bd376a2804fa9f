' Stand-in for the SolidWorks API type SelectData: only the members SWXHelper calls (see README.md).
Namespace SolidWorks.Interop.sldworks
    Public Class SelectData
    End Class
End Namespace
