' Stand-in for the SolidWorks API type DrSection: only the members SWXHelper calls (see README.md).
Namespace SolidWorks.Interop.sldworks
    Public Class DrSection
        Public Property ExcludeFasteners As Object
    End Class
End Namespace
