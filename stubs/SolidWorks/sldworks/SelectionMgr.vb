' Stand-in for the SolidWorks API type SelectionMgr: only the members SWXHelper calls (see README.md).
Namespace SolidWorks.Interop.sldworks
    Public Class SelectionMgr
        ''' <summary>The selection of a document (ModelDoc.Selection); the stand-in keeps no marks.</summary>
        Friend ReadOnly Doc As ModelDoc

        Friend Sub New(doc As ModelDoc)
            Me.Doc = doc
        End Sub

        Public Function GetSelectedObjectCount2(mark As Integer) As Integer
            Return Doc.Selection.Count
        End Function
        ''' <summary>The swSelectType_e of the 1-based index-th selected object; 0 when there is none.</summary>
        Public Function GetSelectedObjectType3(index As Integer, mark As Integer) As Integer
            If index < 1 OrElse index > Doc.Selection.Count Then Return 0
            If TypeOf Doc.Selection(index - 1) Is DisplayDimension Then Return swSelectType_e.swSelDIMENSIONS
            Throw New NotImplementedException("SelectionMgr.GetSelectedObjectType3 of " & Doc.Selection(index - 1).GetType.Name)
        End Function
        Public Function GetSelectedObject6(index As Integer, mark As Integer) As Object
            If index < 1 OrElse index > Doc.Selection.Count Then Return Nothing
            Return Doc.Selection(index - 1)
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
