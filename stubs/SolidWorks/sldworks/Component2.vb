' Stand-in for the SolidWorks API type Component2: only the members SWXHelper calls (see README.md).
Namespace SolidWorks.Interop.sldworks
    Public Class Component2
        ''' <summary>The assembly whose XML holds the &lt;component&gt; element; for the root
        ''' component, the assembly itself with Element Nothing.</summary>
        Friend ReadOnly Owner As ModelDoc2
        Friend ReadOnly Element As XElement
        ''' <summary>The names of the components above it, each with "/": "Sub-1/" in Sub-1.</summary>
        Friend ReadOnly Prefix As String

        Friend Sub New(owner As ModelDoc2, element As XElement, prefix As String)
            Me.Owner = owner
            Me.Element = element
            Me.Prefix = prefix
        End Sub

        ''' <summary>The file the component references, as a full path with backslashes.</summary>
        Friend Function FilePath() As String
            If Element Is Nothing Then Return Owner.PathName
            Dim folder = IO.Path.GetDirectoryName(NativePath(Owner.PathName))
            Return WindowsPath(IO.Path.GetFullPath(IO.Path.Combine(folder, NativePath(CStr(Element.Attribute("file"))))))
        End Function
        ''' <summary>The referenced document, loaded (not made active) when it is not open yet.</summary>
        Public Function GetModelDoc2() As ModelDoc2
            Return SldWorks.Running.Load(FilePath)
        End Function
        Public Function GetPathName() As Object
            Throw New NotImplementedException("Component2.GetPathName")
        End Function
        ''' <summary>"Sub-1/Bracket-1" for a component inside Sub-1; the root component's is the
        ''' assembly's file name without extension. Setting it renames the component.</summary>
        Public Property Name2 As Object
            Get
                If Element Is Nothing Then Return IO.Path.GetFileNameWithoutExtension(NativePath(Owner.PathName))
                Return Prefix & CStr(Element.Attribute("name"))
            End Get
            Set(value As Object)
                Element.SetAttributeValue("name", Mid(CStr(value), InStrRev(CStr(value), "/") + 1))
            End Set
        End Property
        ''' <summary>The components of the referenced document when it is an assembly, else none.</summary>
        Public Function GetChildren() As Object()
            Dim doc = If(Element Is Nothing, Owner, GetModelDoc2())
            If TypeOf doc IsNot AssemblyDoc Then Return New Object() {}
            Dim below = If(Element Is Nothing, "", Name2 & "/")
            Return doc.Xml.Root.Elements("component").Select(Function(c) CObj(New Component2(doc, c, below))).ToArray
        End Function
        Public Function ReferencedConfiguration() As String
            Return CStr(Element.Attribute("configuration"))
        End Function
        Public Function IGetChildrenCount() As Object
            Throw New NotImplementedException("Component2.IGetChildrenCount")
        End Function
        ''' <summary>swComponentSuppressionState_e: suppressed="1" gives suppressed, else fully resolved.</summary>
        Public Function GetSuppression2() As Integer
            If Element IsNot Nothing AndAlso CStr(Element.Attribute("suppressed")) = "1" Then Return swComponentSuppressionState_e.swComponentSuppressed
            Return swComponentSuppressionState_e.swComponentFullyResolved
        End Function
        Public Property [Name] As Object
            Get
                Return Name2
            End Get
            Set(value As Object)
                Name2 = value
            End Set
        End Property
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
