Option Strict Off
Option Explicit On
Imports TD.SandBar
Partial Public Class FrmAuthor
    Inherits System.Windows.Forms.Form
#Region "Vom Windows Form Designer generierter Code "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(FrmAuthor))
        Me.StBar = New System.Windows.Forms.StatusBar
        Me.StBarP1 = New System.Windows.Forms.StatusBarPanel
        Me.StBarP2 = New System.Windows.Forms.StatusBarPanel
        Me.StBarP3 = New System.Windows.Forms.StatusBarPanel
        Me.SandBarManager = New TD.SandBar.SandBarManager
        Me.bottomSandBarDock = New TD.SandBar.ToolBarContainer
        Me.leftSandBarDock = New TD.SandBar.ToolBarContainer
        Me.rightSandBarDock = New TD.SandBar.ToolBarContainer
        Me.topSandBarDock = New TD.SandBar.ToolBarContainer
        Me.MenuBar = New TD.SandBar.MenuBar
        Me.Mnu_Datei = New TD.SandBar.MenuBarItem
        Me.Mnu_Update = New TD.SandBar.MenuButtonItem
        Me.Mnu_Exit = New TD.SandBar.MenuButtonItem
        Me.Mnu_Language = New TD.SandBar.MenuBarItem
        Me.Mnu_German = New TD.SandBar.MenuButtonItem
        Me.Mnu_Engl = New TD.SandBar.MenuButtonItem
        Me.Mnu_France = New TD.SandBar.MenuButtonItem
        Me.Mnu_Span = New TD.SandBar.MenuButtonItem
        Me.Mnu_Style = New TD.SandBar.MenuBarItem
        Me.Mnu_Style_Blue = New TD.SandBar.MenuButtonItem
        Me.Mnu_Style_Olive = New TD.SandBar.MenuButtonItem
        Me.Mnu_Style_Silver = New TD.SandBar.MenuButtonItem
        Me.Mnu_Info = New TD.SandBar.MenuBarItem
        Me.Mnu_Help = New TD.SandBar.MenuButtonItem
        Me.Mnu_Reg = New TD.SandBar.MenuButtonItem
        Me.Mnu_About = New TD.SandBar.MenuButtonItem
        Me.MnuCon_Icon_XpProjectDat = New TD.SandBar.ContextMenuBarItem
        Me.MnuCon_Icon_Select = New TD.SandBar.MenuButtonItem
        Me.MnuCon_Icon_Delete = New TD.SandBar.MenuButtonItem
        Me.MnuCon_XpProjectDat_Side = New TD.SandBar.ContextMenuBarItem
        Me.MnuCon_Side_Select = New TD.SandBar.MenuButtonItem
        Me.MnuCon_Projectmappe = New TD.SandBar.ContextMenuBarItem
        Me.MnuCon_ProjectOpen = New TD.SandBar.MenuButtonItem
        Me.MnuCon_ProjectClose = New TD.SandBar.MenuButtonItem
        Me.MnuCon_Projectproperty = New TD.SandBar.MenuButtonItem
        Me.MnuCon_ProjectInhalt = New TD.SandBar.ContextMenuBarItem
        Me.MnuCon_Edit = New TD.SandBar.MenuButtonItem
        Me.MnuCon_Side = New TD.SandBar.MenuButtonItem
        Me.MnuCon_SideDel = New TD.SandBar.MenuButtonItem
        Me.Mnu_Layout_Pic = New TD.SandBar.ContextMenuBarItem
        Me.Mnu_Layout_PicLoad = New TD.SandBar.MenuButtonItem
        Me.Mnu_Layout_PicDel = New TD.SandBar.MenuButtonItem
        Me.Mnu_Layout_Color = New TD.SandBar.ContextMenuBarItem
        Me.Mnu_Layout_Color_Select = New TD.SandBar.MenuButtonItem
        Me.MnuCon_Background = New TD.SandBar.ContextMenuBarItem
        Me.Mnu_Con_Background = New TD.SandBar.MenuButtonItem
        Me.TrvProject = New System.Windows.Forms.TreeView
        Me.ImgList = New System.Windows.Forms.ImageList(Me.components)
        Me.TrvInhalt = New System.Windows.Forms.TreeView
        Me.PicPrg = New System.Windows.Forms.PictureBox
        Me.PicGruppe_1 = New System.Windows.Forms.PictureBox
        Me.Pic_Link_1 = New System.Windows.Forms.PictureBox
        Me.Pic_Link_2 = New System.Windows.Forms.PictureBox
        Me.Pic_Link_3 = New System.Windows.Forms.PictureBox
        Me.Pic_gruppe_2 = New System.Windows.Forms.PictureBox
        Me.Pic_HeadLine = New System.Windows.Forms.PictureBox
        Me.TxSide_Link_3 = New System.Windows.Forms.TextBox
        Me.TxSide_Link_2 = New System.Windows.Forms.TextBox
        Me.TxSide_Link_1 = New System.Windows.Forms.TextBox
        Me.Pic_Help_1_ScreenShot_Pic = New System.Windows.Forms.PictureBox
        Me.Pic_CrWeb_Logo = New System.Windows.Forms.PictureBox
        Me.Pic_CrWeb_IconOpen = New System.Windows.Forms.PictureBox
        Me.Pic_CrWeb_IconClose = New System.Windows.Forms.PictureBox
        Me.Pic_CrWeb_Icon = New System.Windows.Forms.PictureBox
        Me.Tx_Help_2_Link = New System.Windows.Forms.TextBox
        Me.Pic_Help_2_ScreenShot = New System.Windows.Forms.PictureBox
        Me.ToolBar = New TD.SandBar.ToolBar
        Me.Btn_ProjektDel = New TD.SandBar.ButtonItem
        Me.Btn_NewProjekt = New TD.SandBar.ButtonItem
        Me.Btn_LayoutWahl = New TD.SandBar.DropDownMenuItem
        Me.Mnu_Layout_Help_1 = New TD.SandBar.MenuButtonItem
        Me.Mnu_Layout_Help_2 = New TD.SandBar.MenuButtonItem
        Me.Btn_Uebernehmen = New TD.SandBar.ButtonItem
        Me.Btn_Bearbeiten = New TD.SandBar.ButtonItem
        Me.Btn_Save = New TD.SandBar.ButtonItem
        Me.Btn_Verwerfen = New TD.SandBar.ButtonItem
        Me.Btn_Cancel = New TD.SandBar.ButtonItem
        Me.Btn_Delete = New TD.SandBar.ButtonItem
        Me.Btn_Create = New TD.SandBar.ButtonItem
        Me.Btn_eBook = New TD.SandBar.ButtonItem
        Me.Btn_eBook_Web = New TD.SandBar.ButtonItem
        Me.XpTaskLeft = New ptxp1102.XPTaskPanel
        Me.XpProjektInhalt = New ptxp1102.XPTaskBox
        Me.XpProjekte = New ptxp1102.XPTaskBox
        Me.SplitterLeft = New System.Windows.Forms.Splitter
        Me.XpTaskCenter = New ptxp1102.XPTaskPanel
        Me.Xp_1_Create_WebHelp = New ptxp1102.XPSoftBarrier
        Me.Btn_CrWeb_View = New System.Windows.Forms.Button
        Me.Btn_CrWeb_Create = New System.Windows.Forms.Button
        Me.Btn_CrWeb_Abort = New System.Windows.Forms.Button
        Me.Xp_2_Create_WebHelp = New ptxp1102.XPBox
        Me.Cb_CrWeb_Start_Page = New System.Windows.Forms.ComboBox
        Me.Lbl_CrWeb_Start_Page = New System.Windows.Forms.Label
        Me.Tx_CrWeb_Logo_Link = New System.Windows.Forms.TextBox
        Me.Lbl_CrWeb_Logo_Link = New System.Windows.Forms.Label
        Me.Lbl_CrWeb_Status = New System.Windows.Forms.Label
        Me.Lbl_CrWeb_Logo = New System.Windows.Forms.Label
        Me.Cb_CrWeb_Skins = New System.Windows.Forms.ComboBox
        Me.Lbl_CrWeb_Skins = New System.Windows.Forms.Label
        Me.Lbl_CrWeb_IconOpen = New System.Windows.Forms.Label
        Me.Lbl_CrWeb_IconClose = New System.Windows.Forms.Label
        Me.Lbl_CrWeb_Icon = New System.Windows.Forms.Label
        Me.Tx_CrWeb_Titel = New System.Windows.Forms.TextBox
        Me.Lbl_CrWeb_Titel = New System.Windows.Forms.Label
        Me.XpLayout_Help_2 = New ptxp1102.XPSoftBarrier
        Me.XpBox2_Help_2 = New ptxp1102.XPTaskBox
        Me.Rb_Help_2_Pic_Center = New System.Windows.Forms.RadioButton
        Me.Rb_Help_2_Pic_Left = New System.Windows.Forms.RadioButton
        Me.Lbl_Help_2_Pic_Ausrichtung = New System.Windows.Forms.Label
        Me.Lbl_Help_2_ScreenShot = New System.Windows.Forms.Label
        Me.Rb_Help_2_Border_Nein = New System.Windows.Forms.RadioButton
        Me.Rb_Help_2_Border_Ja = New System.Windows.Forms.RadioButton
        Me.Lbl_Help_2_Border = New System.Windows.Forms.Label
        Me.Tx_Help_2_Row_KurzBeschr = New System.Windows.Forms.TextBox
        Me.Lbl_Help_2_Row_KurzBeschr = New System.Windows.Forms.Label
        Me.Tx_Help_2_Row_Titel = New System.Windows.Forms.TextBox
        Me.Lbl_Help_2_Row_Titel = New System.Windows.Forms.Label
        Me.Lbl_Help_2_Link = New System.Windows.Forms.Label
        Me.Tx_Help_2_Link_Text = New System.Windows.Forms.TextBox
        Me.Lbl_Help_2_Link_Text = New System.Windows.Forms.Label
        Me.Cb_Help_2_Icon_Select = New System.Windows.Forms.ImageCombo
        Me.IconWeb = New System.Windows.Forms.ImageList(Me.components)
        Me.Lbl_Help_2_Icon_Select = New System.Windows.Forms.Label
        Me.Cb_Help_2_Table_Select = New System.Windows.Forms.ComboBox
        Me.Lbl_Help_2_Table_Select = New System.Windows.Forms.Label
        Me.Tx_Help_2_Table_Row = New System.Windows.Forms.TextBox
        Me.Lbl_Help_2_Table_Row = New System.Windows.Forms.Label
        Me.Lbl_Trv_Help_2 = New System.Windows.Forms.Label
        Me.Trv_Help_2 = New System.Windows.Forms.TreeView
        Me.Tx_Help_2_Table_Titel_2 = New System.Windows.Forms.TextBox
        Me.Lbl_Help_2_Table_Titel_2 = New System.Windows.Forms.Label
        Me.Tx_Help_2_Table_Titel_1 = New System.Windows.Forms.TextBox
        Me.Lbl_Help_2_Table_Titel_1 = New System.Windows.Forms.Label
        Me.Tx_Help_2_Text_Titel = New System.Windows.Forms.TextBox
        Me.Lbl_Help_2_Text_Titel = New System.Windows.Forms.Label
        Me.TB_Help_2 = New TD.SandBar.ToolBar
        Me.Btn_Help_2_Delete = New TD.SandBar.ButtonItem
        Me.Btn_Help_2_Edit = New TD.SandBar.ButtonItem
        Me.Btn_Help_2_Table = New TD.SandBar.ButtonItem
        Me.Btn_Help_2_Row = New TD.SandBar.ButtonItem
        Me.Btn_Help_2_TableOH = New TD.SandBar.ButtonItem
        Me.Btn_Help_2_PicRow = New TD.SandBar.ButtonItem
        Me.Btn_Help_2_ScreenShotOT = New TD.SandBar.ButtonItem
        Me.Btn_Help_2_ScreenShotTable = New TD.SandBar.ButtonItem
        Me.Btn_Help_2_ExampleRow = New TD.SandBar.ButtonItem
        Me.Btn_Help_2_ParameterRow = New TD.SandBar.ButtonItem
        Me.Btn_Help_2_RemarksRow = New TD.SandBar.ButtonItem
        Me.Btn_Help_2_SeeAlsoRow = New TD.SandBar.ButtonItem
        Me.Btn_Help_2_Text = New TD.SandBar.ButtonItem
        Me.Btn_Help_2_Save = New TD.SandBar.ButtonItem
        Me.Btn_Help_2_Cancel = New TD.SandBar.ButtonItem
        Me.Tx_Help_2_Text = New System.Windows.Forms.TextBox
        Me.Lbl_Help_2_Text = New System.Windows.Forms.Label
        Me.XpBox1_Help_2 = New ptxp1102.XPTaskBox
        Me.Cb_Help_2_Rubrik_Select = New System.Windows.Forms.ComboBox
        Me.Cb_Help_2_Kapitel_Select = New System.Windows.Forms.ComboBox
        Me.Tx_Help_2_Seitennummer = New System.Windows.Forms.TextBox
        Me.Lbl_Help_2_Seitennummer = New System.Windows.Forms.Label
        Me.Lbl_Help_2_Rubrik_Select = New System.Windows.Forms.Label
        Me.Lbl_Help_2_Kapitel_Select = New System.Windows.Forms.Label
        Me.XpLayout_Help_1 = New ptxp1102.XPSoftBarrier
        Me.XpBox2_Help_1 = New ptxp1102.XPTaskBox
        Me.Tx_Help_1_Text = New System.Windows.Forms.TextBox
        Me.Lbl_Help_1_Text = New System.Windows.Forms.Label
        Me.XpBox1_Help_1 = New ptxp1102.XPTaskBox
        Me.Tx_Help_1_ScreeShot_Title = New System.Windows.Forms.TextBox
        Me.Lbl_Help_1_ScreeShot_Title = New System.Windows.Forms.Label
        Me.RD_Help_1_ScreenShot_Ausricht_2 = New System.Windows.Forms.RadioButton
        Me.RD_Help_1_ScreenShot_Ausricht_1 = New System.Windows.Forms.RadioButton
        Me.Lbl_Help_1_ScreenShot_Ausricht = New System.Windows.Forms.Label
        Me.Lbl_Help_1_ScreenShot_Pic = New System.Windows.Forms.Label
        Me.Cb_Help_1_Rubrik_Select = New System.Windows.Forms.ComboBox
        Me.Cb_Help_1_Kapitel_Select = New System.Windows.Forms.ComboBox
        Me.Tx_Help_1_Seitennummer = New System.Windows.Forms.TextBox
        Me.Lbl_Help_1_Seitennummer = New System.Windows.Forms.Label
        Me.Lbl_Help_1_Rubrik_Select = New System.Windows.Forms.Label
        Me.Lbl_Help_1_Kapitel_Select = New System.Windows.Forms.Label
        Me.XpPanelVz = New ptxp1102.XPSoftBarrier
        Me.XpBoxInhaltsverZeichnis = New ptxp1102.XPBox
        Me.ToolBarVzPanel = New TD.SandBar.ToolBar
        Me.BtnVzHGroup = New TD.SandBar.ButtonItem
        Me.BtnVzUGroup = New TD.SandBar.ButtonItem
        Me.BtnVzEdit = New TD.SandBar.ButtonItem
        Me.BtnVzSave = New TD.SandBar.ButtonItem
        Me.BtnVzUndo = New TD.SandBar.ButtonItem
        Me.BtnVzAbbruch = New TD.SandBar.ButtonItem
        Me.BtnVzDel = New TD.SandBar.ButtonItem
        Me.BtnVzCreate = New TD.SandBar.ButtonItem
        Me.BtnVzExit = New TD.SandBar.ButtonItem
        Me.CbBoxSelect = New System.Windows.Forms.ComboBox
        Me.LblGroupSelect = New System.Windows.Forms.Label
        Me.TxtGroupText = New System.Windows.Forms.TextBox
        Me.LblGroupText = New System.Windows.Forms.Label
        Me.TrvVzStructur = New System.Windows.Forms.TreeView
        Me.XpProjectDat = New ptxp1102.XPSoftBarrier
        Me.XpBoxOutFit = New ptxp1102.XPTaskBox
        Me.Cb_Style_Select = New System.Windows.Forms.ComboBox
        Me.Lbl_Style_Select = New System.Windows.Forms.Label
        Me.Cb_France_Select = New System.Windows.Forms.CheckBox
        Me.Cb_Span_Select = New System.Windows.Forms.CheckBox
        Me.Cb_Eng_Select = New System.Windows.Forms.CheckBox
        Me.Cb_German_Select = New System.Windows.Forms.CheckBox
        Me.Lbl_Langauge_Select = New System.Windows.Forms.Label
        Me.XpBoxPrgIcon = New ptxp1102.XPBox
        Me.LblPrgIcon = New System.Windows.Forms.Label
        Me.LblIcon_Gruppe_1 = New System.Windows.Forms.Label
        Me.LblIcon_Link_1 = New System.Windows.Forms.Label
        Me.LblIcon_Link_2 = New System.Windows.Forms.Label
        Me.LblIcon_Link_3 = New System.Windows.Forms.Label
        Me.LblIcon_Gruppe_2 = New System.Windows.Forms.Label
        Me.LblIcon_HeadLine = New System.Windows.Forms.Label
        Me.LblLink_3_Side = New System.Windows.Forms.Label
        Me.LblLink_2_Side = New System.Windows.Forms.Label
        Me.LblLink_1_Side = New System.Windows.Forms.Label
        Me.TxFirst_Side = New System.Windows.Forms.TextBox
        Me.Lbl_First_Side = New System.Windows.Forms.Label
        Me.TxLink_3 = New System.Windows.Forms.TextBox
        Me.Lbl_Link_3 = New System.Windows.Forms.Label
        Me.TxLink_2 = New System.Windows.Forms.TextBox
        Me.Lbl_Link_2 = New System.Windows.Forms.Label
        Me.TxLink_1 = New System.Windows.Forms.TextBox
        Me.Lbl_Link_1 = New System.Windows.Forms.Label
        Me.TxDesc_Headline = New System.Windows.Forms.TextBox
        Me.Lbl_HeadLine = New System.Windows.Forms.Label
        Me.TxDesc_Group_2 = New System.Windows.Forms.TextBox
        Me.LblDesc_Gruppe_2 = New System.Windows.Forms.Label
        Me.TxDesc_Group_1 = New System.Windows.Forms.TextBox
        Me.LblDesc_Gruppe_1 = New System.Windows.Forms.Label
        Me.TxPrgName = New System.Windows.Forms.TextBox
        Me.LblPrgName = New System.Windows.Forms.Label
        Me.XpBoxProject = New ptxp1102.XPTaskBox
        Me.TxProjec_CompanySupportEmail = New System.Windows.Forms.TextBox
        Me.Lbl_Projec_CompanySupportEmail = New System.Windows.Forms.Label
        Me.TxProjec_CompanySupportPhone = New System.Windows.Forms.TextBox
        Me.Lbl_Projec_CompanySupportPhone = New System.Windows.Forms.Label
        Me.TxProjec_CompanyCity = New System.Windows.Forms.TextBox
        Me.Lbl_Projec_CompanyCity = New System.Windows.Forms.Label
        Me.TxProjec_CompanyState = New System.Windows.Forms.TextBox
        Me.Lbl_Projec_CompanyState = New System.Windows.Forms.Label
        Me.TxProjec_CompanyStreet = New System.Windows.Forms.TextBox
        Me.Lbl_Projec_CompanyStreet = New System.Windows.Forms.Label
        Me.TxProjec_CompanyName = New System.Windows.Forms.TextBox
        Me.Lbl_Projec_CompanyName = New System.Windows.Forms.Label
        Me.TxProjectDesc = New System.Windows.Forms.TextBox
        Me.LblProjectDesc = New System.Windows.Forms.Label
        Me.TxProjectName = New System.Windows.Forms.TextBox
        Me.LblProjectName = New System.Windows.Forms.Label
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.StBarP1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StBarP2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StBarP3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.topSandBarDock.SuspendLayout()
        Me.XpTaskLeft.SuspendLayout()
        Me.XpProjektInhalt.SuspendLayout()
        Me.XpProjekte.SuspendLayout()
        Me.XpTaskCenter.SuspendLayout()
        Me.Xp_1_Create_WebHelp.SuspendLayout()
        Me.Xp_2_Create_WebHelp.SuspendLayout()
        Me.XpLayout_Help_2.SuspendLayout()
        Me.XpBox2_Help_2.SuspendLayout()
        Me.XpBox1_Help_2.SuspendLayout()
        Me.XpLayout_Help_1.SuspendLayout()
        Me.XpBox2_Help_1.SuspendLayout()
        Me.XpBox1_Help_1.SuspendLayout()
        Me.XpPanelVz.SuspendLayout()
        Me.XpBoxInhaltsverZeichnis.SuspendLayout()
        Me.XpProjectDat.SuspendLayout()
        Me.XpBoxOutFit.SuspendLayout()
        Me.XpBoxPrgIcon.SuspendLayout()
        Me.XpBoxProject.SuspendLayout()
        Me.SuspendLayout()
        '
        'StBar
        '
        Me.StBar.Location = New System.Drawing.Point(0, 584)
        Me.StBar.Name = "StBar"
        Me.StBar.Panels.AddRange(New System.Windows.Forms.StatusBarPanel() {Me.StBarP1, Me.StBarP2, Me.StBarP3})
        Me.StBar.ShowPanels = True
        Me.StBar.Size = New System.Drawing.Size(903, 20)
        Me.StBar.TabIndex = 4
        Me.StBar.Text = "StatusBar"
        '
        'StBarP1
        '
        Me.StBarP1.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Spring
        Me.StBarP1.BorderStyle = System.Windows.Forms.StatusBarPanelBorderStyle.None
        Me.StBarP1.Icon = CType(resources.GetObject("StBarP1.Icon"), System.Drawing.Icon)
        Me.StBarP1.Width = 686
        '
        'StBarP2
        '
        Me.StBarP2.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Contents
        Me.StBarP2.BorderStyle = System.Windows.Forms.StatusBarPanelBorderStyle.None
        Me.StBarP2.Icon = CType(resources.GetObject("StBarP2.Icon"), System.Drawing.Icon)
        Me.StBarP2.Width = 31
        '
        'StBarP3
        '
        Me.StBarP3.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Contents
        Me.StBarP3.BorderStyle = System.Windows.Forms.StatusBarPanelBorderStyle.None
        Me.StBarP3.Icon = CType(resources.GetObject("StBarP3.Icon"), System.Drawing.Icon)
        Me.StBarP3.MinWidth = 170
        Me.StBarP3.Width = 170
        '
        'SandBarManager
        '
        Me.SandBarManager.BottomContainer = Me.bottomSandBarDock
        Me.SandBarManager.LeftContainer = Me.leftSandBarDock
        Me.SandBarManager.OwnerForm = Me
        Me.SandBarManager.RightContainer = Me.rightSandBarDock
        Me.SandBarManager.TopContainer = Me.topSandBarDock
        '
        'bottomSandBarDock
        '
        Me.bottomSandBarDock.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.bottomSandBarDock.Location = New System.Drawing.Point(0, 604)
        Me.bottomSandBarDock.Manager = Me.SandBarManager
        Me.bottomSandBarDock.Name = "bottomSandBarDock"
        Me.bottomSandBarDock.Size = New System.Drawing.Size(903, 0)
        Me.bottomSandBarDock.TabIndex = 7
        '
        'leftSandBarDock
        '
        Me.leftSandBarDock.Dock = System.Windows.Forms.DockStyle.Left
        Me.leftSandBarDock.Location = New System.Drawing.Point(0, 50)
        Me.leftSandBarDock.Manager = Me.SandBarManager
        Me.leftSandBarDock.Name = "leftSandBarDock"
        Me.leftSandBarDock.Size = New System.Drawing.Size(0, 554)
        Me.leftSandBarDock.TabIndex = 5
        '
        'rightSandBarDock
        '
        Me.rightSandBarDock.Dock = System.Windows.Forms.DockStyle.Right
        Me.rightSandBarDock.Location = New System.Drawing.Point(903, 50)
        Me.rightSandBarDock.Manager = Me.SandBarManager
        Me.rightSandBarDock.Name = "rightSandBarDock"
        Me.rightSandBarDock.Size = New System.Drawing.Size(0, 554)
        Me.rightSandBarDock.TabIndex = 6
        '
        'topSandBarDock
        '
        Me.topSandBarDock.Controls.Add(Me.MenuBar)
        Me.topSandBarDock.Controls.Add(Me.ToolBar)
        Me.topSandBarDock.Dock = System.Windows.Forms.DockStyle.Top
        Me.topSandBarDock.Location = New System.Drawing.Point(0, 0)
        Me.topSandBarDock.Manager = Me.SandBarManager
        Me.topSandBarDock.Name = "topSandBarDock"
        Me.topSandBarDock.Size = New System.Drawing.Size(903, 50)
        Me.topSandBarDock.TabIndex = 8
        '
        'MenuBar
        '
        Me.MenuBar.AddRemoveButtonsVisible = False
        Me.MenuBar.AllowVerticalDock = False
        Me.MenuBar.Buttons.AddRange(New TD.SandBar.ToolbarItemBase() {Me.Mnu_Datei, Me.Mnu_Language, Me.Mnu_Style, Me.Mnu_Info, Me.MnuCon_Icon_XpProjectDat, Me.MnuCon_XpProjectDat_Side, Me.MnuCon_Projectmappe, Me.MnuCon_ProjectInhalt, Me.Mnu_Layout_Pic, Me.Mnu_Layout_Color, Me.MnuCon_Background})
        Me.MenuBar.Guid = New System.Guid("13c6217b-ac7a-466a-885b-1901489679d3")
        Me.MenuBar.Location = New System.Drawing.Point(2, 0)
        Me.MenuBar.Name = "MenuBar"
        Me.MenuBar.Size = New System.Drawing.Size(901, 24)
        Me.MenuBar.TabIndex = 0
        Me.MenuBar.TabStop = False
        '
        'Mnu_Datei
        '
        Me.Mnu_Datei.MenuItems.AddRange(New TD.SandBar.MenuButtonItem() {Me.Mnu_Update, Me.Mnu_Exit})
        Me.Mnu_Datei.Tag = "Mnu_Datei"
        Me.Mnu_Datei.Text = "&Datei"
        '
        'Mnu_Update
        '
        Me.Mnu_Update.Icon = CType(resources.GetObject("Mnu_Update.Icon"), System.Drawing.Icon)
        Me.Mnu_Update.Tag = "Mnu_Update"
        Me.Mnu_Update.Text = "&Update Manager"
        Me.Mnu_Update.Visible = False
        '
        'Mnu_Exit
        '
        Me.Mnu_Exit.BeginGroup = True
        Me.Mnu_Exit.Icon = CType(resources.GetObject("Mnu_Exit.Icon"), System.Drawing.Icon)
        Me.Mnu_Exit.Tag = "Mnu_Exit"
        Me.Mnu_Exit.Text = "Beenden"
        '
        'Mnu_Language
        '
        Me.Mnu_Language.MenuItems.AddRange(New TD.SandBar.MenuButtonItem() {Me.Mnu_German, Me.Mnu_Engl, Me.Mnu_France, Me.Mnu_Span})
        Me.Mnu_Language.Tag = "Mnu_Language"
        Me.Mnu_Language.Text = "&Sprache"
        '
        'Mnu_German
        '
        Me.Mnu_German.Icon = CType(resources.GetObject("Mnu_German.Icon"), System.Drawing.Icon)
        Me.Mnu_German.Tag = "Mnu_German"
        Me.Mnu_German.Text = "&Deutsch"
        '
        'Mnu_Engl
        '
        Me.Mnu_Engl.BeginGroup = True
        Me.Mnu_Engl.Icon = CType(resources.GetObject("Mnu_Engl.Icon"), System.Drawing.Icon)
        Me.Mnu_Engl.Tag = "Mnu_Engl"
        Me.Mnu_Engl.Text = "&Englisch"
        '
        'Mnu_France
        '
        Me.Mnu_France.BeginGroup = True
        Me.Mnu_France.Icon = CType(resources.GetObject("Mnu_France.Icon"), System.Drawing.Icon)
        Me.Mnu_France.Tag = "Mnu_France"
        Me.Mnu_France.Text = "&Französisch"
        Me.Mnu_France.Visible = False
        '
        'Mnu_Span
        '
        Me.Mnu_Span.Icon = CType(resources.GetObject("Mnu_Span.Icon"), System.Drawing.Icon)
        Me.Mnu_Span.Tag = "Mnu_Span"
        Me.Mnu_Span.Text = "&Spanisch"
        Me.Mnu_Span.Visible = False
        '
        'Mnu_Style
        '
        Me.Mnu_Style.MenuItems.AddRange(New TD.SandBar.MenuButtonItem() {Me.Mnu_Style_Blue, Me.Mnu_Style_Olive, Me.Mnu_Style_Silver})
        Me.Mnu_Style.Text = "St&yle"
        '
        'Mnu_Style_Blue
        '
        Me.Mnu_Style_Blue.Icon = CType(resources.GetObject("Mnu_Style_Blue.Icon"), System.Drawing.Icon)
        Me.Mnu_Style_Blue.Text = "Blue Style"
        '
        'Mnu_Style_Olive
        '
        Me.Mnu_Style_Olive.BeginGroup = True
        Me.Mnu_Style_Olive.Icon = CType(resources.GetObject("Mnu_Style_Olive.Icon"), System.Drawing.Icon)
        Me.Mnu_Style_Olive.Text = "Olive Style"
        '
        'Mnu_Style_Silver
        '
        Me.Mnu_Style_Silver.BeginGroup = True
        Me.Mnu_Style_Silver.Icon = CType(resources.GetObject("Mnu_Style_Silver.Icon"), System.Drawing.Icon)
        Me.Mnu_Style_Silver.Text = "Silver Style"
        '
        'Mnu_Info
        '
        Me.Mnu_Info.MenuItems.AddRange(New TD.SandBar.MenuButtonItem() {Me.Mnu_Help, Me.Mnu_Reg, Me.Mnu_About})
        Me.Mnu_Info.Tag = "Mnu_Info"
        Me.Mnu_Info.Text = "&Info"
        '
        'Mnu_Help
        '
        Me.Mnu_Help.Icon = CType(resources.GetObject("Mnu_Help.Icon"), System.Drawing.Icon)
        Me.Mnu_Help.Tag = "Mnu_Help"
        Me.Mnu_Help.Text = "&Help"
        '
        'Mnu_Reg
        '
        Me.Mnu_Reg.BeginGroup = True
        Me.Mnu_Reg.Icon = CType(resources.GetObject("Mnu_Reg.Icon"), System.Drawing.Icon)
        Me.Mnu_Reg.Tag = "Mnu_Reg"
        Me.Mnu_Reg.Text = "&Registrieung"
        Me.Mnu_Reg.Visible = False
        '
        'Mnu_About
        '
        Me.Mnu_About.BeginGroup = True
        Me.Mnu_About.Icon = CType(resources.GetObject("Mnu_About.Icon"), System.Drawing.Icon)
        Me.Mnu_About.Tag = "Mnu_About"
        Me.Mnu_About.Text = "&About"
        '
        'MnuCon_Icon_XpProjectDat
        '
        Me.MnuCon_Icon_XpProjectDat.MenuItems.AddRange(New TD.SandBar.MenuButtonItem() {Me.MnuCon_Icon_Select, Me.MnuCon_Icon_Delete})
        Me.MnuCon_Icon_XpProjectDat.Text = "(ProjectDat)"
        '
        'MnuCon_Icon_Select
        '
        Me.MnuCon_Icon_Select.Icon = CType(resources.GetObject("MnuCon_Icon_Select.Icon"), System.Drawing.Icon)
        Me.MnuCon_Icon_Select.Text = "Icon auswählen"
        '
        'MnuCon_Icon_Delete
        '
        Me.MnuCon_Icon_Delete.BeginGroup = True
        Me.MnuCon_Icon_Delete.Icon = CType(resources.GetObject("MnuCon_Icon_Delete.Icon"), System.Drawing.Icon)
        Me.MnuCon_Icon_Delete.Text = "Icon löschen"
        '
        'MnuCon_XpProjectDat_Side
        '
        Me.MnuCon_XpProjectDat_Side.MenuItems.AddRange(New TD.SandBar.MenuButtonItem() {Me.MnuCon_Side_Select})
        Me.MnuCon_XpProjectDat_Side.Text = "(SideNummer)"
        '
        'MnuCon_Side_Select
        '
        Me.MnuCon_Side_Select.Icon = CType(resources.GetObject("MnuCon_Side_Select.Icon"), System.Drawing.Icon)
        Me.MnuCon_Side_Select.Text = "Seite auswählen"
        '
        'MnuCon_Projectmappe
        '
        Me.MnuCon_Projectmappe.MenuItems.AddRange(New TD.SandBar.MenuButtonItem() {Me.MnuCon_ProjectOpen, Me.MnuCon_ProjectClose, Me.MnuCon_Projectproperty})
        Me.MnuCon_Projectmappe.Text = "(Project-Mappe)"
        '
        'MnuCon_ProjectOpen
        '
        Me.MnuCon_ProjectOpen.Icon = CType(resources.GetObject("MnuCon_ProjectOpen.Icon"), System.Drawing.Icon)
        Me.MnuCon_ProjectOpen.Text = "Projekt öffnen"
        '
        'MnuCon_ProjectClose
        '
        Me.MnuCon_ProjectClose.BeginGroup = True
        Me.MnuCon_ProjectClose.Icon = CType(resources.GetObject("MnuCon_ProjectClose.Icon"), System.Drawing.Icon)
        Me.MnuCon_ProjectClose.Text = "Projekt schliessen"
        '
        'MnuCon_Projectproperty
        '
        Me.MnuCon_Projectproperty.BeginGroup = True
        Me.MnuCon_Projectproperty.Icon = CType(resources.GetObject("MnuCon_Projectproperty.Icon"), System.Drawing.Icon)
        Me.MnuCon_Projectproperty.Text = "Projekt Eigenschaften"
        '
        'MnuCon_ProjectInhalt
        '
        Me.MnuCon_ProjectInhalt.MenuItems.AddRange(New TD.SandBar.MenuButtonItem() {Me.MnuCon_Edit, Me.MnuCon_Side, Me.MnuCon_SideDel})
        Me.MnuCon_ProjectInhalt.Text = "(Project-Inhalt)"
        '
        'MnuCon_Edit
        '
        Me.MnuCon_Edit.BeginGroup = True
        Me.MnuCon_Edit.Icon = CType(resources.GetObject("MnuCon_Edit.Icon"), System.Drawing.Icon)
        Me.MnuCon_Edit.Text = "Struktur"
        '
        'MnuCon_Side
        '
        Me.MnuCon_Side.BeginGroup = True
        Me.MnuCon_Side.Icon = CType(resources.GetObject("MnuCon_Side.Icon"), System.Drawing.Icon)
        Me.MnuCon_Side.Text = "Rubrik Seite"
        '
        'MnuCon_SideDel
        '
        Me.MnuCon_SideDel.BeginGroup = True
        Me.MnuCon_SideDel.Icon = CType(resources.GetObject("MnuCon_SideDel.Icon"), System.Drawing.Icon)
        Me.MnuCon_SideDel.Text = "Seitennummer löschen"
        '
        'Mnu_Layout_Pic
        '
        Me.Mnu_Layout_Pic.MenuItems.AddRange(New TD.SandBar.MenuButtonItem() {Me.Mnu_Layout_PicLoad, Me.Mnu_Layout_PicDel})
        Me.Mnu_Layout_Pic.Text = "(context Load Pic Layout)"
        '
        'Mnu_Layout_PicLoad
        '
        Me.Mnu_Layout_PicLoad.Icon = CType(resources.GetObject("Mnu_Layout_PicLoad.Icon"), System.Drawing.Icon)
        Me.Mnu_Layout_PicLoad.Text = "Bild auswählen"
        '
        'Mnu_Layout_PicDel
        '
        Me.Mnu_Layout_PicDel.BeginGroup = True
        Me.Mnu_Layout_PicDel.Icon = CType(resources.GetObject("Mnu_Layout_PicDel.Icon"), System.Drawing.Icon)
        Me.Mnu_Layout_PicDel.Text = "Bild löschen"
        '
        'Mnu_Layout_Color
        '
        Me.Mnu_Layout_Color.MenuItems.AddRange(New TD.SandBar.MenuButtonItem() {Me.Mnu_Layout_Color_Select})
        Me.Mnu_Layout_Color.Text = "(context Color)"
        '
        'Mnu_Layout_Color_Select
        '
        Me.Mnu_Layout_Color_Select.Icon = CType(resources.GetObject("Mnu_Layout_Color_Select.Icon"), System.Drawing.Icon)
        Me.Mnu_Layout_Color_Select.IconSize = New System.Drawing.Size(32, 32)
        Me.Mnu_Layout_Color_Select.Text = "Farbe wählen"
        '
        'MnuCon_Background
        '
        Me.MnuCon_Background.MenuItems.AddRange(New TD.SandBar.MenuButtonItem() {Me.Mnu_Con_Background})
        Me.MnuCon_Background.Text = "(context background)"
        '
        'Mnu_Con_Background
        '
        Me.Mnu_Con_Background.Icon = CType(resources.GetObject("Mnu_Con_Background.Icon"), System.Drawing.Icon)
        Me.Mnu_Con_Background.Text = "Hintergrundbild auswählen"
        '
        'TrvProject
        '
        Me.TrvProject.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TrvProject.HotTracking = True
        Me.TrvProject.ImageList = Me.ImgList
        Me.TrvProject.Location = New System.Drawing.Point(5, 44)
        Me.TrvProject.Name = "TrvProject"
        Me.MenuBar.SetSandBarMenu(Me.TrvProject, Me.MnuCon_Projectmappe)
        Me.TrvProject.SelectedImageIndex = 1
        Me.TrvProject.Size = New System.Drawing.Size(234, 185)
        Me.TrvProject.TabIndex = 0
        '
        'ImgList
        '
        Me.ImgList.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.ImgList.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImgList.ImageStream = CType(resources.GetObject("ImgList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImgList.TransparentColor = System.Drawing.Color.Transparent
        '
        'TrvInhalt
        '
        Me.TrvInhalt.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TrvInhalt.HotTracking = True
        Me.TrvInhalt.ImageList = Me.ImgList
        Me.TrvInhalt.Location = New System.Drawing.Point(5, 44)
        Me.TrvInhalt.Name = "TrvInhalt"
        Me.MenuBar.SetSandBarMenu(Me.TrvInhalt, Me.MnuCon_ProjectInhalt)
        Me.TrvInhalt.SelectedImageIndex = 1
        Me.TrvInhalt.Size = New System.Drawing.Size(234, 239)
        Me.TrvInhalt.TabIndex = 0
        '
        'PicPrg
        '
        Me.PicPrg.BackColor = System.Drawing.Color.FromArgb(CType(165, Byte), CType(189, Byte), CType(132, Byte))
        Me.PicPrg.Location = New System.Drawing.Point(15, 45)
        Me.PicPrg.Name = "PicPrg"
        Me.MenuBar.SetSandBarMenu(Me.PicPrg, Me.MnuCon_Icon_XpProjectDat)
        Me.PicPrg.Size = New System.Drawing.Size(20, 20)
        Me.PicPrg.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PicPrg.TabIndex = 7
        Me.PicPrg.TabStop = False
        '
        'PicGruppe_1
        '
        Me.PicGruppe_1.BackColor = System.Drawing.Color.FromArgb(CType(165, Byte), CType(189, Byte), CType(132, Byte))
        Me.PicGruppe_1.Location = New System.Drawing.Point(15, 81)
        Me.PicGruppe_1.Name = "PicGruppe_1"
        Me.MenuBar.SetSandBarMenu(Me.PicGruppe_1, Me.MnuCon_Icon_XpProjectDat)
        Me.PicGruppe_1.Size = New System.Drawing.Size(32, 32)
        Me.PicGruppe_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PicGruppe_1.TabIndex = 5
        Me.PicGruppe_1.TabStop = False
        '
        'Pic_Link_1
        '
        Me.Pic_Link_1.BackColor = System.Drawing.Color.FromArgb(CType(165, Byte), CType(189, Byte), CType(132, Byte))
        Me.Pic_Link_1.Location = New System.Drawing.Point(15, 129)
        Me.Pic_Link_1.Name = "Pic_Link_1"
        Me.MenuBar.SetSandBarMenu(Me.Pic_Link_1, Me.MnuCon_Icon_XpProjectDat)
        Me.Pic_Link_1.Size = New System.Drawing.Size(20, 20)
        Me.Pic_Link_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.Pic_Link_1.TabIndex = 19
        Me.Pic_Link_1.TabStop = False
        '
        'Pic_Link_2
        '
        Me.Pic_Link_2.BackColor = System.Drawing.Color.FromArgb(CType(165, Byte), CType(189, Byte), CType(132, Byte))
        Me.Pic_Link_2.Location = New System.Drawing.Point(15, 165)
        Me.Pic_Link_2.Name = "Pic_Link_2"
        Me.MenuBar.SetSandBarMenu(Me.Pic_Link_2, Me.MnuCon_Icon_XpProjectDat)
        Me.Pic_Link_2.Size = New System.Drawing.Size(20, 20)
        Me.Pic_Link_2.TabIndex = 23
        Me.Pic_Link_2.TabStop = False
        '
        'Pic_Link_3
        '
        Me.Pic_Link_3.BackColor = System.Drawing.Color.FromArgb(CType(165, Byte), CType(189, Byte), CType(132, Byte))
        Me.Pic_Link_3.Location = New System.Drawing.Point(15, 202)
        Me.Pic_Link_3.Name = "Pic_Link_3"
        Me.MenuBar.SetSandBarMenu(Me.Pic_Link_3, Me.MnuCon_Icon_XpProjectDat)
        Me.Pic_Link_3.Size = New System.Drawing.Size(20, 20)
        Me.Pic_Link_3.TabIndex = 27
        Me.Pic_Link_3.TabStop = False
        '
        'Pic_gruppe_2
        '
        Me.Pic_gruppe_2.BackColor = System.Drawing.Color.FromArgb(CType(165, Byte), CType(189, Byte), CType(132, Byte))
        Me.Pic_gruppe_2.Location = New System.Drawing.Point(15, 239)
        Me.Pic_gruppe_2.Name = "Pic_gruppe_2"
        Me.MenuBar.SetSandBarMenu(Me.Pic_gruppe_2, Me.MnuCon_Icon_XpProjectDat)
        Me.Pic_gruppe_2.Size = New System.Drawing.Size(32, 32)
        Me.Pic_gruppe_2.TabIndex = 11
        Me.Pic_gruppe_2.TabStop = False
        '
        'Pic_HeadLine
        '
        Me.Pic_HeadLine.BackColor = System.Drawing.Color.FromArgb(CType(165, Byte), CType(189, Byte), CType(132, Byte))
        Me.Pic_HeadLine.Location = New System.Drawing.Point(15, 288)
        Me.Pic_HeadLine.Name = "Pic_HeadLine"
        Me.MenuBar.SetSandBarMenu(Me.Pic_HeadLine, Me.MnuCon_Icon_XpProjectDat)
        Me.Pic_HeadLine.Size = New System.Drawing.Size(48, 48)
        Me.Pic_HeadLine.TabIndex = 15
        Me.Pic_HeadLine.TabStop = False
        '
        'TxSide_Link_3
        '
        Me.TxSide_Link_3.Location = New System.Drawing.Point(240, 431)
        Me.TxSide_Link_3.Name = "TxSide_Link_3"
        Me.MenuBar.SetSandBarMenu(Me.TxSide_Link_3, Me.MnuCon_XpProjectDat_Side)
        Me.TxSide_Link_3.Size = New System.Drawing.Size(30, 20)
        Me.TxSide_Link_3.TabIndex = 38
        Me.TxSide_Link_3.Text = ""
        '
        'TxSide_Link_2
        '
        Me.TxSide_Link_2.Location = New System.Drawing.Point(240, 401)
        Me.TxSide_Link_2.Name = "TxSide_Link_2"
        Me.MenuBar.SetSandBarMenu(Me.TxSide_Link_2, Me.MnuCon_XpProjectDat_Side)
        Me.TxSide_Link_2.Size = New System.Drawing.Size(30, 20)
        Me.TxSide_Link_2.TabIndex = 26
        Me.TxSide_Link_2.Text = ""
        '
        'TxSide_Link_1
        '
        Me.TxSide_Link_1.Location = New System.Drawing.Point(240, 371)
        Me.TxSide_Link_1.Name = "TxSide_Link_1"
        Me.MenuBar.SetSandBarMenu(Me.TxSide_Link_1, Me.MnuCon_XpProjectDat_Side)
        Me.TxSide_Link_1.Size = New System.Drawing.Size(30, 20)
        Me.TxSide_Link_1.TabIndex = 24
        Me.TxSide_Link_1.Text = ""
        '
        'Pic_Help_1_ScreenShot_Pic
        '
        Me.Pic_Help_1_ScreenShot_Pic.BackColor = System.Drawing.Color.FromArgb(CType(203, Byte), CType(216, Byte), CType(172, Byte))
        Me.Pic_Help_1_ScreenShot_Pic.Location = New System.Drawing.Point(115, 112)
        Me.Pic_Help_1_ScreenShot_Pic.Name = "Pic_Help_1_ScreenShot_Pic"
        Me.MenuBar.SetSandBarMenu(Me.Pic_Help_1_ScreenShot_Pic, Me.Mnu_Layout_Pic)
        Me.Pic_Help_1_ScreenShot_Pic.Size = New System.Drawing.Size(100, 80)
        Me.Pic_Help_1_ScreenShot_Pic.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Pic_Help_1_ScreenShot_Pic.TabIndex = 13
        Me.Pic_Help_1_ScreenShot_Pic.TabStop = False
        '
        'Pic_CrWeb_Logo
        '
        Me.Pic_CrWeb_Logo.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.Pic_CrWeb_Logo.Location = New System.Drawing.Point(250, 188)
        Me.Pic_CrWeb_Logo.Name = "Pic_CrWeb_Logo"
        Me.MenuBar.SetSandBarMenu(Me.Pic_CrWeb_Logo, Me.Mnu_Layout_Pic)
        Me.Pic_CrWeb_Logo.Size = New System.Drawing.Size(130, 24)
        Me.Pic_CrWeb_Logo.TabIndex = 27
        Me.Pic_CrWeb_Logo.TabStop = False
        '
        'Pic_CrWeb_IconOpen
        '
        Me.Pic_CrWeb_IconOpen.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.Pic_CrWeb_IconOpen.Location = New System.Drawing.Point(250, 160)
        Me.Pic_CrWeb_IconOpen.Name = "Pic_CrWeb_IconOpen"
        Me.MenuBar.SetSandBarMenu(Me.Pic_CrWeb_IconOpen, Me.Mnu_Layout_Pic)
        Me.Pic_CrWeb_IconOpen.Size = New System.Drawing.Size(24, 24)
        Me.Pic_CrWeb_IconOpen.TabIndex = 25
        Me.Pic_CrWeb_IconOpen.TabStop = False
        '
        'Pic_CrWeb_IconClose
        '
        Me.Pic_CrWeb_IconClose.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.Pic_CrWeb_IconClose.Location = New System.Drawing.Point(250, 132)
        Me.Pic_CrWeb_IconClose.Name = "Pic_CrWeb_IconClose"
        Me.MenuBar.SetSandBarMenu(Me.Pic_CrWeb_IconClose, Me.Mnu_Layout_Pic)
        Me.Pic_CrWeb_IconClose.Size = New System.Drawing.Size(24, 24)
        Me.Pic_CrWeb_IconClose.TabIndex = 19
        Me.Pic_CrWeb_IconClose.TabStop = False
        '
        'Pic_CrWeb_Icon
        '
        Me.Pic_CrWeb_Icon.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.Pic_CrWeb_Icon.Location = New System.Drawing.Point(250, 104)
        Me.Pic_CrWeb_Icon.Name = "Pic_CrWeb_Icon"
        Me.MenuBar.SetSandBarMenu(Me.Pic_CrWeb_Icon, Me.Mnu_Layout_Pic)
        Me.Pic_CrWeb_Icon.Size = New System.Drawing.Size(24, 24)
        Me.Pic_CrWeb_Icon.TabIndex = 17
        Me.Pic_CrWeb_Icon.TabStop = False
        '
        'Tx_Help_2_Link
        '
        Me.Tx_Help_2_Link.Location = New System.Drawing.Point(232, 552)
        Me.Tx_Help_2_Link.MaxLength = 10
        Me.Tx_Help_2_Link.Name = "Tx_Help_2_Link"
        Me.MenuBar.SetSandBarMenu(Me.Tx_Help_2_Link, Me.MnuCon_XpProjectDat_Side)
        Me.Tx_Help_2_Link.Size = New System.Drawing.Size(70, 21)
        Me.Tx_Help_2_Link.TabIndex = 20
        Me.Tx_Help_2_Link.TabStop = False
        Me.Tx_Help_2_Link.Text = ""
        Me.Tx_Help_2_Link.Visible = False
        '
        'Pic_Help_2_ScreenShot
        '
        Me.Pic_Help_2_ScreenShot.BackColor = System.Drawing.Color.FromArgb(CType(203, Byte), CType(216, Byte), CType(172, Byte))
        Me.Pic_Help_2_ScreenShot.Location = New System.Drawing.Point(230, 195)
        Me.Pic_Help_2_ScreenShot.Name = "Pic_Help_2_ScreenShot"
        Me.MenuBar.SetSandBarMenu(Me.Pic_Help_2_ScreenShot, Me.Mnu_Layout_Pic)
        Me.Pic_Help_2_ScreenShot.Size = New System.Drawing.Size(100, 80)
        Me.Pic_Help_2_ScreenShot.TabIndex = 29
        Me.Pic_Help_2_ScreenShot.TabStop = False
        Me.Pic_Help_2_ScreenShot.Visible = False
        '
        'ToolBar
        '
        Me.ToolBar.AllowHorizontalDock = False
        Me.ToolBar.AllowVerticalDock = False
        Me.ToolBar.Buttons.AddRange(New TD.SandBar.ToolbarItemBase() {Me.Btn_ProjektDel, Me.Btn_NewProjekt, Me.Btn_LayoutWahl, Me.Btn_Uebernehmen, Me.Btn_Bearbeiten, Me.Btn_Save, Me.Btn_Verwerfen, Me.Btn_Cancel, Me.Btn_Delete, Me.Btn_Create, Me.Btn_eBook, Me.Btn_eBook_Web})
        Me.ToolBar.Closable = False
        Me.ToolBar.DockLine = 1
        Me.ToolBar.DrawActionsButton = False
        Me.ToolBar.Guid = New System.Guid("d7926172-00cb-4568-bb45-c860f34f6b73")
        Me.ToolBar.Location = New System.Drawing.Point(2, 24)
        Me.ToolBar.Name = "ToolBar"
        Me.ToolBar.Size = New System.Drawing.Size(901, 26)
        Me.ToolBar.Stretch = True
        Me.ToolBar.TabIndex = 1
        Me.ToolBar.TabStop = False
        Me.ToolBar.Tearable = False
        Me.ToolBar.Text = "ToolBar1"
        '
        'Btn_ProjektDel
        '
        Me.Btn_ProjektDel.Icon = CType(resources.GetObject("Btn_ProjektDel.Icon"), System.Drawing.Icon)
        Me.Btn_ProjektDel.Tag = "Btn_ProjektDel"
        Me.Btn_ProjektDel.Text = "Löschen"
        Me.Btn_ProjektDel.ToolTipText = "Projekt löschen"
        '
        'Btn_NewProjekt
        '
        Me.Btn_NewProjekt.BeginGroup = True
        Me.Btn_NewProjekt.Icon = CType(resources.GetObject("Btn_NewProjekt.Icon"), System.Drawing.Icon)
        Me.Btn_NewProjekt.Tag = "Btn_NewProjekt"
        Me.Btn_NewProjekt.Text = "Neu"
        Me.Btn_NewProjekt.ToolTipText = "Neues Projekt anlegen"
        '
        'Btn_LayoutWahl
        '
        Me.Btn_LayoutWahl.BeginGroup = True
        Me.Btn_LayoutWahl.Icon = CType(resources.GetObject("Btn_LayoutWahl.Icon"), System.Drawing.Icon)
        Me.Btn_LayoutWahl.Importance = TD.SandBar.ToolbarItemBase.ToolBarItemImportance.Highest
        Me.Btn_LayoutWahl.MenuItems.AddRange(New TD.SandBar.MenuButtonItem() {Me.Mnu_Layout_Help_1, Me.Mnu_Layout_Help_2})
        Me.Btn_LayoutWahl.Tag = "Btn_LayoutWahl"
        Me.Btn_LayoutWahl.Text = "Layout"
        Me.Btn_LayoutWahl.ToolTipText = "Auswahl Layout Seiten"
        '
        'Mnu_Layout_Help_1
        '
        Me.Mnu_Layout_Help_1.BeginGroup = True
        Me.Mnu_Layout_Help_1.Icon = CType(resources.GetObject("Mnu_Layout_Help_1.Icon"), System.Drawing.Icon)
        Me.Mnu_Layout_Help_1.Text = "Help Layout"
        '
        'Mnu_Layout_Help_2
        '
        Me.Mnu_Layout_Help_2.BeginGroup = True
        Me.Mnu_Layout_Help_2.Icon = CType(resources.GetObject("Mnu_Layout_Help_2.Icon"), System.Drawing.Icon)
        Me.Mnu_Layout_Help_2.Tag = "Mnu_Layout_Help_2"
        Me.Mnu_Layout_Help_2.Text = "Help Layout 2"
        '
        'Btn_Uebernehmen
        '
        Me.Btn_Uebernehmen.BeginGroup = True
        Me.Btn_Uebernehmen.Icon = CType(resources.GetObject("Btn_Uebernehmen.Icon"), System.Drawing.Icon)
        Me.Btn_Uebernehmen.Tag = "Btn_Uebernehmen"
        Me.Btn_Uebernehmen.Text = "Übernehmen"
        Me.Btn_Uebernehmen.ToolTipText = "Layout übernehmen"
        '
        'Btn_Bearbeiten
        '
        Me.Btn_Bearbeiten.BeginGroup = True
        Me.Btn_Bearbeiten.Icon = CType(resources.GetObject("Btn_Bearbeiten.Icon"), System.Drawing.Icon)
        Me.Btn_Bearbeiten.Tag = "Btn_Bearbeiten"
        Me.Btn_Bearbeiten.Text = "Edit"
        Me.Btn_Bearbeiten.ToolTipText = "Layout bearbeiten"
        '
        'Btn_Save
        '
        Me.Btn_Save.Icon = CType(resources.GetObject("Btn_Save.Icon"), System.Drawing.Icon)
        Me.Btn_Save.Tag = "Btn_Save"
        Me.Btn_Save.Text = "Save"
        Me.Btn_Save.ToolTipText = "Layout speichern"
        '
        'Btn_Verwerfen
        '
        Me.Btn_Verwerfen.Icon = CType(resources.GetObject("Btn_Verwerfen.Icon"), System.Drawing.Icon)
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
    End Sub
#End Region
End Class
