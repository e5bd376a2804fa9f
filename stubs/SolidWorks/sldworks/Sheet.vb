' Stand-in for the SolidWorks API type Sheet: only the members SWXHelper calls (see README.md).
Namespace SolidWorks.Interop.sldworks
    Public Class Sheet
        ''' <summary>The sheet element (Host.vb) and its document.</summary>
        Friend ReadOnly Element As XElement
        Friend ReadOnly Doc As ModelDoc2

        Friend Sub New(doc As ModelDoc2, element As XElement)
            Me.Doc = doc
            Me.Element = element
        End Sub

        Public Function GetName() As String
            Return CStr(Element.@name)
        End Function
        ''' <summary>
        ''' {paper size, template, scale numerator, scale denominator, first angle, width, height,
        ''' same custom properties}: paper and scale ("1 2") from the sheet element.
        ''' </summary>
        Public Function GetProperties() As Object
            Dim scale = Numbers(If(CStr(Element.@scale), "1 1"))
            Return New Double() {CDbl(If(CStr(Element.@paper), "0")), 0, scale(0), scale(1), 0, CDbl(If(CStr(Element.@width), "0")), CDbl(If(CStr(Element.@height), "0")), 0}
        End Function
        Public Function SetName(Optional arg1 As Object = Nothing) As Object
            Throw New NotImplementedException("Sheet.SetName")
        End Function
        Public Function GetSheetFormatName() As Object
            Throw New NotImplementedException("Sheet.GetSheetFormatName")
        End Function
        Public Function GetTemplateSketch() As Object
            Throw New NotImplementedException("Sheet.GetTemplateSketch")
        End Function
    End Class
End Namespace
