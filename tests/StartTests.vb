Imports Microsoft.Win32

Public Class StartTests
    ''' <summary>Start with an empty registry: the trial starts, the main window opens in trial mode with the sample projects.</summary>
    <Fact>
    Public Sub FirstStartOpensTrialMainWindow()
        ' DeleteSubKeyTree with throwOnMissingSubKey False does not fail when a key is already
        ' absent; the keys are removed before the run so the start finds none of them.
        For Each key As String In {"RedMond", "PosXWin", "PosXPanel"}
            Registry.CurrentUser.DeleteSubKeyTree(key, False)
        Next
        Harness.Isolated(AddressOf FirstStart)
    End Sub

    Shared Sub FirstStart()
        Dim h As New Harness
        Dim projects As Integer
        ' The main-window callback only counts the projects, which are the two samples.
        h.Start(Sub(f) projects = f.TrvProject.Nodes(0).Nodes.Count)
        Assert.True(cWinPanelPosX)
        Assert.Equal(2, projects)
    End Sub

    ''' <summary>A wrong unlock key is refused with message 500 and the entries stay.</summary>
    <Fact>
    Public Sub WrongKeyIsRefused()
        Harness.Isolated(AddressOf WrongKey)
    End Sub

    Shared Sub WrongKey()
        Dim h As New Harness
        Dim enabledBefore, enabledAfter As Boolean
        Dim kept As String = "", refusal As String = ""
        ' h.Settings drives the settings window before the main window opens.
        h.Settings = Sub(s)
                         ' The refusal text is read through the window's private ptResStr, so the
                         ' comparison uses the same text the window shows.
                         refusal = Harness.Invoke(s, "ptResStr", 500)
                         s.RD_Skin_Select_1.Checked = True
                         s.Btn_Continue.PerformClick()
                         s.Tx_1_XpSB_2.Text = "AAAAA"
                         s.Tx_2_XpSB_2.Text = "BBBBB"
                         s.Tx_3_XpSB_2.Text = "CCCCC"
                         ' With three of the four boxes filled, the continue button must still be
                         ' disabled; it becomes enabled once the fourth box is filled.
                         enabledBefore = s.Btn_Continue_XpSB_2.Enabled
                         s.Tx_4_XpSB_2.Text = "DDDDD"
                         enabledAfter = s.Btn_Continue_XpSB_2.Enabled
                         s.Btn_Continue_XpSB_2.PerformClick()
                         ' After the refused key, the first and fourth boxes must keep their text.
                         kept = s.Tx_1_XpSB_2.Text & s.Tx_4_XpSB_2.Text
                         ' Goes back from the key page and continues with the third choice, so the
                         ' start can go on to the main window.
                         s.Btn_Back_XpSB_2.PerformClick()
                         s.RD_Skin_Select_3.Checked = True
                         s.Btn_Continue.PerformClick()
                     End Sub
        h.Start(Sub(f) Return)
        Assert.False(enabledBefore)
        Assert.True(enabledAfter)
        Assert.Equal("AAAAADDDDD", kept)
        ' The refusal must be the first message shown in the run.
        Assert.Equal(refusal, h.Shown(0))
        Assert.True(cWinPanelPosX)
    End Sub
End Class
