Imports ptxp1102
Imports TD.SandBar
Imports System.ComponentModel


Partial Public Class FrmAuthor
    Inherits System.Windows.Forms.Form

#Region " Vom Windows Form Designer generierter Code "


    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart2()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(FrmAuthor))


        '
        'Btn_Verwerfen
        '
        Btn_Verwerfen.Tag = "Btn_Verwerfen"
        Btn_Verwerfen.Text = "Undo"
        Btn_Verwerfen.ToolTipText = "Eingabe verwerfen"
        '
        'Btn_Cancel
        '
        Btn_Cancel.Icon = CType(resources.GetObject("Btn_Cancel.Icon"), System.Drawing.Icon)
        Btn_Cancel.Tag = "Btn_Cancel"
        Btn_Cancel.Text = "Cancel"
        Btn_Cancel.ToolTipText = "Bearbeitung abbrechen"
        '
        'Btn_Delete
        '
        Btn_Delete.Icon = CType(resources.GetObject("Btn_Delete.Icon"), System.Drawing.Icon)
        Btn_Delete.Tag = "Btn_Delete"
        Btn_Delete.Text = "Löschen"
        Btn_Delete.ToolTipText = "Layout löschen"
        '
        'Btn_Create
        '
        Btn_Create.BeginGroup = True
        Btn_Create.Icon = CType(resources.GetObject("Btn_Create.Icon"), System.Drawing.Icon)
        Btn_Create.Tag = "Btn_Create"
        Btn_Create.Text = "Create Side"
        Btn_Create.ToolTipText = "Seite für das eBook erstellen"
        '
        'Btn_eBook
        '
        Btn_eBook.BeginGroup = True
        Btn_eBook.Icon = CType(resources.GetObject("Btn_eBook.Icon"), System.Drawing.Icon)
        Btn_eBook.Tag = "Btn_eBook"
        Btn_eBook.Text = "eBook"
        Btn_eBook.ToolTipText = "eBook komplett erstellen"
        '
        'Btn_eBook_Web
        '
        Btn_eBook_Web.BeginGroup = True
        Btn_eBook_Web.Icon = CType(resources.GetObject("Btn_eBook_Web.Icon"), System.Drawing.Icon)
        Btn_eBook_Web.Tag = "Btn_eBook_Web"
        Btn_eBook_Web.Text = "Web"
        Btn_eBook_Web.ToolTipText = "Web eBook erstellen"
        '
        'XpTaskLeft
        '
        XpTaskLeft.AutoScroll = True
        XpTaskLeft.BackColor = System.Drawing.Color.Transparent
        XpTaskLeft.Controls.Add(Me.XpProjektInhalt)
        XpTaskLeft.Controls.Add(Me.XpProjekte)
        XpTaskLeft.Dock = System.Windows.Forms.DockStyle.Left
        XpTaskLeft.DockPadding.All = 6
        XpTaskLeft.Location = New System.Drawing.Point(0, 50)
        XpTaskLeft.Name = "XpTaskLeft"
        XpTaskLeft.Size = New System.Drawing.Size(256, 534)
        XpTaskLeft.TabIndex = 9
        '
        'XpProjektInhalt
        '
        XpProjektInhalt.BackColor = System.Drawing.Color.Transparent
        XpProjektInhalt.Controls.Add(Me.TrvInhalt)
        XpProjektInhalt.Dock = System.Windows.Forms.DockStyle.Top
        XpProjektInhalt.DockPadding.Bottom = 5
        XpProjektInhalt.DockPadding.Left = 5
        XpProjektInhalt.DockPadding.Right = 5
        XpProjektInhalt.DockPadding.Top = 44
        XpProjektInhalt.HeaderText = "Projektinhalt"
        XpProjektInhalt.Highlighted = True
        XpProjektInhalt.Icon = CType(resources.GetObject("XpProjektInhalt.Icon"), System.Drawing.Icon)
        XpProjektInhalt.Location = New System.Drawing.Point(6, 240)
        XpProjektInhalt.Name = "XpProjektInhalt"
        XpProjektInhalt.Size = New System.Drawing.Size(244, 288)
        XpProjektInhalt.Style = ptxp1102.TaskBoxStyle.VistaFrame
        XpProjektInhalt.TabIndex = 1
        '
        'XpProjekte
        '
        XpProjekte.BackColor = System.Drawing.Color.Transparent
        XpProjekte.Controls.Add(Me.TrvProject)
        XpProjekte.Dock = System.Windows.Forms.DockStyle.Top
        XpProjekte.DockPadding.Bottom = 5
        XpProjekte.DockPadding.Left = 5
        XpProjekte.DockPadding.Right = 5
        XpProjekte.DockPadding.Top = 44
        XpProjekte.HeaderText = "Projektmappe"
        XpProjekte.Highlighted = True
        XpProjekte.Icon = CType(resources.GetObject("XpProjekte.Icon"), System.Drawing.Icon)
        XpProjekte.Location = New System.Drawing.Point(6, 6)
        XpProjekte.Name = "XpProjekte"
        XpProjekte.Size = New System.Drawing.Size(244, 234)
        XpProjekte.Style = ptxp1102.TaskBoxStyle.VistaFrame
        XpProjekte.TabIndex = 0
        '
        'SplitterLeft
        '
        Me.SplitterLeft.Location = New System.Drawing.Point(256, 50)
        Me.SplitterLeft.MinExtra = 440
        Me.SplitterLeft.MinSize = 250
        Me.SplitterLeft.Name = "SplitterLeft"
        Me.SplitterLeft.Size = New System.Drawing.Size(2, 534)
        Me.SplitterLeft.TabIndex = 10
        Me.SplitterLeft.TabStop = False
        '
        'XpTaskCenter
        '
        XpTaskCenter.AutoScroll = True
        XpTaskCenter.BackColor = System.Drawing.Color.Transparent
        XpTaskCenter.Controls.Add(Me.Xp_1_Create_WebHelp)
        XpTaskCenter.Controls.Add(Me.XpLayout_Help_2)
        XpTaskCenter.Controls.Add(Me.XpLayout_Help_1)
        XpTaskCenter.Controls.Add(Me.XpPanelVz)
        XpTaskCenter.Controls.Add(Me.XpProjectDat)
        XpTaskCenter.Dock = System.Windows.Forms.DockStyle.Fill
        XpTaskCenter.DockPadding.All = 4
        XpTaskCenter.Location = New System.Drawing.Point(258, 50)
        XpTaskCenter.Name = "XpTaskCenter"
        XpTaskCenter.Size = New System.Drawing.Size(645, 534)
        XpTaskCenter.TabIndex = 11
        '
        'Xp_1_Create_WebHelp
        '
        Xp_1_Create_WebHelp.BackColor = System.Drawing.Color.Transparent
        Xp_1_Create_WebHelp.Controls.Add(Me.Btn_CrWeb_View)
        Xp_1_Create_WebHelp.Controls.Add(Me.Btn_CrWeb_Create)
        Xp_1_Create_WebHelp.Controls.Add(Me.Btn_CrWeb_Abort)
        Xp_1_Create_WebHelp.Controls.Add(Me.Xp_2_Create_WebHelp)
        Xp_1_Create_WebHelp.DockPadding.Bottom = 8
        Xp_1_Create_WebHelp.DockPadding.Left = 8
        Xp_1_Create_WebHelp.DockPadding.Right = 8
        Xp_1_Create_WebHelp.DockPadding.Top = 48
        Xp_1_Create_WebHelp.HeaderText = "Create - QuickHelp - Web"
        Xp_1_Create_WebHelp.Icon = CType(resources.GetObject("Xp_1_Create_WebHelp.Icon"), System.Drawing.Icon)
        Xp_1_Create_WebHelp.Location = New System.Drawing.Point(408, 512)
        Xp_1_Create_WebHelp.Name = "Xp_1_Create_WebHelp"
        Xp_1_Create_WebHelp.Size = New System.Drawing.Size(10, 10)
        Xp_1_Create_WebHelp.TabIndex = 29
        Xp_1_Create_WebHelp.Visible = False
        '
        'Btn_CrWeb_View
        '
        Me.Btn_CrWeb_View.Enabled = False
        Me.Btn_CrWeb_View.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Btn_CrWeb_View.Location = New System.Drawing.Point(192, 376)
        Me.Btn_CrWeb_View.Name = "Btn_CrWeb_View"
        Me.Btn_CrWeb_View.Size = New System.Drawing.Size(100, 25)
        Me.Btn_CrWeb_View.TabIndex = 29
        Me.Btn_CrWeb_View.Text = "&Vorschau"
        '
        'Btn_CrWeb_Create
        '
        Me.Btn_CrWeb_Create.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Btn_CrWeb_Create.Location = New System.Drawing.Point(296, 376)
        Me.Btn_CrWeb_Create.Name = "Btn_CrWeb_Create"
        Me.Btn_CrWeb_Create.Size = New System.Drawing.Size(100, 25)
        Me.Btn_CrWeb_Create.TabIndex = 28
        Me.Btn_CrWeb_Create.Text = "&Create"
        '
        'Btn_CrWeb_Abort
        '
        Me.Btn_CrWeb_Abort.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Btn_CrWeb_Abort.Location = New System.Drawing.Point(400, 376)
        Me.Btn_CrWeb_Abort.Name = "Btn_CrWeb_Abort"
        Me.Btn_CrWeb_Abort.Size = New System.Drawing.Size(100, 25)
        Me.Btn_CrWeb_Abort.TabIndex = 27
        Me.Btn_CrWeb_Abort.Text = "&Abbruch"
        '
        'Xp_2_Create_WebHelp
        '
        Xp_2_Create_WebHelp.BackColor = System.Drawing.Color.Transparent
        Xp_2_Create_WebHelp.Controls.Add(Me.Cb_CrWeb_Start_Page)
        Xp_2_Create_WebHelp.Controls.Add(Me.Lbl_CrWeb_Start_Page)
        Xp_2_Create_WebHelp.Controls.Add(Me.Tx_CrWeb_Logo_Link)
        Xp_2_Create_WebHelp.Controls.Add(Me.Lbl_CrWeb_Logo_Link)
        Xp_2_Create_WebHelp.Controls.Add(Me.Lbl_CrWeb_Status)
        Xp_2_Create_WebHelp.Controls.Add(Me.Pic_CrWeb_Logo)
        Xp_2_Create_WebHelp.Controls.Add(Me.Lbl_CrWeb_Logo)
        Xp_2_Create_WebHelp.Controls.Add(Me.Pic_CrWeb_IconOpen)
        Xp_2_Create_WebHelp.Controls.Add(Me.Cb_CrWeb_Skins)
        Xp_2_Create_WebHelp.Controls.Add(Me.Lbl_CrWeb_Skins)
        Xp_2_Create_WebHelp.Controls.Add(Me.Lbl_CrWeb_IconOpen)
        Xp_2_Create_WebHelp.Controls.Add(Me.Pic_CrWeb_IconClose)
        Xp_2_Create_WebHelp.Controls.Add(Me.Lbl_CrWeb_IconClose)
        Xp_2_Create_WebHelp.Controls.Add(Me.Pic_CrWeb_Icon)
        Xp_2_Create_WebHelp.Controls.Add(Me.Lbl_CrWeb_Icon)
        Xp_2_Create_WebHelp.Controls.Add(Me.Tx_CrWeb_Titel)
        Xp_2_Create_WebHelp.Controls.Add(Me.Lbl_CrWeb_Titel)
        Xp_2_Create_WebHelp.Dock = System.Windows.Forms.DockStyle.Top
        Xp_2_Create_WebHelp.DockPadding.Bottom = 4
        Xp_2_Create_WebHelp.DockPadding.Left = 4
        Xp_2_Create_WebHelp.DockPadding.Right = 4
        Xp_2_Create_WebHelp.DockPadding.Top = 44
        Xp_2_Create_WebHelp.HeaderText = "Einstellungen"
        Xp_2_Create_WebHelp.Highlighted = True
        Xp_2_Create_WebHelp.Location = New System.Drawing.Point(8, 48)
        Xp_2_Create_WebHelp.Name = "Xp_2_Create_WebHelp"
        Xp_2_Create_WebHelp.Size = New System.Drawing.Size(0, 312)
        Xp_2_Create_WebHelp.Style = ptxp1102.BoxStyle.VistaFrame
        Xp_2_Create_WebHelp.TabIndex = 0
        '
        'Cb_CrWeb_Start_Page
        '
        Me.Cb_CrWeb_Start_Page.Location = New System.Drawing.Point(250, 240)
        Me.Cb_CrWeb_Start_Page.Name = "Cb_CrWeb_Start_Page"
        Me.Cb_CrWeb_Start_Page.Size = New System.Drawing.Size(250, 21)
        Me.Cb_CrWeb_Start_Page.TabIndex = 32
        Me.Cb_CrWeb_Start_Page.Text = "Select Start Page"
        '
        'Lbl_CrWeb_Start_Page
        '
        Me.Lbl_CrWeb_Start_Page.AutoSize = True
        Me.Lbl_CrWeb_Start_Page.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Lbl_CrWeb_Start_Page.Location = New System.Drawing.Point(10, 243)
        Me.Lbl_CrWeb_Start_Page.Name = "Lbl_CrWeb_Start_Page"
        Me.Lbl_CrWeb_Start_Page.Size = New System.Drawing.Size(61, 16)
        Me.Lbl_CrWeb_Start_Page.TabIndex = 31
        Me.Lbl_CrWeb_Start_Page.Text = "Start Page:"
        Me.Lbl_CrWeb_Start_Page.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Lbl_CrWeb_Start_Page.UseMnemonic = False
        '
        'Tx_CrWeb_Logo_Link
        '
        Me.Tx_CrWeb_Logo_Link.Location = New System.Drawing.Point(250, 216)
        Me.Tx_CrWeb_Logo_Link.Name = "Tx_CrWeb_Logo_Link"
        Me.Tx_CrWeb_Logo_Link.Size = New System.Drawing.Size(250, 20)
        Me.Tx_CrWeb_Logo_Link.TabIndex = 30
        Me.Tx_CrWeb_Logo_Link.Text = ""
        '
        'Lbl_CrWeb_Logo_Link
        '
        Me.Lbl_CrWeb_Logo_Link.AutoSize = True
        Me.Lbl_CrWeb_Logo_Link.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Lbl_CrWeb_Logo_Link.Location = New System.Drawing.Point(10, 218)
        Me.Lbl_CrWeb_Logo_Link.Name = "Lbl_CrWeb_Logo_Link"
        Me.Lbl_CrWeb_Logo_Link.Size = New System.Drawing.Size(56, 16)
        Me.Lbl_CrWeb_Logo_Link.TabIndex = 29
        Me.Lbl_CrWeb_Logo_Link.Text = "Logo Link:"
        Me.Lbl_CrWeb_Logo_Link.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Lbl_CrWeb_Logo_Link.UseMnemonic = False
        '
        'Lbl_CrWeb_Status
        '
        Me.Lbl_CrWeb_Status.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Lbl_CrWeb_Status.Location = New System.Drawing.Point(10, 270)
        Me.Lbl_CrWeb_Status.Name = "Lbl_CrWeb_Status"
        Me.Lbl_CrWeb_Status.Size = New System.Drawing.Size(490, 20)
        Me.Lbl_CrWeb_Status.TabIndex = 28
        Me.Lbl_CrWeb_Status.Text = "Bereit ..."
        Me.Lbl_CrWeb_Status.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Lbl_CrWeb_Status.UseMnemonic = False
        '
        'Lbl_CrWeb_Logo
        '
        Me.Lbl_CrWeb_Logo.AutoSize = True
        Me.Lbl_CrWeb_Logo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Lbl_CrWeb_Logo.Location = New System.Drawing.Point(10, 192)
        Me.Lbl_CrWeb_Logo.Name = "Lbl_CrWeb_Logo"
        Me.Lbl_CrWeb_Logo.Size = New System.Drawing.Size(98, 16)
        Me.Lbl_CrWeb_Logo.TabIndex = 22
        Me.Lbl_CrWeb_Logo.Text = "Logo (Gif 120x14):"
        Me.Lbl_CrWeb_Logo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Lbl_CrWeb_Logo.UseMnemonic = False
        '
        'Cb_CrWeb_Skins
        '
        Me.Cb_CrWeb_Skins.Location = New System.Drawing.Point(250, 79)
        Me.Cb_CrWeb_Skins.Name = "Cb_CrWeb_Skins"
        Me.Cb_CrWeb_Skins.Size = New System.Drawing.Size(250, 21)
        Me.Cb_CrWeb_Skins.TabIndex = 16
        '
        'Lbl_CrWeb_Skins
        '
        Me.Lbl_CrWeb_Skins.AutoSize = True
        Me.Lbl_CrWeb_Skins.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Lbl_CrWeb_Skins.Location = New System.Drawing.Point(10, 81)
        Me.Lbl_CrWeb_Skins.Name = "Lbl_CrWeb_Skins"
        Me.Lbl_CrWeb_Skins.Size = New System.Drawing.Size(35, 16)
        Me.Lbl_CrWeb_Skins.TabIndex = 15
        Me.Lbl_CrWeb_Skins.Text = "Skins:"
        Me.Lbl_CrWeb_Skins.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Lbl_CrWeb_Skins.UseMnemonic = False
        '
        'Lbl_CrWeb_IconOpen
        '
        Me.Lbl_CrWeb_IconOpen.AutoSize = True
        Me.Lbl_CrWeb_IconOpen.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Lbl_CrWeb_IconOpen.Location = New System.Drawing.Point(10, 164)
        Me.Lbl_CrWeb_IconOpen.Name = "Lbl_CrWeb_IconOpen"
        Me.Lbl_CrWeb_IconOpen.Size = New System.Drawing.Size(91, 16)
        Me.Lbl_CrWeb_IconOpen.TabIndex = 21
        Me.Lbl_CrWeb_IconOpen.Text = "Menü Open Icon:"
        Me.Lbl_CrWeb_IconOpen.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Lbl_CrWeb_IconOpen.UseMnemonic = False
        '
        'Lbl_CrWeb_IconClose
        '
        Me.Lbl_CrWeb_IconClose.AutoSize = True
        Me.Lbl_CrWeb_IconClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Lbl_CrWeb_IconClose.Location = New System.Drawing.Point(10, 136)
        Me.Lbl_CrWeb_IconClose.Name = "Lbl_CrWeb_IconClose"
        Me.Lbl_CrWeb_IconClose.Size = New System.Drawing.Size(92, 16)
        Me.Lbl_CrWeb_IconClose.TabIndex = 20
        Me.Lbl_CrWeb_IconClose.Text = "Menü Close Icon:"
        Me.Lbl_CrWeb_IconClose.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Lbl_CrWeb_IconClose.UseMnemonic = False
        '
        'Lbl_CrWeb_Icon
        '
        Me.Lbl_CrWeb_Icon.AutoSize = True
        Me.Lbl_CrWeb_Icon.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Lbl_CrWeb_Icon.Location = New System.Drawing.Point(10, 108)
        Me.Lbl_CrWeb_Icon.Name = "Lbl_CrWeb_Icon"
        Me.Lbl_CrWeb_Icon.Size = New System.Drawing.Size(137, 16)
        Me.Lbl_CrWeb_Icon.TabIndex = 18
        Me.Lbl_CrWeb_Icon.Text = "WebHelp Icon (Gif 20x20):"
        Me.Lbl_CrWeb_Icon.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Lbl_CrWeb_Icon.UseMnemonic = False
        '
        'Tx_CrWeb_Titel
        '
        Me.Tx_CrWeb_Titel.Location = New System.Drawing.Point(250, 55)
        Me.Tx_CrWeb_Titel.Name = "Tx_CrWeb_Titel"
        Me.Tx_CrWeb_Titel.Size = New System.Drawing.Size(250, 20)
        Me.Tx_CrWeb_Titel.TabIndex = 14
        Me.Tx_CrWeb_Titel.Text = ""
        '
        'Lbl_CrWeb_Titel
        '
        Me.Lbl_CrWeb_Titel.AutoSize = True
        Me.Lbl_CrWeb_Titel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Lbl_CrWeb_Titel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Lbl_CrWeb_Titel.Location = New System.Drawing.Point(10, 57)
        Me.Lbl_CrWeb_Titel.Name = "Lbl_CrWeb_Titel"
        Me.Lbl_CrWeb_Titel.Size = New System.Drawing.Size(79, 16)
        Me.Lbl_CrWeb_Titel.TabIndex = 13
        Me.Lbl_CrWeb_Titel.Text = "WebHelp Titel:"
        Me.Lbl_CrWeb_Titel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Lbl_CrWeb_Titel.UseMnemonic = False
        '
        'XpLayout_Help_2
        '
        Me.XpLayout_Help_2.BackColor = System.Drawing.Color.Transparent
        Me.XpLayout_Help_2.Controls.Add(Me.XpBox2_Help_2)
        Me.XpLayout_Help_2.Controls.Add(Me.XpBox1_Help_2)
        Me.XpLayout_Help_2.DockPadding.Bottom = 8
        Me.XpLayout_Help_2.DockPadding.Left = 8
        Me.XpLayout_Help_2.DockPadding.Right = 8
        Me.XpLayout_Help_2.DockPadding.Top = 48
        Me.XpLayout_Help_2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XpLayout_Help_2.Icon = CType(resources.GetObject("XpLayout_Help_2.Icon"), System.Drawing.Icon)
        Me.XpLayout_Help_2.Location = New System.Drawing.Point(388, 512)
        Me.XpLayout_Help_2.Name = "XpLayout_Help_2"
        Me.XpLayout_Help_2.Size = New System.Drawing.Size(10, 10)
        Me.XpLayout_Help_2.TabIndex = 28
        Me.XpLayout_Help_2.TabStop = False
        Me.XpLayout_Help_2.Visible = False
        '
        'XpBox2_Help_2
        '
        Me.XpBox2_Help_2.BackColor = System.Drawing.Color.Transparent
        Me.XpBox2_Help_2.Controls.Add(Me.Rb_Help_2_Pic_Center)
        Me.XpBox2_Help_2.Controls.Add(Me.Rb_Help_2_Pic_Left)
        Me.XpBox2_Help_2.Controls.Add(Me.Lbl_Help_2_Pic_Ausrichtung)
        Me.XpBox2_Help_2.Controls.Add(Me.Pic_Help_2_ScreenShot)
        Me.XpBox2_Help_2.Controls.Add(Me.Lbl_Help_2_ScreenShot)
        Me.XpBox2_Help_2.Controls.Add(Me.Rb_Help_2_Border_Nein)
        Me.XpBox2_Help_2.Controls.Add(Me.Rb_Help_2_Border_Ja)
        Me.XpBox2_Help_2.Controls.Add(Me.Lbl_Help_2_Border)
        Me.XpBox2_Help_2.Controls.Add(Me.Tx_Help_2_Row_KurzBeschr)
        Me.XpBox2_Help_2.Controls.Add(Me.Lbl_Help_2_Row_KurzBeschr)
        Me.XpBox2_Help_2.Controls.Add(Me.Tx_Help_2_Row_Titel)
        Me.XpBox2_Help_2.Controls.Add(Me.Lbl_Help_2_Row_Titel)
        Me.XpBox2_Help_2.Controls.Add(Me.Tx_Help_2_Link)
        Me.XpBox2_Help_2.Controls.Add(Me.Lbl_Help_2_Link)
        Me.XpBox2_Help_2.Controls.Add(Me.Tx_Help_2_Link_Text)
        Me.XpBox2_Help_2.Controls.Add(Me.Lbl_Help_2_Link_Text)
        Me.XpBox2_Help_2.Controls.Add(Me.Cb_Help_2_Icon_Select)
        Me.XpBox2_Help_2.Controls.Add(Me.Lbl_Help_2_Icon_Select)
        Me.XpBox2_Help_2.Controls.Add(Me.Cb_Help_2_Table_Select)
        Me.XpBox2_Help_2.Controls.Add(Me.Lbl_Help_2_Table_Select)
        Me.XpBox2_Help_2.Controls.Add(Me.Tx_Help_2_Table_Row)
        Me.XpBox2_Help_2.Controls.Add(Me.Lbl_Help_2_Table_Row)
        Me.XpBox2_Help_2.Controls.Add(Me.Lbl_Trv_Help_2)
        Me.XpBox2_Help_2.Controls.Add(Me.Trv_Help_2)
        Me.XpBox2_Help_2.Controls.Add(Me.Tx_Help_2_Table_Titel_2)
        Me.XpBox2_Help_2.Controls.Add(Me.Lbl_Help_2_Table_Titel_2)
        Me.XpBox2_Help_2.Controls.Add(Me.Tx_Help_2_Table_Titel_1)
        Me.XpBox2_Help_2.Controls.Add(Me.Lbl_Help_2_Table_Titel_1)
        Me.XpBox2_Help_2.Controls.Add(Me.Tx_Help_2_Text_Titel)
        Me.XpBox2_Help_2.Controls.Add(Me.Lbl_Help_2_Text_Titel)
        Me.XpBox2_Help_2.Controls.Add(Me.TB_Help_2)
        Me.XpBox2_Help_2.Controls.Add(Me.Tx_Help_2_Text)
        Me.XpBox2_Help_2.Controls.Add(Me.Lbl_Help_2_Text)
        Me.XpBox2_Help_2.Dock = System.Windows.Forms.DockStyle.Top
        Me.XpBox2_Help_2.DockPadding.Bottom = 4
        Me.XpBox2_Help_2.DockPadding.Left = 1
        Me.XpBox2_Help_2.DockPadding.Right = 1
        Me.XpBox2_Help_2.DockPadding.Top = 40
        Me.XpBox2_Help_2.HeaderText = "Seiteninhalt:"
        Me.XpBox2_Help_2.Highlighted = True
        Me.XpBox2_Help_2.Location = New System.Drawing.Point(8, 192)
        Me.XpBox2_Help_2.Name = "XpBox2_Help_2"
        Me.XpBox2_Help_2.Size = New System.Drawing.Size(0, 776)
        Me.XpBox2_Help_2.TabIndex = 1
        '
        'Rb_Help_2_Pic_Center
        '
        Me.Rb_Help_2_Pic_Center.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Rb_Help_2_Pic_Center.Location = New System.Drawing.Point(430, 215)
        Me.Rb_Help_2_Pic_Center.Name = "Rb_Help_2_Pic_Center"
        Me.Rb_Help_2_Pic_Center.Size = New System.Drawing.Size(176, 17)
        Me.Rb_Help_2_Pic_Center.TabIndex = 32
        Me.Rb_Help_2_Pic_Center.Text = "Center"
        Me.Rb_Help_2_Pic_Center.Visible = False
        '
        'Rb_Help_2_Pic_Left
        '
        Me.Rb_Help_2_Pic_Left.Checked = True
        Me.Rb_Help_2_Pic_Left.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Rb_Help_2_Pic_Left.Location = New System.Drawing.Point(340, 215)
        Me.Rb_Help_2_Pic_Left.Name = "Rb_Help_2_Pic_Left"
        Me.Rb_Help_2_Pic_Left.Size = New System.Drawing.Size(76, 17)
        Me.Rb_Help_2_Pic_Left.TabIndex = 31
        Me.Rb_Help_2_Pic_Left.TabStop = True
        Me.Rb_Help_2_Pic_Left.Text = "Links"
        Me.Rb_Help_2_Pic_Left.Visible = False
        '
        'Lbl_Help_2_Pic_Ausrichtung
        '
        Me.Lbl_Help_2_Pic_Ausrichtung.AutoSize = True
        Me.Lbl_Help_2_Pic_Ausrichtung.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Lbl_Help_2_Pic_Ausrichtung.Location = New System.Drawing.Point(340, 195)
        Me.Lbl_Help_2_Pic_Ausrichtung.Name = "Lbl_Help_2_Pic_Ausrichtung"
        Me.Lbl_Help_2_Pic_Ausrichtung.Size = New System.Drawing.Size(77, 17)
        Me.Lbl_Help_2_Pic_Ausrichtung.TabIndex = 30
        Me.Lbl_Help_2_Pic_Ausrichtung.Text = "Ausrichtung:"
        Me.Lbl_Help_2_Pic_Ausrichtung.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Lbl_Help_2_Pic_Ausrichtung.UseMnemonic = False
        Me.Lbl_Help_2_Pic_Ausrichtung.Visible = False
        '
        'Lbl_Help_2_ScreenShot
        '
        Me.Lbl_Help_2_ScreenShot.AutoSize = True
        Me.Lbl_Help_2_ScreenShot.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Lbl_Help_2_ScreenShot.Location = New System.Drawing.Point(10, 195)
        Me.Lbl_Help_2_ScreenShot.Name = "Lbl_Help_2_ScreenShot"
        Me.Lbl_Help_2_ScreenShot.Size = New System.Drawing.Size(73, 17)
        Me.Lbl_Help_2_ScreenShot.TabIndex = 28
        Me.Lbl_Help_2_ScreenShot.Text = "Screenshot:"
        Me.Lbl_Help_2_ScreenShot.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Lbl_Help_2_ScreenShot.UseMnemonic = False
        Me.Lbl_Help_2_ScreenShot.Visible = False
        '
        'Rb_Help_2_Border_Nein
        '
        Me.Rb_Help_2_Border_Nein.Enabled = False
        Me.Rb_Help_2_Border_Nein.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Rb_Help_2_Border_Nein.Location = New System.Drawing.Point(344, 408)
        Me.Rb_Help_2_Border_Nein.Name = "Rb_Help_2_Border_Nein"
        Me.Rb_Help_2_Border_Nein.Size = New System.Drawing.Size(130, 17)
        Me.Rb_Help_2_Border_Nein.TabIndex = 27
        Me.Rb_Help_2_Border_Nein.Text = "ohne"
        Me.Rb_Help_2_Border_Nein.Visible = False
        '
        'Rb_Help_2_Border_Ja
        '
        Me.Rb_Help_2_Border_Ja.Enabled = False
        Me.Rb_Help_2_Border_Ja.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Rb_Help_2_Border_Ja.Location = New System.Drawing.Point(232, 408)
        Me.Rb_Help_2_Border_Ja.Name = "Rb_Help_2_Border_Ja"
        Me.Rb_Help_2_Border_Ja.Size = New System.Drawing.Size(90, 17)
        Me.Rb_Help_2_Border_Ja.TabIndex = 26
        Me.Rb_Help_2_Border_Ja.Text = "mit"
        Me.Rb_Help_2_Border_Ja.Visible = False
        '
        'Lbl_Help_2_Border
        '
        Me.Lbl_Help_2_Border.AutoSize = True
        Me.Lbl_Help_2_Border.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Lbl_Help_2_Border.Location = New System.Drawing.Point(16, 408)
        Me.Lbl_Help_2_Border.Name = "Lbl_Help_2_Border"
        Me.Lbl_Help_2_Border.Size = New System.Drawing.Size(47, 17)
        Me.Lbl_Help_2_Border.TabIndex = 25
        Me.Lbl_Help_2_Border.Text = "Border:"
        Me.Lbl_Help_2_Border.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Lbl_Help_2_Border.UseMnemonic = False
        Me.Lbl_Help_2_Border.Visible = False
        '
        'Tx_Help_2_Row_KurzBeschr
        '
        Me.Tx_Help_2_Row_KurzBeschr.Enabled = False
        Me.Tx_Help_2_Row_KurzBeschr.Location = New System.Drawing.Point(232, 440)
        Me.Tx_Help_2_Row_KurzBeschr.Name = "Tx_Help_2_Row_KurzBeschr"
        Me.Tx_Help_2_Row_KurzBeschr.Size = New System.Drawing.Size(380, 21)
        Me.Tx_Help_2_Row_KurzBeschr.TabIndex = 24
        Me.Tx_Help_2_Row_KurzBeschr.TabStop = False
        Me.Tx_Help_2_Row_KurzBeschr.Text = ""
        Me.Tx_Help_2_Row_KurzBeschr.Visible = False
        '
        'Lbl_Help_2_Row_KurzBeschr
        '
        Me.Lbl_Help_2_Row_KurzBeschr.AutoSize = True
        Me.Lbl_Help_2_Row_KurzBeschr.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Lbl_Help_2_Row_KurzBeschr.Location = New System.Drawing.Point(16, 440)
        Me.Lbl_Help_2_Row_KurzBeschr.Name = "Lbl_Help_2_Row_KurzBeschr"
        Me.Lbl_Help_2_Row_KurzBeschr.Size = New System.Drawing.Size(111, 17)
        Me.Lbl_Help_2_Row_KurzBeschr.TabIndex = 23
        Me.Lbl_Help_2_Row_KurzBeschr.Text = "Kurzbeschreibung:"
        Me.Lbl_Help_2_Row_KurzBeschr.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Lbl_Help_2_Row_KurzBeschr.UseMnemonic = False
        Me.Lbl_Help_2_Row_KurzBeschr.Visible = False
        '
        'Tx_Help_2_Row_Titel
        '
        Me.Tx_Help_2_Row_Titel.Enabled = False
        Me.Tx_Help_2_Row_Titel.Location = New System.Drawing.Point(232, 80)
        Me.Tx_Help_2_Row_Titel.Name = "Tx_Help_2_Row_Titel"
        Me.Tx_Help_2_Row_Titel.Size = New System.Drawing.Size(380, 21)
        Me.Tx_Help_2_Row_Titel.TabIndex = 22
        Me.Tx_Help_2_Row_Titel.TabStop = False
        Me.Tx_Help_2_Row_Titel.Text = ""
        Me.Tx_Help_2_Row_Titel.Visible = False
        '
        'Lbl_Help_2_Row_Titel
        '
        Me.Lbl_Help_2_Row_Titel.AutoSize = True
        Me.Lbl_Help_2_Row_Titel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Lbl_Help_2_Row_Titel.Location = New System.Drawing.Point(10, 82)
        Me.Lbl_Help_2_Row_Titel.Name = "Lbl_Help_2_Row_Titel"
        Me.Lbl_Help_2_Row_Titel.Size = New System.Drawing.Size(34, 17)
        Me.Lbl_Help_2_Row_Titel.TabIndex = 21
        Me.Lbl_Help_2_Row_Titel.Text = "Titel:"
        Me.Lbl_Help_2_Row_Titel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Lbl_Help_2_Row_Titel.UseMnemonic = False
        Me.Lbl_Help_2_Row_Titel.Visible = False
        '
        'Lbl_Help_2_Link
        '
        Me.Lbl_Help_2_Link.AutoSize = True
        Me.Lbl_Help_2_Link.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Lbl_Help_2_Link.Location = New System.Drawing.Point(16, 552)
        Me.Lbl_Help_2_Link.Name = "Lbl_Help_2_Link"
        Me.Lbl_Help_2_Link.Size = New System.Drawing.Size(73, 17)
        Me.Lbl_Help_2_Link.TabIndex = 19
        Me.Lbl_Help_2_Link.Text = "Linkeintrag:"
        Me.Lbl_Help_2_Link.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Lbl_Help_2_Link.UseMnemonic = False
        Me.Lbl_Help_2_Link.Visible = False
        '
        'Tx_Help_2_Link_Text
        '
        Me.Tx_Help_2_Link_Text.Location = New System.Drawing.Point(232, 528)
        Me.Tx_Help_2_Link_Text.Name = "Tx_Help_2_Link_Text"
        Me.Tx_Help_2_Link_Text.Size = New System.Drawing.Size(380, 21)
        Me.Tx_Help_2_Link_Text.TabIndex = 18
        Me.Tx_Help_2_Link_Text.TabStop = False
        Me.Tx_Help_2_Link_Text.Text = ""
        Me.Tx_Help_2_Link_Text.Visible = False
        '
        'Lbl_Help_2_Link_Text
        '
        Me.Lbl_Help_2_Link_Text.AutoSize = True
        Me.Lbl_Help_2_Link_Text.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Lbl_Help_2_Link_Text.Location = New System.Drawing.Point(16, 528)
        Me.Lbl_Help_2_Link_Text.Name = "Lbl_Help_2_Link_Text"
        Me.Lbl_Help_2_Link_Text.Size = New System.Drawing.Size(77, 17)
        Me.Lbl_Help_2_Link_Text.TabIndex = 17
        Me.Lbl_Help_2_Link_Text.Text = "Text Zelle 1:"
        Me.Lbl_Help_2_Link_Text.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Lbl_Help_2_Link_Text.UseMnemonic = False
        Me.Lbl_Help_2_Link_Text.Visible = False
        '
        'Cb_Help_2_Icon_Select
        '
        Me.Cb_Help_2_Icon_Select.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.Cb_Help_2_Icon_Select.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cb_Help_2_Icon_Select.ImageList = Me.IconWeb
        Me.Cb_Help_2_Icon_Select.Location = New System.Drawing.Point(232, 504)
        Me.Cb_Help_2_Icon_Select.Name = "Cb_Help_2_Icon_Select"
        Me.Cb_Help_2_Icon_Select.Size = New System.Drawing.Size(200, 22)
        Me.Cb_Help_2_Icon_Select.TabIndex = 16
        Me.Cb_Help_2_Icon_Select.TabStop = False
        Me.Cb_Help_2_Icon_Select.Visible = False
        '
        'IconWeb
        '
        Me.IconWeb.ImageSize = New System.Drawing.Size(16, 16)
        Me.IconWeb.ImageStream = CType(resources.GetObject("IconWeb.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.IconWeb.TransparentColor = System.Drawing.Color.Transparent
        '
        'Lbl_Help_2_Icon_Select
        '
        Me.Lbl_Help_2_Icon_Select.AutoSize = True
        Me.Lbl_Help_2_Icon_Select.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Lbl_Help_2_Icon_Select.Location = New System.Drawing.Point(16, 504)
        Me.Lbl_Help_2_Icon_Select.Name = "Lbl_Help_2_Icon_Select"
        Me.Lbl_Help_2_Icon_Select.Size = New System.Drawing.Size(73, 17)
        Me.Lbl_Help_2_Icon_Select.TabIndex = 15
        Me.Lbl_Help_2_Icon_Select.Text = "Select Icon:"
        Me.Lbl_Help_2_Icon_Select.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Lbl_Help_2_Icon_Select.UseMnemonic = False
        Me.Lbl_Help_2_Icon_Select.Visible = False
        '
        'Cb_Help_2_Table_Select
        '
        Me.Cb_Help_2_Table_Select.Location = New System.Drawing.Point(232, 480)
        Me.Cb_Help_2_Table_Select.Name = "Cb_Help_2_Table_Select"
        Me.Cb_Help_2_Table_Select.Size = New System.Drawing.Size(380, 21)
        Me.Cb_Help_2_Table_Select.TabIndex = 14
        Me.Cb_Help_2_Table_Select.TabStop = False
        Me.Cb_Help_2_Table_Select.Text = "Select"
        Me.Cb_Help_2_Table_Select.Visible = False
        '
        'Lbl_Help_2_Table_Select
        '
        Me.Lbl_Help_2_Table_Select.AutoSize = True
        Me.Lbl_Help_2_Table_Select.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Lbl_Help_2_Table_Select.Location = New System.Drawing.Point(16, 480)
        Me.Lbl_Help_2_Table_Select.Name = "Lbl_Help_2_Table_Select"
        Me.Lbl_Help_2_Table_Select.Size = New System.Drawing.Size(89, 17)
        Me.Lbl_Help_2_Table_Select.TabIndex = 13
        Me.Lbl_Help_2_Table_Select.Text = "Select Tabelle:"
        Me.Lbl_Help_2_Table_Select.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Lbl_Help_2_Table_Select.UseMnemonic = False
        Me.Lbl_Help_2_Table_Select.Visible = False
        '
        'Tx_Help_2_Table_Row
        '
        Me.Tx_Help_2_Table_Row.Location = New System.Drawing.Point(232, 632)
        Me.Tx_Help_2_Table_Row.Name = "Tx_Help_2_Table_Row"
        Me.Tx_Help_2_Table_Row.Size = New System.Drawing.Size(380, 21)
        Me.Tx_Help_2_Table_Row.TabIndex = 12
        Me.Tx_Help_2_Table_Row.TabStop = False
        Me.Tx_Help_2_Table_Row.Text = ""
        Me.Tx_Help_2_Table_Row.Visible = False
        '
        'Lbl_Help_2_Table_Row
        '
        Me.Lbl_Help_2_Table_Row.AutoSize = True
        Me.Lbl_Help_2_Table_Row.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Lbl_Help_2_Table_Row.Location = New System.Drawing.Point(24, 632)
        Me.Lbl_Help_2_Table_Row.Name = "Lbl_Help_2_Table_Row"
        Me.Lbl_Help_2_Table_Row.Size = New System.Drawing.Size(111, 17)
        Me.Lbl_Help_2_Table_Row.TabIndex = 11
        Me.Lbl_Help_2_Table_Row.Text = "Titel Tabellenzeile:"
        Me.Lbl_Help_2_Table_Row.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Lbl_Help_2_Table_Row.UseMnemonic = False
        Me.Lbl_Help_2_Table_Row.Visible = False
        '
        'Lbl_Trv_Help_2
        '
        Me.Lbl_Trv_Help_2.AutoSize = True
        Me.Lbl_Trv_Help_2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Lbl_Trv_Help_2.Location = New System.Drawing.Point(10, 696)
        Me.Lbl_Trv_Help_2.Name = "Lbl_Trv_Help_2"
        Me.Lbl_Trv_Help_2.Size = New System.Drawing.Size(71, 17)
        Me.Lbl_Trv_Help_2.TabIndex = 9
        Me.Lbl_Trv_Help_2.Text = "Gliederung:"
        Me.Lbl_Trv_Help_2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Lbl_Trv_Help_2.UseMnemonic = False
        Me.Lbl_Trv_Help_2.Visible = False
        '
        'Trv_Help_2
        '
        Me.Trv_Help_2.ImageList = Me.ImgList
        Me.Trv_Help_2.Location = New System.Drawing.Point(10, 720)
        Me.Trv_Help_2.Name = "Trv_Help_2"
        Me.Trv_Help_2.SelectedImageIndex = 1
        Me.Trv_Help_2.Size = New System.Drawing.Size(600, 40)
        Me.Trv_Help_2.TabIndex = 10
        Me.Trv_Help_2.TabStop = False
        Me.Trv_Help_2.Visible = False
        '
        'Tx_Help_2_Table_Titel_2
        '
        Me.Tx_Help_2_Table_Titel_2.Location = New System.Drawing.Point(240, 608)
        Me.Tx_Help_2_Table_Titel_2.Name = "Tx_Help_2_Table_Titel_2"
        Me.Tx_Help_2_Table_Titel_2.Size = New System.Drawing.Size(380, 21)
        Me.Tx_Help_2_Table_Titel_2.TabIndex = 6
        Me.Tx_Help_2_Table_Titel_2.TabStop = False
        Me.Tx_Help_2_Table_Titel_2.Text = ""
        Me.Tx_Help_2_Table_Titel_2.Visible = False
        '
        'Lbl_Help_2_Table_Titel_2
        '
        Me.Lbl_Help_2_Table_Titel_2.AutoSize = True
        Me.Lbl_Help_2_Table_Titel_2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Lbl_Help_2_Table_Titel_2.Location = New System.Drawing.Point(24, 608)
        Me.Lbl_Help_2_Table_Titel_2.Name = "Lbl_Help_2_Table_Titel_2"
        Me.Lbl_Help_2_Table_Titel_2.Size = New System.Drawing.Size(137, 17)
        Me.Lbl_Help_2_Table_Titel_2.TabIndex = 5
        Me.Lbl_Help_2_Table_Titel_2.Text = "Tabellen Titel Spalte 2:"
        Me.Lbl_Help_2_Table_Titel_2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Lbl_Help_2_Table_Titel_2.UseMnemonic = False
        Me.Lbl_Help_2_Table_Titel_2.Visible = False
        '
        'Tx_Help_2_Table_Titel_1
        '
        Me.Tx_Help_2_Table_Titel_1.Location = New System.Drawing.Point(240, 584)
        Me.Tx_Help_2_Table_Titel_1.Name = "Tx_Help_2_Table_Titel_1"
        Me.Tx_Help_2_Table_Titel_1.Size = New System.Drawing.Size(380, 21)
        Me.Tx_Help_2_Table_Titel_1.TabIndex = 4
        Me.Tx_Help_2_Table_Titel_1.TabStop = False
        Me.Tx_Help_2_Table_Titel_1.Text = ""
        Me.Tx_Help_2_Table_Titel_1.Visible = False
        '
        'Lbl_Help_2_Table_Titel_1
        '
        Me.Lbl_Help_2_Table_Titel_1.AutoSize = True
        Me.Lbl_Help_2_Table_Titel_1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Lbl_Help_2_Table_Titel_1.Location = New System.Drawing.Point(24, 584)
        Me.Lbl_Help_2_Table_Titel_1.Name = "Lbl_Help_2_Table_Titel_1"
        Me.Lbl_Help_2_Table_Titel_1.Size = New System.Drawing.Size(137, 17)
        Me.Lbl_Help_2_Table_Titel_1.TabIndex = 3
        Me.Lbl_Help_2_Table_Titel_1.Text = "Tabellen Titel Spalte 1:"
        Me.Lbl_Help_2_Table_Titel_1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Lbl_Help_2_Table_Titel_1.UseMnemonic = False
        Me.Lbl_Help_2_Table_Titel_1.Visible = False
        '
        'Tx_Help_2_Text_Titel
        '
        Me.Tx_Help_2_Text_Titel.Location = New System.Drawing.Point(230, 656)
        Me.Tx_Help_2_Text_Titel.Name = "Tx_Help_2_Text_Titel"
        Me.Tx_Help_2_Text_Titel.Size = New System.Drawing.Size(380, 21)
        Me.Tx_Help_2_Text_Titel.TabIndex = 2
    End Sub

#End Region

End Class
