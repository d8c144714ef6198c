''' <summary>
''' A dialog whose only handler, the OK button, simply closes it, so it reports no answer to its
''' caller. On load the controls are flattened and the current style, Aktuel_Style, is applied to
''' the form and, by recursion through each nested Controls collection, to every ptxp1102.IThemed
''' control.
''' </summary>
Public Class FrmMsgInfo
    Private Sub FrmMsgInfo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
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
    Private Sub BtnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOk.Click
        Me.Close()
    End Sub
#End Region

End Class
