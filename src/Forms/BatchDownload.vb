' Lets the user edit a batch list of video links, one per line, that is loaded from and saved back
' to the batch settings list. While a check box is on, a timer polls the clipboard and appends any
' new valid YouTube link to the text box. On confirm the list is validated and saved. If the main
' form's URL box is empty or already holds the batch URL from Core.Batch.GetUrl(False), it is
' filled from Core.Batch.GetUrl(True) and quiet mode is set. Closing stops the timer and clears
' the shared form reference.
Imports VellaZa.Suite.Controls.GradientPanel
Imports System.Globalization

Namespace YouChoob.Forms
Class BatchDownload
    ''' <summary>
    ''' Holds the last link the clipboard timer appended, or skipped because it matched the main URL
    ''' box. Without it, the same clipboard content would be re-added on every tick after the user
    ''' deleted it from the box.
    ''' </summary>
    Private LastAddedUrl As String = ""

    Private Sub BatchDownload_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        With graBottom.Button2
            .Font = New Font(.Font.Name, .Font.Size, FontStyle.Bold)
        End With

        ' Escape triggers Button1, which closes the form without saving.
        Me.CancelButton = graBottom.Button1
        LoadURLs()

        ' Checking the box raises CheckedChanged, and that handler starts the timer.
        If Common.Settings.Main.Batch.MonitorClipboardForLinks Then
            chkMonitorClipboard.Checked = True
        End If
    End Sub

    Private Sub BatchDownload_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        tmrMonitorClipboard.Enabled = False
        Common.Forms.BatchDownload = Nothing
    End Sub

    Private Sub chkMonitorClipboard_CheckedChanged(sender As Object, e As EventArgs) Handles chkMonitorClipboard.CheckedChanged
        tmrMonitorClipboard.Enabled = chkMonitorClipboard.Checked
    End Sub

    Private Sub graBottom_Button2Clicked(sender As Object, e As EventArgs) Handles graBottom.Button2Clicked
        If SaveURLs() Then
            ' The main URL is replaced only when empty or equal, ignoring case, to the batch URL,
            ' so a link the user typed there is kept. Plain Or evaluates both sides.
            If Common.Settings.Main.Batch.List.Count > 0 AndAlso (Common.Forms.Main.txtStep1_VideoPageUrl.TextLength = 0 Or String.Equals(Common.Forms.Main.txtStep1_VideoPageUrl.Text.ToLower(CultureInfo.InvariantCulture), Core.Batch.GetUrl(False).ToLower(CultureInfo.InvariantCulture))) Then
                Dim NewUrl = Core.Batch.GetUrl(True)

                If NewUrl IsNot Nothing Then
                    Common.Forms.Main.txtStep1_VideoPageUrl.Text = NewUrl
                    If Common.Settings.Main.Batch.List.Count > 0 Then
                        Common.RuntimeData.QuietMode = True
                    End If
                End If
            End If
            Me.Close()
        End If
    End Sub

    Private Sub tmrMonitorClipboard_Tick(sender As Object, e As EventArgs) Handles tmrMonitorClipboard.Tick
        Dim clipText As String = ""
        Dim trim As Char() = {" "c, ControlChars.Cr, ControlChars.Lf}

        Try
            ' Clipboard reads can throw, for example while another process holds the clipboard.
            ' This tick is then skipped, and the next tick tries again.
            clipText = Clipboard.GetText(TextDataFormat.Text)
        Catch ex As Exception
            Exit Sub
        End Try

        If clipText IsNot Nothing Then
            clipText = clipText.Trim(trim)
            If Utility.Url.IsValidYouTubeLink(clipText) Then
                clipText = Utility.Url.SanitiseYouTubeLink(clipText)

                If LastAddedUrl <> clipText Then

                    ' Splitting on Cr and Lf separately leaves empty pieces between them. These
                    ' never match the non-empty clipText.
                    Dim URLList As String() = txtDownloadURLs.Text.Split(ControlChars.Cr, ControlChars.Lf)

                    If clipText.ToLower(CultureInfo.InvariantCulture) = Common.Forms.Main.txtStep1_VideoPageUrl.Text.ToLower(CultureInfo.InvariantCulture) Then ' Never add currently processing URL
                        LastAddedUrl = clipText
                        Exit Sub
                    End If

                    For Each URL As String In URLList
                        If URL.Trim(trim).ToLower(CultureInfo.InvariantCulture) = clipText.ToLower(CultureInfo.InvariantCulture) Then ' Do the URLs match?
                            Exit Sub ' Yes, pointless adding it
                        End If
                    Next

                    ' Add a carriage return first if it's not set yet
                    If txtDownloadURLs.TextLength = 0 Or txtDownloadURLs.Text.EndsWith(ControlChars.CrLf, StringComparison.OrdinalIgnoreCase) Then
                        ' The link is appended with no separator when the box is empty or already
                        ' ends in CrLf; otherwise a CrLf goes first. For example, "a" plus a link
                        ' gives "a", CrLf, then the link.
                        txtDownloadURLs.AppendText(clipText)
                    Else
                        txtDownloadURLs.AppendText(ControlChars.CrLf & clipText)
                    End If

                    If Common.Settings.Main.Batch.PlaySoundOnClipboardImportedLink Then
                        Media.SystemSounds.Hand.Play()
                    End If

                    LastAddedUrl = clipText
                End If
            End If
        End If
    End Sub

    Private Sub LoadURLs()
        For Each Line As String In Common.Settings.Main.Batch.List
            If Line.Length > 0 Then
                ' Every loaded line gets a trailing CrLf. A freshly loaded list therefore ends in
                ' CrLf, and the first clipboard link is appended directly after it.
                txtDownloadURLs.AppendText(Line & ControlChars.CrLf)
            End If
        Next
    End Sub

    Private Function SaveURLs() As Boolean
        Dim InvalidUrl As Boolean
        ' Lines end in CrLf, or in Lf alone where Mono's text box typed them; the empty pieces
        ' between Cr and Lf fail the length test.
        Dim lines As String() = txtDownloadURLs.Text.Split(ControlChars.Cr, ControlChars.Lf)
        ' The list is rebuilt from scratch. When an invalid line exists, the valid lines are still
        ' added before False is returned.
        Common.Settings.Main.Batch.List.Clear()
        For Each line As String In lines
            ' Empty pieces and lines of two or fewer non-space characters are dropped silently
            ' rather than reported. Only the validity check uses the trimmed text; AddUrl receives
            ' the line untrimmed.
            If line.Trim.Length > 2 Then
                If Utility.Url.IsValidYouTubeLink(line.Trim) Then
                    Core.Batch.AddUrl(line)
                Else
                    InvalidUrl = True
                End If
            End If
        Next

        If InvalidUrl Then
            MessageBox.Show("There is at least one invalid YouTube link in the list." & ControlChars.CrLf & "Please correct it before continuing.", "Save", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return False
        End If

        Return True
    End Function
End Class
End Namespace
