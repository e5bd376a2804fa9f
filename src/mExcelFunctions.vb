' Releases the caller's Excel COM objects on one of two paths: close the workbook unsaved and quit
' Excel, or leave Excel visible for the user. Both paths end in ReleaseExcelObject, which frees
' each reference and clears the caller's variable.
Imports Microsoft.Office.Interop

Module mExcelFunctions

    Public Sub CleanupExcelAndClose(ByRef xlApp As Excel.Application, ByRef xlWorkbook As Excel.Workbook, ByRef xlWorksheet As Excel.Worksheet)
        ReleaseExcelObject(xlWorksheet)
        If xlWorkbook IsNot Nothing Then
            Try
                ' Errors from Close and Quit are swallowed so the release steps still run; False
                ' discards unsaved changes.
                xlWorkbook.Close(False)
            Catch
            End Try
            ReleaseExcelObject(xlWorkbook)
        End If
        If xlApp IsNot Nothing Then
            Try
                xlApp.Quit()
            Catch
            End Try
            ReleaseExcelObject(xlApp)
        End If
    End Sub

    Public Sub CleanupExcelAndKeepOpen(ByRef xlApp As Excel.Application, ByRef xlWorkbook As Excel.Workbook, ByRef xlWorksheet As Excel.Worksheet)
        ' Excel offen halten
        If xlApp IsNot Nothing Then
            Try
                xlApp.Visible = True
                ' UserControl keeps Excel running after every reference is released.
                xlApp.UserControl = True
            Catch
            End Try
        End If
        ReleaseExcelObject(xlWorksheet)
        ReleaseExcelObject(xlWorkbook)
        ReleaseExcelObject(xlApp)
    End Sub

    Public Sub ReleaseExcelObject(ByRef comObject As Object)
        If comObject IsNot Nothing Then
            Try
                If System.Runtime.InteropServices.Marshal.IsComObject(comObject) Then
                    System.Runtime.InteropServices.Marshal.FinalReleaseComObject(comObject)
                End If
            Catch
            Finally
                ' This is set in Finally, so the caller's variable becomes Nothing even if the
                ' release throws.
                comObject = Nothing
            End Try
        End If
    End Sub

End Module
