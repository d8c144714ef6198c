Imports Microsoft.Win32

''' <summary>
''' Licence data: the installation code (SkinColorToLeft / SkinColorToBottom run through the helpers
''' below), the unlock key derived from it, and the trial start kept in the registry.
''' </summary>
Module SkinColor

#Region " Code Helpers "
    ' Installation code: each character c becomes ((AscW(c) + c1) * c2) + c3 as decimal text.
    Function cSkinToolBar(ByVal s As String, ByVal index0 As Integer) As String
        Return s.Substring(index0, 1)
    End Function

    Function cColorSkin(ByVal ch As String) As Integer
        Return AscW(ch)
    End Function

    Function cColorWinToSkin(ByVal v As Integer, ByVal k As Integer) As Integer
        Return v + k
    End Function

    Function cWinToSkin(ByVal v As Integer, ByVal k As Integer) As Integer
        Return v * k
    End Function

    Function cSkinToWin(ByVal v As Integer, ByVal k As Integer) As Integer
        Return v + k
    End Function

    Function cWinBarColor(ByVal acc As String, ByVal v As Integer) As String
        Return acc & CStr(v)
    End Function

    Function cStatusSkin(ByVal state As Integer, ByVal k As Integer) As Integer
        Return state + k
    End Function

    Function cMenuBarSkin(ByVal acc As String, ByVal sep As String, ByVal v As Integer) As String
        Return acc & sep & CStr(v)
    End Function

    Function cBottomColor(ByVal acc As String, ByVal s As String, ByVal index0 As Integer) As String
        Return acc & s.Substring(index0, 1)
    End Function

    Function cPanelLeft(ByVal t As String, ByVal k As Integer) As String
        Return CStr(CInt(t) - k)
    End Function

    Function cRightPanel(ByVal t As String, ByVal k As Integer) As String
        Return CStr(CInt(t) \ k)
    End Function

    Function cPanelBottom(ByVal t As String, ByVal k As Integer) As String
        Return CStr(CInt(t) - k)
    End Function

    Function cPanelTop(ByVal t As String) As String
        Return ChrW(CInt(t))
    End Function

    Function cPanelCenter(ByVal acc As String, ByVal ch As String) As String
        Return acc & ch
    End Function
#End Region

#Region " Key "
    ''' <summary>
    ''' The unlock key of an installation code: four groups of five characters (0-9, A-Z), one
    ''' group for each of the four key values, joined by cPk.
    ''' </summary>
    Function cFreeMemory(ByVal code As String, ByVal px As Integer, ByVal py As Integer, ByVal pj As Integer, ByVal pv As Integer) As String
        Dim parts(3) As String
        Dim keys() As Integer = {px, py, pj, pv}
        For p As Integer = 0 To 3
            Dim h As Long = keys(p)
            For Each ch As Char In UCase(code)
                h = (h * 131 + AscW(ch) * keys((p + 1) Mod 4)) Mod 60466176
            Next
            parts(p) = ""
            For q As Integer = 1 To 5
                parts(p) = "0123456789ABCDEFGHIJKLMNOPQRSTUVWXYZ".Chars(CInt(h Mod 36)) & parts(p)
                h = h \ 36
            Next
        Next
        Return cMenuBarToColor(parts(0), parts(1), parts(2), parts(3))
    End Function

    Function cMenuBarToColor(ByVal p1 As String, ByVal p2 As String, ByVal p3 As String, ByVal p4 As String) As String
        Return p1 & cPk & p2 & cPk & p3 & cPk & p4
    End Function

    ''' <summary>
    ''' Keeps an accepted key where cSkinBorderLine reads it. False when the registry refuses.
    ''' </summary>
    Function cSetToPosWin(ByVal key As String) As Boolean
        Try
            Using regKey As RegistryKey = Registry.CurrentUser.CreateSubKey("RedMond")
                regKey.SetValue("WinVersion", key)
            End Using
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
#End Region

#Region " Trial "
    ''' <summary>
    ''' Starts the trial: PosXWin holds the installation code, PosXPanel the encoded start day,
    ''' both read back by cSetWindowsPos.
    ''' </summary>
    Function cSetVisalMenu() As Boolean
        Try
            Using regKey As RegistryKey = Registry.CurrentUser.CreateSubKey("PosXWin")
                regKey.SetValue("PosYWin", cVisuaStyle)
            End Using
            Using regKey As RegistryKey = Registry.CurrentUser.CreateSubKey("PosXPanel")
                regKey.SetValue("PosYPanel", SkinColorToLeft(Today.ToString("yyyyMMdd")))
            End Using
            cWinTopPos = cWinOpenPrint
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Days left of the trial started on the encoded day; 0 or less once it has run out or when
    ''' the day cannot be read. cWinTopPos shows the days left.
    ''' </summary>
    Function cToolBarSkinColor(ByVal stored As String) As Integer
        Dim left As Integer = 0
        Dim started As Date
        If Date.TryParseExact(SkinColorToBottom(stored), "yyyyMMdd", Nothing, Globalization.DateTimeStyles.None, started) AndAlso started <= Today Then
            left = CInt(cWinOpenPrint) - CInt((Today - started).TotalDays)
        End If
        cWinTopPos = CStr(Math.Max(left, 0))
        Return left
    End Function
#End Region

End Module
