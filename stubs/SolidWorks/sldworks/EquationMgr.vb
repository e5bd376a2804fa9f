' Stand-in for the SolidWorks API type EquationMgr: only the members SWXHelper calls (see README.md).
Imports System.Globalization

Namespace SolidWorks.Interop.sldworks
    ''' <summary>
    ''' The document's &lt;equation&gt; elements, in order. An equation is `"Name" = expression`;
    ''' the expression knows numbers, + - * / ^, parentheses and quoted names: a dimension
    ''' ("D1@Sketch1", in the document's length unit; anything after its second "@" names the
    ''' document or component it sits in and is passed over), a global variable set by an earlier
    ''' equation, or "sw-mass" (the &lt;mass&gt; in the document's mass unit). Evaluating writes a
    ''' dimension's new system value, or a global variable's result to the equation's value
    ''' attribute.
    ''' </summary>
    Public Class EquationMgr
        Friend ReadOnly Doc As ModelDoc2

        Friend Sub New(doc As ModelDoc2)
            Me.Doc = doc
        End Sub

        Private Function Equations() As List(Of XElement)
            Return Doc.Xml.Root.Elements("equation").ToList
        End Function

        Public Function GetCount() As Integer
            Return Equations.Count
        End Function

        Public Function Equation(index As Integer) As String
            Return Equations(index).Value
        End Function

        ''' <summary>Returns 1 when the equation was deleted, 0 when there is none at the index.</summary>
        Public Function [Delete](index As Integer) As Integer
            Dim all = Equations()
            If index < 0 OrElse index >= all.Count Then Return 0
            all(index).Remove()
            Return 1
        End Function

        ''' <summary>Inserts at index (-1 or past the end: last) and solves when asked; returns the index or -1.</summary>
        Public Function Add2(index As Integer, text As String, solve As Boolean) As Integer
            If Not text.Contains("=") Then Return -1
            Dim all = Equations()
            Dim eq As New XElement("equation", text)
            If index < 0 OrElse index >= all.Count Then
                If all.Count = 0 Then Doc.Xml.Root.Add(eq) Else all.Last.AddAfterSelf(eq)
                index = all.Count
            Else
                all(index).AddBeforeSelf(eq)
            End If
            If solve AndAlso EvaluateAll() <> 1 AndAlso Unsolved.Contains(eq) Then
                eq.Remove()
                Return -1
            End If
            Return index
        End Function

        ''' <summary>
        ''' As Add2, for configurations (swInConfigurationOpts_e): the stand-in keeps one set of
        ''' equations for all configurations, which is what swAllConfiguration asks.
        ''' </summary>
        Public Function Add3(index As Integer, text As String, solve As Boolean, configOption As Integer, Optional configNames As Object = Nothing) As Integer
            If configOption <> swInConfigurationOpts_e.swAllConfiguration Then Throw New NotImplementedException("EquationMgr.Add3 for one configuration")
            Return Add2(index, text, solve)
        End Function

        ''' <summary>The equations the last EvaluateAll could not solve.</summary>
        Friend ReadOnly Unsolved As New List(Of XElement)

        ''' <summary>Solves every equation in order; 1 when all solved, -1 when one failed.</summary>
        Public Function EvaluateAll() As Integer
            Dim result = 1
            Unsolved.Clear()
            Dim variables As New Dictionary(Of String, Double)(StringComparer.OrdinalIgnoreCase)
            For Each eq In Equations()
                Dim parts = eq.Value.Split({"="c}, 2)
                Dim target = parts(0).Trim.Trim(""""c)
                Dim value As Double
                Try
                    value = New Parser(parts(1), Me, variables).Parse()
                Catch ex As FormatException
                    result = -1
                    Unsolved.Add(eq)
                    Continue For
                End Try
                Dim dimension = FindDimension(target)
                If dimension IsNot Nothing Then
                    dimension.SetAttributeValue("value", (value * MetresPerLengthUnit(LengthUnit)).ToString("G15", CultureInfo.InvariantCulture))
                Else
                    variables(target) = value
                    eq.SetAttributeValue("value", Math.Round(value, 10).ToString(CultureInfo.InvariantCulture))
                End If
            Next
            Return result
        End Function

        ''' <summary>The value of a global variable, after solving the equations; Nothing when there is none.</summary>
        Friend Function GlobalVariable(name As String) As Double?
            EvaluateAll()
            For Each eq In Equations()
                If String.Equals(eq.Value.Split("="c)(0).Trim.Trim(""""c), name, StringComparison.OrdinalIgnoreCase) AndAlso eq.Attribute("value") IsNot Nothing Then
                    Return Double.Parse(eq.@value, CultureInfo.InvariantCulture)
                End If
            Next
            Return Nothing
        End Function

        Private Function LengthUnit() As Integer
            Return CInt(Doc.Extension.GetUserPreferenceInteger(swUserPreferenceIntegerValue_e.swUnitsLinear))
        End Function

        ''' <summary>The &lt;dimension&gt; named by its first two "@" parts (D1@Sketch1), or Nothing.</summary>
        Friend Function FindDimension(name As String) As XElement
            Dim parts = name.Split("@"c)
            If parts.Length < 2 Then Return Nothing
            Dim full = parts(0) & "@" & parts(1)
            Return Doc.Xml.Root.Elements("dimension").FirstOrDefault(Function(d) String.Equals(d.@name, full, StringComparison.OrdinalIgnoreCase))
        End Function

        ''' <summary>The value of a quoted name in an expression, in document units.</summary>
        Private Function ValueOf(name As String, variables As Dictionary(Of String, Double)) As Double
            If variables.ContainsKey(name) Then Return variables(name)
            If String.Equals(name, "sw-mass", StringComparison.OrdinalIgnoreCase) Then
                Dim mass = Doc.Xml.Root.Element("mass")
                If mass Is Nothing Then Throw New FormatException("no mass in " & Doc.PathName)
                Dim unit = CInt(Doc.Extension.GetUserPreferenceInteger(swUserPreferenceIntegerValue_e.swUnitsMassPropMass))
                Return Double.Parse(mass.@value, CultureInfo.InvariantCulture) / KilogramsPerMassUnit(unit)
            End If
            Dim dimension = FindDimension(name)
            If dimension Is Nothing Then Throw New FormatException("unknown name """ & name & """")
            Return Double.Parse(dimension.@value, CultureInfo.InvariantCulture) / MetresPerLengthUnit(LengthUnit)
        End Function

        ''' <summary>Recursive descent over one expression; a fault throws FormatException.</summary>
        Private Class Parser
            Private ReadOnly Text As String
            Private ReadOnly Mgr As EquationMgr
            Private ReadOnly Variables As Dictionary(Of String, Double)
            Private Pos As Integer

            Sub New(text As String, mgr As EquationMgr, variables As Dictionary(Of String, Double))
                Me.Text = text
                Me.Mgr = mgr
                Me.Variables = variables
            End Sub

            Function Parse() As Double
                Dim value = Sum()
                SkipSpaces()
                If Pos < Text.Length Then Throw New FormatException("unexpected " & Text.Substring(Pos))
                Return value
            End Function

            Private Sub SkipSpaces()
                While Pos < Text.Length AndAlso Char.IsWhiteSpace(Text(Pos))
                    Pos += 1
                End While
            End Sub

            Private Function Take(c As Char) As Boolean
                SkipSpaces()
                If Pos < Text.Length AndAlso Text(Pos) = c Then Pos += 1 : Return True
                Return False
            End Function

            Private Function Sum() As Double
                Dim value = Product()
                Do
                    If Take("+"c) Then
                        value += Product()
                    ElseIf Take("-"c) Then
                        value -= Product()
                    Else
                        Return value
                    End If
                Loop
            End Function

            Private Function Product() As Double
                Dim value = Power()
                Do
                    If Take("*"c) Then
                        value *= Power()
                    ElseIf Take("/"c) Then
                        value /= Power()
                    Else
                        Return value
                    End If
                Loop
            End Function

            Private Function Power() As Double
                Dim value = Unary()
                If Take("^"c) Then Return Math.Pow(value, Power())
                Return value
            End Function

            Private Function Unary() As Double
                If Take("-"c) Then Return -Unary()
                If Take("+"c) Then Return Unary()
                If Take("("c) Then
                    Dim value = Sum()
                    If Not Take(")"c) Then Throw New FormatException("missing )")
                    Return value
                End If
                If Take(""""c) Then
                    Dim close = Text.IndexOf(""""c, Pos)
                    If close < 0 Then Throw New FormatException("missing """)
                    Dim name = Text.Substring(Pos, close - Pos)
                    Pos = close + 1
                    Return Mgr.ValueOf(name, Variables)
                End If
                Dim start = Pos
                While Pos < Text.Length AndAlso (Char.IsDigit(Text(Pos)) OrElse Text(Pos) = "."c OrElse
                        Char.ToUpperInvariant(Text(Pos)) = "E"c OrElse ((Text(Pos) = "-"c OrElse Text(Pos) = "+"c) AndAlso Pos > start AndAlso Char.ToUpperInvariant(Text(Pos - 1)) = "E"c))
                    Pos += 1
                End While
                Dim number As Double
                If Not Double.TryParse(Text.Substring(start, Pos - start), NumberStyles.Float, CultureInfo.InvariantCulture, number) Then
                    Throw New FormatException("not a number at " & Text.Substring(start))
                End If
                Return number
            End Function
        End Class
    End Class
End Namespace
