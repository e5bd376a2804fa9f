' Stand-in for the SolidWorks API type Feature: only the members SWXHelper calls (see README.md).
Namespace SolidWorks.Interop.sldworks
    Public Class Feature
        Inherits DocumentElement
        ''' <summary>The feature element (Host.vb) and its document.</summary>
        Friend Sub New(doc As ModelDoc2, element As XElement)
            MyBase.New(doc, element)
        End Sub

        ''' <summary>The feature of the element, or Nothing for no element.</summary>
        Friend Shared Function Make(doc As ModelDoc2, element As XElement) As Feature
            If element Is Nothing Then Return Nothing
            Return New Feature(doc, element)
        End Function

        ''' <summary>The configurations in which the feature is suppressed (attribute suppressed).</summary>
        Friend Function SuppressedIn() As List(Of String)
            Return If(CStr(Element.@suppressed), "").Split({";"c}, StringSplitOptions.RemoveEmptyEntries).ToList
        End Function

        Public Function GetTypeName() As String
            Return CStr(Element.@type)
        End Function
        Public Property [Name] As String
            Get
                Return CStr(Element.@name)
            End Get
            Set(value As String)
                Element.SetAttributeValue("name", value)
            End Set
        End Property
        ''' <summary>The feature's own data object: the reference plane of a RefPlane, the BomFeature of a
        ''' BomFeat (its &lt;table&gt;).</summary>
        Public Function GetSpecificFeature2() As Object
            If GetTypeName() = "RefPlane" Then Return New RefPlane(Element)
            If GetTypeName() = "BomFeat" Then Return New BomFeature(Me)
            Throw New NotImplementedException("Feature.GetSpecificFeature2 of " & GetTypeName())
        End Function
        ''' <summary>The next feature on the same level of the tree, or Nothing.</summary>
        Public Function GetNextFeature() As Feature
            Return Make(Doc, Element.ElementsAfterSelf("feature").FirstOrDefault)
        End Function
        ''' <summary>Removes the feature's own colour (color="r g b"), kept for all configurations.</summary>
        Public Function RemoveMaterialProperty2(Config_opt As Integer, Config_names As Object) As Boolean
            Element.SetAttributeValue("color", Nothing)
            Return True
        End Function
        Public Function IGetSpecificFeature() As Object
            Return GetSpecificFeature2()
        End Function
        ''' <summary>The definition data of a bounding box feature.</summary>
        Public Function GetDefinition() As Object
            If GetTypeName() = "BoundingBoxProfileFeat" Then Return BoundingBoxFeatureData.Read(Doc, Element)
            Throw New NotImplementedException("Feature.GetDefinition of " & GetTypeName())
        End Function
        Public Function Select2(Append As Boolean, Mark As Integer) As Boolean
            If Not Append Then Doc.Selection.Clear()
            Doc.Selection.Add(Me)
            Return True
        End Function
        ''' <summary>
        ''' Suppresses (0) or unsuppresses (1) the feature in the active configuration
        ''' (Config_opt 1), in all (2) or in the named ones (3); a bounding box writes its
        ''' properties into each configuration where it is then unsuppressed.
        ''' </summary>
        Public Function SetSuppression2(SuppressionState As Integer, Config_opt As Integer, Config_names As Object) As Boolean
            Dim names As IEnumerable(Of String)
            Select Case Config_opt
                Case swInConfigurationOpts_e.swAllConfiguration : names = CType(Doc.GetConfigurationNames, String())
                Case 3 : names = CType(Config_names, IEnumerable).Cast(Of Object).Select(Function(n) CStr(n))
                Case Else : names = {Doc.ActiveConfigurationElement.@name}
            End Select
            Dim suppressed = SuppressedIn()
            For Each n In names
                suppressed.Remove(n)
                If SuppressionState = 0 Then suppressed.Add(n)
            Next
            Element.SetAttributeValue("suppressed", If(suppressed.Count = 0, Nothing, String.Join(";", suppressed)))
            If GetTypeName() = "BoundingBoxProfileFeat" Then BoundingBoxFeatureData.WriteProperties(Doc, Element)
            Return True
        End Function
        Public Function GetTypeName2() As String
            Return GetTypeName()
        End Function
        Public Function ModifyDefinition(Optional arg1 As Object = Nothing, Optional arg2 As Object = Nothing, Optional arg3 As Object = Nothing) As Object
            Throw New NotImplementedException("Feature.ModifyDefinition")
        End Function
        ''' <summary>The properties of a cut-list item.</summary>
        Public Function CustomPropertyManager() As CustomPropertyManager
            Return New CustomPropertyManager(Doc, Element)
        End Function
    End Class
End Namespace
