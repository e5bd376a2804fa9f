' Stand-in for the SolidWorks API type View: only the members SWXHelper calls (see README.md).
Namespace SolidWorks.Interop.sldworks
    Public Class View
        ''' <summary>A &lt;view name model configuration&gt;, or the &lt;sheet&gt; for the sheet's own view.</summary>
        Friend Element As XElement
        Friend Owner As ModelDoc2

        Friend Sub New(element As XElement, owner As ModelDoc2)
            Me.Element = element
            Me.Owner = owner
        End Sub

        ''' <summary>The full path of the model shown, "" for a sheet.</summary>
        Public Function GetReferencedModelName() As String
            Dim model = CStr(Element.Attribute("model"))
            Return If(model Is Nothing, "", ReferencedPath(Owner, model))
        End Function
        Public Function GetNextView() As Object
            Throw New NotImplementedException("View.GetNextView")
        End Function
        Public Function ReferencedDocument() As Object
            Throw New NotImplementedException("View.ReferencedDocument")
        End Function
        Public Function ReferencedConfiguration() As String
            Return If(CStr(Element.Attribute("configuration")), "")
        End Function
        Public Function GetFirstDisplayDimension() As Object
            Throw New NotImplementedException("View.GetFirstDisplayDimension")
        End Function
        Public Function GetDimensionCount() As Object
            Throw New NotImplementedException("View.GetDimensionCount")
        End Function
        Public Function GetGTolCount() As Object
            Throw New NotImplementedException("View.GetGTolCount")
        End Function
        Public Function GetGTols() As Object
            Throw New NotImplementedException("View.GetGTols")
        End Function
        Public Function Details() As Object
            Throw New NotImplementedException("View.Details")
        End Function
        Public Function GetName2() As Object
            Throw New NotImplementedException("View.GetName2")
        End Function
        Public Function GetOutline() As Object
            Throw New NotImplementedException("View.GetOutline")
        End Function
        Public Property FocusLocked As Object
        Public Function [Type]() As Object
            Throw New NotImplementedException("View.[Type]")
        End Function
        Public Function GetSection() As Object
            Throw New NotImplementedException("View.GetSection")
        End Function
        Public Function SetKeepLinkedToBOM(Optional arg1 As Object = Nothing, Optional arg2 As Object = Nothing) As Object
            Throw New NotImplementedException("View.SetKeepLinkedToBOM")
        End Function
        Public Function GetFacettedHlrDisplay() As Object
            Throw New NotImplementedException("View.GetFacettedHlrDisplay")
        End Function
        Public Function GetUseParentDisplayMode() As Object
            Throw New NotImplementedException("View.GetUseParentDisplayMode")
        End Function
        Public Function GetDisplayMode() As Object
            Throw New NotImplementedException("View.GetDisplayMode")
        End Function
        Public Function GetDisplayEdgesInShadedMode() As Object
            Throw New NotImplementedException("View.GetDisplayEdgesInShadedMode")
        End Function
        Public Function SetDisplayMode3(Optional arg1 As Object = Nothing, Optional arg2 As Object = Nothing, Optional arg3 As Object = Nothing, Optional arg4 As Object = Nothing) As Object
            Throw New NotImplementedException("View.SetDisplayMode3")
        End Function
        Public Property [Name] As Object
        Public Function SetName2(Optional arg1 As Object = Nothing) As Object
            Throw New NotImplementedException("View.SetName2")
        End Function
        Public Function ScaleRatio() As Object
            Throw New NotImplementedException("View.ScaleRatio")
        End Function
        Public Function UseParentScale() As Object
            Throw New NotImplementedException("View.UseParentScale")
        End Function
        Public Property UseSheetScale As Object
    End Class
End Namespace
