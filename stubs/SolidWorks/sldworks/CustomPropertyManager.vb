' Stand-in for the SolidWorks API type CustomPropertyManager: only the members SWXHelper calls (see README.md).
Namespace SolidWorks.Interop.sldworks
    Public Class CustomPropertyManager
        Public Function Get2(Optional arg1 As Object = Nothing, Optional arg2 As Object = Nothing, Optional arg3 As Object = Nothing) As Object
            Throw New NotImplementedException("CustomPropertyManager.Get2")
        End Function
        ''' <summary>The &lt;property name type value&gt; elements of the document (configuration
        ''' "") or of its &lt;configuration name&gt;.</summary>
        Friend Sub New(doc As ModelDoc2, configuration As String)
            Me.Doc = doc
            Me.Configuration = If(configuration, "")
        End Sub
        Friend ReadOnly Doc As ModelDoc2
        Friend ReadOnly Configuration As String
        Friend Function Owner() As XElement
            If Configuration = "" Then Return Doc.Xml.Root
            Return Doc.Xml.Root.Elements("configuration").FirstOrDefault(Function(c) CStr(c.Attribute("name")) = Configuration)
        End Function
        Friend Function Find(name As String) As XElement
            Dim o = Owner()
            If o Is Nothing Then Return Nothing
            Return o.Elements("property").FirstOrDefault(Function(p) String.Equals(CStr(p.Attribute("name")), name, StringComparison.OrdinalIgnoreCase))
        End Function

        ''' <summary>Adds a property; options (swCustomPropertyAddOption_e): 0 only if new, 1 delete
        ''' and add, 2 replace the value. Returns swCustomInfoAddResult_e: 0 added or changed, 1
        ''' failed, 2 exists already.</summary>
        Public Function Add3(Optional fieldName As String = "", Optional fieldType As Integer = 30, Optional fieldValue As String = "", Optional overwriteExisting As Integer = 0) As Integer
            Dim o = Owner()
            If o Is Nothing Then Return 1
            Dim existing = Find(fieldName)
            If existing IsNot Nothing Then
                If overwriteExisting = 0 Then Return 2
                existing.Remove()
            End If
            o.Add(New XElement("property", New XAttribute("name", fieldName), New XAttribute("type", fieldType), New XAttribute("value", If(fieldValue, ""))))
            Return 0
        End Function
        ''' <summary>Returns swCustomInfoDeleteResult_e: 0 deleted, 1 not present.</summary>
        Public Function Delete2(Optional fieldName As String = "") As Integer
            Dim existing = Find(fieldName)
            If existing Is Nothing Then Return 1
            existing.Remove()
            Return 0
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
        ''' <summary>The property's value as written ("" when there is none).</summary>
        Public Function [Get](Optional fieldName As String = "") As String
            Dim existing = Find(fieldName)
            Return If(existing Is Nothing, "", CStr(existing.Attribute("value")))
        End Function
        Public Function GetAll2(Optional arg1 As Object = Nothing, Optional arg2 As Object = Nothing, Optional arg3 As Object = Nothing, Optional arg4 As Object = Nothing) As Object
            Throw New NotImplementedException("CustomPropertyManager.GetAll2")
        End Function
    End Class
End Namespace
