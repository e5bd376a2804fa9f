' Stand-in for the SolidWorks API type Sheet: only the members SWXHelper calls (see README.md).
Namespace SolidWorks.Interop.sldworks
    Public Class Sheet
        Inherits DocumentElement
        ''' <summary>A drawing sheet: &lt;sheet name paper scale="1 2" active&gt;; paper is the
        ''' swDwgPaperSizes_e code, a user size (12) gives width and height in metres.</summary>
        Friend Sub New(doc As ModelDoc2, element As XElement)
            MyBase.New(doc, element)
        End Sub

        Public Function GetName() As String
            Return CStr(Element.Attribute("name"))
        End Function
        ''' <summary>{paper size, template, scale numerator, scale denominator, first angle, width,
        ''' height, 0}, as SolidWorks gives them (sizes in metres).</summary>
        Public Function GetProperties() As Double()
            Dim scale = If(CStr(Element.Attribute("scale")), "1 1").Split(" "c)
            Dim size = PaperSize(Element)
            Return {PaperCode(Element), 12, Val(scale(0)), Val(scale(1)), 1, size(0), size(1), 0}
        End Function
        Friend Shared Function PaperCode(el As XElement) As Integer
            Return CInt(Num(el, "paper", 12))
        End Function
        ''' <summary>Width and height in metres of a sheet's paper size code.</summary>
        Friend Shared Function PaperSize(el As XElement) As Double()
            Dim mm = {({279.4, 215.9}), ({215.9, 279.4}), ({431.8, 279.4}), ({558.8, 431.8}), ({863.6, 558.8}),
                      ({1117.6, 863.6}), ({297.0, 210.0}), ({210.0, 297.0}), ({420.0, 297.0}), ({594.0, 420.0}),
                      ({841.0, 594.0}), ({1189.0, 841.0})}
            Dim code = PaperCode(el)
            If code < 0 OrElse code > 11 Then Return {Num(el, "width", 0.297), Num(el, "height", 0.21)}
            Return {mm(code)(0) / 1000, mm(code)(1) / 1000}
        End Function
        ''' <summary>Renames the sheet; False when another sheet of the drawing has that name.</summary>
        Public Function SetName(NameIn As String) As Boolean
            If Doc.Sheets.Any(Function(s) s IsNot Element AndAlso String.Equals(CStr(s.Attribute("name")), NameIn, StringComparison.OrdinalIgnoreCase)) Then Return False
            Element.SetAttributeValue("name", NameIn)
            Return True
        End Function
        Public Function GetSheetFormatName() As String
            Return If(CStr(Element.Element("format")?.Attribute("name")), "")
        End Function
        Public Function GetTemplateSketch() As Object
            Throw New NotImplementedException("Sheet.GetTemplateSketch")
        End Function
    End Class
End Namespace
