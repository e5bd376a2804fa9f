' Stand-in for the SolidWorks API type AssemblyDoc: only the members SWXHelper calls (see README.md).
Namespace SolidWorks.Interop.sldworks
    Public Class AssemblyDoc
        Inherits ModelDoc2
        Public Delegate Sub DAssemblyDocEvents_NewSelectionNotifyEventHandler()
        Public Event NewSelectionNotify As DAssemblyDocEvents_NewSelectionNotifyEventHandler
        Public Function ResolveAllLightWeightComponents(Optional arg1 As Object = Nothing) As Object
            Throw New NotImplementedException("AssemblyDoc.ResolveAllLightWeightComponents")
        End Function
        Public Function GetComponents(Optional arg1 As Object = Nothing) As Object
            Throw New NotImplementedException("AssemblyDoc.GetComponents")
        End Function
    End Class
End Namespace
