Imports System.Reflection
Imports YouChoob

Public Class WindowTests
    Inherits WindowTest

    <Fact>
    Public Sub TrayHidesTheWindowShowsABalloonAfterADownloadAndShowsTheWindowAgain()
        Dim settings As Types.Settings = NewSettings()
        settings.Gui.MinimiseToSystray = True
        Dim main As Forms.Main = StartMain(settings)
        Using site As New Site
            site.AddVideo("abc12345.18.mp4", 100000)
            main.txtStep1_VideoPageUrl.Text = site.Root & "abc12345"
            main.cmdDownload.PerformClick()
            ' The window is hidden to the tray while the download is still running.
            main.ctxSystray_ToggleWindow.PerformClick()
            Assert.False(main.Visible)
            Assert.True(Common.Gui.IsMinimised)
            ' The balloon is found only by its type name, and the wait lets the download finish
            ' before it is looked for.
            Assert.True(WaitFor(Function() Application.OpenForms.Cast(Of Form).Any(Function(open) open.GetType().Name = "BalloonWindow")))
            ' InvokeRequired false shows the balloon was created on the UI thread, even though the
            ' engine downloads on its own thread.
            Assert.False(Application.OpenForms.Cast(Of Form).First(Function(open) open.GetType().Name = "BalloonWindow").InvokeRequired)

            main.ctxSystray_ToggleWindow.PerformClick()
            Assert.True(main.Visible)
            Assert.False(Common.Gui.IsMinimised)
        End Using
    End Sub

    <Fact>
    Public Sub SettingsWindowShowsEverySettingSavesWithTheTrayFollowingAndCancelDiscards()
        Dim settings As Types.Settings = NewSettings()
        With settings
            .Startup.AutomaticallyDownloadVideo = False
            .Startup.DiscardInformationalStatistics = True
            .Gui.MinimiseToSystray = True
            .Downloads.RememberLastUsedDirectoryAcrossSessions = False
            .Downloads.DoNotPromptForVideoQualitySelection = False
            .Downloads.SaveThumbnail = True
            .Downloads.DeleteIncompleteDownloads = False
            .Batch.MonitorClipboardForLinks = False
            .Batch.PlaySoundOnClipboardImportedLink = False
            .Batch.NormaliseFileNames = False
            .Batch.SaveEntriesAcrossSessions = False
        End With
        Dim main As Forms.Main = StartMain(settings)

        OnDialog(Sub(window)
                     Dim shown As Forms.Settings = CType(window, Forms.Settings)
                     ' Expected values follow the settings set above, in the same order; the first
                     ' and seventh come from NewSettings.
                     Assert.Equal({False, False, True, True, False, False, True, True, False, False, False, False, False},
                                  {shown.chkStartup_AutomaticallyImportLinkFromClipboard.Checked, shown.chkStartup_AutomaticallyDownloadVideo.Checked, shown.chkStartup_DiscardStatistics.Checked,
                                   shown.chkInterface_MinimiseToSystray.Checked, shown.chkDownloads_RememberLastUsedAcrossSessions.Checked, shown.chkDownloads_DoNotPromptForVideoQuality.Checked,
                                   shown.chkDownloads_DoNotPromptForVideoFilename.Checked, shown.chkDownloads_SaveVideoThumbnail.Checked, shown.chkDownloads_DeleteIncompleteDownloads.Checked,
                                   shown.chkBatch_MonitorClipboardForLinksByDefault.Checked, shown.chkBatch_PlaySoundOnClipboardImportedLink.Checked, shown.chkBatch_NormaliseFilenames.Checked,
                                   shown.chkBatch_SaveBatchEntriesAcrossSessions.Checked})
                     Assert.Equal(Folder, shown.txtDownloads_DefaultDownloadFolder.Text)
                     ' Automatic download can be ticked only while clipboard import is ticked, and
                     ' ticking import enables it at once.
                     Assert.False(shown.chkStartup_AutomaticallyDownloadVideo.Enabled)
                     shown.chkStartup_AutomaticallyImportLinkFromClipboard.Checked = True
                     Assert.True(shown.chkStartup_AutomaticallyDownloadVideo.Enabled)
                     shown.chkInterface_MinimiseToSystray.Checked = False
                     ' The second bottom button saves: the tray icon is hidden once the window
                     ' closes, and the file on disk holds both changes.
                     shown.graBottom.Button2.PerformClick()
                 End Sub)
        main.tbrMain_Settings.PerformClick()
        Assert.False(main.icnSystray.Visible)
        Dim saved As Types.Settings = Utility.Serializer.LoadJson(Of Types.Settings)(Common.Locations.File.Settings)
        Assert.True(saved.Startup.AutomaticallyImportClipboardLink)
        Assert.False(saved.Gui.MinimiseToSystray)

        OnDialog(Sub(window)
                     Dim shown As Forms.Settings = CType(window, Forms.Settings)
                     shown.chkBatch_NormaliseFilenames.Checked = True
                     ' The first bottom button closes without saving, so the in-memory setting
                     ' keeps its old value.
                     shown.graBottom.Button1.PerformClick()
                 End Sub)
        main.tbrMain_Settings.PerformClick()
        Assert.False(Common.Settings.Main.Batch.NormaliseFileNames)
    End Sub

    <Fact>
    Public Sub AboutWindowShowsTheVersionAndTheStatistics()
        Dim settings As Types.Settings = NewSettings()
        ' The stored 1233 launches show as 1234 because this start adds one; the expected texts
        ' use the current culture's grouping through ToString("N0").
        Utility.Serializer.SaveJson(New Types.Statistics With {.AppLaunched = 1233, .DownloadedVideos = 7, .DownloadedMB = 2048}, Common.Locations.File.Statistics)
        Dim main As Forms.Main = StartMain(settings)
        Dim text As String = Nothing, version As String = Nothing
        OnDialog(Sub(window)
                     Dim about As Forms.About = CType(window, Forms.About)
                     version = about.labVersion.Text
                     text = about.Scroller.Text
                     about.Close()
                 End Sub)
        main.tbrMain_About_About.PerformClick()
        Assert.Equal("1.20", version)
        Assert.Contains(1234.ToString("N0"), text)
        Assert.Contains(2048.ToString("N0") & " MB", text)
        Assert.DoesNotContain("%", text)
    End Sub

    <Fact>
    Public Sub DocumentationAndDonateGoToTheDesktopsOpener()
        Dim main As Forms.Main = StartMain(NewSettings())
        ' Opened captures the argument each menu item hands to the desktop opener.
        Assert.Equal(Common.Locations.File.Documentation, Opened(Sub() main.tbrMain_About_Documentation.PerformClick()))
        Assert.Equal("http://www.vendor.example/donate", Opened(Sub() main.tbrMain_Donate.PerformClick()))
    End Sub

    <Fact>
    Public Sub BannerLeftClickPicksColoursAndRightClickAsksForThem()
        Dim main As Forms.Main = StartMain(NewSettings())
        ' OnMouseClick is protected, so it is invoked by reflection to click the banner with a
        ' chosen button.
        Dim click As MethodInfo = GetType(Control).GetMethod("OnMouseClick", BindingFlags.NonPublic Or BindingFlags.Instance)
        Dim before As Color = main.graTop.MiddleColor
        click.Invoke(main.graTop, {New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0)})
        ' A left click gives a new middle colour and sets the start and end colours equal.
        Assert.NotEqual(before, main.graTop.MiddleColor)
        Assert.Equal(main.graTop.StartColor, main.graTop.EndColor)

        Dim title As Func(Of String) = OnDialog(Sub(window) window.Close())
        click.Invoke(main.graTop, {New MouseEventArgs(MouseButtons.Right, 1, 5, 5, 0)})
        ' A right click opens some window; only that one appeared is checked, through its non-null
        ' title.
        Assert.NotNull(title())
    End Sub

    <Fact>
    Public Sub TrayExitSavesTheRunningTimeAndRequeuesTheUnfinishedAddress()
        Dim settings As Types.Settings = NewSettings()
        settings.Batch.List.Add("http://www.youtube.com/watch?v=second12")
        Utility.Serializer.SaveJson(New Types.Statistics With {.AppRunningTime = TimeSpan.FromMinutes(2)}, Common.Locations.File.Statistics)
        Dim main As Forms.Main = StartMain(settings)
        main.txtStep1_VideoPageUrl.Text = "http://www.youtube.com/watch?v=first123"
        ' Marking the download half done makes the address in the box count as unfinished, so exit
        ' puts it back at the head of the queue, ahead of second12.
        Common.RuntimeData.DownloadPercentile = 50
        ' Sleeping over a second lets the running time saved on exit grow past the two stored
        ' minutes.
        Threading.Thread.Sleep(1100)

        main.ctxSystray_Exit.PerformClick()
        Assert.True(main.IsDisposed)
        Dim saved As Types.Settings = Utility.Serializer.LoadJson(Of Types.Settings)(Common.Locations.File.Settings)
        Assert.Equal({"http://www.youtube.com/watch?v=first123", "http://www.youtube.com/watch?v=second12"}, saved.Batch.List)
        ' Two stored minutes are 120 seconds; with the sleep added, at least 121 is expected.
        Assert.True(Utility.Serializer.LoadJson(Of Types.Statistics)(Common.Locations.File.Statistics).AppRunningTimeXml >= 121)
    End Sub
End Class
