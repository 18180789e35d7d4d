Imports YouChoob

Public Class StartTests
    Inherits WindowTest
    <Fact>
    Public Sub StartLoadsSettingsCountsTheLaunchAndSavesOnClose()
        Dim settings As Types.Settings = NewSettings()
        settings.Gui.MinimiseToSystray = True
        ' Written before start, the count is read as 4 and raised to 5 by this launch.
        Utility.Serializer.SaveJson(New Types.Statistics With {.AppLaunched = 4}, Common.Locations.File.Statistics)

        Dim main As Forms.Main = StartMain(settings)
        Assert.Same(main, Common.Forms.Main)
        Assert.Equal(5, Common.Settings.Statistics.AppLaunched)
        Assert.True(main.icnSystray.Visible)

        Common.Settings.Main.Downloads.DefaultDirectory = "changed"
        ' Closing hides the tray icon and writes both files, so the changed directory and the
        ' count of 5 are read back.
        CloseMain(main)
        Assert.False(main.icnSystray.Visible)
        Dim saved As Types.Settings = Utility.Serializer.LoadJson(Of Types.Settings)(Common.Locations.File.Settings)
        Assert.Equal("changed", saved.Downloads.DefaultDirectory)
        Assert.Equal(5, Utility.Serializer.LoadJson(Of Types.Statistics)(Common.Locations.File.Statistics).AppLaunched)
    End Sub
End Class
