' Stand-in for the SolidWorks API type Component2: only the members SWXHelper calls (see README.md).
Namespace SolidWorks.Interop.sldworks
    Public Class Component2
        ''' <summary>The assembly's &lt;component&gt; element (see AssemblyDoc.GetComponents).</summary>
        Friend ReadOnly Element As XElement
        Friend ReadOnly Assembly As AssemblyDoc

        Friend Sub New(element As XElement, assembly As AssemblyDoc)
            Me.Element = element
            Me.Assembly = assembly
        End Sub

        ''' <summary>The document of the component's file, loaded when not open yet; Nothing when
        ''' the file is missing.</summary>
        Public Function GetModelDoc2() As Object
            Dim file = Assembly.ComponentPath(Element)
            If Not IO.File.Exists(NativePath(file)) Then Return Nothing
            Return SldWorks.Running.OpenInBackground(file)
        End Function
        Public Function GetPathName() As Object
            Throw New NotImplementedException("Component2.GetPathName")
        End Function
        Public Property Name2 As Object
        Public Function GetChildren() As Object
            Throw New NotImplementedException("Component2.GetChildren")
        End Function
        Public Function ReferencedConfiguration() As Object
            Throw New NotImplementedException("Component2.ReferencedConfiguration")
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
