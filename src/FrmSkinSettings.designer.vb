Partial Class FrmSkinSettings
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents XpTaskP_Left As ptxp1102.XPTaskPanel
    Friend WithEvents XpTask_Rechts As ptxp1102.XPTaskPanel
    Friend WithEvents XpSB_1 As ptxp1102.XPSoftBarrier
    Friend WithEvents PicLogo As System.Windows.Forms.PictureBox
    Friend WithEvents Lbl_About As System.Windows.Forms.Label
    Friend WithEvents Lbl_About_Act As System.Windows.Forms.Label
    Friend WithEvents Lbl_PriPolicy As ptxp1102.XPLinkedLabelIcon
    Friend WithEvents Lbl_ActHelp As ptxp1102.XPLinkedLabelIcon
    Friend WithEvents Btn_Continue As System.Windows.Forms.Button
    Friend WithEvents Lbl_1_RD_1 As System.Windows.Forms.Label
    Friend WithEvents RD_Skin_Select_1 As System.Windows.Forms.RadioButton
    Friend WithEvents Lbl_1_RD_3 As System.Windows.Forms.Label
    Friend WithEvents Tx_2_XpSB_3 As System.Windows.Forms.TextBox
    Friend WithEvents RD_Skin_Select_3 As System.Windows.Forms.RadioButton
    Friend WithEvents Tx_4_XpSB_2 As System.Windows.Forms.TextBox
    Friend WithEvents RD_Skin_Select_2 As System.Windows.Forms.RadioButton
    Friend WithEvents XpSB_2 As ptxp1102.XPSoftBarrier
    Friend WithEvents Tx_1_XpSB_2 As System.Windows.Forms.TextBox
    Friend WithEvents Tx_2_XpSB_2 As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_1_XpSB_2 As ptxp1102.XPLinkedLabelIcon
    Friend WithEvents Btn_Continue_XpSB_2 As System.Windows.Forms.Button
    Friend WithEvents Btn_Back_XpSB_2 As System.Windows.Forms.Button
    Friend WithEvents Btn_Buy_XpSB_2 As System.Windows.Forms.Button
    Friend WithEvents Lbl_2_XpSB_2 As System.Windows.Forms.Label
    Friend WithEvents Tx_3_XpSB_2 As System.Windows.Forms.TextBox
    Friend WithEvents Tx_1_XpSB_3 As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_1_XpSB_3 As System.Windows.Forms.Label
    Friend WithEvents XpSB_3 As ptxp1102.XPSoftBarrier
    Friend WithEvents Btn_GoBack_XpSB_3 As System.Windows.Forms.Button
    Friend WithEvents XpSB_4 As ptxp1102.XPSoftBarrier
    Friend WithEvents Tx_1_XpSB_4 As System.Windows.Forms.TextBox
    Friend WithEvents Btn_GoBack_XpSB_4 As System.Windows.Forms.Button
#End Region


#Region " Windows Form Designer generated code "

    '
    'HINWEIS: Der folgende Prozedur ist für den Windows Form-Designer erforderlich
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    '
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(FrmSkinSettings))
        Me.XpTaskP_Left = New ptxp1102.XPTaskPanel
        Me.Lbl_2_XpSB_2 = New System.Windows.Forms.Label
        Me.Btn_Buy_XpSB_2 = New System.Windows.Forms.Button
        Me.Lbl_PriPolicy = New ptxp1102.XPLinkedLabelIcon
        Me.Lbl_ActHelp = New ptxp1102.XPLinkedLabelIcon
        Me.Lbl_About = New System.Windows.Forms.Label
        Me.Lbl_About_Act = New System.Windows.Forms.Label
        Me.PicLogo = New System.Windows.Forms.PictureBox
        Me.Splitter1 = New System.Windows.Forms.Splitter
        Me.XpTask_Rechts = New ptxp1102.XPTaskPanel
        Me.XpSB_4 = New ptxp1102.XPSoftBarrier
        Me.Btn_GoBack_XpSB_4 = New System.Windows.Forms.Button
        Me.Tx_1_XpSB_4 = New System.Windows.Forms.TextBox
        Me.XpSB_3 = New ptxp1102.XPSoftBarrier
        Me.Btn_GoBack_XpSB_3 = New System.Windows.Forms.Button
        Me.Tx_2_XpSB_3 = New System.Windows.Forms.TextBox
        Me.XpSB_2 = New ptxp1102.XPSoftBarrier
        Me.Lbl_1_XpSB_3 = New System.Windows.Forms.Label
        Me.Tx_1_XpSB_3 = New System.Windows.Forms.TextBox
        Me.Btn_Back_XpSB_2 = New System.Windows.Forms.Button
        Me.Btn_Continue_XpSB_2 = New System.Windows.Forms.Button
        Me.Lbl_1_XpSB_2 = New ptxp1102.XPLinkedLabelIcon
        Me.Tx_4_XpSB_2 = New System.Windows.Forms.TextBox
        Me.Tx_3_XpSB_2 = New System.Windows.Forms.TextBox
        Me.Tx_2_XpSB_2 = New System.Windows.Forms.TextBox
        Me.Tx_1_XpSB_2 = New System.Windows.Forms.TextBox
        Me.XpSB_1 = New ptxp1102.XPSoftBarrier
        Me.RD_Skin_Select_2 = New System.Windows.Forms.RadioButton
        Me.Lbl_1_RD_3 = New System.Windows.Forms.Label
        Me.RD_Skin_Select_3 = New System.Windows.Forms.RadioButton
        Me.Lbl_1_RD_1 = New System.Windows.Forms.Label
        Me.RD_Skin_Select_1 = New System.Windows.Forms.RadioButton
        Me.Btn_Continue = New System.Windows.Forms.Button
        Me.XpTaskP_Left.SuspendLayout()
        Me.XpTask_Rechts.SuspendLayout()
        Me.XpSB_4.SuspendLayout()
        Me.XpSB_3.SuspendLayout()
        Me.XpSB_2.SuspendLayout()
        Me.XpSB_1.SuspendLayout()
        Me.SuspendLayout()
        '
        'XpTaskP_Left
        '
        Me.XpTaskP_Left.AutoScroll = True
        Me.XpTaskP_Left.BackColor = System.Drawing.Color.Transparent
        Me.XpTaskP_Left.Controls.Add(Me.Lbl_2_XpSB_2)
        Me.XpTaskP_Left.Controls.Add(Me.Btn_Buy_XpSB_2)
        Me.XpTaskP_Left.Controls.Add(Me.Lbl_PriPolicy)
        Me.XpTaskP_Left.Controls.Add(Me.Lbl_ActHelp)
        Me.XpTaskP_Left.Controls.Add(Me.Lbl_About)
        Me.XpTaskP_Left.Controls.Add(Me.Lbl_About_Act)
        Me.XpTaskP_Left.Controls.Add(Me.PicLogo)
        Me.XpTaskP_Left.Dock = System.Windows.Forms.DockStyle.Left
        Me.XpTaskP_Left.DockPadding.Bottom = 8
        Me.XpTaskP_Left.DockPadding.Left = 8
        Me.XpTaskP_Left.DockPadding.Right = 8
        Me.XpTaskP_Left.Location = New System.Drawing.Point(0, 0)
        Me.XpTaskP_Left.Name = "XpTaskP_Left"
        Me.XpTaskP_Left.Size = New System.Drawing.Size(192, 406)
        Me.XpTaskP_Left.TabIndex = 0
        '
        'Lbl_2_XpSB_2
        '
        Me.Lbl_2_XpSB_2.ForeColor = System.Drawing.Color.FromArgb(CType(121, Byte), CType(121, Byte), CType(147, Byte))
        Me.Lbl_2_XpSB_2.Location = New System.Drawing.Point(8, 256)
        Me.Lbl_2_XpSB_2.Name = "Lbl_2_XpSB_2"
        Me.Lbl_2_XpSB_2.Size = New System.Drawing.Size(176, 64)
        Me.Lbl_2_XpSB_2.TabIndex = 8
        Me.Lbl_2_XpSB_2.Text = "205"
        Me.Lbl_2_XpSB_2.UseMnemonic = False
        '
        'Btn_Buy_XpSB_2
        '
        Me.Btn_Buy_XpSB_2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Btn_Buy_XpSB_2.Location = New System.Drawing.Point(14, 208)
        Me.Btn_Buy_XpSB_2.Name = "Btn_Buy_XpSB_2"
        Me.Btn_Buy_XpSB_2.Size = New System.Drawing.Size(100, 25)
        Me.Btn_Buy_XpSB_2.TabIndex = 7
        Me.Btn_Buy_XpSB_2.Text = "204"
        '
        'Lbl_PriPolicy
        '
        Me.Lbl_PriPolicy.ActiveLinkColor = System.Drawing.Color.FromArgb(CType(121, Byte), CType(121, Byte), CType(147, Byte))
        Me.Lbl_PriPolicy.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_PriPolicy.DisabledLinkColor = System.Drawing.Color.FromArgb(CType(121, Byte), CType(121, Byte), CType(147, Byte))
        Me.Lbl_PriPolicy.ForeColor = System.Drawing.Color.FromArgb(CType(121, Byte), CType(121, Byte), CType(147, Byte))
        Me.Lbl_PriPolicy.Icon = CType(resources.GetObject("Lbl_PriPolicy.Icon"), System.Drawing.Icon)
        Me.Lbl_PriPolicy.LinkArea = New System.Windows.Forms.LinkArea(0, 200)
        Me.Lbl_PriPolicy.LinkColor = System.Drawing.Color.FromArgb(CType(121, Byte), CType(121, Byte), CType(147, Byte))
        Me.Lbl_PriPolicy.Location = New System.Drawing.Point(8, 374)
        Me.Lbl_PriPolicy.Name = "Lbl_PriPolicy"
        Me.Lbl_PriPolicy.Size = New System.Drawing.Size(41, 16)
        Me.Lbl_PriPolicy.TabIndex = 6
        Me.Lbl_PriPolicy.Text = "110"
        Me.Lbl_PriPolicy.UseMnemonic = False
        Me.Lbl_PriPolicy.VisitedLinkColor = System.Drawing.Color.FromArgb(CType(121, Byte), CType(121, Byte), CType(147, Byte))
        '
        'Lbl_ActHelp
        '
        Me.Lbl_ActHelp.ActiveLinkColor = System.Drawing.Color.FromArgb(CType(121, Byte), CType(121, Byte), CType(147, Byte))
        Me.Lbl_ActHelp.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_ActHelp.DisabledLinkColor = System.Drawing.Color.FromArgb(CType(121, Byte), CType(121, Byte), CType(147, Byte))
        Me.Lbl_ActHelp.ForeColor = System.Drawing.Color.FromArgb(CType(121, Byte), CType(121, Byte), CType(147, Byte))
        Me.Lbl_ActHelp.Icon = CType(resources.GetObject("Lbl_ActHelp.Icon"), System.Drawing.Icon)
        Me.Lbl_ActHelp.LinkArea = New System.Windows.Forms.LinkArea(0, 200)
        Me.Lbl_ActHelp.LinkColor = System.Drawing.Color.FromArgb(CType(121, Byte), CType(121, Byte), CType(147, Byte))
        Me.Lbl_ActHelp.Location = New System.Drawing.Point(8, 354)
        Me.Lbl_ActHelp.Name = "Lbl_ActHelp"
        Me.Lbl_ActHelp.Size = New System.Drawing.Size(41, 16)
        Me.Lbl_ActHelp.TabIndex = 5
        Me.Lbl_ActHelp.Text = "109"
        Me.Lbl_ActHelp.UseMnemonic = False
        Me.Lbl_ActHelp.VisitedLinkColor = System.Drawing.Color.FromArgb(CType(121, Byte), CType(121, Byte), CType(147, Byte))
        '
        'Lbl_About
        '
        Me.Lbl_About.ForeColor = System.Drawing.Color.FromArgb(CType(121, Byte), CType(121, Byte), CType(147, Byte))
        Me.Lbl_About.Location = New System.Drawing.Point(8, 120)
        Me.Lbl_About.Name = "Lbl_About"
        Me.Lbl_About.Size = New System.Drawing.Size(176, 57)
        Me.Lbl_About.TabIndex = 3
        Me.Lbl_About.Text = "101"
        Me.Lbl_About.UseMnemonic = False
        '
        'Lbl_About_Act
        '
        Me.Lbl_About_Act.AutoSize = True
        Me.Lbl_About_Act.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Lbl_About_Act.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_About_Act.ForeColor = System.Drawing.Color.FromArgb(CType(121, Byte), CType(121, Byte), CType(147, Byte))
        Me.Lbl_About_Act.Location = New System.Drawing.Point(8, 102)
        Me.Lbl_About_Act.Name = "Lbl_About_Act"
        Me.Lbl_About_Act.Size = New System.Drawing.Size(24, 16)
        Me.Lbl_About_Act.TabIndex = 2
        Me.Lbl_About_Act.Text = "108"
        Me.Lbl_About_Act.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Lbl_About_Act.UseMnemonic = False
        '
        'PicLogo
        '
        Me.PicLogo.Image = CType(resources.GetObject("PicLogo.Image"), System.Drawing.Image)
        Me.PicLogo.Location = New System.Drawing.Point(8, 8)
        Me.PicLogo.Name = "PicLogo"
        Me.PicLogo.Size = New System.Drawing.Size(176, 88)
        Me.PicLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PicLogo.TabIndex = 0
        Me.PicLogo.TabStop = False
        '
        'Splitter1
        '
        Me.Splitter1.Cursor = System.Windows.Forms.Cursors.No
        Me.Splitter1.Location = New System.Drawing.Point(192, 0)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(1, 406)
        Me.Splitter1.TabIndex = 1
        Me.Splitter1.TabStop = False
        Me.Splitter1.Visible = False
        '
        'XpTask_Rechts
        '
        Me.XpTask_Rechts.AutoScroll = True
        Me.XpTask_Rechts.BackColor = System.Drawing.Color.Transparent
        Me.XpTask_Rechts.Controls.Add(Me.XpSB_4)
        Me.XpTask_Rechts.Controls.Add(Me.XpSB_3)
        Me.XpTask_Rechts.Controls.Add(Me.XpSB_2)
        Me.XpTask_Rechts.Controls.Add(Me.XpSB_1)
        Me.XpTask_Rechts.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XpTask_Rechts.DockPadding.All = 1
        Me.XpTask_Rechts.Location = New System.Drawing.Point(193, 0)
        Me.XpTask_Rechts.Name = "XpTask_Rechts"
        Me.XpTask_Rechts.Size = New System.Drawing.Size(441, 406)
        Me.XpTask_Rechts.TabIndex = 2
        '
        'XpSB_4
        '
        Me.XpSB_4.BackColor = System.Drawing.Color.Transparent
        Me.XpSB_4.Controls.Add(Me.Btn_GoBack_XpSB_4)
        Me.XpSB_4.Controls.Add(Me.Tx_1_XpSB_4)
        Me.XpSB_4.DockPadding.Top = 48
        Me.XpSB_4.HeaderText = "700"
        Me.XpSB_4.Location = New System.Drawing.Point(72, 384)
        Me.XpSB_4.Name = "XpSB_4"
        Me.XpSB_4.Size = New System.Drawing.Size(10, 10)
        Me.XpSB_4.TabIndex = 3
        Me.XpSB_4.Visible = False
        '
        'Btn_GoBack_XpSB_4
        '
        Me.Btn_GoBack_XpSB_4.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Btn_GoBack_XpSB_4.Location = New System.Drawing.Point(320, 365)
        Me.Btn_GoBack_XpSB_4.Name = "Btn_GoBack_XpSB_4"
        Me.Btn_GoBack_XpSB_4.Size = New System.Drawing.Size(100, 25)
        Me.Btn_GoBack_XpSB_4.TabIndex = 1
        Me.Btn_GoBack_XpSB_4.Text = "203"
        '
        'Tx_1_XpSB_4
        '
        Me.Tx_1_XpSB_4.AcceptsReturn = True
        Me.Tx_1_XpSB_4.Location = New System.Drawing.Point(8, 55)
        Me.Tx_1_XpSB_4.Multiline = True
        Me.Tx_1_XpSB_4.Name = "Tx_1_XpSB_4"
        Me.Tx_1_XpSB_4.Size = New System.Drawing.Size(422, 289)
        Me.Tx_1_XpSB_4.TabIndex = 0
        Me.Tx_1_XpSB_4.Text = ""
        '
        'XpSB_3
        '
        Me.XpSB_3.BackColor = System.Drawing.Color.Transparent
        Me.XpSB_3.Controls.Add(Me.Btn_GoBack_XpSB_3)
        Me.XpSB_3.Controls.Add(Me.Tx_2_XpSB_3)
        Me.XpSB_3.DockPadding.Top = 48
        Me.XpSB_3.HeaderText = "600"
        Me.XpSB_3.Location = New System.Drawing.Point(52, 384)
        Me.XpSB_3.Name = "XpSB_3"
        Me.XpSB_3.Size = New System.Drawing.Size(10, 10)
        Me.XpSB_3.TabIndex = 2
        Me.XpSB_3.Visible = False
        '
        'Btn_GoBack_XpSB_3
        '
        Me.Btn_GoBack_XpSB_3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Btn_GoBack_XpSB_3.Location = New System.Drawing.Point(320, 365)
        Me.Btn_GoBack_XpSB_3.Name = "Btn_GoBack_XpSB_3"
        Me.Btn_GoBack_XpSB_3.Size = New System.Drawing.Size(100, 25)
        Me.Btn_GoBack_XpSB_3.TabIndex = 1
        Me.Btn_GoBack_XpSB_3.Text = "203"
        '
        'Tx_2_XpSB_3
        '
        Me.Tx_2_XpSB_3.AcceptsReturn = True
        Me.Tx_2_XpSB_3.Location = New System.Drawing.Point(8, 55)
        Me.Tx_2_XpSB_3.Multiline = True
        Me.Tx_2_XpSB_3.Name = "Tx_2_XpSB_3"
        Me.Tx_2_XpSB_3.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.Tx_2_XpSB_3.Size = New System.Drawing.Size(422, 289)
        Me.Tx_2_XpSB_3.TabIndex = 0
        Me.Tx_2_XpSB_3.Text = ""
        Me.Tx_2_XpSB_3.WordWrap = False
        '
        'XpSB_2
        '
        Me.XpSB_2.BackColor = System.Drawing.Color.Transparent
        Me.XpSB_2.Controls.Add(Me.Lbl_1_XpSB_3)
        Me.XpSB_2.Controls.Add(Me.Tx_1_XpSB_3)
        Me.XpSB_2.Controls.Add(Me.Btn_Back_XpSB_2)
        Me.XpSB_2.Controls.Add(Me.Btn_Continue_XpSB_2)
        Me.XpSB_2.Controls.Add(Me.Lbl_1_XpSB_2)
        Me.XpSB_2.Controls.Add(Me.Tx_4_XpSB_2)
        Me.XpSB_2.Controls.Add(Me.Tx_3_XpSB_2)
        Me.XpSB_2.Controls.Add(Me.Tx_2_XpSB_2)
        Me.XpSB_2.Controls.Add(Me.Tx_1_XpSB_2)
        Me.XpSB_2.DockPadding.Top = 48
        Me.XpSB_2.HeaderText = "201"
        Me.XpSB_2.Location = New System.Drawing.Point(32, 384)
        Me.XpSB_2.Name = "XpSB_2"
        Me.XpSB_2.Size = New System.Drawing.Size(10, 10)
        Me.XpSB_2.TabIndex = 1
        Me.XpSB_2.Visible = False
        '
        'Lbl_1_XpSB_3
        '
        Me.Lbl_1_XpSB_3.AutoSize = True
        Me.Lbl_1_XpSB_3.Location = New System.Drawing.Point(30, 63)
        Me.Lbl_1_XpSB_3.Name = "Lbl_1_XpSB_3"
        Me.Lbl_1_XpSB_3.Size = New System.Drawing.Size(23, 16)
        Me.Lbl_1_XpSB_3.TabIndex = 8
        Me.Lbl_1_XpSB_3.Text = "400"
        Me.Lbl_1_XpSB_3.UseMnemonic = False
        '
        'Tx_1_XpSB_3
        '
        Me.Tx_1_XpSB_3.Location = New System.Drawing.Point(30, 80)
        Me.Tx_1_XpSB_3.Name = "Tx_1_XpSB_3"
        Me.Tx_1_XpSB_3.Size = New System.Drawing.Size(376, 20)
        Me.Tx_1_XpSB_3.TabIndex = 7
        Me.Tx_1_XpSB_3.Text = ""
        '
        'Btn_Back_XpSB_2
        '
        Me.Btn_Back_XpSB_2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Btn_Back_XpSB_2.Location = New System.Drawing.Point(208, 365)
        Me.Btn_Back_XpSB_2.Name = "Btn_Back_XpSB_2"
        Me.Btn_Back_XpSB_2.Size = New System.Drawing.Size(100, 25)
        Me.Btn_Back_XpSB_2.TabIndex = 6
        Me.Btn_Back_XpSB_2.Text = "203"
        '
        'Btn_Continue_XpSB_2
        '
        Me.Btn_Continue_XpSB_2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Btn_Continue_XpSB_2.Location = New System.Drawing.Point(320, 365)
        Me.Btn_Continue_XpSB_2.Name = "Btn_Continue_XpSB_2"
        Me.Btn_Continue_XpSB_2.Size = New System.Drawing.Size(100, 25)
        Me.Btn_Continue_XpSB_2.TabIndex = 5
        Me.Btn_Continue_XpSB_2.Text = "112"
        '
        'Lbl_1_XpSB_2
        '
        Me.Lbl_1_XpSB_2.ActiveLinkColor = System.Drawing.Color.FromArgb(CType(121, Byte), CType(121, Byte), CType(147, Byte))
        Me.Lbl_1_XpSB_2.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_1_XpSB_2.DisabledLinkColor = System.Drawing.Color.FromArgb(CType(121, Byte), CType(121, Byte), CType(147, Byte))
        Me.Lbl_1_XpSB_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_1_XpSB_2.ForeColor = System.Drawing.Color.FromArgb(CType(121, Byte), CType(121, Byte), CType(147, Byte))
        Me.Lbl_1_XpSB_2.LinkArea = New System.Windows.Forms.LinkArea(0, 1000)
        Me.Lbl_1_XpSB_2.LinkColor = System.Drawing.Color.FromArgb(CType(121, Byte), CType(121, Byte), CType(147, Byte))
        Me.Lbl_1_XpSB_2.Location = New System.Drawing.Point(30, 160)
        Me.Lbl_1_XpSB_2.Name = "Lbl_1_XpSB_2"
        Me.Lbl_1_XpSB_2.Size = New System.Drawing.Size(26, 17)
        Me.Lbl_1_XpSB_2.TabIndex = 4
        Me.Lbl_1_XpSB_2.Text = "206"
        Me.Lbl_1_XpSB_2.UseMnemonic = False
        Me.Lbl_1_XpSB_2.VisitedLinkColor = System.Drawing.Color.FromArgb(CType(121, Byte), CType(121, Byte), CType(147, Byte))
        '
        'Tx_4_XpSB_2
        '
        Me.Tx_4_XpSB_2.Location = New System.Drawing.Point(270, 120)
        Me.Tx_4_XpSB_2.MaxLength = 5
        Me.Tx_4_XpSB_2.Name = "Tx_4_XpSB_2"
        Me.Tx_4_XpSB_2.Size = New System.Drawing.Size(60, 20)
        Me.Tx_4_XpSB_2.TabIndex = 3
        Me.Tx_4_XpSB_2.Text = ""
        '
        'Tx_3_XpSB_2
        '
        Me.Tx_3_XpSB_2.Location = New System.Drawing.Point(190, 120)
        Me.Tx_3_XpSB_2.Name = "Tx_3_XpSB_2"
        Me.Tx_3_XpSB_2.Size = New System.Drawing.Size(60, 20)
        Me.Tx_3_XpSB_2.TabIndex = 2
        Me.Tx_3_XpSB_2.Text = ""
        '
        'Tx_2_XpSB_2
        '
        Me.Tx_2_XpSB_2.Location = New System.Drawing.Point(110, 120)
        Me.Tx_2_XpSB_2.MaxLength = 5
        Me.Tx_2_XpSB_2.Name = "Tx_2_XpSB_2"
        Me.Tx_2_XpSB_2.Size = New System.Drawing.Size(60, 20)
        Me.Tx_2_XpSB_2.TabIndex = 1
        Me.Tx_2_XpSB_2.Text = ""
        '
        'Tx_1_XpSB_2
        '
        Me.Tx_1_XpSB_2.Location = New System.Drawing.Point(30, 120)
        Me.Tx_1_XpSB_2.MaxLength = 5
        Me.Tx_1_XpSB_2.Name = "Tx_1_XpSB_2"
        Me.Tx_1_XpSB_2.Size = New System.Drawing.Size(60, 20)
        Me.Tx_1_XpSB_2.TabIndex = 0
        Me.Tx_1_XpSB_2.Text = ""
        '
        'XpSB_1
        '
        Me.XpSB_1.BackColor = System.Drawing.Color.Transparent
        Me.XpSB_1.Controls.Add(Me.RD_Skin_Select_2)
        Me.XpSB_1.Controls.Add(Me.Lbl_1_RD_3)
        Me.XpSB_1.Controls.Add(Me.RD_Skin_Select_3)
        Me.XpSB_1.Controls.Add(Me.Lbl_1_RD_1)
        Me.XpSB_1.Controls.Add(Me.RD_Skin_Select_1)
        Me.XpSB_1.Controls.Add(Me.Btn_Continue)
        Me.XpSB_1.DockPadding.Top = 48
        Me.XpSB_1.HeaderText = "107"
        Me.XpSB_1.Location = New System.Drawing.Point(16, 384)
        Me.XpSB_1.Name = "XpSB_1"
        Me.XpSB_1.Size = New System.Drawing.Size(10, 10)
        Me.XpSB_1.TabIndex = 0
        Me.XpSB_1.Visible = False
        '
        'RD_Skin_Select_2
        '
        Me.RD_Skin_Select_2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.RD_Skin_Select_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RD_Skin_Select_2.ForeColor = System.Drawing.Color.FromArgb(CType(121, Byte), CType(121, Byte), CType(147, Byte))
        Me.RD_Skin_Select_2.Location = New System.Drawing.Point(8, 140)
        Me.RD_Skin_Select_2.Name = "RD_Skin_Select_2"
        Me.RD_Skin_Select_2.Size = New System.Drawing.Size(420, 25)
        Me.RD_Skin_Select_2.TabIndex = 8
        Me.RD_Skin_Select_2.Text = "117"
        '
        'Lbl_1_RD_3
        '
        Me.Lbl_1_RD_3.ForeColor = System.Drawing.Color.FromArgb(CType(121, Byte), CType(121, Byte), CType(147, Byte))
        Me.Lbl_1_RD_3.Location = New System.Drawing.Point(26, 214)
        Me.Lbl_1_RD_3.Name = "Lbl_1_RD_3"
        Me.Lbl_1_RD_3.Size = New System.Drawing.Size(400, 50)
        Me.Lbl_1_RD_3.TabIndex = 7
        Me.Lbl_1_RD_3.UseMnemonic = False
        '
        'RD_Skin_Select_3
        '
        Me.RD_Skin_Select_3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.RD_Skin_Select_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RD_Skin_Select_3.ForeColor = System.Drawing.Color.FromArgb(CType(121, Byte), CType(121, Byte), CType(147, Byte))
        Me.RD_Skin_Select_3.Location = New System.Drawing.Point(8, 180)
        Me.RD_Skin_Select_3.Name = "RD_Skin_Select_3"
        Me.RD_Skin_Select_3.Size = New System.Drawing.Size(420, 25)
        Me.RD_Skin_Select_3.TabIndex = 6
        Me.RD_Skin_Select_3.Text = "118"
        '
        'Lbl_1_RD_1
        '
        Me.Lbl_1_RD_1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Lbl_1_RD_1.ForeColor = System.Drawing.Color.FromArgb(CType(121, Byte), CType(121, Byte), CType(147, Byte))
        Me.Lbl_1_RD_1.Location = New System.Drawing.Point(26, 90)
        Me.Lbl_1_RD_1.Name = "Lbl_1_RD_1"
        Me.Lbl_1_RD_1.Size = New System.Drawing.Size(400, 40)
        Me.Lbl_1_RD_1.TabIndex = 3
        Me.Lbl_1_RD_1.Text = "114"
        Me.Lbl_1_RD_1.UseMnemonic = False
        '
        'RD_Skin_Select_1
        '
        Me.RD_Skin_Select_1.Checked = True
        Me.RD_Skin_Select_1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.RD_Skin_Select_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RD_Skin_Select_1.ForeColor = System.Drawing.Color.FromArgb(CType(121, Byte), CType(121, Byte), CType(147, Byte))
        Me.RD_Skin_Select_1.Location = New System.Drawing.Point(8, 56)
        Me.RD_Skin_Select_1.Name = "RD_Skin_Select_1"
        Me.RD_Skin_Select_1.Size = New System.Drawing.Size(420, 25)
        Me.RD_Skin_Select_1.TabIndex = 2
        Me.RD_Skin_Select_1.TabStop = True
        Me.RD_Skin_Select_1.Text = "113"
        '
        'Btn_Continue
        '
        Me.Btn_Continue.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Btn_Continue.Location = New System.Drawing.Point(320, 365)
        Me.Btn_Continue.Name = "Btn_Continue"
        Me.Btn_Continue.Size = New System.Drawing.Size(100, 25)
        Me.Btn_Continue.TabIndex = 0
        Me.Btn_Continue.Text = "112"
        '
        'FrmSkinSettings
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(634, 406)
        Me.Controls.Add(Me.XpTask_Rechts)
        Me.Controls.Add(Me.Splitter1)
        Me.Controls.Add(Me.XpTaskP_Left)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmSkinSettings"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.XpTaskP_Left.ResumeLayout(False)
        Me.XpTask_Rechts.ResumeLayout(False)
        Me.XpSB_4.ResumeLayout(False)
        Me.XpSB_3.ResumeLayout(False)
        Me.XpSB_2.ResumeLayout(False)
        Me.XpSB_1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
