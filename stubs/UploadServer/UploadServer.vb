' Stand-in for the review server's upload script, which can't be had here. Run it as
' "UploadServer.exe <port> <folder>" and point the program at it with the proxy setting
' (http_proxy=http://127.0.0.1:<port>). It takes the program's multipart/form-data POST, saves the
' file's bytes under the file's own name in <folder> and answers 200; a POST with no file gets 400.
Imports System.IO
Imports System.Net
Imports System.Text

Public Module UploadServer

    Public Sub Main(args As String())
        Dim folder = Directory.CreateDirectory(args(1)).FullName
        Dim listener = New HttpListener()
        ' The proxied request names the upload host, not this one, so the prefix takes any host.
        listener.Prefixes.Add(String.Format("http://*:{0}/", args(0)))
        listener.Start()
        Do
            Dim context = listener.GetContext()
            Dim saved = SaveFile(context.Request, folder)
            If saved Is Nothing Then
                context.Response.StatusCode = 400
            Else
                Console.WriteLine("Saved " & saved)
            End If
            context.Response.Close()
        Loop
    End Sub

    ''' <summary>
    ''' Saves the first part of the request that carries a file name, and returns its path, or
    ''' Nothing when there is none.
    ''' </summary>
    Private Function SaveFile(request As HttpListenerRequest, folder As String) As String
        Dim contentType = If(request.ContentType, "")
        Dim boundaryAt = contentType.IndexOf("boundary=")
        If request.HttpMethod <> "POST" OrElse boundaryAt < 0 Then Return Nothing

        ' Latin-1 maps each byte to one character, so the file's bytes pass through unchanged.
        Dim latin1 = Encoding.GetEncoding(28591)
        Dim body As String
        Using reader = New StreamReader(request.InputStream, latin1)
            body = reader.ReadToEnd()
        End Using

        Dim boundary = "--" & contentType.Substring(boundaryAt + 9).Trim(""""c)
        For Each part In body.Split(New String() {boundary}, StringSplitOptions.None)
            Dim headersEnd = part.IndexOf(vbCrLf & vbCrLf)
            Dim nameAt = part.IndexOf("filename=""")
            If headersEnd < 0 OrElse nameAt < 0 OrElse nameAt > headersEnd Then Continue For

            Dim name = part.Substring(nameAt + 10, part.IndexOf(""""c, nameAt + 10) - nameAt - 10)
            Dim content = part.Substring(headersEnd + 4, part.Length - headersEnd - 6)
            Dim path = IO.Path.Combine(folder, IO.Path.GetFileName(name))
            File.WriteAllBytes(path, latin1.GetBytes(content))
            Return path
        Next
        Return Nothing
    End Function
End Module
