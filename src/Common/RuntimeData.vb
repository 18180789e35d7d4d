' Shared state for the current download: the download code writes it, and Gui reads it to format
' labels, progress and banner colours.
Namespace YouChoob.Common
    Friend Class RuntimeData
        Friend Shared InterfaceStartTime As Date
        Friend Shared VideoTitle As String = ""
        Friend Shared DownloadPercentile As Integer
        Friend Shared TotalBytes As Long
        Friend Shared TotalBytesDownloaded As Long
        Friend Shared TotalBytesFormatted As String = ""
        Friend Shared QuietMode As Boolean
        Friend Shared AbortDownloads As Boolean

        ''' <summary>
        ''' Sets the main window's labels directly without marshalling, so it must run on the UI
        ''' thread. It also clears the abort flag before the next download.
        ''' </summary>
        Friend Shared Sub ResetDetails()
            Forms.Main.labLocalFilename.Text = "..."
            Forms.Main.labDownloaded.Text = "..."
            Forms.Main.labRemainingTime.Text = "..."
            Forms.Main.labStatus.Text = "Ready."
            AbortDownloads = False
            VideoTitle = ""
            DownloadPercentile = 0
            TotalBytes = 0
            TotalBytesDownloaded = 0
            TotalBytesFormatted = ""
        End Sub

        Private Sub New()
        End Sub

    End Class
End Namespace
