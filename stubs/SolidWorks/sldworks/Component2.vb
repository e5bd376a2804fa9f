' Stand-in for the SolidWorks API type Component2: only the members SWXHelper calls (see README.md).
Namespace SolidWorks.Interop.sldworks
    Public Class Component2
        ''' <summary>&lt;component name="…" file="…" configuration="…"/&gt; (Host.vb).</summary>
        Friend Element As XElement
        ''' <summary>The document that holds the element; File is taken from its folder.</summary>
        Friend Owner As ModelDoc2

        Friend Sub New(element As XElement, owner As ModelDoc2)
            Me.Element = element
            Me.Owner = owner
        End Sub

        Public Function GetModelDoc2() As Object
            Throw New NotImplementedException("Component2.GetModelDoc2")
        End Function
        Public Function GetPathName() As String
            Return ReferencedPath(Owner, CStr(Element.Attribute("file")))
        End Function
        Public Property Name2 As Object
        Public Function GetChildren() As Object
            Throw New NotImplementedException("Component2.GetChildren")
        End Function
        Public Function ReferencedConfiguration() As String
            Return CStr(Element.Attribute("configuration"))
        End Function
        Public Function IGetChildrenCount() As Object
            Throw New NotImplementedException("Component2.IGetChildrenCount")
        End Function
        Public Function GetSuppression2() As Object
            Throw New NotImplementedException("Component2.GetSuppression2")
        End Function
        Public Property [Name] As Object
        Public Function IsSuppressed() As Object
            Throw New NotImplementedException("Component2.IsSuppressed")
        End Function
        Public Function Select4(Optional arg1 As Object = Nothing, Optional arg2 As Object = Nothing, Optional arg3 As Object = Nothing) As Object
            Throw New NotImplementedException("Component2.Select4")
        End Function
        Public Function SetSuppression(Optional arg1 As Object = Nothing) As Object
            Throw New NotImplementedException("Component2.SetSuppression")
        End Function
        Public Function GetModelDoc() As Object
            Throw New NotImplementedException("Component2.GetModelDoc")
        End Function
    End Class
End Namespace
