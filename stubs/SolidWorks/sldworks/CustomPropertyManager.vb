' Stand-in for the SolidWorks API type CustomPropertyManager: only the members SWXHelper calls (see README.md).
Namespace SolidWorks.Interop.sldworks
    Public Class CustomPropertyManager
        ''' <summary>The element whose &lt;property name type value&gt; children this manager
        ''' keeps: the document root (file properties) or a &lt;configuration&gt;.</summary>
        Friend ReadOnly Owner As XElement
        Friend ReadOnly Model As ModelDoc

        Friend Sub New(owner As XElement, model As ModelDoc)
            Me.Owner = owner
            Me.Model = model
        End Sub

        Friend Function Properties() As List(Of XElement)
            Return Owner.Elements("property").ToList
        End Function

        Friend Function Find(name As String) As XElement
            Return Properties.FirstOrDefault(Function(p) String.Equals(CStr(p.Attribute("name")), name, StringComparison.OrdinalIgnoreCase))
        End Function

        Public Function Get2(Optional arg1 As Object = Nothing, Optional arg2 As Object = Nothing, Optional arg3 As Object = Nothing) As Object
            Throw New NotImplementedException("CustomPropertyManager.Get2")
        End Function
        ''' <summary>Adds a property, as swCustomPropertyAddOption_e says for an existing one:
        ''' 0 keep it, 1 delete and add anew, 2 replace its value (its type must match).
        ''' Returns swCustomInfoAddResult_e: 0 added or changed, 1 failed, 2 type mismatch.</summary>
        Public Function Add3(FieldName As String, FieldType As Integer, FieldValue As String, OverwriteExisting As Integer) As Integer
            Dim existing = Find(FieldName)
            If existing IsNot Nothing Then
                Select Case OverwriteExisting
                    Case swCustomPropertyAddOption_e.swCustomPropertyReplaceValue
                        If CInt(existing.Attribute("type")) <> FieldType Then Return 2
                        existing.SetAttributeValue("value", FieldValue)
                        Return 0
                    Case swCustomPropertyAddOption_e.swCustomPropertyDeleteAndAdd
                        existing.Remove()
                    Case Else
                        Return 1
                End Select
            End If
            Owner.Add(New XElement("property", New XAttribute("name", FieldName), New XAttribute("type", FieldType), New XAttribute("value", FieldValue)))
            Return 0
        End Function
        ''' <summary>Returns swCustomInfoDeleteResult_e: 0 deleted, 1 not present.</summary>
        Public Function Delete2(FieldName As String) As Integer
            Dim existing = Find(FieldName)
            If existing Is Nothing Then Return 1
            existing.Remove()
            Return 0
        End Function
        Public Function Count() As Integer
            Return Properties.Count
        End Function
        ''' <summary>Names, types (swCustomInfoType_e), values as written, resolved values ($PRP:
        ''' links read) and links to the parent part (always 0 here); returns the count. With no
        ''' properties the arrays stay as they were, as in SolidWorks.</summary>
        Public Function GetAll3(ByRef PropNames As Object, ByRef PropTypes As Object, ByRef PropValues As Object, ByRef Resolved As Object, ByRef PropLink As Object) As Integer
            Dim props = Properties()
            If props.Count = 0 Then Return 0
            PropNames = props.Select(Function(p) CStr(p.Attribute("name"))).ToArray
            PropTypes = props.Select(Function(p) CInt(p.Attribute("type"))).ToArray
            PropValues = props.Select(Function(p) CStr(p.Attribute("value"))).ToArray
            Resolved = props.Select(Function(p) ResolveLinks(Model, CStr(p.Attribute("value")))).ToArray
            PropLink = props.Select(Function(p) 0).ToArray
            Return props.Count
        End Function
        Public Function GetNames() As Object
            Throw New NotImplementedException("CustomPropertyManager.GetNames")
        End Function
        Public Function GetType2(Optional arg1 As Object = Nothing) As Object
            Throw New NotImplementedException("CustomPropertyManager.GetType2")
        End Function
        Public Function Add2(Optional arg1 As Object = Nothing, Optional arg2 As Object = Nothing, Optional arg3 As Object = Nothing) As Object
            Throw New NotImplementedException("CustomPropertyManager.Add2")
        End Function
        Public Function [Delete](Optional arg1 As Object = Nothing) As Object
            Throw New NotImplementedException("CustomPropertyManager.[Delete]")
        End Function
        Public Function IsCustomPropertyEditable(Optional arg1 As Object = Nothing, Optional arg2 As Object = Nothing) As Object
            Throw New NotImplementedException("CustomPropertyManager.IsCustomPropertyEditable")
        End Function
        Public Function Get3(Optional arg1 As Object = Nothing, Optional arg2 As Object = Nothing, Optional arg3 As Object = Nothing, Optional arg4 As Object = Nothing) As Object
            Throw New NotImplementedException("CustomPropertyManager.Get3")
        End Function
        ''' <summary>Sets the value of an existing property. Returns swCustomInfoSetResult_e:
        ''' 0 set, 1 not present.</summary>
        Public Function Set2(FieldName As String, FieldValue As String) As Integer
            Dim existing = Find(FieldName)
            If existing Is Nothing Then Return 1
            existing.SetAttributeValue("value", FieldValue)
            Return 0
        End Function
        ''' <summary>The value as written (obsolete API); "" when there is no such property.</summary>
        Public Function [Get](FieldName As String) As String
            Dim existing = Find(FieldName)
            Return If(existing Is Nothing, "", CStr(existing.Attribute("value")))
        End Function
        Public Function GetAll2(Optional arg1 As Object = Nothing, Optional arg2 As Object = Nothing, Optional arg3 As Object = Nothing, Optional arg4 As Object = Nothing) As Object
            Throw New NotImplementedException("CustomPropertyManager.GetAll2")
        End Function
    End Class
End Namespace
