' Stand-in for the SolidWorks API type Feature: only the members SWXHelper calls (see README.md).
Namespace SolidWorks.Interop.sldworks
    Public Class Feature
        ''' <summary>The &lt;feature name type color&gt; element (sub-features are its
        ''' &lt;feature&gt; children) and the document holding it.</summary>
        Friend ReadOnly Element As XElement
        Friend ReadOnly Model As ModelDoc

        Friend Sub New(element As XElement, model As ModelDoc)
            Me.Element = element
            Me.Model = model
        End Sub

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
        Public Function GetSpecificFeature2() As Object
            Throw New NotImplementedException("Feature.GetSpecificFeature2")
        End Function
        ''' <summary>The next feature on the same level of the tree.</summary>
        Public Function GetNextFeature() As Feature
            Dim nextFeature = Element.ElementsAfterSelf("feature").FirstOrDefault
            Return If(nextFeature Is Nothing, Nothing, New Feature(nextFeature, Model))
        End Function
        ''' <summary>Removes the feature's own colour (color="r g b"), kept for all configurations.</summary>
        Public Function RemoveMaterialProperty2(Config_opt As Integer, Config_names As Object) As Boolean
            Element.SetAttributeValue("color", Nothing)
            Return True
        End Function
        Public Function IGetSpecificFeature() As Object
            Throw New NotImplementedException("Feature.IGetSpecificFeature")
        End Function
        Public Function GetDefinition() As Object
            Throw New NotImplementedException("Feature.GetDefinition")
        End Function
        ''' <summary>Selects the feature, added to the selection when Append, else alone.</summary>
        Public Function Select2(Append As Boolean, Mark As Integer) As Boolean
            If Not Append Then Model.Selection.Clear()
            Model.Selection.Add(Me)
            Return True
        End Function
        Public Function SetSuppression2(Optional arg1 As Object = Nothing, Optional arg2 As Object = Nothing, Optional arg3 As Object = Nothing) As Object
            Throw New NotImplementedException("Feature.SetSuppression2")
        End Function
        Public Function GetTypeName2() As String
            Return GetTypeName()
        End Function
        Public Function ModifyDefinition(Optional arg1 As Object = Nothing, Optional arg2 As Object = Nothing, Optional arg3 As Object = Nothing) As Object
            Throw New NotImplementedException("Feature.ModifyDefinition")
        End Function
        Public Function CustomPropertyManager() As Object
            Throw New NotImplementedException("Feature.CustomPropertyManager")
        End Function
    End Class
End Namespace
