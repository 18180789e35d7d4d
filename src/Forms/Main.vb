' Runs the main download window. At startup it loads settings. It takes a YouTube page URL or bare
' video ID from the text box, the clipboard or a drag-and-drop, and passes it to
' Core.EngineOld.DownloadVideo. The handlers treat cmdDownload's caption, "Download" or "Stop", as
' the download state. tmrTimers_Tick turns the TotalBytes and TotalBytesDownloaded counters into a
' percentage, a rate and a remaining time for the GUI. The UserFired flag keeps the startup
' clipboard import silent. When the form closes it saves settings, batch entries and running-time
' statistics, then clears Common.Forms.Main.
Imports YouChoob.Common
Imports YouChoob.Common.RuntimeData
Imports BiQubic.Update

Namespace YouChoob.Forms
Partial Friend Class Main
    ''' <summary>
    ''' Holds the last percentage that recoloured the header, so tmrTimers_Tick recolours it only
    ''' when the percentage changes.
    ''' </summary>
    Private OldPercentile As Int32
    ''' <summary>
    ''' Marks the start of the span not yet added to the AppRunningTime statistic. The About handler
    ''' adds that span and resets this, so closing the form adds only the time since then.
    ''' </summary>
    Private StartTime As DateTime = DateTime.Now
    Friend WindowTitle As String = "YouChoob v" & Application.ProductVersion.Substring(0, 4) & " by Jane Doe .:. http://www.vendor.example"
    Friend UpdaterProductID As String = "youchoob"
    Friend UpdaterProductName As String = "YouChoob"
    ''' <summary>
    ''' Holds the first four characters of ProductVersion, the same slice used in the window title,
    ''' and is passed to the Updater.
    ''' </summary>
    Friend UpdaterProductVersion As String = Application.ProductVersion.Substring(0, 4)
    ''' <summary>
    ''' Stays False while Main_Load pastes from the clipboard, so that paste shows no status text or
    ''' error box and starts no download itself. It is set True at the end of Main_Load.
    ''' </summary>
    Private UserFired As Boolean

#Region " Form Events "
    Private Sub Main_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Text = WindowTitle                                                      ' Set window title

        ' The tray icon is hidden here and shown again further down only if the loaded settings
        ' ask for it.
        icnSystray.Visible = False                                              ' Make sure systray icon is hidden
        icnSystray.Icon = Me.Icon                                               ' Set icon to use for systray icon

        ' The form publishes itself before any Common call runs, so shared code that reaches the
        ' form through Common.Forms.Main finds it during the rest of the load.
        Common.Forms.Main = Me                                                  ' Assign the current Main form instance
        AddWhenCompleteHandlers()                                               ' Add event handlers for the When Complete context menu items

        ' The data folder is prepared before Settings.Load, because the settings are read from
        ' disk. Every later line in this method reads Common.Settings, so Settings.Load must come
        ' before them.
        Common.Locations.InitialiseApplicationDataDirectory()                   ' Create application data folder and files, if need be
        Common.Settings.Load()                                                  ' Load settings from disk
        Common.Settings.Statistics.AppLaunched += 1
        dlgSave.InitialDirectory = Common.Settings.Main.Downloads.DefaultDirectory ' Set the default download directory
        Utility.System.InitialiseSupportsTaskProgress()                         ' Initialise Win7 Taskbar Integration
        Common.Gui.CreateTaskList()                                             ' Setup the task list item, if necessary

        ' Update GUI settings
        icnSystray.Visible = Common.Settings.Main.Gui.MinimiseToSystray         ' Enable systray

        ' Handle application automation settings...
        If Common.Settings.Main.Startup.AutomaticallyImportClipboardLink Then
            ' UserFired is still False here, so an invalid or unreadable clipboard stays silent
            ' and the paste handler does not start a download itself.
            cmdClipboardPaste.PerformClick()

            ' The download is started by tmrImportViaClipboardAutoDownload's first tick, not here,
            ' so the window can finish loading and painting first.
            If Common.Settings.Main.Startup.AutomaticallyDownloadVideo Then
                ' Start the timer if necessary so that when the thread raises its flag we begin downloading automatically...
                If Not My.Computer.Keyboard.ShiftKeyDown Then
                    ' Holding Shift during launch imports the link but skips the automatic
                    ' download.
                    tmrImportViaClipboardAutoDownload.Enabled = True
                End If
            End If
        End If

        ' Used when clipboard paste button is called by this for loading into the download box...
        UserFired = True
    End Sub

    ''' <summary>
    ''' The IsMinimised guard stops a second toggle once the window is already in the tray, because
    ''' ToggleWindow itself changes WindowState and visibility.
    ''' </summary>
    Private Sub Main_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        If (Common.Settings.Main.Gui.MinimiseToSystray AndAlso (Me.WindowState = FormWindowState.Minimized) AndAlso Not Common.Gui.IsMinimised) Then
            ctxSystray_ToggleWindow.PerformClick()
        End If
    End Sub

    Private Sub Main_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Both timers stop first so no tick starts a download or touches the GUI while the batch
        ' and settings are being saved.
        tmrImportViaClipboardAutoDownload.Enabled = False                       ' Disable application automation timer
        tmrTimers.Enabled = False

        ' Save the batch to disk...
        If Common.Settings.Main.Batch.SaveEntriesAcrossSessions Then
            ' If the entry we have in the download URL box has not completed downloaded, re-add to the batch...
            If Common.Settings.Main.Batch.List.Count > 0 Then
                ' Puts the URL box entry back at the front of the batch unless it reached at least
                ' 97 percent. For example, 96 is re-queued and 97 is not. This happens only when
                ' the batch already has entries.
                If (DownloadPercentile <= 96) Then
                    Core.Batch.InsertUrl(txtStep1_VideoPageUrl.Text, 0)
                End If
            End If

        Else
            ' Clear the batch...
            Common.Settings.Main.Batch.List.Clear()
        End If

        ' Undoes the AddHandler calls made in Main_Load.
        RemoveWhenCompleteHandlers()                                            ' Remove event handlers for the When Complete context menu items
        icnSystray.Visible = False                                              ' Hide systray icon, so it is not left for the finalizer to remove

        ' Update statistics, save settings, and clean-up...
        Common.Settings.Statistics.AppRunningTime += DateTime.Now.Subtract(StartTime)
        ' Saved after the running-time update above, so the final session span is included in the
        ' stored statistics.
        Common.Settings.Save()
        Common.Forms.Main = Nothing                                             ' Clear the static Main form reference
    End Sub
#End Region


#Region " Banner Interaction "
    ''' <summary>
    ''' Changes the banner colours, but only while the form is idle, which the code judges by the
    ''' "Download" caption.
    ''' </summary>
    Private Sub graTop_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles graTop.MouseClick
        ' Ignore if we aren't in the download ready state...
        If Not (cmdDownload.Text = "Download") Then Exit Sub

        If (e.Button = Windows.Forms.MouseButtons.Left) Then
            ' Random.Next with an upper bound of 255 excludes 255, so each channel falls in 0 to
            ' 254.
            Dim rnd As New Random

            ' Left mouse click randomises the gradient colours
            graTop.StartColor = Color.FromArgb(rnd.Next(0, 255), rnd.Next(0, 255), rnd.Next(0, 255))
            graTop.MiddleColor = Color.FromArgb(rnd.Next(0, 255), rnd.Next(0, 255), rnd.Next(0, 255))
            ' The end colour copies the start colour, so both edges of the gradient match and only
            ' the middle differs.
            graTop.EndColor = graTop.StartColor

        ElseIf (e.Button = Windows.Forms.MouseButtons.Right) Then
            ' Right click brings up the colour picker for user selection of colours...
            Dim dlgColor As New ColorDialog

            ' The three options give the user the full custom-colour picker, opened with its
            ' custom panel already expanded.
            dlgColor.AllowFullOpen = True
            dlgColor.AnyColor = True
            dlgColor.FullOpen = True

            ' Set initial colour...
            dlgColor.Color = graTop.StartColor

            ' Load up the colour picker...
            If dlgColor.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                ' The first dialog sets both outer colours. Cancelling it leaves the banner
                ' unchanged and skips the second dialog.
                graTop.StartColor = dlgColor.Color
                graTop.EndColor = dlgColor.Color

                ' Update the colour picker to the middle colour...
                dlgColor.Color = graTop.MiddleColor

                ' The second dialog picks the middle colour. Cancelling it keeps the new outer
                ' colours.
                If (dlgColor.ShowDialog(Me) = Windows.Forms.DialogResult.OK) Then
                    graTop.MiddleColor = dlgColor.Color
                End If
            End If
        End If
    End Sub
#End Region


#Region " Video Thumbnail Context Menu Events "
    ''' <summary>
    ''' Sets which thumbnail menu items are available from the current file and download state each
    ''' time the menu opens.
    ''' </summary>
    Private Sub ctxVideoThumbnail_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ctxVideoThumbnail.Opening
        ' Is a thumbnail being shown?
        ctxVideoThumbnail_PlayVideo.Enabled = picVideoThumbnail.Visible

        ' Allow the user to delete the video whenever it's not actively downloading...
        ctxVideoThumbnail_DeleteVideo.Enabled = Not (cmdDownload.Text = "Stop")

        ' Get the videos filename and path (if it exists). Can and does throw an exception
        ' if the filename is invalid.
        Dim bEnabled As Boolean = (Core.EngineOld.LocalFilename IsNot Nothing AndAlso Core.EngineOld.LocalFilename.Length > 0)

        ' bEnabled ends True only when a local filename is set, no download is running and the
        ' file exists on disk.
        If (bEnabled) Then
            ' If downloading - do not allow access to the local file (it's in use)...
            If (cmdDownload.Text = "Stop") Then
                bEnabled = False
            Else
                Try
                    bEnabled = IO.File.Exists(Core.EngineOld.LocalFilename)
                Catch ex As Exception
                    ' LocalFilename is invalid (for a path), so ignore...
                End Try
            End If
        End If

        ' Play and Delete both follow the file check, and this overrides the earlier settings of
        ' their Enabled values.
        ctxVideoThumbnail_PlayVideo.Enabled = bEnabled
        ctxVideoThumbnail_DeleteVideo.Enabled = bEnabled

        ' During a download the folder can still be opened even though the file itself is locked
        ' out, because opening the folder does not touch the file.
        If (cmdDownload.Text = "Stop") Then
            bEnabled = True
        End If

        ctxVideoThumbnail_OpenContainingFolder.Enabled = bEnabled
    End Sub

    ''' <summary>
    ''' Reuses the thumbnail click handler. That handler does not read its sender or event
    ''' arguments, so Nothing is passed for both.
    ''' </summary>
    Private Sub ctxVideoThumbnail_PlayVideo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctxVideoThumbnail_PlayVideo.Click
        picVideoThumbnail_Click(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Sends the video and its thumbnail image to the Recycle Bin, each in its own Try, so a
    ''' failure on the video still lets the thumbnail deletion run.
    ''' </summary>
    Private Sub ctxVideoThumbnail_DeleteVideo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctxVideoThumbnail_DeleteVideo.Click
        ' Verify user has access to the local file
        If Core.EngineOld.LocalFilename Is Nothing Then Exit Sub
        If Core.EngineOld.LocalFilename.Length = 0 Then Exit Sub

        ' Delete the video file...
        Try
            If (IO.File.Exists(Core.EngineOld.LocalFilename)) Then
                ' OnlyErrorDialogs hides the confirmation and progress UI and shows only errors.
                ' SendToRecycleBin keeps the file recoverable.
                My.Computer.FileSystem.DeleteFile(Core.EngineOld.LocalFilename, Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.SendToRecycleBin)

                ' The "[Click to view]" status would point at a file that no longer exists, so it
                ' is replaced with the plain completion text.
                If (labStatus.Text = "Video download completed successfully. [Click to view]-->") Then
                    Common.Gui.Status("Video download completed successfully.")
                End If
            End If

            ' Clear the video thumbnail
            Common.Gui.VideoThumbnail(Nothing)

        Catch ex As Exception
            ' When the video deletion throws, the VideoThumbnail(Nothing) call above is skipped,
            ' so the thumbnail stays on screen.
            MessageBox.Show("There was an error deleting the video file." & ControlChars.NewLine & ControlChars.NewLine & _
                            "  Video: " & Core.EngineOld.LocalFilename & ControlChars.NewLine & _
                            "  Error: " & ex.Message, "Delete Video", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try

        ' Delete the thumbnail file
        Try
            If (IO.File.Exists(Core.EngineOld.LocalVideoThumbnailFilename)) Then
                My.Computer.FileSystem.DeleteFile(Core.EngineOld.LocalVideoThumbnailFilename, Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.SendToRecycleBin)
            End If
        Catch ex As Exception
            ' Do nothing...
        End Try
    End Sub

    ''' <summary>
    ''' Opens the folder of the current video in the shell. This works even while downloading,
    ''' because it needs only the path, not the file.
    ''' </summary>
    Private Sub ctxVideoThumbnail_OpenContainingFolder_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctxVideoThumbnail_OpenContainingFolder.Click
        ' Verify user has access to the local file
        If Core.EngineOld.LocalFilename Is Nothing Then Exit Sub
        If Core.EngineOld.LocalFilename.Length = 0 Then Exit Sub

        ' Open the folder containing the video file...
        Dim LocalPath As String = System.IO.Path.GetDirectoryName(Core.EngineOld.LocalFilename)
        Try
            ' Passing a directory path to Process.Start opens it in the shell's file browser.
            Process.Start(LocalPath)
        Catch ex As Exception
            MessageBox.Show("There was an error opening the containing folder." & ControlChars.NewLine & ControlChars.NewLine & _
                            "  Video: " & Core.EngineOld.LocalFilename & ControlChars.NewLine & _
                            "  Folder: " & LocalPath & ControlChars.NewLine & _
                            "  Error: " & ex.Message, "Open Containing Folder", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub
#End Region


#Region " Systray Context Menu Events "
    ''' <summary>
    ''' Switches between a normal, shown window and a minimised, hidden one, and keeps the menu
    ''' caption describing the next action.
    ''' </summary>
    Private Sub ctxSystray_ToggleWindow_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctxSystray_ToggleWindow.Click
        If (Me.Visible) Then
            WindowState = FormWindowState.Minimized
            ctxSystray_ToggleWindow.Text = "Show Window"
            ' Hiding the form after minimising leaves only the tray icon, so the window disappears
            ' from the taskbar.
            Hide()
        Else
            Me.Show()
            WindowState = FormWindowState.Normal
            ctxSystray_ToggleWindow.Text = "Hide Window"
        End If

        ' Main_SizeChanged reads this to avoid toggling again once the window is already in the
        ' tray.
        Common.Gui.IsMinimised = Not Me.Visible
    End Sub

    Private Sub ctxSystray_Exit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctxSystray_Exit.Click
        Close()
    End Sub

    Private Sub icnSystray_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles icnSystray.MouseDoubleClick
        ctxSystray_ToggleWindow.PerformClick()
    End Sub

    ''' <summary>
    ''' Clicking a balloon only ever restores a hidden window. It never hides a visible one.
    ''' </summary>
    Private Sub icnSystray_BalloonTipClicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles icnSystray.BalloonTipClicked
        If (Me.Visible = False) Then
            ctxSystray_ToggleWindow.PerformClick()
        End If
    End Sub
#End Region


#Region " YouTube URL Download Textbox Interaction "
    Private Sub txtStep1_VideoPageUrl_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles txtStep1_VideoPageUrl.DragEnter
        ' Only text data is accepted, as a copy, so other dragged content shows the no-drop
        ' cursor.
        If (e.Data.GetDataPresent(DataFormats.Text) = True) Then
            e.Effect = DragDropEffects.Copy
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub

    Private Sub txtStep1_VideoPageUrl_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles txtStep1_VideoPageUrl.DragDrop
        Dim strUrl As String
        strUrl = CStr(e.Data.GetData(DataFormats.Text))

        ' Setting Text raises TextChanged, which enables cmdDownload. That has to happen first,
        ' because PerformClick does nothing on a disabled button.
        If (Utility.Url.IsValidYouTubeLink(strUrl)) Then
            txtStep1_VideoPageUrl.Text = strUrl
            cmdDownload.PerformClick()
        Else
            MessageBox.Show("The dropped URL does not appear to be a YouTube link.", "Dropped Link", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    Private Sub txtStep1_VideoPageUrl_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtStep1_VideoPageUrl.TextChanged
        Dim strUrl As String = txtStep1_VideoPageUrl.Text.Trim

        ' Whitespace alone does not count as input. For example, "   " trims to length 0 and
        ' disables the button.
        cmdDownload.Enabled = (strUrl.Length > 0)
    End Sub

    Private Sub txtStep1_VideoPageUrl_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtStep1_VideoPageUrl.DoubleClick
        ' Clearing the text fires TextChanged, which also disables cmdDownload.
        txtStep1_VideoPageUrl.Clear()
    End Sub

    Private Sub cmdClipboardPaste_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClipboardPaste.Click
        ' strLastValue records the box contents before the paste, so the code can tell whether the
        ' paste brought in something new.
        Dim strUrl As String = ""
        Dim strLastValue As String = txtStep1_VideoPageUrl.Text

        Try
            strUrl = Clipboard.GetText(TextDataFormat.Text)

            If (Utility.Url.IsValidYouTubeLink(strUrl)) Then
                txtStep1_VideoPageUrl.Text = strUrl
            ElseIf (Utility.Url.IsYouTubeVideoId(strUrl)) Then
                ' A bare video ID is turned into a full watch-page URL so that later code always
                ' sees a link.
                txtStep1_VideoPageUrl.Text = "http://www.youtube.com/watch?v=" & strUrl
            Else
                If (UserFired) Then
                    labStatus.Text = "A valid YouTube URL or ID was not found in the clipboard."
                    ' Exit Try skips the auto-start below, so an invalid clipboard never triggers
                    ' a download.
                    Exit Try
                End If
            End If

            ' Auto-start downloading if possible...
            If (UserFired) AndAlso (cmdDownload.Enabled = True) Then
                If Not My.Computer.Keyboard.ShiftKeyDown Then
                    ' Downloads only when the clipboard text differs from the earlier box
                    ' contents, ignoring case, so pasting the same link twice does not restart it.
                    ' A bare ID compares the ID itself against the old text.
                    If (strUrl.ToLower <> strLastValue.ToLower) Then
                        cmdDownload.PerformClick()
                    End If
                End If
            End If

        Catch ex As Exception
            ' Clipboard errors are reported only for user clicks. The silent startup import
            ' ignores them.
            If (UserFired) Then
                MessageBox.Show("There was an error trying to access the clipboard.", "Paste from Clipboard", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        End Try
    End Sub
#End Region


#Region " Button Press Events "
    Private Sub cmdDownloadList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDownloadList.Click
        ' A new batch form is created each time and stored in Common.Forms, so shared code can
        ' reach the open instance while it is shown modally.
        Common.Forms.BatchDownload = New BatchDownload
        Common.Forms.BatchDownload.ShowDialog(Me)
    End Sub

    ''' <summary>
    ''' The caption decides the action: "Download" validates the URL and starts the engine, and any
    ''' other caption aborts the current download.
    ''' </summary>
    Private Sub cmdDownload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDownload.Click
        If (cmdDownload.Text = "Download") Then
            ' The details are reset and repainted before validation, so even a rejected URL leaves
            ' the previous video's details cleared.
            ResetDetails()
            Refresh()
            Application.DoEvents()

            ' Is it a normal youtube url or just an id?
            If Not (Utility.Url.IsValidYouTubeLink(txtStep1_VideoPageUrl.Text)) Then
                ' Is it possibly a youtube id?
                If Not (Utility.Url.IsYouTubeVideoId(txtStep1_VideoPageUrl.Text)) Then
                    MessageBox.Show("The entered URL does not appear to be a YouTube URL.", "Download", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub
                Else
                    ' A bare ID typed into the box is expanded in place to a watch-page URL before
                    ' the engine reads it.
                    txtStep1_VideoPageUrl.Text = "http://www.youtube.com/watch?v=" & txtStep1_VideoPageUrl.Text
                End If
            End If

            ' Verify the default destination directory...
            If (Common.Settings.Main.Batch.List.Count > 0) OrElse QuietMode Then
                ' The directory is only checked when the batch has entries or its last entry is
                ' starting (StartNextBatchDownload set QuietMode), and QuietMode is only set then.
                If Not (Utility.Path.IsWritable(Common.Settings.Main.Downloads.DefaultDirectory, Application.ProductName)) Then
                    ' The download does not start and QuietMode is left as it was. The user is
                    ' offered the Settings window to choose another folder.
                    If (MessageBox.Show("The default destination directory is not writable. Please use the Settings window to change the Default Download Folder to one that exists before continuing. Display the Settings window now?", "Batch Download", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes) Then
                        Common.Forms.DisplaySettings()
                    End If
                    Exit Sub
                End If

                ' QuietMode is set only after the writable-directory check passes, and is cleared
                ' for a single download with an empty batch.
                QuietMode = True
            Else
                QuietMode = False
            End If

            ' Begin the downloading of the video...
            Core.EngineOld.DownloadVideo()
        Else
            ' The abort is signalled through two flags, and the status text tells the user to
            ' wait, because the download thread has to see the flags and stop itself.
            AbortDownloads = True
            Utility.HTTP.EnableDownloading = False
            Common.Gui.Status("Please wait, aborting download thread...")
            tmrTimers.Enabled = False
        End If
    End Sub

    Private Sub cmdWhenComplete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdWhenComplete.Click
        ' Drops the completion menu down from the bottom-left corner of the download button, one
        ' pixel in.
        ctxWhenComplete.Show(cmdDownload, New Point(1, cmdDownload.Height), ToolStripDropDownDirection.BelowRight)
    End Sub

    Private Sub picVideoThumbnail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picVideoThumbnail.Click
        Try
            ' Opens the video with whatever program the shell associates with its file type. A
            ' path that makes the call throw is reported in the error box.
            If (System.IO.File.Exists(Core.EngineOld.LocalFilename)) Then
                Process.Start(Core.EngineOld.LocalFilename)
            Else
                MessageBox.Show("The video file does not exist on disk.", "Launch Video", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            MessageBox.Show("There was an error launching the video." & ControlChars.NewLine & ControlChars.NewLine & _
                            "    Error: " & ex.Message, "Launch Video", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Close()
    End Sub

#End Region


#Region " Toolbar Button Events "
    Private Sub tbrMain_About_CheckForUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbrMain_About_CheckForUpdate.Click
        ' The form is passed as owner, together with the product ID, name and four-character
        ' version held in the fields above.
        Dim Update As New Updater(Me, UpdaterProductID, "http://www.vendor.example/", UpdaterProductName, UpdaterProductVersion)
        Update.CheckForUpdate()
    End Sub

    Private Sub tbrMain_About_YouChoob2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbrMain_About_YouChoob2.Click
        Dim Result As DialogResult
        Dim strMessage As String = "YouChoob 2 is a complete rewrite of the YouChoob application and contains many more features such as browsing and directly downloading from subscriptions, channels, playlists, and more." & ControlChars.NewLine & ControlChars.NewLine & _
                                   "Would you like to see more information on YC2?"

        ' The information page opens in the browser only if the user answers Yes. If the launch
        ' fails, the address is shown so the user can enter it by hand.
        Result = MessageBox.Show(strMessage, "YouChoob 2", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If Result = Windows.Forms.DialogResult.Yes Then
            Try
                Process.Start("http://software.vendor.example/?id=youchoob2")
            Catch ex As Exception
                strMessage = "There was a problem trying to view the YouChoob 2 website. Please manually enter the Url below into your web-browser." & ControlChars.NewLine & ControlChars.NewLine & _
                             "    Url: http://software.vendor.example/?id=youchoob2" & ControlChars.NewLine & ControlChars.NewLine & _
                             "    Error: " & ex.Message
                MessageBox.Show(strMessage, "Browser Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub

    Private Sub tbrMain_About_Documentation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbrMain_About_Documentation.Click
        Try
            ' Opens the documentation file with its associated program. If that fails, the user is
            ' told where to find the text file.
            Process.Start(Common.Locations.File.Documentation)
        Catch ex As Exception
            Dim strMessage As String
            strMessage = "There was a problem trying to view the YouChoob help file. Please go to the YouChoob directory and double-click on the YouChoob.txt file to view it." & ControlChars.NewLine & ControlChars.NewLine & _
                         "    Error: " & ex.Message
            MessageBox.Show(strMessage, "Documentation Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub tbrMain_About_About_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tbrMain_About_About.Click
        ' Adds the time since StartTime and resets StartTime, so the closing handler does not
        ' count that span again. For example, About at 5 minutes adds 5, and closing 15 minutes
        ' later adds 15, for 20 in total.
        Common.Settings.Statistics.AppRunningTime += DateTime.Now.Subtract(StartTime)
        StartTime = DateTime.Now

        Common.Forms.DisplayAbout()
    End Sub

    Private Sub tbrMain_Settings_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tbrMain_Settings.Click
        Common.Forms.DisplaySettings()
    End Sub

    Private Sub tbrMain_Donate_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tbrMain_Donate.Click
        Utility.Url.LaunchBrowser("http://www.vendor.example/donate")
    End Sub

    Private Sub tbrMain_Feedback_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tbrMain_Feedback.Click
        ' Do nothing...
    End Sub
#End Region


#Region " Timers "
    ''' <summary>
    ''' Runs only once: it switches itself off before anything else, so one startup import triggers
    ''' at most one download.
    ''' </summary>
    Private Sub tmrImportViaClipboardAutoDownload_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrImportViaClipboardAutoDownload.Tick
        ' Disable and exit if there is nothing to download...
        tmrImportViaClipboardAutoDownload.Enabled = False
        If (txtStep1_VideoPageUrl.TextLength) <= 0 Then Exit Sub
        ' An imported clipboard value that was not a link or ID leaves the button disabled, so
        ' nothing starts.
        If (cmdDownload.Enabled = False) Then Exit Sub

        ' Force a repaint before we begin downloading...
        Refresh()
        ' Repainting before PerformClick shows the imported URL on screen before the download work
        ' begins.
        Application.DoEvents()

        ' Initiate the download...
        cmdDownload.PerformClick()
    End Sub

    ''' <summary>
    ''' Friend, so other code can refresh the progress display directly as well as through the
    ''' timer.
    ''' </summary>
    Friend Sub tmrTimers_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrTimers.Tick
        ' Update synthesised properties...
        If (TotalBytesDownloaded > 0 AndAlso TotalBytes > 0) Then
            ' CType to Integer rounds to the nearest whole number. For example, 512 of 1024 bytes
            ' gives 50.
            DownloadPercentile = CType(TotalBytesDownloaded / TotalBytes * 100, Integer)

            ' Update the GUI after any progress change...
            If (DownloadPercentile <> OldPercentile) AndAlso (DownloadPercentile <> 100) Then
                Common.Gui.HeaderColors(Enumerations.HeaderStatus.DownloadPercentile)
                OldPercentile = DownloadPercentile
            End If
        End If

        ' Update download information...
        Dim tsRunningTime As TimeSpan = DateTime.Now.Subtract(InterfaceStartTime)
        Dim strRemainingText As String
        Dim intBytesPerSecond As Int32 = 0
        Dim intRemainingSeconds As Int32
        Dim strBytes As String = " Bytes"

        ' Nothing is shown until the percentage is above zero, which also keeps the division below
        ' from dividing by zero.
        If (DownloadPercentile > 0) Then
            ' Calculate remaining time:
            intRemainingSeconds = CType(((tsRunningTime.TotalSeconds / DownloadPercentile * 100) - tsRunningTime.TotalSeconds), Int32)

            ' At 1 KB or less, "<calculating>" is shown instead of a rate.
            If (TotalBytesDownloaded > 1024) Then
                ' Calculate bytes / second rate:
                intBytesPerSecond = CType(TotalBytesDownloaded / tsRunningTime.TotalSeconds, Int32)

                ' Above 1024 bytes per second the rate is shown in KB. For example, 2,048,000
                ' bytes in 10 seconds gives 204,800 B/s, shown as 200 KB/sec.
                If (intBytesPerSecond > (1024)) Then
                    intBytesPerSecond = CType(intBytesPerSecond / 1024, Int32)
                    strBytes = " KB"
                End If
                strRemainingText = intBytesPerSecond.ToString("N0", Globalization.CultureInfo.CurrentCulture) & strBytes & "/sec"
            Else
                strRemainingText = "<calculating>"
            End If

            ' TimeSpan.ToString shows the estimate as hh:mm:ss, so 90 seconds reads 00:01:30.
            Common.Gui.RemainingTime(TimeSpan.FromSeconds(intRemainingSeconds).ToString & " at " & strRemainingText)
        End If
    End Sub
#End Region


#Region " When Complete Menu Handlers "
    ''' <summary>
    ''' Connects all seven completion items to one shared handler. Main_Load calls this, and the
    ''' closing handler removes the same set.
    ''' </summary>
    Private Sub AddWhenCompleteHandlers()
        AddHandler Me.ctxWhenComplete_DoNothing.Click, AddressOf WhenComplete_Click
        AddHandler Me.ctxWhenComplete_CloseYouChoob.Click, AddressOf WhenComplete_Click
        AddHandler Me.ctxWhenComplete_LogOff.Click, AddressOf WhenComplete_Click
        AddHandler Me.ctxWhenComplete_Restart.Click, AddressOf WhenComplete_Click
        AddHandler Me.ctxWhenComplete_Suspend.Click, AddressOf WhenComplete_Click
        AddHandler Me.ctxWhenComplete_Hibernate.Click, AddressOf WhenComplete_Click
        AddHandler Me.ctxWhenComplete_Shutdown.Click, AddressOf WhenComplete_Click
    End Sub

    Private Sub RemoveWhenCompleteHandlers()
        RemoveHandler Me.ctxWhenComplete_DoNothing.Click, AddressOf WhenComplete_Click
        RemoveHandler Me.ctxWhenComplete_CloseYouChoob.Click, AddressOf WhenComplete_Click
        RemoveHandler Me.ctxWhenComplete_LogOff.Click, AddressOf WhenComplete_Click
        RemoveHandler Me.ctxWhenComplete_Restart.Click, AddressOf WhenComplete_Click
        RemoveHandler Me.ctxWhenComplete_Suspend.Click, AddressOf WhenComplete_Click
        RemoveHandler Me.ctxWhenComplete_Hibernate.Click, AddressOf WhenComplete_Click
        RemoveHandler Me.ctxWhenComplete_Shutdown.Click, AddressOf WhenComplete_Click
    End Sub

    ''' <summary>
    ''' Records the completion action chosen by the clicked item's Tag and updates the checkmarks
    ''' and the button image to match. Only one item ends up checked.
    ''' </summary>
    Private Sub WhenComplete_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim ctxItem As ToolStripMenuItem = CType(sender, ToolStripMenuItem)

        ' Uncheck all other menu items...
        For i As Integer = 0 To ctxWhenComplete.Items.Count - 1
            If (TypeOf ctxWhenComplete.Items(i) Is ToolStripMenuItem) Then
                If CType(ctxWhenComplete.Items(i), ToolStripMenuItem).Checked Then
                    CType(ctxWhenComplete.Items(i), ToolStripMenuItem).Checked = False
                End If
            End If
        Next

        ' Perform type-specific menu logic
        Select Case CStr(ctxItem.Tag)
            ' "Do nothing" gets the grey image and returns early. Every real action falls through
            ' to the green image below.
            Case "nothing"
                Core.CompletedAction.Action = Enumerations.CompletionAction.DoNothing
                ctxWhenComplete_DoNothing.Checked = True
                cmdWhenComplete.Image = My.Resources.navigate_close_grey
                Exit Sub
            Case "close"
                Core.CompletedAction.Action = Enumerations.CompletionAction.CloseApplication
            Case "logoff"
                Core.CompletedAction.Action = Enumerations.CompletionAction.LogOff
            Case "restart"
                Core.CompletedAction.Action = Enumerations.CompletionAction.Restart
            Case "suspend"
                Core.CompletedAction.Action = Enumerations.CompletionAction.Suspend
            Case "hibernate"
                Core.CompletedAction.Action = Enumerations.CompletionAction.Hibernate
            Case "shutdown"
                Core.CompletedAction.Action = Enumerations.CompletionAction.Shutdown
            ' An unrecognised Tag leaves the stored action unchanged but shows Do Nothing as
            ' checked, and the button image is not updated.
            Case Else
                MessageBox.Show("An unknown completion action has been selected: " & CStr(ctxItem.Tag), "Completion Action", MessageBoxButtons.OK, MessageBoxIcon.Error)
                ctxWhenComplete_DoNothing.Checked = True
                Exit Sub
        End Select

        ' If we've got here we've successfully updated the completion action, so mark the menu item as checked...
        ctxItem.Checked = True
        cmdWhenComplete.Image = My.Resources.navigate_close_green
    End Sub
#End Region
End Class
End Namespace
