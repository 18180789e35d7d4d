Imports YouChoob

Public Class DownloadTests
    Inherits WindowTest
    ''' <summary>
    ''' The wait's result is not checked, so callers judge by the returned status, which may still
    ''' be a progress or error text after 30 seconds.
    ''' </summary>
    Private Shared Function Download(ByVal main As Forms.Main, ByVal address As String) As String
        main.txtStep1_VideoPageUrl.Text = address
        main.cmdDownload.PerformClick()
        WaitFor(Function() Downloaded(main))
        Return main.labStatus.Text
    End Function

    <Fact>
    Public Sub ServedVideoDownloadsIntoTheDefaultFolder()
        Dim main As Forms.Main = StartMain(NewSettings())
        Using site As New Site
            ' The name gives the id and then the format id the site serves the file as; the
            ' quality test lists such a file as "ID: 22".
            Dim bytes As Byte() = site.AddVideo("abc12345.18.mp4", 200000)
            ' The .txt beside the video gives the title, and the saved name is built from it with
            ' words capitalised and the colon turned into a dash.
            File.WriteAllText(Path.Combine(site.Files, "abc12345.txt"), "my video: the first")

            Assert.StartsWith("Video download completed successfully.", Download(main, site.Root & "abc12345"))
            Assert.Equal(bytes, File.ReadAllBytes(Path.Combine(Folder, "My Video - The First.mp4")))
            Assert.Equal(1, Common.Settings.Statistics.DownloadedVideos)
            ' After a completed download the taskbar progress is back to none.
            Assert.Equal(TaskbarLib.TBPFLAG.TBPF_NOPROGRESS, CType(Common.Gui.TaskList, TaskbarLib.TaskbarListClass).ProgressState)

            ' A link to a start time that ends its line.
            Dim page As String = Path.Combine(Folder, "page.html")
            File.WriteAllText(page, New Net.WebClient().DownloadString(site.Root & "abc12345") & "<a href=""/watch?v=abc12345&t=30"">0:30</a>")
            ' The saved page is given as a file address, so the engine reads it from disk rather
            ' than from the site.
            main.txtStep1_VideoPageUrl.Text = New Uri(page).AbsoluteUri
            Core.EngineOld.DownloadVideo()
            Assert.True(WaitFor(Function() Downloaded(main)))
            Assert.Equal(2, Common.Settings.Statistics.DownloadedVideos)
            CloseMain(main)
        End Using
    End Sub

    <Fact>
    Public Sub QualityWindowChoiceIsDownloadedAndCancelAborts()
        Dim settings As Types.Settings = NewSettings()
        settings.Downloads.DoNotPromptForVideoQualitySelection = False
        Dim main As Forms.Main = StartMain(settings)
        Using site As New Site
            site.AddVideo("abc12345.18.mp4", 1000)
            Dim chosen As Byte() = site.AddVideo("abc12345.22.mp4", 2000)

            OnDialog(Sub(window)
                         Dim quality As Forms.QualitySelection = CType(window, Forms.QualitySelection)
                         Assert.Equal(2, quality.lvwQualities.Items.Count)
                         ' The list's order is not relied on: whichever item reads "ID: 22" is
                         ' selected, and the second bottom button confirms it.
                         quality.lvwQualities.Items(If(quality.lvwQualities.Items(0).Text = "ID: 22", 0, 1)).Selected = True
                         quality.graBottom.Button2.PerformClick()
                     End Sub)
            Download(main, site.Root & "abc12345")
            ' Its bytes must be the 2000-byte format 22 file, not the 1000-byte format 18 one.
            Assert.Equal(chosen, File.ReadAllBytes(Path.Combine(Folder, "Abc12345.mp4")))

            ' The first bottom button cancels the quality window, which the status reports as an
            ' abort.
            OnDialog(Sub(window) CType(window, Forms.QualitySelection).graBottom.Button1.PerformClick())
            main.txtStep1_VideoPageUrl.Text = site.Root & "abc12345"
            main.cmdDownload.PerformClick()
            Assert.Equal("User didn't specify a quality for the video. Aborted.", main.labStatus.Text)
            CloseMain(main)
        End Using
    End Sub

    <Fact>
    Public Sub StopCancelsAndDeletesTheIncompleteFile()
        Dim main As Forms.Main = StartMain(NewSettings())
        Using site As New Site
            ' Thirty million bytes keep the download running long enough to see progress and press
            ' Stop.
            site.AddVideo("abc12345.18.mp4", 30000000)
            main.txtStep1_VideoPageUrl.Text = site.Root & "abc12345"
            main.cmdDownload.PerformClick()
            ' Waiting for a first byte makes sure the download is under way, so the button reads
            ' Stop.
            Assert.True(WaitFor(Function() Common.RuntimeData.TotalBytesDownloaded > 0))
            Assert.Equal("Stop", main.cmdDownload.Text)
            main.cmdDownload.PerformClick()
            Assert.True(WaitFor(Function() main.labStatus.Text = "Video download cancelled."))
            Assert.False(File.Exists(Path.Combine(Folder, "Abc12345.mp4")))
            CloseMain(main)
        End Using
    End Sub

    <Fact>
    Public Sub MissingPagePageWithoutFormatsAndUnreachablePageFail()
        Dim main As Forms.Main = StartMain(NewSettings())
        Using site As New Site
            Dim title As Func(Of String) = OnDialog(Sub(window) window.Close())
            main.txtStep1_VideoPageUrl.Text = site.Root & "nothere12"
            main.cmdDownload.PerformClick()
            ' No file exists for nothere12, so the page request fails as not found.
            Assert.Equal("The computer says No", title())
            Assert.Equal("Error; server says the page wasn't found.", main.labStatus.Text)

            ' A page exists for gone1234 but no video file, so the status reports the page as not
            ' valid or removed.
            File.WriteAllText(Path.Combine(site.Files, "gone1234.txt"), "Removed")
            title = OnDialog(Sub(window) window.Close())
            main.txtStep1_VideoPageUrl.Text = site.Root & "gone1234"
            main.cmdDownload.PerformClick()
            Assert.Equal("Download", title())
            Assert.Equal("Video page is either not valid or was removed.", main.labStatus.Text)

            title = OnDialog(Sub(window) window.Close())
            ' The test expects nothing to answer on port 1 of the loopback address, so the page
            ' cannot be fetched at all.
            main.txtStep1_VideoPageUrl.Text = "http://127.0.0.1:1/youtube.com/watch?v=abc12345"
            main.cmdDownload.PerformClick()
            Assert.Equal("The computer says No", title())
            Assert.Equal("Error downloading video page from above URL.", main.labStatus.Text)
            CloseMain(main)
        End Using
    End Sub

    <Fact>
    Public Sub ThumbnailPlaysTheVideoOpensItsFolderAndDeletesIt()
        Dim main As Forms.Main = StartMain(NewSettings())
        Using site As New Site
            site.AddVideo("abc12345.18.mp4", 1000)
            File.WriteAllText(Path.Combine(site.Files, "abc12345.txt"), "two words")
            Download(main, site.Root & "abc12345")
            Dim video As String = Core.EngineOld.LocalFilename
            Assert.True(File.Exists(video))
            ' OnClick is protected, so it is invoked by reflection on the picture box to act as a
            ' click.
            Dim click As Reflection.MethodInfo = GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            ' Opened returns what the desktop opener was handed: the video file for a thumbnail
            ' click, its folder for the menu item.
            Assert.Equal(Path.Combine(Folder, "Two Words.mp4"), Opened(Sub() click.Invoke(main.picVideoThumbnail, {EventArgs.Empty})))
            Assert.Equal(Folder, Opened(Sub() main.ctxVideoThumbnail_OpenContainingFolder.PerformClick()))
            main.ctxVideoThumbnail_DeleteVideo.PerformClick()
            Assert.False(File.Exists(video))
            CloseMain(main)
        End Using
    End Sub
End Class
