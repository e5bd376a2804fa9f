' Stand-in for the SolidWorks API type SldWorks: only the members SWXHelper calls (see README.md).
Namespace SolidWorks.Interop.sldworks
    Public Class SldWorks
        Implements ISldWorks
        ''' <summary>The running stand-in, made on first use with the documents that
        ''' SLDWORKS_OPEN names (paths separated by ";", the last one active; an extension alone,
        ''' such as ".SLDPRT", is a new document never saved).</summary>
        Public Shared ReadOnly Property Running As SldWorks
            Get
                If _running Is Nothing Then
                    _running = New SldWorks
                    For Each path In (If(Environment.GetEnvironmentVariable("SLDWORKS_OPEN"), "")).Split(";"c)
                        If path.Trim.StartsWith(".") Then
                            _running.Documents.Add(Host.NewDocument(path.Trim))
                        ElseIf path.Trim <> "" Then
                            _running.Open(path.Trim)
                        End If
                    Next
                    StartWatch()
                End If
                Return _running
            End Get
        End Property
        Private Shared _running As SldWorks
        ''' <summary>The open documents, the active one last.</summary>
        Friend ReadOnly Documents As New List(Of ModelDoc2)
        ''' <summary>Documents loaded only as references of open assemblies (or closed since).</summary>
        Friend ReadOnly References As New List(Of ModelDoc2)

        ''' <summary>The document in memory with that path or title (with or without its extension), the most recently active first.</summary>
        Private Function Loaded(name As String) As ModelDoc2
            Return Named(Enumerable.Reverse(Documents).Concat(Enumerable.Reverse(References)), name)
        End Function

        ''' <summary>The first of docs with that path or title; as on Windows, "/" and "\" in a path are the same and case does not count.</summary>
        Private Shared Function Named(docs As IEnumerable(Of ModelDoc2), name As String) As ModelDoc2
            Return docs.FirstOrDefault(Function(d) String.Equals(d.PathName, WindowsPath(name), StringComparison.OrdinalIgnoreCase) OrElse String.Equals(d.GetTitle, name, StringComparison.OrdinalIgnoreCase) OrElse
                                           String.Equals(IO.Path.GetFileNameWithoutExtension(d.GetTitle), name, StringComparison.OrdinalIgnoreCase))
        End Function

        ''' <summary>The document in memory for the path, loaded as a reference when it is not yet.</summary>
        Friend Function Reference(path As String) As ModelDoc2
            Dim full = WindowsPath(IO.Path.GetFullPath(NativePath(path)))
            Dim doc = Loaded(full)
            If doc Is Nothing Then
                doc = LoadDocument(full)
                References.Add(doc)
            End If
            Return doc
        End Function

        ''' <summary>Opens a document, or returns it when it is open already, and makes it active.</summary>
        Friend Function Open(path As String) As ModelDoc2
            Dim doc = Reference(path)
            References.Remove(doc)
            Documents.Remove(doc)
            Documents.Add(doc)
            Return doc
        End Function

        Public Function ActiveDoc() As ModelDoc2
            Return Documents.LastOrDefault
        End Function
        ''' <summary>The active configuration of the document in memory with that path or title; "" when there is none.</summary>
        Public Function GetActiveConfigurationName(filePathName As String) As String
            Return If(CStr(Loaded(filePathName)?.ActiveConfigurationElement?.@name), "")
        End Function
        ''' <summary>Returns the document in memory that FileName names (full path, or title with or
        ''' without extension) or loads the file, and makes it the active document. A name that is
        ''' neither open nor a file gives Nothing and Errors = 2 (swFileNotFoundError). A Configuration
        ''' other than "" is shown.</summary>
        Public Function OpenDoc6(FileName As String, Type As Integer, Options As Integer, Configuration As String, ByRef Errors As Integer, ByRef Warnings As Integer) As ModelDoc2
            Errors = 0 : Warnings = 0
            Dim doc = Loaded(FileName)
            If doc IsNot Nothing Then
                doc = Open(doc.PathName)
            ElseIf IO.File.Exists(NativePath(FileName)) Then
                doc = Open(FileName)
            Else
                Errors = 2
                Return Nothing
            End If
            If Not String.IsNullOrEmpty(Configuration) Then doc.ShowConfiguration(Configuration)
            Return doc
        End Function
        ''' <summary>Makes the open document with that path or title the active one.</summary>
        Public Function ActivateDoc3(name As String, useUserPreferences As Boolean, options As Integer, ByRef errors As Integer) As Object
            Dim doc = Named(Enumerable.Reverse(Documents), name)
            errors = If(doc Is Nothing, 1, 0)
            If doc IsNot Nothing Then Open(doc.PathName)
            Return doc
        End Function
        ''' <summary>Closes the window of the document with that path or title; it stays in memory as a reference.</summary>
        Public Sub CloseDoc(name As String)
            Dim doc = Named(Enumerable.Reverse(Documents), name)
            If doc Is Nothing Then Return
            Documents.Remove(doc)
            References.Add(doc)
        End Sub
        ''' <summary>The application's integer options by swUserPreferenceIntegerValue_e number;
        ''' 75 (swStepAP) starts at SolidWorks' default, AP214, and the STEP export reads it.</summary>
        Friend ReadOnly IntegerPreferences As New Dictionary(Of Integer, Integer) From {{swUserPreferenceIntegerValue_e.swStepAP, swStepAP_e.swStepAP214_CD}}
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
        ''' <summary>The default template for a swDocumentTypes_e: Part.PRTDOT, Assembly.ASMDOT or
        ''' Drawing.DRWDOT in the folder templates beside this library (the stand-in's own XML).</summary>
        Public Function GetDocumentTemplate(Mode As Integer, TemplateName As String, PaperSize As Integer, Width As Double, Height As Double) As String
            If TemplateName <> "" Then Return TemplateName
            Dim file = {"", "Part.PRTDOT", "Assembly.ASMDOT", "Drawing.DRWDOT"}(Mode)
            Return WindowsPath(IO.Path.Combine(IO.Path.GetDirectoryName(GetType(SldWorks).Assembly.Location), "templates", file))
        End Function
        ''' <summary>A new, unsaved document made from a template file, made active.</summary>
        Public Function NewDocument(TemplateName As String, PaperSize As Integer, Width As Double, Height As Double) As ModelDoc2
            Dim doc = LoadDocument(TemplateName)
            doc.PathName = ""
            Documents.Add(doc)
            Return doc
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
        Public Function IActiveDoc() As ModelDoc2
            Return ActiveDoc()
        End Function
        ''' <summary>As ActivateDoc3.</summary>
        Public Function ActivateDoc2(Name As String, Silent As Boolean, ByRef Errors As Integer) As ModelDoc2
            Return CType(ActivateDoc3(Name, False, 0, Errors), ModelDoc2)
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
            Return New MathUtility
        End Function
        ''' <summary>Every document in memory: the open ones and those loaded as references.</summary>
        Public Function GetDocuments() As Object()
            Return Documents.Concat(References).ToArray
        End Function
        Public Function DocumentVisible(Optional arg1 As Object = Nothing, Optional arg2 As Object = Nothing) As Object
            Throw New NotImplementedException("SldWorks.DocumentVisible")
        End Function
        Public Function RunMacro2(Optional arg1 As Object = Nothing, Optional arg2 As Object = Nothing, Optional arg3 As Object = Nothing, Optional arg4 As Object = Nothing, Optional arg5 As Object = Nothing) As Object
            Throw New NotImplementedException("SldWorks.RunMacro2")
        End Function
    End Class
End Namespace
