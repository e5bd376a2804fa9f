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
        Public Function GetTableAnnotations() As Object
            Throw New NotImplementedException("BomFeature.GetTableAnnotations")
        End Function
        Friend ReadOnly Doc As ModelDoc2
        Friend ReadOnly Xml As XElement

        Friend Sub New(doc As ModelDoc2, xml As XElement)
            Me.Doc = doc
            Me.Xml = xml
        End Sub

        Public ReadOnly Property [Name] As String
            Get
                Return CStr(Xml.Attribute("name"))
            End Get
        End Property
    End Class
End Namespace
