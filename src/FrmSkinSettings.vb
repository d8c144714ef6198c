' Drives a multi-page settings dialog. On load it applies the current theme to every themed
' control, builds two long trial texts and picks an initial radio choice from shared flags. Four
' panels, XpSB_1 to XpSB_4, fill the same client area one at a time, and cSkin_Panel records which
' one is open so cActivePanel can park it before the next cOpen_ routine docks another. Page texts
' come from embedded resources chosen by Select_Language. The dialog reports its outcome through
' shared flags such as cSkinColorBack and cWinPanelPosX, which it sets before closing.
Imports System.Diagnostics
Imports System.Drawing.Image
Public Class FrmSkinSettings

    ''' <summary>
    ''' cSkin_Panel names the panel now shown and must match a Case in cActivePanel, or the old
    ''' panel stays docked under the new one. TxHelpTrial and TxPrivateTrial are filled once by
    ''' MakeTxTrial during load and reused each time pages 4 and 3 open.
    ''' </summary>
    Private cSkin_Panel, cOldPanel, TxHelpTrial, TxPrivateTrial As String
    ''' <summary>
    ''' Holds the radio choice 1 to 3 that Btn_Continue_Click branches on. Both the load logic and
    ''' the CheckedChanged handlers write it.
    ''' </summary>
    Private cSkinWahl As Integer
#Region " Window - Form _ Loaded "
    Private Sub FrmSkinSettings_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim XpTheme As New XpStyles.Create

        Funktionen.ReadStyleIni()
        ' Layout stays suspended while the theme and flat style are applied across the control
        ' tree, and resumes at ResumeLayout below.
        Me.SuspendLayout()
        ' When WriteManifestIfMissing returns True, a new process of the same executable is
        ' started and End stops this one at once, so nothing after this block runs in that case.
        If XpTheme.WriteManifestIfMissing(Application.ExecutablePath) = True Then
            Process.Start(Application.ExecutablePath)
            End
        End If
        XpTheme.SetControlsToFlatStyle(New Control, Me, False)
        ' set all controls to flatstyle
        FrmSetStyle(Aktuel_Style)
        ' Lets queued window messages run before layout resumes.
        Application.DoEvents()
        Me.ResumeLayout()
        ' Must run before cOpen_XpSB_3 or cOpen_XpSB_4 can be reached, since those copy
        ' TxPrivateTrial and TxHelpTrial into their text boxes.
        Call MakeTxTrial()

        ' There are three start states. If the flag is set and cToolBarSkinColor(cWinPosY) is
        ' positive, option 2 is checked and cWinPBoxPos is set. If the flag is set but that value
        ' is zero or less, option 3 is disabled, option 1 is enabled and option 2 is checked.
        ' Without the flag, option 2 is checked but cSkinWahl ends as 3.
        If Funktionen.cSetWindowsPos = True Then
            If SkinColor.cToolBarSkinColor(cWinPosY) > 0 Then
                cWinPBoxPos = True
                Me.RD_Skin_Select_2.Checked = True
                cSkinWahl = 2
            Else
                Me.RD_Skin_Select_3.Enabled = False
                cSkinColorBack = False
                Me.RD_Skin_Select_1.Enabled = True
                Me.RD_Skin_Select_2.Checked = True
                cSkinWahl = 2
            End If
        Else
            Me.RD_Skin_Select_2.Checked = True
            cWinTopPos = cWinOpenPrint
            ' Assigned after the Checked change, so it overrides the 2 written by
            ' RD_Skin_Select_2_CheckedChanged, and Continue then takes the Case 3 path.
            cSkinWahl = 3
        End If
        ' Runs after cWinTopPos is settled in every branch, because page 1's texts embed it.
        cOpen_XpSB_1()
    End Sub

    Private Sub FrmSkinSettings_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing

        If cSkinColorBack = False Then
            cSkinColorBack = False
        End If
    End Sub
#End Region
#Region " Window - Form change Thema "
    ''' <summary>
    ''' The parameter is untyped, so Aktuel_Style is converted to ptxp1102.ThemeStyle when it is
    ''' passed on.
    ''' </summary>
    Private Sub FrmSetStyle(ByVal setMyStyle)
        SetThemeMain(Me, setMyStyle)
    End Sub
    ''' <summary>
    ''' Walks the control tree depth-first, starting with the form itself. It sets Theme on each
    ''' control that implements ptxp1102.IThemed, so controls nested inside panels are themed too.
    ''' </summary>
    Private Sub SetThemeMain(ByVal ctrl As Control, ByVal theme As ptxp1102.ThemeStyle)
        If TypeOf ctrl Is ptxp1102.IThemed Then
            DirectCast(ctrl, ptxp1102.IThemed).Theme = theme
        End If

        Dim child As Control
        For Each child In ctrl.Controls
            SetThemeMain(child, theme)
        Next
    End Sub
#End Region
#Region " Window - Form open Close variblen Clear "
    ''' <summary>
    ''' Parks whichever panel cSkin_Panel names. An empty or unknown name matches no Case and parks
    ''' nothing. Every navigation handler calls this before a cOpen_ routine, because cOpen_
    ''' overwrites cSkin_Panel.
    ''' </summary>
    Private Sub cActivePanel()
        Select Case Me.cSkin_Panel
            Case "XpSB_1"
                cClode_XpSB_1()
            Case "XpSB_2"
                cClode_XpSB_2()
            Case "XpSB_3"
                cClode_XpSB_3()
            Case "XpSB_4"
                cClode_XpSB_4()
        End Select
    End Sub

    ''' <summary>
    ''' Fills page 1 from resource ids 101 to 120 and hides the buy button and its label, which page
    ''' 2 shows. The about text joins ids 101 to 105 with vbLf &amp; vbCr pairs, doubled where a
    ''' blank line separates paragraphs.
    ''' </summary>
    Private Sub SkinLanguage_XpSB_1()
        Me.Btn_Buy_XpSB_2.Enabled = False
        Me.Btn_Buy_XpSB_2.Visible = False
        Me.Lbl_2_XpSB_2.Enabled = False
        Me.Lbl_2_XpSB_2.Visible = False
        Me.Text = ptResStr(106)
        Me.XpSB_1.HeaderText = ptResStr(107)
        Me.Lbl_About_Act.Text = ptResStr(108)
        Me.Lbl_About.Text = ptResStr(101) & vbLf & vbCr & vbLf & vbCr & ptResStr(102) & vbLf & vbCr & vbLf & vbCr & ptResStr(103) & vbLf & vbCr & ptResStr(104) & vbLf & vbCr & vbLf & vbCr & ptResStr(105)

        Me.Lbl_ActHelp.Text = ptResStr(109)
        Me.Lbl_PriPolicy.Text = ptResStr(110)

        Me.Btn_Continue.Text = ptResStr(112)
        Me.RD_Skin_Select_1.Text = ptResStr(113)
        Me.Lbl_1_RD_1.Text = ptResStr(114) & vbLf & vbCr & ptResStr(115)
        Me.RD_Skin_Select_2.Text = ptResStr(117)
        ' Option 3's caption and its description both embed cWinTopPos between resource strings,
        ' so it must be set before this runs.
        Me.RD_Skin_Select_3.Text = ptResStr(111) & " ( " & cWinTopPos & " " & ptResStr(118)

        Me.Lbl_1_RD_3.Text = ptResStr(116) & " " & cWinTopPos & " " & ptResStr(119) & vbLf & vbCr & ptResStr(120)
    End Sub

    ''' <summary>
    ''' Shows the buy controls again and loads ids 201 to 207 and 402. It also writes cVisuaStyle
    ''' into Tx_1_XpSB_3.
    ''' </summary>
    Private Sub SkinLanguage_XpSB_2()
        Me.Btn_Buy_XpSB_2.Visible = True
        Me.Btn_Buy_XpSB_2.Enabled = True
        Me.Lbl_2_XpSB_2.Enabled = True
        Me.Lbl_2_XpSB_2.Visible = True

        Me.XpSB_2.HeaderText = ptResStr(201)
        Me.Lbl_About_Act.Text = ptResStr(206)
        Me.Lbl_About.Text = ptResStr(207) & vbLf & vbCr & ptResStr(402)
        Me.Lbl_1_XpSB_3.Text = ptResStr(400)
        Me.Tx_1_XpSB_3.Text = cVisuaStyle

        Me.Btn_Buy_XpSB_2.Text = ptResStr(204)
        Me.Lbl_2_XpSB_2.Text = ptResStr(205)
        Me.Lbl_1_XpSB_2.Text = ptResStr(202)
        Me.Btn_Back_XpSB_2.Text = ptResStr(203)
        Me.Btn_Continue_XpSB_2.Text = ptResStr(112)
        ' Disabled on every entry to the page, even if the four boxes still hold text from an
        ' earlier visit. It stays disabled until a TextChanged event reruns cValidTx.
        Me.Btn_Continue_XpSB_2.Enabled = False
    End Sub

    ''' <summary>
    ''' Restores the panel from its parked 10x10 state. Dock Fill overrides the location and size
    ''' set just before. DockPadding.Top of 48 reserves room above the panel's docked children.
    ''' </summary>
    Private Sub cOpen_XpSB_1()

        XpSB_1.Location = New Point(1, 1)
        XpSB_1.Size = New Size(439, 404)
        XpSB_1.Dock = DockStyle.Fill
        XpSB_1.DockPadding.Top = 48
        Lbl_About.Location = New Point(8, 120)
        ' Lbl_About is shared by all pages and resized per page: 221 high here, 57 for page 2, and
        ' 80 for pages 3 and 4.
        Lbl_About.Size = New Size(176, 221)

        SkinLanguage_XpSB_1()
        XpSB_1.Visible = True

        ' Recorded so that the next cActivePanel call parks this panel.
        cSkin_Panel = "XpSB_1"
        cOldPanel = "XpSB_1"
    End Sub

    Private Sub cOpen_XpSB_2()
        XpSB_2.Location = New Point(1, 1)
        XpSB_2.Size = New Size(439, 404)
        XpSB_2.Dock = DockStyle.Fill
        XpSB_2.DockPadding.Top = 48
        Lbl_About.Location = New Point(8, 120)
        Lbl_About.Size = New Size(176, 57)

        SkinLanguage_XpSB_2()

        XpSB_2.Visible = True
        cSkin_Panel = "XpSB_2"
        cOldPanel = "XpSB_2"

    End Sub

    ''' <summary>
    ''' Hides the buy button and its label, because page 2 may have left them visible.
    ''' </summary>
    Private Sub cOpen_XpSB_3()
        Me.Btn_Buy_XpSB_2.Visible = False
        Me.Lbl_2_XpSB_2.Visible = False
        XpSB_3.Location = New Point(1, 1)
        XpSB_3.Size = New Size(439, 404)
        XpSB_3.Dock = DockStyle.Fill
        XpSB_3.DockPadding.Top = 48
        Lbl_About.Location = New Point(8, 120)
        Lbl_About.Size = New Size(176, 80)

        SkinLanguage_XpSB_3()

        XpSB_3.Visible = True
        cSkin_Panel = "XpSB_3"
        cOldPanel = "XpSB_3"

    End Sub

    Private Sub cOpen_XpSB_4()
        Me.Btn_Buy_XpSB_2.Visible = False
        Me.Lbl_2_XpSB_2.Visible = False
        XpSB_4.Location = New Point(1, 1)
        XpSB_4.Size = New Size(439, 404)
        XpSB_4.Dock = DockStyle.Fill
        XpSB_4.DockPadding.Top = 48
        Lbl_About.Location = New Point(8, 120)
        Lbl_About.Size = New Size(176, 80)

        SkinLanguage_XpSB_4()

        XpSB_4.Visible = True
        cSkin_Panel = "XpSB_4"
        cOldPanel = "XpSB_4"

    End Sub

    ''' <summary>
    ''' Uses ids 600 to 602 and back-button text 203. The long text comes from TxPrivateTrial, built
    ''' at load, rather than a fresh resource lookup.
    ''' </summary>
    Private Sub SkinLanguage_XpSB_3()
        Me.XpSB_3.HeaderText = ptResStr(600)
        Me.Lbl_About_Act.Text = ptResStr(601)
        Me.Lbl_About.Text = ptResStr(602)
        Me.Btn_GoBack_XpSB_3.Text = ptResStr(203)

        Me.Tx_2_XpSB_3.Text = TxPrivateTrial
        Me.Lbl_2_XpSB_2.Text = ptResStr(205)
        Me.Lbl_1_XpSB_2.Text = ptResStr(202)
    End Sub

    ''' <summary>
    ''' Uses ids 700 to 702 and back-button text 203. The long text comes from TxHelpTrial, built at
    ''' load.
    ''' </summary>
    Private Sub SkinLanguage_XpSB_4()
        Me.XpSB_4.HeaderText = ptResStr(700)
        Me.Lbl_About_Act.Text = ptResStr(701)
        Me.Lbl_About.Text = ptResStr(702)
        Me.Btn_GoBack_XpSB_4.Text = ptResStr(203)

        Me.Tx_1_XpSB_4.Text = TxHelpTrial
        Me.Lbl_2_XpSB_2.Text = ptResStr(205)
        Me.Lbl_1_XpSB_2.Text = ptResStr(202)
    End Sub


    ''' <summary>
    ''' Each parked panel is hidden, shrunk to 10x10 and undocked at its own spot on y 384. The x
    ''' positions are 16, 32, 52 and 72 for panels 1 to 4, so the parked panels do not overlap.
    ''' </summary>
    Private Sub cClode_XpSB_4()
        XpSB_4.Visible = False
        XpSB_4.Location = New Point(72, 384)
        XpSB_4.Size = New System.Drawing.Size(10, 10)
        XpSB_4.Dock = DockStyle.None
    End Sub
    Private Sub cClode_XpSB_3()
        XpSB_3.Visible = False
        XpSB_3.Location = New Point(52, 384)
        XpSB_3.Size = New System.Drawing.Size(10, 10)
        XpSB_3.Dock = DockStyle.None
    End Sub
    Private Sub cClode_XpSB_1()
        XpSB_1.Visible = False
        XpSB_1.Location = New Point(16, 384)
        XpSB_1.Size = New System.Drawing.Size(10, 10)
        XpSB_1.Dock = DockStyle.None
    End Sub

    Private Sub cClode_XpSB_2()

        XpSB_2.Visible = False
        XpSB_2.Location = New Point(32, 384)
        XpSB_2.Size = New System.Drawing.Size(10, 10)
        XpSB_2.Dock = DockStyle.None
    End Sub
#End Region
#Region " Window - Funktionen Sub "
    ''' <summary>
    ''' Loads string cNo from this assembly's quickhelp.ptresource set. A blank result shows an
    ''' error message, clears cSkinColorBack, closes the form and returns Nothing. Any runtime
    ''' error, such as a missing resource set, jumps to the handler and returns the text Error.
    ''' </summary>
    Private Function ptResStr(ByVal cNo As Integer) As String
        On Error GoTo Err_cMakeResLog
        Dim rm As System.Resources.ResourceManager
        Dim asy As System.Reflection.Assembly
        Dim NL_String As String
        asy = System.Reflection.Assembly.GetAssembly(GetType(FrmSkinSettings))
        rm = New System.Resources.ResourceManager("quickhelp.ptresource", asy)
        Select Case Select_Language
            Case CDe
                ' Builds the key by text concatenation, so for CDe ptResStr(106) reads key 1106.
                ' Other languages read key 106 unchanged.
                NL_String = "1" & cNo
            Case Else
                NL_String = cNo
        End Select

        Dim ResText As String = rm.GetString(NL_String)
        ' A missing key gives Nothing, which Trim turns into an empty string, so it takes the
        ' error branch too.
        If Trim(ResText) <> "" Then
            ptResStr = ResText
        Else
            XpMsgInfo("Fotal Error", "Code 1100")
            cSkinColorBack = False
            Me.Close()
        End If

Err_cPrintFindRes:
        ' Keeps the normal path from falling through into the error handler below.
        Exit Function
Err_cMakeResLog:
        ptResStr = "Error"

    End Function
    ''' <summary>
    ''' Follows the same pattern as ptResStr, but picks quickhelp.detrial or quickhelp.entrial by
    ''' language and uses cNo as the key unchanged. For a missing key, GetString returns Nothing and
    ''' ToString raises an error, so the result is an empty string and no message is shown.
    ''' </summary>
    Private Function ResDeTrial(ByVal cNo As Integer) As String
        On Error GoTo Err_cMakeResLogDeTrial
        Dim asy As System.Reflection.Assembly
        Dim DeTrialWahl As String
        asy = System.Reflection.Assembly.GetAssembly(GetType(FrmSkinSettings))
        Select Case Select_Language
            Case CDe
                DeTrialWahl = "quickhelp.detrial"
            Case Else
                DeTrialWahl = "quickhelp.entrial"
        End Select
        Dim rmDeTrial As New System.Resources.ResourceManager(DeTrialWahl, asy)

        Dim TxDeTrial As String = rmDeTrial.GetString(cNo).ToString()
        If Trim(TxDeTrial) <> "" Then
            ResDeTrial = TxDeTrial
        Else

            XpMsgInfo("Fotal Error", "Code 1100")
            cSkinColorBack = False
            Me.Close()
        End If
Err_cPrintFindResDeTrial:
        Exit Function
Err_cMakeResLogDeTrial:
        ResDeTrial = ""
    End Function

    ''' <summary>
    ''' Builds both trial texts by joining numbered resource lines with vbCrLf, and each
    ''' hundred-group ends in a blank line. The id lists differ by language: the help text uses 100
    ''' to 106 and 200 to 206 for CDe, but 100 to 105 and 200 to 207 otherwise. Adding a line to one
    ''' resource set needs its id added to the matching list here. A missing id becomes an empty
    ''' line.
    ''' </summary>
    Private Sub MakeTxTrial()
        Select Case Select_Language
            Case CDe
                Me.TxHelpTrial = ResDeTrial(100) & vbCrLf & ResDeTrial(101) & vbCrLf & ResDeTrial(102) & vbCrLf & ResDeTrial(103) & vbCrLf & ResDeTrial(104) & vbCrLf & ResDeTrial(105) & vbCrLf & ResDeTrial(106) & vbCrLf & vbCrLf & ResDeTrial(200) & vbCrLf & ResDeTrial(201) & vbCrLf & ResDeTrial(202) & vbCrLf & ResDeTrial(203) & vbCrLf & ResDeTrial(204) & vbCrLf & ResDeTrial(205) & vbCrLf & ResDeTrial(206) & vbCrLf & vbCrLf
                Me.TxPrivateTrial = ResDeTrial(400) & vbCrLf & ResDeTrial(401) & vbCrLf & ResDeTrial(402) & vbCrLf & ResDeTrial(403) & vbCrLf & ResDeTrial(404) & vbCrLf & vbCrLf & ResDeTrial(500) & vbCrLf & ResDeTrial(501) & vbCrLf & ResDeTrial(502) & vbCrLf & ResDeTrial(503) & vbCrLf & ResDeTrial(504) & vbCrLf & ResDeTrial(505) & vbCrLf & ResDeTrial(506) & vbCrLf & ResDeTrial(507) & vbCrLf & ResDeTrial(508) & vbCrLf & ResDeTrial(509) & vbCrLf & ResDeTrial(510) & vbCrLf & vbCrLf & ResDeTrial(600) & vbCrLf & ResDeTrial(601) & vbCrLf & ResDeTrial(602) & vbCrLf & ResDeTrial(603) & vbCrLf & ResDeTrial(604) & vbCrLf & ResDeTrial(605) & vbCrLf & vbCrLf & ResDeTrial(700) & vbCrLf & ResDeTrial(701) & vbCrLf & ResDeTrial(702) & vbCrLf & ResDeTrial(703) & vbCrLf & ResDeTrial(704) & vbCrLf & ResDeTrial(705) & vbCrLf & ResDeTrial(706) & vbCrLf & ResDeTrial(707) & vbCrLf & ResDeTrial(708) & vbCrLf & vbCrLf & ResDeTrial(800) & vbCrLf & ResDeTrial(801) & vbCrLf & vbCrLf & ResDeTrial(900) & vbCrLf & ResDeTrial(901) & vbCrLf & ResDeTrial(902) & vbCrLf & ResDeTrial(903) & vbCrLf & ResDeTrial(904) & vbCrLf & vbCrLf
            Case Else
                Me.TxHelpTrial = ResDeTrial(100) & vbCrLf & ResDeTrial(101) & vbCrLf & ResDeTrial(102) & vbCrLf & ResDeTrial(103) & vbCrLf & ResDeTrial(104) & vbCrLf & ResDeTrial(105) & vbCrLf & vbCrLf & ResDeTrial(200) & vbCrLf & ResDeTrial(201) & vbCrLf & ResDeTrial(202) & vbCrLf & ResDeTrial(203) & vbCrLf & ResDeTrial(204) & vbCrLf & ResDeTrial(205) & vbCrLf & ResDeTrial(206) & vbCrLf & ResDeTrial(207) & vbCrLf & vbCrLf
                Me.TxPrivateTrial = ResDeTrial(400) & vbCrLf & ResDeTrial(401) & vbCrLf & ResDeTrial(402) & vbCrLf & ResDeTrial(403) & vbCrLf & vbCrLf & ResDeTrial(500) & vbCrLf & ResDeTrial(501) & vbCrLf & ResDeTrial(502) & vbCrLf & ResDeTrial(503) & vbCrLf & ResDeTrial(504) & vbCrLf & ResDeTrial(505) & vbCrLf & ResDeTrial(506) & vbCrLf & ResDeTrial(507) & vbCrLf & ResDeTrial(508) & vbCrLf & ResDeTrial(509) & vbCrLf & vbCrLf & ResDeTrial(600) & vbCrLf & ResDeTrial(601) & vbCrLf & ResDeTrial(602) & vbCrLf & ResDeTrial(603) & vbCrLf & ResDeTrial(604) & vbCrLf & vbCrLf & ResDeTrial(700) & vbCrLf & ResDeTrial(701) & vbCrLf & ResDeTrial(702) & vbCrLf & ResDeTrial(703) & vbCrLf & ResDeTrial(704) & vbCrLf & ResDeTrial(705) & vbCrLf & ResDeTrial(706) & vbCrLf & ResDeTrial(707) & vbCrLf & vbCrLf & ResDeTrial(800) & vbCrLf & ResDeTrial(801) & vbCrLf & vbCrLf & ResDeTrial(900) & vbCrLf & ResDeTrial(901) & vbCrLf & ResDeTrial(902) & vbCrLf & ResDeTrial(903) & vbCrLf & ResDeTrial(904) & vbCrLf & vbCrLf
        End Select
    End Sub
#End Region
#Region " Window - Calling Button and open and Close XpSB "

    ''' <summary>
    ''' Options 1 and 2 both move to page 2. Option 3 closes the dialog with cWinPanelPosX set.
    ''' cSkinColorBack becomes True when cWinPBoxPos was set at load; otherwise it follows
    ''' SkinColor.cSetVisalMenu.
    ''' </summary>
    Private Sub Btn_Continue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Continue.Click
        Select Case cSkinWahl
            Case 1
                cActivePanel()
                cOpen_XpSB_2()
                SkinLanguage_XpSB_2()
            Case 2
                cActivePanel()
                cOpen_XpSB_2()
                SkinLanguage_XpSB_2()
            Case 3
                If cWinPBoxPos = False Then
                    If SkinColor.cSetVisalMenu = True Then
                        cSkinColorBack = True
                        cWinPanelPosX = True
                    Else
                        cSkinColorBack = False
                        cWinPanelPosX = True
                    End If
                    Me.Close()
                Else
                    cSkinColorBack = True
                    cWinPanelPosX = True
                    Me.Close()
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Opens cXpScreen_Cat in a visible Internet Explorer instance through the SHDocVw automation
    ''' object, and each language branch picks that same address. Any exception, for example if the
    ''' object cannot be created, is caught and ignored, so the click then does nothing.
    ''' </summary>
    Private Sub Btn_Buy_XpSB_2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Btn_Buy_XpSB_2.Click
        Try
            Dim InternetExplorer As New SHDocVw.InternetExplorer
            Dim cWebPath As String
            Select Case Select_Language
                Case CDe
                    cWebPath = cXpScreen_Cat
                Case CUs
                    cWebPath = cXpScreen_Cat
                Case Else
                    cWebPath = cXpScreen_Cat
            End Select
            InternetExplorer.Visible = True
            InternetExplorer.Navigate(cWebPath)
        Catch eException As Exception
        End Try

    End Sub

    ''' <summary>
    ''' These handlers do not test Checked, so each runs both when its button is checked and when it
    ''' is unchecked. cSkinWahl keeps whichever number was written last.
    ''' </summary>
    Private Sub RD_Skin_Select_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RD_Skin_Select_1.CheckedChanged
        cSkinWahl = 1
    End Sub

    Private Sub RD_Skin_Select_2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RD_Skin_Select_2.CheckedChanged
        cSkinWahl = 2
    End Sub

    Private Sub RD_Skin_Select_3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RD_Skin_Select_3.CheckedChanged
        cSkinWahl = 3
    End Sub

    ''' <summary>
    ''' Enables page 2's Continue only when all four boxes are non-blank and exactly five characters
    ''' long, and disables it otherwise. TextLength counts spaces. Five spaces pass the length test
    ''' but fail the Trim test, while " ab c" passes both.
    ''' </summary>
    Private Sub cValidTx()
        If Trim(Me.Tx_1_XpSB_2.Text) <> "" Then
            If Me.Tx_1_XpSB_2.TextLength = 5 Then
                If Trim(Me.Tx_2_XpSB_2.Text) <> "" Then
                    If Me.Tx_2_XpSB_2.TextLength = 5 Then
                        If Trim(Me.Tx_3_XpSB_2.Text) <> "" Then
                            If Me.Tx_3_XpSB_2.TextLength = 5 Then
                                If Trim(Me.Tx_4_XpSB_2.Text) <> "" Then
                                    If Me.Tx_4_XpSB_2.TextLength = 5 Then
                                        Me.Btn_Continue_XpSB_2.Enabled = True
                                    Else
                                        Me.Btn_Continue_XpSB_2.Enabled = False
                                    End If
                                Else
                                    Me.Btn_Continue_XpSB_2.Enabled = False
                                End If
                            Else
                                Me.Btn_Continue_XpSB_2.Enabled = False
                            End If
                        Else
                            Me.Btn_Continue_XpSB_2.Enabled = False
                        End If
                    Else
                        Me.Btn_Continue_XpSB_2.Enabled = False
                    End If
                Else
                    Me.Btn_Continue_XpSB_2.Enabled = False
                End If
            Else
                Me.Btn_Continue_XpSB_2.Enabled = False
            End If
        Else
            Me.Btn_Continue_XpSB_2.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Each of the four boxes reruns the full check on every edit, so the button state always
    ''' reflects all four boxes.
    ''' </summary>
    Private Sub Tx_1_XpSB_2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tx_1_XpSB_2.TextChanged
        Call cValidTx()
    End Sub

    Private Sub Tx_2_XpSB_2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tx_2_XpSB_2.TextChanged
        Call cValidTx()
    End Sub

    Private Sub Tx_3_XpSB_2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tx_3_XpSB_2.TextChanged
        Call cValidTx()
    End Sub

    Private Sub Tx_4_XpSB_2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tx_4_XpSB_2.TextChanged
        Call cValidTx()
    End Sub

    ''' <summary>
    ''' cActivePanel must run first, while cSkin_Panel still names page 2.
    ''' </summary>
    Private Sub Btn_Back_XpSB_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Back_XpSB_2.Click

        cActivePanel()
        cOpen_XpSB_1()
        SkinLanguage_XpSB_1()
    End Sub

#End Region

    ''' <summary>
    ''' Passes the four trimmed entries to SkinColor.cMenuBarToColor, and builds a second value with
    ''' SkinColor.cFreeMemory from cVisuaStyle, cPx, cPy, cPj and cPv. Funktionen.GetColorToBack
    ''' must then accept the pair, and SkinColor.cSetToPosWin must accept the first result.
    ''' </summary>
    Private Sub Btn_Continue_XpSB_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Continue_XpSB_2.Click
        Dim LbOrginalColor, NewRGBColorString, Temptext As String

        LbOrginalColor = SkinColor.cMenuBarToColor(Trim(Tx_1_XpSB_2.Text), Trim(Tx_2_XpSB_2.Text), Trim(Tx_3_XpSB_2.Text), Trim(Tx_4_XpSB_2.Text))
        NewRGBColorString = SkinColor.cFreeMemory(cVisuaStyle, cPx, cPy, cPj, cPv)

        ' On success it shows messages 501 to 503, clears cWinPanelPosX, sets cSkinColorBack and
        ' closes. If the first check fails it shows message 500; if the second fails, message 504.
        ' Both failures keep the entries and return focus to the first box.
        If Funktionen.GetColorToBack(NewRGBColorString, LbOrginalColor) = True Then
            If SkinColor.cSetToPosWin(LbOrginalColor) = True Then
                Temptext = ptResStr(501) & vbLf & vbCr & ptResStr(502) & vbLf & vbCr & ptResStr(503)
                XpMsgInfo(Temptext, "")
                cWinPanelPosX = False
                cSkinColorBack = True
                Me.Close()
            Else
                XpMsgInfo(ptResStr(504), "")
                Me.Tx_1_XpSB_2.Focus()
            End If
        Else
            XpMsgInfo(ptResStr(500), "")
            Me.Tx_1_XpSB_2.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Joins help ids 300 to 304 and shows them in one message box without changing pages.
    ''' </summary>
    Private Sub Lbl_1_XpSB_2_LinkClicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles Lbl_1_XpSB_2.LinkClicked
        Dim HelpTxt As String
        HelpTxt = ptResStr(300) & vbLf & vbCr & ptResStr(301) & vbLf & vbCr & ptResStr(302) & vbLf & vbCr & ptResStr(303) & vbLf & vbCr & ptResStr(304) & vbLf & vbCr
        XpMsgInfo(HelpTxt, "")

    End Sub

    ''' <summary>
    ''' Opens page 3, whose text is TxPrivateTrial.
    ''' </summary>
    Private Sub Lbl_PriPolicy_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lbl_PriPolicy.LinkClicked

        cActivePanel()
        cOpen_XpSB_3()
        SkinLanguage_XpSB_3()

    End Sub

    ''' <summary>
    ''' Pages 3 and 4 each return to page 1 the same way, parking themselves first.
    ''' </summary>
    Private Sub Btn_GoBack_XpSB_3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_GoBack_XpSB_3.Click
        cActivePanel()
        cOpen_XpSB_1()
        SkinLanguage_XpSB_1()
    End Sub

    Private Sub Btn_GoBack_XpSB_4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_GoBack_XpSB_4.Click
        cActivePanel()
        cOpen_XpSB_1()
        SkinLanguage_XpSB_1()
    End Sub

    ''' <summary>
    ''' Opens page 4, whose text is TxHelpTrial.
    ''' </summary>
    Private Sub Lbl_ActHelp_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lbl_ActHelp.LinkClicked
        cActivePanel()
        cOpen_XpSB_4()
        SkinLanguage_XpSB_4()

    End Sub


End Class
