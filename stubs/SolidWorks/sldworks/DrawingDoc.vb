' Stand-in for the SolidWorks API type DrawingDoc: only the members SWXHelper calls (see README.md).
Namespace SolidWorks.Interop.sldworks
    Public Class DrawingDoc
        Inherits ModelDoc2
        Public Function InsertTableAnnotation2(Optional arg1 As Object = Nothing, Optional arg2 As Object = Nothing, Optional arg3 As Object = Nothing, Optional arg4 As Object = Nothing, Optional arg5 As Object = Nothing, Optional arg6 As Object = Nothing, Optional arg7 As Object = Nothing) As Object
            Throw New NotImplementedException("DrawingDoc.InsertTableAnnotation2")
        End Function
        ''' <summary>The feature of that name on any level, or Nothing.</summary>
        Public Function FeatureByName(name As String) As Feature
            Return Feature.Make(Me, FeatureElements.FirstOrDefault(Function(f) CStr(f.@name) = name))
        End Function
        ''' <summary>
        ''' One array per &lt;sheet&gt;: the sheet's own view first, then its &lt;view&gt;s.
        ''' </summary>
        Public Function GetViews() As Object()
            Return Sheets.Select(
                Function(s) CObj((New XElement() {s}).Concat(s.Elements("view")).Select(Function(v) New View(Me, v)).ToArray)).ToArray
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
