Imports YouChoob

Public Class BatchTests
    Inherits WindowTest

    <Fact>
    Public Sub BatchDownloadsEachAddressInOrderThenPerformsTheChosenAction()
        Dim settings As Types.Settings = NewSettings()
        ' Filename prompting is on, yet no answer is set up for a filename window, so the batch
        ' run must save both videos without asking.
        settings.Downloads.DoNotPromptForFilename = False
        Dim main As Forms.Main = StartMain(settings)
        Dim log As String = Path.Combine(Folder, "shutdown.log")
        ' The stubs folder is four levels above the test binaries and goes first on PATH, so the
        ' shutdown command is taken from there; the test expects it to leave its arguments in the
        ' file named by SHUTDOWN_LOG.
        Dim stubs As String = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../../stubs"))
        Environment.SetEnvironmentVariable("SHUTDOWN_LOG", log)
        Environment.SetEnvironmentVariable("PATH", stubs & Path.PathSeparator & Environment.GetEnvironmentVariable("PATH"))
        Using site As New Site
            Dim first As Byte() = site.AddVideo("first123.18.mp4", 3000)
            Dim second As Byte() = site.AddVideo("second12.18.mp4", 4000)
            main.ctxWhenComplete_Shutdown.PerformClick()

            OnDialog(Sub(window)
                         Dim batch As Forms.BatchDownload = CType(window, Forms.BatchDownload)
                         batch.txtDownloadURLs.Text = site.Root & "first123" & vbLf & site.Root & "second12"
                         batch.graBottom.Button2.PerformClick()
                     End Sub)
            main.cmdDownloadList.PerformClick()
            Assert.Equal(site.Root & "first123", main.txtStep1_VideoPageUrl.Text)
            main.cmdDownload.PerformClick()

            ' Both files are checked right after the log appears, so the completion action must
            ' run after the last download, not the first.
            Assert.True(WaitFor(Function() File.Exists(log)))
            Assert.Equal("/s", File.ReadAllText(log).Trim())
            ' With no title file on the site, each video is saved under its id with the first
            ' letter raised.
            Dim firstFile As String = Path.Combine(Folder, "First123.mp4"), secondFile As String = Path.Combine(Folder, "Second12.mp4")
            Assert.Equal(first, File.ReadAllBytes(firstFile))
            Assert.Equal(second, File.ReadAllBytes(secondFile))
            ' An equal or earlier write time for the first file shows the addresses were fetched
            ' in the order given.
            Assert.True(File.GetLastWriteTimeUtc(firstFile) <= File.GetLastWriteTimeUtc(secondFile))
            Assert.Empty(Common.Settings.Main.Batch.List)
        End Using
    End Sub

    <Fact>
    Public Sub SaveRefusesAnInvalidLine()
        Dim main As Forms.Main = StartMain(NewSettings())
        Dim message As Func(Of String) = Nothing
        OnDialog(Sub(window)
                     Dim batch As Forms.BatchDownload = CType(window, Forms.BatchDownload)
                     batch.txtDownloadURLs.Text = "http://www.youtube.com/watch?v=first123" & vbCrLf & "not a link"
                     ' This answer is set up inside the first, so it catches the message box the
                     ' bad line raises while the batch window is still open.
                     message = OnDialog(Sub(box) box.Close())
                     batch.graBottom.Button2.PerformClick()
                     ' The refused save leaves the batch window open; the first button then closes
                     ' it, and no address reaches the main box.
                     Assert.True(batch.Visible)
                     batch.graBottom.Button1.PerformClick()
                 End Sub)
        main.cmdDownloadList.PerformClick()
        Assert.Equal("Save", message())
        Assert.Equal("", main.txtStep1_VideoPageUrl.Text)
    End Sub

    <Fact>
    Public Sub WhenCompleteMenuSetsTheActionAndItsCheckMark()
        Dim main As Forms.Main = StartMain(NewSettings())
        main.ctxWhenComplete_Restart.PerformClick()
        Assert.Equal(Enumerations.CompletionAction.Restart, Core.CompletedAction.Action)
        Assert.True(main.ctxWhenComplete_Restart.Checked)
        Assert.False(main.ctxWhenComplete_DoNothing.Checked)

        main.ctxWhenComplete_CloseYouChoob.PerformClick()
        Assert.False(main.ctxWhenComplete_Restart.Checked)
        Core.CompletedAction.Perform()
        Assert.True(main.IsDisposed)

        main = StartMain(NewSettings())
        main.ctxWhenComplete_DoNothing.PerformClick()
        Assert.Equal(Enumerations.CompletionAction.DoNothing, Core.CompletedAction.Action)
        Assert.True(main.ctxWhenComplete_DoNothing.Checked)
    End Sub

    <Fact>
    Public Sub QueueIgnoresCaseForDuplicatesRemovesTheLastMatchAndGivesTheHead()
        Common.Settings.Main = New Types.Settings
        Core.Batch.AddUrl("http://a.youtube.com/1")
        ' Spaces are trimmed and case is ignored, so this counts as a duplicate and the first
        ' spelling is kept.
        Core.Batch.AddUrl(" HTTP://A.YOUTUBE.COM/1 ")
        Core.Batch.AddUrl("http://a.youtube.com/2")
        Assert.Equal({"http://a.youtube.com/1", "http://a.youtube.com/2"}, Common.Settings.Main.Batch.List)

        Common.Settings.Main.Batch.List.Add("http://a.youtube.com/1")
        ' The list holds 1, 2, 1; removing with other case drops only the last 1, leaving 1, 2.
        Core.Batch.RemoveUrl("HTTP://A.youtube.com/1")
        Assert.Equal({"http://a.youtube.com/1", "http://a.youtube.com/2"}, Common.Settings.Main.Batch.List)

        ' GetUrl(True) takes the head off and returns it; without the flag the new head, 2, is
        ' returned and stays, leaving one entry.
        Assert.Equal("http://a.youtube.com/1", Core.Batch.GetUrl(True))
        Assert.Equal("http://a.youtube.com/2", Core.Batch.GetUrl())
        Assert.Equal(1, Common.Settings.Main.Batch.List.Count)
    End Sub
End Class
