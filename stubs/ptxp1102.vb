' Stands in for ptxp1102 (ptxp1102.dll), a library of XP-style task panels and header boxes.
Namespace ptxp1102

    Public Enum ThemeStyle
        NormalColor = 0
        HomeStead = 1
        Metallic = 2
        Unthemed = 3
    End Enum

    Public Enum BoxStyle
        DownBox
        VistaFrame
        Office2003
    End Enum

    Public Enum TaskBoxStyle
        VistaFrame
    End Enum

    Public Interface IThemed
        Property Theme As ThemeStyle
    End Interface

    ' Colours per ThemeStyle: Luna blue, olive, silver, unthemed.
    Friend Module Luna
        Friend ReadOnly Strong As Color() = {Color.FromArgb(33, 93, 198), Color.FromArgb(115, 130, 70), Color.FromArgb(118, 116, 146), SystemColors.ActiveCaption}
        Friend ReadOnly Light As Color() = {Color.FromArgb(214, 223, 247), Color.FromArgb(236, 239, 214), Color.FromArgb(235, 235, 242), SystemColors.Control}
        Friend ReadOnly Back As Color() = {Color.FromArgb(123, 162, 231), Color.FromArgb(204, 212, 168), Color.FromArgb(196, 200, 212), SystemColors.AppWorkspace}
    End Module

    ' Scrolling background panel holding the boxes.
    Public Class XPTaskPanel
        Inherits Panel
        Implements IThemed
        Private _theme As ThemeStyle

        Public Property Theme As ThemeStyle Implements IThemed.Theme
            Get
                Return _theme
            End Get
            Set(value As ThemeStyle)
                _theme = value
                Invalidate()
            End Set
        End Property

        Protected Overrides Sub OnPaintBackground(e As PaintEventArgs)
            e.Graphics.Clear(Luna.Back(_theme))
        End Sub
    End Class

    ' A panel with a header band (icon and HeaderText) inside its top DockPadding.
    Public MustInherit Class XPHeaderBox
        Inherits Panel
        Implements IThemed
        Private _text As String = ""
        Private _icon As Icon
        Private _highlighted As Boolean
        Private _theme As ThemeStyle

        Public Sub New()
            ResizeRedraw = True
        End Sub

        Public Property HeaderText As String
            Get
                Return _text
            End Get
            Set(value As String)
                _text = value
                Invalidate()
            End Set
        End Property

        Public Property Icon As Icon
            Get
                Return _icon
            End Get
            Set(value As Icon)
                _icon = value
                Invalidate()
            End Set
        End Property

        ' A highlighted header is drawn in the strong theme colour with white text.
        Public Property Highlighted As Boolean
            Get
                Return _highlighted
            End Get
            Set(value As Boolean)
                _highlighted = value
                Invalidate()
            End Set
        End Property

        Public Property Theme As ThemeStyle Implements IThemed.Theme
            Get
                Return _theme
            End Get
            Set(value As ThemeStyle)
                _theme = value
                Invalidate()
            End Set
        End Property

        Protected Overridable ReadOnly Property Sunken As Boolean
            Get
                Return False
            End Get
        End Property

        Protected Overrides Sub OnPaintBackground(e As PaintEventArgs)
            Dim g = e.Graphics, strong = Luna.Strong(_theme), h = Math.Max(Padding.Top - 12, 24)
            g.Clear(Luna.Light(_theme))
            Using b As New SolidBrush(If(_highlighted, strong, ControlPaint.LightLight(strong)))
                g.FillRectangle(b, 0, 0, Width, h)
            End Using
            Dim x = 6
            If _icon IsNot Nothing Then
                Dim s = Math.Min(h - 4, 32)
                g.DrawIcon(_icon, New Rectangle(x, (h - s) \ 2, s, s))
                x += s + 6
            End If
            Using f As New Font(Font, FontStyle.Bold)
                TextRenderer.DrawText(g, _text, f, New Rectangle(x, 0, Width - x - 4, h), If(_highlighted, Color.White, strong), TextFormatFlags.VerticalCenter Or TextFormatFlags.EndEllipsis)
            End Using
            If Sunken Then
                ControlPaint.DrawBorder3D(g, ClientRectangle, Border3DStyle.SunkenOuter)
            Else
                Using p As New Pen(strong)
                    g.DrawRectangle(p, 0, 0, Width - 1, Height - 1)
                End Using
            End If
        End Sub
    End Class

    Public Class XPTaskBox
        Inherits XPHeaderBox
        Public Property Style As TaskBoxStyle
    End Class

    Public Class XPBox
        Inherits XPHeaderBox
        Public Property Style As BoxStyle

        Protected Overrides ReadOnly Property Sunken As Boolean
            Get
                Return Style = BoxStyle.DownBox
            End Get
        End Property
    End Class

    ' A switchable page with a header.
    Public Class XPSoftBarrier
        Inherits XPHeaderBox
    End Class

    ' A dialog body: header band on top, a dark body for the light text written on it, and a band
    ' along the bottom DockPadding.
    Public Class XPLetterBox
        Inherits XPHeaderBox

        Protected Overrides Sub OnPaintBackground(e As PaintEventArgs)
            MyBase.OnPaintBackground(e)
            Dim top = Math.Max(Padding.Top - 12, 24)
            Using b As New SolidBrush(Luna.Strong(Theme))
                e.Graphics.FillRectangle(b, 1, top, Width - 2, Height - top - 1)
            End Using
            Dim h = Padding.Bottom - 12
            If h > 0 Then
                Using b As New SolidBrush(ControlPaint.LightLight(Luna.Strong(Theme)))
                    e.Graphics.FillRectangle(b, 0, Height - h, Width, h)
                End Using
            End If
        End Sub
    End Class

    ' A LinkLabel with an icon before the text.
    Public Class XPLinkedLabelIcon
        Inherits LinkLabel
        Private _icon As Icon

        Public Property Icon As Icon
            Get
                Return _icon
            End Get
            Set(value As Icon)
                _icon = value
                Invalidate()
            End Set
        End Property

        ' The text is painted 18 pixels to the right, the icon before it.
        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            If _icon Is Nothing Then
                MyBase.OnPaint(e)
                Return
            End If
            e.Graphics.TranslateTransform(18, 0)
            MyBase.OnPaint(e)
            e.Graphics.ResetTransform()
            e.Graphics.ResetClip()
            e.Graphics.DrawIcon(_icon, New Rectangle(0, (Height - 16) \ 2, 16, 16))
        End Sub
    End Class

End Namespace
