' Stand-in for the SolidWorks API type DrawingDoc: only the members SWXHelper calls (see README.md).
Namespace SolidWorks.Interop.sldworks
    Public Class DrawingDoc
        Inherits ModelDoc2
        Public Function InsertTableAnnotation2(Optional arg1 As Object = Nothing, Optional arg2 As Object = Nothing, Optional arg3 As Object = Nothing, Optional arg4 As Object = Nothing, Optional arg5 As Object = Nothing, Optional arg6 As Object = Nothing, Optional arg7 As Object = Nothing) As Object
            Throw New NotImplementedException("DrawingDoc.InsertTableAnnotation2")
        End Function
        Public Function FeatureByName(Optional arg1 As Object = Nothing) As Object
            Throw New NotImplementedException("DrawingDoc.FeatureByName")
        End Function
        Public Function GetViews() As Object
            Throw New NotImplementedException("DrawingDoc.GetViews")
        End Function
        ''' <summary>Hides the selected views (suppressed="1").</summary>
        Public Function SuppressView() As Boolean
            Return SetSuppressed(True)
        End Function
        Public Function UnsuppressView() As Boolean
            Return SetSuppressed(False)
        End Function
        Private Function SetSuppressed(value As Boolean) As Boolean
            Dim views = Selection.OfType(Of XElement).Where(Function(el) el.Name.LocalName = "view").ToList
            For Each view In views
                SetFlag(view, "suppressed", value)
            Next
            Return views.Count > 0
        End Function
        Public Function Item(Optional arg1 As Object = Nothing) As Object
            Throw New NotImplementedException("DrawingDoc.Item")
        End Function
    End Class
End Namespace
