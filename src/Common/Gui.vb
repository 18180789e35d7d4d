' Pushes download state onto the main window from any thread and mirrors it on the Windows
' taskbar. Each method checks InvokeRequired, and when it is called off the UI thread it
' re-invokes itself through its matching delegate with the same argument; Invoke blocks the caller
' until the update is done. Figures come from RuntimeData, and taskbar calls run only where
' Utility.System.SupportsTaskProgress holds, after CreateTaskList has set TaskList.
' DownloadStarted sets the kilobyte scale that DownloadProgress reports against, so it has to run
' first.
Imports YouChoob.Enumerations
Imports TaskbarLib
Imports System.Net

Namespace YouChoob.Common
    Friend Class Gui

#Region " Delegate Definitions "

        ''' <summary>
        ''' There is one delegate per marshalled method, matching its signature so that
        ''' Control.Invoke can call it back on the UI thread.
        ''' </summary>
        Private Delegate Sub DownloadFinishedCallBack()
        Private Delegate Sub DownloadProgressCallBack(ByVal bytesDownloaded As Long)
        Private Delegate Sub DownloadStartedCallBack(ByVal webResponse As WebResponse)
        Private Delegate Sub HeaderColorsCallBack(ByVal headerStyle As HeaderStatus)
        Private Delegate Sub RemainingTimeCallBack(ByVal text As String)
        Private Delegate Sub ShowBalloonDownloadFinishedCallBack(ByVal succeeded As Boolean)
        Private Delegate Sub StatusCallBack(ByVal text As String)
        Private Delegate Sub VideoThumbnailCallBack(ByVal fileName As String)
        Private Delegate Sub WindowTextCallBack(ByVal text As String)

#End Region

#Region " Public Properties "

        ''' <summary>
        ''' Stays Nothing where taskbar progress is unsupported; every use below sits behind that
        ''' same support check.
        ''' </summary>
        Friend Shared TaskList As TaskbarList
        ''' <summary>
        ''' Read by ShowBalloonDownloadFinished; nothing in this class sets it.
        ''' </summary>
        Friend Shared IsMinimised As Boolean

#End Region

#Region " Modular Methods "

        Friend Shared Sub CreateTaskList()
            ' The COM object is created once, and later calls keep the existing instance.
            If Utility.System.SupportsTaskProgress AndAlso TaskList Is Nothing Then
                TaskList = New TaskbarListClass
            End If
        End Sub

        Friend Shared Sub DownloadStarted(ByVal webResponse As WebResponse)
            If Not Forms.Main.InvokeRequired Then
                Forms.Main.prgDownload.Value = 0
                ' Progress is kept in whole kilobytes so that the Integer-based bar can cover
                ' large files: 5,242,880 total bytes gives a maximum of 5120.
                Forms.Main.prgDownload.Maximum = CInt(RuntimeData.TotalBytes \ 1024&)
                If Utility.System.SupportsTaskProgress Then
                    TaskList.HrInit()
                    TaskList.SetProgressValue(CInt(Forms.Main.Handle), 0, CULng(RuntimeData.TotalBytes \ 1024&))
                    If Forms.Main.picVideoThumbnail.Visible Then
                        ' The clip rectangle is in the form's coordinates, so the thumbnail's
                        ' position inside the group box is offset by the group box's own position.
                        ' The taskbar preview then shows only the video thumbnail.
                        Dim rect As New tagRECT
                        rect.left = Forms.Main.grpDownloadProgress.Left + Forms.Main.picVideoThumbnail.Left
                        rect.top = Forms.Main.grpDownloadProgress.Top + Forms.Main.picVideoThumbnail.Top
                        rect.right = Forms.Main.grpDownloadProgress.Left + Forms.Main.picVideoThumbnail.Right
                        rect.bottom = Forms.Main.grpDownloadProgress.Top + Forms.Main.picVideoThumbnail.Bottom
                        TaskList.SetThumbnailClip(CInt(Forms.Main.Handle), rect)
                    End If
                End If
            Else
                Forms.Main.Invoke(New DownloadStartedCallBack(AddressOf DownloadStarted), webResponse)
            End If
        End Sub

        Friend Shared Sub DownloadFinished()
            If Not Forms.Main.InvokeRequired Then
                Forms.Main.txtStep1_VideoPageUrl.Enabled = True
                Forms.Main.cmdClipboardPaste.Enabled = True
                Forms.Main.cmdDownload.Text = "Download"
                Forms.Main.cmdClose.Enabled = True
                ' Stops the form's timer and puts back the plain window title, undoing what the
                ' download changed.
                Forms.Main.tmrTimers.Enabled = False
                Forms.Main.Text = Forms.Main.WindowTitle
                If Utility.System.SupportsTaskProgress Then
                    ' Removes the taskbar progress, tooltip and thumbnail clip, so the taskbar
                    ' preview shows the whole window again.
                    TaskList.SetProgressState(CInt(Forms.Main.Handle), TBPFLAG.TBPF_NOPROGRESS)
                    TaskList.SetThumbnailTooltip(CInt(Forms.Main.Handle), Nothing)
                    If Forms.Main.picVideoThumbnail.Visible Then TaskList.SetThumbnailClip(CInt(Forms.Main.Handle), Nothing)
                End If
                ' After an abort nothing more happens. Otherwise, with no batch window open, the
                ' engine is asked to start the next batch download; with one open, the URL box is
                ' cleared.
                If Not RuntimeData.AbortDownloads Then
                    If Forms.BatchDownload Is Nothing Then
                        Core.EngineOld.StartNextBatchDownload()
                    Else
                        Forms.Main.txtStep1_VideoPageUrl.Text = ""
                    End If
                End If
            Else
                Forms.Main.Invoke(New DownloadFinishedCallBack(AddressOf DownloadFinished))
            End If
        End Sub

        Friend Shared Sub DownloadProgress(ByVal bytesDownloaded As Long)
            ' Any exception is discarded and never reaches the caller, for example the
            ' ArgumentOutOfRangeException raised when a kilobyte value exceeds the bar's maximum.
            Try
                If Not Forms.Main.InvokeRequired Then
                    ' For 1,572,864 bytes the label reads "1,536 KB of", then the formatted total
                    ' and the stored percentage; the percentage is only read here.
                    Forms.Main.labDownloaded.Text = Format((bytesDownloaded \ 1024&), "###,###,###,##0") & " KB" & " of " & RuntimeData.TotalBytesFormatted & " (" & RuntimeData.DownloadPercentile.ToString & "%)"
                    Forms.Main.prgDownload.Value = CInt(bytesDownloaded \ 1024&)
                    If Utility.System.SupportsTaskProgress Then
                        TaskList.SetProgressValue(CInt(Forms.Main.Handle), CULng(bytesDownloaded \ 1024&), CULng(RuntimeData.TotalBytes \ 1024&))
                        TaskList.SetThumbnailTooltip(CInt(Forms.Main.Handle), "Downloaded " & RuntimeData.DownloadPercentile.ToString & "% of " & RuntimeData.VideoTitle)
                    End If
                Else
                    Forms.Main.Invoke(New DownloadProgressCallBack(AddressOf DownloadProgress), bytesDownloaded)
                End If
            Catch ex As Exception
            End Try
        End Sub

        Friend Shared Sub RemainingTime(ByVal text As String)
            If Not Forms.Main.InvokeRequired Then
                Forms.Main.labRemainingTime.Text = text
            Else
                Forms.Main.Invoke(New RemainingTimeCallBack(AddressOf RemainingTime), text)
            End If
        End Sub

        Friend Shared Sub ShowBalloonDownloadFinished(ByVal succeeded As Boolean)
            ' Returns before marshalling unless IsMinimised is set, so no balloon is shown
            ' otherwise.
            If Not IsMinimised Then Return
            If Forms.Main.InvokeRequired Then
                Forms.Main.Invoke(New ShowBalloonDownloadFinishedCallBack(AddressOf ShowBalloonDownloadFinished), succeeded)
                Return
            End If
            If succeeded Then
                Forms.Main.icnSystray.ShowBalloonTip(7000, "Download Complete", "The selected video has finished downloading to your computer. Click on this balloon to open YouChoob.", ToolTipIcon.Info)
            Else
                Forms.Main.icnSystray.ShowBalloonTip(7000, "Download Failed", "The selected video has failed to download. Click on this balloon to open YouChoob.", ToolTipIcon.Error)
            End If
        End Sub

        Friend Shared Sub VideoThumbnail(ByVal fileName As String)
            If Not Forms.Main.InvokeRequired Then
                ' The picture box takes whatever LoadImage returns. The narrower layout with the
                ' thumbnail is used only when a file name was given and an image came back.
                Forms.Main.picVideoThumbnail.Image = Utility.File.LoadImage(fileName)
                If fileName IsNot Nothing AndAlso Forms.Main.picVideoThumbnail.Image IsNot Nothing Then
                    Forms.Main.labLocalFilename.Width = 306
                    Forms.Main.prgDownload.Width = Forms.Main.prgDownload.Left + Forms.Main.picVideoThumbnail.Left - 27
                    Forms.Main.picVideoThumbnail.Visible = True
                Else
                    Forms.Main.picVideoThumbnail.Image = Nothing
                    Forms.Main.labLocalFilename.Width = 441
                    Forms.Main.prgDownload.Width = 532
                    Forms.Main.picVideoThumbnail.Visible = False
                End If
            Else
                Forms.Main.Invoke(New VideoThumbnailCallBack(AddressOf VideoThumbnail), fileName)
            End If
        End Sub

        Friend Shared Sub HeaderColors(ByVal headerStyle As HeaderStatus)
            If Not Forms.Main.InvokeRequired Then
                Dim color1, color2, color3 As Color
                ' Each state sets a three-colour header gradient whose outer colours are equal.
                Select Case headerStyle
                    Case HeaderStatus.Normal
                        color1 = SystemColors.Control
                        color2 = SystemColors.AppWorkspace
                        color3 = SystemColors.Control
                    Case HeaderStatus.Downloading
                        color1 = Color.Gold
                        color2 = Color.Yellow
                        color3 = Color.Gold
                    Case HeaderStatus.Success
                        color1 = Color.Green
                        color2 = Color.LimeGreen
                        color3 = Color.Green
                    Case HeaderStatus.Fail
                        color1 = Color.Orange
                        color2 = Color.Red
                        color3 = Color.Orange
                    Case HeaderStatus.DownloadPercentile
                        ' When banner animation is switched off in the settings, percentage
                        ' updates leave the current colours as they are.
                        If Not Settings.Main.Downloads.AnimateBannerDuringDownload Then Exit Sub
                        ' As the percentage rises, the gold banner shifts towards green and blue.
                        ' At 40 the outer colour is (155, 175, 0) and the middle one is (175, 222,
                        ' 25). At 100 they reach (5, 115, 0) and (55, 202, 55), so every component
                        ' stays within 0 to 255.
                        color1 = Color.FromArgb(CInt(Color.Gold.R - (RuntimeData.DownloadPercentile * 2.5)), Color.Gold.G - (RuntimeData.DownloadPercentile * 1), Color.Gold.B)
                        color2 = Color.FromArgb(Color.Yellow.R - (RuntimeData.DownloadPercentile * 2), Color.Gold.G - (RuntimeData.DownloadPercentile \ 3) + 20, Color.Gold.B + (RuntimeData.DownloadPercentile \ 2) + 5)
                        color3 = color1
                End Select
                Forms.Main.graTop.StartColor = color1
                Forms.Main.graTop.MiddleColor = color2
                Forms.Main.graTop.EndColor = color3
            Else
                Forms.Main.Invoke(New HeaderColorsCallBack(AddressOf HeaderColors), headerStyle)
            End If
        End Sub

        Friend Shared Sub WindowText(ByVal text As String)
            If Not Forms.Main.InvokeRequired Then
                Forms.Main.Text = text
            Else
                Forms.Main.Invoke(New WindowTextCallBack(AddressOf WindowText), text)
            End If
        End Sub

        Friend Shared Sub Status(ByVal text As String)
            ' Returns without effect while the main window is not yet assigned, so status text can
            ' be sent early during startup.
            If Forms.Main Is Nothing Then Exit Sub
            If Not Forms.Main.InvokeRequired Then
                Forms.Main.labStatus.Text = text
                ' Refresh repaints the label at once, so the text shows even if the UI thread
                ' stays busy before returning to its message loop.
                Forms.Main.labStatus.Refresh()
            Else
                Forms.Main.Invoke(New StatusCallBack(AddressOf Status), text)
            End If
        End Sub

#End Region

        Private Sub New()
        End Sub

    End Class
End Namespace
