' Stand-in for the SolidWorks API type CustomPropertyManager: only the members SWXHelper calls (see README.md).
Namespace SolidWorks.Interop.sldworks
    Public Class CustomPropertyManager
        ''' <summary>The element whose property children this manager edits: the document root
        ''' (file properties), a configuration or a cut-list feature.</summary>
        Friend ReadOnly Owner As XElement

        Friend Sub New(owner As XElement)
            Me.Owner = owner
        End Sub

        Public Function Get2(Optional arg1 As Object = Nothing, Optional arg2 As Object = Nothing, Optional arg3 As Object = Nothing) As Object
            Throw New NotImplementedException("CustomPropertyManager.Get2")
        End Function
        ''' <summary>
        ''' Adds the property, or per OverwriteExisting (swCustomPropertyAddOption_e: 0 only if new,
        ''' 1 delete and add, 2 replace the value) changes one of that name. Returns
        ''' swCustomInfoAddResult_e: 0 added or changed, 1 failed, 2 type differs from the existing.
        ''' </summary>
        Public Function Add3(FieldName As String, FieldType As Integer, FieldValue As String, OverwriteExisting As Integer) As Integer
            If String.IsNullOrEmpty(FieldName) Then Return 1
            Dim existing = FindProperty(Owner, FieldName)
            If existing IsNot Nothing Then
                Select Case OverwriteExisting
                    Case 2
                        If CInt(existing.@type) <> FieldType Then Return 2
                        existing.SetAttributeValue("value", FieldValue)
                        Return 0
                    Case 1 : existing.Remove()
                    Case Else : Return 1
                End Select
            End If
            Dim p = New XElement("property", New XAttribute("name", FieldName), New XAttribute("type", FieldType), New XAttribute("value", If(FieldValue, "")))
            Dim last = Owner.Elements("property").LastOrDefault
            If last Is Nothing Then Owner.AddFirst(p) Else last.AddAfterSelf(p)
            Return 0
        End Function
        ''' <summary>Removes the property; returns 0 when done, 1 when there is none of that name.</summary>
        Public Function Delete2(FieldName As String) As Integer
            Dim p = FindProperty(Owner, FieldName)
            If p Is Nothing Then Return 1
            p.Remove()
            Return 0
        End Function
        Public Function Count() As Integer
            Return Owner.Elements("property").Count
        End Function
        ''' <summary>
        ''' Names, types (swCustomInfoType_e), values, resolved values and link flags (1 if linked
        ''' to a parent part: never here) of all properties; the arrays are Nothing when there are
        ''' none. Returns the count.
        ''' </summary>
        Public Function GetAll3(ByRef PropNames As Object, ByRef PropTypes As Object, ByRef PropValues As Object, ByRef Resolved As Object, ByRef PropLink As Object) As Integer
            Dim props = Owner.Elements("property").ToList
            If props.Count = 0 Then
                PropNames = Nothing : PropTypes = Nothing : PropValues = Nothing : Resolved = Nothing : PropLink = Nothing
                Return 0
            End If
            PropNames = props.Select(Function(p) CStr(p.@name)).ToArray
            PropTypes = props.Select(Function(p) CInt(p.@type)).ToArray
            PropValues = props.Select(Function(p) CStr(p.@value)).ToArray
            Resolved = props.Select(Function(p) ResolveLinks(Owner, CStr(p.@value))).ToArray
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
        ''' <summary>
        ''' As documented: False (0) if the property is editable, True (1) if not. A property that a
        ''' feature writes (attribute source, e.g. the bounding box's) is not editable.
        ''' </summary>
        Public Function IsCustomPropertyEditable(PropertyName As String, ConfigurationName As String) As Boolean
            Dim p = FindProperty(Owner, PropertyName)
            Return p IsNot Nothing AndAlso p.Attribute("source") IsNot Nothing
        End Function
        ''' <summary>The value and resolved value ($PRP links followed); False when there is no such property.</summary>
        Public Function Get3(FieldName As String, UseCached As Boolean, ByRef ValOut As String, ByRef ResolvedValOut As String) As Boolean
            Dim p = FindProperty(Owner, FieldName)
            ValOut = If(p Is Nothing, "", CStr(p.@value))
            ResolvedValOut = If(p Is Nothing, "", ResolveLinks(Owner, ValOut))
            Return p IsNot Nothing
        End Function
        Public Function Set2(Optional arg1 As Object = Nothing, Optional arg2 As Object = Nothing) As Object
            Throw New NotImplementedException("CustomPropertyManager.Set2")
        End Function
        Public Function [Get](Optional arg1 As Object = Nothing) As Object
            Throw New NotImplementedException("CustomPropertyManager.[Get]")
        End Function
        Public Function GetAll2(Optional arg1 As Object = Nothing, Optional arg2 As Object = Nothing, Optional arg3 As Object = Nothing, Optional arg4 As Object = Nothing) As Object
            Throw New NotImplementedException("CustomPropertyManager.GetAll2")
        End Function
    End Class
End Namespace
