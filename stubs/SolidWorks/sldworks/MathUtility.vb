' Stand-in for the SolidWorks API type MathUtility: only the members SWXHelper calls (see README.md).
Namespace SolidWorks.Interop.sldworks
    Public Class MathUtility
        Public Function CreatePoint(ArrayDataIn As Object) As MathPoint
            Return New MathPoint With {.ArrayData = CType(ArrayDataIn, IEnumerable).Cast(Of Object).Select(Function(v) CDbl(v)).ToArray}
        End Function
    End Class
End Namespace
