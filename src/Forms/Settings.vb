' Shows the values held in Common.Settings.Main as checkboxes and a folder text box, then writes
' them back, saves and closes when the second bottom button is pressed. The first bottom button
' closes without writing anything back, so edits made in the dialog are dropped. Two handlers keep
' a dependent option enabled only while the option above it is checked.
Namespace YouChoob.Forms
Friend Class Settings

    Private Sub Settings_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Bolds the save button so it stands out as the one that Enter triggers.
        With graBottom.Button2
            .Font = New Font(.Font.Name, .Font.Size, FontStyle.Bold)
        End With

        ' Enter runs the save-and-close path and Escape runs the close-only path, through the same
        ' buttons the user can click.
        Me.AcceptButton = graBottom.Button2
        Me.CancelButton = graBottom.Button1

        DisplaySettings()

    End Sub

    ''' <summary>
    ''' A disabled dependent checkbox keeps its Checked value, and UpdateSettings saves that value
    ''' unchanged.
    ''' </summary>
    Private Sub chkStartup_AutomaticallyImportLinkFromClipboard_CheckedChanged(sender As Object, e As EventArgs) Handles chkStartup_AutomaticallyImportLinkFromClipboard.CheckedChanged
        chkStartup_AutomaticallyDownloadVideo.Enabled = chkStartup_AutomaticallyImportLinkFromClipboard.Checked
    End Sub

    Private Sub cmdDownloads_DefaultDownloadFolder_Click(sender As Object, e As EventArgs) Handles cmdDownloads_DefaultDownloadFolder.Click
        dlgFolder.Description = "Select the folder that downloads will be downloaded to by default. This can be changed each time a video is about to be downloaded."
        ' The dialog opens at whatever the text box holds. The user may also type a path directly.
        dlgFolder.SelectedPath = txtDownloads_DefaultDownloadFolder.Text
        ' On Cancel the text box is left as it was.
        If dlgFolder.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK Then
            txtDownloads_DefaultDownloadFolder.Text = dlgFolder.SelectedPath
        End If
    End Sub

    Private Sub chkBatch_MonitorClipboardForLinksByDefault_CheckedChanged(sender As Object, e As EventArgs) Handles chkBatch_MonitorClipboardForLinksByDefault.CheckedChanged
        chkBatch_PlaySoundOnClipboardImportedLink.Enabled = chkBatch_MonitorClipboardForLinksByDefault.Checked
    End Sub

    ''' <summary>
    ''' Closes without calling UpdateSettings, so the settings keep the values they had when the
    ''' form was loaded.
    ''' </summary>
    Private Sub graBottom_Button1Clicked(sender As Object, e As EventArgs) Handles graBottom.Button1Clicked
        Close()
    End Sub

    Private Sub graBottom_Button2Clicked(sender As Object, e As EventArgs) Handles graBottom.Button2Clicked
        ' Form values must be copied into the settings before Save. Without this step, Save would
        ' write the old values.
        UpdateSettings()
        Common.Settings.Save()
        Close()
    End Sub

    ''' <summary>
    ''' Fills one control per setting. UpdateSettings reads the same controls back, so any new
    ''' setting must be added to both methods.
    ''' </summary>
    Private Sub DisplaySettings()

        With Common.Settings.Main
            chkStartup_AutomaticallyImportLinkFromClipboard.Checked = .Startup.AutomaticallyImportClipboardLink
            chkStartup_AutomaticallyDownloadVideo.Checked = .Startup.AutomaticallyDownloadVideo
            chkStartup_DiscardStatistics.Checked = .Startup.DiscardInformationalStatistics

            chkInterface_MinimiseToSystray.Checked = .Gui.MinimiseToSystray

            txtDownloads_DefaultDownloadFolder.Text = .Downloads.DefaultDirectory
            chkDownloads_RememberLastUsedAcrossSessions.Checked = .Downloads.RememberLastUsedDirectoryAcrossSessions
            chkDownloads_DoNotPromptForVideoQuality.Checked = .Downloads.DoNotPromptForVideoQualitySelection
            chkDownloads_DoNotPromptForVideoFilename.Checked = .Downloads.DoNotPromptForFilename
            chkDownloads_SaveVideoThumbnail.Checked = .Downloads.SaveThumbnail
            chkDownloads_DeleteIncompleteDownloads.Checked = .Downloads.DeleteIncompleteDownloads

            chkBatch_MonitorClipboardForLinksByDefault.Checked = .Batch.MonitorClipboardForLinks
            chkBatch_PlaySoundOnClipboardImportedLink.Checked = .Batch.PlaySoundOnClipboardImportedLink
            chkBatch_NormaliseFilenames.Checked = .Batch.NormaliseFileNames
            chkBatch_SaveBatchEntriesAcrossSessions.Checked = .Batch.SaveEntriesAcrossSessions
        End With

    End Sub

    Private Sub UpdateSettings()

        With Common.Settings.Main
            .Startup.AutomaticallyImportClipboardLink = chkStartup_AutomaticallyImportLinkFromClipboard.Checked
            .Startup.AutomaticallyDownloadVideo = chkStartup_AutomaticallyDownloadVideo.Checked
            .Startup.DiscardInformationalStatistics = chkStartup_DiscardStatistics.Checked

            .Gui.MinimiseToSystray = chkInterface_MinimiseToSystray.Checked

            ' Applies the tray choice to the main form's tray icon at once. It reads the value
            ' assigned just above.
            Common.Forms.Main.icnSystray.Visible = Common.Settings.Main.Gui.MinimiseToSystray

            ' The path is stored exactly as typed, with no check here that the folder exists.
            .Downloads.DefaultDirectory = txtDownloads_DefaultDownloadFolder.Text
            .Downloads.RememberLastUsedDirectoryAcrossSessions = chkDownloads_RememberLastUsedAcrossSessions.Checked
            .Downloads.DoNotPromptForVideoQualitySelection = chkDownloads_DoNotPromptForVideoQuality.Checked
            .Downloads.DoNotPromptForFilename = chkDownloads_DoNotPromptForVideoFilename.Checked
            .Downloads.SaveThumbnail = chkDownloads_SaveVideoThumbnail.Checked
            .Downloads.DeleteIncompleteDownloads = chkDownloads_DeleteIncompleteDownloads.Checked

            .Batch.MonitorClipboardForLinks = chkBatch_MonitorClipboardForLinksByDefault.Checked
            .Batch.PlaySoundOnClipboardImportedLink = chkBatch_PlaySoundOnClipboardImportedLink.Checked
            .Batch.NormaliseFileNames = chkBatch_NormaliseFilenames.Checked
            .Batch.SaveEntriesAcrossSessions = chkBatch_SaveBatchEntriesAcrossSessions.Checked
        End With

    End Sub

End Class
End Namespace
