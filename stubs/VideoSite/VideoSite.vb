' Stand-in for the video site, written for this project: it serves a folder of video files on
' 127.0.0.1 in the shape that Core/Engine.OLD.vb reads. A file ID.ITAG.EXT is one format of the
' video ID (itag ITAG), ID.txt holds its title and ID.jpg its thumbnail. A watch page lists every
' format of its id; an id with no file at all is not found.
'   VideoSite PORT FOLDER
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports System.Threading

Public Class VideoSite
    Private ReadOnly _listener As TcpListener
    Private ReadOnly _folder As String
    Private ReadOnly _port As Integer

    Public Sub New(ByVal port As Integer, ByVal folder As String)
        _port = port
        _folder = folder
        _listener = New TcpListener(IPAddress.Loopback, port)
    End Sub

    Public Shared Sub Main(ByVal args As String())
        If args.Length <> 2 Then
            Console.Error.WriteLine("Usage: VideoSite PORT FOLDER")
            Environment.Exit(2)
        End If
        Dim site As New VideoSite(CInt(args(0)), args(1))
        site.Start()
        Console.WriteLine("Serving " & args(1) & " on http://127.0.0.1:" & args(0) & "/")
        Thread.Sleep(Timeout.Infinite)
    End Sub

    Public Sub Start()
        _listener.Start()
        Dim listening As New Thread(AddressOf Listen) With {.IsBackground = True}
        listening.Start()
    End Sub

    Public Sub [Stop]()
        _listener.Stop()
    End Sub

    Private Sub Listen()
        While True
            Dim client As TcpClient
            Try
                client = _listener.AcceptTcpClient()
            Catch ex As Exception
                Return
            End Try
            ThreadPool.QueueUserWorkItem(Sub(state) Answer(client))
        End While
    End Sub

    ''' <summary>
    ''' Reads one GET request and answers it, whatever host it was addressed to, then closes.
    ''' </summary>
    Private Sub Answer(ByVal client As TcpClient)
        Using client
            Try
                Dim stream As NetworkStream = client.GetStream()
                Dim reader As New StreamReader(stream, Encoding.ASCII)
                Dim target As String = reader.ReadLine().Split(" "c)(1)
                While reader.ReadLine().Length > 0
                End While
                Dim address As New Uri(New Uri("http://127.0.0.1/"), target)
                Dim query As Specialized.NameValueCollection = Web.HttpUtility.ParseQueryString(address.Query)
                Dim parts As String() = address.AbsolutePath.Split("/"c)
                If address.AbsolutePath.EndsWith("/watch") AndAlso query("v") IsNot Nothing Then
                    Dim page As String = WatchPage(query("v"))
                    If page IsNot Nothing Then Send(stream, "200 OK", Encoding.UTF8.GetBytes(page), "text/html; charset=utf-8") : Return
                ElseIf address.AbsolutePath = "/videoplayback" Then
                    Dim file As String = Local(query("file"))
                    If file IsNot Nothing Then Send(stream, "200 OK", IO.File.ReadAllBytes(file), "video/" & IO.Path.GetExtension(file).TrimStart("."c)) : Return
                ElseIf parts.Length = 4 AndAlso parts(1) = "vi" AndAlso parts(3).EndsWith(".jpg") Then
                    Dim file As String = Local(parts(2) & ".jpg")
                    If file IsNot Nothing Then Send(stream, "200 OK", IO.File.ReadAllBytes(file), "image/jpeg") : Return
                End If
                Send(stream, "404 Not Found", Encoding.ASCII.GetBytes("Not found"), "text/plain")
            Catch ex As Exception
                ' A malformed request, or the client went away, e.g. a stopped download.
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' The path of a file of the folder, or Nothing where there is none or the name leaves it.
    ''' </summary>
    Private Function Local(ByVal name As String) As String
        If String.IsNullOrEmpty(name) OrElse IO.Path.GetFileName(name) <> name Then Return Nothing
        Dim file As String = IO.Path.Combine(_folder, name)
        Return If(IO.File.Exists(file), file, Nothing)
    End Function

    Private Function WatchPage(ByVal id As String) As String
        If IO.Path.GetFileName(id) <> id OrElse id.Contains("*") OrElse id.Contains("?") Then Return Nothing
        Dim files As String() = Directory.GetFiles(_folder, id & ".*")
        If files.Length = 0 Then Return Nothing

        Dim title As String = id
        If Local(id & ".txt") IsNot Nothing Then title = IO.File.ReadAllLines(Local(id & ".txt"))(0)
        Dim formats As New List(Of String)
        For Each file As String In files
            Dim name As String() = IO.Path.GetFileName(file).Split("."c)
            Dim itag As Integer
            If name.Length = 3 AndAlso Integer.TryParse(name(1), itag) Then
                ' The engine decodes the address twice, then appends "&signature=".
                Dim address As String = "http://127.0.0.1:" & _port & "/videoplayback?file=" & Uri.EscapeDataString(IO.Path.GetFileName(file))
                formats.Add("itag=" & itag & "&url=" & Uri.EscapeDataString(Uri.EscapeDataString(address)))
            End If
        Next

        Return "<html><head>" & vbLf &
               "<meta name=""title"" content=""" & WebUtility.HtmlEncode(title) & """>" & vbLf &
               "</head><body><script>" & vbLf &
               "  var config = {" & vbLf &
               "    'VIDEO_ID': """ & id & """," & vbLf &
               "  };" & vbLf &
               "</script>" & vbLf &
               "<script>var ytplayer = ytplayer || {};ytplayer.config = {""args"":{""url_encoded_fmt_stream_map"":""" & String.Join(",", formats) & """}};</script>" & vbLf &
               "</body></html>" & vbLf
    End Function

    Private Shared Sub Send(ByVal stream As Stream, ByVal status As String, ByVal body As Byte(), ByVal contentType As String)
        Dim head As Byte() = Encoding.ASCII.GetBytes("HTTP/1.0 " & status & vbCrLf & "Content-Type: " & contentType & vbCrLf & "Content-Length: " & body.Length & vbCrLf & "Connection: close" & vbCrLf & vbCrLf)
        stream.Write(head, 0, head.Length)
        stream.Write(body, 0, body.Length)
    End Sub
End Class
