' Runs the main authoring window. On load it reads the saved style, sets the language, loads the
' projects, may restart the executable after writing a manifest, starts a status-bar clock and
' paints the chosen colour theme. Form-level state connects the handlers: Select_Language,
' vStyleColor, Aktuel_Style, Project_Activ_Page and Project_Modus. The menu handlers change that
' state and re-apply texts or themes. The exit menu and the Closing handler read it to refuse
' leaving while project data is being edited or a project is open. Many hover handlers write
' localized hints into the first status-bar pane.
Imports TD.SandBar
Imports System.IO
Imports System.Drawing.Color
Imports System.Drawing.Text
Imports System.Drawing.Drawing2D

Partial Public Class FrmAuthor
    Inherits System.Windows.Forms.Form

    '-----------------------------------------------------------------------------------
    '   Form Load
    '-----------------------------------------------------------------------------------
    Private Sub FrmAuthor_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' One helper instance serves two steps below: the manifest check and the flat-style pass
        ' over all controls.
        Dim _XpCreate As XpStyles.Create = New XpStyles.Create()
        ' The stored style settings are read before anything further down applies colours or
        ' themes.
        ReadStyleIni()

        ' Die Bearbeitungen ausgeschaltet da einige Prpoerties es zulassen
        vZEdit = False

        ' The fixed starting size is what the Normal branch of MySize is built around (panel
        ' heights 234 and 278).
        Me.Size = New Size(909, 636)

        ' Faster delay( Form = ohne Animation)
        Me.SuspendLayout()

        ' ToolTip anlegen
        ToolTip.SetToolTip(XpProjekte, "Titel")
        tp.CustomBalloon(ToolTip, "QuickHelp", 0)

        ' Projektmappe Einstellung
        PtBasisIni()

        ' Update Manifest and restart
        If _XpCreate.WriteManifestIfMissing(Application.ExecutablePath) Then
            ' A new process of the same executable is started, and End then stops this one at
            ' once, so none of the following load steps run here. Only the restarted instance,
            ' which finds the manifest already present, goes on to build the window.
            Process.Start(Application.ExecutablePath)
            End
        End If

        ' Aktuelles Datum und Zeit ist im Statusbar
        StBarP3.Text = Anz_Date() & "  "
        ' Passing True enables the timer, so the status-bar clock starts ticking every 100 ms from
        ' here on.
        session_time(True)

        ' Farben und Rounded Controls Buttons verändern 
        _XpCreate.SetControlsToFlatStyle(New Control(), Me, False)

        ' Farben setzen bei Maus überfahren.
        FrmSetStyle(Aktuel_Style)

        ' Changes affect the display immediately
        Application.DoEvents()

        ' allows the form to resume laying out logic.
        Me.ResumeLayout()

        ' Splash Screen and Cursor ToSplit
        If cWinPanelPosX = True And cProAnzWin <> 2 Then
            ' The Closing handler checks this same condition and lets the form close without
            ' asking the exit question.
            Me.Close()
        End If

    End Sub

    '-----------------------------------------------------------------------------------
    '   Form Resize
    '-----------------------------------------------------------------------------------
    Private Sub FrmAuthor_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Every resize, including a change of WindowState, recomputes the two panel heights.
        MySize()
    End Sub
    Private Sub MySize()
        ' The state is matched by its enum name as text, so only these three names are handled.
        Select Case WindowState.ToString()
            Case "Normal"
                ' Normal and Minimized both reset the panels to their fixed heights.
                XpProjekte.Height = 234
                XpProjektInhalt.Height = 278
            Case "Maximized"
                ' Add Height of Form and calculate width of the panels
                Dim HeightOfForm As Integer = ClientSize.Height
                Dim WidthOfForm As Integer = ClientSize.Width
                ' The extra space is the client height beyond 602 pixels. For example, a client
                ' height of 1002 gives 400 spare pixels.
                Dim HeightOf As Integer = HeightOfForm - 602

                Dim Hei1 As Integer = XpProjekte.Height
                Dim Hei2 As Integer = XpProjektInhalt.Height

                Dim HeightOfXpProject As Integer
                Dim HeightOfXpProjektInhalt As Integer
                ' Without spare space both extras stay 0 and the heights are left unchanged.
                ' Otherwise a third goes to the project list and twice that to the content list:
                ' 400/3 rounds to 133, so the content list gets 266. CInt rounds half to even.
                If HeightOf > 0 Then
                    HeightOfXpProject = CInt(HeightOf / 3)
                    HeightOfXpProjektInhalt = HeightOfXpProject * 2
                End If
                ' The extra is added to whatever height the panel has when the event fires, not to
                ' a fixed base.
                Dim HeightOfPanelProject As Integer = Hei1 + HeightOfXpProject
                Dim HeightOfPanelProjInhalt As Integer = Hei2 + HeightOfXpProjektInhalt

                XpProjekte.Height = HeightOfPanelProject
                XpProjektInhalt.Height = HeightOfPanelProjInhalt

            Case "Minimized"
                XpProjekte.Height = 234
                XpProjektInhalt.Height = 278
        End Select

    End Sub

    '-----------------------------------------------------------------------------------
    '   Projektmappe Einstellung
    '-----------------------------------------------------------------------------------
    Private Sub PtBasisIni()
        ' Texts are applied for the current Select_Language, then the projects are read and every
        ' toolbar object is closed.
        XpLanguage(Select_Language)

        ' Projekte einlesen
        LoadProjectFromFile()

        ' Schliesst alle Toolbar Objekte
        ToolBarClose()

    End Sub
    '-----------------------------------------------------------------------------------
    '   Internationalisierung aller Controls
    '-----------------------------------------------------------------------------------
    Private Sub MnuLanguage()
        ' Each caption comes from ResString by a numeric key in the selected language. Changing
        ' the language means running these assignments again.
        Mnu_Datei.Text = ResString("100", Select_Language)
        Mnu_Update.Text = ResString("105", Select_Language)
        Mnu_Exit.Text = ResString("106", Select_Language)

        Mnu_Language.Text = ResString("300", Select_Language)
        Mnu_German.Text = ResString("301", Select_Language)
        Mnu_Engl.Text = ResString("302", Select_Language)
        Mnu_France.Text = ResString("303", Select_Language)
        Mnu_Span.Text = ResString("304", Select_Language)

        Mnu_Info.Text = ResString("504", Select_Language)
        Mnu_Help.Text = ResString("400", Select_Language)
        Mnu_Reg.Text = ResString("402", Select_Language)
        Mnu_About.Text = ResString("403", Select_Language)

        ' Pop up Menü Icon Links  Liste
        MnuCon_Icon_Select.Text = ResString("9538", Select_Language)
        MnuCon_Icon_Delete.Text = ResString("9539", Select_Language)
        MnuCon_Side_Select.Text = ResString("9540", Select_Language)

        ' Pop up Menü Projekte  Liste
        MnuCon_ProjectOpen.Text = ResString("9541", Select_Language)
        MnuCon_ProjectClose.Text = ResString("9542", Select_Language)
        MnuCon_Projectproperty.Text = ResString("9543", Select_Language)

        ' Pop up Menü Project_Inhalt  Liste
        MnuCon_Edit.Text = ResString("9613", Select_Language)
        MnuCon_Side.Text = ResString("9614", Select_Language)
        MnuCon_SideDel.Text = ResString("9615", Select_Language)

        '---------------------------------------------------------------------------------
        '  Layout
        '---------------------------------------------------------------------------------
        Mnu_Layout_PicLoad.Text = ResString("1000", Select_Language)
        Mnu_Layout_PicDel.Text = ResString("1001", Select_Language)
        Mnu_Layout_Color_Select.Text = ResString("575", Select_Language)

        ' Liste Projektmappe 
        Btn_ProjektDel.Text = ResString("550", Select_Language)
        Btn_ProjektDel.ToolTipText = ResString("919", Select_Language)
        Btn_NewProjekt.Text = ResString("551", Select_Language)
        Btn_NewProjekt.ToolTipText = ResString("920", Select_Language)

        Btn_LayoutWahl.Text = ResString("552", Select_Language)
        Btn_LayoutWahl.ToolTipText = ResString("921", Select_Language)

        ' Liste für Help 
        Mnu_Layout_Help_1.Text = ResString("561", Select_Language)
        Mnu_Layout_Help_2.Text = ResString("562", Select_Language)

        Btn_Uebernehmen.Text = ResString("1005", Select_Language)
        Btn_Uebernehmen.ToolTipText = ResString("922", Select_Language)

        Btn_Bearbeiten.Text = ResString("1007", Select_Language)
        Btn_Bearbeiten.ToolTipText = ResString("923", Select_Language)

        Btn_Save.Text = ResString("1009", Select_Language)
        Btn_Save.ToolTipText = ResString("924", Select_Language)

        Btn_Verwerfen.Text = ResString("1042", Select_Language)
        Btn_Verwerfen.ToolTipText = ResString("925", Select_Language)

        Btn_Delete.Text = ResString("1011", Select_Language)
        Btn_Delete.ToolTipText = ResString("926", Select_Language)

        Btn_Create.Text = ResString("908", Select_Language)
        Btn_Create.ToolTipText = ResString("927", Select_Language)

        Btn_Cancel.Text = ResString("928", Select_Language)
        Btn_Cancel.ToolTipText = ResString("929", Select_Language)

        Btn_eBook.Text = ResString("931", Select_Language)
        Btn_eBook.ToolTipText = ResString("930", Select_Language)

        Btn_eBook_Web.Text = ResString("945", Select_Language)
        Btn_eBook_Web.ToolTipText = ResString("946", Select_Language)

        Mnu_Style.Text = ResString("610", Select_Language)
        Mnu_Style_Blue.Text = ResString("611", Select_Language)
        Mnu_Style_Olive.Text = ResString("612", Select_Language)
        Mnu_Style_Silver.Text = ResString("613", Select_Language)


    End Sub
    '-----------------------------------------------------------------------------------
    '   Internationalisierung aller Controls
    '-----------------------------------------------------------------------------------
    Private Sub ProjectmappeLanguage()
        ' Projekmappe
        XpProjekte.HeaderText = ResString("913", Select_Language)
        ' The panel header and its tooltip come from different keys, 913 and 915.
        ToolTip.SetToolTip(XpProjekte, ResString("915", Select_Language))
    End Sub

    '-----------------------------------------------------------------------------------
    '   Internationalisierung aller Controls
    '-----------------------------------------------------------------------------------
    Private Sub ProjectInhaltLanguage()
        ' Projekmappe
        XpProjektInhalt.HeaderText = ResString("914", Select_Language)
        ' Same pattern for the content panel, using keys 914 and 9556.
        ToolTip.SetToolTip(XpProjektInhalt, ResString("9556", Select_Language))

    End Sub

    '-----------------------------------------------------------------------------------
    '   Farben der rounded Buttons werden gesetzt(MouseEnter, MouseLeave) 
    '-----------------------------------------------------------------------------------
    Private Sub FrmSetStyle(ByVal setMyStyle)
        ' Farben setzen bei Maus überfahren( Aufruf nur modul frm_info !!!)
        SetThemeMain(Me, setMyStyle)

        ' Toolbar und DropdownMenüfarben setzen für Properties Fenster
        Dim MyColor1 As Office2003Renderer.Office2003ColorScheme = CType([Enum].Parse(GetType(Office2003Renderer.Office2003ColorScheme), vStyleColor), Office2003Renderer.Office2003ColorScheme)
        ' vStyleColor must hold the exact name of an Office2003ColorScheme member. Enum.Parse
        ' throws for any other text, and DirectCast throws if the renderer is not an
        ' Office2003Renderer.
        DirectCast(SandBarManager.Renderer, Office2003Renderer).ColorScheme = MyColor1

        ' Only the toolbar of the page that is active right now is recoloured: ToolBarVzPanel for
        ' XpPanelVz and TB_Help_2 for XpLayout_Help_2. Any other page name, or an empty one,
        ' leaves those toolbars as they were.
        Select Case Project_Activ_Page
            Case "XpPanelVz"
                Dim MyColor2 As Office2003Renderer.Office2003ColorScheme = CType([Enum].Parse(GetType(Office2003Renderer.Office2003ColorScheme), vStyleColor), Office2003Renderer.Office2003ColorScheme)
                DirectCast(ToolBarVzPanel.Renderer, Office2003Renderer).ColorScheme = MyColor2
            Case "XpLayout_Help_2"
                Dim MyColor3 As Office2003Renderer.Office2003ColorScheme = CType([Enum].Parse(GetType(Office2003Renderer.Office2003ColorScheme), vStyleColor), Office2003Renderer.Office2003ColorScheme)
                DirectCast(TB_Help_2.Renderer, Office2003Renderer).ColorScheme = MyColor3
        End Select


    End Sub

    ''' <summary>
    ''' Walks the whole control tree depth-first from ctrl, setting the theme on every control that
    ''' implements IThemed. Children are visited even when their parent does not implement it, so
    ''' nested panels are reached as well.
    ''' </summary>
    Private Sub SetThemeMain(ByVal ctrl As Control, ByVal theme As ptxp1102.ThemeStyle)
        If TypeOf ctrl Is ptxp1102.IThemed Then
            DirectCast(ctrl, ptxp1102.IThemed).Theme = theme
        End If

        Dim c As Control
        For Each c In ctrl.Controls
            SetThemeMain(c, theme)
        Next
    End Sub
    '-----------------------------------------------------------------------------------
    '   Farbschema wählen
    '-----------------------------------------------------------------------------------
    Private Sub Mnu_Style_Blue_Activate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Mnu_Style_Blue.Activate
        ' vStyleColor is set first because FrmSetStyle parses it. Aktuel_Style keeps the choice
        ' for later calls, and SaveStyleIni stores it for the next start.
        vStyleColor = "LunaBlue"
        Aktuel_Style = style_1
        FrmSetStyle(Aktuel_Style)
        SaveStyleIni(style_1)
    End Sub
    Private Sub Mnu_Style_Olive_Activate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Mnu_Style_Olive.Activate
        ' Same sequence for the olive scheme, pairing LunaOlive with style_2.
        vStyleColor = "LunaOlive"
        Aktuel_Style = style_2
        FrmSetStyle(Aktuel_Style)
        SaveStyleIni(style_2)
    End Sub
    Private Sub Mnu_Style_Silver_Activate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Mnu_Style_Silver.Activate
        ' Same sequence for the silver scheme, pairing LunaSilver with style_3.
        vStyleColor = "LunaSilver"
        Aktuel_Style = style_3
        FrmSetStyle(Aktuel_Style)
        SaveStyleIni(style_3)
    End Sub

    '--------------------------------------------------------------------- zeit unt datum
    ' Schaltet den Zeitgeber ein oder aus (äussere Funktion)
    Private Function session_time(ByVal aaction As Boolean)

        ' Zeitintervalle
        ' Elapsed ist Bestandteil der Klasse Timer
        ' Da es sich hierbei um einen Delegaten handelt, wird statt dem Funktionsnamen
        ' ein Funktionsverweis benötigt, der mit dem Schlüsselwort AddHandler bekannt
        ' gegeben wird.
        AddHandler aTimer.Elapsed, AddressOf Me.OnTimer
        ' Elapsed then runs on this window's thread, which alone may write the status bar.
        aTimer.SynchronizingObject = Me

        ' Festlegung des Intervalls
        aTimer.Interval = 100

        ' Freigabe des Intervalls
        aTimer.Enabled = aaction
    End Function

    ' Diese Ereignisprozedur bestimmt was bei Ablauf des Intervalls passiert
    Private Sub OnTimer(ByVal source As Object, ByVal e As System.Timers.ElapsedEventArgs)
        ' TimeString gives the current time of day as text. It is trimmed before being shown in
        ' the second status pane.
        Dim Clock As String = ""
        ' Holen der Zeitinformation
        Clock = TimeString
        ' timestart is filled only while it is blank, so it keeps the time of the first tick and
        ' later ticks leave it alone. Trim and Len treat Nothing as length 0.
        If Len(Trim(timestart)) = 0 Then timestart = TimeString
        ' Ausgabe der Zeit
        StBarP2.Text = Trim(Clock)
    End Sub

    '-----------------------------------------------------------------------------------
    '   Ausloese Help Element
    '-----------------------------------------------------------------------------------
    Private Sub Mnu_Help_Activate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Mnu_Help.Activate
        ' dc_help is called with no arguments.
        dc_help()
    End Sub


    '-----------------------------------------------------------------------------------
    '   Ausloese About Element
    '-----------------------------------------------------------------------------------
    Private Sub Mnu_About_Activate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Mnu_About.Activate
        ' The About window is modal, and it is disposed as soon as it closes because ShowDialog
        ' does not free it.
        Dim Frm_Info As New FrmAbout
        Frm_Info.ShowDialog()
        Frm_Info.Dispose()
    End Sub

    '-----------------------------------------------------------------------------------
    '   Ausloese Beenden Programmende 
    '-----------------------------------------------------------------------------------
    ''' <summary>
    ''' The current month: the New-Year offer shows in December (12) and January (1).
    ''' </summary>
    Private Function CMenuItemGreenColor() As Integer
        ' Reads the system clock on each call and returns a value from 1 to 12.
        Return Now.Month
    End Function

    Private Sub Mnu_Exit_Activate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Mnu_Exit.Activate
        Dim Exit_Anwort As Integer

        ' Holy Easter Egg
        If cWinPanelPosX = True Then
            ' Under this condition the modal FrmHoly window is shown with this form as owner,
            ' before any of the exit checks below.
            If CMenuItemGreenColor() = 12 Or CMenuItemGreenColor() = 1 Then
                Dim _Neu As New FrmHoly
                _Neu.ShowDialog(Me)
            End If
        End If

        Exit_Anwort = 0

        ' Page XpProjectDat with Project_Modus 2 marks project data being edited. Leaving is
        ' refused with message 9779 until XpProjectDat_Close resets the mode.
        If Project_Activ_Page = "XpProjectDat" And Project_Modus = 2 Then
            XpMsgInfo(ResString("9779", Select_Language), "")
            Exit Sub
        End If

        If XpProject_Open = False Then
            ' PrgExit asks the user. A result of 1 ends the application and 2 stays. Any other
            ' value matches neither case, and the method simply returns.
            Exit_Anwort = PrgExit()
            Select Case Exit_Anwort
                Case 1
                    Application.Exit()
                Case 2
                    Exit Sub
            End Select
        Else
            ' An open project blocks leaving. Message 9760 is shown and nothing is closed.
            XpMsgInfo(ResString("9760", Select_Language), "")
            Exit Sub
        End If
    End Sub

    '-----------------------------------------------------------------------------------
    '   Ausloese Beenden mit dem Steuerelement X 
    '-----------------------------------------------------------------------------------
    Private Sub FrmAuthor_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' Any runtime error in the checks jumps to Fehler, which cancels the close so the window
        ' stays open.
        On Error GoTo Fehler
        ' The same two blocking checks as the exit menu, in the same order: editing mode first,
        ' then an open project. Here they cancel the close instead of just returning.
        If Project_Activ_Page = "XpProjectDat" And Project_Modus = 2 Then
            XpMsgInfo(ResString("9779", Select_Language), "")
            e.Cancel = True
            Exit Sub
        End If

        ' Projekt offen abfrage
        If XpProject_Open = True Then
            XpMsgInfo(ResString("9760", Select_Language), "")
            e.Cancel = True
            Exit Sub
        End If

        ' Form splash screen anzeigen.
        If cWinPanelPosX = True And cProAnzWin <> 2 Then
            ' This is the case in which FrmAuthor_Load closes the form itself, so no exit question
            ' is asked.
            e.Cancel = False
            Exit Sub
        End If

        ' The Application.Exit that follows a confirmed exit closes this form again: no second question.
        If AntMyBox = 1 Then Exit Sub
        ' A result of 1 lets the close go ahead and 2 cancels it. Any other value leaves e.Cancel
        ' as it came in.
        Dim Exit_Anwort As Integer = PrgExit()
        Select Case Exit_Anwort
            Case 1
                ' Weiter öffnen
                e.Cancel = False
            Case 2
                e.Cancel = True
                Exit Sub
        End Select
        Exit Sub

Fehler:
        ' Reached only through On Error: cancelling here keeps the window open when a check fails.
        e.Cancel = True
        Exit Sub
    End Sub

#Region "Sprache"
    '----------------------------------------------------------------------------------
    ' Titel abfragen und in Sprache einlesen
    '----------------------------------------------------------------------------------

    Private Sub Mnu_German_Activate(ByVal sender As Object, ByVal e As EventArgs) Handles Mnu_German.Activate
        ' Each language handler sets the language code and its output subfolder, then re-applies
        ' all texts through XpLanguage.
        Select_Language = CDe
        cAusgabeDir = "\de"
        XpLanguage(Select_Language)
    End Sub
    Private Sub Mnu_Engl_Activate(ByVal sender As Object, ByVal e As EventArgs) Handles Mnu_Engl.Activate
        Select_Language = CUs
        ' English writes to the \en subfolder.
        cAusgabeDir = "\en"
        XpLanguage(Select_Language)
    End Sub
    Private Sub Mnu_France_Activate(ByVal sender As Object, ByVal e As EventArgs) Handles Mnu_France.Activate
        Select_Language = CFr
        ' French writes to the \fr subfolder.
        cAusgabeDir = "\fr"
        XpLanguage(Select_Language)
    End Sub
    Private Sub Mnu_Span_Activate(ByVal sender As Object, ByVal e As EventArgs) Handles Mnu_Span.Activate
        Select_Language = CEs
        ' Spanish uses the folder name \sp as given here.
        cAusgabeDir = "\sp"
        XpLanguage(Select_Language)
    End Sub

#End Region

    '-----------------------------------------------------------------------------------
    '   Aktives Panel aufrufen 
    '-----------------------------------------------------------------------------------
    Private Sub SelectAktivPanel()
        ' Closes whichever panel Project_Activ_Page names. An empty or unknown name does nothing.
        Select Case Project_Activ_Page
            Case "XpProjectDat"
                XpProjectDat_Close()
            Case "XpPanelVz"
                XpProjectVzClose()
            Case "XpLayout_Help_1"
                Help_1_Close()
                ' The three help pages also disable Btn_Uebernehmen when they close.
                Btn_Uebernehmen.Enabled = False
            Case "XpLayout_Help_2"
                Help_2_Close()
                Btn_Uebernehmen.Enabled = False
            Case "Xp_1_Create_WebHelp"
                Help_Create_Close()
                Btn_Uebernehmen.Enabled = False
        End Select
    End Sub
    '-------------------------------------------------------------------
    '   XPGroup  XpProjectDat öffnen 
    '-------------------------------------------------------------------
    Private Sub XpProjectDat_Open()
        ' The page name is set first so that Closing, the exit menu and FrmSetStyle see this panel
        ' as active while it is shown.
        Project_Activ_Page = "XpProjectDat"
        XpProjectDat.HeaderText = ""

        ' The panel is given its full working size at the top-left corner of its container before
        ' it becomes visible.
        XpProjectDat.Size = New Drawing.Size(623, 856)
        XpProjectDat.Location = New System.Drawing.Point(2, 2)
        XpProjectDat.Visible = True
        XpProjectDat.Refresh()

        ' Removes the invalidated regions of the cursor
        Me.Refresh()
    End Sub

    '-------------------------------------------------------------------
    '   XPGroup  XpProjectDat schliessen
    '-------------------------------------------------------------------
    Private Sub XpProjectDat_Close()
        XpProjectDat.Visible = False

        ' Clearing the page name lets SelectAktivPanel and FrmSetStyle treat no panel as active.
        Project_Activ_Page = ""

        ' When hidden, the panel is undocked and shrunk to 10 by 10 at (16, 512).
        ' XpProjectDat_Open restores its size and position.
        XpProjectDat.Dock = DockStyle.None
        XpProjectDat.Size = New Drawing.Size(10, 10)
        XpProjectDat.Location = New System.Drawing.Point(16, 512)

        ' Resetting the mode to 0 removes the editing block checked by the exit menu and by
        ' FrmAuthor_Closing.
        Project_Modus = 0
    End Sub

    '-----------------------------------------------------------------------------------
    '   Buttons XPGroup XpProjectDat Enabled = false
    '-----------------------------------------------------------------------------------
    Private Sub Enabled_False_XpProjectDat()
        ' enabled from button
        TxProjectName.Enabled = False
        TxProjectDesc.Enabled = False
        TxPrgName.Enabled = False
        PicPrg.Enabled = False

        TxProjec_CompanyName.Enabled = False
        TxProjec_CompanyStreet.Enabled = False
        TxProjec_CompanyState.Enabled = False
        TxProjec_CompanyCity.Enabled = False
        TxProjec_CompanySupportPhone.Enabled = False
        TxProjec_CompanySupportEmail.Enabled = False

        TxDesc_Group_1.Enabled = False
        PicGruppe_1.Enabled = False
        TxLink_1.Enabled = False
        Pic_Link_1.Enabled = False
        TxLink_2.Enabled = False
        Pic_Link_2.Enabled = False
        TxLink_3.Enabled = False
        Pic_Link_3.Enabled = False

        TxDesc_Group_2.Enabled = False
        Pic_gruppe_2.Enabled = False
        TxDesc_Headline.Enabled = False
        Pic_HeadLine.Enabled = False

        TxFirst_Side.Enabled = False
        TxSide_Link_1.Enabled = False
        TxSide_Link_2.Enabled = False
        TxSide_Link_3.Enabled = False

        Cb_German_Select.Enabled = False
        Cb_Eng_Select.Enabled = False
        Cb_Span_Select.Enabled = False
        Cb_France_Select.Enabled = False

        Cb_Style_Select.Enabled = False
    End Sub
    '-----------------------------------------------------------------------------------
    '   Buttons XPGroup XpProjectDat Enabled = true
    '-----------------------------------------------------------------------------------
    Private Sub Enabled_True_XpProjectDat()
        ' enabled to button

        If Project_Modus = 2 Then
            TxProjectName.Enabled = False
        Else
            TxProjectName.Enabled = True
        End If
        TxProjectDesc.Enabled = True
        TxPrgName.Enabled = True

        TxProjec_CompanyName.Enabled = True
        TxProjec_CompanyStreet.Enabled = True
        TxProjec_CompanyState.Enabled = True
        TxProjec_CompanyCity.Enabled = True
        TxProjec_CompanySupportPhone.Enabled = True
        TxProjec_CompanySupportEmail.Enabled = True

        ' The remaining inputs mirror, one for one, the list in Enabled_False_XpProjectDat.
        PicPrg.Enabled = True
        TxDesc_Group_1.Enabled = True
        PicGruppe_1.Enabled = True
        TxLink_1.Enabled = True
        Pic_Link_1.Enabled = True
        TxLink_2.Enabled = True
        Pic_Link_2.Enabled = True
        TxLink_3.Enabled = True
        Pic_Link_3.Enabled = True

        TxDesc_Group_2.Enabled = True
        Pic_gruppe_2.Enabled = True
        TxDesc_Headline.Enabled = True
        Pic_HeadLine.Enabled = True

        TxFirst_Side.Enabled = True
        TxSide_Link_1.Enabled = True
        TxSide_Link_2.Enabled = True
        TxSide_Link_3.Enabled = True

        Cb_German_Select.Enabled = True
        Cb_Eng_Select.Enabled = True
        Cb_Span_Select.Enabled = True
        Cb_France_Select.Enabled = True

        Cb_Style_Select.Enabled = True
    End Sub

#Region "Statusbar-Anzeige"
    Private Sub XpBoxProject_MouseHover(ByVal sender As Object, ByVal e As EventArgs) Handles XpBoxProject.MouseHover
        ' Hovering either group box clears the first status pane, so no hint from an inner control
        ' stays visible there.
        StBarP1.Text = ""
    End Sub
    Private Sub XpBoxOutFit_MouseHover(ByVal sender As Object, ByVal e As EventArgs) Handles XpBoxOutFit.MouseHover
        StBarP1.Text = ""
    End Sub


    Private Sub LblProjectName_MouseHover(ByVal sender As Object, ByVal e As EventArgs) Handles LblProjectName.MouseHover
        ' A label and its input field share one resource key, so both show the same hint.
        StBarP1.Text = ResString("9503", Select_Language)
    End Sub
    Private Sub TxProjectName_MouseHover(ByVal sender As Object, ByVal e As EventArgs) Handles TxProjectName.MouseHover
        StBarP1.Text = ResString("9503", Select_Language)
    End Sub

    Private Sub LblProjectDesc_MouseHover(ByVal sender As Object, ByVal e As EventArgs) Handles LblProjectDesc.MouseHover
        StBarP1.Text = ResString("9508", Select_Language)
    End Sub
    Private Sub TxProjectDesc_MouseHover(ByVal sender As Object, ByVal e As EventArgs) Handles TxProjectDesc.MouseHover
        StBarP1.Text = ResString("9508", Select_Language)
    End Sub

    Private Sub LblPrgName_MouseHover(ByVal sender As Object, ByVal e As EventArgs) Handles LblPrgName.MouseHover
        StBarP1.Text = ResString("9509", Select_Language)
    End Sub
    Private Sub TxPrgName_MouseHover(ByVal sender As Object, ByVal e As EventArgs) Handles TxPrgName.MouseHover
        StBarP1.Text = ResString("9509", Select_Language)
    End Sub

    Private Sub LblPrgIcon_MouseHover(ByVal sender As Object, ByVal e As EventArgs) Handles LblPrgIcon.MouseHover
        ' Key 9510 is the shared hint for every icon label and picture box in this window.
        StBarP1.Text = ResString("9510", Select_Language)
    End Sub
    Private Sub PicPrg_MouseHover(ByVal sender As Object, ByVal e As EventArgs) Handles PicPrg.MouseHover
        StBarP1.Text = ResString("9510", Select_Language)
    End Sub

#Region "Gruppe 1"
    Private Sub LblDesc_Gruppe_1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LblDesc_Gruppe_1.MouseMove
        ' This label reacts to MouseMove instead of MouseHover, so the hint is rewritten on every
        ' mouse movement over it.
        StBarP1.Text = ResString("9512", Select_Language)
    End Sub
    Private Sub TxDesc_Group_1_MouseHover(ByVal sender As Object, ByVal e As EventArgs) Handles TxDesc_Group_1.MouseHover
        StBarP1.Text = ResString("9512", Select_Language)
    End Sub

    Private Sub LblIcon_Gruppe_1_MouseHover(ByVal sender As Object, ByVal e As EventArgs) Handles LblIcon_Gruppe_1.MouseHover
        StBarP1.Text = ResString("9510", Select_Language)
    End Sub
    Private Sub PicGruppe_1_MouseHover(ByVal sender As Object, ByVal e As EventArgs) Handles PicGruppe_1.MouseHover
        StBarP1.Text = ResString("9510", Select_Language)
    End Sub

    Private Sub Lbl_Link_1_MouseHover(ByVal sender As Object, ByVal e As EventArgs) Handles Lbl_Link_1.MouseHover
        ' Each link row has its own key: 9515, 9518 and 9521 for links 1 to 3.
        StBarP1.Text = ResString("9515", Select_Language)
    End Sub
    Private Sub TxLink_1_MouseHover(ByVal sender As Object, ByVal e As EventArgs) Handles TxLink_1.MouseHover
        StBarP1.Text = ResString("9515", Select_Language)
    End Sub

    Private Sub LblIcon_Link_1_MouseHover(ByVal sender As Object, ByVal e As EventArgs) Handles LblIcon_Link_1.MouseHover
        StBarP1.Text = ResString("9510", Select_Language)
    End Sub
    Private Sub Pic_Link_1_MouseHover(ByVal sender As Object, ByVal e As EventArgs) Handles Pic_Link_1.MouseHover
        StBarP1.Text = ResString("9510", Select_Language)
    End Sub

    Private Sub Lbl_Link_2_MouseHover(ByVal sender As Object, ByVal e As EventArgs) Handles Lbl_Link_2.MouseHover
        StBarP1.Text = ResString("9518", Select_Language)
    End Sub
    Private Sub TxLink_2_MouseHover(ByVal sender As Object, ByVal e As EventArgs) Handles TxLink_2.MouseHover
        StBarP1.Text = ResString("9518", Select_Language)
    End Sub

    Private Sub LblIcon_Link_2_MouseHover(ByVal sender As Object, ByVal e As EventArgs) Handles LblIcon_Link_2.MouseHover
        StBarP1.Text = ResString("9510", Select_Language)
    End Sub
    Private Sub Pic_Link_2_MouseHover(ByVal sender As Object, ByVal e As EventArgs) Handles Pic_Link_2.MouseHover
        StBarP1.Text = ResString("9510", Select_Language)
    End Sub

    Private Sub Lbl_Link_3_MouseHover(ByVal sender As Object, ByVal e As EventArgs) Handles Lbl_Link_3.MouseHover
        StBarP1.Text = ResString("9521", Select_Language)
    End Sub
    Private Sub TxLink_3_MouseHover(ByVal sender As Object, ByVal e As EventArgs) Handles TxLink_3.MouseHover
        StBarP1.Text = ResString("9521", Select_Language)
    End Sub

    Private Sub LblIcon_Link_3_MouseHover(ByVal sender As Object, ByVal e As EventArgs) Handles LblIcon_Link_3.MouseHover
        StBarP1.Text = ResString("9510", Select_Language)
    End Sub
    Private Sub Pic_Link_3_MouseHover(ByVal sender As Object, ByVal e As EventArgs) Handles Pic_Link_3.MouseHover
        StBarP1.Text = ResString("9510", Select_Language)
    End Sub
#End Region

#Region "Gruppe 2"
    Private Sub LblDesc_Gruppe_2_MouseHover(ByVal sender As Object, ByVal e As EventArgs) Handles LblDesc_Gruppe_2.MouseHover
        ' Group 2 uses key 9524 for its description and 9526 for the headline, each shared by the
        ' label and its field.
        StBarP1.Text = ResString("9524", Select_Language)
    End Sub
    Private Sub TxDesc_Group_2_MouseHover(ByVal sender As Object, ByVal e As EventArgs) Handles TxDesc_Group_2.MouseHover
        StBarP1.Text = ResString("9524", Select_Language)
    End Sub

    Private Sub LblIcon_Gruppe_2_MouseHover(ByVal sender As Object, ByVal e As EventArgs) Handles LblIcon_Gruppe_2.MouseHover
        StBarP1.Text = ResString("9510", Select_Language)
    End Sub
    Private Sub Pic_gruppe_2_MouseHover(ByVal sender As Object, ByVal e As EventArgs) Handles Pic_gruppe_2.MouseHover
        StBarP1.Text = ResString("9510", Select_Language)
    End Sub

    Private Sub Lbl_HeadLine_MouseHover(ByVal sender As Object, ByVal e As EventArgs) Handles Lbl_HeadLine.MouseHover
        ' Headline label and text box both show hint 9526.
        StBarP1.Text = ResString("9526", Select_Language)
    End Sub
    Private Sub TxDesc_Headline_MouseHover(ByVal sender As Object, ByVal e As EventArgs) Handles TxDesc_Headline.MouseHover
        StBarP1.Text = ResString("9526", Select_Language)
    End Sub


#End Region

#End Region


End Class
