''' <summary>
''' A form that, on load, flattens its controls' style, applies the current theme to itself and
''' every nested control, and then shows the localized text for resource 9722.
''' </summary>
Public Class FrmWait

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub FrmWait_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim MyFormStyle As New XpStyles.Create
        Me.SuspendLayout()
        MyFormStyle.SetControlsToFlatStyle(New System.Windows.Forms.Control, Me, False)

        FrmSetStyle(Aktuel_Style)
        Application.DoEvents()

        Me.ResumeLayout()

        MsgText.Text = ResString("9722", Select_Language)

    End Sub

    Private Sub FrmSetStyle(setMyStyle)
        SetThemeMain(Me, setMyStyle)
    End Sub
    ''' <summary>
    ''' Recurses through the Controls tree, so children inside containers are themed too. Controls
    ''' without IThemed are skipped but their children are still searched.
    ''' </summary>
    Private Sub SetThemeMain(ByVal ctrl As System.Windows.Forms.Control, ByVal theme As ptxp1102.ThemeStyle)
        If TypeOf ctrl Is ptxp1102.IThemed Then
            CType(ctrl, ptxp1102.IThemed).Theme = theme
        End If
        Dim c As System.Windows.Forms.Control
        For Each c In ctrl.Controls
            SetThemeMain(c, theme)
        Next
    End Sub

End Class
