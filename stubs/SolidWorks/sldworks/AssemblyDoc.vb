' Stand-in for the SolidWorks API type AssemblyDoc: only the members SWXHelper calls (see README.md).
Namespace SolidWorks.Interop.sldworks
    Public Class AssemblyDoc
        Inherits ModelDoc2
        Public Delegate Sub DAssemblyDocEvents_NewSelectionNotifyEventHandler()
        Public Event NewSelectionNotify As DAssemblyDocEvents_NewSelectionNotifyEventHandler
        Friend Overrides Sub OnNewSelection()
            RaiseEvent NewSelectionNotify()
        End Sub
        Public Function ResolveAllLightWeightComponents(Optional arg1 As Object = Nothing) As Object
            Throw New NotImplementedException("AssemblyDoc.ResolveAllLightWeightComponents")
        End Function
        ''' <summary>The top-level components, or with toplevelOnly False those of every level below too.</summary>
        Public Function GetComponents(toplevelOnly As Boolean) As Object
            Dim found As New List(Of Object)
            Dim walk As Action(Of Object()) = Nothing
            walk = Sub(level)
                    For Each comp As Component2 In level
                        found.Add(comp)
                        If Not toplevelOnly Then walk(CType(comp.GetChildren, Object()))
                    Next
                End Sub
            walk(Component2.Components(Me, ""))
            Return found.ToArray
        End Function

        ''' <summary>Lets the components of one file refer to another, by name alone when it lies in
        ''' the assembly's folder.</summary>
        Friend Sub ReplaceComponentFile(oldPath As String, newPath As String)
            Dim sameFolder = String.Equals(Path.GetDirectoryName(NativePath(newPath)), Path.GetDirectoryName(NativePath(PathName)), StringComparison.OrdinalIgnoreCase)
            For Each comp As Component2 In Component2.Components(Me, "")
                If String.Equals(comp.GetPathName, oldPath, StringComparison.OrdinalIgnoreCase) Then
                    comp.Element.SetAttributeValue("file", If(sameFolder, Path.GetFileName(NativePath(newPath)), newPath))
                End If
            Next
        End Sub
    End Class
End Namespace
