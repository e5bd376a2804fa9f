' Stand-in for the SolidWorks API type PrintSpecification: only the members SWXHelper calls (see README.md).
Namespace SolidWorks.Interop.sldworks
    Public Class PrintSpecification
        Public Property Collate As Object
        Public Property ConvertToHighQuality As Object
        Public Property FromScale As Object
        Public Property ToScale As Object
        Public Property NumberOfCopies As Object
        Public Property PrintCrossHatchOnOutOfDateViews As Object
        Public Property PrinterQueue As Object
        Public Property ScaleMethod As Object
        Public Property XOrigin As Object
        Public Property YOrigin As Object
        Public Function RestoreDefaults() As Object
            Throw New NotImplementedException("PrintSpecification.RestoreDefaults")
        End Function
        Public Function ResetPrintRange() As Object
            Throw New NotImplementedException("PrintSpecification.ResetPrintRange")
        End Function
    End Class
End Namespace
