' Stand-in for the SolidWorks API type Component2: only the members SWXHelper calls (see README.md).
Namespace SolidWorks.Interop.sldworks
    ''' <summary>
    ''' A &lt;component&gt; of an assembly or of a drawing's BOM row (Element in Doc's XML), named
    ''' by its path from the top assembly (Prefix, e.g. "SubFrame-1/"); with no Element, the root
    ''' component: Doc itself.
    ''' </summary>
    Public Class Component2
        Inherits DocumentElement
        ''' <summary>The names of the components above it, each with "/": "SubFrame-1/" in SubFrame-1.</summary>
        Friend ReadOnly Prefix As String

        Friend Sub New(doc As ModelDoc2, element As XElement, prefix As String)
            MyBase.New(doc, element)
            Me.Prefix = prefix
        End Sub

        ''' <summary>The referenced document, loaded when needed; Nothing when suppressed or when
        ''' the file is missing.</summary>
        Public Function GetModelDoc2() As Object
            If Element Is Nothing Then Return Doc
            If Element.@suppressed = "1" OrElse Not File.Exists(NativePath(GetPathName)) Then Return Nothing
            Return SldWorks.Running.Reference(GetPathName)
        End Function
        ''' <summary>The file the component references, as a full path with backslashes.</summary>
        Public Function GetPathName() As String
            If Element Is Nothing Then Return Doc.PathName
            Return ReferencedPath(Doc, Element.@file)
        End Function
        ''' <summary>"SubFrame-1/Bracket-1" for a component inside SubFrame-1; the root component's is the
        ''' assembly's file name without extension. Setting it renames the component.</summary>
        Public Property Name2 As String
            Get
                If Element Is Nothing Then Return IO.Path.GetFileNameWithoutExtension(NativePath(Doc.PathName))
                Return Prefix & Element.@name
            End Get
            Set(value As String)
                Element.@name = value.Substring(value.LastIndexOf("/"c) + 1)
            End Set
        End Property
        Public Property [Name] As String
            Get
                Return Name2
            End Get
            Set(value As String)
                Name2 = value
            End Set
        End Property
        ''' <summary>The components of the referenced assembly; none for a part or a suppressed component.</summary>
        Public Function GetChildren() As Object
            If Element Is Nothing Then Return Components(Doc, "")
            Dim referenced = CType(GetModelDoc2(), ModelDoc2)
            If referenced Is Nothing OrElse TypeOf referenced IsNot AssemblyDoc Then Return New Object() {}
            Return Components(referenced, Name2 & "/")
        End Function
        ''' <summary>The top-level components of an assembly, with names under the given path.</summary>
        Friend Shared Function Components(assembly As ModelDoc2, prefix As String) As Object()
            Return assembly.Xml.Root.Elements("component").Select(Function(c) New Component2(assembly, c, prefix)).ToArray
        End Function
        Public Function ReferencedConfiguration() As String
            If Element Is Nothing Then Return CType(Doc.GetActiveConfiguration, Configuration).Name
            Return If(Element.@configuration, "")
        End Function
        Public Function IGetChildrenCount() As Integer
            Return CType(GetChildren(), Object()).Length
        End Function
        ''' <summary>swComponentSuppressionState_e: suppressed="1" or fully resolved.</summary>
        Public Function GetSuppression2() As Integer
            If Element IsNot Nothing AndAlso Element.@suppressed = "1" Then Return swComponentSuppressionState_e.swComponentSuppressed
            Return swComponentSuppressionState_e.swComponentFullyResolved
        End Function
        ''' <summary>Every component of the stand-in is resolved already.</summary>
        Public Function ForceResolve() As Integer
            Return 0
        End Function
        Public Function IsSuppressed() As Object
            Throw New NotImplementedException("Component2.IsSuppressed")
        End Function
        Public Function Select4(Optional arg1 As Object = Nothing, Optional arg2 As Object = Nothing, Optional arg3 As Object = Nothing) As Object
            Throw New NotImplementedException("Component2.Select4")
        End Function
        ''' <summary>swComponentSuppressionState_e: suppressed (0) sets suppressed="1", any other state clears it.</summary>
        Public Function SetSuppression(state As Integer) As Boolean
            Element.SetAttributeValue("suppressed", If(state = swComponentSuppressionState_e.swComponentSuppressed, "1", Nothing))
            Return True
        End Function
        ''' <summary>As GetModelDoc2.</summary>
        Public Function GetModelDoc() As ModelDoc2
            Return CType(GetModelDoc2(), ModelDoc2)
        End Function
    End Class
End Namespace
