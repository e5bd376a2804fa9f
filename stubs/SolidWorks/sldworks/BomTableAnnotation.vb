' Stand-in for the SolidWorks API type BomTableAnnotation: only the members SWXHelper calls (see README.md).
Namespace SolidWorks.Interop.sldworks
    Public Class BomTableAnnotation
        Inherits TableAnnotation
        Friend Sub New(table As XElement, owner As ModelDoc2)
            MyBase.New(table, owner)
        End Sub
        ''' <summary>The row's &lt;component&gt;s, or Nothing for a row without (the header).</summary>
        Public Function GetComponents(row As Integer) As Object
            Dim comps = Rows()(row).Elements("component").Select(Function(c) CObj(New Component2(c, Owner))).ToArray
            Return If(comps.Length = 0, Nothing, comps)
        End Function
        Public Function GetColumnType(Optional arg1 As Object = Nothing) As Object
            Throw New NotImplementedException("BomTableAnnotation.GetColumnType")
        End Function
    End Class
End Namespace
