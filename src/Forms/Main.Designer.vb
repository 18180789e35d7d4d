Namespace YouChoob.Forms
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Main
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Main))
        Me.grpStep1 = New System.Windows.Forms.GroupBox()
        Me.Seperator1 = New BiQubic.Suite.Controls.Separator()
        Me.cmdClipboardPaste = New System.Windows.Forms.Button()
        Me.txtStep1_VideoPageUrl = New System.Windows.Forms.TextBox()
        Me.cmdDownloadList = New System.Windows.Forms.Button()
        Me.grpDownloadProgress = New System.Windows.Forms.GroupBox()
        Me.prgDownload = New System.Windows.Forms.ProgressBar()
        Me.picVideoThumbnail = New System.Windows.Forms.PictureBox()
        Me.ctxVideoThumbnail = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ctxVideoThumbnail_PlayVideo = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctxVideoThumbnail_DeleteVideo = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ctxVideoThumbnail_OpenContainingFolder = New System.Windows.Forms.ToolStripMenuItem()
        Me.labStatus = New System.Windows.Forms.Label()
        Me.labHStatus = New System.Windows.Forms.Label()
        Me.labRemainingTime = New System.Windows.Forms.Label()
        Me.labHRemainingTime = New System.Windows.Forms.Label()
        Me.labDownloaded = New System.Windows.Forms.Label()
        Me.labLocalFilename = New System.Windows.Forms.Label()
        Me.labHDownloaded = New System.Windows.Forms.Label()
        Me.labHLocalFilename = New System.Windows.Forms.Label()
        Me.cmdDownload = New System.Windows.Forms.Button()
        Me.cmdClose = New System.Windows.Forms.Button()
        Me.dlgSave = New System.Windows.Forms.SaveFileDialog()
        Me.tmrTimers = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdWhenComplete = New System.Windows.Forms.Button()
        Me.tmrImportViaClipboardAutoDownload = New System.Windows.Forms.Timer(Me.components)
        Me.ctxWhenComplete = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ctxWhenComplete_Header = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctxWhenComplete_Seperator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ctxWhenComplete_DoNothing = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctxWhenComplete_CloseYouChoob = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctxWhenComplete_Seperator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ctxWhenComplete_LogOff = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctxWhenComplete_Restart = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctxWhenComplete_Suspend = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctxWhenComplete_Hibernate = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctxWhenComplete_Shutdown = New System.Windows.Forms.ToolStripMenuItem()
        Me.icnSystray = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.ctxSystray = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ctxSystray_ToggleWindow = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctxSystray_Seperator = New System.Windows.Forms.ToolStripSeparator()
        Me.ctxSystray_Exit = New System.Windows.Forms.ToolStripMenuItem()
        Me.tbrMain = New System.Windows.Forms.ToolStrip()
        Me.tbrMain_About = New System.Windows.Forms.ToolStripDropDownButton()
        Me.tbrMain_About_CheckForUpdate = New System.Windows.Forms.ToolStripMenuItem()
        Me.tbrMain_About_Seperator = New System.Windows.Forms.ToolStripSeparator()
        Me.tbrMain_About_Documentation = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tbrMain_About_YouChoob2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.tbrMain_About_About = New System.Windows.Forms.ToolStripMenuItem()
        Me.tbrMain_Settings = New System.Windows.Forms.ToolStripButton()
        Me.tbrMain_Seperator = New System.Windows.Forms.ToolStripSeparator()
        Me.tbrMain_Feedback = New System.Windows.Forms.ToolStripButton()
        Me.tbrMain_Donate = New System.Windows.Forms.ToolStripButton()
        Me.graTop = New BiQubic.Suite.Controls.GradientPanel()
        Me.grpStep1.SuspendLayout()
        Me.grpDownloadProgress.SuspendLayout()
        CType(Me.picVideoThumbnail, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ctxVideoThumbnail.SuspendLayout()
        Me.ctxWhenComplete.SuspendLayout()
        Me.ctxSystray.SuspendLayout()
        Me.tbrMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpStep1
        '
        Me.grpStep1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpStep1.Controls.Add(Me.Seperator1)
        Me.grpStep1.Controls.Add(Me.cmdClipboardPaste)
        Me.grpStep1.Controls.Add(Me.txtStep1_VideoPageUrl)
        Me.grpStep1.Controls.Add(Me.cmdDownloadList)
        Me.grpStep1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpStep1.Location = New System.Drawing.Point(7, 68)
        Me.grpStep1.Name = "grpStep1"
        Me.grpStep1.Size = New System.Drawing.Size(553, 48)
        Me.grpStep1.TabIndex = 0
        Me.grpStep1.TabStop = False
        Me.grpStep1.Text = "Copy video page URL or Video ID into box below"
        '
        'Seperator1
        '
        Me.Seperator1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Seperator1.BackColor = System.Drawing.SystemColors.Control
        Me.Seperator1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Seperator1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Seperator1.Location = New System.Drawing.Point(510, 18)
        Me.Seperator1.Name = "Seperator1"
        Me.Seperator1.SeparatorAlignment = BiQubic.Suite.Controls.Separator.AlignmentFlag.VerticalAnchor
        Me.Seperator1.SeparatorStyle = BiQubic.Suite.Controls.Separator.Styles.FadeRaisedVertical
        Me.Seperator1.Size = New System.Drawing.Size(4, 19)
        Me.Seperator1.TabIndex = 3
        '
        'cmdClipboardPaste
        '
        Me.cmdClipboardPaste.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdClipboardPaste.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdClipboardPaste.Image = My.Resources.Resources.paste1
        Me.cmdClipboardPaste.Location = New System.Drawing.Point(477, 15)
        Me.cmdClipboardPaste.Name = "cmdClipboardPaste"
        Me.cmdClipboardPaste.Size = New System.Drawing.Size(29, 25)
        Me.cmdClipboardPaste.TabIndex = 1
        Me.ToolTip.SetToolTip(Me.cmdClipboardPaste, "Paste the YouTube URL from the clipboard, if there is one.")
        Me.cmdClipboardPaste.UseVisualStyleBackColor = True
        '
        'txtStep1_VideoPageUrl
        '
        Me.txtStep1_VideoPageUrl.AllowDrop = True
        Me.txtStep1_VideoPageUrl.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtStep1_VideoPageUrl.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStep1_VideoPageUrl.Location = New System.Drawing.Point(9, 17)
        Me.txtStep1_VideoPageUrl.Name = "txtStep1_VideoPageUrl"
        Me.txtStep1_VideoPageUrl.Size = New System.Drawing.Size(464, 21)
        Me.txtStep1_VideoPageUrl.TabIndex = 0
        Me.ToolTip.SetToolTip(Me.txtStep1_VideoPageUrl, "Enter the URL of the page that contains the video you want to download. This is t" & _
                "ypically in the format: http://www.youtube.com/watch?v=")
        '
        'cmdDownloadList
        '
        Me.cmdDownloadList.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdDownloadList.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDownloadList.Image = My.Resources.Resources.documents
        Me.cmdDownloadList.Location = New System.Drawing.Point(515, 15)
        Me.cmdDownloadList.Name = "cmdDownloadList"
        Me.cmdDownloadList.Size = New System.Drawing.Size(29, 25)
        Me.cmdDownloadList.TabIndex = 2
        Me.ToolTip.SetToolTip(Me.cmdDownloadList, "Batch download multiple videos...")
        Me.cmdDownloadList.UseVisualStyleBackColor = True
        '
        'grpDownloadProgress
        '
        Me.grpDownloadProgress.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpDownloadProgress.Controls.Add(Me.prgDownload)
        Me.grpDownloadProgress.Controls.Add(Me.picVideoThumbnail)
        Me.grpDownloadProgress.Controls.Add(Me.labStatus)
        Me.grpDownloadProgress.Controls.Add(Me.labHStatus)
        Me.grpDownloadProgress.Controls.Add(Me.labRemainingTime)
        Me.grpDownloadProgress.Controls.Add(Me.labHRemainingTime)
        Me.grpDownloadProgress.Controls.Add(Me.labDownloaded)
        Me.grpDownloadProgress.Controls.Add(Me.labLocalFilename)
        Me.grpDownloadProgress.Controls.Add(Me.labHDownloaded)
        Me.grpDownloadProgress.Controls.Add(Me.labHLocalFilename)
        Me.grpDownloadProgress.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpDownloadProgress.Location = New System.Drawing.Point(7, 122)
        Me.grpDownloadProgress.Name = "grpDownloadProgress"
        Me.grpDownloadProgress.Size = New System.Drawing.Size(553, 125)
        Me.grpDownloadProgress.TabIndex = 1
        Me.grpDownloadProgress.TabStop = False
        Me.grpDownloadProgress.Text = "Download Progress"
        '
        'prgDownload
        '
        Me.prgDownload.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.prgDownload.Location = New System.Drawing.Point(10, 91)
        Me.prgDownload.Name = "prgDownload"
        Me.prgDownload.Size = New System.Drawing.Size(532, 23)
        Me.prgDownload.TabIndex = 4
        Me.ToolTip.SetToolTip(Me.prgDownload, "Percentage of the video which has downloaded.")
        '
        'picVideoThumbnail
        '
        Me.picVideoThumbnail.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picVideoThumbnail.ContextMenuStrip = Me.ctxVideoThumbnail
        Me.picVideoThumbnail.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picVideoThumbnail.Location = New System.Drawing.Point(413, 17)
        Me.picVideoThumbnail.Name = "picVideoThumbnail"
        Me.picVideoThumbnail.Size = New System.Drawing.Size(130, 97)
        Me.picVideoThumbnail.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picVideoThumbnail.TabIndex = 9
        Me.picVideoThumbnail.TabStop = False
        Me.ToolTip.SetToolTip(Me.picVideoThumbnail, "Thumbnail image of the video. Click to play, if available.")
        Me.picVideoThumbnail.Visible = False
        '
        'ctxVideoThumbnail
        '
        Me.ctxVideoThumbnail.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ctxVideoThumbnail_PlayVideo, Me.ctxVideoThumbnail_DeleteVideo, Me.ToolStripSeparator1, Me.ctxVideoThumbnail_OpenContainingFolder})
        Me.ctxVideoThumbnail.Name = "ctxVideoThumbnail"
        Me.ctxVideoThumbnail.Size = New System.Drawing.Size(198, 76)
        '
        'ctxVideoThumbnail_PlayVideo
        '
        Me.ctxVideoThumbnail_PlayVideo.Image = My.Resources.Resources.media_play
        Me.ctxVideoThumbnail_PlayVideo.Name = "ctxVideoThumbnail_PlayVideo"
        Me.ctxVideoThumbnail_PlayVideo.Size = New System.Drawing.Size(197, 22)
        Me.ctxVideoThumbnail_PlayVideo.Text = "Play video"
        '
        'ctxVideoThumbnail_DeleteVideo
        '
        Me.ctxVideoThumbnail_DeleteVideo.Image = My.Resources.Resources.delete
        Me.ctxVideoThumbnail_DeleteVideo.Name = "ctxVideoThumbnail_DeleteVideo"
        Me.ctxVideoThumbnail_DeleteVideo.Size = New System.Drawing.Size(197, 22)
        Me.ctxVideoThumbnail_DeleteVideo.Text = "Delete video"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(194, 6)
        '
        'ctxVideoThumbnail_OpenContainingFolder
        '
        Me.ctxVideoThumbnail_OpenContainingFolder.Image = My.Resources.Resources.folder
        Me.ctxVideoThumbnail_OpenContainingFolder.Name = "ctxVideoThumbnail_OpenContainingFolder"
        Me.ctxVideoThumbnail_OpenContainingFolder.Size = New System.Drawing.Size(197, 22)
        Me.ctxVideoThumbnail_OpenContainingFolder.Text = "Open containing folder"
        '
        'labStatus
        '
        Me.labStatus.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.labStatus.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labStatus.Location = New System.Drawing.Point(101, 71)
        Me.labStatus.Name = "labStatus"
        Me.labStatus.Size = New System.Drawing.Size(306, 14)
        Me.labStatus.TabIndex = 8
        Me.labStatus.Text = "Ready."
        Me.ToolTip.SetToolTip(Me.labStatus, "What YouChoob is currently doing.")
        '
        'labHStatus
        '
        Me.labHStatus.AutoSize = True
        Me.labHStatus.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labHStatus.Location = New System.Drawing.Point(53, 71)
        Me.labHStatus.Name = "labHStatus"
        Me.labHStatus.Size = New System.Drawing.Size(42, 13)
        Me.labHStatus.TabIndex = 7
        Me.labHStatus.Text = "Status:"
        Me.ToolTip.SetToolTip(Me.labHStatus, "What YouChoob is currently doing.")
        '
        'labRemainingTime
        '
        Me.labRemainingTime.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.labRemainingTime.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labRemainingTime.Location = New System.Drawing.Point(101, 54)
        Me.labRemainingTime.Name = "labRemainingTime"
        Me.labRemainingTime.Size = New System.Drawing.Size(306, 14)
        Me.labRemainingTime.TabIndex = 6
        Me.labRemainingTime.Text = "..."
        Me.ToolTip.SetToolTip(Me.labRemainingTime, "The time remaining until the video has completely downloaded.")
        '
        'labHRemainingTime
        '
        Me.labHRemainingTime.AutoSize = True
        Me.labHRemainingTime.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labHRemainingTime.Location = New System.Drawing.Point(35, 54)
        Me.labHRemainingTime.Name = "labHRemainingTime"
        Me.labHRemainingTime.Size = New System.Drawing.Size(60, 13)
        Me.labHRemainingTime.TabIndex = 5
        Me.labHRemainingTime.Text = "Remaining:"
        Me.ToolTip.SetToolTip(Me.labHRemainingTime, "The time remaining until the video has completely downloaded.")
        '
        'labDownloaded
        '
        Me.labDownloaded.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.labDownloaded.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labDownloaded.Location = New System.Drawing.Point(101, 37)
        Me.labDownloaded.Name = "labDownloaded"
        Me.labDownloaded.Size = New System.Drawing.Size(306, 14)
        Me.labDownloaded.TabIndex = 3
        Me.labDownloaded.Text = "..."
        Me.ToolTip.SetToolTip(Me.labDownloaded, "The amount of data downloaded so far, the total data to download, and the total p" & _
                "ercentage.")
        '
        'labLocalFilename
        '
        Me.labLocalFilename.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.labLocalFilename.AutoEllipsis = True
        Me.labLocalFilename.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labLocalFilename.Location = New System.Drawing.Point(101, 20)
        Me.labLocalFilename.Name = "labLocalFilename"
        Me.labLocalFilename.Size = New System.Drawing.Size(441, 14)
        Me.labLocalFilename.TabIndex = 2
        Me.labLocalFilename.Text = "..."
        Me.ToolTip.SetToolTip(Me.labLocalFilename, "The full path and filename of the video being saved to disk.")
        '
        'labHDownloaded
        '
        Me.labHDownloaded.AutoSize = True
        Me.labHDownloaded.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labHDownloaded.Location = New System.Drawing.Point(25, 37)
        Me.labHDownloaded.Name = "labHDownloaded"
        Me.labHDownloaded.Size = New System.Drawing.Size(70, 13)
        Me.labHDownloaded.TabIndex = 1
        Me.labHDownloaded.Text = "Downloaded:"
        Me.ToolTip.SetToolTip(Me.labHDownloaded, "The amount of data downloaded so far, the total data to download, and the remaini" & _
                "ng percentage.")
        '
        'labHLocalFilename
        '
        Me.labHLocalFilename.AutoSize = True
        Me.labHLocalFilename.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labHLocalFilename.Location = New System.Drawing.Point(15, 20)
        Me.labHLocalFilename.Name = "labHLocalFilename"
        Me.labHLocalFilename.Size = New System.Drawing.Size(80, 13)
        Me.labHLocalFilename.TabIndex = 0
        Me.labHLocalFilename.Text = "Local Filename:"
        Me.ToolTip.SetToolTip(Me.labHLocalFilename, "The full path and filename of the video being saved to disk.")
        '
        'cmdDownload
        '
        Me.cmdDownload.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdDownload.Enabled = False
        Me.cmdDownload.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdDownload.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDownload.Location = New System.Drawing.Point(382, 252)
        Me.cmdDownload.Name = "cmdDownload"
        Me.cmdDownload.Size = New System.Drawing.Size(79, 24)
        Me.cmdDownload.TabIndex = 0
        Me.cmdDownload.Text = "Download"
        Me.ToolTip.SetToolTip(Me.cmdDownload, "Download the video from the above page...")
        Me.cmdDownload.UseVisualStyleBackColor = True
        '
        'cmdClose
        '
        Me.cmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdClose.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdClose.Location = New System.Drawing.Point(482, 252)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(79, 24)
        Me.cmdClose.TabIndex = 1
        Me.cmdClose.Text = "Close"
        Me.ToolTip.SetToolTip(Me.cmdClose, "Exit YouChoob...")
        Me.cmdClose.UseVisualStyleBackColor = True
        '
        'tmrTimers
        '
        Me.tmrTimers.Interval = 500
        '
        'cmdWhenComplete
        '
        Me.cmdWhenComplete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdWhenComplete.Image = CType(resources.GetObject("cmdWhenComplete.Image"), System.Drawing.Image)
        Me.cmdWhenComplete.Location = New System.Drawing.Point(460, 252)
        Me.cmdWhenComplete.Name = "cmdWhenComplete"
        Me.cmdWhenComplete.Size = New System.Drawing.Size(20, 24)
        Me.cmdWhenComplete.TabIndex = 13
        Me.ToolTip.SetToolTip(Me.cmdWhenComplete, "Perform an action once all downloads have completed.")
        Me.cmdWhenComplete.UseVisualStyleBackColor = True
        '
        'tmrImportViaClipboardAutoDownload
        '
        Me.tmrImportViaClipboardAutoDownload.Interval = 500
        '
        'ctxWhenComplete
        '
        Me.ctxWhenComplete.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ctxWhenComplete_Header, Me.ctxWhenComplete_Seperator1, Me.ctxWhenComplete_DoNothing, Me.ctxWhenComplete_CloseYouChoob, Me.ctxWhenComplete_Seperator2, Me.ctxWhenComplete_LogOff, Me.ctxWhenComplete_Restart, Me.ctxWhenComplete_Suspend, Me.ctxWhenComplete_Hibernate, Me.ctxWhenComplete_Shutdown})
        Me.ctxWhenComplete.Name = "ctxWhenComplete"
        Me.ctxWhenComplete.Size = New System.Drawing.Size(264, 192)
        '
        'ctxWhenComplete_Header
        '
        Me.ctxWhenComplete_Header.Enabled = False
        Me.ctxWhenComplete_Header.Name = "ctxWhenComplete_Header"
        Me.ctxWhenComplete_Header.Size = New System.Drawing.Size(263, 22)
        Me.ctxWhenComplete_Header.Text = "When downloads have completed..."
        '
        'ctxWhenComplete_Seperator1
        '
        Me.ctxWhenComplete_Seperator1.Name = "ctxWhenComplete_Seperator1"
        Me.ctxWhenComplete_Seperator1.Size = New System.Drawing.Size(260, 6)
        '
        'ctxWhenComplete_DoNothing
        '
        Me.ctxWhenComplete_DoNothing.Checked = True
        Me.ctxWhenComplete_DoNothing.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ctxWhenComplete_DoNothing.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ctxWhenComplete_DoNothing.Name = "ctxWhenComplete_DoNothing"
        Me.ctxWhenComplete_DoNothing.Size = New System.Drawing.Size(263, 22)
        Me.ctxWhenComplete_DoNothing.Tag = "nothing"
        Me.ctxWhenComplete_DoNothing.Text = "Do Nothing"
        '
        'ctxWhenComplete_CloseYouChoob
        '
        Me.ctxWhenComplete_CloseYouChoob.Name = "ctxWhenComplete_CloseYouChoob"
        Me.ctxWhenComplete_CloseYouChoob.Size = New System.Drawing.Size(263, 22)
        Me.ctxWhenComplete_CloseYouChoob.Tag = "close"
        Me.ctxWhenComplete_CloseYouChoob.Text = "Close YouChoob"
        '
        'ctxWhenComplete_Seperator2
        '
        Me.ctxWhenComplete_Seperator2.Name = "ctxWhenComplete_Seperator2"
        Me.ctxWhenComplete_Seperator2.Size = New System.Drawing.Size(260, 6)
        '
        'ctxWhenComplete_LogOff
        '
        Me.ctxWhenComplete_LogOff.Name = "ctxWhenComplete_LogOff"
        Me.ctxWhenComplete_LogOff.Size = New System.Drawing.Size(263, 22)
        Me.ctxWhenComplete_LogOff.Tag = "logoff"
        Me.ctxWhenComplete_LogOff.Text = "Log-Off"
        '
        'ctxWhenComplete_Restart
        '
        Me.ctxWhenComplete_Restart.Name = "ctxWhenComplete_Restart"
        Me.ctxWhenComplete_Restart.Size = New System.Drawing.Size(263, 22)
        Me.ctxWhenComplete_Restart.Tag = "restart"
        Me.ctxWhenComplete_Restart.Text = "Restart"
        '
        'ctxWhenComplete_Suspend
        '
        Me.ctxWhenComplete_Suspend.Name = "ctxWhenComplete_Suspend"
        Me.ctxWhenComplete_Suspend.Size = New System.Drawing.Size(263, 22)
        Me.ctxWhenComplete_Suspend.Tag = "suspend"
        Me.ctxWhenComplete_Suspend.Text = "Suspend"
        '
        'ctxWhenComplete_Hibernate
        '
        Me.ctxWhenComplete_Hibernate.Name = "ctxWhenComplete_Hibernate"
        Me.ctxWhenComplete_Hibernate.Size = New System.Drawing.Size(263, 22)
        Me.ctxWhenComplete_Hibernate.Tag = "hibernate"
        Me.ctxWhenComplete_Hibernate.Text = "Hibernate"
        '
        'ctxWhenComplete_Shutdown
        '
        Me.ctxWhenComplete_Shutdown.Name = "ctxWhenComplete_Shutdown"
        Me.ctxWhenComplete_Shutdown.Size = New System.Drawing.Size(263, 22)
        Me.ctxWhenComplete_Shutdown.Tag = "shutdown"
        Me.ctxWhenComplete_Shutdown.Text = "Shutdown"
        '
        'icnSystray
        '
        Me.icnSystray.ContextMenuStrip = Me.ctxSystray
        Me.icnSystray.Text = "YouChoob"
        Me.icnSystray.Visible = True
        '
        'ctxSystray
        '
        Me.ctxSystray.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ctxSystray_ToggleWindow, Me.ctxSystray_Seperator, Me.ctxSystray_Exit})
        Me.ctxSystray.Name = "ctxSystray"
        Me.ctxSystray.Size = New System.Drawing.Size(147, 54)
        '
        'ctxSystray_ToggleWindow
        '
        Me.ctxSystray_ToggleWindow.Image = My.Resources.Resources.window
        Me.ctxSystray_ToggleWindow.Name = "ctxSystray_ToggleWindow"
        Me.ctxSystray_ToggleWindow.Size = New System.Drawing.Size(146, 22)
        Me.ctxSystray_ToggleWindow.Text = "Hide Window"
        '
        'ctxSystray_Seperator
        '
        Me.ctxSystray_Seperator.Name = "ctxSystray_Seperator"
        Me.ctxSystray_Seperator.Size = New System.Drawing.Size(143, 6)
        '
        'ctxSystray_Exit
        '
        Me.ctxSystray_Exit.Image = My.Resources.Resources._exit
        Me.ctxSystray_Exit.Name = "ctxSystray_Exit"
        Me.ctxSystray_Exit.Size = New System.Drawing.Size(146, 22)
        Me.ctxSystray_Exit.Text = "Exit"
        '
        'tbrMain
        '
        Me.tbrMain.Dock = System.Windows.Forms.DockStyle.None
        Me.tbrMain.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tbrMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tbrMain_About, Me.tbrMain_Settings, Me.tbrMain_Seperator, Me.tbrMain_Feedback, Me.tbrMain_Donate})
        Me.tbrMain.Location = New System.Drawing.Point(7, 252)
        Me.tbrMain.Name = "tbrMain"
        Me.tbrMain.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.tbrMain.ShowItemToolTips = False
        Me.tbrMain.Size = New System.Drawing.Size(212, 25)
        Me.tbrMain.TabIndex = 17
        '
        'tbrMain_About
        '
        Me.tbrMain_About.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tbrMain_About_CheckForUpdate, Me.tbrMain_About_Seperator, Me.tbrMain_About_Documentation, Me.ToolStripSeparator2, Me.tbrMain_About_YouChoob2, Me.tbrMain_About_About})
        Me.tbrMain_About.Image = My.Resources.Resources.about
        Me.tbrMain_About.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbrMain_About.Name = "tbrMain_About"
        Me.tbrMain_About.Size = New System.Drawing.Size(69, 22)
        Me.tbrMain_About.Text = "About"
        '
        'tbrMain_About_CheckForUpdate
        '
        Me.tbrMain_About_CheckForUpdate.Image = My.Resources.Resources.earth2
        Me.tbrMain_About_CheckForUpdate.Name = "tbrMain_About_CheckForUpdate"
        Me.tbrMain_About_CheckForUpdate.Size = New System.Drawing.Size(175, 22)
        Me.tbrMain_About_CheckForUpdate.Text = "Check for Update..."
        '
        'tbrMain_About_Seperator
        '
        Me.tbrMain_About_Seperator.Name = "tbrMain_About_Seperator"
        Me.tbrMain_About_Seperator.Size = New System.Drawing.Size(172, 6)
        '
        'tbrMain_About_Documentation
        '
        Me.tbrMain_About_Documentation.Image = My.Resources.Resources.help
        Me.tbrMain_About_Documentation.Name = "tbrMain_About_Documentation"
        Me.tbrMain_About_Documentation.Size = New System.Drawing.Size(175, 22)
        Me.tbrMain_About_Documentation.Text = "Documentation..."
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(172, 6)
        '
        'tbrMain_About_YouChoob2
        '
        Me.tbrMain_About_YouChoob2.Image = My.Resources.Resources._16_YouChoob
        Me.tbrMain_About_YouChoob2.Name = "tbrMain_About_YouChoob2"
        Me.tbrMain_About_YouChoob2.Size = New System.Drawing.Size(175, 22)
        Me.tbrMain_About_YouChoob2.Text = "YouChoob 2..."
        '
        'tbrMain_About_About
        '
        Me.tbrMain_About_About.Name = "tbrMain_About_About"
        Me.tbrMain_About_About.Size = New System.Drawing.Size(175, 22)
        Me.tbrMain_About_About.Text = "About..."
        '
        'tbrMain_Settings
        '
        Me.tbrMain_Settings.Image = My.Resources.Resources.preferences
        Me.tbrMain_Settings.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbrMain_Settings.Name = "tbrMain_Settings"
        Me.tbrMain_Settings.Size = New System.Drawing.Size(69, 22)
        Me.tbrMain_Settings.Text = "Settings"
        '
        'tbrMain_Seperator
        '
        Me.tbrMain_Seperator.Name = "tbrMain_Seperator"
        Me.tbrMain_Seperator.Size = New System.Drawing.Size(6, 25)
        '
        'tbrMain_Feedback
        '
        Me.tbrMain_Feedback.Image = My.Resources.Resources.mail
        Me.tbrMain_Feedback.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbrMain_Feedback.Name = "tbrMain_Feedback"
        Me.tbrMain_Feedback.Size = New System.Drawing.Size(77, 22)
        Me.tbrMain_Feedback.Text = "Feedback"
        Me.tbrMain_Feedback.Visible = False
        '
        'tbrMain_Donate
        '
        Me.tbrMain_Donate.Image = My.Resources.Resources.piggy_bank_yellow
        Me.tbrMain_Donate.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbrMain_Donate.Name = "tbrMain_Donate"
        Me.tbrMain_Donate.Size = New System.Drawing.Size(65, 22)
        Me.tbrMain_Donate.Text = "Donate"
        '
        'graTop
        '
        Me.graTop.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.graTop.Body = "Download videos directly from YouTube to your harddrive."
        Me.graTop.BorderHighlight = System.Drawing.SystemColors.ControlDark
        Me.graTop.BorderLowlight = System.Drawing.SystemColors.ControlLightLight
        Me.graTop.Borders = BiQubic.Suite.Controls.GradientPanel.BordersFlag.Bottom
        Me.graTop.EndColor = System.Drawing.SystemColors.Control
        Me.graTop.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.graTop.HighlightBottom = 5
        Me.graTop.Image = My.Resources.Resources.movie
        Me.graTop.ImageOffset = New System.Drawing.Point(17, 9)
        Me.graTop.Location = New System.Drawing.Point(-3, -1)
        Me.graTop.MiddleColor = System.Drawing.SystemColors.ScrollBar
        Me.graTop.Name = "graTop"
        Me.graTop.PanelStyle = BiQubic.Suite.Controls.GradientPanel.GradientStyle.Green
        Me.graTop.Size = New System.Drawing.Size(585, 67)
        Me.graTop.StartColor = System.Drawing.SystemColors.Control
        Me.graTop.TabIndex = 9
        Me.graTop.Title = "YouChoob Video Downloader"
        Me.graTop.TitleBodyOffset = New System.Drawing.Point(74, 18)
        Me.graTop.TitleColor = System.Drawing.SystemColors.ControlText
        Me.graTop.TitleFont = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        '
        'Main
        '
        Me.AcceptButton = Me.cmdDownload
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdClose
        Me.ClientSize = New System.Drawing.Size(567, 281)
        Me.Controls.Add(Me.cmdWhenComplete)
        Me.Controls.Add(Me.graTop)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.cmdDownload)
        Me.Controls.Add(Me.grpDownloadProgress)
        Me.Controls.Add(Me.grpStep1)
        Me.Controls.Add(Me.tbrMain)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(5000, 320)
        Me.MinimumSize = New System.Drawing.Size(500, 320)
        Me.Name = "Main"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "YouChoob v1.00"
        Me.grpStep1.ResumeLayout(False)
        Me.grpStep1.PerformLayout()
        Me.grpDownloadProgress.ResumeLayout(False)
        Me.grpDownloadProgress.PerformLayout()
        CType(Me.picVideoThumbnail, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ctxVideoThumbnail.ResumeLayout(False)
        Me.ctxWhenComplete.ResumeLayout(False)
        Me.ctxSystray.ResumeLayout(False)
        Me.tbrMain.ResumeLayout(False)
        Me.tbrMain.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents grpStep1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtStep1_VideoPageUrl As System.Windows.Forms.TextBox
    Friend WithEvents grpDownloadProgress As System.Windows.Forms.GroupBox
    Friend WithEvents cmdDownload As System.Windows.Forms.Button
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents labHLocalFilename As System.Windows.Forms.Label
    Friend WithEvents labHDownloaded As System.Windows.Forms.Label
    Friend WithEvents dlgSave As System.Windows.Forms.SaveFileDialog
    Friend WithEvents labDownloaded As System.Windows.Forms.Label
    Friend WithEvents labLocalFilename As System.Windows.Forms.Label
    Friend WithEvents prgDownload As System.Windows.Forms.ProgressBar
    Friend WithEvents labRemainingTime As System.Windows.Forms.Label
    Friend WithEvents labHRemainingTime As System.Windows.Forms.Label
    Friend WithEvents tmrTimers As System.Windows.Forms.Timer
    Friend WithEvents cmdClipboardPaste As System.Windows.Forms.Button
    Friend WithEvents labStatus As System.Windows.Forms.Label
    Friend WithEvents labHStatus As System.Windows.Forms.Label
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents picVideoThumbnail As System.Windows.Forms.PictureBox
    Friend WithEvents tmrImportViaClipboardAutoDownload As System.Windows.Forms.Timer
    Friend WithEvents graTop As BiQubic.Suite.Controls.GradientPanel
    Friend WithEvents Seperator1 As BiQubic.Suite.Controls.Separator
    Friend WithEvents cmdDownloadList As System.Windows.Forms.Button
    Friend WithEvents ctxVideoThumbnail As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ctxVideoThumbnail_PlayVideo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ctxVideoThumbnail_DeleteVideo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ctxVideoThumbnail_OpenContainingFolder As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmdWhenComplete As System.Windows.Forms.Button
    Friend WithEvents ctxWhenComplete As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ctxWhenComplete_Header As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ctxWhenComplete_Seperator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ctxWhenComplete_CloseYouChoob As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ctxWhenComplete_LogOff As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ctxWhenComplete_Restart As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ctxWhenComplete_Suspend As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ctxWhenComplete_Hibernate As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ctxWhenComplete_Shutdown As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ctxWhenComplete_DoNothing As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ctxWhenComplete_Seperator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents icnSystray As System.Windows.Forms.NotifyIcon
    Friend WithEvents ctxSystray As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ctxSystray_ToggleWindow As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ctxSystray_Seperator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ctxSystray_Exit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tbrMain As System.Windows.Forms.ToolStrip
    Friend WithEvents tbrMain_Settings As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbrMain_About As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents tbrMain_About_CheckForUpdate As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tbrMain_About_About As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tbrMain_Donate As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbrMain_Seperator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tbrMain_About_Seperator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tbrMain_Feedback As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbrMain_About_YouChoob2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tbrMain_About_Documentation As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator

End Class
End Namespace
