Namespace YouChoob.Forms
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class About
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(About))
        Me.GradientPanel2 = New BiQubic.Suite.Controls.GradientPanel()
        Me.Scroller = New BiQubic.Suite.Controls.ScrollLabel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.labDisclaimer = New System.Windows.Forms.Label()
        Me.lnkLink_Software = New System.Windows.Forms.LinkLabel()
        Me.lnkLink_Author = New System.Windows.Forms.LinkLabel()
        Me.lnkLink_Forum = New System.Windows.Forms.LinkLabel()
        Me.lnkLink_Support = New System.Windows.Forms.LinkLabel()
        Me.lnkLink_Website = New System.Windows.Forms.LinkLabel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lnkCheckForUpdate = New System.Windows.Forms.LinkLabel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.labVersion = New System.Windows.Forms.Label()
        Me.GradientPanel1 = New BiQubic.Suite.Controls.GradientPanel()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GradientPanel2
        '
        Me.GradientPanel2.BorderHighlight = System.Drawing.SystemColors.ControlDark
        Me.GradientPanel2.BorderLowlight = System.Drawing.SystemColors.ControlLightLight
        Me.GradientPanel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.GradientPanel2.EndColor = System.Drawing.Color.Lavender
        Me.GradientPanel2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GradientPanel2.Location = New System.Drawing.Point(0, 330)
        Me.GradientPanel2.MiddleColor = System.Drawing.SystemColors.ScrollBar
        Me.GradientPanel2.Name = "GradientPanel2"
        Me.GradientPanel2.Size = New System.Drawing.Size(507, 46)
        Me.GradientPanel2.TabIndex = 1
        Me.GradientPanel2.TitleColor = System.Drawing.SystemColors.ControlText
        Me.GradientPanel2.TitleFont = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        '
        'Scroller
        '
        Me.Scroller.EndFadeOutColor = System.Drawing.Color.White
        Me.Scroller.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Scroller.Location = New System.Drawing.Point(25, 72)
        Me.Scroller.Name = "Scroller"
        Me.Scroller.Size = New System.Drawing.Size(213, 253)
        Me.Scroller.StartFadeOutColor = System.Drawing.Color.White
        Me.Scroller.TabIndex = 2
        '
        'Panel1
        '
        Me.Panel1.BackgroundImage = Global.My.Resources.Resources.AboutWatermark
        Me.Panel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Panel1.Controls.Add(Me.labDisclaimer)
        Me.Panel1.Controls.Add(Me.lnkLink_Software)
        Me.Panel1.Controls.Add(Me.lnkLink_Author)
        Me.Panel1.Controls.Add(Me.lnkLink_Forum)
        Me.Panel1.Controls.Add(Me.lnkLink_Support)
        Me.Panel1.Controls.Add(Me.lnkLink_Website)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.lnkCheckForUpdate)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.labVersion)
        Me.Panel1.Location = New System.Drawing.Point(248, 65)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(249, 263)
        Me.Panel1.TabIndex = 6
        '
        'labDisclaimer
        '
        Me.labDisclaimer.BackColor = System.Drawing.Color.Transparent
        Me.labDisclaimer.Location = New System.Drawing.Point(9, 192)
        Me.labDisclaimer.Name = "labDisclaimer"
        Me.labDisclaimer.Size = New System.Drawing.Size(235, 68)
        Me.labDisclaimer.TabIndex = 14
        Me.labDisclaimer.Text = resources.GetString("labDisclaimer.Text")
        '
        'lnkLink_Software
        '
        Me.lnkLink_Software.BackColor = System.Drawing.Color.Transparent
        Me.lnkLink_Software.Image = Global.My.Resources.Resources.box_software
        Me.lnkLink_Software.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lnkLink_Software.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.lnkLink_Software.Location = New System.Drawing.Point(26, 163)
        Me.lnkLink_Software.Name = "lnkLink_Software"
        Me.lnkLink_Software.Size = New System.Drawing.Size(179, 18)
        Me.lnkLink_Software.TabIndex = 13
        Me.lnkLink_Software.TabStop = True
        Me.lnkLink_Software.Text = "More Software from the Author"
        Me.lnkLink_Software.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lnkLink_Author
        '
        Me.lnkLink_Author.BackColor = System.Drawing.Color.Transparent
        Me.lnkLink_Author.Image = Global.My.Resources.Resources.user
        Me.lnkLink_Author.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lnkLink_Author.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.lnkLink_Author.Location = New System.Drawing.Point(113, 141)
        Me.lnkLink_Author.Name = "lnkLink_Author"
        Me.lnkLink_Author.Size = New System.Drawing.Size(58, 18)
        Me.lnkLink_Author.TabIndex = 12
        Me.lnkLink_Author.TabStop = True
        Me.lnkLink_Author.Text = "Author"
        Me.lnkLink_Author.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lnkLink_Forum
        '
        Me.lnkLink_Forum.BackColor = System.Drawing.Color.Transparent
        Me.lnkLink_Forum.Image = Global.My.Resources.Resources.users
        Me.lnkLink_Forum.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lnkLink_Forum.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.lnkLink_Forum.Location = New System.Drawing.Point(26, 141)
        Me.lnkLink_Forum.Name = "lnkLink_Forum"
        Me.lnkLink_Forum.Size = New System.Drawing.Size(58, 18)
        Me.lnkLink_Forum.TabIndex = 11
        Me.lnkLink_Forum.TabStop = True
        Me.lnkLink_Forum.Text = "Forum"
        Me.lnkLink_Forum.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lnkLink_Support
        '
        Me.lnkLink_Support.BackColor = System.Drawing.Color.Transparent
        Me.lnkLink_Support.Image = Global.My.Resources.Resources.environment_information
        Me.lnkLink_Support.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lnkLink_Support.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.lnkLink_Support.Location = New System.Drawing.Point(113, 118)
        Me.lnkLink_Support.Name = "lnkLink_Support"
        Me.lnkLink_Support.Size = New System.Drawing.Size(65, 18)
        Me.lnkLink_Support.TabIndex = 10
        Me.lnkLink_Support.TabStop = True
        Me.lnkLink_Support.Text = "Support"
        Me.lnkLink_Support.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lnkLink_Website
        '
        Me.lnkLink_Website.BackColor = System.Drawing.Color.Transparent
        Me.lnkLink_Website.Image = Global.My.Resources.Resources.earth2
        Me.lnkLink_Website.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lnkLink_Website.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.lnkLink_Website.Location = New System.Drawing.Point(26, 118)
        Me.lnkLink_Website.Name = "lnkLink_Website"
        Me.lnkLink_Website.Size = New System.Drawing.Size(66, 18)
        Me.lnkLink_Website.TabIndex = 9
        Me.lnkLink_Website.TabStop = True
        Me.lnkLink_Website.Text = "Website"
        Me.lnkLink_Website.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(11, 96)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(85, 13)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Website Links"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(11, 53)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(59, 13)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Released"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(26, 68)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(80, 13)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "8th July, 2013."
        '
        'lnkCheckForUpdate
        '
        Me.lnkCheckForUpdate.BackColor = System.Drawing.Color.Transparent
        Me.lnkCheckForUpdate.Image = Global.My.Resources.Resources.refresh
        Me.lnkCheckForUpdate.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lnkCheckForUpdate.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.lnkCheckForUpdate.Location = New System.Drawing.Point(113, 18)
        Me.lnkCheckForUpdate.Name = "lnkCheckForUpdate"
        Me.lnkCheckForUpdate.Size = New System.Drawing.Size(110, 21)
        Me.lnkCheckForUpdate.TabIndex = 5
        Me.lnkCheckForUpdate.TabStop = True
        Me.lnkCheckForUpdate.Text = "Check for Update"
        Me.lnkCheckForUpdate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(11, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(49, 13)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Version"
        '
        'labVersion
        '
        Me.labVersion.AutoSize = True
        Me.labVersion.BackColor = System.Drawing.Color.Transparent
        Me.labVersion.Location = New System.Drawing.Point(26, 24)
        Me.labVersion.Name = "labVersion"
        Me.labVersion.Size = New System.Drawing.Size(29, 13)
        Me.labVersion.TabIndex = 4
        Me.labVersion.Text = "1.20"
        '
        'GradientPanel1
        '
        Me.GradientPanel1.Body = "Information and links on and for YouChoob."
        Me.GradientPanel1.BorderHighlight = System.Drawing.SystemColors.ControlDark
        Me.GradientPanel1.BorderLowlight = System.Drawing.SystemColors.ControlLightLight
        Me.GradientPanel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.GradientPanel1.EndColor = System.Drawing.Color.White
        Me.GradientPanel1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GradientPanel1.ForeColor = System.Drawing.Color.Silver
        Me.GradientPanel1.Image = Global.My.Resources.Resources.movie
        Me.GradientPanel1.Location = New System.Drawing.Point(0, 0)
        Me.GradientPanel1.MiddleColor = System.Drawing.SystemColors.ScrollBar
        Me.GradientPanel1.Name = "GradientPanel1"
        Me.GradientPanel1.Size = New System.Drawing.Size(507, 62)
        Me.GradientPanel1.StartColor = System.Drawing.Color.Lavender
        Me.GradientPanel1.TabIndex = 0
        Me.GradientPanel1.TextColor = System.Drawing.Color.Gray
        Me.GradientPanel1.Title = "YouChoob"
        Me.GradientPanel1.TitleBodyOffset = New System.Drawing.Point(68, 15)
        Me.GradientPanel1.TitleColor = System.Drawing.SystemColors.ControlText
        Me.GradientPanel1.TitleFont = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        '
        'About
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(507, 376)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Scroller)
        Me.Controls.Add(Me.GradientPanel2)
        Me.Controls.Add(Me.GradientPanel1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "About"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "About"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GradientPanel1 As BiQubic.Suite.Controls.GradientPanel
    Friend WithEvents GradientPanel2 As BiQubic.Suite.Controls.GradientPanel
    Friend WithEvents Scroller As BiQubic.Suite.Controls.ScrollLabel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents labVersion As System.Windows.Forms.Label
    Friend WithEvents lnkCheckForUpdate As System.Windows.Forms.LinkLabel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lnkLink_Support As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkLink_Website As System.Windows.Forms.LinkLabel
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lnkLink_Forum As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkLink_Author As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkLink_Software As System.Windows.Forms.LinkLabel
    Friend WithEvents labDisclaimer As System.Windows.Forms.Label
End Class
End Namespace
