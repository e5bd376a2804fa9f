' Stand-in for the SolidWorks API type ModelDocExtension: only the members SWXHelper calls (see README.md).
Namespace SolidWorks.Interop.sldworks
    Public Class ModelDocExtension
        Friend ReadOnly Doc As ModelDoc2

        Friend Sub New(doc As ModelDoc2)
            Me.Doc = doc
        End Sub

        Public Function GetObjectId(Optional arg1 As Object = Nothing) As Object
            Throw New NotImplementedException("ModelDocExtension.GetObjectId")
        End Function
        ''' <summary>As ModelDoc2.SaveAs4; a PDF of a drawing exports the sheets ExportData names.</summary>
        Public Function SaveAs(Name As String, Version As Integer, Options As Integer, ExportData As Object, ByRef Errors As Integer, ByRef Warnings As Integer) As Boolean
            Errors = 0
            Warnings = 0
            Return Doc.SaveTo(Name, Options, ExportData)
        End Function
        ''' <summary>
        ''' Selects an entity by its name and type (swSelectType_e name): "NOTE" (name@owner, the
        ''' owner a view, the sheet or the sheet format of the active sheet), "DRAWINGVIEW" (a view
        ''' of the active sheet). Without Append the selection is cleared first.
        ''' </summary>
        Public Function SelectByID2(Name As String, Type As String, X As Double, Y As Double, Z As Double, Append As Boolean, Mark As Integer, Callout As Object, SelectOption As Integer) As Boolean
            If Not Append Then Doc.Selection.Clear()
            Dim sheet = Doc.ActiveSheetElement()
            Dim found As XElement = Nothing
            Select Case Type.ToUpperInvariant
                Case "NOTE"
                    Dim at = Name.LastIndexOf("@"c)
                    If sheet IsNot Nothing AndAlso at > 0 Then
                        Dim owners = {sheet}.Concat(sheet.Elements("view")).Concat(sheet.Elements("format"))
                        Dim owner = owners.FirstOrDefault(Function(o) String.Equals(CStr(o.Attribute("name")), Name.Substring(at + 1), StringComparison.OrdinalIgnoreCase))
                        found = owner?.Elements("note").FirstOrDefault(Function(n) CStr(n.Attribute("name")) = Name.Substring(0, at))
                    End If
                Case "DRAWINGVIEW"
                    found = sheet?.Elements("view").FirstOrDefault(Function(v) String.Equals(CStr(v.Attribute("name")), Name, StringComparison.OrdinalIgnoreCase))
            End Select
            If found Is Nothing Then Return False
            If Not Doc.Selection.Contains(found) Then Doc.Selection.Add(found)
            Return True
        End Function
        ''' <summary>The custom properties of a configuration, or of the file for "".</summary>
        Public Function CustomPropertyManager(ConfigName As String) As CustomPropertyManager
            Return New CustomPropertyManager(Doc, ConfigName)
        End Function
        Public Function GetPrintSpecification() As Object
            Throw New NotImplementedException("ModelDocExtension.GetPrintSpecification")
        End Function
        Public Property UsePageSetup As Object
        Public Function PrintOut3(Optional arg1 As Object = Nothing, Optional arg2 As Object = Nothing, Optional arg3 As Object = Nothing, Optional arg4 As Object = Nothing, Optional arg5 As Object = Nothing, Optional arg6 As Object = Nothing) As Object
            Throw New NotImplementedException("ModelDocExtension.PrintOut3")
        End Function
        Public Function GetUserPreferenceInteger(Optional arg1 As Object = Nothing, Optional arg2 As Object = Nothing) As Object
            Throw New NotImplementedException("ModelDocExtension.GetUserPreferenceInteger")
        End Function
    End Class
End Namespace
