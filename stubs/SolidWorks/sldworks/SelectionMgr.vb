' Stand-in for the SolidWorks API type SelectionMgr: only the members SWXHelper calls (see README.md).
Namespace SolidWorks.Interop.sldworks
    Public Class SelectionMgr
        Friend ReadOnly Doc As ModelDoc

        Friend Sub New(doc As ModelDoc)
            Me.Doc = doc
        End Sub

        Public Function GetSelectedObjectCount2(Optional arg1 As Object = Nothing) As Object
            Throw New NotImplementedException("SelectionMgr.GetSelectedObjectCount2")
        End Function
        Public Function GetSelectedObjectType3(Optional arg1 As Object = Nothing, Optional arg2 As Object = Nothing) As Object
            Throw New NotImplementedException("SelectionMgr.GetSelectedObjectType3")
        End Function
        ''' <summary>The selected object at the 1-based index, or Nothing.</summary>
        Public Function GetSelectedObject6(Index As Integer, Mark As Integer) As Object
            Return If(Index >= 1 AndAlso Index <= Doc.Selection.Count, Doc.Selection(Index - 1), Nothing)
        End Function
        Public Function CreateSelectData() As Object
            Throw New NotImplementedException("SelectionMgr.CreateSelectData")
        End Function
        Public Function GetSelectedObjectCount() As Object
            Throw New NotImplementedException("SelectionMgr.GetSelectedObjectCount")
        End Function
        Public Function GetSelectedObjectType(Optional arg1 As Object = Nothing) As Object
            Throw New NotImplementedException("SelectionMgr.GetSelectedObjectType")
        End Function
    End Class
End Namespace
