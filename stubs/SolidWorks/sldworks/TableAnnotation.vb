' Stand-in for the SolidWorks API type TableAnnotation: only the members SWXHelper calls (see README.md).
Namespace SolidWorks.Interop.sldworks
    Public Class TableAnnotation
        ''' <summary>
        ''' A general table on a sheet: &lt;table type="general" name= rows= columns= x= y=&gt; with
        ''' &lt;cell row= column= text=/&gt;, &lt;row index= height=/&gt; and &lt;column index= width=/&gt;
        ''' (metres).
        ''' </summary>
        Friend TableElement As XElement
        Friend TableDoc As ModelDoc2

        Friend Shared Function General(doc As ModelDoc2, element As XElement) As TableAnnotation
            Return New TableAnnotation With {.TableDoc = doc, .TableElement = element}
        End Function

        Private Sub SetSize(kind As String, index As Integer, attribute As String, value As Double)
            Dim e = TableElement.Elements(kind).FirstOrDefault(Function(r) CInt(r.@index) = index)
            If e Is Nothing Then
                e = New XElement(kind, New XAttribute("index", index))
                TableElement.Add(e)
            End If
            e.SetAttributeValue(attribute, value)
        End Sub

        Public Function SetRowHeight(Row As Integer, Height As Double, Options As Integer) As Boolean
            SetSize("row", Row, "height", Height)
            Return True
        End Function
        Public Function GeneralTableFeature() As Object
            Return New GeneralTableFeature(TableDoc, TableElement)
        End Function
        Public Function SetColumnWidth(Column As Integer, Width As Double, Options As Integer) As Boolean
            SetSize("column", Column, "width", Width)
            Return True
        End Function
        Public Function TotalColumnCount() As Object
            Throw New NotImplementedException("TableAnnotation.TotalColumnCount")
        End Function
        Public Function GetHeaderStyle() As Object
            Throw New NotImplementedException("TableAnnotation.GetHeaderStyle")
        End Function
        Public Function TotalRowCount() As Object
            Throw New NotImplementedException("TableAnnotation.TotalRowCount")
        End Function
        Public Function GetColumnTitle2(Optional arg1 As Object = Nothing, Optional arg2 As Object = Nothing) As Object
            Throw New NotImplementedException("TableAnnotation.GetColumnTitle2")
        End Function
        Public Function RowHidden(Optional arg1 As Object = Nothing) As Object
            Throw New NotImplementedException("TableAnnotation.RowHidden")
        End Function
        Public Function Text2(Optional arg1 As Object = Nothing, Optional arg2 As Object = Nothing, Optional arg3 As Object = Nothing) As Object
            Throw New NotImplementedException("TableAnnotation.Text2")
        End Function
        Public Function ColumnCount() As Object
            Throw New NotImplementedException("TableAnnotation.ColumnCount")
        End Function
        Public Function DeleteColumn2(Optional arg1 As Object = Nothing, Optional arg2 As Object = Nothing) As Object
            Throw New NotImplementedException("TableAnnotation.DeleteColumn2")
        End Function
        Public Function GetColumnWidth(Optional arg1 As Object = Nothing) As Object
            Throw New NotImplementedException("TableAnnotation.GetColumnWidth")
        End Function
        Public Function GetRowHeight(Optional arg1 As Object = Nothing) As Object
            Throw New NotImplementedException("TableAnnotation.GetRowHeight")
        End Function
        Public Function GetCellTextFormat(Optional arg1 As Object = Nothing, Optional arg2 As Object = Nothing) As Object
            Throw New NotImplementedException("TableAnnotation.GetCellTextFormat")
        End Function
        Public Function InsertColumn2(Optional arg1 As Object = Nothing, Optional arg2 As Object = Nothing, Optional arg3 As Object = Nothing, Optional arg4 As Object = Nothing) As Object
            Throw New NotImplementedException("TableAnnotation.InsertColumn2")
        End Function
        Public Function SetLockColumnWidth(Optional arg1 As Object = Nothing, Optional arg2 As Object = Nothing) As Object
            Throw New NotImplementedException("TableAnnotation.SetLockColumnWidth")
        End Function
        Public Function SetCellTextFormat(Optional arg1 As Object = Nothing, Optional arg2 As Object = Nothing, Optional arg3 As Object = Nothing, Optional arg4 As Object = Nothing) As Object
            Throw New NotImplementedException("TableAnnotation.SetCellTextFormat")
        End Function
        Public Function RowCount() As Object
            Throw New NotImplementedException("TableAnnotation.RowCount")
        End Function
        Public Default Property [Text](row As Integer, column As Integer) As Object
            Get
                Throw New NotImplementedException("TableAnnotation.[Text]")
            End Get
            Set(value As Object)
                Dim cell = TableElement.Elements("cell").FirstOrDefault(Function(c) CInt(c.@row) = row AndAlso CInt(c.@column) = column)
                If cell Is Nothing Then
                    cell = New XElement("cell", New XAttribute("row", row), New XAttribute("column", column))
                    TableElement.Add(cell)
                End If
                cell.SetAttributeValue("text", CStr(value))
            End Set
        End Property
        Public Property ColumnHidden(Optional arg1 As Object = Nothing) As Object
            Get
                Throw New NotImplementedException("TableAnnotation.ColumnHidden")
            End Get
            Set(value As Object)
                Throw New NotImplementedException("TableAnnotation.ColumnHidden")
            End Set
        End Property
    End Class
End Namespace
