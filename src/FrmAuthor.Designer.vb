Partial Class FrmAuthor
    Inherits System.Windows.Forms.Form

    Friend WithEvents Pic_CrWeb_Icon As System.Windows.Forms.PictureBox
    Friend WithEvents Lbl_CrWeb_Icon As System.Windows.Forms.Label
    Friend WithEvents Tx_CrWeb_Titel As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_CrWeb_Titel As System.Windows.Forms.Label
    Friend WithEvents Lbl_CrWeb_Logo_Link As System.Windows.Forms.Label
    Friend WithEvents Tx_CrWeb_Logo_Link As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_CrWeb_Start_Page As System.Windows.Forms.Label
    Friend WithEvents Cb_CrWeb_Start_Page As System.Windows.Forms.ComboBox
    Public WithEvents Xp_1_Create_WebHelp As ptxp1102.XPSoftBarrier
    Friend WithEvents Mnu_Layout_Help_1 As TD.SandBar.MenuButtonItem
    Friend WithEvents Lbl_Langauge_Select As System.Windows.Forms.Label
    Friend WithEvents Cb_German_Select As System.Windows.Forms.CheckBox
    Friend WithEvents Cb_Eng_Select As System.Windows.Forms.CheckBox
    Friend WithEvents Cb_Span_Select As System.Windows.Forms.CheckBox
    Friend WithEvents Cb_France_Select As System.Windows.Forms.CheckBox
    Friend WithEvents Lbl_Style_Select As System.Windows.Forms.Label
    Friend WithEvents Cb_Style_Select As System.Windows.Forms.ComboBox
    Friend WithEvents Btn_Help_2_TableOH As TD.SandBar.ButtonItem
    Friend WithEvents Btn_Help_2_PicRow As TD.SandBar.ButtonItem
    Friend WithEvents Btn_Help_2_ScreenShotOT As TD.SandBar.ButtonItem
    Friend WithEvents Btn_Help_2_ScreenShotTable As TD.SandBar.ButtonItem
    Friend WithEvents Btn_Help_2_ExampleRow As TD.SandBar.ButtonItem
    Friend WithEvents Btn_Help_2_ParameterRow As TD.SandBar.ButtonItem
    Friend WithEvents Btn_Help_2_RemarksRow As TD.SandBar.ButtonItem
    Friend WithEvents Btn_Help_2_SeeAlsoRow As TD.SandBar.ButtonItem
    Friend WithEvents Lbl_Help_2_Icon_Select As System.Windows.Forms.Label
    Friend WithEvents Cb_Help_2_Icon_Select As System.Windows.Forms.ImageCombo
    Friend WithEvents IconWeb As System.Windows.Forms.ImageList
    Friend WithEvents Lbl_Help_2_Link_Text As System.Windows.Forms.Label
    Friend WithEvents Tx_Help_2_Link_Text As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_Help_2_Link As System.Windows.Forms.Label
    Friend WithEvents Tx_Help_2_Link As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_Help_2_Row_Titel As System.Windows.Forms.Label
    Friend WithEvents Lbl_Help_2_Row_KurzBeschr As System.Windows.Forms.Label
    Friend WithEvents Tx_Help_2_Row_KurzBeschr As System.Windows.Forms.TextBox
End Class
