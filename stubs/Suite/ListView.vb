' Stand-in for the control suite's ListView, written for this project: the Windows Forms ListView,
' whose rows alternate with AlternateLineColor unless it is Color.Empty.
Namespace BiQubic.Suite.Controls
    Public Class ListView
        Inherits System.Windows.Forms.ListView

        Private _alternateLineColor As Color = Color.Empty

        Public Property AlternateLineColor() As Color
            Get
                Return _alternateLineColor
            End Get
            Set(ByVal value As Color)
                _alternateLineColor = value
                OwnerDraw = Not value.IsEmpty
                Invalidate()
            End Set
        End Property

        Protected Overrides Sub OnDrawColumnHeader(ByVal e As DrawListViewColumnHeaderEventArgs)
            e.DrawDefault = True
        End Sub

        Protected Overrides Sub OnDrawItem(ByVal e As DrawListViewItemEventArgs)
            If View <> View.Details Then e.DrawDefault = True
        End Sub

        Protected Overrides Sub OnDrawSubItem(ByVal e As DrawListViewSubItemEventArgs)
            If e.Item.Selected OrElse e.ItemIndex Mod 2 = 0 Then
                e.DrawDefault = True
                Return
            End If
            Using brush As New SolidBrush(AlternateLineColor)
                e.Graphics.FillRectangle(brush, e.Bounds)
            End Using
            e.DrawText(TextFormatFlags.VerticalCenter)
        End Sub
    End Class
End Namespace
