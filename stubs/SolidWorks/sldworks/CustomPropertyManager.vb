' Stand-in for the SolidWorks API type CustomPropertyManager: only the members SWXHelper calls (see README.md).
Namespace SolidWorks.Interop.sldworks
    Public Class CustomPropertyManager
        ''' <summary>The &lt;property&gt; elements of a document (file properties) or of a &lt;configuration&gt;.</summary>
        Friend ReadOnly Doc As ModelDoc2
        Friend ReadOnly Owner As XElement

        Friend Sub New(doc As ModelDoc2, owner As XElement)
            Me.Doc = doc
            Me.Owner = owner
        End Sub

        Private Function Find(name As String) As XElement
            Return Owner.Elements("property").FirstOrDefault(Function(p) String.Equals(p.@name, name, StringComparison.OrdinalIgnoreCase))
        End Function

        ''' <summary>The value as written and as evaluated (see ResolveValue); empty when there is none.</summary>
        Public Function Get2(fieldName As String, ByRef valOut As String, ByRef resolvedValOut As String) As Boolean
            Dim prop = Find(fieldName)
            valOut = If(prop Is Nothing, "", prop.@value)
            resolvedValOut = If(prop Is Nothing, "", ResolveValue(valOut))
            Return prop IsNot Nothing
        End Function

        ''' <summary>
        ''' Evaluates a value: $PRP:"Name" gives the file property Name; a value that is a whole
        ''' quoted link, "Name@Configuration@File.SLDPRT" (the configuration and file parts may be
        ''' left out), gives the global variable or dimension Name, in document units.
        ''' </summary>
        Friend Function ResolveValue(value As String) As String
            If value.StartsWith("$PRP:", StringComparison.OrdinalIgnoreCase) Then
                Dim prop = New CustomPropertyManager(Doc, Doc.Xml.Root).Find(value.Substring(5).Trim(""""c))
                Return If(prop Is Nothing, "", prop.@value)
            End If
            If value.Length < 2 OrElse Not value.StartsWith("""") OrElse Not value.EndsWith("""") Then Return value
            Dim parts = value.Trim(""""c).Split("@"c).ToList
            If parts.Count > 1 AndAlso String.Equals(parts.Last, Doc.GetTitle, StringComparison.OrdinalIgnoreCase) Then parts.RemoveAt(parts.Count - 1)
            If parts.Count > 1 AndAlso Doc.Xml.Root.Elements("configuration").Any(Function(c) c.@name = parts.Last) Then parts.RemoveAt(parts.Count - 1)
            Dim equations = CType(Doc.GetEquationMgr, EquationMgr)
            Dim variable = equations.GlobalVariable(String.Join("@", parts))
            If variable.HasValue Then Return variable.Value.ToString(Globalization.CultureInfo.InvariantCulture)
            Dim dimension = equations.FindDimension(String.Join("@", parts))
            If dimension Is Nothing Then Return value
            Dim unit = CInt(Doc.Extension.GetUserPreferenceInteger(swUserPreferenceIntegerValue_e.swUnitsLinear))
            Return Math.Round(Double.Parse(dimension.@value, Globalization.CultureInfo.InvariantCulture) / MetresPerLengthUnit(unit), 10).ToString(Globalization.CultureInfo.InvariantCulture)
        End Function

        ''' <summary>
        ''' Adds a property (swCustomPropertyAddOption_e: 0 only if new, 1 delete and add, 2 replace
        ''' the value); returns 0 when added or changed, 2 when it exists and only a new one was asked.
        ''' </summary>
        Public Function Add3(fieldName As String, fieldType As Integer, fieldValue As Object, overwriteExisting As Integer) As Integer
            Dim prop = Find(fieldName)
            If prop IsNot Nothing Then
                If overwriteExisting = 0 Then Return 2
                If overwriteExisting = swCustomPropertyAddOption_e.swCustomPropertyDeleteAndAdd Then
                    prop.Remove()
                Else
                    prop.SetAttributeValue("value", CStr(fieldValue))
                    Return 0
                End If
            End If
            Dim added As New XElement("property", New XAttribute("name", fieldName), New XAttribute("type", fieldType), New XAttribute("value", CStr(fieldValue)))
            Dim last = Owner.Elements("property").LastOrDefault
            If last Is Nothing Then Owner.AddFirst(added) Else last.AddAfterSelf(added)
            Return 0
        End Function

        ''' <summary>Returns swCustomInfoDeleteResult_e: OK, or NotPresent.</summary>
        Public Function Delete2(fieldName As String) As Integer
            Dim prop = Find(fieldName)
            If prop Is Nothing Then Return swCustomInfoDeleteResult_e.swCustomInfoDeleteResult_NotPresent
            prop.Remove()
            Return swCustomInfoDeleteResult_e.swCustomInfoDeleteResult_OK
        End Function
        Public Function Count() As Object
            Throw New NotImplementedException("CustomPropertyManager.Count")
        End Function
        Public Function GetAll3(Optional arg1 As Object = Nothing, Optional arg2 As Object = Nothing, Optional arg3 As Object = Nothing, Optional arg4 As Object = Nothing, Optional arg5 As Object = Nothing) As Object
            Throw New NotImplementedException("CustomPropertyManager.GetAll3")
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
