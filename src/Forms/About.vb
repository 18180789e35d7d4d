#Region " Imports "
Imports BiQubic.Update

Imports YouChoob.Common
Imports YouChoob.Utility
#End Region

Namespace YouChoob.Forms
''' <summary>
''' Dialog showing the product version, a scrolling text of usage statistics taken from
''' Common.Settings, and links for updates and web pages; other code reaches it through the shared
''' Common.Forms.About reference, which its closing handler clears.
''' </summary>
Friend Class About

#Region " Form Events "
    ''' <summary>
    ''' Fills the labels before scrolling starts. The runtime uses only the Hours, Minutes and
    ''' Seconds parts of the TimeSpan, so whole days are dropped: 1 day, 2 h, 3 min, 4 s shows as
    ''' "02h:03m:04s".
    ''' </summary>
    Private Sub About_Load(ByVal sender As Object, ByVal e As EventArgs) _
    Handles Me.Load
        Me.labVersion.Text = Application.ProductVersion.Substring(0, 4)
        ' Each placeholder in the resource text is swapped for a statistic; "N0" adds group
        ' separators and drops decimals, so 12345 shows as "12,345" in en-US.
        Me.Scroller.Text = My.Resources.Scroller.Replace("%APP_LAUNCHED%", Common.Settings.Statistics.AppLaunched.ToString("N0")) _
                                                .Replace("%APP_RUNTIME%", String.Concat(Common.Settings.Statistics.AppRunningTime.Hours.ToString("00"), "h:", Common.Settings.Statistics.AppRunningTime.Minutes.ToString("00"), "m:", Common.Settings.Statistics.AppRunningTime.Seconds.ToString("00"), "s")) _
                                                .Replace("%VID_DOWNLOADS%", Common.Settings.Statistics.DownloadedVideos.ToString("N0")) _
                                                .Replace("%VID_DOWNLOADSTOTAL%", String.Concat(Common.Settings.Statistics.DownloadedMB.ToString("N0"), " MB"))
        ' Scrolling starts only after the text is filled in.
        Me.Scroller.StartScrolling()
    End Sub

    ''' <summary>
    ''' Runs for every kind of close, whether from the user or from code.
    ''' </summary>
    Private Sub About_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) _
    Handles Me.FormClosing
        ' Clears the shared reference so it no longer points at this closed window.
        Common.Forms.About = Nothing
    End Sub
#End Region

#Region " Control Events "
    ''' <summary>
    ''' Passes this dialog as the first argument, together with the main form's product ID, name and
    ''' version and a fixed site address.
    ''' </summary>
    Private Sub lnkCheckForUpdate_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) _
    Handles lnkCheckForUpdate.LinkClicked
        ' Product details come from the main form, so Common.Forms.Main must be set.
        Dim _Updater As New Updater(Me, Common.Forms.Main.UpdaterProductID, "http://www.devsite.example/", Common.Forms.Main.UpdaterProductName, Common.Forms.Main.UpdaterProductVersion)
        ' The check starts as soon as the updater is built, so each click creates a new updater.
        _Updater.CheckForUpdate()
    End Sub

    ''' <summary>
    ''' This handler and the four after it each open one fixed web page through Url.LaunchBrowser
    ''' and do nothing else.
    ''' </summary>
    Private Sub lnkLink_Website_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) _
    Handles lnkLink_Website.LinkClicked
        Url.LaunchBrowser("http://apps.devsite.example/?id=youchoob")
    End Sub

    Private Sub lnkLink_Support_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) _
    Handles lnkLink_Support.LinkClicked
        Url.LaunchBrowser("http://apps.devsite.example/support.php?id=youchoob")
    End Sub

    Private Sub lnkLink_Forum_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) _
    Handles lnkLink_Forum.LinkClicked
        Url.LaunchBrowser("http://apps.devsite.example/?id=youchoob&view=forum")
    End Sub

    Private Sub lnkLink_Author_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) _
    Handles lnkLink_Author.LinkClicked
        Url.LaunchBrowser("http://www.devsite.example/")
    End Sub

    Private Sub lnkLink_Software_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) _
    Handles lnkLink_Software.LinkClicked
        Url.LaunchBrowser("http://apps.devsite.example/")
    End Sub
#End Region

End Class
End Namespace
