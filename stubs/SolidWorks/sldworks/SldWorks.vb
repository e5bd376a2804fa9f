' Stand-in for the SolidWorks API type SldWorks: only the members SWXHelper calls (see README.md).
Namespace SolidWorks.Interop.sldworks
    Public Class SldWorks
        Implements ISldWorks
        ''' <summary>The running stand-in, made on first use with the documents that
        ''' SLDWORKS_OPEN names (paths separated by ";", the last one active).</summary>
        Public Shared ReadOnly Property Running As SldWorks
            Get
                If _running Is Nothing Then
                    _running = New SldWorks
                    For Each path In (If(Environment.GetEnvironmentVariable("SLDWORKS_OPEN"), "")).Split(";"c)
                        If path.Trim <> "" Then _running.Open(path.Trim)
                    Next
                End If
                Return _running
            End Get
        End Property
        Private Shared _running As SldWorks
        ''' <summary>The open documents, the active one last.</summary>
        Friend ReadOnly Documents As New List(Of ModelDoc2)

        ''' <summary>Opens a document, or returns it when it is open already, and makes it active.</summary>
        Friend Function Open(path As String) As ModelDoc2
            Dim full = WindowsPath(IO.Path.GetFullPath(NativePath(path)))
            Dim doc = Documents.Find(Function(d) String.Equals(d.PathName, full, StringComparison.OrdinalIgnoreCase))
            If doc Is Nothing Then doc = LoadDocument(full) Else Documents.Remove(doc)
            Documents.Add(doc)
            Return doc
        End Function

        ''' <summary>A document another one refers to (a drawing view's model): opened when it is not
        ''' open yet, without becoming the active document.</summary>
        Friend Function Reference(path As String) As ModelDoc2
            Dim full = WindowsPath(IO.Path.GetFullPath(NativePath(path)))
            Dim doc = Documents.Find(Function(d) String.Equals(d.PathName, full, StringComparison.OrdinalIgnoreCase))
            If doc Is Nothing AndAlso IO.File.Exists(NativePath(full)) Then
                doc = LoadDocument(full)
                Documents.Insert(0, doc)
            End If
            Return doc
        End Function

        ''' <summary>The user preferences set so far (system options, kept while the stand-in runs).</summary>
        Friend ReadOnly IntegerPreferences As New Dictionary(Of Integer, Object)
        Friend ReadOnly TogglePreferences As New Dictionary(Of Integer, Object)

        Public Function ActiveDoc() As ModelDoc2
            Return Documents.LastOrDefault
        End Function
        Public Function GetActiveConfigurationName(Optional arg1 As Object = Nothing) As Object
            Throw New NotImplementedException("SldWorks.GetActiveConfigurationName")
        End Function
        Public Function OpenDoc6(Optional arg1 As Object = Nothing, Optional arg2 As Object = Nothing, Optional arg3 As Object = Nothing, Optional arg4 As Object = Nothing, Optional arg5 As Object = Nothing, Optional arg6 As Object = Nothing) As Object
            Throw New NotImplementedException("SldWorks.OpenDoc6")
        End Function
        Public Function ActivateDoc3(Optional arg1 As Object = Nothing, Optional arg2 As Object = Nothing, Optional arg3 As Object = Nothing, Optional arg4 As Object = Nothing) As Object
            Throw New NotImplementedException("SldWorks.ActivateDoc3")
        End Function
        Public Function CloseDoc(Optional arg1 As Object = Nothing) As Object
            Throw New NotImplementedException("SldWorks.CloseDoc")
        End Function
        Public Function GetUserPreferenceIntegerValue(Optional arg1 As Object = Nothing) As Object
            Throw New NotImplementedException("SldWorks.GetUserPreferenceIntegerValue")
        End Function
        ''' <summary>Export options for a file type; only PDF (swExportPdfData = 1) has any.</summary>
        Public Function GetExportFileData(FileType As Integer) As Object
            If FileType = swExportDataFileType_e.swExportPdfData Then Return New ExportPdfData
            Return Nothing
        End Function
        Public Function SetUserPreferenceToggle(UserPreferenceValue As Integer, OnFlag As Boolean) As Boolean
            TogglePreferences(UserPreferenceValue) = OnFlag
            Return True
        End Function
        Public Function SetUserPreferenceIntegerValue(UserPreferenceValue As Integer, Value As Integer) As Boolean
            IntegerPreferences(UserPreferenceValue) = Value
            Return True
        End Function
        Public Function GetUserPreferenceToggle(Optional arg1 As Object = Nothing) As Object
            Throw New NotImplementedException("SldWorks.GetUserPreferenceToggle")
        End Function
        Public Function GetDocumentTemplate(Optional arg1 As Object = Nothing, Optional arg2 As Object = Nothing, Optional arg3 As Object = Nothing, Optional arg4 As Object = Nothing, Optional arg5 As Object = Nothing) As Object
            Throw New NotImplementedException("SldWorks.GetDocumentTemplate")
        End Function
        Public Function NewDocument(Optional arg1 As Object = Nothing, Optional arg2 As Object = Nothing, Optional arg3 As Object = Nothing, Optional arg4 As Object = Nothing) As Object
            Throw New NotImplementedException("SldWorks.NewDocument")
        End Function
        ''' <summary>The macro that runs SWXHelper: SWXHelper.swp beside the program (the program
        ''' restarts itself through it).</summary>
        Public Function GetCurrentMacroPathName() As String
            Return WindowsPath(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "SWXHelper.swp"))
        End Function
        ''' <summary>SLDWORKS_REVISION, default 32.1.0 (SolidWorks 2024 SP1).</summary>
        Public Function RevisionNumber() As String
            Return If(Environment.GetEnvironmentVariable("SLDWORKS_REVISION"), "32.1.0")
        End Function
        Public Function IActiveDoc() As Object
            Throw New NotImplementedException("SldWorks.IActiveDoc")
        End Function
        Public Function ActivateDoc2(Optional arg1 As Object = Nothing, Optional arg2 As Object = Nothing, Optional arg3 As Object = Nothing) As Object
            Throw New NotImplementedException("SldWorks.ActivateDoc2")
        End Function
        ''' <summary>SLDWORKS_LANGUAGE, default english.</summary>
        Public Function GetCurrentLanguage() As String
            Return If(Environment.GetEnvironmentVariable("SLDWORKS_LANGUAGE"), "english")
        End Function
        Public Function OpenDoc4(Optional arg1 As Object = Nothing, Optional arg2 As Object = Nothing, Optional arg3 As Object = Nothing, Optional arg4 As Object = Nothing, Optional arg5 As Object = Nothing) As Object
            Throw New NotImplementedException("SldWorks.OpenDoc4")
        End Function
        Public Function IActiveDoc2() As Object
            Throw New NotImplementedException("SldWorks.IActiveDoc2")
        End Function
        Public Function OpenDoc(Optional arg1 As Object = Nothing, Optional arg2 As Object = Nothing) As Object
            Throw New NotImplementedException("SldWorks.OpenDoc")
        End Function
        Public Function GetMathUtility() As Object
            Throw New NotImplementedException("SldWorks.GetMathUtility")
        End Function
        Public Function GetDocuments() As Object()
            Return Documents.ToArray
        End Function
        Public Function DocumentVisible(Optional arg1 As Object = Nothing, Optional arg2 As Object = Nothing) As Object
            Throw New NotImplementedException("SldWorks.DocumentVisible")
        End Function
        Public Function RunMacro2(Optional arg1 As Object = Nothing, Optional arg2 As Object = Nothing, Optional arg3 As Object = Nothing, Optional arg4 As Object = Nothing, Optional arg5 As Object = Nothing) As Object
            Throw New NotImplementedException("SldWorks.RunMacro2")
        End Function
    End Class
End Namespace
