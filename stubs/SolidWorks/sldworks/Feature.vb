' Stand-in for the SolidWorks API type Feature: only the members SWXHelper calls (see README.md).
Namespace SolidWorks.Interop.sldworks
    Public Class Feature
        Public Function GetTypeName() As Object
            Throw New NotImplementedException("Feature.GetTypeName")
        End Function
        Public Property [Name] As Object
        Public Function GetSpecificFeature2() As Object
            Throw New NotImplementedException("Feature.GetSpecificFeature2")
        End Function
        Public Function GetNextFeature() As Object
            Throw New NotImplementedException("Feature.GetNextFeature")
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
