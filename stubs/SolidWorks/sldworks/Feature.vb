' Stand-in for the SolidWorks API type Feature: only the members SWXHelper calls (see README.md).
Namespace SolidWorks.Interop.sldworks
    ''' <summary>A &lt;feature name= type=&gt; element at the top of the document's tree.</summary>
    Public Class Feature
        Friend ReadOnly Doc As ModelDoc2
        Friend ReadOnly Xml As XElement

        Friend Sub New(doc As ModelDoc2, xml As XElement)
            Me.Doc = doc
            Me.Xml = xml
        End Sub

        Public Function GetTypeName() As String
            Return CStr(Xml.Attribute("type"))
        End Function
        Public Property [Name] As String
            Get
                Return CStr(Xml.Attribute("name"))
            End Get
            Set(value As String)
                Xml.SetAttributeValue("name", value)
            End Set
        End Property
        ''' <summary>The feature's own type: a BomFeature for a "BomFeat".</summary>
        Public Function GetSpecificFeature2() As Object
            If GetTypeName() = "BomFeat" Then Return New BomFeature(Doc, Xml)
            Return Nothing
        End Function
        Public Function GetNextFeature() As Object
            Dim [next] = Xml.ElementsAfterSelf("feature").FirstOrDefault
            Return If([next] Is Nothing, Nothing, New Feature(Doc, [next]))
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
