Namespace YouChoob.Forms
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Settings
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Settings))
        Me.graBottom = New BiQubic.Suite.Controls.GradientPanel()
        Me.tabMain = New System.Windows.Forms.TabControl()
        Me.pagStartup = New System.Windows.Forms.TabPage()
        Me.picWatermark_Startup = New System.Windows.Forms.PictureBox()
        Me.chkStartup_DiscardStatistics = New System.Windows.Forms.CheckBox()
        Me.chkStartup_AutomaticallyImportLinkFromClipboard = New System.Windows.Forms.CheckBox()
        Me.chkStartup_AutomaticallyDownloadVideo = New System.Windows.Forms.CheckBox()
        Me.pagInterface = New System.Windows.Forms.TabPage()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.chkInterface_MinimiseToSystray = New System.Windows.Forms.CheckBox()
        Me.pagDownloads = New System.Windows.Forms.TabPage()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.chkDownloads_DoNotPromptForVideoQuality = New System.Windows.Forms.CheckBox()
        Me.chkDownloads_DeleteIncompleteDownloads = New System.Windows.Forms.CheckBox()
        Me.chkDownloads_DoNotPromptForVideoFilename = New System.Windows.Forms.CheckBox()
        Me.chkDownloads_SaveVideoThumbnail = New System.Windows.Forms.CheckBox()
        Me.chkDownloads_RememberLastUsedAcrossSessions = New System.Windows.Forms.CheckBox()
        Me.txtDownloads_DefaultDownloadFolder = New System.Windows.Forms.TextBox()
        Me.labDownloads_DefaultDownloadFolder = New System.Windows.Forms.Label()
        Me.cmdDownloads_DefaultDownloadFolder = New System.Windows.Forms.Button()
        Me.pagBatch = New System.Windows.Forms.TabPage()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.chkBatch_SaveBatchEntriesAcrossSessions = New System.Windows.Forms.CheckBox()
        Me.chkBatch_NormaliseFilenames = New System.Windows.Forms.CheckBox()
        Me.chkBatch_MonitorClipboardForLinksByDefault = New System.Windows.Forms.CheckBox()
        Me.chkBatch_PlaySoundOnClipboardImportedLink = New System.Windows.Forms.CheckBox()
        Me.imlImages = New System.Windows.Forms.ImageList(Me.components)
        Me.dlgFolder = New System.Windows.Forms.FolderBrowserDialog()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.graTop = New BiQubic.Suite.Controls.GradientPanel()
        Me.tabMain.SuspendLayout()
        Me.pagStartup.SuspendLayout()
        CType(Me.picWatermark_Startup, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pagInterface.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pagDownloads.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pagBatch.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'graBottom
        '
        Me.graBottom.BorderHighlight = System.Drawing.SystemColors.ControlDark
        Me.graBottom.BorderLowlight = System.Drawing.SystemColors.ControlLightLight
        Me.graBottom.Borders = BiQubic.Suite.Controls.GradientPanel.BordersFlag.Top
        Me.graBottom.Button1Text = "Cancel"
        Me.graBottom.Button2Text = "Save"
        Me.graBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.graBottom.EndColor = System.Drawing.Color.White
        Me.graBottom.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.graBottom.Location = New System.Drawing.Point(0, 251)
        Me.graBottom.MiddleColor = System.Drawing.SystemColors.AppWorkspace
        Me.graBottom.Name = "graBottom"
        Me.graBottom.Size = New System.Drawing.Size(476, 37)
        Me.graBottom.StartColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.graBottom.TabIndex = 1
        Me.graBottom.TitleColor = System.Drawing.SystemColors.ControlText
        Me.graBottom.TitleFont = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        '
        'tabMain
        '
        Me.tabMain.Controls.Add(Me.pagStartup)
        Me.tabMain.Controls.Add(Me.pagInterface)
        Me.tabMain.Controls.Add(Me.pagDownloads)
        Me.tabMain.Controls.Add(Me.pagBatch)
        Me.tabMain.ImageList = Me.imlImages
        Me.tabMain.Location = New System.Drawing.Point(4, 58)
        Me.tabMain.Name = "tabMain"
        Me.tabMain.SelectedIndex = 0
        Me.tabMain.Size = New System.Drawing.Size(469, 189)
        Me.tabMain.TabIndex = 2
        '
        'pagStartup
        '
        Me.pagStartup.Controls.Add(Me.picWatermark_Startup)
        Me.pagStartup.Controls.Add(Me.chkStartup_DiscardStatistics)
        Me.pagStartup.Controls.Add(Me.chkStartup_AutomaticallyImportLinkFromClipboard)
        Me.pagStartup.Controls.Add(Me.chkStartup_AutomaticallyDownloadVideo)
        Me.pagStartup.ImageIndex = 2
        Me.pagStartup.Location = New System.Drawing.Point(4, 23)
        Me.pagStartup.Name = "pagStartup"
        Me.pagStartup.Size = New System.Drawing.Size(461, 162)
        Me.pagStartup.TabIndex = 2
        Me.pagStartup.Text = "Startup"
        Me.pagStartup.UseVisualStyleBackColor = True
        '
        'picWatermark_Startup
        '
        Me.picWatermark_Startup.Image = Global.My.Resources.Resources.WatermarkStartup
        Me.picWatermark_Startup.Location = New System.Drawing.Point(390, 90)
        Me.picWatermark_Startup.Name = "picWatermark_Startup"
        Me.picWatermark_Startup.Size = New System.Drawing.Size(68, 69)
        Me.picWatermark_Startup.TabIndex = 5
        Me.picWatermark_Startup.TabStop = False
        '
        'chkStartup_DiscardStatistics
        '
        Me.chkStartup_DiscardStatistics.AutoSize = True
        Me.chkStartup_DiscardStatistics.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkStartup_DiscardStatistics.Location = New System.Drawing.Point(11, 48)
        Me.chkStartup_DiscardStatistics.Name = "chkStartup_DiscardStatistics"
        Me.chkStartup_DiscardStatistics.Size = New System.Drawing.Size(197, 18)
        Me.chkStartup_DiscardStatistics.TabIndex = 4
        Me.chkStartup_DiscardStatistics.Text = "Don't keep informational statistics."
        Me.ToolTip.SetToolTip(Me.chkStartup_DiscardStatistics, "If you're not interested in YouChoob keeping informational statistics, then tick " & _
        "this box. The stats are for your eyes only.")
        Me.chkStartup_DiscardStatistics.UseVisualStyleBackColor = True
        '
        'chkStartup_AutomaticallyImportLinkFromClipboard
        '
        Me.chkStartup_AutomaticallyImportLinkFromClipboard.AutoSize = True
        Me.chkStartup_AutomaticallyImportLinkFromClipboard.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkStartup_AutomaticallyImportLinkFromClipboard.Location = New System.Drawing.Point(11, 12)
        Me.chkStartup_AutomaticallyImportLinkFromClipboard.Name = "chkStartup_AutomaticallyImportLinkFromClipboard"
        Me.chkStartup_AutomaticallyImportLinkFromClipboard.Size = New System.Drawing.Size(361, 18)
        Me.chkStartup_AutomaticallyImportLinkFromClipboard.TabIndex = 3
        Me.chkStartup_AutomaticallyImportLinkFromClipboard.Text = "Automatically import a YouTube link if one is present in the clipboard."
        Me.ToolTip.SetToolTip(Me.chkStartup_AutomaticallyImportLinkFromClipboard, "If there is a valid YouTube link in the clipboard when YC starts, automatically i" & _
        "mport link into YC.")
        Me.chkStartup_AutomaticallyImportLinkFromClipboard.UseVisualStyleBackColor = True
        '
        'chkStartup_AutomaticallyDownloadVideo
        '
        Me.chkStartup_AutomaticallyDownloadVideo.AutoSize = True
        Me.chkStartup_AutomaticallyDownloadVideo.Enabled = False
        Me.chkStartup_AutomaticallyDownloadVideo.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkStartup_AutomaticallyDownloadVideo.Location = New System.Drawing.Point(30, 30)
        Me.chkStartup_AutomaticallyDownloadVideo.Name = "chkStartup_AutomaticallyDownloadVideo"
        Me.chkStartup_AutomaticallyDownloadVideo.Size = New System.Drawing.Size(376, 18)
        Me.chkStartup_AutomaticallyDownloadVideo.TabIndex = 2
        Me.chkStartup_AutomaticallyDownloadVideo.Text = "Begin downloading it. Holding SHIFT will cancel the automatic download."
        Me.ToolTip.SetToolTip(Me.chkStartup_AutomaticallyDownloadVideo, "If a YouTube link was successfully imported, then start the download process (hol" & _
        "d Shift to cancel).")
        Me.chkStartup_AutomaticallyDownloadVideo.UseVisualStyleBackColor = True
        '
        'pagInterface
        '
        Me.pagInterface.Controls.Add(Me.PictureBox1)
        Me.pagInterface.Controls.Add(Me.chkInterface_MinimiseToSystray)
        Me.pagInterface.ImageKey = "desktop.png"
        Me.pagInterface.Location = New System.Drawing.Point(4, 23)
        Me.pagInterface.Name = "pagInterface"
        Me.pagInterface.Size = New System.Drawing.Size(461, 162)
        Me.pagInterface.TabIndex = 3
        Me.pagInterface.Text = "Interface"
        Me.pagInterface.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = Global.My.Resources.Resources.WatermarkInterface
        Me.PictureBox1.Location = New System.Drawing.Point(391, 102)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(68, 56)
        Me.PictureBox1.TabIndex = 6
        Me.PictureBox1.TabStop = False
        '
        'chkInterface_MinimiseToSystray
        '
        Me.chkInterface_MinimiseToSystray.AutoSize = True
        Me.chkInterface_MinimiseToSystray.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkInterface_MinimiseToSystray.Location = New System.Drawing.Point(11, 12)
        Me.chkInterface_MinimiseToSystray.Name = "chkInterface_MinimiseToSystray"
        Me.chkInterface_MinimiseToSystray.Size = New System.Drawing.Size(167, 18)
        Me.chkInterface_MinimiseToSystray.TabIndex = 0
        Me.chkInterface_MinimiseToSystray.Text = "Minimise to the system tray."
        Me.ToolTip.SetToolTip(Me.chkInterface_MinimiseToSystray, "Minimising the main window will cause YouChoob to minimise to the systray tray.")
        Me.chkInterface_MinimiseToSystray.UseVisualStyleBackColor = True
        '
        'pagDownloads
        '
        Me.pagDownloads.Controls.Add(Me.chkDownloads_DeleteIncompleteDownloads)
        Me.pagDownloads.Controls.Add(Me.chkDownloads_DoNotPromptForVideoFilename)
        Me.pagDownloads.Controls.Add(Me.chkDownloads_SaveVideoThumbnail)
        Me.pagDownloads.Controls.Add(Me.chkDownloads_RememberLastUsedAcrossSessions)
        Me.pagDownloads.Controls.Add(Me.txtDownloads_DefaultDownloadFolder)
        Me.pagDownloads.Controls.Add(Me.labDownloads_DefaultDownloadFolder)
        Me.pagDownloads.Controls.Add(Me.cmdDownloads_DefaultDownloadFolder)
        Me.pagDownloads.Controls.Add(Me.PictureBox2)
        Me.pagDownloads.Controls.Add(Me.chkDownloads_DoNotPromptForVideoQuality)
        Me.pagDownloads.ImageIndex = 0
        Me.pagDownloads.Location = New System.Drawing.Point(4, 23)
        Me.pagDownloads.Name = "pagDownloads"
        Me.pagDownloads.Padding = New System.Windows.Forms.Padding(3)
        Me.pagDownloads.Size = New System.Drawing.Size(461, 162)
        Me.pagDownloads.TabIndex = 0
        Me.pagDownloads.Text = "Downloads"
        Me.pagDownloads.UseVisualStyleBackColor = True
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = Global.My.Resources.Resources.WatermarkDownloads
        Me.PictureBox2.Location = New System.Drawing.Point(395, 91)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(64, 68)
        Me.PictureBox2.TabIndex = 8
        Me.PictureBox2.TabStop = False
        '
        'chkDownloads_DoNotPromptForVideoQuality
        '
        Me.chkDownloads_DoNotPromptForVideoQuality.AutoSize = True
        Me.chkDownloads_DoNotPromptForVideoQuality.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkDownloads_DoNotPromptForVideoQuality.Location = New System.Drawing.Point(11, 81)
        Me.chkDownloads_DoNotPromptForVideoQuality.Name = "chkDownloads_DoNotPromptForVideoQuality"
        Me.chkDownloads_DoNotPromptForVideoQuality.Size = New System.Drawing.Size(403, 18)
        Me.chkDownloads_DoNotPromptForVideoQuality.TabIndex = 6
        Me.chkDownloads_DoNotPromptForVideoQuality.Text = "Do not prompt for video quality selection if more than one quality is available."
        Me.ToolTip.SetToolTip(Me.chkDownloads_DoNotPromptForVideoQuality, "If enabled, a video quality selection window will appear if there is more than o" & _
        "ne quality available for download.")
        Me.chkDownloads_DoNotPromptForVideoQuality.UseVisualStyleBackColor = True
        '
        'chkDownloads_DeleteIncompleteDownloads
        '
        Me.chkDownloads_DeleteIncompleteDownloads.AutoSize = True
        Me.chkDownloads_DeleteIncompleteDownloads.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkDownloads_DeleteIncompleteDownloads.Location = New System.Drawing.Point(11, 135)
        Me.chkDownloads_DeleteIncompleteDownloads.Name = "chkDownloads_DeleteIncompleteDownloads"
        Me.chkDownloads_DeleteIncompleteDownloads.Size = New System.Drawing.Size(221, 18)
        Me.chkDownloads_DeleteIncompleteDownloads.TabIndex = 7
        Me.chkDownloads_DeleteIncompleteDownloads.Text = "Delete incomplete downloads from disk."
        Me.ToolTip.SetToolTip(Me.chkDownloads_DeleteIncompleteDownloads, "If enabled, any downloads that weren't completed (network error, user cancelled, " & _
        "etc) will be deleted.")
        Me.chkDownloads_DeleteIncompleteDownloads.UseVisualStyleBackColor = True
        '
        'chkDownloads_DoNotPromptForVideoFilename
        '
        Me.chkDownloads_DoNotPromptForVideoFilename.AutoSize = True
        Me.chkDownloads_DoNotPromptForVideoFilename.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkDownloads_DoNotPromptForVideoFilename.Location = New System.Drawing.Point(11, 99)
        Me.chkDownloads_DoNotPromptForVideoFilename.Name = "chkDownloads_DoNotPromptForVideoFilename"
        Me.chkDownloads_DoNotPromptForVideoFilename.Size = New System.Drawing.Size(203, 18)
        Me.chkDownloads_DoNotPromptForVideoFilename.TabIndex = 5
        Me.chkDownloads_DoNotPromptForVideoFilename.Text = "Do not prompt for a video filename."
        Me.ToolTip.SetToolTip(Me.chkDownloads_DoNotPromptForVideoFilename, "If enabled, a file dialog won't prompt for a filename. The name will be taken fro" & _
        "m the video's title.")
        Me.chkDownloads_DoNotPromptForVideoFilename.UseVisualStyleBackColor = True
        '
        'chkDownloads_SaveVideoThumbnail
        '
        Me.chkDownloads_SaveVideoThumbnail.AutoSize = True
        Me.chkDownloads_SaveVideoThumbnail.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkDownloads_SaveVideoThumbnail.Location = New System.Drawing.Point(11, 117)
        Me.chkDownloads_SaveVideoThumbnail.Name = "chkDownloads_SaveVideoThumbnail"
        Me.chkDownloads_SaveVideoThumbnail.Size = New System.Drawing.Size(281, 18)
        Me.chkDownloads_SaveVideoThumbnail.TabIndex = 4
        Me.chkDownloads_SaveVideoThumbnail.Text = "Keep video thumbnail image for downloaded videos."
        Me.ToolTip.SetToolTip(Me.chkDownloads_SaveVideoThumbnail, "The thumbnail image shown in the main window while downloading will be kept for -" & _
        " and named after - downloaded videos.")
        Me.chkDownloads_SaveVideoThumbnail.UseVisualStyleBackColor = True
        '
        'chkDownloads_RememberLastUsedAcrossSessions
        '
        Me.chkDownloads_RememberLastUsedAcrossSessions.AutoSize = True
        Me.chkDownloads_RememberLastUsedAcrossSessions.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkDownloads_RememberLastUsedAcrossSessions.Location = New System.Drawing.Point(176, 37)
        Me.chkDownloads_RememberLastUsedAcrossSessions.Name = "chkDownloads_RememberLastUsedAcrossSessions"
        Me.chkDownloads_RememberLastUsedAcrossSessions.Size = New System.Drawing.Size(246, 17)
        Me.chkDownloads_RememberLastUsedAcrossSessions.TabIndex = 3
        Me.chkDownloads_RememberLastUsedAcrossSessions.Text = "Remember last used directory across sessions"
        Me.ToolTip.SetToolTip(Me.chkDownloads_RememberLastUsedAcrossSessions, "If enabled, the Default Download Folder will change to the last selected folder u" & _
        "sed in the 'Save As' dialog.")
        Me.chkDownloads_RememberLastUsedAcrossSessions.UseVisualStyleBackColor = True
        '
        'txtDownloads_DefaultDownloadFolder
        '
        Me.txtDownloads_DefaultDownloadFolder.Location = New System.Drawing.Point(141, 10)
        Me.txtDownloads_DefaultDownloadFolder.Name = "txtDownloads_DefaultDownloadFolder"
        Me.txtDownloads_DefaultDownloadFolder.Size = New System.Drawing.Size(281, 21)
        Me.txtDownloads_DefaultDownloadFolder.TabIndex = 1
        '
        'labDownloads_DefaultDownloadFolder
        '
        Me.labDownloads_DefaultDownloadFolder.AutoSize = True
        Me.labDownloads_DefaultDownloadFolder.Location = New System.Drawing.Point(10, 13)
        Me.labDownloads_DefaultDownloadFolder.Name = "labDownloads_DefaultDownloadFolder"
        Me.labDownloads_DefaultDownloadFolder.Size = New System.Drawing.Size(125, 13)
        Me.labDownloads_DefaultDownloadFolder.TabIndex = 0
        Me.labDownloads_DefaultDownloadFolder.Text = "Default Download Folder"
        '
        'cmdDownloads_DefaultDownloadFolder
        '
        Me.cmdDownloads_DefaultDownloadFolder.Image = Global.My.Resources.Resources.folder
        Me.cmdDownloads_DefaultDownloadFolder.Location = New System.Drawing.Point(424, 8)
        Me.cmdDownloads_DefaultDownloadFolder.Name = "cmdDownloads_DefaultDownloadFolder"
        Me.cmdDownloads_DefaultDownloadFolder.Size = New System.Drawing.Size(29, 25)
        Me.cmdDownloads_DefaultDownloadFolder.TabIndex = 2
        Me.ToolTip.SetToolTip(Me.cmdDownloads_DefaultDownloadFolder, "Select the default download folder...")
        Me.cmdDownloads_DefaultDownloadFolder.UseVisualStyleBackColor = True
        '
        'pagBatch
        '
        Me.pagBatch.Controls.Add(Me.PictureBox3)
        Me.pagBatch.Controls.Add(Me.chkBatch_SaveBatchEntriesAcrossSessions)
        Me.pagBatch.Controls.Add(Me.chkBatch_NormaliseFilenames)
        Me.pagBatch.Controls.Add(Me.chkBatch_MonitorClipboardForLinksByDefault)
        Me.pagBatch.Controls.Add(Me.chkBatch_PlaySoundOnClipboardImportedLink)
        Me.pagBatch.ImageIndex = 1
        Me.pagBatch.Location = New System.Drawing.Point(4, 23)
        Me.pagBatch.Name = "pagBatch"
        Me.pagBatch.Size = New System.Drawing.Size(461, 162)
        Me.pagBatch.TabIndex = 1
        Me.pagBatch.Text = "Batch"
        Me.pagBatch.UseVisualStyleBackColor = True
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = Global.My.Resources.Resources.WatermarkBatch
        Me.PictureBox3.Location = New System.Drawing.Point(392, 90)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(66, 69)
        Me.PictureBox3.TabIndex = 6
        Me.PictureBox3.TabStop = False
        '
        'chkBatch_SaveBatchEntriesAcrossSessions
        '
        Me.chkBatch_SaveBatchEntriesAcrossSessions.AutoSize = True
        Me.chkBatch_SaveBatchEntriesAcrossSessions.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkBatch_SaveBatchEntriesAcrossSessions.Location = New System.Drawing.Point(11, 66)
        Me.chkBatch_SaveBatchEntriesAcrossSessions.Name = "chkBatch_SaveBatchEntriesAcrossSessions"
        Me.chkBatch_SaveBatchEntriesAcrossSessions.Size = New System.Drawing.Size(255, 18)
        Me.chkBatch_SaveBatchEntriesAcrossSessions.TabIndex = 3
        Me.chkBatch_SaveBatchEntriesAcrossSessions.Text = "Save batch entries across YouChoob sessions."
        Me.ToolTip.SetToolTip(Me.chkBatch_SaveBatchEntriesAcrossSessions, "Save video URLs within the Batch list across YouChoob sessions.")
        Me.chkBatch_SaveBatchEntriesAcrossSessions.UseVisualStyleBackColor = True
        '
        'chkBatch_NormaliseFilenames
        '
        Me.chkBatch_NormaliseFilenames.AutoSize = True
        Me.chkBatch_NormaliseFilenames.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkBatch_NormaliseFilenames.Location = New System.Drawing.Point(11, 48)
        Me.chkBatch_NormaliseFilenames.Name = "chkBatch_NormaliseFilenames"
        Me.chkBatch_NormaliseFilenames.Size = New System.Drawing.Size(130, 18)
        Me.chkBatch_NormaliseFilenames.TabIndex = 2
        Me.chkBatch_NormaliseFilenames.Text = "Normalise filenames."
        Me.ToolTip.SetToolTip(Me.chkBatch_NormaliseFilenames, "Use word-casing on all filenames for videos in the Batch list.")
        Me.chkBatch_NormaliseFilenames.UseVisualStyleBackColor = True
        '
        'chkBatch_MonitorClipboardForLinksByDefault
        '
        Me.chkBatch_MonitorClipboardForLinksByDefault.AutoSize = True
        Me.chkBatch_MonitorClipboardForLinksByDefault.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkBatch_MonitorClipboardForLinksByDefault.Location = New System.Drawing.Point(11, 12)
        Me.chkBatch_MonitorClipboardForLinksByDefault.Name = "chkBatch_MonitorClipboardForLinksByDefault"
        Me.chkBatch_MonitorClipboardForLinksByDefault.Size = New System.Drawing.Size(259, 18)
        Me.chkBatch_MonitorClipboardForLinksByDefault.TabIndex = 1
        Me.chkBatch_MonitorClipboardForLinksByDefault.Text = "Monitor clipboard for YouTube links, by default."
        Me.ToolTip.SetToolTip(Me.chkBatch_MonitorClipboardForLinksByDefault, "If enabled, the Batch download window will monitor the clipboard for unique YT l" & _
        "inks and automatically add them to itself.")
        Me.chkBatch_MonitorClipboardForLinksByDefault.UseVisualStyleBackColor = True
        '
        'chkBatch_PlaySoundOnClipboardImportedLink
        '
        Me.chkBatch_PlaySoundOnClipboardImportedLink.AutoSize = True
        Me.chkBatch_PlaySoundOnClipboardImportedLink.Enabled = False
        Me.chkBatch_PlaySoundOnClipboardImportedLink.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkBatch_PlaySoundOnClipboardImportedLink.Location = New System.Drawing.Point(30, 30)
        Me.chkBatch_PlaySoundOnClipboardImportedLink.Name = "chkBatch_PlaySoundOnClipboardImportedLink"
        Me.chkBatch_PlaySoundOnClipboardImportedLink.Size = New System.Drawing.Size(171, 18)
        Me.chkBatch_PlaySoundOnClipboardImportedLink.TabIndex = 0
        Me.chkBatch_PlaySoundOnClipboardImportedLink.Text = "Play sound on imported links."
        Me.ToolTip.SetToolTip(Me.chkBatch_PlaySoundOnClipboardImportedLink, "If the Batch window adds a link from the clipboard (via the above option), a soun" & _
        "d will be played to indicate it has been added.")
        Me.chkBatch_PlaySoundOnClipboardImportedLink.UseVisualStyleBackColor = True
        '
        'imlImages
        '
        Me.imlImages.ImageStream = CType(resources.GetObject("imlImages.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imlImages.TransparentColor = System.Drawing.Color.Transparent
        Me.imlImages.Images.SetKeyName(0, "download.png")
        Me.imlImages.Images.SetKeyName(1, "documents.png")
        Me.imlImages.Images.SetKeyName(2, "gear_run.png")
        Me.imlImages.Images.SetKeyName(3, "desktop.png")
        '
        'graTop
        '
        Me.graTop.Body = "Configure YouChoob so it runs how you'd like it to."
        Me.graTop.BorderHighlight = System.Drawing.SystemColors.ControlDark
        Me.graTop.BorderLowlight = System.Drawing.SystemColors.ControlLightLight
        Me.graTop.Borders = BiQubic.Suite.Controls.GradientPanel.BordersFlag.Bottom
        Me.graTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.graTop.EndColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.graTop.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.graTop.HighlightBottom = 7
        Me.graTop.Image = Global.My.Resources.Resources.preferences1
        Me.graTop.Location = New System.Drawing.Point(0, 0)
        Me.graTop.MiddleColor = System.Drawing.SystemColors.ScrollBar
        Me.graTop.Name = "graTop"
        Me.graTop.Size = New System.Drawing.Size(476, 54)
        Me.graTop.TabIndex = 0
        Me.graTop.Title = "YouChoob Settings"
        Me.graTop.TitleBodyOffset = New System.Drawing.Point(50, 10)
        Me.graTop.TitleColor = System.Drawing.SystemColors.ControlText
        Me.graTop.TitleFont = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        '
        'Settings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(476, 288)
        Me.Controls.Add(Me.tabMain)
        Me.Controls.Add(Me.graBottom)
        Me.Controls.Add(Me.graTop)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "Settings"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Settings"
        Me.tabMain.ResumeLayout(False)
        Me.pagStartup.ResumeLayout(False)
        Me.pagStartup.PerformLayout()
        CType(Me.picWatermark_Startup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pagInterface.ResumeLayout(False)
        Me.pagInterface.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pagDownloads.ResumeLayout(False)
        Me.pagDownloads.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pagBatch.ResumeLayout(False)
        Me.pagBatch.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents graTop As BiQubic.Suite.Controls.GradientPanel
    Friend WithEvents graBottom As BiQubic.Suite.Controls.GradientPanel
    Friend WithEvents tabMain As System.Windows.Forms.TabControl
    Friend WithEvents pagDownloads As System.Windows.Forms.TabPage
    Friend WithEvents imlImages As System.Windows.Forms.ImageList
    Friend WithEvents cmdDownloads_DefaultDownloadFolder As System.Windows.Forms.Button
    Friend WithEvents txtDownloads_DefaultDownloadFolder As System.Windows.Forms.TextBox
    Friend WithEvents labDownloads_DefaultDownloadFolder As System.Windows.Forms.Label
    Friend WithEvents dlgFolder As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents chkDownloads_RememberLastUsedAcrossSessions As System.Windows.Forms.CheckBox
    Friend WithEvents pagBatch As System.Windows.Forms.TabPage
    Friend WithEvents chkBatch_PlaySoundOnClipboardImportedLink As System.Windows.Forms.CheckBox
    Friend WithEvents chkBatch_MonitorClipboardForLinksByDefault As System.Windows.Forms.CheckBox
    Friend WithEvents chkBatch_NormaliseFilenames As System.Windows.Forms.CheckBox
    Friend WithEvents chkBatch_SaveBatchEntriesAcrossSessions As System.Windows.Forms.CheckBox
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents pagStartup As System.Windows.Forms.TabPage
    Friend WithEvents chkStartup_AutomaticallyDownloadVideo As System.Windows.Forms.CheckBox
    Friend WithEvents chkStartup_AutomaticallyImportLinkFromClipboard As System.Windows.Forms.CheckBox
    Friend WithEvents chkDownloads_SaveVideoThumbnail As System.Windows.Forms.CheckBox
    Friend WithEvents chkDownloads_DoNotPromptForVideoFilename As System.Windows.Forms.CheckBox
    Friend WithEvents chkDownloads_DoNotPromptForVideoQuality As System.Windows.Forms.CheckBox
    Friend WithEvents chkStartup_DiscardStatistics As System.Windows.Forms.CheckBox
    Friend WithEvents pagInterface As System.Windows.Forms.TabPage
    Friend WithEvents chkInterface_MinimiseToSystray As System.Windows.Forms.CheckBox
    Friend WithEvents chkDownloads_DeleteIncompleteDownloads As System.Windows.Forms.CheckBox
    Friend WithEvents picWatermark_Startup As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
End Class
End Namespace
