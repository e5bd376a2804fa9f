' Stand-in for the SolidWorks API type DrawingDoc: only the members SWXHelper calls (see README.md).
Namespace SolidWorks.Interop.sldworks
    Public Class DrawingDoc
        Inherits ModelDoc2
        ''' <summary>A general table of that size on the current sheet at X, Y (TableAnnotation.vb).</summary>
        Public Function InsertTableAnnotation2(UseAnchorPoint As Boolean, X As Double, Y As Double, AnchorType As Integer, TableTemplate As String, Rows As Integer, Columns As Integer) As TableAnnotation
            Dim n = Xml.Root.Descendants("table").Count + 1
            Dim table = New XElement("table", New XAttribute("type", "general"), New XAttribute("name", "General Table" & n),
                                     New XAttribute("rows", Rows), New XAttribute("columns", Columns), New XAttribute("x", X), New XAttribute("y", Y))
            CurrentSheetElement.Add(table)
            Return TableAnnotation.General(Me, table)
        End Function
        Public Function FeatureByName(Optional arg1 As Object = Nothing) As Object
            Throw New NotImplementedException("DrawingDoc.FeatureByName")
        End Function
        Public Function GetViews() As Object
            Throw New NotImplementedException("DrawingDoc.GetViews")
        End Function
        Public Function SuppressView() As Object
            Throw New NotImplementedException("DrawingDoc.SuppressView")
        End Function
        Public Function UnsuppressView() As Object
            Throw New NotImplementedException("DrawingDoc.UnsuppressView")
        End Function
        Public Function Item(Optional arg1 As Object = Nothing) As Object
            Throw New NotImplementedException("DrawingDoc.Item")
        End Function
    End Class
End Namespace
