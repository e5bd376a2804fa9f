' Stand-in for the SolidWorks API type ExportPdfData: only the members SWXHelper calls (see README.md).
Namespace SolidWorks.Interop.sldworks
    Public Class ExportPdfData
        Implements IExportPdfData
        Public Property ExportAs3D As Object Implements IExportPdfData.ExportAs3D
        Public Function SetSheets(Optional arg1 As Object = Nothing, Optional arg2 As Object = Nothing) As Object
            Throw New NotImplementedException("ExportPdfData.SetSheets")
        End Function
    End Class
End Namespace
