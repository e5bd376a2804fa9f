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

        Public Function ActiveDoc() As ModelDoc2
            Return Documents.LastOrDefault
        End Function
        ''' <summary>The open document with this full path or title (file name), else Nothing.</summary>
        Friend Function FindDocument(name As String) As ModelDoc2
            Return Documents.FindLast(Function(d) String.Equals(d.PathName, name, StringComparison.OrdinalIgnoreCase) OrElse
                (d.PathName <> "" AndAlso String.Equals(d.GetTitle, name, StringComparison.OrdinalIgnoreCase)))
        End Function
        ''' <summary>Integer user preferences (swUserPreferenceIntegerValue_e), as SolidWorks starts.</summary>
        Private ReadOnly IntegerPreferences As New Dictionary(Of Integer, Integer) From {
            {swUserPreferenceIntegerValue_e.swStepAP, swStepAP_e.swStepAP214_CD}}
        ''' <summary>Toggle user preferences (swUserPreferenceToggle_e); unset ones are off.</summary>
        Private ReadOnly TogglePreferences As New Dictionary(Of Integer, Boolean)
        Public Function GetActiveConfigurationName(Optional arg1 As Object = Nothing) As Object
            Throw New NotImplementedException("SldWorks.GetActiveConfigurationName")
        End Function
        ''' <summary>Opens (or activates) a document file in the given configuration ("" keeps the
        ''' saved one). Errors is swFileLoadError_e: 2 file not found.</summary>
        Public Function OpenDoc6(FileName As String, Type As Integer, Options As Integer, Configuration As String, ByRef Errors As Integer, ByRef Warnings As Integer) As ModelDoc2
            Warnings = 0
            If Not File.Exists(NativePath(FileName)) Then
                Errors = 2
                Return Nothing
            End If
            Errors = 0
            Dim doc = Open(FileName)
            If Configuration <> "" Then doc.ShowConfiguration(Configuration)
            Return doc
        End Function
        Public Function ActivateDoc3(Optional arg1 As Object = Nothing, Optional arg2 As Object = Nothing, Optional arg3 As Object = Nothing, Optional arg4 As Object = Nothing) As Object
            Throw New NotImplementedException("SldWorks.ActivateDoc3")
        End Function
        ''' <summary>Closes an open document (by path or title) without saving it.</summary>
        Public Sub CloseDoc(Name As String)
            Dim doc = FindDocument(Name)
            If doc IsNot Nothing Then Documents.Remove(doc)
        End Sub
        Public Function GetUserPreferenceIntegerValue(UserPreferenceValue As Integer) As Integer
            Dim value As Integer
            IntegerPreferences.TryGetValue(UserPreferenceValue, value)
            Return value
        End Function
        ''' <summary>The export settings object for swExportDataFileType_e (PDF only).</summary>
        Public Function GetExportFileData(FileType As Integer) As Object
            Return If(FileType = swExportDataFileType_e.swExportPdfData, New ExportPdfData, Nothing)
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
        ''' <summary>The default template for a swDocumentTypes_e: Part.PRTDOT, Assembly.ASMDOT or
        ''' Drawing.DRWDOT in the folder templates beside this library (the stand-in's own XML).</summary>
        Public Function GetDocumentTemplate(Mode As Integer, TemplateName As String, PaperSize As Integer, Width As Double, Height As Double) As String
            If TemplateName <> "" Then Return TemplateName
            Dim file = {"", "Part.PRTDOT", "Assembly.ASMDOT", "Drawing.DRWDOT"}(Mode)
            Return WindowsPath(Path.Combine(Path.GetDirectoryName(GetType(SldWorks).Assembly.Location), "templates", file))
        End Function
        ''' <summary>A new, unsaved document made from a template file, made active.</summary>
        Public Function NewDocument(TemplateName As String, PaperSize As Integer, Width As Double, Height As Double) As ModelDoc2
            Dim doc = LoadDocument(TemplateName)
            doc.PathName = ""
            Documents.Add(doc)
            Return doc
        End Function
        Public Function GetCurrentMacroPathName() As Object
            Throw New NotImplementedException("SldWorks.GetCurrentMacroPathName")
        End Function
        ''' <summary>SLDWORKS_REVISION, default 32.1.0 (SolidWorks 2024 SP1).</summary>
        Public Function RevisionNumber() As String
            Return If(Environment.GetEnvironmentVariable("SLDWORKS_REVISION"), "32.1.0")
        End Function
        Public Function IActiveDoc() As ModelDoc2
            Return ActiveDoc()
        End Function
        ''' <summary>Makes an open document (by path or title) the active one.</summary>
        Public Function ActivateDoc2(Name As String, Silent As Boolean, ByRef Errors As Integer) As ModelDoc2
            Dim doc = FindDocument(Name)
            Errors = If(doc Is Nothing, 1, 0)
            If doc Is Nothing Then Return Nothing
            Documents.Remove(doc)
            Documents.Add(doc)
            Return doc
        End Function
        ''' <summary>SLDWORKS_LANGUAGE, default english.</summary>
        Public Function GetCurrentLanguage() As String
            Return If(Environment.GetEnvironmentVariable("SLDWORKS_LANGUAGE"), "english")
        End Function
        Public Function OpenDoc4(FileName As String, Type As Integer, Options As Integer, Configuration As String, ByRef Errors As Integer) As ModelDoc2
            Return OpenDoc6(FileName, Type, Options, Configuration, Errors, 0)
        End Function
        Public Function IActiveDoc2() As ModelDoc2
            Return ActiveDoc()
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
