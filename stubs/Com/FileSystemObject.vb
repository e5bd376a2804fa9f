' Stand-in for the COM class Scripting.FileSystemObject (Windows Script Runtime), handing on to
' System.IO. SWXHelper creates it late bound with CreateObject("Scripting.FileSystemObject"),
' which finds this class by its ProgId, and calls FileExists (frmCAMPart, frmPartDestroy,
' frmInspectionDimensions) and CreateTextFile, then WriteLine and Close on the TextStream it
' returns (frmDRWSaveAs). Paths may use "\" as on Windows.
Imports System.Runtime.InteropServices
Imports System.Text

Namespace Scripting

    <ProgId("Scripting.FileSystemObject")>
    Public Class FileSystemObject

        ''' <summary>True if the file exists (False for a folder, as in the Script Runtime).</summary>
        Public Function FileExists(FileSpec As String) As Boolean
            Return File.Exists(LocalPath(FileSpec))
        End Function

        ''' <summary>
        ''' Creates the file and returns a TextStream to write to it. Overwrite False fails on an
        ''' existing file; Unicode True writes UTF-16, else Encoding.Default (the ANSI code page on
        ''' Windows, UTF-8 under Mono).
        ''' </summary>
        Public Function CreateTextFile(FileName As String, Optional Overwrite As Boolean = True, Optional Unicode As Boolean = False) As TextStream
            Dim target = LocalPath(FileName)
            If Not Overwrite AndAlso File.Exists(target) Then Throw New IOException("File already exists: " & FileName)
            Dim encoding = If(Unicode, New UnicodeEncoding(False, True), System.Text.Encoding.Default)
            Return New TextStream(New StreamWriter(target, False, encoding))
        End Function

        Friend Shared Function LocalPath(windowsPath As String) As String
            If Path.DirectorySeparatorChar <> "\"c Then Return windowsPath.Replace("\"c, Path.DirectorySeparatorChar)
            Return windowsPath
        End Function

    End Class

    ''' <summary>A text file opened for writing by FileSystemObject.CreateTextFile.</summary>
    Public Class TextStream

        Private ReadOnly _writer As StreamWriter

        Friend Sub New(writer As StreamWriter)
            _writer = writer
        End Sub

        ''' <summary>Writes the text and a Windows line break (CR LF).</summary>
        Public Sub WriteLine(Optional Text As String = "")
            _writer.Write(Text)
            _writer.Write(vbCrLf)
        End Sub

        Public Sub Close()
            _writer.Dispose()
        End Sub

    End Class

End Namespace
