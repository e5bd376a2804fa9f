' Stand-in for the SolidWorks API type BomFeature: only the members SWXHelper calls (see README.md).
Namespace SolidWorks.Interop.sldworks
    Public Class BomFeature
        Implements IBomFeature
        ''' <summary>The BomFeat feature; its &lt;table&gt; children are the tables (Host.vb).</summary>
        Friend ReadOnly Feature As Feature

        Friend Sub New(feature As Feature)
            Me.Feature = feature
        End Sub

        Public Function GetTableAnnotationCount() As Object Implements IBomFeature.GetTableAnnotationCount
            Return GetTableAnnotations().Length
        End Function
        ''' <summary>As the interop gives it to .NET: the first of Count tables.</summary>
        Public Function IGetTableAnnotations(Optional count As Object = Nothing) As Object Implements IBomFeature.IGetTableAnnotations
            Return GetTableAnnotations().FirstOrDefault
        End Function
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
