' Stand-in for the SolidWorks API type Sheet: only the members SWXHelper calls (see README.md).
Namespace SolidWorks.Interop.sldworks
    ''' <summary>
    ''' A drawing sheet: &lt;sheet name="Sheet1" paper="6" scale="1 2" [width= height=]&gt; with an
    ''' optional &lt;format name="A4 - Landscape"&gt; (its sheet format and the notes in it). paper is
    ''' swDwgPaperSizes_e; width and height (metres) are read only for a user-defined size (12).
    ''' </summary>
    Public Class Sheet
        Friend ReadOnly Doc As ModelDoc2
        Friend ReadOnly Xml As XElement

        Friend Sub New(doc As ModelDoc2, xml As XElement)
            Me.Doc = doc
            Me.Xml = xml
        End Sub

        ''' <summary>Width and height in metres of the paper sizes swDwgPaperSizes_e 0 to 11.</summary>
        Private Shared ReadOnly PaperSizes As Double(,) = {
            {0.2794, 0.2159}, {0.2159, 0.2794}, {0.4318, 0.2794}, {0.5588, 0.4318}, {0.8636, 0.5588}, {1.1176, 0.8636},
            {0.297, 0.21}, {0.21, 0.297}, {0.42, 0.297}, {0.594, 0.42}, {0.841, 0.594}, {1.189, 0.841}}

        Friend ReadOnly Property Paper As Integer
            Get
                Return CInt(Number(Xml, "paper", 12))
            End Get
        End Property

        ''' <summary>Width and height of the sheet in metres.</summary>
        Friend Function Size() As Double()
            If Paper >= 0 AndAlso Paper < 12 Then Return {PaperSizes(Paper, 0), PaperSizes(Paper, 1)}
            Return {Number(Xml, "width", 0.297), Number(Xml, "height", 0.21)}
        End Function

        ''' <summary>The sheet scale as its two numbers, e.g. {1, 2} for 1:2.</summary>
        Friend Function ScaleRatio() As Double()
            Return If(Numbers(Xml, "scale"), {1.0, 1.0})
        End Function

        Public Function GetName() As String
            Return CStr(Xml.Attribute("name"))
        End Function

        ''' <summary>Renames the sheet; False when another sheet of the drawing has that name.</summary>
        Public Function SetName(NameIn As String) As Boolean
            If Doc.SheetElements.Any(Function(s) s IsNot Xml AndAlso String.Equals(CStr(s.Attribute("name")), NameIn, StringComparison.OrdinalIgnoreCase)) Then Return False
            Xml.SetAttributeValue("name", NameIn)
            Return True
        End Function

        ''' <summary>Paper size, template (12 custom format, 13 none), scale numerator and
        ''' denominator, first angle projection, width, height.</summary>
        Public Function GetProperties() As Object
            Dim scale = ScaleRatio()
            Dim size = Me.Size()
            Return New Double() {Paper, If(Xml.Element("format") Is Nothing, 13, 12), scale(0), scale(1), If(Flag(Xml, "firstangle"), 1, 0), size(0), size(1)}
        End Function

        Public Function GetSheetFormatName() As String
            Return If(CStr(Xml.Element("format")?.Attribute("name")), "")
        End Function
        Public Function GetTemplateSketch() As Object
            Throw New NotImplementedException("Sheet.GetTemplateSketch")
        End Function
    End Class
End Namespace
