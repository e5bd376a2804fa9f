' Stand-in for the SolidWorks API type CustomPropertyManager: only the members SWXHelper calls (see README.md).
Namespace SolidWorks.Interop.sldworks
    Public Class CustomPropertyManager
        Inherits DocumentElement
        ''' <summary>The element whose property children this manager edits: the document root
        ''' (file properties), a configuration or a cut-list feature; and its document.</summary>
        Friend Sub New(doc As ModelDoc2, owner As XElement)
            MyBase.New(doc, owner)
        End Sub

        ''' <summary>The value as written and as evaluated (see ResolveValue); False when there is none.</summary>
        Public Function Get2(FieldName As String, ByRef ValOut As String, ByRef ResolvedValOut As String) As Boolean
            Return Get3(FieldName, False, ValOut, ResolvedValOut)
        End Function

        ''' <summary>
        ''' Evaluates a value: its $PRP: and cut-list links (ResolveLinks); then a value that is a whole
        ''' quoted link, "Name@Configuration@File.SLDPRT" (the configuration and file parts may be
        ''' left out), gives the global variable or dimension Name, in document units.
        ''' </summary>
        Friend Function ResolveValue(value As String) As String
            value = ResolveLinks(Element, value)
            If value.Length < 2 OrElse Not value.StartsWith("""") OrElse Not value.EndsWith("""") Then Return value
            Dim parts = value.Trim(""""c).Split("@"c).ToList
            If parts.Count > 1 AndAlso String.Equals(parts.Last, Doc.GetTitle, StringComparison.OrdinalIgnoreCase) Then parts.RemoveAt(parts.Count - 1)
            If parts.Count > 1 AndAlso Doc.ConfigurationElement(parts.Last) IsNot Nothing Then parts.RemoveAt(parts.Count - 1)
            Dim equations = CType(Doc.GetEquationMgr, EquationMgr)
            Dim variable = equations.GlobalVariable(String.Join("@", parts))
            If variable.HasValue Then Return variable.Value.ToString(Globalization.CultureInfo.InvariantCulture)
            Dim dimension = equations.FindDimension(String.Join("@", parts))
            If dimension Is Nothing Then Return value
            Dim unit = CInt(Doc.Extension.GetUserPreferenceInteger(swUserPreferenceIntegerValue_e.swUnitsLinear))
            Return Math.Round(Double.Parse(dimension.@value, Globalization.CultureInfo.InvariantCulture) / MetresPerLengthUnit(unit), 10).ToString(Globalization.CultureInfo.InvariantCulture)
        End Function

        ''' <summary>
        ''' Adds the property, or per OverwriteExisting (swCustomPropertyAddOption_e: 0 only if new,
        ''' 1 delete and add, 2 replace the value) changes one of that name. Returns
        ''' swCustomInfoAddResult_e: 0 added or changed, 1 failed, 2 type differs from the existing.
        ''' </summary>
        Public Function Add3(FieldName As String, FieldType As Integer, FieldValue As Object, OverwriteExisting As Integer) As Integer
            If String.IsNullOrEmpty(FieldName) Then Return 1
            Dim existing = FindProperty(Element, FieldName)
            If existing IsNot Nothing Then
                Select Case OverwriteExisting
                    Case swCustomPropertyAddOption_e.swCustomPropertyReplaceValue
                        If CInt(existing.@type) <> FieldType Then Return 2
                        existing.SetAttributeValue("value", CStr(FieldValue))
                        Return 0
                    Case swCustomPropertyAddOption_e.swCustomPropertyDeleteAndAdd : existing.Remove()
                    Case Else : Return 1
                End Select
            End If
            Append(FieldName, FieldType, CStr(FieldValue))
            Return 0
        End Function
        ''' <summary>A new property after the others.</summary>
        Private Sub Append(name As String, type As Integer, value As String)
            Dim p = New XElement("property", New XAttribute("name", name), New XAttribute("type", type), New XAttribute("value", If(value, "")))
            Dim last = Element.Elements("property").LastOrDefault
            If last Is Nothing Then Element.AddFirst(p) Else last.AddAfterSelf(p)
        End Sub
        ''' <summary>Returns swCustomInfoDeleteResult_e: OK, or NotPresent.</summary>
        Public Function Delete2(FieldName As String) As Integer
            Dim p = FindProperty(Element, FieldName)
            If p Is Nothing Then Return swCustomInfoDeleteResult_e.swCustomInfoDeleteResult_NotPresent
            p.Remove()
            Return swCustomInfoDeleteResult_e.swCustomInfoDeleteResult_OK
        End Function
        Public Function Count() As Integer
            Return Element.Elements("property").Count
        End Function
        ''' <summary>
        ''' Names, types (swCustomInfoType_e), values, resolved values and link flags (1 if linked
        ''' to a parent part: never here) of all properties; the arrays are Nothing when there are
        ''' none. Returns the count.
        ''' </summary>
        Public Function GetAll3(ByRef PropNames As Object, ByRef PropTypes As Object, ByRef PropValues As Object, ByRef Resolved As Object, ByRef PropLink As Object) As Integer
            Dim props = Element.Elements("property").ToList
            If props.Count = 0 Then
                PropNames = Nothing : PropTypes = Nothing : PropValues = Nothing : Resolved = Nothing : PropLink = Nothing
                Return 0
            End If
            PropNames = props.Select(Function(p) CStr(p.@name)).ToArray
            PropTypes = props.Select(Function(p) CInt(p.@type)).ToArray
            PropValues = props.Select(Function(p) CStr(p.@value)).ToArray
            Resolved = props.Select(Function(p) ResolveValue(CStr(p.@value))).ToArray
            PropLink = props.Select(Function(p) 0).ToArray
            Return props.Count
        End Function
        ''' <summary>The names of all properties; Nothing when there are none.</summary>
        Public Function GetNames() As Object
            Dim names = Element.Elements("property").Select(Function(p) CStr(p.@name)).ToArray
            Return If(names.Length = 0, Nothing, names)
        End Function
        ''' <summary>The type (swCustomInfoType_e) of the property; 0 (unknown) when there is none.</summary>
        Public Function GetType2(FieldName As String) As Integer
            Dim p = FindProperty(Element, FieldName)
            Return If(p Is Nothing, 0, CInt(p.@type))
        End Function
        ''' <summary>Adds a new property after the others: 1 when added, -1 when one of that name
        ''' exists, 0 when the name is empty.</summary>
        Public Function Add2(FieldName As String, FieldType As Integer, FieldValue As String) As Integer
            If String.IsNullOrEmpty(FieldName) Then Return 0
            If FindProperty(Element, FieldName) IsNot Nothing Then Return -1
            Append(FieldName, FieldType, FieldValue)
            Return 1
        End Function
        ''' <summary>As Delete2.</summary>
        Public Function [Delete](FieldName As String) As Integer
            Return Delete2(FieldName)
        End Function
        ''' <summary>
        ''' As documented: False (0) if the property is editable, True (1) if not. A property that a
        ''' feature writes (attribute source, e.g. the bounding box's) is not editable.
        ''' </summary>
        Public Function IsCustomPropertyEditable(PropertyName As String, ConfigurationName As String) As Boolean
            Dim p = FindProperty(Element, PropertyName)
            Return p IsNot Nothing AndAlso p.Attribute("source") IsNot Nothing
        End Function
        ''' <summary>The value and resolved value (see ResolveValue); False when there is no such property.</summary>
        Public Function Get3(FieldName As String, UseCached As Boolean, ByRef ValOut As String, ByRef ResolvedValOut As String) As Boolean
            Dim p = FindProperty(Element, FieldName)
            ValOut = If(p Is Nothing, "", CStr(p.@value))
            ResolvedValOut = If(p Is Nothing, "", ResolveValue(ValOut))
            Return p IsNot Nothing
        End Function
        ''' <summary>Sets the value of an existing property. Returns swCustomInfoSetResult_e:
        ''' 0 set, 1 not present.</summary>
        Public Function Set2(FieldName As String, FieldValue As String) As Integer
            Dim p = FindProperty(Element, FieldName)
            If p Is Nothing Then Return 1
            p.SetAttributeValue("value", FieldValue)
            Return 0
        End Function
        ''' <summary>The property's value as written ("" when there is none).</summary>
        Public Function [Get](FieldName As String) As String
            Return If(CStr(FindProperty(Element, FieldName)?.@value), "")
        End Function
        ''' <summary>As GetAll3, without the link flags.</summary>
        Public Function GetAll2(ByRef PropNames As Object, ByRef PropTypes As Object, ByRef PropValues As Object, ByRef Resolved As Object) As Integer
            Dim links As Object = Nothing
            Return GetAll3(PropNames, PropTypes, PropValues, Resolved, links)
        End Function
    End Class
End Namespace
