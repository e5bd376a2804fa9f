' Stand-in for the SolidWorks API type PartDoc: only the members SWXHelper calls (see README.md).
Namespace SolidWorks.Interop.sldworks
    Public Class PartDoc
        Inherits ModelDoc2
        Public Delegate Sub DPartDocEvents_NewSelectionNotifyEventHandler()
        Public Event NewSelectionNotify As DPartDocEvents_NewSelectionNotifyEventHandler
        Friend Overrides Sub OnNewSelection()
            RaiseEvent NewSelectionNotify()
        End Sub
        Public Function InsertPart2(Optional arg1 As Object = Nothing, Optional arg2 As Object = Nothing) As Object
            Throw New NotImplementedException("PartDoc.InsertPart2")
        End Function
        Public Function CreateFeatureFromBody3(Optional arg1 As Object = Nothing, Optional arg2 As Object = Nothing, Optional arg3 As Object = Nothing) As Object
            Throw New NotImplementedException("PartDoc.CreateFeatureFromBody3")
        End Function
    End Class
End Namespace
