' Stand-in for Excel's interop (Microsoft.Office.Interop.Excel), handing on to ClosedXML: the
' enumerations. Each value is the one Excel's object model documents. SWXHelper passes most of
' these as plain numbers (51 and 56 to SaveAs, -4108 for centred, its own copies of the border
' enums), so the stand-in reads the numbers through these names.
Namespace Microsoft.Office.Interop.Excel

    ''' <summary>File formats for Workbook.SaveAs (frmBOM2Excel passes "51" and "56").</summary>
    Public Enum XlFileFormat
        xlOpenXMLWorkbook = 51
        xlOpenXMLWorkbookMacroEnabled = 52
        xlExcel8 = 56
        xlWorkbookDefault = 51
    End Enum

    ''' <summary>Application.ActiveWindow.View (frmInspectionDimensions sets the page layout view).</summary>
    Public Enum XlWindowView
        xlNormalView = 1
        xlPageBreakPreview = 2
        xlPageLayoutView = 3
    End Enum

    ''' <summary>Range.HorizontalAlignment.</summary>
    Public Enum XlHAlign
        xlHAlignCenter = -4108
        xlHAlignCenterAcrossSelection = 7
        xlHAlignDistributed = -4117
        xlHAlignFill = 5
        xlHAlignGeneral = 1
        xlHAlignJustify = -4130
        xlHAlignLeft = -4131
        xlHAlignRight = -4152
    End Enum

    ''' <summary>Range.VerticalAlignment.</summary>
    Public Enum XlVAlign
        xlVAlignBottom = -4107
        xlVAlignCenter = -4108
        xlVAlignDistributed = -4117
        xlVAlignJustify = -4130
        xlVAlignTop = -4160
    End Enum

    ''' <summary>Range.Orientation, besides a number of degrees from -90 to 90.</summary>
    Public Enum XlOrientation
        xlDownward = -4170
        xlHorizontal = -4128
        xlUpward = -4171
        xlVertical = -4166
    End Enum

    ''' <summary>The index of Range.Borders(…).</summary>
    Public Enum XlBordersIndex
        xlDiagonalDown = 5
        xlDiagonalUp = 6
        xlEdgeLeft = 7
        xlEdgeTop = 8
        xlEdgeBottom = 9
        xlEdgeRight = 10
        xlInsideVertical = 11
        xlInsideHorizontal = 12
    End Enum

    ''' <summary>Border.LineStyle.</summary>
    Public Enum XlLineStyle
        xlContinuous = 1
        xlDash = -4115
        xlDashDot = 4
        xlDashDotDot = 5
        xlDot = -4118
        xlDouble = -4119
        xlLineStyleNone = -4142
        xlSlantDashDot = 13
    End Enum

    ''' <summary>Border.Weight.</summary>
    Public Enum XlBorderWeight
        xlHairline = 1
        xlThin = 2
        xlMedium = -4138
        xlThick = 4
    End Enum

    ''' <summary>PageSetup.Orientation (frmInspectionDimensions sets 2).</summary>
    Public Enum XlPageOrientation
        xlPortrait = 1
        xlLandscape = 2
    End Enum

End Namespace
