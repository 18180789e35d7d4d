' Checks and tidies user-entered YouTube links and bare video ids, and opens links in the shell's
' default handler. Link checks are simple string tests, not full URL parsing.
Namespace YouChoob.Utility
Class Url

    'See if it's a valid YouTube url
    'Note: The link must contain 'http://' and 'youtube.'
    Friend Shared Function IsValidYouTubeLink(ByVal url As String) As Boolean
        If url IsNot Nothing AndAlso url.Length > 0 AndAlso
            url.StartsWith("http://", StringComparison.OrdinalIgnoreCase) AndAlso
            url.Contains("youtube.") Then
            Return True
        End If

        Return False
    End Function

    ''' <summary>
    ''' Returns true if url is likely to be a YouTube video id (eg. W6SMYW79-8E), false if not.
    ''' </summary>
    Friend Shared Function IsYouTubeVideoId(ByVal url As String) As Boolean
        If url Is Nothing Then Return False
        If url.Length = 0 Then Return False

        ' After trimming, an id must be longer than 7 characters and contain only letters, digits,
        ' underscore or hyphen. The Contains tests reject common link characters before the
        ' per-character scan.
        url = url.Trim
        Return Not url.Contains(":") AndAlso
               Not url.Contains("/") AndAlso
               Not url.Contains(".") AndAlso
               Not url.Contains(Chr(34)) AndAlso
               Not url.Contains(" ") AndAlso
               Not url.Contains(Chr(9)) AndAlso
               Not url.Contains(Environment.NewLine) AndAlso
               Not ContainsInvalidIdCharacters(url) AndAlso
               url.Length > 7
    End Function

    Friend Shared Function SanitiseYouTubeLink(ByVal url As String) As String
        If url Is Nothing Then Return Nothing
        ' Rewrites the embedded "/v/" form into a watch query so the same later handling applies.
        If url.Contains("/v/") Then url = url.Replace("/v/", "/watch?v=")
        If url.Contains("/V/") Then url = url.Replace("/V/", "/watch?v=")

        'corrects profile link in link references
        If url.Contains("profile?user=") Then
            ' Splitting on "/" with empty entries removed drops the gap after "http:", so arr(0)
            ' is the scheme and arr(1) the host. The last segment is taken as the id, giving
            ' scheme//host/watch?v=lastSegment.
            Dim arr As String() = url.Split({"/"c}, StringSplitOptions.RemoveEmptyEntries)
            If arr.Length > 1 Then
                url = arr(0) & "//" & arr(1) & "/watch?v=" & arr(arr.Length - 1)
            End If
        End If

        'Return up to first &
        Dim ampersandPosition As Integer = url.IndexOf("&"c)

        ' Keeps only the part before the first '&', dropping extra query parameters. An ampersand
        ' at index 4 or less leaves the string whole.
        If ampersandPosition > 4 Then
            Return url.Substring(0, ampersandPosition)
        Else
            Return url
        End If
    End Function

    ''' <summary>
    ''' Lower-cases each character and looks it up in the allowed set. It returns True at the first
    ''' miss, and an empty id returns False.
    ''' </summary>
    Friend Shared Function ContainsInvalidIdCharacters(ByVal id As String) As Boolean
        Dim allowedIdCharacters() As Char = New Char() {"a"c, "b"c, "c"c, "d"c, "e"c, "f"c, "g"c, "h"c, "i"c, "j"c, "k"c, "l"c, "m"c, "n"c,
                                                        "o"c, "p"c, "q"c, "r"c, "s"c, "t"c, "u"c, "v"c, "w"c, "x"c, "y"c, "z"c,
                                                        "0"c, "1"c, "2"c, "3"c, "4"c, "5"c, "6"c, "7"c, "8"c, "9"c, "_"c, "-"c}
        Dim allowedIdCharacterMatch As Boolean

        For Each c As Char In id
            For Each ac As Char In allowedIdCharacters
                If Char.ToLower(c) = ac Then allowedIdCharacterMatch = True
            Next

            If allowedIdCharacterMatch = False Then Return True
            allowedIdCharacterMatch = False
        Next

        Return False
    End Function

    ''' <summary>
    ''' Nothing or an empty string is ignored.
    ''' </summary>
    Friend Shared Sub LaunchBrowser(ByVal url As String)
        If url Is Nothing Then Exit Sub
        If url.Length = 0 Then Exit Sub

        Try
            ' If the shell cannot open the link, the link is copied to the clipboard and the error
            ' is shown instead.
            Process.Start(url)
        Catch ex As Exception
            Clipboard.SetText(url)
            MessageBox.Show("There was an error while trying to launch your browser to view the following link. " &
                            "The link has been copied to your clipboard so you can manually paste it into your browser." & vbNewLine & vbNewLine &
                            "    URL: " & url & vbNewLine &
                            "    Error: " & ex.Message, "Launch URL", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub
End Class
End Namespace
