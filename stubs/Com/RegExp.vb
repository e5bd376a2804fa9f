' Stand-in for the COM class VBScript.RegExp (VBScript's regular expressions), handing on to
' System.Text.RegularExpressions. SWXHelper creates it late bound, CreateObject("vbScript.Regexp")
' in CleanFilename (mSpecificSubsAndFunctions.vb), which finds this class by its ProgId (case does
' not count), and calls only IgnoreCase, Global, MultiLine, Pattern and Replace.
Imports System.Runtime.InteropServices
Imports System.Text.RegularExpressions

Namespace VBScript

    <ProgId("VBScript.RegExp")>
    Public Class RegExp

        Public Property Pattern As String = ""
        Public Property IgnoreCase As Boolean
        ''' <summary>True: Replace changes every match; False: only the first.</summary>
        Public Property [Global] As Boolean
        ''' <summary>True: ^ and $ also match at line breaks.</summary>
        Public Property MultiLine As Boolean

        ''' <summary>
        ''' Replaces the matches of Pattern in sourceString with replaceString, where $1 … $9,
        ''' $&amp;, $` and $' stand for groups and parts of the match as in VBScript.
        ''' </summary>
        Public Function Replace(sourceString As String, replaceString As String) As String
            ' VBScript's patterns follow JavaScript's (ECMAScript) rules.
            Dim options = RegexOptions.ECMAScript
            If IgnoreCase Then options = options Or RegexOptions.IgnoreCase
            If MultiLine Then options = options Or RegexOptions.Multiline
            Dim expression As New Regex(Pattern, options)
            Return expression.Replace(If(sourceString, ""), If(replaceString, ""), If([Global], -1, 1))
        End Function

    End Class

End Namespace
