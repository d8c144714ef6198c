' A small themed dialog whose texts come from ResString, looked up by Select_Language. On load it
' suspends layout, fills in the captions, flattens control styles and then applies the
' Aktuel_Style theme to every themed control. Clicking Lbl_6 checks the connection. If connected,
' it opens a browser window at an address chosen by language and closes the form; otherwise it
' shows a message. The hover handlers recolour Lbl_6, and Button1 closes the form.
Partial Public Class FrmHoly
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub FrmHoly_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim ostyle As New XpStyles.Create
        ' Layout is held while texts and styles change, so the form lays itself out once at
        ' ResumeLayout.
        Me.SuspendLayout()
        cHolLanguage()
        ostyle.SetControlsToFlatStyle(New System.Windows.Forms.Control, Me, False)
        FrmSetStyle(Aktuel_Style)
        Application.DoEvents()
        Me.ResumeLayout()
    End Sub
#Region "SetStyle"

    '###########################################
    'set the Style for Main WC UC 
    '###########################################
    Private Sub FrmSetStyle(ByVal SetMyStyle)
        SetThemeMain(Me, SetMyStyle)
    End Sub
    ''' <summary>
    ''' Walks the control tree depth first. Every control that implements ptxp1102.IThemed gets the
    ''' theme, and the children of controls that do not implement it are still visited.
    ''' </summary>
    Private Sub SetThemeMain(ByVal ctrl As Control, ByVal theme As ptxp1102.ThemeStyle)
        If TypeOf ctrl Is ptxp1102.IThemed Then
            CType(ctrl, ptxp1102.IThemed).Theme = theme
        End If
        Dim c As Control
        For Each c In ctrl.Controls
            SetThemeMain(c, theme)
        Next
    End Sub

#End Region
    Private Sub cHolLanguage()
        Me.Text = ResString("90000", Select_Language)
        XpLetterBox1.HeaderText = ResString("90000", Select_Language)
        Lbl_6.Text = ResString("90001", Select_Language)
        Button1.Text = ResString("907", Select_Language)
    End Sub

    Private Sub Lbl_6_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles Lbl_6.MouseHover
        ' Red while the label is hovered; hovering XpLetterBox1 or Button1 sets it back to Yellow.
        Lbl_6.ForeColor = System.Drawing.Color.Red
        Lbl_6.Refresh()
    End Sub

    Private Sub Lbl_6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Lbl_6.Click
        Try
            Dim oconnection As New CheckInternetConnection
            Dim ascQuickRob As System.Boolean = oconnection.IsConnected
            If ascQuickRob Then
                Dim goLink As String = "http://www.vendor-offers.example/newyear/"
                Dim ie As New SHDocVw.InternetExplorer
                ' Every branch reassigns goLink, so its initial value is always overwritten; CUs
                ' and all other languages share the same address.
                Select Case Select_Language
                    Case CDe
                        goLink = "http://www.vendor-offers.example/newyear/"
                    Case CUs
                        goLink = "http://www.vendor-offers.example/newyear/eng/"
                    Case Else
                        goLink = "http://www.vendor-offers.example/newyear/eng/"
                End Select
                ie.Visible = True
                ie.Navigate(goLink)
                ' The form closes once the browser window opens, and any exception in the check or
                ' navigation also just closes it.
                Me.Close()
            Else
                ' When not connected, the form stays open so the user can retry.
                MessageBox.Show(ResString("998", Select_Language), ResString("10002", Select_Language), MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

        Catch ex As Exception
            Me.Close()
        End Try
    End Sub

    Private Sub XpLetterBox1_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles XpLetterBox1.MouseHover
        Lbl_6.ForeColor = System.Drawing.Color.Yellow
        Lbl_6.Refresh()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub Button1_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.MouseHover
        Lbl_6.ForeColor = System.Drawing.Color.Yellow
        Lbl_6.Refresh()
    End Sub
End Class
