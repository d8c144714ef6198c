' Asks the user to confirm leaving the program and reports the choice through the shared AntMyBox
' value: 0 while open or if closed without a button, 1 for yes, 2 for no. On load the texts come
' from resource strings for the selected language, the controls are flattened, then Aktuel_Style
' is pushed to every ptxp1102.IThemed control in the form.
#Region " Imports "
Imports System.Drawing.Text
Imports System.Runtime.InteropServices
#End Region

Public Class FrmExit

    Private Sub FrmExit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim MyFormStyle As New XpStyles.Create
        Me.SuspendLayout()
        ' Reset before showing, so that a value left by an earlier run of this dialog is not read
        ' as the new answer.
        AntMyBox = 0
        Me.ExitLanguage()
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
        ' Recursion reaches themed controls nested inside containers at any depth, not just the
        ' form's direct children.
        For Each c In ctrl.Controls
            Me.SetThemeMain(c, theme)
        Next
    End Sub

#Region " Language "
    Private Sub ExitLanguage()
        Me.Text = ResString("909", Select_Language)
        Me.XpLetterCenter.HeaderText = ResString("909", Select_Language)
        Me.Lbl_1.Text = ResString("912", Select_Language)
        Me.Btn_Yes.Text = ResString("910", Select_Language)
        Me.Btn_No.Text = ResString("911", Select_Language)
    End Sub
#End Region

#Region " Button "
    Private Sub Btn_Yes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Yes.Click
        AntMyBox = 1
        ' The caller ends the application once this dialog is closed: an exit started inside the
        ' dialog would end only the dialog's own message loop.
        Me.Close()
    End Sub

    Private Sub Btn_No_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_No.Click
        AntMyBox = 2
        Me.Close()
    End Sub
#End Region

End Class
