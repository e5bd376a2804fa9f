' Stand-in for the SolidWorks API type IExportPdfData: only the members SWXHelper calls (see README.md).
Namespace SolidWorks.Interop.sldworks
    Public Interface IExportPdfData
        Property ExportAs3D() As Object
    End Interface
End Namespace
