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
        ''' <summary>Sets the specification back to SolidWorks' defaults.</summary>
        Public Sub RestoreDefaults()
            Collate = True
            ConvertToHighQuality = False
            FromScale = 1.0
            ToScale = 1.0
            NumberOfCopies = 1
            PrintCrossHatchOnOutOfDateViews = False
            PrinterQueue = ""
            ScaleMethod = 0
            XOrigin = 0
            YOrigin = 0
        End Sub
        ''' <summary>Prints all sheets again next time (no page range).</summary>
        Public Sub ResetPrintRange()
            PrintRange = Nothing
        End Sub
        ''' <summary>Pairs of from/to sheet numbers, or Nothing for all sheets.</summary>
        Friend PrintRange As Integer()
    End Class
End Namespace
