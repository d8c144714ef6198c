Partial Class FrmAuthor
    Inherits System.Windows.Forms.Form

    Friend WithEvents Tx_Help_2_Row_Titel As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_Help_2_Border As System.Windows.Forms.Label
    Friend WithEvents Rb_Help_2_Border_Ja As System.Windows.Forms.RadioButton
    Friend WithEvents Rb_Help_2_Border_Nein As System.Windows.Forms.RadioButton
    Friend WithEvents Lbl_Help_2_ScreenShot As System.Windows.Forms.Label
    Friend WithEvents Pic_Help_2_ScreenShot As System.Windows.Forms.PictureBox
    Friend WithEvents Lbl_Help_2_Pic_Ausrichtung As System.Windows.Forms.Label
    Friend WithEvents Rb_Help_2_Pic_Left As System.Windows.Forms.RadioButton
    Friend WithEvents Rb_Help_2_Pic_Center As System.Windows.Forms.RadioButton

End Class
