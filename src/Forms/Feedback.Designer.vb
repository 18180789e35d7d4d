Namespace YouChoob.Forms
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Feedback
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
        Me.graTop = New BiQubic.Suite.Controls.GradientPanel()
        Me.graBottom = New BiQubic.Suite.Controls.GradientPanel()
        Me.cboType = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtFeedback = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'graTop
        '
        Me.graTop.Body = "Send feedback to the author of YouChoob."
        Me.graTop.BorderColor = System.Drawing.Color.Black
        Me.graTop.BorderHighlight = System.Drawing.SystemColors.ControlDark
        Me.graTop.BorderLowlight = System.Drawing.SystemColors.ControlLightLight
        Me.graTop.DisplayBottomBorder = True
        Me.graTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.graTop.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.graTop.GradientDirection = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.graTop.HorizontalAlignment = System.Drawing.StringAlignment.Center
        Me.graTop.Image = Global.My.Resources.Resources.mail1
        Me.graTop.ImageOffsetX = 17
        Me.graTop.ImageOffsetY = 9
        Me.graTop.LeftColor = System.Drawing.SystemColors.Control
        Me.graTop.Location = New System.Drawing.Point(0, 0)
        Me.graTop.MiddleColor = System.Drawing.SystemColors.AppWorkspace
        Me.graTop.Name = "graTop"
        Me.graTop.PanelStyle = BiQubic.Suite.Controls.GradientPanel.GradientStyle.ThreeColor
        Me.graTop.RightColor = System.Drawing.SystemColors.Control
        Me.graTop.Size = New System.Drawing.Size(473, 67)
        Me.graTop.TabIndex = 10
        Me.graTop.Text3D = False
        Me.graTop.TextColor = System.Drawing.Color.Black
        Me.graTop.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.graTop.TextString = ""
        Me.graTop.Title = "YouChoob Feedback"
        Me.graTop.TitleBodyOffsetX = 74
        Me.graTop.TitleBodyOffsetY = 18
        Me.graTop.TitleFont = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.graTop.VerticalAlignment = System.Drawing.StringAlignment.Center
        '
        'graBottom
        '
        Me.graBottom.Body = ""
        Me.graBottom.BorderColor = System.Drawing.Color.Black
        Me.graBottom.BorderHighlight = System.Drawing.SystemColors.ControlDark
        Me.graBottom.BorderLowlight = System.Drawing.SystemColors.ControlLightLight
        Me.graBottom.Button1Text = "Close"
        Me.graBottom.Button2Text = "Send"
        Me.graBottom.DisplayTopBorder = True
        Me.graBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.graBottom.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.graBottom.GradientDirection = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.graBottom.HorizontalAlignment = System.Drawing.StringAlignment.Center
        Me.graBottom.Image = Nothing
        Me.graBottom.ImageOffsetX = 14
        Me.graBottom.ImageOffsetY = 11
        Me.graBottom.LeftColor = System.Drawing.SystemColors.Control
        Me.graBottom.Location = New System.Drawing.Point(0, 245)
        Me.graBottom.MiddleColor = System.Drawing.SystemColors.AppWorkspace
        Me.graBottom.Name = "graBottom"
        Me.graBottom.RightColor = System.Drawing.SystemColors.ControlLightLight
        Me.graBottom.Size = New System.Drawing.Size(473, 37)
        Me.graBottom.TabIndex = 11
        Me.graBottom.Text3D = False
        Me.graBottom.TextColor = System.Drawing.Color.Black
        Me.graBottom.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.graBottom.TextString = ""
        Me.graBottom.Title = ""
        Me.graBottom.TitleBodyOffsetX = 74
        Me.graBottom.TitleBodyOffsetY = 10
        Me.graBottom.TitleFont = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.graBottom.VerticalAlignment = System.Drawing.StringAlignment.Center
        '
        'cboType
        '
        Me.cboType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboType.FormattingEnabled = True
        Me.cboType.Location = New System.Drawing.Point(95, 77)
        Me.cboType.Name = "cboType"
        Me.cboType.Size = New System.Drawing.Size(203, 21)
        Me.cboType.TabIndex = 12
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(9, 80)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(80, 13)
        Me.Label1.TabIndex = 13
        Me.Label1.Text = "Feedback Type"
        '
        'txtFeedback
        '
        Me.txtFeedback.Location = New System.Drawing.Point(11, 104)
        Me.txtFeedback.Multiline = True
        Me.txtFeedback.Name = "txtFeedback"
        Me.txtFeedback.Size = New System.Drawing.Size(450, 131)
        Me.txtFeedback.TabIndex = 14
        '
        'Feedback
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(473, 282)
        Me.Controls.Add(Me.txtFeedback)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cboType)
        Me.Controls.Add(Me.graBottom)
        Me.Controls.Add(Me.graTop)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Feedback"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Feedback"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents graTop As BiQubic.Suite.Controls.GradientPanel
    Friend WithEvents graBottom As BiQubic.Suite.Controls.GradientPanel
    Friend WithEvents cboType As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtFeedback As System.Windows.Forms.TextBox
End Class
End Namespace
