' Stand-in for the SolidWorks API type CustomPropertyManager: only the members SWXHelper calls (see README.md).
Namespace SolidWorks.Interop.sldworks
    Public Class CustomPropertyManager
        ''' <summary>The element whose property children this manager edits: the document root
        ''' (file properties) or a configuration.</summary>
        Friend ReadOnly Owner As XElement

        Friend Sub New(owner As XElement)
            Me.Owner = owner
        End Sub

        Public Function Get2(Optional arg1 As Object = Nothing, Optional arg2 As Object = Nothing, Optional arg3 As Object = Nothing) As Object
            Throw New NotImplementedException("CustomPropertyManager.Get2")
        End Function
        Public Function Add3(Optional arg1 As Object = Nothing, Optional arg2 As Object = Nothing, Optional arg3 As Object = Nothing, Optional arg4 As Object = Nothing) As Object
            Throw New NotImplementedException("CustomPropertyManager.Add3")
        End Function
        Public Function Delete2(Optional arg1 As Object = Nothing) As Object
            Throw New NotImplementedException("CustomPropertyManager.Delete2")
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
        ''' <summary>The names of all properties; Nothing when there are none.</summary>
        Public Function GetNames() As Object
            Dim names = Owner.Elements("property").Select(Function(p) CStr(p.@name)).ToArray
            Return If(names.Length = 0, Nothing, names)
        End Function
        ''' <summary>The type (swCustomInfoType_e) of the property; 0 (unknown) when there is none.</summary>
        Public Function GetType2(FieldName As String) As Integer
            Dim p = FindProperty(Owner, FieldName)
            Return If(p Is Nothing, 0, CInt(p.@type))
        End Function
        ''' <summary>Adds a new property after the others: 1 when added, -1 when one of that name
        ''' exists, 0 when the name is empty.</summary>
        Public Function Add2(FieldName As String, FieldType As Integer, FieldValue As String) As Integer
            If String.IsNullOrEmpty(FieldName) Then Return 0
            If FindProperty(Owner, FieldName) IsNot Nothing Then Return -1
            Dim p = New XElement("property", New XAttribute("name", FieldName), New XAttribute("type", FieldType), New XAttribute("value", If(FieldValue, "")))
            Dim last = Owner.Elements("property").LastOrDefault
            If last Is Nothing Then Owner.AddFirst(p) Else last.AddAfterSelf(p)
            Return 1
        End Function
        ''' <summary>Removes the property; returns swCustomInfoDeleteResult_e: 0 done, 1 none of that name.</summary>
        Public Function [Delete](FieldName As String) As Integer
            Dim p = FindProperty(Owner, FieldName)
            If p Is Nothing Then Return swCustomInfoDeleteResult_e.swCustomInfoDeleteResult_NotPresent
            p.Remove()
            Return swCustomInfoDeleteResult_e.swCustomInfoDeleteResult_OK
        End Function
        Public Function IsCustomPropertyEditable(Optional arg1 As Object = Nothing, Optional arg2 As Object = Nothing) As Object
            Throw New NotImplementedException("CustomPropertyManager.IsCustomPropertyEditable")
        End Function
        Public Function Get3(Optional arg1 As Object = Nothing, Optional arg2 As Object = Nothing, Optional arg3 As Object = Nothing, Optional arg4 As Object = Nothing) As Object
            Throw New NotImplementedException("CustomPropertyManager.Get3")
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
