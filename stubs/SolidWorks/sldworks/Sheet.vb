' Stand-in for the SolidWorks API type Sheet: only the members SWXHelper calls (see README.md).
Namespace SolidWorks.Interop.sldworks
    Public Class Sheet
        Public Function GetProperties() As Object
            Throw New NotImplementedException("Sheet.GetProperties")
        End Function
        Public Function SetName(Optional arg1 As Object = Nothing) As Object
            Throw New NotImplementedException("Sheet.SetName")
        End Function
        Public Function GetSheetFormatName() As Object
            Throw New NotImplementedException("Sheet.GetSheetFormatName")
        End Function
        Public Function GetTemplateSketch() As Object
            Throw New NotImplementedException("Sheet.GetTemplateSketch")
        End Function
    End Class
End Namespace
