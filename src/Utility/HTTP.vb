' Streams the body of an HTTP response into a local file in fixed-size chunks, reporting the start
' and the running byte total through an optional DownloadFileInfo, whose methods re-raise them as
' events. The shared EnableDownloading flag is set True at the start of each call and checked
' before every chunk. UI code run during Application.DoEvents can set it False to cancel, and the
' call then returns False. An optional DownloadFileFlags overrides the request's timeout, user
' agent, pipelining and referer.
Namespace YouChoob.Utility
Class HTTP
    ''' <summary>
    ''' Shared by every call. Setting it False mid-download stops the loop before the next chunk,
    ''' and the flag itself becomes the function's result.
    ''' </summary>
    Friend Shared EnableDownloading As Boolean = True

    'Note: If flags is nothing, default values are used
    Friend Shared Function DownloadFileWithProgress(ByVal uri As Global.System.Uri, ByVal localFilename As String, ByVal downloadFileInfoCallBack As DownloadFileInfo, Optional ByVal flags As DownloadFileFlags = Nothing) As Boolean
        'Adjust the byte array to match download bandwidth limitation
        Dim bytesCapacity As Integer = 3027
        ' VB array bounds are upper indices, so subtracting one gives exactly bytesCapacity
        ' elements, matching the count requested from each Read.
        Dim bytes(bytesCapacity - 1) As Byte
        ' Reset here so that a cancel left over from an earlier download does not stop this one at
        ' once.
        EnableDownloading = True

        Dim httpWebRequest As Global.System.Net.HttpWebRequest = DirectCast(Global.System.Net.WebRequest.Create(uri), Global.System.Net.HttpWebRequest)
        'careful, some websites check the referer (e.g. http://www.example.com/video.mp4, referer: http://www.example.com/)
        httpWebRequest.Referer = "http://" & uri.Host & "/"
        ' These defaults apply only when flags is Nothing. A fresh DownloadFileFlags sets
        ' Pipelined to True, so passing one is not the same as passing Nothing.
        httpWebRequest.Timeout = 10000
        httpWebRequest.Pipelined = False
        If Not flags Is Nothing Then
            httpWebRequest.Timeout = flags.Timeout
            httpWebRequest.UserAgent = flags.UserAgent
            httpWebRequest.Pipelined = flags.Pipelined
            ' An empty Referer keeps the host-root referer set above.
            If flags.Referer.Length > 0 Then httpWebRequest.Referer = flags.Referer
        End If

        Dim ws As Global.System.Net.WebResponse
        Dim rs As Global.System.IO.Stream

        ' Any failure to get a response, such as a timeout or an error status (which
        ' HttpWebRequest raises as an exception), returns False before the local file is touched.
        Try
            ws = httpWebRequest.GetResponse
            rs = ws.GetResponseStream
        Catch ex As Exception
            Return False
        End Try

        ' A length of 0, or -1 when the server sends none, is rejected without creating the file,
        ' so downloads of unknown size are refused.
        If ws.ContentLength > 0 Then
            If Not downloadFileInfoCallBack Is Nothing Then
                downloadFileInfoCallBack.EventDownloadStarting(uri, localFilename, ws)
            End If
        Else
            rs.Close()
            Return False
        End If

        Dim countBytesRead As Integer

        Dim bytesRead As Integer
        countBytesRead = 0

        'delete file, in case it already exists
        Try
            ' A failed delete is ignored, and File.Create below then decides whether the path is
            ' usable.
            If Global.System.IO.File.Exists(localFilename) Then Global.System.IO.File.Delete(localFilename)
        Catch exception As Exception
            'ignore error deleting file, it might not exist yet...
        End Try

        Dim writeStream As Global.System.IO.FileStream
        Try
            writeStream = Global.System.IO.File.Create(localFilename)
        Catch exception As Exception
            rs.Close()
            Return False
        End Try

        Try
            While EnableDownloading
                ' Read returns 0 at the end of the stream, which ends the loop normally.
                bytesRead = rs.Read(bytes, 0, bytesCapacity)
                If bytesRead <= 0 Then Exit While
                writeStream.Write(bytes, 0, bytesRead)

                countBytesRead += bytesRead

                If Not downloadFileInfoCallBack Is Nothing Then
                    ' Passes the cumulative total, not the chunk size: after three full reads it
                    ' reports 3 × 3027 = 9081. Listeners can compare this with the ContentLength
                    ' of the response given in DownloadStarting.
                    downloadFileInfoCallBack.EventDownloadPercentage(uri, localFilename, countBytesRead)
                End If

                ' Lets the UI repaint, and gives its handlers the chance to clear
                ' EnableDownloading between chunks.
                Application.DoEvents()
            End While
        Catch exception As Exception
            rs.Close()
            writeStream.Close()
            ' A read or write error closes both streams and leaves the partial file in place.
            Return False
        End Try

        rs.Close()
        writeStream.Close()

        ' Runs only after a cancel. It deletes the paths held by YouChoob.Core.EngineOld, not
        ' localFilename.
        If EnableDownloading = False AndAlso Common.Settings.Main.Downloads.DeleteIncompleteDownloads Then
            IO.File.Delete(YouChoob.Core.EngineOld.LocalFilename)
            IO.File.Delete(YouChoob.Core.EngineOld.LocalVideoThumbnailFilename)
        End If

        ' True when the loop ended at the end of the stream, False when it was cancelled.
        Return EnableDownloading
    End Function

    ''' <summary>
    ''' Lets the download routine raise events through a plain method call; listeners attach with
    ''' WithEvents or AddHandler.
    ''' </summary>
    Class DownloadFileInfo
        Friend Event DownloadStarting(ByVal uri As Global.System.Uri, ByVal localFilename As String, ByVal webResponse As Global.System.Net.WebResponse)
        Friend Sub EventDownloadStarting(ByVal uri As Global.System.Uri, ByVal localFilename As String, ByVal webResponse As Global.System.Net.WebResponse)
            RaiseEvent DownloadStarting(uri, localFilename, webResponse)
        End Sub


        Friend Event DownloadPercentage(ByVal uri As Global.System.Uri, ByVal localFilename As String, ByVal bytesRead As Long)
        Friend Sub EventDownloadPercentage(ByVal uri As Global.System.Uri, ByVal localFilename As String, ByVal bytesRead As Long)
            RaiseEvent DownloadPercentage(uri, localFilename, bytesRead)
        End Sub
    End Class

    'flags are used to optionally set certain options of the HTTP request
    Class DownloadFileFlags
        Friend Timeout As Integer = 10000
        Friend Referer As String = ""
        Friend UserAgent As String = ""
        Friend Pipelined As Boolean = True

        Sub New()
        End Sub

        ''' <summary>
        ''' The fields stay public, so callers can also change individual defaults after using the
        ''' empty constructor.
        ''' </summary>
        Sub New(ByVal Timeout As Integer, ByVal Referer As String, ByVal UserAgent As String, ByVal Pipelined As Boolean)
            Me.Timeout = Timeout
            Me.Referer = Referer
            Me.UserAgent = UserAgent
            Me.Pipelined = Pipelined
        End Sub
    End Class
End Class
End Namespace
