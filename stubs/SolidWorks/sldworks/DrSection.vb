' Stand-in for the SolidWorks API type DrSection: only the members SWXHelper calls (see README.md).
Namespace SolidWorks.Interop.sldworks
    ''' <summary>A section view's settings, kept on its &lt;view type="2"&gt; element.</summary>
    Public Class DrSection
        Inherits DocumentElement
        Friend Sub New(doc As ModelDoc2, element As XElement)
            MyBase.New(doc, element)
        End Sub

        ''' <summary>Fasteners are left uncut in the section (attribute excludefasteners="1").</summary>
        Public Property ExcludeFasteners As Boolean
            Get
                Return Flag(Element, "excludefasteners")
            End Get
            Set(value As Boolean)
                SetFlag(Element, "excludefasteners", value)
            End Set
        End Property
    End Class
End Namespace
