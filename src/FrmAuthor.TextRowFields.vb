' Arranges and toggles the input fields inside the group box XpBox2_Help_2 for several modes. For
' modes 7, 12 and 13, a layout method first hides everything through HideAllControls. It then
' places and shows only the fields that mode uses above the tree Trv_Help_2, and resizes the box
' to fit. Each Open method unlocks its mode's fields, disables the tree and focuses the title. The
' matching Close method locks those fields and enables the tree again, so the tree and the fields
' are never editable at the same time. The Clear methods blank the mode's text fields.
Partial Public Class FrmAuthor
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Mode 11 is the only mode here that also unlocks the short-description field
    ''' Tx_Help_2_Row_KurzBeschr, and its Close and Clear methods handle that field as well.
    ''' </summary>
    Private Sub Help_2_Modus_11_Open()
        Tx_Help_2_Row_Titel.Enabled = True
        Tx_Help_2_Row_KurzBeschr.Enabled = True
        Tx_Help_2_Text.Enabled = True
        Trv_Help_2.Enabled = False
        ' Focus is set after enabling, because a disabled text box cannot take focus.
        Tx_Help_2_Row_Titel.Focus()
    End Sub
    Private Sub Help_2_Modus_11_Close()
        Tx_Help_2_Row_Titel.Enabled = False
        Tx_Help_2_Row_KurzBeschr.Enabled = False
        Tx_Help_2_Text.Enabled = False
        Trv_Help_2.Enabled = True
    End Sub
    Private Sub Help_2_Clear_Modus_11()
        Tx_Help_2_Row_Titel.Text = ""
        Tx_Help_2_Row_KurzBeschr.Text = ""
        Tx_Help_2_Text.Text = ""
    End Sub


    Private Sub Help_2_Modus_12()
        Dim nX As Integer
        Dim nY As Integer
        ' Layout is suspended while a dozen controls move and change visibility, then resumed once
        ' at the end, so the box recalculates its layout only once.
        XpBox2_Help_2.SuspendLayout()
        Call HideAllControls()
        ' Rows use absolute y values: the title label sits at (10, 82), and its text box is
        ' shifted 220 right and 2 up to (230, 80).
        nX = 10 : nY = 81 + 1
        Lbl_Help_2_Row_Titel.Location = New System.Drawing.Point(nX, nY)
        Lbl_Help_2_Row_Titel.Visible = True
        Tx_Help_2_Row_Titel.Location = New System.Drawing.Point(nX + 220, nY - 2)
        Tx_Help_2_Row_Titel.Visible = True
        nX = 10 : nY = 101 + 3
        Lbl_Help_2_Text.Location = New System.Drawing.Point(nX, nY)
        Lbl_Help_2_Text.Visible = True
        ' The text box starts 21 below its label at y 125 and is 120 high, so it ends at 245, just
        ' above the tree label at 248.
        Tx_Help_2_Text.Location = New System.Drawing.Point(nX, nY + 21)
        Tx_Help_2_Text.Size = New System.Drawing.Size(600, 120)
        Tx_Help_2_Text.Visible = True
        nX = 10 : nY = 248
        Lbl_Trv_Help_2.Location = New System.Drawing.Point(nX, nY)
        Lbl_Trv_Help_2.Visible = True
        ' The tree sits 20 below its label at (10, 268) and, being 160 high, ends at 428; the
        ' 440-high box leaves 12 pixels below it.
        Trv_Help_2.Location = New System.Drawing.Point(nX, nY + +20)
        Trv_Help_2.Size = New System.Drawing.Size(600, 160)
        Trv_Help_2.Visible = True
        XpBox2_Help_2.Size = New System.Drawing.Size(641, 440)
        XpBox2_Help_2.ResumeLayout()
    End Sub
    Private Sub Help_2_Modus_12_Open()
        Tx_Help_2_Row_Titel.Enabled = True
        Tx_Help_2_Text.Enabled = True
        Trv_Help_2.Enabled = False
        Tx_Help_2_Row_Titel.Focus()
    End Sub
    Private Sub Help_2_Modus_12_Close()
        Tx_Help_2_Row_Titel.Enabled = False
        Tx_Help_2_Text.Enabled = False
        Trv_Help_2.Enabled = True
    End Sub
    ''' <summary>
    ''' Only the two fields mode 12 shows are blanked, so any short description typed earlier is
    ''' left as it was.
    ''' </summary>
    Private Sub Help_2_Clear_Modus_12()
        Tx_Help_2_Row_Titel.Text = ""
        Tx_Help_2_Text.Text = ""
    End Sub

    ''' <summary>
    ''' Mode 7 inserts a screenshot row between the text and the tree, so the text box shrinks to 65
    ''' high (ending at 187) and everything below moves down.
    ''' </summary>
    Private Sub Help_2_Modus_7()
        Dim nX As Integer
        Dim nY As Integer
        XpBox2_Help_2.SuspendLayout()
        Call HideAllControls()
        nX = 10 : nY = 81 + 1
        Lbl_Help_2_Row_Titel.Location = New System.Drawing.Point(nX, nY)
        Lbl_Help_2_Row_Titel.Visible = True
        Tx_Help_2_Row_Titel.Location = New System.Drawing.Point(nX + 220, nY - 2)
        Tx_Help_2_Row_Titel.Visible = True
        nX = 10 : nY = 101 + 1
        Lbl_Help_2_Text.Location = New System.Drawing.Point(nX, nY)
        Lbl_Help_2_Text.Visible = True
        Tx_Help_2_Text.Location = New System.Drawing.Point(nX, nY + 20)
        Tx_Help_2_Text.Size = New System.Drawing.Size(600, 65)
        Tx_Help_2_Text.Visible = True
        nX = 10 : nY = 194 + 1
        Lbl_Help_2_ScreenShot.Location = New System.Drawing.Point(nX, nY)
        Lbl_Help_2_ScreenShot.Visible = True
        Pic_Help_2_ScreenShot.Location = New System.Drawing.Point(nX + 220, nY)
        Pic_Help_2_ScreenShot.Visible = True
        ' nX is reset to 220 here, so the alignment label lands at x 340 on the screenshot row's y
        ' 195, with the two radio buttons 20 below it at x 340 and x 430.
        nX = 220 : nY = 194 + 1
        Lbl_Help_2_Pic_Ausrichtung.Location = New System.Drawing.Point(nX + 120, nY)
        Lbl_Help_2_Pic_Ausrichtung.Visible = True
        Rb_Help_2_Pic_Left.Location = New System.Drawing.Point(nX + 120, nY + 20)
        Rb_Help_2_Pic_Left.Visible = True
        Rb_Help_2_Pic_Center.Location = New System.Drawing.Point(nX + 210, nY + 20)
        Rb_Help_2_Pic_Center.Visible = True
        nX = 10 : nY = 312 + 1
        Lbl_Trv_Help_2.Location = New System.Drawing.Point(nX, nY)
        Lbl_Trv_Help_2.Visible = True
        ' The tree label is at 313 and the tree at 333; with a height of 160 the tree ends at 493,
        ' which the 505-high box encloses.
        Trv_Help_2.Location = New System.Drawing.Point(nX, nY + +20)
        Trv_Help_2.Size = New System.Drawing.Size(600, 160)
        Trv_Help_2.Visible = True
        XpBox2_Help_2.Size = New System.Drawing.Size(641, 505)
        XpBox2_Help_2.ResumeLayout()
    End Sub
    Private Sub Help_2_Modus_7_Open()
        Tx_Help_2_Row_Titel.Enabled = True
        Tx_Help_2_Text.Enabled = True
        ' Besides title and text, the picture box and both alignment radio buttons become editable
        ' in this mode, and Close locks the same five controls.
        Pic_Help_2_ScreenShot.Enabled = True
        Rb_Help_2_Pic_Left.Enabled = True
        Rb_Help_2_Pic_Center.Enabled = True
        Trv_Help_2.Enabled = False
        Tx_Help_2_Row_Titel.Focus()
    End Sub
    Private Sub Help_2_Modus_7_Close()
        Tx_Help_2_Row_Titel.Enabled = False
        Tx_Help_2_Text.Enabled = False
        Pic_Help_2_ScreenShot.Enabled = False
        Rb_Help_2_Pic_Left.Enabled = False
        Rb_Help_2_Pic_Center.Enabled = False
        Trv_Help_2.Enabled = True
    End Sub
    Private Sub Help_2_Clear_Modus_7()
        Tx_Help_2_Row_Titel.Text = ""
        Tx_Help_2_Text.Text = ""
        ' The screenshot and its file name are dropped, which leaves an empty picture
        ' box.
        Pic_Help_2_ScreenShot.Image = Nothing
        Pic_Help_2_ScreenShot.Tag = ""
    End Sub


    Private Sub Help_2_Modus_13()
        Dim nX As Integer
        Dim nY As Integer
        XpBox2_Help_2.SuspendLayout()
        Call HideAllControls()
        nX = 10 : nY = 81 + 1
        Lbl_Help_2_Row_Titel.Location = New System.Drawing.Point(nX, nY)
        Lbl_Help_2_Row_Titel.Visible = True
        Tx_Help_2_Row_Titel.Location = New System.Drawing.Point(nX + 220, nY - 2)
        Tx_Help_2_Row_Titel.Visible = True
        nX = 10 : nY = 101 + 1
        Lbl_Help_2_Text.Location = New System.Drawing.Point(nX, nY)
        Lbl_Help_2_Text.Visible = True
        Tx_Help_2_Text.Location = New System.Drawing.Point(nX, nY + 20)
        Tx_Help_2_Text.Size = New System.Drawing.Size(600, 65)
        Tx_Help_2_Text.Visible = True
        ' Without a screenshot row, the tree label follows the 65-high text box directly: label at
        ' 190, tree at 210 ending at 370, inside a 380-high box.
        nX = 10 : nY = 189 + 1
        Lbl_Trv_Help_2.Location = New System.Drawing.Point(nX, nY)
        Lbl_Trv_Help_2.Visible = True
        Trv_Help_2.Location = New System.Drawing.Point(nX, nY + +20)
        Trv_Help_2.Size = New System.Drawing.Size(600, 160)
        Trv_Help_2.Visible = True
        XpBox2_Help_2.Size = New System.Drawing.Size(641, 380)
        XpBox2_Help_2.ResumeLayout()
    End Sub
    Private Sub Help_2_Modus_13_Open()
        Tx_Help_2_Row_Titel.Enabled = True
        Tx_Help_2_Text.Enabled = True
        Trv_Help_2.Enabled = False
        Tx_Help_2_Row_Titel.Focus()
    End Sub
    Private Sub Help_2_Modus_13_Close()
        Tx_Help_2_Row_Titel.Enabled = False
        Tx_Help_2_Text.Enabled = False
        Trv_Help_2.Enabled = True
    End Sub
    ''' <summary>
    ''' Same as Clear_Modus_12: only title and text are blanked.
    ''' </summary>
    Private Sub Help_2_Clear_Modus_13()
        Tx_Help_2_Row_Titel.Text = ""
        Tx_Help_2_Text.Text = ""
    End Sub


    ''' <summary>
    ''' This hides every field in the box, including the tree. The layout methods
    ''' call it first so that only the fields they place afterwards stay visible. Any field added to
    ''' the box must also be hidden here, or it will leak into entry types that don't use it.
    ''' </summary>
    Private Sub HideAllControls()
        Lbl_Help_2_ScreenShot.Visible = False
        Pic_Help_2_ScreenShot.Visible = False
        Lbl_Help_2_Pic_Ausrichtung.Visible = False
        Rb_Help_2_Pic_Left.Visible = False
        Rb_Help_2_Pic_Center.Visible = False
        ' The border, table, icon and link fields are hidden here but placed by none of the layout
        ' methods in this file, so they stay hidden in modes 7, 12 and 13.
        Lbl_Help_2_Border.Visible = False
        Rb_Help_2_Border_Ja.Visible = False
        Rb_Help_2_Border_Nein.Visible = False
        Lbl_Help_2_Row_Titel.Visible = False
        Tx_Help_2_Row_Titel.Visible = False
        Lbl_Help_2_Row_KurzBeschr.Visible = False
        Tx_Help_2_Row_KurzBeschr.Visible = False
        Lbl_Help_2_Table_Select.Visible = False
        Cb_Help_2_Table_Select.Visible = False
        Lbl_Help_2_Icon_Select.Visible = False
        Cb_Help_2_Icon_Select.Visible = False
        Lbl_Help_2_Link_Text.Visible = False
        Tx_Help_2_Link_Text.Visible = False
        Lbl_Help_2_Link.Visible = False
        Tx_Help_2_Link.Visible = False
        Lbl_Help_2_Table_Titel_1.Visible = False
        Tx_Help_2_Table_Titel_1.Visible = False
        Lbl_Help_2_Table_Titel_2.Visible = False
        Tx_Help_2_Table_Titel_2.Visible = False
        Lbl_Help_2_Table_Row.Visible = False
        Tx_Help_2_Table_Row.Visible = False
        Lbl_Help_2_Text_Titel.Visible = False
        Tx_Help_2_Text_Titel.Visible = False
        Lbl_Help_2_Text.Visible = False
        Tx_Help_2_Text.Visible = False
        Lbl_Trv_Help_2.Visible = False
        Trv_Help_2.Visible = False
    End Sub

End Class
