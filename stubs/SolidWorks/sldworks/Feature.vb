' Stand-in for the SolidWorks API type Feature: only the members SWXHelper calls (see README.md).
Namespace SolidWorks.Interop.sldworks
    Public Class Feature
        ''' <summary>A &lt;feature name type&gt; of the document; features may hold sub-features, a
        ''' BOM feature (type BomFeat) holds its &lt;table&gt;.</summary>
        Friend Sub New(doc As ModelDoc2, el As XElement)
            Me.Doc = doc
            Element = el
        End Sub
        Friend ReadOnly Doc As ModelDoc2
        Friend ReadOnly Element As XElement

        Public Function GetTypeName() As String
            Return CStr(Element.Attribute("type"))
        End Function
        Public Property [Name] As String
            Get
                Return CStr(Element.Attribute("name"))
            End Get
            Set(value As String)
                Element.SetAttributeValue("name", value)
            End Set
        End Property
        ''' <summary>The feature's own data object: a BomFeature for a BOM.</summary>
        Public Function GetSpecificFeature2() As Object
            If GetTypeName() = "BomFeat" Then Return New BomFeature(Me)
            Return Nothing
        End Function
        Public Function GetNextFeature() As Feature
            Dim el = Element.ElementsAfterSelf("feature").FirstOrDefault
            Return If(el Is Nothing, Nothing, New Feature(Doc, el))
        End Function
        Public Function RemoveMaterialProperty2(Optional arg1 As Object = Nothing, Optional arg2 As Object = Nothing) As Object
            Throw New NotImplementedException("Feature.RemoveMaterialProperty2")
        End Function
        Public Function IGetSpecificFeature() As Object
            Throw New NotImplementedException("Feature.IGetSpecificFeature")
        End Function
        Public Function GetDefinition() As Object
            Throw New NotImplementedException("Feature.GetDefinition")
        End Function
        Public Function Select2(Optional arg1 As Object = Nothing, Optional arg2 As Object = Nothing) As Object
            Throw New NotImplementedException("Feature.Select2")
        End Function
        Public Function SetSuppression2(Optional arg1 As Object = Nothing, Optional arg2 As Object = Nothing, Optional arg3 As Object = Nothing) As Object
            Throw New NotImplementedException("Feature.SetSuppression2")
        End Function
        Public Function GetTypeName2() As Object
            Throw New NotImplementedException("Feature.GetTypeName2")
        End Function
        Public Function ModifyDefinition(Optional arg1 As Object = Nothing, Optional arg2 As Object = Nothing, Optional arg3 As Object = Nothing) As Object
            Throw New NotImplementedException("Feature.ModifyDefinition")
        End Function
        Public Function CustomPropertyManager() As Object
            Throw New NotImplementedException("Feature.CustomPropertyManager")
        End Function
    End Class
End Namespace
