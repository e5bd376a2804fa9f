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

        ''' <summary>The open document whose full path or title (with or without its extension) is
        ''' the given name, ignoring case, the latest active first; Nothing when none is.</summary>
        Friend Function FindOpen(name As String) As ModelDoc2
            Return Documents.FindLast(Function(d) String.Equals(d.PathName, name, StringComparison.OrdinalIgnoreCase) OrElse
                String.Equals(d.GetTitle, name, StringComparison.OrdinalIgnoreCase) OrElse
                String.Equals(IO.Path.GetFileNameWithoutExtension(d.GetTitle), name, StringComparison.OrdinalIgnoreCase))
        End Function

        ''' <summary>The open document of the file, else the file loaded as an open but not active
        ''' document, as SolidWorks loads the documents of an assembly's components.</summary>
        Friend Function OpenInBackground(path As String) As ModelDoc2
            Dim full = WindowsPath(IO.Path.GetFullPath(NativePath(path)))
            Dim doc = Documents.Find(Function(d) String.Equals(d.PathName, full, StringComparison.OrdinalIgnoreCase))
            If doc Is Nothing Then
                doc = LoadDocument(full)
                Documents.Insert(0, doc)
            End If
            Return doc
        End Function

        Public Function ActiveDoc() As ModelDoc2
            Return Documents.LastOrDefault
        End Function
        Public Function GetActiveConfigurationName(Optional arg1 As Object = Nothing) As Object
            Throw New NotImplementedException("SldWorks.GetActiveConfigurationName")
        End Function
        ''' <summary>Returns the open document that FileName names (full path, or title with or
        ''' without extension) or loads the file, and makes it the active document. A name that is
        ''' neither open nor a file gives Nothing and Errors = 2 (swFileNotFoundError).</summary>
        Public Function OpenDoc6(FileName As String, Type As Integer, Options As Integer, Configuration As String, ByRef Errors As Integer, ByRef Warnings As Integer) As ModelDoc2
            Errors = 0 : Warnings = 0
            Dim doc = FindOpen(FileName)
            If doc IsNot Nothing Then Return Open(doc.PathName)
            If IO.File.Exists(NativePath(FileName)) Then Return Open(FileName)
            Errors = 2
            Return Nothing
        End Function
        Public Function ActivateDoc3(Optional arg1 As Object = Nothing, Optional arg2 As Object = Nothing, Optional arg3 As Object = Nothing, Optional arg4 As Object = Nothing) As Object
            Throw New NotImplementedException("SldWorks.ActivateDoc3")
        End Function
        ''' <summary>Closes the open document of that path or title without saving it; a name
        ''' that no open document has closes nothing.</summary>
        Public Sub CloseDoc(Name As String)
            Dim doc = FindOpen(Name)
            If doc IsNot Nothing Then Documents.Remove(doc)
        End Sub
        ''' <summary>The application's integer options by swUserPreferenceIntegerValue_e number;
        ''' 75 (swStepAP) starts at SolidWorks' default, AP214, and the STEP export reads it.</summary>
        Friend ReadOnly IntegerPreferences As New Dictionary(Of Integer, Integer) From {{75, 214}}
        ''' <summary>The application's on/off options by swUserPreferenceToggle_e number.</summary>
        Friend ReadOnly TogglePreferences As New Dictionary(Of Integer, Boolean)

        Public Function GetUserPreferenceIntegerValue(UserPreferenceValue As Integer) As Integer
            Dim value As Integer
            IntegerPreferences.TryGetValue(UserPreferenceValue, value)
            Return value
        End Function
        ''' <summary>The export options of a file type: 1 (swExportPdfData) gives the PDF options;
        ''' no other type has any here.</summary>
        Public Function GetExportFileData(FileType As Integer) As Object
            If FileType = swExportDataFileType_e.swExportPdfData Then Return New ExportPdfData
            Return Nothing
        End Function
        Public Sub SetUserPreferenceToggle(UserPreferenceValue As Integer, OnFlag As Boolean)
            TogglePreferences(UserPreferenceValue) = OnFlag
        End Sub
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
        Public Function GetCurrentMacroPathName() As Object
            Throw New NotImplementedException("SldWorks.GetCurrentMacroPathName")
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
