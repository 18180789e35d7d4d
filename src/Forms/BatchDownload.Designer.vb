Namespace YouChoob.Forms
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BatchDownload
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BatchDownload))
        Me.graBottom = New VellaZa.Suite.Controls.GradientPanel()
        Me.chkMonitorClipboard = New System.Windows.Forms.CheckBox()
        Me.txtDownloadURLs = New System.Windows.Forms.TextBox()
        Me.graTop = New VellaZa.Suite.Controls.GradientPanel()
        Me.tmrMonitorClipboard = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.graBottom.SuspendLayout()
        Me.SuspendLayout()
        '
        'graBottom
        '
        Me.graBottom.BorderHighlight = System.Drawing.SystemColors.ControlDark
        Me.graBottom.BorderLowlight = System.Drawing.SystemColors.ControlLightLight
        Me.graBottom.Borders = VellaZa.Suite.Controls.GradientPanel.BordersFlag.Top
        Me.graBottom.Button1Text = "Cancel"
        Me.graBottom.Button2Text = "Save"
        Me.graBottom.Controls.Add(Me.chkMonitorClipboard)
        Me.graBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.graBottom.EndColor = System.Drawing.Color.White
        Me.graBottom.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.graBottom.Location = New System.Drawing.Point(0, 246)
        Me.graBottom.MiddleColor = System.Drawing.SystemColors.AppWorkspace
        Me.graBottom.Name = "graBottom"
        Me.graBottom.Size = New System.Drawing.Size(567, 37)
        Me.graBottom.StartColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.graBottom.TabIndex = 1
        Me.graBottom.TitleColor = System.Drawing.SystemColors.ControlText
        Me.graBottom.TitleFont = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        '
        'chkMonitorClipboard
        '
        Me.chkMonitorClipboard.AutoSize = True
        Me.chkMonitorClipboard.BackColor = System.Drawing.Color.Transparent
        Me.chkMonitorClipboard.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkMonitorClipboard.Location = New System.Drawing.Point(8, 12)
        Me.chkMonitorClipboard.Name = "chkMonitorClipboard"
        Me.chkMonitorClipboard.Size = New System.Drawing.Size(292, 18)
        Me.chkMonitorClipboard.TabIndex = 4
        Me.chkMonitorClipboard.Text = " Monitor clipboard for links and automatically add them"
        Me.ToolTip.SetToolTip(Me.chkMonitorClipboard, "If YC finds a unique (not in the list) YT link within the clipboard, it'll automa" & _
        "tically add it to the list.")
        Me.chkMonitorClipboard.UseVisualStyleBackColor = False
        '
        'txtDownloadURLs
        '
        Me.txtDownloadURLs.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtDownloadURLs.Location = New System.Drawing.Point(5, 72)
        Me.txtDownloadURLs.Multiline = True
        Me.txtDownloadURLs.Name = "txtDownloadURLs"
        Me.txtDownloadURLs.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtDownloadURLs.Size = New System.Drawing.Size(557, 169)
        Me.txtDownloadURLs.TabIndex = 0
        '
        'graTop
        '
        Me.graTop.Body = "Enter the URL for each video you would like to download on its own line. All of t" & _
    "he files will be downloaded sequentially to the current destination. See YouChoo" & _
    "b.txt for more information."
        Me.graTop.BorderHighlight = System.Drawing.SystemColors.ControlDark
        Me.graTop.BorderLowlight = System.Drawing.SystemColors.ControlLightLight
        Me.graTop.Borders = VellaZa.Suite.Controls.GradientPanel.BordersFlag.Bottom
        Me.graTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.graTop.EndColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.graTop.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.graTop.HighlightBottom = 12
        Me.graTop.Image = CType(resources.GetObject("graTop.Image"), System.Drawing.Image)
        Me.graTop.ImageOffset = New System.Drawing.Point(12, 10)
        Me.graTop.Location = New System.Drawing.Point(0, 0)
        Me.graTop.MiddleColor = System.Drawing.SystemColors.ScrollBar
        Me.graTop.Name = "graTop"
        Me.graTop.Size = New System.Drawing.Size(567, 66)
        Me.graTop.TabIndex = 0
        Me.graTop.Title = "Batch Download"
        Me.graTop.TitleBodyOffset = New System.Drawing.Point(60, 10)
        Me.graTop.TitleColor = System.Drawing.SystemColors.ControlText
        Me.graTop.TitleFont = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        '
        'tmrMonitorClipboard
        '
        Me.tmrMonitorClipboard.Interval = 250
        '
        'BatchDownload
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(567, 283)
        Me.Controls.Add(Me.txtDownloadURLs)
        Me.Controls.Add(Me.graBottom)
        Me.Controls.Add(Me.graTop)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(583, 200)
        Me.Name = "BatchDownload"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Batch Download"
        Me.graBottom.ResumeLayout(False)
        Me.graBottom.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents graTop As VellaZa.Suite.Controls.GradientPanel
    Friend WithEvents graBottom As VellaZa.Suite.Controls.GradientPanel
    Friend WithEvents txtDownloadURLs As System.Windows.Forms.TextBox
    Friend WithEvents chkMonitorClipboard As System.Windows.Forms.CheckBox
    Friend WithEvents tmrMonitorClipboard As System.Windows.Forms.Timer
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
End Class
End Namespace
