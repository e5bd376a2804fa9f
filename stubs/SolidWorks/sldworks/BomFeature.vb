' Stand-in for the SolidWorks API type BomFeature: only the members SWXHelper calls (see README.md).
Namespace SolidWorks.Interop.sldworks
    Public Class BomFeature
        Implements IBomFeature
        Public Function GetTableAnnotationCount() As Object Implements IBomFeature.GetTableAnnotationCount
            Throw New NotImplementedException("BomFeature.GetTableAnnotationCount")
        End Function
        Public Function IGetTableAnnotations(Optional arg1 As Object = Nothing) As Object Implements IBomFeature.IGetTableAnnotations
            Throw New NotImplementedException("BomFeature.IGetTableAnnotations")
        End Function
        Friend Sub New(feature As Feature)
            Me.Feature = feature
        End Sub
        Friend ReadOnly Feature As Feature

        ''' <summary>The BOM's tables: each &lt;table&gt; of the feature.</summary>
        Public Function GetTableAnnotations() As Object()
            Return Feature.Element.Elements("table").Select(Function(t) New BomTableAnnotation(Feature.Doc, t)).ToArray
        End Function
        Public Property [Name] As String
            Get
                Return Feature.Name
            End Get
            Set(value As String)
                Feature.Name = value
            End Set
        End Property
    End Class
End Namespace
