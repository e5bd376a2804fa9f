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
        ''' <summary>The swSelectType_e of the 1-based index-th selected object: 14 dimension, 15
        ''' note, 12 drawing view; 0 when there is none.</summary>
        Public Function GetSelectedObjectType3(index As Integer, mark As Integer) As Integer
            If index < 1 OrElse index > Doc.Selection.Count Then Return 0
            Dim selected = Doc.Selection(index - 1)
            If TypeOf selected Is DisplayDimension Then Return swSelectType_e.swSelDIMENSIONS
            Select Case TryCast(selected, XElement)?.Name.LocalName
                Case "note" : Return 15
                Case "view" : Return 12
                Case "dimension" : Return 14
            End Select
            Throw New NotImplementedException("SelectionMgr.GetSelectedObjectType3 of " & selected.GetType.Name)
        End Function
        ''' <summary>The selected object; a selected element as its Note, View or Annotation.</summary>
        Public Function GetSelectedObject6(index As Integer, mark As Integer) As Object
            If index < 1 OrElse index > Doc.Selection.Count Then Return Nothing
            Dim el = TryCast(Doc.Selection(index - 1), XElement)
            If el Is Nothing Then Return Doc.Selection(index - 1)
            Dim drawing = CType(Doc, ModelDoc2)
            Select Case el.Name.LocalName
                Case "note" : Return New Note(drawing, el)
                Case "view" : Return New View(drawing, el)
            End Select
            If IsAnnotation(el) Then Return New Annotation(drawing, el)
            Return el
        End Function
        Public Function CreateSelectData() As Object
            Return New SelectData
        End Function
        Public Function GetSelectedObjectCount() As Integer
            Return Doc.Selection.Count
        End Function
        Public Function GetSelectedObjectType(Index As Integer) As Integer
            Return GetSelectedObjectType3(Index, -1)
        End Function
    End Class
End Namespace
