''' <summary>
''' A yes/no dialog that reports its answer through the shared AntYesNo value: load resets it to 0,
''' Yes sets 1 and No sets 2 before closing, so a caller reading 0 after the form closes knows it
''' was dismissed without either button. Loading also flattens the controls and applies Aktuel_Style
''' recursively to every ptxp1102.IThemed control in the tree.
''' </summary>
Public Class FrmMsgYesNo
    Private Sub FrmMsgYesNo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        AntYesNo = 0
        Dim MyFormStyle As New XpStyles.Create
        Me.SuspendLayout()
        MyFormStyle.SetControlsToFlatStyle(New System.Windows.Forms.Control, Me, False)
        Me.FrmSetStyle(Aktuel_Style)
        Application.DoEvents()
        Me.ResumeLayout()
    End Sub

    Private Sub FrmSetStyle(ByVal setMyStyle)
        Me.SetThemeMain(Me, setMyStyle)
    End Sub

    Private Sub SetThemeMain(ByVal ctrl As Control, ByVal theme As ptxp1102.ThemeStyle)
        If TypeOf ctrl Is ptxp1102.IThemed Then
            DirectCast(ctrl, ptxp1102.IThemed).Theme = theme
        End If
        Dim c As Control
        For Each c In ctrl.Controls
            Me.SetThemeMain(c, theme)
        Next
    End Sub

#Region " Button "
    Private Sub Btn_Yes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Yes.Click
        AntYesNo = 1
        Me.Close()
    End Sub

    Private Sub Btn_No_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_No.Click
        AntYesNo = 2
        Me.Close()
    End Sub
#End Region

End Class
