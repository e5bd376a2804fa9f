' Stand-in for the SolidWorks API type TableAnnotation: only the members SWXHelper calls (see README.md).
Namespace SolidWorks.Interop.sldworks
    Public Class TableAnnotation
        ''' <summary>A table &lt;table&gt;: &lt;row&gt; elements (the first is the header) of
        ''' &lt;cell&gt; texts; a header cell's type attribute is its swTableColumnTypes_e; a BOM
        ''' row lists its &lt;component name file configuration&gt; elements.</summary>
        Friend Sub New(doc As ModelDoc2, el As XElement)
            Me.Doc = doc
            Element = el
        End Sub
        Friend ReadOnly Doc As ModelDoc2
        Friend ReadOnly Element As XElement
        Friend Function Rows() As List(Of XElement)
            Return Element.Elements("row").ToList
        End Function
        Friend Function Cell(row As Integer, column As Integer) As XElement
            Return Rows()(row).Elements("cell").ElementAt(column)
        End Function

        Public Function SetRowHeight(Optional arg1 As Object = Nothing, Optional arg2 As Object = Nothing, Optional arg3 As Object = Nothing) As Object
            Throw New NotImplementedException("TableAnnotation.SetRowHeight")
        End Function
        Public Function GeneralTableFeature() As Object
            Throw New NotImplementedException("TableAnnotation.GeneralTableFeature")
        End Function
        Public Function SetColumnWidth(Optional arg1 As Object = Nothing, Optional arg2 As Object = Nothing, Optional arg3 As Object = Nothing) As Object
            Throw New NotImplementedException("TableAnnotation.SetColumnWidth")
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
        Public Function ColumnCount() As Integer
            Return Element.Elements("row").Select(Function(r) r.Elements("cell").Count).DefaultIfEmpty(0).Max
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
        Public Function RowCount() As Integer
            Return Rows.Count
        End Function
        Public Default Property [Text](row As Integer, column As Integer) As String
            Get
                Return Cell(row, column).Value
            End Get
            Set(value As String)
                Cell(row, column).Value = value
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
