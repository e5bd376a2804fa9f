' Stand-in for the SolidWorks API type BomTableAnnotation: only the members SWXHelper calls (see README.md).
Namespace SolidWorks.Interop.sldworks
    Public Class BomTableAnnotation
        Inherits TableAnnotation
        Friend Sub New(doc As ModelDoc2, el As XElement)
            MyBase.New(doc, el)
        End Sub

        ''' <summary>The components a row counts, or Nothing (the header row).</summary>
        Public Function GetComponents(Optional row As Integer = 0) As Object()
            Dim components = Rows()(row).Elements("component").Select(Function(c) New Component2(Doc, c, "")).ToArray
            Return If(components.Length = 0, Nothing, components)
        End Function
        ''' <summary>The column's swTableColumnTypes_e (201 part number, 202 item number, 203
        ''' quantity) from its &lt;column type&gt;; 0 when it has none.</summary>
        Public Function GetColumnType(column As Integer) As Integer
            Return CInt(Num(Columns()(column), "type", 0))
        End Function
    End Class
End Namespace
