' Stand-in for the SolidWorks API type ExportPdfData: only the members SWXHelper calls (see README.md).
Namespace SolidWorks.Interop.sldworks
    Public Class ExportPdfData
        Implements IExportPdfData
        Public Property ExportAs3D As Object Implements IExportPdfData.ExportAs3D
        ''' <summary>swExportDataSheetsToExport_e: 1 all sheets, 2 the current sheet, 3 the named ones.</summary>
        Friend Which As Integer = 2
        Friend Sheets As String() = {}

        Public Function SetSheets(Which As Integer, Sheets As Object) As Boolean
            Me.Which = Which
            If Sheets IsNot Nothing Then Me.Sheets = CType(Sheets, Collections.IEnumerable).Cast(Of Object).Select(Function(s) CStr(s)).ToArray
            Return True
        End Function
    End Class
End Namespace
