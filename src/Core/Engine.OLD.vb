' Downloads one video from the page URL typed into the main form. DownloadVideo fetches the page
' to a temporary file and scans it line by line for the title, the stream format map, the video
' id, the start time and the key. It then has the user choose a format and a filename and starts
' background threads for the thumbnail and the video. The shared fields carry state from the UI
' thread to those threads: DownloadVideo fills VideoUrl, VideoFormat, LocalFilename and the
' thumbnail paths before doDownloadVideo reads them. Progress comes in through handlers attached
' to downloadCallBack for the length of one download and is written to RuntimeData and the Gui
' helpers. StartNextBatchDownload chains batch entries by setting the URL and enabling a timer.
Imports System.Net
Imports System.Threading
Imports System.Web
Imports System.Xml.Serialization
Imports VellaZa.Suite.Controls.ExtensionMethods
Imports System.Text.RegularExpressions
Imports System.Drawing
Imports System.Windows.Forms
Imports Newtonsoft.Json.Linq
Imports YouChoob.Utility.HTTP
Imports YouChoob.Utility
Imports YouChoob.Common
Imports YouChoob.Types
Imports YouChoob.Common.Forms
Imports Newtonsoft.Json
Imports Settings = YouChoob.Common.Settings

Namespace YouChoob.Core

    ''' <summary>
    ''' Every member is Shared, so the fields describe one current download at a time and are
    ''' reassigned by each call to DownloadVideo.
    ''' </summary>
    Friend Class EngineOld

        ''' <summary>
        ''' Set only by the two parsers in the last region, and only when the user accepts the
        ''' runtime prompt; DownloadVideo checks it so it can exit without showing that error a
        ''' second time.
        ''' </summary>
        Private Shared Property DotNetInstallError As Boolean
        Friend Shared threadDoDownload, threadDownloadThumbnail As Thread
        ''' <summary>
        ''' One shared callback object. doDownloadVideo attaches its handlers before each download
        ''' and detaches them afterwards, so handlers do not pile up across downloads.
        ''' </summary>
        Friend Shared downloadCallBack As New DownloadFileInfo
        Friend Shared LocalFilename As String = ""
        Friend Shared LocalVideoThumbnailFilename As String = ""
        Friend Shared VideoFormat As VideoFormat
        ''' <summary>
        ''' Both are reset to empty at the start of DownloadVideo. An empty VideoThumbnail is what
        ''' lets the thumbnail address be built from the video id later.
        ''' </summary>
        Friend Shared VideoUrl As String = "", VideoThumbnail As String = ""
        Private Shared AvailableFormats As New List(Of VideoFormat)
        ''' <summary>
        ''' Holds the player configuration JSON parsed by GetFormatMap; the attributes keep it out
        ''' of XML and JSON serialization.
        ''' </summary>
        <XmlIgnore()> <JsonIgnore> Private Shared flashVarsObject As JObject

#Region "Thumbnail download and display"

        ''' <summary>
        ''' Runs the thumbnail fetch on its own thread so the UI is not blocked while the save
        ''' dialog is shown. IsBackground means the thread will not keep the process alive when the
        ''' application exits.
        ''' </summary>
        Private Shared Sub DownloadVideoThumbnail()
            threadDownloadThumbnail = New Thread(AddressOf doDownloadVideoThumbnail)
            threadDownloadThumbnail.IsBackground = True
            threadDownloadThumbnail.Name = "Video Thumbnail Downloader"
            threadDownloadThumbnail.Priority = ThreadPriority.Normal
            threadDownloadThumbnail.Start()
        End Sub
        Private Shared Sub doDownloadVideoThumbnail()
            Try

                ' Uses no credentials and no progress UI, allows 5000 ms to connect, and
                ' overwrites any temporary image left by an earlier download.
                My.Computer.Network.DownloadFile(VideoThumbnail, Locations.File.TemporaryImageFile,
                  "", "", False, 5000, True)
                If IO.File.Exists(Locations.File.TemporaryImageFile) Then
                    Gui.VideoThumbnail(Locations.File.TemporaryImageFile)
                    ' The pause and DoEvents come after the image is shown and before it may be
                    ' deleted. The file is kept when thumbnail saving is on, because
                    ' doDownloadVideo copies it next to the video after a successful download.
                    Thread.Sleep(250)
                    Application.DoEvents()
                    If Not Settings.Main.Downloads.SaveThumbnail Then
                        IO.File.Delete(Locations.File.TemporaryImageFile)
                    End If
                End If
            Catch ex As Exception
                ' Any failure, from the fetch or from showing the image, clears the thumbnail
                ' display.
                Gui.VideoThumbnail(Nothing)
            End Try
        End Sub

#End Region

#Region "Main download code"

        ''' <summary>
        ''' Runs on the UI thread. Each early exit puts the Download and Close buttons back into
        ''' their normal state, because those buttons are disabled before the page fetch.
        ''' </summary>
        Friend Shared Sub DownloadVideo()
            Dim VideoTitle As String = ""

            ' The sanitised form replaces the textbox text, so the page fetch and the later test
            ' for "=" in the URL both use it.
            Dim SanitisedURL As String = Url.SanitiseYouTubeLink(Main.txtStep1_VideoPageUrl.Text)
            If SanitisedURL Is Nothing Then
                MessageBox.Show("There was a problem sanitising the entered YouChoob URL.", "Download Video",
                  MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            Main.txtStep1_VideoPageUrl.Text = SanitisedURL

            Main.Cursor = Cursors.WaitCursor
            VideoUrl = ""
            VideoThumbnail = ""
            Gui.HeaderColors(Enumerations.HeaderStatus.Downloading)
            Main.cmdDownload.Text = "Stop"
            ' The button is relabelled Stop but stays disabled until the filename is settled
            ' further down.
            Main.cmdDownload.Enabled = False
            Main.cmdClose.Enabled = False
            Main.prgDownload.Value = 0
            Main.labLocalFilename.Text = "..."
            Main.labDownloaded.Text = "..."
            Main.labRemainingTime.Text = "..."
            Main.labStatus.Text = "Please wait, fetching video page..."
            Main.labStatus.Refresh()
            Main.cmdDownload.Refresh()
            Main.grpDownloadProgress.Refresh()
            ' The page download below blocks the UI thread, so the status changes are painted
            ' first.
            Application.DoEvents()

            Try
                ' Blocking fetch with a 10000 ms connection timeout, overwriting the temporary
                ' page file.
                My.Computer.Network.DownloadFile(Main.txtStep1_VideoPageUrl.Text, _
                  Locations.File.TemporaryFile, "", "", False, 10000, True)
            Catch ex As Exception
                Gui.HeaderColors(Enumerations.HeaderStatus.Fail)
                ' Quiet mode is cleared on a failed page fetch. Both message boxes below are
                ' therefore shown even during a batch, and the batch leaves quiet mode.
                RuntimeData.QuietMode = False
                ' A missing page is recognised only by "404" appearing in the exception message.
                If ex.Message.Contains("404") = True Then
                    Gui.Status("Error; server says the page wasn't found.")
                    If RuntimeData.QuietMode = False Then
                        MessageBox.Show("The YouTube server said the page wasn't found." & ControlChars.CrLf &
                          "Make sure you're entering a valid URL.", "The computer says No",
                          MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    End If
                Else
                    Gui.Status("Error downloading video page from above URL.")
                    If RuntimeData.QuietMode = False Then
                        MessageBox.Show("There was an error downloading the video page." &
                          " This can be down to YouChoob not being able to connect " &
                          "to the YouTube website due to it being down or a firewall blocking access." &
                          ControlChars.CrLf & ControlChars.CrLf & "  Error: " & ex.Message,
                          "The computer says No", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End If
                End If
                Main.cmdDownload.Text = "Download"
                Main.cmdDownload.Enabled = True
                Main.cmdClose.Enabled = True
                Main.Cursor = Cursors.Default
                Exit Sub
            End Try

            'Reading video page line by line so we can extract the relevant code from it
            Gui.Status("Parsing video page...")
            Dim lines() As String
            Try
                ' The page is read as separate lines, so each marker below must sit on a single
                ' line to be found.
                lines = IO.File.ReadAllLines(Locations.File.TemporaryFile)
            Catch ex As Exception
                Gui.HeaderColors(Enumerations.HeaderStatus.Fail)
                Gui.Status("Error downloading video page from above URL.")
                Main.cmdDownload.Text = "Download"
                Main.cmdDownload.Enabled = True
                Main.cmdClose.Enabled = True
                Main.Cursor = Cursors.Default
                Exit Sub
            End Try
            Main.Cursor = Cursors.Default

            ' These are filled during the scan. A later matching line overwrites an earlier one,
            ' except for the format map, which is parsed only until a format has been selected.
            Dim VideoId As String = "", StartTime As String = ""
            Dim SecureKey As String = "", fmt As String = ""
            Dim selectedFormat As VideoFormat = Nothing
            Dim foundFormats As List(Of VideoFormat)
            Dim startIndex, endIndex As Integer

            ' Find the relevant video links
            For Each line As String In lines
                ' Get the video title
                If line.ToLower.Contains("<meta name=""title"" content=") Then
                    ' The +9 skips content=" to reach the title text. For <meta name="title"
                    ' content="Cats"> the start lands on C, and endIndex becomes the length up to
                    ' the closing quote and bracket, which is 4.
                    startIndex = line.IndexOf("content=", StringComparison.OrdinalIgnoreCase) + 9
                    endIndex = line.IndexOf(""">", startIndex, StringComparison.OrdinalIgnoreCase) - startIndex
                    If Settings.Main.Batch.NormaliseFileNames Then
                        ' The "YouTube - " prefix is removed before the optional word
                        ' capitalisation.
                        VideoTitle = Utility.[String].CapitaliseWords(line.Substring(startIndex, endIndex).Replace("YouTube - ", ""), Nothing)
                    Else
                        VideoTitle = line.Substring(startIndex, endIndex).Replace("YouTube - ", "")
                    End If
                End If

                ' Extract available formats
                If line.Contains("url_encoded_fmt_stream_map") _
                  AndAlso selectedFormat Is Nothing Then
                    foundFormats = GetFormatMap(line)

                    ' Exits the application only when parsing returned Nothing after the user had
                    ' already accepted the runtime prompt.
                    If foundFormats Is Nothing AndAlso DotNetInstallError Then
                        'This error has already been displayed to the user, so don't do it again.
                        Application.Exit()
                        Exit Sub
                    End If
                    ' An empty or missing list leaves selectedFormat as Nothing, so the format map
                    ' can still be parsed from a later line. If no line yields a format, the "not
                    ' valid" branch runs after the loop.
                    If foundFormats IsNot Nothing AndAlso foundFormats.Count > 0 Then
                        'Unless the user has flagged not to be prompted for the quality,
                        'ask which of the available formats to download.

                        If Not Settings.Main.Downloads.DoNotPromptForVideoQualitySelection Then
                            'Prompt the user for a video quality selection
                            VideoFormat = DisplayVideoQualitySelection(foundFormats)

                            ' Cancelling the quality dialog aborts the whole download and puts the
                            ' header back to normal instead of showing a failure.
                            If VideoFormat IsNot Nothing Then
                                fmt = "&fmt=" + VideoFormat.Id.ToString
                                selectedFormat = VideoFormat
                            Else
                                Gui.Status("User didn't specify a quality for the video. Aborted.")
                                Main.cmdDownload.Text = "Download"
                                Main.cmdDownload.Enabled = True
                                Main.cmdClose.Enabled = True
                                Gui.HeaderColors(Enumerations.HeaderStatus.Normal)
                                Exit Sub
                            End If
                        Else
                            'Automatically uses the first format that's available
                            VideoFormat = New VideoFormat(foundFormats(0).Id)
                            selectedFormat = foundFormats(0)
                        End If
                    End If
                End If

                'Get the video id
                If line.Contains("'VIDEO_ID'") = True Then VideoId = GetValue(line, "'VIDEO_ID': """, """,", 13)

                ' Get the part of the code which defines the starting point of the video. 
                If line.Contains("&t=") Then
                    ' The value runs to the next "&", or to the end of the line when it is last.
                    startIndex = line.IndexOf("&t=") + 3
                    ' For a line ending in "&sk=abc" there is no later "&", so endIndex falls back
                    ' to the line length and the key becomes "abc".
                    endIndex = line.IndexOf("&", startIndex)
                    If endIndex < 0 Then endIndex = line.Length
                    StartTime = line.Substring(startIndex, endIndex - startIndex)
                End If

                ' Get security key
                If line.Contains("&sk=") Then
                    startIndex = line.IndexOf("&sk=") + 4
                    endIndex = line.IndexOf("&", startIndex)
                    If endIndex < 0 Then endIndex = line.Length
                    SecureKey = line.Substring(startIndex, endIndex - startIndex)
                End If
            Next

            ' No usable format was found
            If selectedFormat Is Nothing Then

                ' Video page seems to be a bad URL
                Main.cmdDownload.Text = "Download"
                ' Reached when no line produced a selectable format, whether the map was missing,
                ' empty or unparsable.
                Main.cmdDownload.Enabled = True
                Main.cmdClose.Enabled = True
                Main.labStatus.Text = "Video page is either not valid or was removed."
                Gui.HeaderColors(Enumerations.HeaderStatus.Fail)
                ' In quiet mode the prompt and Exit Sub are skipped. The method still ends,
                ' because the rest of the work sits in the Else branch.
                If RuntimeData.QuietMode = False Then
                    If MessageBox.Show("The specified video page is either not valid or was removed.||YouTube.com occasionally makes changes to their video pages that can|prevent YouChoob from correctly. If the video hasn't been removed,|then this is likely to be the problem.||An update for YouChoob is required to fix this problem; would you|like to go to the YouChoob website?".Replace("|", ControlChars.CrLf),
                      "Download", MessageBoxButtons.YesNo, MessageBoxIcon.Error) = DialogResult.Yes Then
                        ' Opens the project website in the default browser when the user answers
                        ' Yes.
                        Url.LaunchBrowser("http://software.example/?id=youchoob")
                    End If
                    Exit Sub
                End If

            Else

                'Use the url of the selected format
                VideoUrl = selectedFormat.Url

                ' Set the video thumbnail if a link is not available
                If Main.txtStep1_VideoPageUrl.Text.Contains("=") Then
                    ' VideoThumbnail was reset to "" at the start, so when the page URL carries a
                    ' query, the address is always built from VideoId and the ThumbnailQuality
                    ' setting with a .jpg name.
                    If VideoThumbnail.Length < 10 Then _
                      VideoThumbnail = "http://img.youtube.com/vi/" + VideoId + "/" + Settings.Main.Downloads.ThumbnailQuality + ".jpg"
                End If
                ' The page file is no longer needed once the scan is done. The short pause and
                ' DoEvents come before the delete.
                If IO.File.Exists(Locations.File.TemporaryFile) Then
                    Thread.Sleep(75)
                    Application.DoEvents()
                    IO.File.Delete(Locations.File.TemporaryFile)
                End If
                ' The thumbnail downloads in the background while the user is still choosing a
                ' filename.
                DownloadVideoThumbnail()

                ' Set the video filename
                If Not RuntimeData.QuietMode Then
                    Gui.Status("Prompting user for video filename...")
                    Main.dlgSave.Title = "Enter filename for the video..."
                    Main.dlgSave.Filter = "YouTube Video Files (*.flv;*.mp4;*.3gp;*.webm)|*.flv;*.mp4;*.3gp;*.webm|All Files (*.*)|*.*"
                    Try
                        ' Opens the dialog in the directory of the previous filename.
                        ' GetDirectoryName can throw on a malformed path, and that failure simply
                        ' leaves the directory unchanged.
                        If Main.dlgSave.FileName.Length > 0 AndAlso
                          IO.Path.GetDirectoryName(Main.dlgSave.FileName).Length > 0 Then _
                          Main.dlgSave.InitialDirectory = IO.Path.GetDirectoryName(Main.dlgSave.FileName)
                    Catch ex As Exception
                    End Try
                    ' The desktop is used when no default download directory is set.
                    Dim basename As String = Settings.Main.Downloads.DefaultDirectory
                    If basename Is Nothing OrElse basename.Length = 0 Then _
                      basename = Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)
                    ' The title is decoded twice, so doubly escaped entities end as plain
                    ' characters: "&amp;amp;" becomes "&amp;" and then "&".
                    LocalFilename = HttpUtility.HtmlDecode(VideoTitle)
                    LocalFilename = HttpUtility.HtmlDecode(LocalFilename)
                    LocalFilename = File.FormatFilename(LocalFilename)
                    LocalFilename = File.ValidateFilename(LocalFilename)
                    ' ChangeExtension treats any text after the last dot of the title as an
                    ' extension and replaces it. With a format of "mp4", "Cats" becomes
                    ' "Cats.mp4", but "Part 1.5" becomes "Part 1.mp4".
                    LocalFilename = IO.Path.Combine(basename, IO.Path.ChangeExtension(LocalFilename, VideoFormat.Format))
                    LocalVideoThumbnailFilename = IO.Path.ChangeExtension(LocalFilename, ".jpg")
                    If Not Settings.Main.Downloads.DoNotPromptForFilename Then
                        Main.dlgSave.FileName = LocalFilename
                        ' Cancelling the save dialog aborts the download without marking it as
                        ' failed.
                        If Main.dlgSave.ShowDialog(Main) = DialogResult.OK Then
                            ' Whatever extension the user typed is replaced with the chosen
                            ' format's extension, so the file name matches the stream.
                            LocalFilename = IO.Path.ChangeExtension(Main.dlgSave.FileName, VideoFormat.Format)
                            LocalVideoThumbnailFilename = IO.Path.ChangeExtension(Main.dlgSave.FileName, ".jpg")
                            ' The chosen folder becomes the default only when the setting to
                            ' remember it across sessions is on.
                            If Settings.Main.Downloads.RememberLastUsedDirectoryAcrossSessions Then _
                              Settings.Main.Downloads.DefaultDirectory = IO.Path.GetDirectoryName(LocalFilename)
                        Else
                            Gui.Status("User didn't specify a filename for the video. Aborted.")
                            Main.cmdDownload.Text = "Download"
                            Main.cmdDownload.Enabled = True
                            Main.cmdClose.Enabled = True
                            Gui.HeaderColors(Enumerations.HeaderStatus.Normal)
                            Exit Sub
                        End If
                    End If
                Else
                    ' In quiet mode the name comes from the raw title without HTML decoding,
                    ' always gets .mp4 whatever the format, and goes into DefaultDirectory with no
                    ' desktop fallback.
                    LocalFilename = _
                      IO.Path.ChangeExtension(IO.Path.Combine(Settings.Main.Downloads.DefaultDirectory, _
                      File.ValidateFilename(File.FormatFilename(VideoTitle))), ".mp4")
                End If
                ' The button now reads Stop and is enabled again, so the running download can be
                ' stopped from it.
                Main.cmdDownload.Enabled = True

                ' Show flags on the GUI
                Debug.Print(VideoUrl)
                Debug.Print(VideoFormat.QualityDescription)
                Debug.Print(VideoFormat.Url)
                If VideoUrl.Length > 0 Then
                    Main.txtStep1_VideoPageUrl.Enabled = False
                    Main.cmdClipboardPaste.Enabled = False
                    ' The timer starts together with InterfaceStartTime being recorded.
                    ' doDownloadVideo also calls the same tick handler once at completion, to show
                    ' the final figures.
                    Main.tmrTimers.Enabled = True
                    Main.labLocalFilename.Text = LocalFilename
                    Main.labStatus.Text = "Downloading " & VideoFormat.QualityDescription & " video... "
                    Main.ToolTip.SetToolTip(Main.labLocalFilename, LocalFilename)
                    RuntimeData.VideoTitle = VideoTitle
                    RuntimeData.InterfaceStartTime = DateTime.Now
                    ' The video download runs at BelowNormal priority, so the UI stays responsive
                    ' while it is in progress.
                    threadDoDownload = New Thread(AddressOf doDownloadVideo)
                    threadDoDownload.IsBackground = True
                    threadDoDownload.Name = "Video Downloader"
                    threadDoDownload.Priority = ThreadPriority.BelowNormal
                    threadDoDownload.Start()
                Else
                    Gui.HeaderColors(Enumerations.HeaderStatus.Fail)
                    Main.cmdDownload.Text = "Download"
                    Main.labStatus.Text = "Couldn't extract video. YouChoob update required?"
                    If RuntimeData.QuietMode = False Then
                        MessageBox.Show("I wasn't able to work out how to extract the video from the" & vbCrLf &
                                        "specified page. Either the video doesn't exist, or YouChoob" & vbCrLf &
                                        "requires updating due to changes made at the YouTube website." & vbCrLf & vbCrLf &
                                        "Please note that the downloading of 'premium' videos is not supported.",
                                        "Download", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End If
                End If

            End If
        End Sub
        ''' <summary>
        ''' Runs on the "Video Downloader" thread and reads VideoUrl, LocalFilename and
        ''' LocalVideoThumbnailFilename exactly as DownloadVideo left them.
        ''' </summary>
        Private Shared Sub doDownloadVideo()
            'Starts the appropriate download handler methods depending on the Url supplied
            Dim videoUri As New Uri(VideoUrl)
            ' Start the download
            AddHandler downloadCallBack.DownloadPercentage, AddressOf DownloadPercentage
            AddHandler downloadCallBack.DownloadStarting, AddressOf DownloadStarting
            Try

                ' DownloadFileWithProgress reports through downloadCallBack's events to the two
                ' handlers attached above, and its Boolean result chooses between the success and
                ' failure branches.
                If DownloadFileWithProgress(videoUri, LocalFilename, downloadCallBack, Nothing) Then
                    Gui.HeaderColors(Enumerations.HeaderStatus.Success)
                    If Settings.Main.Downloads.SaveThumbnail Then
                        Try
                            If IO.File.Exists(Locations.File.TemporaryImageFile) Then
                                ' File.Copy without overwrite throws if a thumbnail with that name
                                ' already exists. That exception is caught, so the video still
                                ' counts as downloaded.
                                IO.File.Copy(Locations.File.TemporaryImageFile, LocalVideoThumbnailFilename)
                            End If
                        Catch ex As Exception
                            'Don't crash the application attempting to save the thumbnail
                        End Try
                    End If
                    If Main.picVideoThumbnail.Visible Then
                        Gui.Status("Video download completed successfully. [Click to view]-->")
                    Else
                        Gui.Status("Video download completed successfully.")
                    End If
                    Settings.Statistics.DownloadedVideos += 1
                    ' Integer division drops fractions of a megabyte for each download. 5,500,000
                    ' bytes gives 5371 KB and then 5 MB.
                    Settings.Statistics.DownloadedMB += (RuntimeData.TotalBytes \ 1024 \ 1024)

                    ' Flag statistics to 100% and "ensure" reality.
                    RuntimeData.TotalBytesDownloaded = RuntimeData.TotalBytes
                    RuntimeData.DownloadPercentile = 100
                    DownloadPercentage(Nothing, Nothing, RuntimeData.TotalBytes)
                    Main.tmrTimers_Tick(Main.tmrTimers, Nothing)

                    Gui.ShowBalloonDownloadFinished(True)
                Else
                    ' When EnableDownloading is False, a False result is reported as a
                    ' cancellation rather than as an error.
                    If EnableDownloading Then
                        'Something went wrong; Alert the user with the appropriate message
                        Gui.HeaderColors(Enumerations.HeaderStatus.Fail)
                        Dim mesg As String = "Video download failed."
                        ' A failed FLV download also suggests trying another format.
                        If LocalFilename.ToLower.Contains("flv") Then mesg += " Try the non-FLV version."
                        Gui.Status(mesg)
                        Gui.ShowBalloonDownloadFinished(False)
                    Else
                        Gui.HeaderColors(Enumerations.HeaderStatus.Normal)
                        Gui.Status("Video download cancelled.")
                    End If
                End If

            Catch ex As Exception
            End Try

            ' Reached after success, after failure, and after any exception inside the Try, so the
            ' handlers are detached and Gui.DownloadFinished runs in each of those cases.
            RemoveHandler downloadCallBack.DownloadPercentage, AddressOf DownloadPercentage
            RemoveHandler downloadCallBack.DownloadStarting, AddressOf DownloadStarting
            Gui.DownloadFinished()

        End Sub
        Private Shared Sub DownloadStarting(ByVal sourceUri As Uri, ByVal targetFilename As String, ByVal webResponse As WebResponse)
            ' Store some information about our download
            RuntimeData.TotalBytes = webResponse.ContentLength
            RuntimeData.TotalBytesFormatted = Format(RuntimeData.TotalBytes \ 1024, "###,###,###,##0") + " KB"
            Gui.DownloadStarted(webResponse)
        End Sub
        Private Shared Sub DownloadPercentage(ByVal sourceUri As Uri, ByVal targetFilename As String, ByVal bytesRead As Long)
            ' Store how much was downloaded
            RuntimeData.TotalBytesDownloaded = bytesRead
            Gui.DownloadProgress(bytesRead)
            Gui.WindowText("[" + RuntimeData.DownloadPercentile.ToString(Global.System.Globalization.CultureInfo.CurrentCulture) + "%] " + Main.WindowTitle)
        End Sub

        ''' <summary>
        ''' Does not call DownloadVideo itself. It switches on quiet mode, puts the next URL in the
        ''' textbox and enables the timer. If GetUrl returns Nothing while the list still has
        ''' entries, nothing changes.
        ''' </summary>
        Friend Shared Sub StartNextBatchDownload()
            If Settings.Main.Batch.List.Count > 0 Then
                Dim Url As String = Batch.GetUrl(True)
                If Url IsNot Nothing Then
                    RuntimeData.QuietMode = True
                    Main.txtStep1_VideoPageUrl.Text = Url
                    Main.tmrImportViaClipboardAutoDownload.Enabled = True
                End If
            Else
                ' Quiet mode ends and the configured completion action runs only once the batch
                ' list is empty.
                RuntimeData.QuietMode = False
                CompletedAction.Perform()
            End If
        End Sub
        ''' <summary>
        ''' Removes the partial video and its thumbnail using the paths from the current download.
        ''' </summary>
        Friend Shared Sub CleanupIncompleteDownload()
            File.Delete(LocalFilename)
            File.Delete(LocalVideoThumbnailFilename)
        End Sub

#End Region

#Region "Utility methods"

        ''' <summary>
        ''' Cuts the player config JSON out of the page line, then reads
        ''' args.url_encoded_fmt_stream_map. That value is split on commas into one entry per format
        ''' and on "&amp;" into key=value pairs, which fill each VideoFormat's Url and Id.
        ''' </summary>
        Private Shared Function GetFormatMap(ByVal source As String) As List(Of VideoFormat)

            ' Multiline lets ^ and $ match one whole line that has both the config assignment and
            ' the stream map key.
            Dim formatRegex As New Regex("^(.*ytplayer\.config = .*\""url_encoded_fmt_stream_map\"".*)$",
                                   RegexOptions.IgnoreCase Or RegexOptions.Multiline)
            Dim formatMatch As Match = formatRegex.Match(source)
            Dim config As String = formatMatch.Value
            Dim SignatureKey As String

            ' The +3 skips the " = " in front of the brace, so the text starts at "{"; the length
            ' ends it with the closing brace of the last "};<" on the line.
            Dim configStart As Integer = config.IndexOf(" = {""") + 3
            ' For the text x = {"a":1};< the opening brace is found at index 4 and the last "};<"
            ' at index 10, so the length is 7 and the result is {"a":1}.
            Dim configLength As Integer = config.LastIndexOf("};<") + 1 - configStart
            config = config.Substring(configStart, configLength)

            ' The text is parsed without a target type, so the JSON object comes back as a
            ' JObject, and "args" is looked up on it.
            flashVarsObject = JsonConvert.DeserializeObject(config)

            Dim jsonArgs As JToken = flashVarsObject.GetValue("args")

            Dim urlEncodedStreamMap As JToken = jsonArgs.Item("url_encoded_fmt_stream_map")

            Dim streamMap As String = urlEncodedStreamMap.ToString

            ' For "itag=22&url=a%2520b&sig=XY,itag=18&url=c" there are two entries. The first gets
            ' Id 22 and Url "a b&signature=XY". The second gets Id 18 and Url "c&signature=".
            Dim formatList As String() = streamMap.Split(",".ToCharArray)

            Dim theFormats As New List(Of VideoFormat)
            Dim theFormat As VideoFormat
            Dim theMaps() As String
            Dim theMap() As String
            Dim theKey As String

            SignatureKey = ""

            ' Find the starting point of format links
            For Each formatEntry As String In formatList

                If formatEntry.IsEmpty Then
                    Continue For
                End If

                theMaps = formatEntry.Split("&".ToCharArray)

                If theMaps.IsEmpty Then
                    Continue For
                End If

                theFormat = New VideoFormat
                ' Reset for each entry, so an entry without "sig" does not pick up the previous
                ' entry's signature.
                SignatureKey = ""

                For Each theMapString As String In theMaps

                    If theMapString.IsEmpty Then
                        Continue For
                    End If

                    ' Only the text before the second "=" is used as the value, so "url=a=b"
                    ' yields "a".
                    theMap = theMapString.Split("=".ToCharArray)

                    If theMap.IsEmpty Then
                        Continue For
                    End If

                    theKey = theMap(0).ToLowerInvariant
                    Select Case theKey
                        Case "url"
                            ' The value is decoded twice, turning "%2520" into "%20" and then into
                            ' a space.
                            theFormat.Url = HttpUtility.UrlDecode(HttpUtility.UrlDecode(theMap(1)))
                        Case "itag"
                            ' Val reads leading digits, so "22" gives 22 and a non-numeric value
                            ' gives 0.
                            theFormat.Id = CInt(Val(theMap(1)))
                        Case "sig"
                            SignatureKey = theMap(1)
                    End Select

                Next

                ' The signature parameter is appended to every entry, with an empty value when no
                ' "sig" was present.
                theFormat.Url = theFormat.Url + "&signature=" + SignatureKey

                theFormats.Add(theFormat)

            Next

            Return theFormats

        End Function
        ''' <summary>
        ''' Returns the text between nameStart and nameEnd, skipping skipStartingCharsCount
        ''' characters from where nameStart begins. For '  'VIDEO_ID': "abc",' the 13 characters of
        ''' the marker are skipped, and the result is "abc".
        ''' </summary>
        Private Shared Function GetValue(ByVal line As String, ByVal nameStart As String, ByVal nameEnd As String, ByVal skipStartingCharsCount As Integer) As String

            Dim startPos As Integer = line.IndexOf(nameStart)
            ' A marker found at index 0 is treated the same as one that is not found at all.
            If startPos <= 0 Then
                Return Nothing
            End If

            startPos = startPos + skipStartingCharsCount
            ' The end marker is found case-insensitively, and the search starts only after the
            ' skipped characters.
            Dim endPos As Integer = line.IndexOf(nameEnd, startPos, StringComparison.InvariantCultureIgnoreCase)
            If endPos = -1 Then
                Return Nothing
            End If

            Return line.Substring(startPos, endPos - startPos)
        End Function

#End Region

#Region "Obsolete"

        ''' <summary>
        ''' Parses a URL-encoded comma list of "id/url" entries. "18/a,22/b" gives format 18 with
        ''' Url "a" and format 22 with Url "b". Entries whose id part is empty are skipped.
        ''' </summary>
        Private Shared Function GetVideoFormats(ByVal rawFormats As String) As List(Of VideoFormat)
            If rawFormats Is Nothing Then
                Return Nothing
            End If
            If rawFormats.Length = 0 Then
                Return Nothing
            End If

            Dim formatParts() As String
            Dim rawFormatList() As String = New String() {}
            Dim formats As List(Of VideoFormat)
            Dim theFormat As VideoFormat

            Try
                ' Any exception from decoding or splitting leads to the runtime prompt. Nothing is
                ' returned whichever button is chosen, and DotNetInstallError is set only on Yes.
                rawFormatList = HttpUtility.UrlDecode(rawFormats).Split(","c)
            Catch ex As Exception
                If MessageBox.Show("It appears that this system doesn't have the FULL version of the Microsoft .NET4 runtime installed, and instead it has the standard Client Profile version installed." & vbCrLf & vbCrLf &
                                   "YouChoob requires the full version to function; would you like to be taken to the Microsoft download page to download the required version?" & vbCrLf & vbCrLf &
                                   "(YouChoob will exit if you choose Yes so you can install the full runtime.)",
                                   "Microsoft .NET 4 Client Profile is installed", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                    DotNetInstallError = True
                    Process.Start("http://www.microsoft.com/downloads/details.aspx?displaylang=en&FamilyID=0a391abd-25c1-4fc0-919f-b21f31ab88b7")
                    Return Nothing
                End If
                Return Nothing
            End Try

            formats = New List(Of VideoFormat)
            For Each rawFormat As String In rawFormatList
                If rawFormat.Length > 0 Then
                    formatParts = rawFormat.Split("/"c)
                    If formatParts(0).Length > 0 Then
                        theFormat = New VideoFormat(Convert.ToInt32(formatParts(0), 10)) With {.Url = formatParts(1)}
                        formats.Add(theFormat)
                    End If
                End If
            Next

            Return formats
        End Function

        ''' <summary>
        ''' Keeps only entries beginning with "url=". Each one takes its Id from the parameter
        ''' starting with "itag", read from the sixth character on, so "itag=34" gives 34. Its Url
        ''' is the remainder after "url=", cut at the first ";" and the first backslash.
        ''' </summary>
        Private Shared Function GetNewVideoFormats(ByVal rawFormats As String) As List(Of VideoFormat)
            If rawFormats Is Nothing Then
                Return Nothing
            End If
            If rawFormats.Length = 0 Then
                Return Nothing
            End If

            Dim parameters() As String
            Dim newFormat As VideoFormat
            Dim rawFormatList() As String = New String() {}
            Dim formats As List(Of VideoFormat)

            Try
                ' The whole list is decoded once before splitting, so encoded commas inside an
                ' entry also become separators.
                rawFormatList = HttpUtility.UrlDecode(rawFormats).Split(","c)
            Catch ex As Exception
                If MessageBox.Show("It appears that this system doesn't have the FULL version of the Microsoft .NET4 runtime installed, and instead it has the standard Client Profile version installed." & vbCrLf & vbCrLf &
                                   "YouChoob requires the full version to function; would you like to be taken to the Microsoft download page to download the required version?" & vbCrLf & vbCrLf &
                                   "(YouChoob will exit if you choose Yes so you can install the full runtime.)",
                                   "Microsoft .NET 4 Client Profile is installed", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                    DotNetInstallError = True
                    Process.Start("http://www.microsoft.com/downloads/details.aspx?displaylang=en&FamilyID=0a391abd-25c1-4fc0-919f-b21f31ab88b7")
                    Return Nothing
                End If
                Return Nothing
            End Try

            formats = New List(Of VideoFormat)
            ' newFormat is set to Nothing once before the loop rather than for each entry, so an
            ' entry without an itag parameter adds whatever format was built last.
            newFormat = Nothing
            For Each rawFormat As String In rawFormatList
                If rawFormat.Length > 0 AndAlso rawFormat.StartsWith("url=") Then
                    parameters = rawFormat.Substring(4).Split(";"c)(0).Split("&"c)
                    If parameters(0).Length > 0 Then
                        For Each parameter As String In parameters
                            If parameter.StartsWith("itag") Then
                                newFormat = New VideoFormat(Convert.ToInt32(parameter.Substring(5)))
                                With newFormat
                                    .Url = HttpUtility.UrlDecode(rawFormat.Split(";"c)(0).Substring(4)).Split(";"c)(0).Split("\"c)(0)
                                End With
                            End If
                        Next
                        If newFormat IsNot Nothing Then
                            formats.Add(newFormat)
                        End If
                    End If
                End If
            Next

            Return formats
        End Function

        ''' <summary>
        ''' Maps format ids 18 and 22 to descriptive phrases. Every other id, including 0, falls
        ''' back to "best available quality".
        ''' </summary>
        Private Shared Function GetFormatAsString(ByVal formatId As Integer) As String
            Select Case formatId
                Case 18
                    Return "high quality"
                Case 22
                    Return "high definition"
                Case Else
                    Return "best available quality"
            End Select
        End Function

#End Region
    End Class

End Namespace
