' Stand-in for the SolidWorks API type Component2: only the members SWXHelper calls (see README.md).
Namespace SolidWorks.Interop.sldworks
    Public Class Component2
        ''' <summary>A component &lt;component name file configuration suppression&gt; of an
        ''' assembly or a BOM row; file is taken from the folder of the document naming it.</summary>
        Friend Sub New(owner As ModelDoc2, el As XElement)
            Me.Owner = owner
            Element = el
        End Sub
        Friend ReadOnly Owner As ModelDoc2
        Friend ReadOnly Element As XElement

        Public Function GetModelDoc2() As Object
            Throw New NotImplementedException("Component2.GetModelDoc2")
        End Function
        Public Function GetPathName() As Object
            Throw New NotImplementedException("Component2.GetPathName")
        End Function
        Public Property Name2 As Object
        Public Function GetChildren() As Object
            Throw New NotImplementedException("Component2.GetChildren")
        End Function
        Public Function ReferencedConfiguration() As String
            Return If(CStr(Element.Attribute("configuration")), "")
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
        ''' <summary>swComponentSuppressionState_e, kept as the suppression attribute.</summary>
        Public Function SetSuppression(Optional state As Integer = 2) As Boolean
            Element.SetAttributeValue("suppression", state)
            Return True
        End Function
        ''' <summary>The component's document, loaded unseen when it is not open; Nothing while the
        ''' component is suppressed (0).</summary>
        Public Function GetModelDoc() As ModelDoc2
            If Num(Element, "suppression", 2) = 0 Then Return Nothing
            Return SldWorks.Running.Load(ReferencedPath(Owner, CStr(Element.Attribute("file"))))
        End Function
    End Class
End Namespace
