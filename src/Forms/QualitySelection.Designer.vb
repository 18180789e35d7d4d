Namespace YouChoob.Forms
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class QualitySelection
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
        Me.lvwQualities = New BiQubic.Suite.Controls.ListView()
        Me.colQualities_Type = New System.Windows.Forms.ColumnHeader()
        Me.colQualities_Video = New System.Windows.Forms.ColumnHeader()
        Me.colQualities_Audio = New System.Windows.Forms.ColumnHeader()
        Me.colQualities_Format = New System.Windows.Forms.ColumnHeader()
        Me.graBottom = New BiQubic.Suite.Controls.GradientPanel()
        Me.graTop = New BiQubic.Suite.Controls.GradientPanel()
        Me.SuspendLayout()
        '
        'lvwQualities
        '
        Me.lvwQualities.AlternateLineColor = System.Drawing.Color.Empty
        Me.lvwQualities.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvwQualities.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colQualities_Type, Me.colQualities_Video, Me.colQualities_Audio, Me.colQualities_Format})
        Me.lvwQualities.FullRowSelect = True
        Me.lvwQualities.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lvwQualities.Location = New System.Drawing.Point(5, 59)
        Me.lvwQualities.MultiSelect = False
        Me.lvwQualities.Name = "lvwQualities"
        Me.lvwQualities.Size = New System.Drawing.Size(410, 183)
        Me.lvwQualities.TabIndex = 2
        Me.lvwQualities.UseCompatibleStateImageBehavior = False
        Me.lvwQualities.View = System.Windows.Forms.View.Details
        '
        'colQualities_Type
        '
        Me.colQualities_Type.Text = "Type"
        Me.colQualities_Type.Width = 84
        '
        'colQualities_Video
        '
        Me.colQualities_Video.Text = "Video"
        Me.colQualities_Video.Width = 131
        '
        'colQualities_Audio
        '
        Me.colQualities_Audio.Text = "Audio"
        Me.colQualities_Audio.Width = 98
        '
        'colQualities_Format
        '
        Me.colQualities_Format.Text = "Format"
        Me.colQualities_Format.Width = 74
        '
        'graBottom
        '
        Me.graBottom.BorderHighlight = System.Drawing.SystemColors.ControlDark
        Me.graBottom.BorderLowlight = System.Drawing.SystemColors.ControlLightLight
        Me.graBottom.Borders = BiQubic.Suite.Controls.GradientPanel.BordersFlag.Top
        Me.graBottom.Button1Text = "Cancel"
        Me.graBottom.Button2Text = "Download"
        Me.graBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.graBottom.EndColor = System.Drawing.Color.White
        Me.graBottom.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.graBottom.Location = New System.Drawing.Point(0, 247)
        Me.graBottom.MiddleColor = System.Drawing.SystemColors.AppWorkspace
        Me.graBottom.Name = "graBottom"
        Me.graBottom.Size = New System.Drawing.Size(420, 37)
        Me.graBottom.StartColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.graBottom.TabIndex = 3
        Me.graBottom.TitleColor = System.Drawing.SystemColors.ControlText
        Me.graBottom.TitleFont = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        '
        'graTop
        '
        Me.graTop.Body = "Select the quality of the video you would like to download."
        Me.graTop.BorderHighlight = System.Drawing.SystemColors.ControlDark
        Me.graTop.BorderLowlight = System.Drawing.SystemColors.ControlLightLight
        Me.graTop.Borders = BiQubic.Suite.Controls.GradientPanel.BordersFlag.Bottom
        Me.graTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.graTop.EndColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.graTop.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.graTop.HighlightBottom = 13
        Me.graTop.Image = Global.My.Resources.Resources.document_preferences1
        Me.graTop.ImageOffset = New System.Drawing.Point(12, 10)
        Me.graTop.Location = New System.Drawing.Point(0, 0)
        Me.graTop.MiddleColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.graTop.Name = "graTop"
        Me.graTop.Size = New System.Drawing.Size(420, 54)
        Me.graTop.TabIndex = 1
        Me.graTop.Title = "Select Video Quality"
        Me.graTop.TitleBodyOffset = New System.Drawing.Point(50, 10)
        Me.graTop.TitleColor = System.Drawing.SystemColors.ControlText
        Me.graTop.TitleFont = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        '
        'QualitySelection
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(420, 284)
        Me.Controls.Add(Me.graBottom)
        Me.Controls.Add(Me.lvwQualities)
        Me.Controls.Add(Me.graTop)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "QualitySelection"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Video Quality"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents graTop As BiQubic.Suite.Controls.GradientPanel
    Friend WithEvents lvwQualities As BiQubic.Suite.Controls.ListView
    Friend WithEvents colQualities_Type As System.Windows.Forms.ColumnHeader
    Friend WithEvents colQualities_Video As System.Windows.Forms.ColumnHeader
    Friend WithEvents graBottom As BiQubic.Suite.Controls.GradientPanel
    Friend WithEvents colQualities_Audio As System.Windows.Forms.ColumnHeader
    Friend WithEvents colQualities_Format As System.Windows.Forms.ColumnHeader

End Class
End Namespace
