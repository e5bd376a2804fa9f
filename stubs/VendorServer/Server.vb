' Stand-in for the vendor's web servers (updates, analytics, bug reports), for trying SWXHelper
' on this machine. Plain HTTP on 127.0.0.1; start.sh puts TLS in front of it on port 443 and
' points the host names that SWXHelper names at this machine.
'   GET  /<path>        the file <folder>/www/<path>, e.g. SWXHelper-Updates/Version
'   GET  /PHP/<page>    200, so that the page counts as reachable
'   POST /PHP/<page>    the form is appended to <folder>/received/<page>.log; answers "OK"
' Usage: VendorServer.exe <folder> <port> <host name>... (the names it answers for, which must
' point at this machine)
Module Server

    Sub Main(args As String())
        Dim folder = Path.GetFullPath(args(0))
        Dim port = args(1)
        Dim listener As New HttpListener
        For Each name In args.Skip(2)
            listener.Prefixes.Add("http://" & name & ":" & port & "/")
        Next
        listener.Start()
        Console.WriteLine("Vendor server on port " & port & " for " & folder)
        Do
            Dim context = listener.GetContext()
            Try
                Answer(context, folder)
            Catch ex As Exception
                Console.WriteLine(ex.Message)
            End Try
            context.Response.Close()
        Loop
    End Sub

    Private Sub Answer(context As HttpListenerContext, folder As String)
        Dim request = context.Request
        Dim page = Uri.UnescapeDataString(request.Url.AbsolutePath).TrimStart("/"c)
        Dim text As String
        If page.StartsWith("PHP/") AndAlso request.HttpMethod = "POST" Then
            Dim body As String
            Using reader As New StreamReader(request.InputStream, request.ContentEncoding)
                body = reader.ReadToEnd()
            End Using
            Directory.CreateDirectory(Path.Combine(folder, "received"))
            File.AppendAllText(Path.Combine(folder, "received", Path.GetFileName(page) & ".log"), request.Url.Host & " " & body & vbLf)
            text = "OK"
        ElseIf page.StartsWith("PHP/") Then
            text = "OK"
        Else
            Dim file = Path.GetFullPath(Path.Combine(folder, "www", page))
            If Not file.StartsWith(Path.Combine(folder, "www")) OrElse Not IO.File.Exists(file) Then
                context.Response.StatusCode = 404
                Return
            End If
            text = IO.File.ReadAllText(file)
        End If
        Dim bytes = System.Text.Encoding.UTF8.GetBytes(text)
        context.Response.ContentType = "text/plain"
        context.Response.OutputStream.Write(bytes, 0, bytes.Length)
    End Sub

End Module
