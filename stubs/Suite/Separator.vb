' Stand-in for the control suite's Separator, written for this project: a raised line, dark beside
' light, that fades out towards both of its ends.
Namespace BiQubic.Suite.Controls
    Public Class Separator
        Inherits Control

        Public Enum AlignmentFlag
            VerticalAnchor
        End Enum

        Public Enum Styles
            FadeRaisedVertical
        End Enum

        Public Property SeparatorAlignment As AlignmentFlag
        Public Property SeparatorStyle As Styles

        Public Sub New()
            SetStyle(ControlStyles.OptimizedDoubleBuffer Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.UserPaint Or ControlStyles.ResizeRedraw, True)
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            If Height <= 0 Then Return
            Dim x As Integer = Width \ 2 - 1
            DrawFadedLine(e.Graphics, x, SystemColors.ControlDark)
            DrawFadedLine(e.Graphics, x + 1, SystemColors.ControlLightLight)
        End Sub

        Private Sub DrawFadedLine(ByVal g As Graphics, ByVal x As Integer, ByVal color As Color)
            Using brush As New Drawing2D.LinearGradientBrush(New Rectangle(x, 0, 1, Height), color, color, Drawing2D.LinearGradientMode.Vertical)
                brush.InterpolationColors = New Drawing2D.ColorBlend With {.Colors = {Color.FromArgb(0, color), color, Color.FromArgb(0, color)}, .Positions = {0.0!, 0.5!, 1.0!}}
                g.FillRectangle(brush, x, 0, 1, Height)
            End Using
        End Sub
    End Class
End Namespace
