' Stand-in for the SolidWorks API type CustomPropertyManager: only the members SWXHelper calls (see README.md).
Namespace SolidWorks.Interop.sldworks
    ''' <summary>The &lt;property name= type= value=&gt; elements of a configuration, or of the file.</summary>
    Public Class CustomPropertyManager
        Friend ReadOnly Doc As ModelDoc2
        Friend ReadOnly ConfigName As String

        Friend Sub New(doc As ModelDoc2, configName As String)
            Me.Doc = doc
            Me.ConfigName = If(configName, "")
        End Sub

        Private Function Properties() As List(Of XElement)
            Dim owner = Doc.Xml.Root
            If ConfigName <> "" Then owner = Doc.Xml.Root.Elements("configuration").FirstOrDefault(Function(c) CStr(c.Attribute("name")) = ConfigName)
            If owner Is Nothing Then Return New List(Of XElement)
            Return owner.Elements("property").ToList
        End Function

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
            Return Properties.Count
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
        ''' <summary>Names, types (swCustomInfoType_e), values and resolved values; returns the count.
        ''' With no properties the arrays stay Nothing.</summary>
        Public Function GetAll2(ByRef PropNames As Object, ByRef PropTypes As Object, ByRef PropValues As Object, ByRef Resolved As Object) As Integer
            Dim props = Properties()
            If props.Count = 0 Then Return 0
            PropNames = props.Select(Function(p) CStr(p.Attribute("name"))).ToArray
            PropTypes = props.Select(Function(p) CInt(Number(p, "type", 30))).ToArray
            PropValues = props.Select(Function(p) If(CStr(p.Attribute("value")), "")).ToArray
            Resolved = props.Select(Function(p) ResolveValue(Doc, ConfigName, If(CStr(p.Attribute("value")), ""))).ToArray
            Return props.Count
        End Function
    End Class
End Namespace
