' Stand-in for the SolidWorks API type GeneralTableFeature: only the members SWXHelper calls (see README.md).
Namespace SolidWorks.Interop.sldworks
    Public Class GeneralTableFeature
        ''' <summary>The &lt;table&gt; element (TableAnnotation.vb) and its document.</summary>
        Inherits DocumentElement
        Friend Sub New(doc As ModelDoc2, element As XElement)
            MyBase.New(doc, element)
        End Sub

        ''' <summary>The table's feature: its name is the table's name attribute.</summary>
        Public Function GetFeature() As Feature
            Return New Feature(Doc, Element)
        End Function
    End Class
End Namespace
