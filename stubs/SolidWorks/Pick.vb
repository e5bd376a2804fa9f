' Stand-in for the user's pick in the SolidWorks graphics area. SLDWORKS_PICK names a text file;
' each line appended to it names an entity of the active document: in a part a dimension
' (D1@Sketch1), in an assembly a dimension of a component (D1@Sketch1@Bracket-1, the component
' by its path from the top assembly, e.g. SubFrame-1/Bracket-1). The pick replaces the selection
' on the UI thread (through an open form) and raises the document's NewSelectionNotify. Lines
' already in the file when the watch first sees it are not picks; a file that does not exist then
' starts empty.
Imports System.Windows.Forms

Namespace SolidWorks.Interop.sldworks
    Friend Module Pick
        Private Watch As Threading.Timer
        Private ReadOnly Seen As New Dictionary(Of String, Long)

        ''' <summary>Starts watching SLDWORKS_PICK (read anew at each look, every 200 ms).</summary>
        Friend Sub StartWatch()
            If Watch Is Nothing Then Watch = New Threading.Timer(AddressOf Look, Nothing, 0, 200)
        End Sub

        ''' <summary>A fault here (file, window closing) must not end the program: it waits for the next look.</summary>
        Private Sub Look(state As Object)
            Try
                LookOnce()
            Catch ex As Exception
                Console.Error.WriteLine("SLDWORKS_PICK: " & ex.Message)
            End Try
        End Sub

        Private Sub LookOnce()
            Dim path = Environment.GetEnvironmentVariable("SLDWORKS_PICK")
            If String.IsNullOrEmpty(path) Then Return
            SyncLock Seen
                If Not File.Exists(path) Then
                    Seen(path) = 0
                    Return
                End If
                Dim length = New FileInfo(path).Length
                If Not Seen.ContainsKey(path) OrElse length < Seen(path) Then Seen(path) = length
                If length = Seen(path) Then Return
                Dim added As String
                Using stream As New FileStream(path, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
                    stream.Position = Seen(path)
                    added = New StreamReader(stream).ReadToEnd
                End Using
                Dim complete = added.LastIndexOf(vbLf)
                If complete < 0 Then Return
                ' The picks wait while no window is open to take them.
                Dim form = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(f) f.IsHandleCreated AndAlso f.Visible)
                If form Is Nothing Then Return
                Seen(path) += Text.Encoding.UTF8.GetByteCount(added.Substring(0, complete + 1))
                For Each line In added.Substring(0, complete).Split(ChrW(10))
                    Dim name = line.Trim
                    If name <> "" Then form.BeginInvoke(New Action(Sub() Select1(name)))
                Next
            End SyncLock
        End Sub

        ''' <summary>Selects the named entity of the active document and tells the document.</summary>
        Friend Sub Select1(name As String)
            Dim doc = SldWorks.Running.ActiveDoc
            If doc Is Nothing Then Return
            Dim picked = Find(doc, name)
            If picked Is Nothing Then
                Console.Error.WriteLine("SLDWORKS_PICK: no " & name & " in " & doc.GetTitle)
                Return
            End If
            doc.Selection.Clear()
            doc.Selection.Add(picked)
            doc.OnNewSelection()
        End Sub

        ''' <summary>The display dimension a pick names, or Nothing.</summary>
        Friend Function Find(doc As ModelDoc2, name As String) As DisplayDimension
            Dim parts = name.Split({"@"c}, 3)
            If parts.Length < 2 Then Return Nothing
            Dim dimName = parts(0) & "@" & parts(1)
            If parts.Length = 2 Then
                Dim element = CType(doc.GetEquationMgr, EquationMgr).FindDimension(dimName)
                Return If(element Is Nothing, Nothing, New DisplayDimension(doc, element, dimName & "@" & doc.GetTitle))
            End If
            If TypeOf doc IsNot AssemblyDoc Then Return Nothing
            Dim comp = CType(CType(doc, AssemblyDoc).GetComponents(False), Object()).Cast(Of Component2).FirstOrDefault(Function(c) String.Equals(c.Name2, parts(2), StringComparison.OrdinalIgnoreCase))
            Dim compDoc = If(comp Is Nothing, Nothing, CType(comp.GetModelDoc2, ModelDoc2))
            If compDoc Is Nothing Then Return Nothing
            Dim dimension = CType(compDoc.GetEquationMgr, EquationMgr).FindDimension(dimName)
            If dimension Is Nothing Then Return Nothing
            Return New DisplayDimension(compDoc, dimension, dimName & "@" & comp.Name2 & "@" & IO.Path.GetFileNameWithoutExtension(NativePath(doc.PathName)))
        End Function
    End Module
End Namespace
