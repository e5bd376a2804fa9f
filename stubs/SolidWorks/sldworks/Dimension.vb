' Stand-in for the SolidWorks API type Dimension: only the members SWXHelper calls (see README.md).
Namespace SolidWorks.Interop.sldworks
    Public Class Dimension
        ''' <summary>The &lt;dimension&gt; element (View.vb).</summary>
        Friend ReadOnly Element As XElement

        Friend Sub New(element As XElement)
            Me.Element = element
        End Sub

        Public Function FullName() As String
            Return CStr(Element.@name)
        End Function
        Public Function SystemValue() As Double
            Return CDbl(Element.@value)
        End Function
        ''' <summary>{lower, upper} deviation in metres (attributes tolmin, tolmax).</summary>
        Public Function GetToleranceValues() As Double()
            Return {CDbl(If(CStr(Element.@tolmin), "0")), CDbl(If(CStr(Element.@tolmax), "0"))}
        End Function
        ''' <summary>swTolType_e, attribute tolerance: 0 none, 4 symmetric, 7 ISO fit.</summary>
        Public Function GetToleranceType() As Integer
            Return CInt(If(CStr(Element.@tolerance), "0"))
        End Function
        ''' <summary>The tolerance; its fit values from attributes holefit and shaftfit.</summary>
        Public Function Tolerance() As Object
            Return New DimensionTolerance(Element)
        End Function
        ''' <summary>1 for an angle (angular="1"), else 0.</summary>
        Public Shadows Function [GetType]() As Integer
            Return If(Flag(Element, "angular"), 1, 0)
        End Function
    End Class
End Namespace
