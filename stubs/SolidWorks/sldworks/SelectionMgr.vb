' Stand-in for the SolidWorks API type SelectionMgr: only the members SWXHelper calls (see README.md).
Namespace SolidWorks.Interop.sldworks
    Public Class SelectionMgr
        Public Function GetSelectedObjectCount2(Optional arg1 As Object = Nothing) As Object
            Throw New NotImplementedException("SelectionMgr.GetSelectedObjectCount2")
        End Function
        Public Function GetSelectedObjectType3(Optional arg1 As Object = Nothing, Optional arg2 As Object = Nothing) As Object
            Throw New NotImplementedException("SelectionMgr.GetSelectedObjectType3")
        End Function
        Public Function GetSelectedObject6(Optional arg1 As Object = Nothing, Optional arg2 As Object = Nothing) As Object
            Throw New NotImplementedException("SelectionMgr.GetSelectedObject6")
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
