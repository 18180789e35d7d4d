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
            main.ctxSystray_ToggleWindow.PerformClick()
            Assert.False(main.Visible)
            Assert.True(Common.Gui.IsMinimised)
            Assert.True(WaitFor(Function() Application.OpenForms.Cast(Of Form).Any(Function(open) open.GetType().Name = "BalloonWindow")))
            Assert.False(Application.OpenForms.Cast(Of Form).First(Function(open) open.GetType().Name = "BalloonWindow").InvokeRequired)

            main.ctxSystray_ToggleWindow.PerformClick()
            Assert.True(main.Visible)
            Assert.False(Common.Gui.IsMinimised)
        End Using
    End Sub
End Class
