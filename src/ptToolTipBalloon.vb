Imports System.Reflection
Imports System.Runtime.InteropServices   ' COM Interop

''' <summary>
''' Restyles a Windows Forms ToolTip as a coloured balloon by sending Win32 messages to its native
''' window. The window is read from the private "window" field; where the ToolTip has no such field
''' the tip keeps its plain look.
''' </summary>
Public Class ptToolTipBalloon
    ' ####################################################################################
    ' API Konstanten in EnumControls
    ' ####################################################################################
    Private Const GWL_STYLE As Integer = -16

    Private Enum ToolTipStyle
        ''' <summary>
        ''' TTS_BALLOON and TTS_NOPREFIX are tool tip style bits OR-ed into GWL_STYLE; TTS_NOPREFIX
        ''' keeps an ampersand in the text from being taken as a mnemonic prefix.
        ''' </summary>
        TTS_BALLOON = &H40
        WS_BORDER = &H800000
        TTS_NOPREFIX = &H2

        ''' <summary>
        ''' Tool tip messages are WM_USER (&amp;H400) plus an offset, e.g. TTM_SETTITLE = 1024 + 32
        ''' = 1056.
        ''' </summary>
        TTM_SETTITLE = &H0400 + 32
        TTM_UPDATETIPTEXT = &H0400 + 12
        TTM_SETTIPBKCOLOR = &H0400 + 19
        TTM_SETTIPTEXTCOLOR = &H0400 + 20
    End Enum

    Private Enum ToolTipIcon
        TTI_INFO = 1
        TTI_WARNING = 2
        TTI_ERROR = 3
    End Enum

    ' Built a balloon tool tip.
    Public Sub CustomBalloon(ByVal tip As ToolTip, ByVal CtlCaption As String, _
                        Optional ByVal style As Integer = 0)

        ' Get the ToolTip's window.
        Dim tipwin As NativeWindow

        ' The NativeWindow is not accessible directly, so it is read via Reflection.
        Dim windowField As FieldInfo = GetType(ToolTip). _
            GetField("window", BindingFlags.Instance Or _
            BindingFlags.NonPublic)
        ' Mono's ToolTip has no such field and no user32: the balloon look is Windows-only.
        If windowField Is Nothing Then Exit Sub
        tipwin = CType(windowField.GetValue(tip), NativeWindow)

        ' Add the balloon style.
        style = Win32.GetWindowLong(tipwin.Handle(), GWL_STYLE)

        ' Remove the window's border to
        ' eliminate the tip's rectangle.
        style = style And Not ToolTipStyle.WS_BORDER

        ' Add balloon style to get rounded
        ' corners and the balloon tail.

        style = style Or _
            ToolTipStyle.TTS_BALLOON Or ToolTipStyle.TTS_NOPREFIX

        ' Update the window style.
        Win32.SetWindowLong(tipwin.Handle(), GWL_STYLE, style)

        SetToolTipCaption(tipwin, CtlCaption)

        ' Set the tool tip colors.
        SetToolTipBackColor(tipwin, Color.GhostWhite)
        SetToolTipForeColor(tipwin, Color.OliveDrab)
    End Sub


    ' A utility routine to set the tool tip caption.
    Private Sub SetToolTipCaption(ByVal tip As NativeWindow, _
            ByVal Caption As String)
        Win32.SendMessage(tip.Handle(), _
            CInt(ToolTipStyle.TTM_SETTITLE), CInt(ToolTipIcon.TTI_INFO), Caption)
    End Sub

    ' A utility routine to set the back color.
    Private Sub SetToolTipBackColor(ByVal tip As NativeWindow, _
        ByVal c As Color)
        ' Rebuilding the colour from R, G and B drops alpha; ToWin32 packs it as &H00BBGGRR, so
        ' GhostWhite (248, 248, 255) becomes &HFFF8F8.
        Dim color1 As Integer = _
            ColorTranslator.ToWin32(Color.FromArgb _
                (c.R, c.G, c.B))
        Win32.SetToolColors(tip.Handle(), _
            CInt(ToolTipStyle.TTM_SETTIPBKCOLOR), color1, 0)
    End Sub

    ' A utility routine to set the fore color.
    Private Sub SetToolTipForeColor(ByVal tip As NativeWindow, _
        ByVal c As Color)
        ' Same packing for the text colour: OliveDrab (107, 142, 35) becomes &H238E6B.
        Dim color1 As Integer = _
            ColorTranslator.ToWin32(Color.FromArgb _
                (c.R, c.G, c.B))
        Win32.SetToolColors(tip.Handle(), _
            CInt(ToolTipStyle.TTM_SETTIPTEXTCOLOR), color1, 0)
    End Sub
End Class
