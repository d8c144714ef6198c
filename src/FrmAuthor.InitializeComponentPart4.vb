Partial Public Class FrmAuthor
    Inherits System.Windows.Forms.Form

#Region " Windowsformen Designerunterstützung "

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart4()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(FrmAuthor))
        '
        'Lbl_Style_Select
        '
        Me.Lbl_Style_Select.AutoSize = True
        Me.Lbl_Style_Select.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Lbl_Style_Select.Location = New System.Drawing.Point(20, 481)
        Me.Lbl_Style_Select.Name = "Lbl_Style_Select"
        Me.Lbl_Style_Select.Size = New System.Drawing.Size(91, 16)
        Me.Lbl_Style_Select.TabIndex = 45
        Me.Lbl_Style_Select.Text = "Style Einstellung:"
        Me.Lbl_Style_Select.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Lbl_Style_Select.UseMnemonic = False
        '
        'Cb_France_Select
        '
        Me.Cb_France_Select.Location = New System.Drawing.Point(480, 456)
        Me.Cb_France_Select.Name = "Cb_France_Select"
        Me.Cb_France_Select.Size = New System.Drawing.Size(100, 20)
        Me.Cb_France_Select.TabIndex = 44
        Me.Cb_France_Select.Text = "Französisch"
        '
        'Cb_Span_Select
        '
        Me.Cb_Span_Select.Location = New System.Drawing.Point(400, 456)
        Me.Cb_Span_Select.Name = "Cb_Span_Select"
        Me.Cb_Span_Select.Size = New System.Drawing.Size(80, 20)
        Me.Cb_Span_Select.TabIndex = 43
        Me.Cb_Span_Select.Text = "Spanisch"
        '
        'Cb_Eng_Select
        '
        Me.Cb_Eng_Select.Location = New System.Drawing.Point(320, 456)
        Me.Cb_Eng_Select.Name = "Cb_Eng_Select"
        Me.Cb_Eng_Select.Size = New System.Drawing.Size(80, 20)
        Me.Cb_Eng_Select.TabIndex = 42
        Me.Cb_Eng_Select.Text = "Englisch"
        '
        'Cb_German_Select
        '
        Me.Cb_German_Select.Location = New System.Drawing.Point(240, 455)
        Me.Cb_German_Select.Name = "Cb_German_Select"
        Me.Cb_German_Select.Size = New System.Drawing.Size(80, 20)
        Me.Cb_German_Select.TabIndex = 41
        Me.Cb_German_Select.Text = "Deutsch"
        '
        'Lbl_Langauge_Select
        '
        Me.Lbl_Langauge_Select.AutoSize = True
        Me.Lbl_Langauge_Select.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Lbl_Langauge_Select.Location = New System.Drawing.Point(20, 458)
        Me.Lbl_Langauge_Select.Name = "Lbl_Langauge_Select"
        Me.Lbl_Langauge_Select.Size = New System.Drawing.Size(56, 16)
        Me.Lbl_Langauge_Select.TabIndex = 40
        Me.Lbl_Langauge_Select.Text = "Sprachen:"
        Me.Lbl_Langauge_Select.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Lbl_Langauge_Select.UseMnemonic = False
        '
        'XpBoxPrgIcon
        '
        Me.XpBoxPrgIcon.BackColor = System.Drawing.Color.Transparent
        Me.XpBoxPrgIcon.Controls.Add(Me.PicPrg)
        Me.XpBoxPrgIcon.Controls.Add(Me.LblPrgIcon)
        Me.XpBoxPrgIcon.Controls.Add(Me.PicGruppe_1)
        Me.XpBoxPrgIcon.Controls.Add(Me.LblIcon_Gruppe_1)
        Me.XpBoxPrgIcon.Controls.Add(Me.Pic_Link_1)
        Me.XpBoxPrgIcon.Controls.Add(Me.LblIcon_Link_1)
        Me.XpBoxPrgIcon.Controls.Add(Me.Pic_Link_2)
        Me.XpBoxPrgIcon.Controls.Add(Me.LblIcon_Link_2)
        Me.XpBoxPrgIcon.Controls.Add(Me.Pic_Link_3)
        Me.XpBoxPrgIcon.Controls.Add(Me.LblIcon_Link_3)
        Me.XpBoxPrgIcon.Controls.Add(Me.Pic_gruppe_2)
        Me.XpBoxPrgIcon.Controls.Add(Me.LblIcon_Gruppe_2)
        Me.XpBoxPrgIcon.Controls.Add(Me.Pic_HeadLine)
        Me.XpBoxPrgIcon.Controls.Add(Me.LblIcon_HeadLine)
        Me.XpBoxPrgIcon.DockPadding.Bottom = 4
        Me.XpBoxPrgIcon.DockPadding.Left = 4
        Me.XpBoxPrgIcon.DockPadding.Right = 4
        Me.XpBoxPrgIcon.DockPadding.Top = 44
        Me.XpBoxPrgIcon.HeaderText = "Programm Icon"
        Me.XpBoxPrgIcon.Location = New System.Drawing.Point(332, 45)
        Me.XpBoxPrgIcon.Name = "XpBoxPrgIcon"
        Me.XpBoxPrgIcon.Size = New System.Drawing.Size(250, 370)
        Me.XpBoxPrgIcon.Style = ptxp1102.BoxStyle.Office2003
        Me.XpBoxPrgIcon.TabIndex = 39
        '
        'LblPrgIcon
        '
        Me.LblPrgIcon.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.LblPrgIcon.Location = New System.Drawing.Point(15, 65)
        Me.LblPrgIcon.Name = "LblPrgIcon"
        Me.LblPrgIcon.Size = New System.Drawing.Size(220, 16)
        Me.LblPrgIcon.TabIndex = 2
        Me.LblPrgIcon.Text = "Programm Icon 16 x 16"
        Me.LblPrgIcon.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LblPrgIcon.UseMnemonic = False
        '
        'LblIcon_Gruppe_1
        '
        Me.LblIcon_Gruppe_1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.LblIcon_Gruppe_1.Location = New System.Drawing.Point(15, 113)
        Me.LblIcon_Gruppe_1.Name = "LblIcon_Gruppe_1"
        Me.LblIcon_Gruppe_1.Size = New System.Drawing.Size(220, 16)
        Me.LblIcon_Gruppe_1.TabIndex = 5
        Me.LblIcon_Gruppe_1.Text = "Icon 32 x 32 Gruppe 1"
        Me.LblIcon_Gruppe_1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LblIcon_Gruppe_1.UseMnemonic = False
        '
        'LblIcon_Link_1
        '
        Me.LblIcon_Link_1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.LblIcon_Link_1.Location = New System.Drawing.Point(15, 149)
        Me.LblIcon_Link_1.Name = "LblIcon_Link_1"
        Me.LblIcon_Link_1.Size = New System.Drawing.Size(220, 16)
        Me.LblIcon_Link_1.TabIndex = 8
        Me.LblIcon_Link_1.Text = "Icon 16 x 16 1. Link"
        Me.LblIcon_Link_1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LblIcon_Link_1.UseMnemonic = False
        '
        'LblIcon_Link_2
        '
        Me.LblIcon_Link_2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.LblIcon_Link_2.Location = New System.Drawing.Point(15, 186)
        Me.LblIcon_Link_2.Name = "LblIcon_Link_2"
        Me.LblIcon_Link_2.Size = New System.Drawing.Size(220, 16)
        Me.LblIcon_Link_2.TabIndex = 11
        Me.LblIcon_Link_2.Text = "Icon 16 x 16 2. Link"
        Me.LblIcon_Link_2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LblIcon_Link_2.UseMnemonic = False
        '
        'LblIcon_Link_3
        '
        Me.LblIcon_Link_3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.LblIcon_Link_3.Location = New System.Drawing.Point(15, 223)
        Me.LblIcon_Link_3.Name = "LblIcon_Link_3"
        Me.LblIcon_Link_3.Size = New System.Drawing.Size(220, 16)
        Me.LblIcon_Link_3.TabIndex = 14
        Me.LblIcon_Link_3.Text = "Icon 16 x 16 3. Link"
        Me.LblIcon_Link_3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LblIcon_Link_3.UseMnemonic = False
        '
        'LblIcon_Gruppe_2
        '
        Me.LblIcon_Gruppe_2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.LblIcon_Gruppe_2.Location = New System.Drawing.Point(15, 272)
        Me.LblIcon_Gruppe_2.Name = "LblIcon_Gruppe_2"
        Me.LblIcon_Gruppe_2.Size = New System.Drawing.Size(220, 16)
        Me.LblIcon_Gruppe_2.TabIndex = 17
        Me.LblIcon_Gruppe_2.Text = "Icon 32 x 32 Gruppe 2"
        Me.LblIcon_Gruppe_2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LblIcon_Gruppe_2.UseMnemonic = False
        '
        'LblIcon_HeadLine
        '
        Me.LblIcon_HeadLine.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.LblIcon_HeadLine.Location = New System.Drawing.Point(15, 337)
        Me.LblIcon_HeadLine.Name = "LblIcon_HeadLine"
        Me.LblIcon_HeadLine.Size = New System.Drawing.Size(220, 16)
        Me.LblIcon_HeadLine.TabIndex = 20
        Me.LblIcon_HeadLine.Text = "Icon 48 x 48 Überschrift Inhalt"
        Me.LblIcon_HeadLine.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LblIcon_HeadLine.UseMnemonic = False
        '
        'LblLink_3_Side
        '
        Me.LblLink_3_Side.AutoSize = True
        Me.LblLink_3_Side.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.LblLink_3_Side.Location = New System.Drawing.Point(20, 435)
        Me.LblLink_3_Side.Name = "LblLink_3_Side"
        Me.LblLink_3_Side.Size = New System.Drawing.Size(152, 16)
        Me.LblLink_3_Side.TabIndex = 27
        Me.LblLink_3_Side.Text = "Seite für Link 3 der Gruppe 1:"
        Me.LblLink_3_Side.UseMnemonic = False
        '
        'LblLink_2_Side
        '
        Me.LblLink_2_Side.AutoSize = True
        Me.LblLink_2_Side.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.LblLink_2_Side.Location = New System.Drawing.Point(20, 405)
        Me.LblLink_2_Side.Name = "LblLink_2_Side"
        Me.LblLink_2_Side.Size = New System.Drawing.Size(152, 16)
        Me.LblLink_2_Side.TabIndex = 25
        Me.LblLink_2_Side.Text = "Seite für Link 2 der Gruppe 1:"
        Me.LblLink_2_Side.UseMnemonic = False
        '
        'LblLink_1_Side
        '
        Me.LblLink_1_Side.AutoSize = True
        Me.LblLink_1_Side.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.LblLink_1_Side.Location = New System.Drawing.Point(20, 375)
        Me.LblLink_1_Side.Name = "LblLink_1_Side"
        Me.LblLink_1_Side.Size = New System.Drawing.Size(152, 16)
        Me.LblLink_1_Side.TabIndex = 23
        Me.LblLink_1_Side.Text = "Seite für Link 1 der Gruppe 1:"
        Me.LblLink_1_Side.UseMnemonic = False
        '
        'TxFirst_Side
        '
        Me.TxFirst_Side.Location = New System.Drawing.Point(240, 341)
        Me.TxFirst_Side.Name = "TxFirst_Side"
        Me.TxFirst_Side.Size = New System.Drawing.Size(30, 20)
        Me.TxFirst_Side.TabIndex = 22
        Me.TxFirst_Side.Text = ""
        '
        'Lbl_First_Side
        '
        Me.Lbl_First_Side.AutoSize = True
        Me.Lbl_First_Side.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Lbl_First_Side.Location = New System.Drawing.Point(20, 345)
        Me.Lbl_First_Side.Name = "Lbl_First_Side"
        Me.Lbl_First_Side.Size = New System.Drawing.Size(139, 16)
        Me.Lbl_First_Side.TabIndex = 21
        Me.Lbl_First_Side.Text = "Nummer der Anfangsseite:"
        Me.Lbl_First_Side.UseMnemonic = False
        '
        'TxLink_3
        '
        Me.TxLink_3.Location = New System.Drawing.Point(20, 224)
        Me.TxLink_3.Name = "TxLink_3"
        Me.TxLink_3.Size = New System.Drawing.Size(250, 20)
        Me.TxLink_3.TabIndex = 13
        Me.TxLink_3.Text = ""
        '
        'Lbl_Link_3
        '
        Me.Lbl_Link_3.AutoSize = True
        Me.Lbl_Link_3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Lbl_Link_3.Location = New System.Drawing.Point(20, 208)
        Me.Lbl_Link_3.Name = "Lbl_Link_3"
        Me.Lbl_Link_3.Size = New System.Drawing.Size(159, 16)
        Me.Lbl_Link_3.TabIndex = 12
        Me.Lbl_Link_3.Text = "Bezeichnung 3. Link Gruppe 1:"
        Me.Lbl_Link_3.UseMnemonic = False
        '
        'TxLink_2
        '
        Me.TxLink_2.Location = New System.Drawing.Point(20, 184)
        Me.TxLink_2.Name = "TxLink_2"
        Me.TxLink_2.Size = New System.Drawing.Size(250, 20)
        Me.TxLink_2.TabIndex = 10
        Me.TxLink_2.Text = ""
        '
        'Lbl_Link_2
        '
        Me.Lbl_Link_2.AutoSize = True
        Me.Lbl_Link_2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Lbl_Link_2.Location = New System.Drawing.Point(20, 168)
        Me.Lbl_Link_2.Name = "Lbl_Link_2"
        Me.Lbl_Link_2.Size = New System.Drawing.Size(159, 16)
        Me.Lbl_Link_2.TabIndex = 9
        Me.Lbl_Link_2.Text = "Bezeichnung 2. Link Gruppe 1:"
        Me.Lbl_Link_2.UseMnemonic = False
        '
        'TxLink_1
        '
        Me.TxLink_1.Location = New System.Drawing.Point(20, 144)
        Me.TxLink_1.Name = "TxLink_1"
        Me.TxLink_1.Size = New System.Drawing.Size(250, 20)
        Me.TxLink_1.TabIndex = 7
        Me.TxLink_1.Text = ""
        '
        'Lbl_Link_1
        '
        Me.Lbl_Link_1.AutoSize = True
        Me.Lbl_Link_1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Lbl_Link_1.Location = New System.Drawing.Point(20, 128)
        Me.Lbl_Link_1.Name = "Lbl_Link_1"
        Me.Lbl_Link_1.Size = New System.Drawing.Size(159, 16)
        Me.Lbl_Link_1.TabIndex = 6
        Me.Lbl_Link_1.Text = "Bezeichnung 1. Link Gruppe 1:"
        Me.Lbl_Link_1.UseMnemonic = False
        '
        'TxDesc_Headline
        '
        Me.TxDesc_Headline.Location = New System.Drawing.Point(20, 304)
        Me.TxDesc_Headline.Name = "TxDesc_Headline"
        Me.TxDesc_Headline.Size = New System.Drawing.Size(250, 20)
        Me.TxDesc_Headline.TabIndex = 19
        Me.TxDesc_Headline.Text = ""
        '
        'Lbl_HeadLine
        '
        Me.Lbl_HeadLine.AutoSize = True
        Me.Lbl_HeadLine.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Lbl_HeadLine.Location = New System.Drawing.Point(20, 288)
        Me.Lbl_HeadLine.Name = "Lbl_HeadLine"
        Me.Lbl_HeadLine.Size = New System.Drawing.Size(93, 16)
        Me.Lbl_HeadLine.TabIndex = 18
        Me.Lbl_HeadLine.Text = "Überschrift Inhalt:"
        Me.Lbl_HeadLine.UseMnemonic = False
        '
        'TxDesc_Group_2
        '
        Me.TxDesc_Group_2.Location = New System.Drawing.Point(20, 264)
        Me.TxDesc_Group_2.Name = "TxDesc_Group_2"
        Me.TxDesc_Group_2.Size = New System.Drawing.Size(250, 20)
        Me.TxDesc_Group_2.TabIndex = 16
        Me.TxDesc_Group_2.Text = ""
        '
        'LblDesc_Gruppe_2
        '
        Me.LblDesc_Gruppe_2.AutoSize = True
        Me.LblDesc_Gruppe_2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.LblDesc_Gruppe_2.Location = New System.Drawing.Point(20, 248)
        Me.LblDesc_Gruppe_2.Name = "LblDesc_Gruppe_2"
        Me.LblDesc_Gruppe_2.Size = New System.Drawing.Size(154, 16)
        Me.LblDesc_Gruppe_2.TabIndex = 15
        Me.LblDesc_Gruppe_2.Text = "Bezeichnung Inhalt Gruppe 2:"
        Me.LblDesc_Gruppe_2.UseMnemonic = False
        '
        'TxDesc_Group_1
        '
        Me.TxDesc_Group_1.Location = New System.Drawing.Point(20, 104)
        Me.TxDesc_Group_1.Name = "TxDesc_Group_1"
        Me.TxDesc_Group_1.Size = New System.Drawing.Size(250, 20)
        Me.TxDesc_Group_1.TabIndex = 4
        Me.TxDesc_Group_1.Text = ""
        '
        'LblDesc_Gruppe_1
        '
        Me.LblDesc_Gruppe_1.AutoSize = True
        Me.LblDesc_Gruppe_1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.LblDesc_Gruppe_1.Location = New System.Drawing.Point(20, 88)
        Me.LblDesc_Gruppe_1.Name = "LblDesc_Gruppe_1"
        Me.LblDesc_Gruppe_1.Size = New System.Drawing.Size(154, 16)
        Me.LblDesc_Gruppe_1.TabIndex = 3
        Me.LblDesc_Gruppe_1.Text = "Bezeichnung Inhalt Gruppe 1:"
        Me.LblDesc_Gruppe_1.UseMnemonic = False
        '
        'TxPrgName
        '
        Me.TxPrgName.Location = New System.Drawing.Point(20, 64)
        Me.TxPrgName.Name = "TxPrgName"
        Me.TxPrgName.Size = New System.Drawing.Size(250, 20)
        Me.TxPrgName.TabIndex = 1
        Me.TxPrgName.Text = ""
        '
        'LblPrgName
        '
        Me.LblPrgName.AutoSize = True
        Me.LblPrgName.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.LblPrgName.Location = New System.Drawing.Point(20, 48)
        Me.LblPrgName.Name = "LblPrgName"
        Me.LblPrgName.Size = New System.Drawing.Size(93, 16)
        Me.LblPrgName.TabIndex = 0
        Me.LblPrgName.Text = "Programm Name:"
        Me.LblPrgName.UseMnemonic = False
        '
        'XpBoxProject
        '
        Me.XpBoxProject.BackColor = System.Drawing.Color.Transparent
        Me.XpBoxProject.Controls.Add(Me.TxProjec_CompanySupportEmail)
        Me.XpBoxProject.Controls.Add(Me.Lbl_Projec_CompanySupportEmail)
        Me.XpBoxProject.Controls.Add(Me.TxProjec_CompanySupportPhone)
        Me.XpBoxProject.Controls.Add(Me.Lbl_Projec_CompanySupportPhone)
        Me.XpBoxProject.Controls.Add(Me.TxProjec_CompanyCity)
        Me.XpBoxProject.Controls.Add(Me.Lbl_Projec_CompanyCity)
        Me.XpBoxProject.Controls.Add(Me.TxProjec_CompanyState)
        Me.XpBoxProject.Controls.Add(Me.Lbl_Projec_CompanyState)
        Me.XpBoxProject.Controls.Add(Me.TxProjec_CompanyStreet)
        Me.XpBoxProject.Controls.Add(Me.Lbl_Projec_CompanyStreet)
        Me.XpBoxProject.Controls.Add(Me.TxProjec_CompanyName)
        Me.XpBoxProject.Controls.Add(Me.Lbl_Projec_CompanyName)
        Me.XpBoxProject.Controls.Add(Me.TxProjectDesc)
        Me.XpBoxProject.Controls.Add(Me.LblProjectDesc)
        Me.XpBoxProject.Controls.Add(Me.TxProjectName)
        Me.XpBoxProject.Controls.Add(Me.LblProjectName)
        Me.XpBoxProject.Dock = System.Windows.Forms.DockStyle.Top
        Me.XpBoxProject.DockPadding.Bottom = 4
        Me.XpBoxProject.DockPadding.Left = 4
        Me.XpBoxProject.DockPadding.Right = 4
        Me.XpBoxProject.DockPadding.Top = 44
        Me.XpBoxProject.HeaderText = "Projekt"
        Me.XpBoxProject.Highlighted = True
        Me.XpBoxProject.Location = New System.Drawing.Point(8, 48)
        Me.XpBoxProject.Name = "XpBoxProject"
        Me.XpBoxProject.Size = New System.Drawing.Size(0, 272)
        Me.XpBoxProject.TabIndex = 0
        Me.XpBoxProject.TabStop = False
        '
        'TxProjec_CompanySupportEmail
        '
        Me.TxProjec_CompanySupportEmail.Location = New System.Drawing.Point(280, 237)
        Me.TxProjec_CompanySupportEmail.Name = "TxProjec_CompanySupportEmail"
        Me.TxProjec_CompanySupportEmail.Size = New System.Drawing.Size(300, 20)
        Me.TxProjec_CompanySupportEmail.TabIndex = 15
        Me.TxProjec_CompanySupportEmail.Text = ""
        '
        'Lbl_Projec_CompanySupportEmail
        '
        Me.Lbl_Projec_CompanySupportEmail.AutoSize = True
        Me.Lbl_Projec_CompanySupportEmail.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Lbl_Projec_CompanySupportEmail.Location = New System.Drawing.Point(20, 239)
        Me.Lbl_Projec_CompanySupportEmail.Name = "Lbl_Projec_CompanySupportEmail"
        Me.Lbl_Projec_CompanySupportEmail.Size = New System.Drawing.Size(77, 16)
        Me.Lbl_Projec_CompanySupportEmail.TabIndex = 14
        Me.Lbl_Projec_CompanySupportEmail.Text = "Support eMail:"
        Me.Lbl_Projec_CompanySupportEmail.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Lbl_Projec_CompanySupportEmail.UseMnemonic = False
        '
        'TxProjec_CompanySupportPhone
        '
        Me.TxProjec_CompanySupportPhone.Location = New System.Drawing.Point(280, 210)
        Me.TxProjec_CompanySupportPhone.Name = "TxProjec_CompanySupportPhone"
        Me.TxProjec_CompanySupportPhone.Size = New System.Drawing.Size(300, 20)
        Me.TxProjec_CompanySupportPhone.TabIndex = 13
        Me.TxProjec_CompanySupportPhone.Text = ""
        '
        'Lbl_Projec_CompanySupportPhone
        '
        Me.Lbl_Projec_CompanySupportPhone.AutoSize = True
        Me.Lbl_Projec_CompanySupportPhone.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Lbl_Projec_CompanySupportPhone.Location = New System.Drawing.Point(20, 212)
        Me.Lbl_Projec_CompanySupportPhone.Name = "Lbl_Projec_CompanySupportPhone"
        Me.Lbl_Projec_CompanySupportPhone.Size = New System.Drawing.Size(88, 16)
        Me.Lbl_Projec_CompanySupportPhone.TabIndex = 12
        Me.Lbl_Projec_CompanySupportPhone.Text = "Support Telefon:"
        Me.Lbl_Projec_CompanySupportPhone.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Lbl_Projec_CompanySupportPhone.UseMnemonic = False
        '
        'TxProjec_CompanyCity
        '
        Me.TxProjec_CompanyCity.Location = New System.Drawing.Point(280, 183)
        Me.TxProjec_CompanyCity.Name = "TxProjec_CompanyCity"
        Me.TxProjec_CompanyCity.Size = New System.Drawing.Size(300, 20)
        Me.TxProjec_CompanyCity.TabIndex = 11
        Me.TxProjec_CompanyCity.Text = ""
        '
        'Lbl_Projec_CompanyCity
        '
        Me.Lbl_Projec_CompanyCity.AutoSize = True
        Me.Lbl_Projec_CompanyCity.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Lbl_Projec_CompanyCity.Location = New System.Drawing.Point(20, 185)
        Me.Lbl_Projec_CompanyCity.Name = "Lbl_Projec_CompanyCity"
        Me.Lbl_Projec_CompanyCity.Size = New System.Drawing.Size(53, 16)
        Me.Lbl_Projec_CompanyCity.TabIndex = 10
        Me.Lbl_Projec_CompanyCity.Text = "Plz/Stadt:"
        Me.Lbl_Projec_CompanyCity.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Lbl_Projec_CompanyCity.UseMnemonic = False
        '
        'TxProjec_CompanyState
        '
        Me.TxProjec_CompanyState.Location = New System.Drawing.Point(280, 156)
        Me.TxProjec_CompanyState.Name = "TxProjec_CompanyState"
        Me.TxProjec_CompanyState.Size = New System.Drawing.Size(300, 20)
        Me.TxProjec_CompanyState.TabIndex = 9
        Me.TxProjec_CompanyState.Text = ""
        '
        'Lbl_Projec_CompanyState
        '
        Me.Lbl_Projec_CompanyState.AutoSize = True
        Me.Lbl_Projec_CompanyState.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Lbl_Projec_CompanyState.Location = New System.Drawing.Point(20, 158)
        Me.Lbl_Projec_CompanyState.Name = "Lbl_Projec_CompanyState"
        Me.Lbl_Projec_CompanyState.Size = New System.Drawing.Size(33, 16)
        Me.Lbl_Projec_CompanyState.TabIndex = 8
        Me.Lbl_Projec_CompanyState.Text = "Land:"
        Me.Lbl_Projec_CompanyState.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Lbl_Projec_CompanyState.UseMnemonic = False
        '
        'TxProjec_CompanyStreet
        '
        Me.TxProjec_CompanyStreet.Location = New System.Drawing.Point(280, 129)
        Me.TxProjec_CompanyStreet.Name = "TxProjec_CompanyStreet"
        Me.TxProjec_CompanyStreet.Size = New System.Drawing.Size(300, 20)
        Me.TxProjec_CompanyStreet.TabIndex = 7
        Me.TxProjec_CompanyStreet.Text = ""
        '
        'Lbl_Projec_CompanyStreet
        '
        Me.Lbl_Projec_CompanyStreet.AutoSize = True
        Me.Lbl_Projec_CompanyStreet.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Lbl_Projec_CompanyStreet.Location = New System.Drawing.Point(20, 131)
        Me.Lbl_Projec_CompanyStreet.Name = "Lbl_Projec_CompanyStreet"
        Me.Lbl_Projec_CompanyStreet.Size = New System.Drawing.Size(46, 16)
        Me.Lbl_Projec_CompanyStreet.TabIndex = 6
        Me.Lbl_Projec_CompanyStreet.Text = "Strasse:"
        Me.Lbl_Projec_CompanyStreet.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Lbl_Projec_CompanyStreet.UseMnemonic = False
        '
        'TxProjec_CompanyName
        '
        Me.TxProjec_CompanyName.Location = New System.Drawing.Point(280, 102)
        Me.TxProjec_CompanyName.Name = "TxProjec_CompanyName"
        Me.TxProjec_CompanyName.Size = New System.Drawing.Size(300, 20)
        Me.TxProjec_CompanyName.TabIndex = 5
        Me.TxProjec_CompanyName.Text = ""
        '
        'Lbl_Projec_CompanyName
        '
        Me.Lbl_Projec_CompanyName.AutoSize = True
        Me.Lbl_Projec_CompanyName.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Lbl_Projec_CompanyName.Location = New System.Drawing.Point(20, 104)
        Me.Lbl_Projec_CompanyName.Name = "Lbl_Projec_CompanyName"
        Me.Lbl_Projec_CompanyName.Size = New System.Drawing.Size(89, 16)
        Me.Lbl_Projec_CompanyName.TabIndex = 4
        Me.Lbl_Projec_CompanyName.Text = "Company Name:"
        Me.Lbl_Projec_CompanyName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Lbl_Projec_CompanyName.UseMnemonic = False
        '
        'TxProjectDesc
        '
        Me.TxProjectDesc.Location = New System.Drawing.Point(280, 75)
        Me.TxProjectDesc.Name = "TxProjectDesc"
        Me.TxProjectDesc.Size = New System.Drawing.Size(300, 20)
        Me.TxProjectDesc.TabIndex = 3
        Me.TxProjectDesc.Text = ""
        '
        'LblProjectDesc
        '
        Me.LblProjectDesc.AutoSize = True
        Me.LblProjectDesc.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.LblProjectDesc.Location = New System.Drawing.Point(20, 78)
        Me.LblProjectDesc.Name = "LblProjectDesc"
        Me.LblProjectDesc.Size = New System.Drawing.Size(111, 16)
        Me.LblProjectDesc.TabIndex = 2
        Me.LblProjectDesc.Text = "Projekt Bezeichnung:"
        Me.LblProjectDesc.UseMnemonic = False
        '
        'TxProjectName
        '
        Me.TxProjectName.Location = New System.Drawing.Point(280, 48)
        Me.TxProjectName.Name = "TxProjectName"
        Me.TxProjectName.Size = New System.Drawing.Size(224, 20)
        Me.TxProjectName.TabIndex = 1
        Me.TxProjectName.Text = ""
        '
        'LblProjectName
        '
        Me.LblProjectName.AutoSize = True
        Me.LblProjectName.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.LblProjectName.Location = New System.Drawing.Point(20, 49)
        Me.LblProjectName.Name = "LblProjectName"
        Me.LblProjectName.Size = New System.Drawing.Size(76, 16)
        Me.LblProjectName.TabIndex = 0
        Me.LblProjectName.Text = "Projekt Name:"
        Me.LblProjectName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LblProjectName.UseMnemonic = False
        '
        'ToolTip
        '
        Me.ToolTip.ShowAlways = True
        '
        'FrmAuthor
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.OliveDrab
        Me.ClientSize = New System.Drawing.Size(903, 604)
        Me.Controls.Add(Me.XpTaskCenter)
        Me.Controls.Add(Me.SplitterLeft)
        Me.Controls.Add(Me.XpTaskLeft)
        Me.Controls.Add(Me.StBar)
        Me.Controls.Add(Me.leftSandBarDock)
        Me.Controls.Add(Me.rightSandBarDock)
        Me.Controls.Add(Me.bottomSandBarDock)
        Me.Controls.Add(Me.topSandBarDock)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FrmAuthor"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Quickhelp"
        CType(Me.StBarP1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StBarP2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StBarP3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.topSandBarDock.ResumeLayout(False)
        Me.XpTaskLeft.ResumeLayout(False)
        Me.XpProjektInhalt.ResumeLayout(False)
        Me.XpProjekte.ResumeLayout(False)
        Me.XpTaskCenter.ResumeLayout(False)
        Me.Xp_1_Create_WebHelp.ResumeLayout(False)
        Me.Xp_2_Create_WebHelp.ResumeLayout(False)
        Me.XpLayout_Help_2.ResumeLayout(False)
        Me.XpBox2_Help_2.ResumeLayout(False)
        Me.XpBox1_Help_2.ResumeLayout(False)
        Me.XpLayout_Help_1.ResumeLayout(False)
        Me.XpBox2_Help_1.ResumeLayout(False)
        Me.XpBox1_Help_1.ResumeLayout(False)
        Me.XpPanelVz.ResumeLayout(False)
        Me.XpBoxInhaltsverZeichnis.ResumeLayout(False)
        Me.XpProjectDat.ResumeLayout(False)
        Me.XpBoxOutFit.ResumeLayout(False)
        Me.XpBoxPrgIcon.ResumeLayout(False)
        Me.XpBoxProject.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
