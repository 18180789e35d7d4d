' Stand-in for the control suite's ScrollLabel, written for this project: StartScrolling moves the
' text upward on a timer, and the text fades into StartFadeOutColor at the top edge and into
' EndFadeOutColor at the bottom edge.
Namespace BiQubic.Suite.Controls
    Public Class ScrollLabel
        Inherits Control

        Private Const FadeHeight As Integer = 24
        Private WithEvents tmrScroll As New Timer With {.Interval = 40}
        Private _offset As Integer

        Public Property StartFadeOutColor As Color = Color.White
        Public Property EndFadeOutColor As Color = Color.White

        Public Sub New()
            SetStyle(ControlStyles.OptimizedDoubleBuffer Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.UserPaint Or ControlStyles.ResizeRedraw, True)
        End Sub

        ''' <summary>
        ''' The text starts below the bottom edge and comes round again once it has left the top.
        ''' </summary>
        Public Sub StartScrolling()
            _offset = Height
            tmrScroll.Start()
        End Sub

        Private Sub tmrScroll_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles tmrScroll.Tick
            _offset -= 1
            If _offset < -TextHeight() Then _offset = Height
            Invalidate()
        End Sub

        Private Function TextHeight() As Integer
            Return TextRenderer.MeasureText(Text, Font, New Size(Width, Integer.MaxValue), TextFormatFlags.WordBreak Or TextFormatFlags.HorizontalCenter).Height
        End Function

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            TextRenderer.DrawText(e.Graphics, Text, Font, New Rectangle(0, _offset, Width, TextHeight()), ForeColor, TextFormatFlags.WordBreak Or TextFormatFlags.HorizontalCenter)
            Dim fade As Integer = Math.Min(FadeHeight, Height \ 2)
            If fade <= 0 Then Return
            Dim top As New Rectangle(0, 0, Width, fade)
            Using brush As New Drawing2D.LinearGradientBrush(New Rectangle(0, -1, Width, fade + 2), StartFadeOutColor, Color.FromArgb(0, StartFadeOutColor), Drawing2D.LinearGradientMode.Vertical)
                e.Graphics.FillRectangle(brush, top)
            End Using
            Dim bottom As New Rectangle(0, Height - fade, Width, fade)
            Using brush As New Drawing2D.LinearGradientBrush(New Rectangle(0, Height - fade - 1, Width, fade + 2), Color.FromArgb(0, EndFadeOutColor), EndFadeOutColor, Drawing2D.LinearGradientMode.Vertical)
                e.Graphics.FillRectangle(brush, bottom)
            End Using
        End Sub

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then tmrScroll.Dispose()
            MyBase.Dispose(disposing)
        End Sub
    End Class
End Namespace
