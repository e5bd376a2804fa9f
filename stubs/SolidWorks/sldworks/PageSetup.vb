' Stand-in for the SolidWorks API type PageSetup: only the members SWXHelper calls (see README.md).
Namespace SolidWorks.Interop.sldworks
    ''' <summary>
    ''' A document's page setup, kept with the open document (not in its file) and read by
    ''' ModelDocExtension.PrintOut3.
    ''' </summary>
    Public Class PageSetup
        ''' <summary>swPageSetupDrawingColor_e.</summary>
        Public Property DrawingColor As Integer = swPageSetupDrawingColor_e.swPageSetup_AutomaticDrawingColor
        ''' <summary>1 portrait, 2 landscape.</summary>
        Public Property Orientation As Integer = 2
        Public Property ScaleToFit As Boolean = True
        ''' <summary>The printer's own paper code (PaperSize.RawKind); 0 keeps its default paper.</summary>
        Public Property PrinterPaperSize As Integer
        Public Property HighQuality As Boolean
    End Class
End Namespace
