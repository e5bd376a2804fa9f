' Stand-in for the SolidWorks API type AssemblyDoc: only the members SWXHelper calls (see README.md).
Namespace SolidWorks.Interop.sldworks
    Public Class AssemblyDoc
        Inherits ModelDoc2
        Public Delegate Sub DAssemblyDocEvents_NewSelectionNotifyEventHandler()
        Public Event NewSelectionNotify As DAssemblyDocEvents_NewSelectionNotifyEventHandler
        Public Function ResolveAllLightWeightComponents(Optional arg1 As Object = Nothing) As Object
            Throw New NotImplementedException("AssemblyDoc.ResolveAllLightWeightComponents")
        End Function
        ''' <summary>The components, the &lt;component name=".." file=".." configuration=".."/&gt;
        ''' elements of the assembly; all levels, those of the sub-assemblies' files after each
        ''' sub-assembly, unless ToplevelOnly.</summary>
        Public Function GetComponents(ToplevelOnly As Boolean) As Object
            Dim list As New List(Of Object)
            For Each element In Xml.Root.Elements("component")
                Dim component As New Component2(element, Me)
                list.Add(component)
                Dim subAssembly = TryCast(component.GetModelDoc2, AssemblyDoc)
                If Not ToplevelOnly AndAlso subAssembly IsNot Nothing Then list.AddRange(subAssembly.GetComponents(False))
            Next
            Return list.ToArray
        End Function

        ''' <summary>The full path of a component's file; its attribute file is relative to the
        ''' assembly's folder or a full path.</summary>
        Friend Function ComponentPath(component As XElement) As String
            Dim folder = Path.GetDirectoryName(NativePath(PathName))
            Return WindowsPath(Path.GetFullPath(Path.Combine(folder, NativePath(CStr(component.Attribute("file"))))))
        End Function

        ''' <summary>Lets the components of one file refer to another, by name alone when it lies in
        ''' the assembly's folder.</summary>
        Friend Sub ReplaceComponentFile(oldPath As String, newPath As String)
            Dim sameFolder = String.Equals(Path.GetDirectoryName(NativePath(newPath)), Path.GetDirectoryName(NativePath(PathName)), StringComparison.OrdinalIgnoreCase)
            For Each element In Xml.Root.Elements("component")
                If String.Equals(ComponentPath(element), oldPath, StringComparison.OrdinalIgnoreCase) Then
                    element.SetAttributeValue("file", If(sameFolder, Path.GetFileName(NativePath(newPath)), newPath))
                End If
            Next
        End Sub
    End Class
End Namespace
