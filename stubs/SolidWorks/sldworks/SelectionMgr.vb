' Stand-in for the SolidWorks API type SelectionMgr: only the members SWXHelper calls (see README.md).
Namespace SolidWorks.Interop.sldworks
    ''' <summary>The document's selection (ModelDoc.Selection), 1-based as in SolidWorks.</summary>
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
        ''' <summary>The selected entity's object: a Note, a View or an Annotation.</summary>
        Public Function GetSelectedObject6(Index As Integer, Mark As Integer) As Object
            If Index < 1 OrElse Index > Doc.Selection.Count Then Return Nothing
            Dim el = Doc.Selection(Index - 1)
            Dim drawing = CType(Doc, ModelDoc2)
            Select Case el.Name.LocalName
                Case "note" : Return New Note(drawing, el)
                Case "view" : Return New View(drawing, el)
            End Select
            If IsAnnotation(el) Then Return New Annotation(drawing, el)
            Return Nothing
        End Function
        Public Function CreateSelectData() As Object
            Return New SelectData
        End Function
        Public Function GetSelectedObjectCount() As Integer
            Return Doc.Selection.Count
        End Function
        ''' <summary>swSelectType_e of the selected entity: 15 note, 12 drawing view, 14 dimension.</summary>
        Public Function GetSelectedObjectType(Index As Integer) As Integer
            If Index < 1 OrElse Index > Doc.Selection.Count Then Return 0
            Select Case Doc.Selection(Index - 1).Name.LocalName
                Case "note" : Return 15
                Case "view" : Return 12
                Case "dimension" : Return 14
            End Select
            Return 0
        End Function
    End Class
End Namespace
