' Stand-in for the control suite's GradientPanel, written for this project from how its forms use
' it: a panel painted with a three-colour gradient, a title, a body text, an image, border lines and
' up to two buttons at the right. The older property names that Forms/Feedback sets are served on
' the same drawing.
Imports System.Drawing.Text

Namespace BiQubic.Suite.Controls
    Public Class GradientPanel
        Inherits Panel

        <Flags()> Public Enum BordersFlag
            None = 0
            Top = 1
            Bottom = 4
        End Enum

        Public Enum GradientStyle
            ThreeColor
            Green
        End Enum

        Public Event Button1Clicked As EventHandler
        Public Event Button2Clicked As EventHandler

        Public ReadOnly Button1 As New Button With {.Visible = False, .Size = New Size(75, 23), .Anchor = AnchorStyles.Right}
        Public ReadOnly Button2 As New Button With {.Visible = False, .Size = New Size(75, 23), .Anchor = AnchorStyles.Right}

        Private _startColor As Color = SystemColors.Control
        Private _middleColor As Color = SystemColors.ScrollBar
        Private _endColor As Color = SystemColors.Control
        Private _direction As LinearGradientMode = LinearGradientMode.Horizontal
        Private _panelStyle As GradientStyle = GradientStyle.ThreeColor
        Private _borders As BordersFlag = BordersFlag.None
        Private _borderHighlight As Color = SystemColors.ControlDark
        Private _borderLowlight As Color = SystemColors.ControlLightLight
        Private _highlightBottom As Integer
        Private _image As Image
        Private _imageOffset As Point
        Private _title As String = ""
        Private _titleFont As New Font("Arial", 12.0!, FontStyle.Bold)
        Private _titleColor As Color = SystemColors.ControlText
        Private _titleBodyOffset As Point
        Private _body As String = ""
        Private _textColor As Color = SystemColors.ControlText
        Private _textString As String = ""
        Private _text3D As Boolean
        Private _textRenderingHint As TextRenderingHint = TextRenderingHint.SystemDefault
        Private _horizontalAlignment As StringAlignment = StringAlignment.Center
        Private _verticalAlignment As StringAlignment = StringAlignment.Center

        Public Sub New()
            SetStyle(ControlStyles.OptimizedDoubleBuffer Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.UserPaint Or ControlStyles.ResizeRedraw, True)
            Controls.Add(Button1)
            Controls.Add(Button2)
            AddHandler Button1.Click, Sub(sender, e) RaiseEvent Button1Clicked(Me, e)
            AddHandler Button2.Click, Sub(sender, e) RaiseEvent Button2Clicked(Me, e)
        End Sub

        Private Sub Change(Of T)(ByRef field As T, ByVal value As T)
            field = value
            Invalidate()
        End Sub

#Region " Colours and style "

        Public Property StartColor() As Color
            Get
                Return _startColor
            End Get
            Set(ByVal value As Color)
                Change(_startColor, value)
            End Set
        End Property

        Public Property MiddleColor() As Color
            Get
                Return _middleColor
            End Get
            Set(ByVal value As Color)
                Change(_middleColor, value)
            End Set
        End Property

        Public Property EndColor() As Color
            Get
                Return _endColor
            End Get
            Set(ByVal value As Color)
                Change(_endColor, value)
            End Set
        End Property

        Public Property PanelStyle() As GradientStyle
            Get
                Return _panelStyle
            End Get
            Set(ByVal value As GradientStyle)
                Change(_panelStyle, value)
            End Set
        End Property

        Public Property GradientDirection() As LinearGradientMode
            Get
                Return _direction
            End Get
            Set(ByVal value As LinearGradientMode)
                Change(_direction, value)
            End Set
        End Property

        ''' <summary>
        ''' The height of the lighter band along the bottom edge; Green style tints it green.
        ''' </summary>
        Public Property HighlightBottom() As Integer
            Get
                Return _highlightBottom
            End Get
            Set(ByVal value As Integer)
                Change(_highlightBottom, value)
            End Set
        End Property

        Public Property Borders() As BordersFlag
            Get
                Return _borders
            End Get
            Set(ByVal value As BordersFlag)
                Change(_borders, value)
            End Set
        End Property

        Public Property BorderHighlight() As Color
            Get
                Return _borderHighlight
            End Get
            Set(ByVal value As Color)
                Change(_borderHighlight, value)
            End Set
        End Property

        Public Property BorderLowlight() As Color
            Get
                Return _borderLowlight
            End Get
            Set(ByVal value As Color)
                Change(_borderLowlight, value)
            End Set
        End Property

#End Region

#Region " Texts and image "

        Public Property Image() As Image
            Get
                Return _image
            End Get
            Set(ByVal value As Image)
                Change(_image, value)
            End Set
        End Property

        Public Property ImageOffset() As Point
            Get
                Return _imageOffset
            End Get
            Set(ByVal value As Point)
                Change(_imageOffset, value)
            End Set
        End Property

        Public Property Title() As String
            Get
                Return _title
            End Get
            Set(ByVal value As String)
                Change(_title, value)
            End Set
        End Property

        Public Property TitleFont() As Font
            Get
                Return _titleFont
            End Get
            Set(ByVal value As Font)
                Change(_titleFont, value)
            End Set
        End Property

        Public Property TitleColor() As Color
            Get
                Return _titleColor
            End Get
            Set(ByVal value As Color)
                Change(_titleColor, value)
            End Set
        End Property

        Public Property TitleBodyOffset() As Point
            Get
                Return _titleBodyOffset
            End Get
            Set(ByVal value As Point)
                Change(_titleBodyOffset, value)
            End Set
        End Property

        Public Property Body() As String
            Get
                Return _body
            End Get
            Set(ByVal value As String)
                Change(_body, value)
            End Set
        End Property

        Public Property TextColor() As Color
            Get
                Return _textColor
            End Get
            Set(ByVal value As Color)
                Change(_textColor, value)
            End Set
        End Property

        ''' <summary>
        ''' A line of text placed by HorizontalAlignment and VerticalAlignment, apart from the title.
        ''' </summary>
        Public Property TextString() As String
            Get
                Return _textString
            End Get
            Set(ByVal value As String)
                Change(_textString, value)
            End Set
        End Property

        Public Property Text3D() As Boolean
            Get
                Return _text3D
            End Get
            Set(ByVal value As Boolean)
                Change(_text3D, value)
            End Set
        End Property

        Public Property TextRenderingHint() As TextRenderingHint
            Get
                Return _textRenderingHint
            End Get
            Set(ByVal value As TextRenderingHint)
                Change(_textRenderingHint, value)
            End Set
        End Property

        Public Property HorizontalAlignment() As StringAlignment
            Get
                Return _horizontalAlignment
            End Get
            Set(ByVal value As StringAlignment)
                Change(_horizontalAlignment, value)
            End Set
        End Property

        Public Property VerticalAlignment() As StringAlignment
            Get
                Return _verticalAlignment
            End Get
            Set(ByVal value As StringAlignment)
                Change(_verticalAlignment, value)
            End Set
        End Property

        Public Property Button1Text() As String
            Get
                Return Button1.Text
            End Get
            Set(ByVal value As String)
                Button1.Text = value
                Button1.Visible = Not String.IsNullOrEmpty(value)
                PerformLayout()
            End Set
        End Property

        Public Property Button2Text() As String
            Get
                Return Button2.Text
            End Get
            Set(ByVal value As String)
                Button2.Text = value
                Button2.Visible = Not String.IsNullOrEmpty(value)
                PerformLayout()
            End Set
        End Property

#End Region

#Region " Older names "

        Public Property LeftColor() As Color
            Get
                Return StartColor
            End Get
            Set(ByVal value As Color)
                StartColor = value
            End Set
        End Property

        Public Property RightColor() As Color
            Get
                Return EndColor
            End Get
            Set(ByVal value As Color)
                EndColor = value
            End Set
        End Property

        Public Property BorderColor() As Color
            Get
                Return BorderHighlight
            End Get
            Set(ByVal value As Color)
                BorderHighlight = value
            End Set
        End Property

        Public Property DisplayTopBorder() As Boolean
            Get
                Return (Borders And BordersFlag.Top) <> 0
            End Get
            Set(ByVal value As Boolean)
                Borders = If(value, Borders Or BordersFlag.Top, Borders And Not BordersFlag.Top)
            End Set
        End Property

        Public Property DisplayBottomBorder() As Boolean
            Get
                Return (Borders And BordersFlag.Bottom) <> 0
            End Get
            Set(ByVal value As Boolean)
                Borders = If(value, Borders Or BordersFlag.Bottom, Borders And Not BordersFlag.Bottom)
            End Set
        End Property

        Public Property ImageOffsetX() As Integer
            Get
                Return ImageOffset.X
            End Get
            Set(ByVal value As Integer)
                ImageOffset = New Point(value, ImageOffset.Y)
            End Set
        End Property

        Public Property ImageOffsetY() As Integer
            Get
                Return ImageOffset.Y
            End Get
            Set(ByVal value As Integer)
                ImageOffset = New Point(ImageOffset.X, value)
            End Set
        End Property

        Public Property TitleBodyOffsetX() As Integer
            Get
                Return TitleBodyOffset.X
            End Get
            Set(ByVal value As Integer)
                TitleBodyOffset = New Point(value, TitleBodyOffset.Y)
            End Set
        End Property

        Public Property TitleBodyOffsetY() As Integer
            Get
                Return TitleBodyOffset.Y
            End Get
            Set(ByVal value As Integer)
                TitleBodyOffset = New Point(TitleBodyOffset.X, value)
            End Set
        End Property

#End Region

#Region " Layout and painting "

        Protected Overrides Sub OnLayout(ByVal levent As LayoutEventArgs)
            MyBase.OnLayout(levent)
            Dim top As Integer = (Height - Button1.Height) \ 2
            Dim right As Integer = Width - 8
            If Button1.Visible Then
                Button1.Location = New Point(right - Button1.Width, top)
                right = Button1.Left - 6
            End If
            Button2.Location = New Point(right - Button2.Width, top)
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            Dim g As Graphics = e.Graphics
            Dim area As Rectangle = ClientRectangle
            If area.Width <= 0 OrElse area.Height <= 0 Then Return

            Using brush As New LinearGradientBrush(area, StartColor, EndColor, GradientDirection)
                brush.InterpolationColors = New ColorBlend With {.Colors = {StartColor, MiddleColor, EndColor}, .Positions = {0.0!, 0.5!, 1.0!}}
                g.FillRectangle(brush, area)
            End Using

            If HighlightBottom > 0 Then
                Dim band As New Rectangle(0, Height - HighlightBottom, Width, HighlightBottom)
                Dim shine As Color = If(PanelStyle = GradientStyle.Green, Color.LimeGreen, Color.White)
                Using brush As New LinearGradientBrush(New Rectangle(band.X, band.Y - 1, band.Width, band.Height + 1), Color.FromArgb(0, shine), Color.FromArgb(128, shine), LinearGradientMode.Vertical)
                    g.FillRectangle(brush, band)
                End Using
            End If

            If (Borders And BordersFlag.Top) <> 0 Then DrawBorder(g, 0)
            If (Borders And BordersFlag.Bottom) <> 0 Then DrawBorder(g, Height - 2)

            If Image IsNot Nothing Then g.DrawImage(Image, ImageOffset.X, ImageOffset.Y, Image.Width, Image.Height)

            g.TextRenderingHint = TextRenderingHint
            Dim textRight As Integer = If(Button2.Visible, Button2.Left, If(Button1.Visible, Button1.Left, Width)) - 4
            Dim x As Integer = TitleBodyOffset.X, y As Integer = TitleBodyOffset.Y
            If Not String.IsNullOrEmpty(Title) Then
                TextRenderer.DrawText(g, Title, TitleFont, New Point(x, y), TitleColor)
                y += TitleFont.Height + 2
            End If
            If Not String.IsNullOrEmpty(Body) Then
                TextRenderer.DrawText(g, Body, Font, New Rectangle(x, y, Math.Max(0, textRight - x), Height - y), TextColor, TextFormatFlags.WordBreak)
            End If
            If Not String.IsNullOrEmpty(TextString) Then
                Using format As New StringFormat With {.Alignment = HorizontalAlignment, .LineAlignment = VerticalAlignment}
                    If Text3D Then
                        Using shadow As New SolidBrush(SystemColors.ControlLightLight)
                            g.DrawString(TextString, Font, shadow, New RectangleF(1, 1, Width, Height), format)
                        End Using
                    End If
                    Using brush As New SolidBrush(TextColor)
                        g.DrawString(TextString, Font, brush, New RectangleF(0, 0, Width, Height), format)
                    End Using
                End Using
            End If

            MyBase.OnPaint(e)
        End Sub

        ''' <summary>
        ''' An etched line: the highlight colour above the lowlight colour.
        ''' </summary>
        Private Sub DrawBorder(ByVal g As Graphics, ByVal y As Integer)
            Using pen As New Pen(BorderHighlight)
                g.DrawLine(pen, 0, y, Width, y)
            End Using
            Using pen As New Pen(BorderLowlight)
                g.DrawLine(pen, 0, y + 1, Width, y + 1)
            End Using
        End Sub

#End Region

    End Class
End Namespace
