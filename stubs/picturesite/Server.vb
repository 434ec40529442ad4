' Stand-in for the picture site (www.picturesite.example), which can't be had here.
' It serves the files of a folder over HTTP; the program reaches it through http_proxy.
' Usage: mono picturesite.exe FOLDER PORT
Public Module Server

    Sub Main(ByVal args() As String)
        Start(args(0), CInt(args(1)))
        Console.WriteLine("Picture site stand-in serving " & args(0) & " on port " & args(1))
        Threading.Thread.Sleep(Threading.Timeout.Infinite)
    End Sub

    ' Serves the folder's files on the port in the background; Stop the listener to end it.
    Public Function Start(ByVal folder As String, ByVal port As Integer) As HttpListener
        Dim listener As New HttpListener
        listener.Prefixes.Add("http://*:" & port & "/")
        listener.Start()
        Dim worker As New Threading.Thread(Sub() Serve(listener, folder))
        worker.IsBackground = True
        worker.Start()
        Return listener
    End Function

    Private Sub Serve(ByVal listener As HttpListener, ByVal folder As String)
        Do
            Dim context As HttpListenerContext
            Try
                context = listener.GetContext()
            Catch ex As Exception
                Exit Do ' the listener was stopped
            End Try
            ' A proxy request carries the whole URL; only its path picks the file.
            Dim file As String = IO.Path.Combine(folder, Uri.UnescapeDataString(context.Request.Url.AbsolutePath.TrimStart("/"c)))
            Dim response As HttpListenerResponse = context.Response
            If IO.File.Exists(file) Then
                Dim data() As Byte = IO.File.ReadAllBytes(file)
                response.ContentType = ContentType(IO.Path.GetExtension(file).ToLowerInvariant())
                response.ContentLength64 = data.Length
                response.OutputStream.Write(data, 0, data.Length)
            Else
                response.StatusCode = 404
            End If
            response.Close()
        Loop
    End Sub

    Private Function ContentType(ByVal extension As String) As String
        Select Case extension
            Case ".xml"
                Return "text/xml"
            Case ".png"
                Return "image/png"
            Case ".jpg", ".jpeg"
                Return "image/jpeg"
            Case ".aspx", ".html", ".htm"
                Return "text/html"
            Case Else
                Return "application/octet-stream"
        End Select
    End Function
End Module
