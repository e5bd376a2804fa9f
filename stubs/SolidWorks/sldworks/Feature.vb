' Stand-in for the SolidWorks API type Feature: only the members SWXHelper calls (see README.md).
Namespace SolidWorks.Interop.sldworks
    Public Class Feature
        ''' <summary>The feature's element: &lt;feature name="…" type="…"&gt; (Host.vb).</summary>
        Friend Element As XElement
        Friend Owner As ModelDoc2

        Friend Sub New(element As XElement, owner As ModelDoc2)
            Me.Element = element
            Me.Owner = owner
        End Sub

        ''' <summary>The feature of the element, or Nothing for no element.</summary>
        Friend Shared Function Make(element As XElement, owner As ModelDoc2) As Feature
            If element Is Nothing Then Return Nothing
            Return New Feature(element, owner)
        End Function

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
        ''' <summary>The type's own object: a BomFeature for "BomFeat", else Nothing.</summary>
        Public Function GetSpecificFeature2() As Object
            Select Case GetTypeName()
                Case "BomFeat" : Return New BomFeature(Me)
                Case Else : Return Nothing
            End Select
        End Function
        ''' <summary>The next feature on the same level, or Nothing after the last.</summary>
        Public Function GetNextFeature() As Feature
            Return Make(Element.ElementsAfterSelf("feature").FirstOrDefault, Owner)
        End Function
        Public Function RemoveMaterialProperty2(Optional arg1 As Object = Nothing, Optional arg2 As Object = Nothing) As Object
            Throw New NotImplementedException("Feature.RemoveMaterialProperty2")
        End Function
        Public Function IGetSpecificFeature() As Object
            Return GetSpecificFeature2()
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
