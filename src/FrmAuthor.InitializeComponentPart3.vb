Partial Public Class FrmAuthor
    Inherits System.Windows.Forms.Form

#Region " Vom Windows Form Designer generierter Code "

  <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart3()
    Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(FrmAuthor))
    '
    'Tx_Help_2_Text_Titel
    '
    Me.Tx_Help_2_Text_Titel.TabStop = False
    Me.Tx_Help_2_Text_Titel.Text = ""
    Me.Tx_Help_2_Text_Titel.Visible = False
    '
    'Lbl_Help_2_Text_Titel
    '
    Me.Lbl_Help_2_Text_Titel.AutoSize = True
    Me.Lbl_Help_2_Text_Titel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.Lbl_Help_2_Text_Titel.Location = New System.Drawing.Point(16, 664)
    Me.Lbl_Help_2_Text_Titel.Name = "Lbl_Help_2_Text_Titel"
    Me.Lbl_Help_2_Text_Titel.Size = New System.Drawing.Size(93, 17)
    Me.Lbl_Help_2_Text_Titel.TabIndex = 1
    Me.Lbl_Help_2_Text_Titel.Text = "Textblock-Titel:"
    Me.Lbl_Help_2_Text_Titel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.Lbl_Help_2_Text_Titel.UseMnemonic = False
    Me.Lbl_Help_2_Text_Titel.Visible = False
    '
    'TB_Help_2
    '
    Me.TB_Help_2.AddRemoveButtonsVisible = False
    Me.TB_Help_2.AllowVerticalDock = False
    Me.TB_Help_2.Buttons.AddRange(New TD.SandBar.ToolbarItemBase() {Me.Btn_Help_2_Delete, Me.Btn_Help_2_Edit, Me.Btn_Help_2_Table, Me.Btn_Help_2_Row, Me.Btn_Help_2_TableOH, Me.Btn_Help_2_PicRow, Me.Btn_Help_2_ScreenShotOT, Me.Btn_Help_2_ScreenShotTable, Me.Btn_Help_2_ExampleRow, Me.Btn_Help_2_ParameterRow, Me.Btn_Help_2_RemarksRow, Me.Btn_Help_2_SeeAlsoRow, Me.Btn_Help_2_Text, Me.Btn_Help_2_Save, Me.Btn_Help_2_Cancel})
    Me.TB_Help_2.Closable = False
    Me.TB_Help_2.DrawActionsButton = False
    Me.TB_Help_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
    Me.TB_Help_2.Guid = New System.Guid("900a93d7-ff4c-4ce2-ac8d-cfc32ee0e1a8")
    Me.TB_Help_2.Location = New System.Drawing.Point(1, 40)
    Me.TB_Help_2.Movable = False
    Me.TB_Help_2.Name = "TB_Help_2"
    Me.TB_Help_2.Size = New System.Drawing.Size(0, 26)
    Me.TB_Help_2.TabIndex = 0
    Me.TB_Help_2.Text = ""
    '
    'Btn_Help_2_Delete
    '
    Me.Btn_Help_2_Delete.Enabled = False
    Me.Btn_Help_2_Delete.Icon = CType(resources.GetObject("Btn_Help_2_Delete.Icon"), System.Drawing.Icon)
    Me.Btn_Help_2_Delete.Padding.Left = 5
    Me.Btn_Help_2_Delete.Padding.Right = 5
    Me.Btn_Help_2_Delete.Tag = "Btn_Help_2_Delete"
    Me.Btn_Help_2_Delete.ToolTipText = "Eintrag löschen"
    '
    'Btn_Help_2_Edit
    '
    Me.Btn_Help_2_Edit.BeginGroup = True
    Me.Btn_Help_2_Edit.Enabled = False
    Me.Btn_Help_2_Edit.Icon = CType(resources.GetObject("Btn_Help_2_Edit.Icon"), System.Drawing.Icon)
    Me.Btn_Help_2_Edit.Padding.Left = 5
    Me.Btn_Help_2_Edit.Padding.Right = 5
    Me.Btn_Help_2_Edit.Tag = "Btn_Help_2_Edit"
    Me.Btn_Help_2_Edit.ToolTipText = "Eintrag bearbeiten"
    '
    'Btn_Help_2_Table
    '
    Me.Btn_Help_2_Table.BeginGroup = True
    Me.Btn_Help_2_Table.Enabled = False
    Me.Btn_Help_2_Table.Icon = CType(resources.GetObject("Btn_Help_2_Table.Icon"), System.Drawing.Icon)
    Me.Btn_Help_2_Table.Padding.Left = 5
    Me.Btn_Help_2_Table.Padding.Right = 5
    Me.Btn_Help_2_Table.Tag = "Btn_Help_2_Table"
    Me.Btn_Help_2_Table.ToolTipText = "Tabelle einfügen"
    '
    'Btn_Help_2_Row
    '
    Me.Btn_Help_2_Row.Enabled = False
    Me.Btn_Help_2_Row.Icon = CType(resources.GetObject("Btn_Help_2_Row.Icon"), System.Drawing.Icon)
    Me.Btn_Help_2_Row.Padding.Left = 5
    Me.Btn_Help_2_Row.Padding.Right = 5
    Me.Btn_Help_2_Row.Tag = "Btn_Help_2_Row"
    Me.Btn_Help_2_Row.ToolTipText = "Tabellen Zeile einfügen"
    '
    'Btn_Help_2_TableOH
    '
    Me.Btn_Help_2_TableOH.Enabled = False
    Me.Btn_Help_2_TableOH.Icon = CType(resources.GetObject("Btn_Help_2_TableOH.Icon"), System.Drawing.Icon)
    Me.Btn_Help_2_TableOH.Padding.Left = 5
    Me.Btn_Help_2_TableOH.Padding.Right = 5
    Me.Btn_Help_2_TableOH.Tag = "Btn_Help_2_TableOH"
    Me.Btn_Help_2_TableOH.ToolTipText = "Tabelle ohne Header"
    '
    'Btn_Help_2_PicRow
    '
    Me.Btn_Help_2_PicRow.Enabled = False
    Me.Btn_Help_2_PicRow.Icon = CType(resources.GetObject("Btn_Help_2_PicRow.Icon"), System.Drawing.Icon)
    Me.Btn_Help_2_PicRow.Padding.Left = 5
    Me.Btn_Help_2_PicRow.Padding.Right = 5
    Me.Btn_Help_2_PicRow.Tag = "Btn_Help_2_PicRow"
    Me.Btn_Help_2_PicRow.ToolTipText = "Tabellenzeile mit Icon"
    '
    'Btn_Help_2_ScreenShotOT
    '
    Me.Btn_Help_2_ScreenShotOT.Enabled = False
    Me.Btn_Help_2_ScreenShotOT.Icon = CType(resources.GetObject("Btn_Help_2_ScreenShotOT.Icon"), System.Drawing.Icon)
    Me.Btn_Help_2_ScreenShotOT.Padding.Left = 5
    Me.Btn_Help_2_ScreenShotOT.Padding.Right = 5
    Me.Btn_Help_2_ScreenShotOT.Tag = "Btn_Help_2_ScreenShotOT"
    Me.Btn_Help_2_ScreenShotOT.ToolTipText = "Screenshotzeile mit Titelzeile"
    '
    'Btn_Help_2_ScreenShotTable
    '
    Me.Btn_Help_2_ScreenShotTable.Enabled = False
    Me.Btn_Help_2_ScreenShotTable.Icon = CType(resources.GetObject("Btn_Help_2_ScreenShotTable.Icon"), System.Drawing.Icon)
    Me.Btn_Help_2_ScreenShotTable.Padding.Left = 5
    Me.Btn_Help_2_ScreenShotTable.Padding.Right = 5
    Me.Btn_Help_2_ScreenShotTable.Tag = "Btn_Help_2_ScreenShotTable"
    Me.Btn_Help_2_ScreenShotTable.ToolTipText = "Screenshot Tabelle mit Titelzeile"
    Me.Btn_Help_2_ScreenShotTable.Visible = False
    '
    'Btn_Help_2_ExampleRow
    '
    Me.Btn_Help_2_ExampleRow.Enabled = False
    Me.Btn_Help_2_ExampleRow.Icon = CType(resources.GetObject("Btn_Help_2_ExampleRow.Icon"), System.Drawing.Icon)
    Me.Btn_Help_2_ExampleRow.Padding.Left = 5
    Me.Btn_Help_2_ExampleRow.Padding.Right = 5
    Me.Btn_Help_2_ExampleRow.Tag = "Btn_Help_2_ExampleRow"
    Me.Btn_Help_2_ExampleRow.ToolTipText = "Example Zeile"
    '
    'Btn_Help_2_ParameterRow
    '
    Me.Btn_Help_2_ParameterRow.Enabled = False
    Me.Btn_Help_2_ParameterRow.Icon = CType(resources.GetObject("Btn_Help_2_ParameterRow.Icon"), System.Drawing.Icon)
    Me.Btn_Help_2_ParameterRow.Padding.Left = 5
    Me.Btn_Help_2_ParameterRow.Padding.Right = 5
    Me.Btn_Help_2_ParameterRow.Tag = "Btn_Help_2_ParameterRow"
    Me.Btn_Help_2_ParameterRow.ToolTipText = "Parameter Zeile"
    '
    'Btn_Help_2_RemarksRow
    '
    Me.Btn_Help_2_RemarksRow.Enabled = False
    Me.Btn_Help_2_RemarksRow.Icon = CType(resources.GetObject("Btn_Help_2_RemarksRow.Icon"), System.Drawing.Icon)
    Me.Btn_Help_2_RemarksRow.Padding.Left = 5
    Me.Btn_Help_2_RemarksRow.Padding.Right = 5
    Me.Btn_Help_2_RemarksRow.Tag = "Btn_Help_2_RemarksRow"
    Me.Btn_Help_2_RemarksRow.ToolTipText = "Remarks Zeile"
    '
    'Btn_Help_2_SeeAlsoRow
    '
    Me.Btn_Help_2_SeeAlsoRow.Enabled = False
    Me.Btn_Help_2_SeeAlsoRow.Icon = CType(resources.GetObject("Btn_Help_2_SeeAlsoRow.Icon"), System.Drawing.Icon)
    Me.Btn_Help_2_SeeAlsoRow.Padding.Left = 5
    Me.Btn_Help_2_SeeAlsoRow.Padding.Right = 5
    Me.Btn_Help_2_SeeAlsoRow.Tag = "Btn_Help_2_SeeAlsoRow"
    Me.Btn_Help_2_SeeAlsoRow.ToolTipText = "Siehe auch Zeile"
    '
    'Btn_Help_2_Text
    '
    Me.Btn_Help_2_Text.Enabled = False
    Me.Btn_Help_2_Text.Icon = CType(resources.GetObject("Btn_Help_2_Text.Icon"), System.Drawing.Icon)
    Me.Btn_Help_2_Text.Padding.Left = 5
    Me.Btn_Help_2_Text.Padding.Right = 5
    Me.Btn_Help_2_Text.Tag = "Btn_Help_2_Text"
    Me.Btn_Help_2_Text.ToolTipText = "Textblock einfügen"
    '
    'Btn_Help_2_Save
    '
    Me.Btn_Help_2_Save.BeginGroup = True
    Me.Btn_Help_2_Save.Enabled = False
    Me.Btn_Help_2_Save.Icon = CType(resources.GetObject("Btn_Help_2_Save.Icon"), System.Drawing.Icon)
    Me.Btn_Help_2_Save.Tag = "Btn_Help_2_Save"
    Me.Btn_Help_2_Save.ToolTipText = "Eintrag übernehmen"
    '
    'Btn_Help_2_Cancel
    '
    Me.Btn_Help_2_Cancel.BeginGroup = True
    Me.Btn_Help_2_Cancel.Enabled = False
    Me.Btn_Help_2_Cancel.Icon = CType(resources.GetObject("Btn_Help_2_Cancel.Icon"), System.Drawing.Icon)
    Me.Btn_Help_2_Cancel.Padding.Left = 5
    Me.Btn_Help_2_Cancel.Padding.Right = 5
    Me.Btn_Help_2_Cancel.Tag = "Btn_Help_2_Cancel"
    Me.Btn_Help_2_Cancel.ToolTipText = "Bearbeitung abbrechen"
    '
    'Tx_Help_2_Text
    '
    Me.Tx_Help_2_Text.AcceptsReturn = True
    Me.Tx_Help_2_Text.AcceptsTab = True
    Me.Tx_Help_2_Text.Enabled = False
    Me.Tx_Help_2_Text.Font = New System.Drawing.Font("Verdana", 8.25!)
    Me.Tx_Help_2_Text.Location = New System.Drawing.Point(10, 122)
    Me.Tx_Help_2_Text.Multiline = True
    Me.Tx_Help_2_Text.Name = "Tx_Help_2_Text"
    Me.Tx_Help_2_Text.ScrollBars = System.Windows.Forms.ScrollBars.Both
    Me.Tx_Help_2_Text.Size = New System.Drawing.Size(600, 65)
    Me.Tx_Help_2_Text.TabIndex = 8
    Me.Tx_Help_2_Text.TabStop = False
    Me.Tx_Help_2_Text.Text = ""
    Me.Tx_Help_2_Text.Visible = False
    '
    'Lbl_Help_2_Text
    '
    Me.Lbl_Help_2_Text.AutoSize = True
    Me.Lbl_Help_2_Text.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.Lbl_Help_2_Text.Location = New System.Drawing.Point(10, 102)
    Me.Lbl_Help_2_Text.Name = "Lbl_Help_2_Text"
    Me.Lbl_Help_2_Text.Size = New System.Drawing.Size(34, 17)
    Me.Lbl_Help_2_Text.TabIndex = 7
    Me.Lbl_Help_2_Text.Text = "Text:"
    Me.Lbl_Help_2_Text.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.Lbl_Help_2_Text.UseMnemonic = False
    Me.Lbl_Help_2_Text.Visible = False
    '
    'XpBox1_Help_2
    '
    Me.XpBox1_Help_2.BackColor = System.Drawing.Color.Transparent
    Me.XpBox1_Help_2.Controls.Add(Me.Cb_Help_2_Rubrik_Select)
    Me.XpBox1_Help_2.Controls.Add(Me.Cb_Help_2_Kapitel_Select)
    Me.XpBox1_Help_2.Controls.Add(Me.Tx_Help_2_Seitennummer)
    Me.XpBox1_Help_2.Controls.Add(Me.Lbl_Help_2_Seitennummer)
    Me.XpBox1_Help_2.Controls.Add(Me.Lbl_Help_2_Rubrik_Select)
    Me.XpBox1_Help_2.Controls.Add(Me.Lbl_Help_2_Kapitel_Select)
    Me.XpBox1_Help_2.Dock = System.Windows.Forms.DockStyle.Top
    Me.XpBox1_Help_2.DockPadding.Bottom = 4
    Me.XpBox1_Help_2.DockPadding.Left = 4
    Me.XpBox1_Help_2.DockPadding.Right = 4
    Me.XpBox1_Help_2.DockPadding.Top = 44
    Me.XpBox1_Help_2.HeaderText = "Seiten-Einstellungen"
    Me.XpBox1_Help_2.Highlighted = True
    Me.XpBox1_Help_2.Location = New System.Drawing.Point(8, 48)
    Me.XpBox1_Help_2.Name = "XpBox1_Help_2"
    Me.XpBox1_Help_2.Size = New System.Drawing.Size(0, 144)
    Me.XpBox1_Help_2.TabIndex = 0
    '
    'Cb_Help_2_Rubrik_Select
    '
    Me.Cb_Help_2_Rubrik_Select.Location = New System.Drawing.Point(330, 66)
    Me.Cb_Help_2_Rubrik_Select.Name = "Cb_Help_2_Rubrik_Select"
    Me.Cb_Help_2_Rubrik_Select.Size = New System.Drawing.Size(280, 21)
    Me.Cb_Help_2_Rubrik_Select.TabIndex = 3
    Me.Cb_Help_2_Rubrik_Select.Text = "Select"
    '
    'Cb_Help_2_Kapitel_Select
    '
    Me.Cb_Help_2_Kapitel_Select.Location = New System.Drawing.Point(10, 66)
    Me.Cb_Help_2_Kapitel_Select.Name = "Cb_Help_2_Kapitel_Select"
    Me.Cb_Help_2_Kapitel_Select.Size = New System.Drawing.Size(280, 21)
    Me.Cb_Help_2_Kapitel_Select.TabIndex = 1
    Me.Cb_Help_2_Kapitel_Select.Text = "Select"
    '
    'Tx_Help_2_Seitennummer
    '
    Me.Tx_Help_2_Seitennummer.Location = New System.Drawing.Point(330, 112)
    Me.Tx_Help_2_Seitennummer.Name = "Tx_Help_2_Seitennummer"
    Me.Tx_Help_2_Seitennummer.Size = New System.Drawing.Size(120, 21)
    Me.Tx_Help_2_Seitennummer.TabIndex = 5
    Me.Tx_Help_2_Seitennummer.Text = ""
    '
    'Lbl_Help_2_Seitennummer
    '
    Me.Lbl_Help_2_Seitennummer.AutoSize = True
    Me.Lbl_Help_2_Seitennummer.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.Lbl_Help_2_Seitennummer.Location = New System.Drawing.Point(330, 92)
    Me.Lbl_Help_2_Seitennummer.Name = "Lbl_Help_2_Seitennummer"
    Me.Lbl_Help_2_Seitennummer.Size = New System.Drawing.Size(93, 17)
    Me.Lbl_Help_2_Seitennummer.TabIndex = 4
    Me.Lbl_Help_2_Seitennummer.Text = "Seitennummer:"
    '
    'Lbl_Help_2_Rubrik_Select
    '
    Me.Lbl_Help_2_Rubrik_Select.AutoSize = True
    Me.Lbl_Help_2_Rubrik_Select.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.Lbl_Help_2_Rubrik_Select.Location = New System.Drawing.Point(330, 50)
    Me.Lbl_Help_2_Rubrik_Select.Name = "Lbl_Help_2_Rubrik_Select"
    Me.Lbl_Help_2_Rubrik_Select.Size = New System.Drawing.Size(92, 17)
    Me.Lbl_Help_2_Rubrik_Select.TabIndex = 2
    Me.Lbl_Help_2_Rubrik_Select.Text = "Rubrikauswahl:"
    '
    'Lbl_Help_2_Kapitel_Select
    '
    Me.Lbl_Help_2_Kapitel_Select.AutoSize = True
    Me.Lbl_Help_2_Kapitel_Select.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.Lbl_Help_2_Kapitel_Select.Location = New System.Drawing.Point(10, 50)
    Me.Lbl_Help_2_Kapitel_Select.Name = "Lbl_Help_2_Kapitel_Select"
    Me.Lbl_Help_2_Kapitel_Select.Size = New System.Drawing.Size(95, 17)
    Me.Lbl_Help_2_Kapitel_Select.TabIndex = 0
    Me.Lbl_Help_2_Kapitel_Select.Text = "Kapitelauswahl:"
    '
    'XpLayout_Help_1
    '
    Me.XpLayout_Help_1.BackColor = System.Drawing.Color.Transparent
    Me.XpLayout_Help_1.Controls.Add(Me.XpBox2_Help_1)
    Me.XpLayout_Help_1.Controls.Add(Me.XpBox1_Help_1)
    Me.XpLayout_Help_1.DockPadding.Bottom = 8
    Me.XpLayout_Help_1.DockPadding.Left = 8
    Me.XpLayout_Help_1.DockPadding.Right = 8
    Me.XpLayout_Help_1.DockPadding.Top = 48
    Me.XpLayout_Help_1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.XpLayout_Help_1.Icon = CType(resources.GetObject("XpLayout_Help_1.Icon"), System.Drawing.Icon)
    Me.XpLayout_Help_1.Location = New System.Drawing.Point(368, 512)
    Me.XpLayout_Help_1.Name = "XpLayout_Help_1"
    Me.XpLayout_Help_1.Size = New System.Drawing.Size(10, 10)
    Me.XpLayout_Help_1.TabIndex = 27
    Me.XpLayout_Help_1.TabStop = False
    Me.XpLayout_Help_1.Visible = False
    '
    'XpBox2_Help_1
    '
    Me.XpBox2_Help_1.BackColor = System.Drawing.Color.Transparent
    Me.XpBox2_Help_1.Controls.Add(Me.Tx_Help_1_Text)
    Me.XpBox2_Help_1.Controls.Add(Me.Lbl_Help_1_Text)
    Me.XpBox2_Help_1.Dock = System.Windows.Forms.DockStyle.Top
    Me.XpBox2_Help_1.DockPadding.Bottom = 4
    Me.XpBox2_Help_1.DockPadding.Left = 4
    Me.XpBox2_Help_1.DockPadding.Right = 4
    Me.XpBox2_Help_1.DockPadding.Top = 44
    Me.XpBox2_Help_1.HeaderText = "Seiteninhalt:"
    Me.XpBox2_Help_1.Highlighted = True
    Me.XpBox2_Help_1.Location = New System.Drawing.Point(8, 280)
    Me.XpBox2_Help_1.Name = "XpBox2_Help_1"
    Me.XpBox2_Help_1.Size = New System.Drawing.Size(0, 448)
    Me.XpBox2_Help_1.TabIndex = 1
    '
    'Tx_Help_1_Text
    '
    Me.Tx_Help_1_Text.AcceptsReturn = True
    Me.Tx_Help_1_Text.Font = New System.Drawing.Font("Verdana", 8.25!)
    Me.Tx_Help_1_Text.Location = New System.Drawing.Point(10, 68)
    Me.Tx_Help_1_Text.Multiline = True
    Me.Tx_Help_1_Text.Name = "Tx_Help_1_Text"
    Me.Tx_Help_1_Text.ScrollBars = System.Windows.Forms.ScrollBars.Both
    Me.Tx_Help_1_Text.Size = New System.Drawing.Size(622, 364)
    Me.Tx_Help_1_Text.TabIndex = 1
    Me.Tx_Help_1_Text.Text = ""
    '
    'Lbl_Help_1_Text
    '
    Me.Lbl_Help_1_Text.AutoSize = True
    Me.Lbl_Help_1_Text.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.Lbl_Help_1_Text.Location = New System.Drawing.Point(10, 50)
    Me.Lbl_Help_1_Text.Name = "Lbl_Help_1_Text"
    Me.Lbl_Help_1_Text.Size = New System.Drawing.Size(34, 17)
    Me.Lbl_Help_1_Text.TabIndex = 0
    Me.Lbl_Help_1_Text.Text = "Text:"
    Me.Lbl_Help_1_Text.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.Lbl_Help_1_Text.UseMnemonic = False
    '
    'XpBox1_Help_1
    '
    Me.XpBox1_Help_1.BackColor = System.Drawing.Color.Transparent
    Me.XpBox1_Help_1.Controls.Add(Me.Tx_Help_1_ScreeShot_Title)
    Me.XpBox1_Help_1.Controls.Add(Me.Lbl_Help_1_ScreeShot_Title)
    Me.XpBox1_Help_1.Controls.Add(Me.RD_Help_1_ScreenShot_Ausricht_2)
    Me.XpBox1_Help_1.Controls.Add(Me.RD_Help_1_ScreenShot_Ausricht_1)
    Me.XpBox1_Help_1.Controls.Add(Me.Lbl_Help_1_ScreenShot_Ausricht)
    Me.XpBox1_Help_1.Controls.Add(Me.Pic_Help_1_ScreenShot_Pic)
    Me.XpBox1_Help_1.Controls.Add(Me.Lbl_Help_1_ScreenShot_Pic)
    Me.XpBox1_Help_1.Controls.Add(Me.Cb_Help_1_Rubrik_Select)
    Me.XpBox1_Help_1.Controls.Add(Me.Cb_Help_1_Kapitel_Select)
    Me.XpBox1_Help_1.Controls.Add(Me.Tx_Help_1_Seitennummer)
    Me.XpBox1_Help_1.Controls.Add(Me.Lbl_Help_1_Seitennummer)
    Me.XpBox1_Help_1.Controls.Add(Me.Lbl_Help_1_Rubrik_Select)
    Me.XpBox1_Help_1.Controls.Add(Me.Lbl_Help_1_Kapitel_Select)
    Me.XpBox1_Help_1.Dock = System.Windows.Forms.DockStyle.Top
    Me.XpBox1_Help_1.DockPadding.Bottom = 4
    Me.XpBox1_Help_1.DockPadding.Left = 4
    Me.XpBox1_Help_1.DockPadding.Right = 4
    Me.XpBox1_Help_1.DockPadding.Top = 44
    Me.XpBox1_Help_1.HeaderText = "Seiten-Einstellungen"
    Me.XpBox1_Help_1.Highlighted = True
    Me.XpBox1_Help_1.Location = New System.Drawing.Point(8, 48)
    Me.XpBox1_Help_1.Name = "XpBox1_Help_1"
    Me.XpBox1_Help_1.Size = New System.Drawing.Size(0, 232)
    Me.XpBox1_Help_1.TabIndex = 0
    '
    'Tx_Help_1_ScreeShot_Title
    '
    Me.Tx_Help_1_ScreeShot_Title.Location = New System.Drawing.Point(330, 198)
    Me.Tx_Help_1_ScreeShot_Title.Name = "Tx_Help_1_ScreeShot_Title"
    Me.Tx_Help_1_ScreeShot_Title.Size = New System.Drawing.Size(280, 21)
    Me.Tx_Help_1_ScreeShot_Title.TabIndex = 11
    Me.Tx_Help_1_ScreeShot_Title.Text = ""
    '
    'Lbl_Help_1_ScreeShot_Title
    '
    Me.Lbl_Help_1_ScreeShot_Title.AutoSize = True
    Me.Lbl_Help_1_ScreeShot_Title.Location = New System.Drawing.Point(10, 200)
    Me.Lbl_Help_1_ScreeShot_Title.Name = "Lbl_Help_1_ScreeShot_Title"
    Me.Lbl_Help_1_ScreeShot_Title.Size = New System.Drawing.Size(139, 17)
    Me.Lbl_Help_1_ScreeShot_Title.TabIndex = 10
    Me.Lbl_Help_1_ScreeShot_Title.Text = "Überschrift Screenshot:"
    '
    'RD_Help_1_ScreenShot_Ausricht_2
    '
    Me.RD_Help_1_ScreenShot_Ausricht_2.FlatStyle = System.Windows.Forms.FlatStyle.System
    Me.RD_Help_1_ScreenShot_Ausricht_2.Location = New System.Drawing.Point(428, 163)
    Me.RD_Help_1_ScreenShot_Ausricht_2.Name = "RD_Help_1_ScreenShot_Ausricht_2"
    Me.RD_Help_1_ScreenShot_Ausricht_2.Size = New System.Drawing.Size(72, 17)
    Me.RD_Help_1_ScreenShot_Ausricht_2.TabIndex = 9
    Me.RD_Help_1_ScreenShot_Ausricht_2.Text = "Center"
    '
    'RD_Help_1_ScreenShot_Ausricht_1
    '
    Me.RD_Help_1_ScreenShot_Ausricht_1.Checked = True
    Me.RD_Help_1_ScreenShot_Ausricht_1.FlatStyle = System.Windows.Forms.FlatStyle.System
    Me.RD_Help_1_ScreenShot_Ausricht_1.Location = New System.Drawing.Point(332, 163)
    Me.RD_Help_1_ScreenShot_Ausricht_1.Name = "RD_Help_1_ScreenShot_Ausricht_1"
    Me.RD_Help_1_ScreenShot_Ausricht_1.Size = New System.Drawing.Size(88, 17)
    Me.RD_Help_1_ScreenShot_Ausricht_1.TabIndex = 8
    Me.RD_Help_1_ScreenShot_Ausricht_1.TabStop = True
    Me.RD_Help_1_ScreenShot_Ausricht_1.Text = "Left"
    '
    'Lbl_Help_1_ScreenShot_Ausricht
    '
    Me.Lbl_Help_1_ScreenShot_Ausricht.AutoSize = True
    Me.Lbl_Help_1_ScreenShot_Ausricht.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.Lbl_Help_1_ScreenShot_Ausricht.Location = New System.Drawing.Point(330, 147)
    Me.Lbl_Help_1_ScreenShot_Ausricht.Name = "Lbl_Help_1_ScreenShot_Ausricht"
    Me.Lbl_Help_1_ScreenShot_Ausricht.Size = New System.Drawing.Size(145, 17)
    Me.Lbl_Help_1_ScreenShot_Ausricht.TabIndex = 7
    Me.Lbl_Help_1_ScreenShot_Ausricht.Text = "Ausrichtung Screenshot:"
    Me.Lbl_Help_1_ScreenShot_Ausricht.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.Lbl_Help_1_ScreenShot_Ausricht.UseMnemonic = False
    '
    'Lbl_Help_1_ScreenShot_Pic
    '
    Me.Lbl_Help_1_ScreenShot_Pic.AutoSize = True
    Me.Lbl_Help_1_ScreenShot_Pic.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.Lbl_Help_1_ScreenShot_Pic.Location = New System.Drawing.Point(10, 96)
    Me.Lbl_Help_1_ScreenShot_Pic.Name = "Lbl_Help_1_ScreenShot_Pic"
    Me.Lbl_Help_1_ScreenShot_Pic.Size = New System.Drawing.Size(73, 17)
    Me.Lbl_Help_1_ScreenShot_Pic.TabIndex = 4
    Me.Lbl_Help_1_ScreenShot_Pic.Text = "Screenshot:"
    Me.Lbl_Help_1_ScreenShot_Pic.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.Lbl_Help_1_ScreenShot_Pic.UseMnemonic = False
    '
    'Cb_Help_1_Rubrik_Select
    '
    Me.Cb_Help_1_Rubrik_Select.Location = New System.Drawing.Point(330, 66)
    Me.Cb_Help_1_Rubrik_Select.Name = "Cb_Help_1_Rubrik_Select"
    Me.Cb_Help_1_Rubrik_Select.Size = New System.Drawing.Size(280, 21)
    Me.Cb_Help_1_Rubrik_Select.TabIndex = 3
    Me.Cb_Help_1_Rubrik_Select.Text = "Select"
    '
    'Cb_Help_1_Kapitel_Select
    '
    Me.Cb_Help_1_Kapitel_Select.Location = New System.Drawing.Point(10, 66)
    Me.Cb_Help_1_Kapitel_Select.Name = "Cb_Help_1_Kapitel_Select"
    Me.Cb_Help_1_Kapitel_Select.Size = New System.Drawing.Size(280, 21)
    Me.Cb_Help_1_Kapitel_Select.TabIndex = 1
    Me.Cb_Help_1_Kapitel_Select.Text = "Select"
    '
    'Tx_Help_1_Seitennummer
    '
    Me.Tx_Help_1_Seitennummer.Location = New System.Drawing.Point(330, 112)
    Me.Tx_Help_1_Seitennummer.Name = "Tx_Help_1_Seitennummer"
    Me.Tx_Help_1_Seitennummer.Size = New System.Drawing.Size(120, 21)
    Me.Tx_Help_1_Seitennummer.TabIndex = 6
    Me.Tx_Help_1_Seitennummer.Text = ""
    '
    'Lbl_Help_1_Seitennummer
    '
    Me.Lbl_Help_1_Seitennummer.AutoSize = True
    Me.Lbl_Help_1_Seitennummer.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.Lbl_Help_1_Seitennummer.Location = New System.Drawing.Point(330, 92)
    Me.Lbl_Help_1_Seitennummer.Name = "Lbl_Help_1_Seitennummer"
    Me.Lbl_Help_1_Seitennummer.Size = New System.Drawing.Size(93, 17)
    Me.Lbl_Help_1_Seitennummer.TabIndex = 5
    Me.Lbl_Help_1_Seitennummer.Text = "Seitennummer:"
    '
    'Lbl_Help_1_Rubrik_Select
    '
    Me.Lbl_Help_1_Rubrik_Select.AutoSize = True
    Me.Lbl_Help_1_Rubrik_Select.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.Lbl_Help_1_Rubrik_Select.Location = New System.Drawing.Point(330, 50)
    Me.Lbl_Help_1_Rubrik_Select.Name = "Lbl_Help_1_Rubrik_Select"
    Me.Lbl_Help_1_Rubrik_Select.Size = New System.Drawing.Size(92, 17)
    Me.Lbl_Help_1_Rubrik_Select.TabIndex = 2
    Me.Lbl_Help_1_Rubrik_Select.Text = "Rubrikauswahl:"
    '
    'Lbl_Help_1_Kapitel_Select
    '
    Me.Lbl_Help_1_Kapitel_Select.AutoSize = True
    Me.Lbl_Help_1_Kapitel_Select.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.Lbl_Help_1_Kapitel_Select.Location = New System.Drawing.Point(10, 50)
    Me.Lbl_Help_1_Kapitel_Select.Name = "Lbl_Help_1_Kapitel_Select"
    Me.Lbl_Help_1_Kapitel_Select.Size = New System.Drawing.Size(95, 17)
    Me.Lbl_Help_1_Kapitel_Select.TabIndex = 0
    Me.Lbl_Help_1_Kapitel_Select.Text = "Kapitelauswahl:"
    '
    'XpPanelVz
    '
    Me.XpPanelVz.BackColor = System.Drawing.Color.Transparent
    Me.XpPanelVz.Controls.Add(Me.XpBoxInhaltsverZeichnis)
    Me.XpPanelVz.DockPadding.Bottom = 8
    Me.XpPanelVz.DockPadding.Left = 8
    Me.XpPanelVz.DockPadding.Right = 8
    Me.XpPanelVz.DockPadding.Top = 43
    Me.XpPanelVz.HeaderText = "Inhaltsverzeichnis"
    Me.XpPanelVz.Icon = CType(resources.GetObject("XpPanelVz.Icon"), System.Drawing.Icon)
    Me.XpPanelVz.Location = New System.Drawing.Point(32, 512)
    Me.XpPanelVz.Name = "XpPanelVz"
    Me.XpPanelVz.Size = New System.Drawing.Size(10, 10)
    Me.XpPanelVz.TabIndex = 6
    Me.XpPanelVz.TabStop = False
    Me.XpPanelVz.Visible = False
    '
    'XpBoxInhaltsverZeichnis
    '
    Me.XpBoxInhaltsverZeichnis.BackColor = System.Drawing.Color.Transparent
    Me.XpBoxInhaltsverZeichnis.Controls.Add(Me.ToolBarVzPanel)
    Me.XpBoxInhaltsverZeichnis.Controls.Add(Me.CbBoxSelect)
    Me.XpBoxInhaltsverZeichnis.Controls.Add(Me.LblGroupSelect)
    Me.XpBoxInhaltsverZeichnis.Controls.Add(Me.TxtGroupText)
    Me.XpBoxInhaltsverZeichnis.Controls.Add(Me.LblGroupText)
    Me.XpBoxInhaltsverZeichnis.Controls.Add(Me.TrvVzStructur)
    Me.XpBoxInhaltsverZeichnis.Dock = System.Windows.Forms.DockStyle.Top
    Me.XpBoxInhaltsverZeichnis.DockPadding.Bottom = 8
    Me.XpBoxInhaltsverZeichnis.DockPadding.Left = 8
    Me.XpBoxInhaltsverZeichnis.DockPadding.Right = 8
    Me.XpBoxInhaltsverZeichnis.DockPadding.Top = 40
    Me.XpBoxInhaltsverZeichnis.HeaderText = "Verzeichnisstruktur"
    Me.XpBoxInhaltsverZeichnis.Highlighted = True
    Me.XpBoxInhaltsverZeichnis.Location = New System.Drawing.Point(8, 43)
    Me.XpBoxInhaltsverZeichnis.Name = "XpBoxInhaltsverZeichnis"
    Me.XpBoxInhaltsverZeichnis.Size = New System.Drawing.Size(0, 365)
    Me.XpBoxInhaltsverZeichnis.Style = ptxp1102.BoxStyle.DownBox
    Me.XpBoxInhaltsverZeichnis.TabIndex = 0
    Me.XpBoxInhaltsverZeichnis.TabStop = False
    '
    'ToolBarVzPanel
    '
    Me.ToolBarVzPanel.AddRemoveButtonsVisible = False
    Me.ToolBarVzPanel.AllowVerticalDock = False
    Me.ToolBarVzPanel.Buttons.AddRange(New TD.SandBar.ToolbarItemBase() {Me.BtnVzHGroup, Me.BtnVzUGroup, Me.BtnVzEdit, Me.BtnVzSave, Me.BtnVzUndo, Me.BtnVzAbbruch, Me.BtnVzDel, Me.BtnVzCreate, Me.BtnVzExit})
    Me.ToolBarVzPanel.Closable = False
    Me.ToolBarVzPanel.DrawActionsButton = False
    Me.ToolBarVzPanel.Guid = New System.Guid("73676479-35ad-4b16-8201-b63c7938e012")
    Me.ToolBarVzPanel.Location = New System.Drawing.Point(8, 40)
    Me.ToolBarVzPanel.Movable = False
    Me.ToolBarVzPanel.Name = "ToolBarVzPanel"
    Me.ToolBarVzPanel.Size = New System.Drawing.Size(0, 27)
    Me.ToolBarVzPanel.Stretch = True
    Me.ToolBarVzPanel.TabIndex = 0
    Me.ToolBarVzPanel.TabStop = False
    Me.ToolBarVzPanel.Text = ""
    '
    'BtnVzHGroup
    '
    Me.BtnVzHGroup.Icon = CType(resources.GetObject("BtnVzHGroup.Icon"), System.Drawing.Icon)
    Me.BtnVzHGroup.ImageIndex = 0
    Me.BtnVzHGroup.Importance = TD.SandBar.ToolbarItemBase.ToolBarItemImportance.High
    Me.BtnVzHGroup.Padding.Bottom = 3
    Me.BtnVzHGroup.Padding.Left = 10
    Me.BtnVzHGroup.Padding.Right = 10
    Me.BtnVzHGroup.Tag = "BtnVzHGroup"
    Me.BtnVzHGroup.ToolTipText = "Neues Kapitel"
    '
    'BtnVzUGroup
    '
    Me.BtnVzUGroup.Icon = CType(resources.GetObject("BtnVzUGroup.Icon"), System.Drawing.Icon)
    Me.BtnVzUGroup.Padding.Left = 10
    Me.BtnVzUGroup.Padding.Right = 10
    Me.BtnVzUGroup.Tag = "BtnVzUGroup"
    Me.BtnVzUGroup.ToolTipText = "Neue Rubrik"
    '
    'BtnVzEdit
    '
    Me.BtnVzEdit.BeginGroup = True
    Me.BtnVzEdit.Icon = CType(resources.GetObject("BtnVzEdit.Icon"), System.Drawing.Icon)
    Me.BtnVzEdit.Padding.Left = 10
    Me.BtnVzEdit.Padding.Right = 10
    Me.BtnVzEdit.Tag = "BtnVzEdit"
    Me.BtnVzEdit.ToolTipText = "Bearbeiten"
    '
    'BtnVzSave
    '
    Me.BtnVzSave.Icon = CType(resources.GetObject("BtnVzSave.Icon"), System.Drawing.Icon)
    Me.BtnVzSave.Padding.Left = 10
    Me.BtnVzSave.Padding.Right = 10
    Me.BtnVzSave.Tag = "BtnVzSave"
    Me.BtnVzSave.ToolTipText = "Speichern"
    '
    'BtnVzUndo
    '
    Me.BtnVzUndo.Icon = CType(resources.GetObject("BtnVzUndo.Icon"), System.Drawing.Icon)
    Me.BtnVzUndo.Padding.Left = 10
    Me.BtnVzUndo.Padding.Right = 10
    Me.BtnVzUndo.Tag = "BtnVzUndo"
    Me.BtnVzUndo.ToolTipText = "Verwerfen"
    '
    'BtnVzAbbruch
    '
    Me.BtnVzAbbruch.Icon = CType(resources.GetObject("BtnVzAbbruch.Icon"), System.Drawing.Icon)
    Me.BtnVzAbbruch.Padding.Left = 10
    Me.BtnVzAbbruch.Padding.Right = 10
    Me.BtnVzAbbruch.Tag = "BtnVzAbbruch"
    Me.BtnVzAbbruch.ToolTipText = "Bearbeitung abbrechen"
    '
    'BtnVzDel
    '
    Me.BtnVzDel.BeginGroup = True
    Me.BtnVzDel.Icon = CType(resources.GetObject("BtnVzDel.Icon"), System.Drawing.Icon)
    Me.BtnVzDel.Padding.Left = 10
    Me.BtnVzDel.Padding.Right = 10
    Me.BtnVzDel.Tag = "BtnVzDel"
    Me.BtnVzDel.ToolTipText = "Löschen"
    '
    'BtnVzCreate
    '
    Me.BtnVzCreate.BeginGroup = True
    Me.BtnVzCreate.Icon = CType(resources.GetObject("BtnVzCreate.Icon"), System.Drawing.Icon)
    Me.BtnVzCreate.Padding.Left = 10
    Me.BtnVzCreate.Padding.Right = 10
    Me.BtnVzCreate.Tag = "BtnVzCreate"
    Me.BtnVzCreate.ToolTipText = "Verzeichnis Erstellen"
    '
    'BtnVzExit
    '
    Me.BtnVzExit.BeginGroup = True
    Me.BtnVzExit.Icon = CType(resources.GetObject("BtnVzExit.Icon"), System.Drawing.Icon)
    Me.BtnVzExit.Padding.Left = 10
    Me.BtnVzExit.Padding.Right = 10
    Me.BtnVzExit.Tag = "BtnVzExit"
    Me.BtnVzExit.ToolTipText = "Beenden"
    '
    'CbBoxSelect
    '
    Me.CbBoxSelect.Location = New System.Drawing.Point(8, 91)
    Me.CbBoxSelect.Name = "CbBoxSelect"
    Me.CbBoxSelect.Size = New System.Drawing.Size(408, 21)
    Me.CbBoxSelect.TabIndex = 2
    Me.CbBoxSelect.Text = "Select"
    '
    'LblGroupSelect
    '
    Me.LblGroupSelect.AutoSize = True
    Me.LblGroupSelect.Location = New System.Drawing.Point(10, 75)
    Me.LblGroupSelect.Name = "LblGroupSelect"
    Me.LblGroupSelect.Size = New System.Drawing.Size(88, 16)
    Me.LblGroupSelect.TabIndex = 1
    Me.LblGroupSelect.Text = "Auswahl Kapitel:"
    '
    'TxtGroupText
    '
    Me.TxtGroupText.Dock = System.Windows.Forms.DockStyle.Bottom
    Me.TxtGroupText.Location = New System.Drawing.Point(8, 134)
    Me.TxtGroupText.Name = "TxtGroupText"
    Me.TxtGroupText.Size = New System.Drawing.Size(0, 20)
    Me.TxtGroupText.TabIndex = 4
    Me.TxtGroupText.Text = ""
    '
    'LblGroupText
    '
    Me.LblGroupText.AutoSize = True
    Me.LblGroupText.Location = New System.Drawing.Point(10, 117)
    Me.LblGroupText.Name = "LblGroupText"
    Me.LblGroupText.Size = New System.Drawing.Size(103, 16)
    Me.LblGroupText.TabIndex = 3
    Me.LblGroupText.Text = "Kapitel/Rubrik Text:"
    Me.LblGroupText.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'TrvVzStructur
    '
    Me.TrvVzStructur.AllowDrop = True
    Me.TrvVzStructur.Dock = System.Windows.Forms.DockStyle.Bottom
    Me.TrvVzStructur.FullRowSelect = True
    Me.TrvVzStructur.HotTracking = True
    Me.TrvVzStructur.ImageList = Me.ImgList
    Me.TrvVzStructur.Location = New System.Drawing.Point(8, 154)
    Me.TrvVzStructur.Name = "TrvVzStructur"
    Me.TrvVzStructur.SelectedImageIndex = 1
    Me.TrvVzStructur.Size = New System.Drawing.Size(0, 203)
    Me.TrvVzStructur.TabIndex = 5
    Me.TrvVzStructur.TabStop = False
    '
    'XpProjectDat
    '
    Me.XpProjectDat.BackColor = System.Drawing.Color.Transparent
    Me.XpProjectDat.Controls.Add(Me.XpBoxOutFit)
    Me.XpProjectDat.Controls.Add(Me.XpBoxProject)
    Me.XpProjectDat.DockPadding.Bottom = 8
    Me.XpProjectDat.DockPadding.Left = 8
    Me.XpProjectDat.DockPadding.Right = 8
    Me.XpProjectDat.DockPadding.Top = 48
    Me.XpProjectDat.Icon = CType(resources.GetObject("XpProjectDat.Icon"), System.Drawing.Icon)
    Me.XpProjectDat.Location = New System.Drawing.Point(16, 512)
    Me.XpProjectDat.Name = "XpProjectDat"
    Me.XpProjectDat.Size = New System.Drawing.Size(10, 10)
    Me.XpProjectDat.TabIndex = 5
    Me.XpProjectDat.TabStop = False
    Me.XpProjectDat.Visible = False
    '
    'XpBoxOutFit
    '
    Me.XpBoxOutFit.BackColor = System.Drawing.Color.Transparent
    Me.XpBoxOutFit.Controls.Add(Me.Cb_Style_Select)
    Me.XpBoxOutFit.Controls.Add(Me.Lbl_Style_Select)
    Me.XpBoxOutFit.Controls.Add(Me.Cb_France_Select)
    Me.XpBoxOutFit.Controls.Add(Me.Cb_Span_Select)
    Me.XpBoxOutFit.Controls.Add(Me.Cb_Eng_Select)
    Me.XpBoxOutFit.Controls.Add(Me.Cb_German_Select)
    Me.XpBoxOutFit.Controls.Add(Me.Lbl_Langauge_Select)
    Me.XpBoxOutFit.Controls.Add(Me.XpBoxPrgIcon)
    Me.XpBoxOutFit.Controls.Add(Me.TxSide_Link_3)
    Me.XpBoxOutFit.Controls.Add(Me.LblLink_3_Side)
    Me.XpBoxOutFit.Controls.Add(Me.TxSide_Link_2)
    Me.XpBoxOutFit.Controls.Add(Me.LblLink_2_Side)
    Me.XpBoxOutFit.Controls.Add(Me.TxSide_Link_1)
    Me.XpBoxOutFit.Controls.Add(Me.LblLink_1_Side)
    Me.XpBoxOutFit.Controls.Add(Me.TxFirst_Side)
    Me.XpBoxOutFit.Controls.Add(Me.Lbl_First_Side)
    Me.XpBoxOutFit.Controls.Add(Me.TxLink_3)
    Me.XpBoxOutFit.Controls.Add(Me.Lbl_Link_3)
    Me.XpBoxOutFit.Controls.Add(Me.TxLink_2)
    Me.XpBoxOutFit.Controls.Add(Me.Lbl_Link_2)
    Me.XpBoxOutFit.Controls.Add(Me.TxLink_1)
    Me.XpBoxOutFit.Controls.Add(Me.Lbl_Link_1)
    Me.XpBoxOutFit.Controls.Add(Me.TxDesc_Headline)
    Me.XpBoxOutFit.Controls.Add(Me.Lbl_HeadLine)
    Me.XpBoxOutFit.Controls.Add(Me.TxDesc_Group_2)
    Me.XpBoxOutFit.Controls.Add(Me.LblDesc_Gruppe_2)
    Me.XpBoxOutFit.Controls.Add(Me.TxDesc_Group_1)
    Me.XpBoxOutFit.Controls.Add(Me.LblDesc_Gruppe_1)
    Me.XpBoxOutFit.Controls.Add(Me.TxPrgName)
    Me.XpBoxOutFit.Controls.Add(Me.LblPrgName)
    Me.XpBoxOutFit.Dock = System.Windows.Forms.DockStyle.Top
    Me.XpBoxOutFit.DockPadding.Bottom = 100
    Me.XpBoxOutFit.DockPadding.Left = 4
    Me.XpBoxOutFit.DockPadding.Right = 25
    Me.XpBoxOutFit.DockPadding.Top = 43
    Me.XpBoxOutFit.HeaderText = "Oberfläsche - Endprodukt"
    Me.XpBoxOutFit.Highlighted = True
    Me.XpBoxOutFit.Location = New System.Drawing.Point(8, 320)
    Me.XpBoxOutFit.Name = "XpBoxOutFit"
    Me.XpBoxOutFit.Size = New System.Drawing.Size(0, 520)
    Me.XpBoxOutFit.TabIndex = 1
    Me.XpBoxOutFit.TabStop = False
    '
    'Cb_Style_Select
    '
    Me.Cb_Style_Select.Items.AddRange(New Object() {"Style Blue", "Style Olive", "Style Silver", "Style Normal"})
    Me.Cb_Style_Select.Location = New System.Drawing.Point(240, 479)
    Me.Cb_Style_Select.Name = "Cb_Style_Select"
    Me.Cb_Style_Select.Size = New System.Drawing.Size(160, 21)
    Me.Cb_Style_Select.TabIndex = 46
    Me.Cb_Style_Select.Text = "Style Select"
    '
  End Sub

#End Region

End Class
