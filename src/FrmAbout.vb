' Runs the About dialog. On load it fills the label texts from language resources, puts the
' assembly version in Lbl_8, applies the flat style, and then pushes the current theme onto every
' themed control in the form's control tree. Lbl_6 acts as a link. Hovering over it turns it
' orange-red, and hovering over Lbl_5, Lbl_7 or XpLetterBox1 sets it back to the inactive caption
' text colour. Clicking it first checks the connection, then opens an Internet Explorer window on
' a page chosen by language and closes the dialog.
#Region "Imports"

Option Strict Off
Option Explicit On 

Imports System.IO
Imports System.IO.StreamWriter
Imports System.IO.StreamReader
Imports System.IO.FileStream

Imports System.Runtime.InteropServices

Imports System.ComponentModel

Imports Microsoft.Win32

#End Region

Public Class FrmAbout

#Region "Constructor"

	Public Sub New()
		MyBase.New()

		'This call is required by the Windows Form Designer.
		InitializeComponent()

	End Sub

#End Region

#Region "Sub  FrmAbout_Load"

	Private Sub FrmAbout_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
		'--------------------------------------------------------------------
		'Beschreibung:
		'-------------------------------------------------------------------
		'Description: 
		'-------------------------------------------------------------------

		Dim ai As New AssemblyInfo

		Dim xp As XpStyles.Create
		xp = New XpStyles.Create

		' Layout stays suspended while texts, style and theme change, so the form lays itself out
		' once at ResumeLayout.
		Me.SuspendLayout()

		AboutLanguage()

		Lbl_8.Text = String.Format("{0}", ai.Version)

		xp.SetControlsToFlatStyle(New Control, Me, False)


		' Aktuel_Style is passed as Object and converted to ptxp1102.ThemeStyle when SetThemeMain
		' is called, which Option Strict Off allows; a value that cannot convert throws inside
		' Load.
		FrmSetStyle(Aktuel_Style)

		' DoEvents lets queued messages such as pending paints run before layout resumes.
		Application.DoEvents()
		Me.ResumeLayout()

	End Sub

#End Region

#Region "Sub FrmSetStyle"

	Private Sub FrmSetStyle(ByVal SetMyStyle As Object)
		SetThemeMain(Me, SetMyStyle)
	End Sub

#End Region

#Region "Sub SetThemeMain"

	''' <summary>
	''' Walks the control tree depth first. A control gets the theme only if it implements IThemed,
	''' but its children are visited either way, so themed controls nested in plain containers are
	''' reached too.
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

#Region "Sub BtnOk_Click"

	Private Sub BtnOk_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnOk.Click
		'--------------------------------------------------------------------
		'Beschreibung:
		'-------------------------------------------------------------------
		'Description: 
		'-------------------------------------------------------------------
		Me.Close()

	End Sub

#End Region

#Region "Sub AboutLanguage"

	''' <summary>
	''' Only the odd labels 1, 3, 5 and 7 get localized text here; Lbl_8 gets its text in Load.
	''' </summary>
	Private Sub AboutLanguage()
		'--------------------------------------------------------------------
		'Description: 
		'-------------------------------------------------------------------

		Lbl_1.Text = ResString("917", Select_Language)
		Lbl_3.Text = ResString("904", Select_Language)
		Lbl_5.Text = ResString("905", Select_Language)
		Lbl_7.Text = ResString("906", Select_Language)

	End Sub

#End Region

#Region "Sub Lbl_6_MouseHover"

	Private Sub Lbl_6_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles Lbl_6.MouseHover
		'--------------------------------------------------------------------
		'Beschreibung:
		'-------------------------------------------------------------------
		'Description: 
		'-------------------------------------------------------------------

		Lbl_6.ForeColor = Color.OrangeRed
		' Refresh repaints at once, so the colour change shows while the pointer is still over the
		' label.
		Lbl_6.Refresh()
	End Sub

#End Region

#Region "Sub Lbl_6_Click"

	Private Sub Lbl_6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Lbl_6.Click
		'--------------------------------------------------------------------
		'Beschreibung:
		'-------------------------------------------------------------------
		'Description: 
		'-------------------------------------------------------------------

		Dim InternetCheck As CheckInternetConnection
		Dim explorer As SHDocVw.InternetExplorer
		Dim sEntireWebPage As String

		' Without a connection a localized message box appears and the dialog stays open; with
		' one, CDe gets the root page and CUs and every other language get the English subpage.
		Try

			InternetCheck = New CheckInternetConnection

			If InternetCheck.IsConnected Then

				sEntireWebPage = "http://www.author-tool.example"
				explorer = New SHDocVw.InternetExplorer
				Select Case Select_Language

					Case CDe
						sEntireWebPage = "http://www.author-tool.example"

					Case CUs
						sEntireWebPage = "http://www.author-tool.example/eng/"

					Case Else
						sEntireWebPage = "http://www.author-tool.example/eng/"

				End Select
				' The automation object is made visible before navigation; otherwise the new
				' browser instance stays hidden.
				CType(explorer, SHDocVw.IWebBrowser2).Visible = True

				explorer.Navigate(sEntireWebPage)
				Me.Close()

			Else
				MsgBox(ResString("998", Select_Language), MsgBoxStyle.Information, ResString("9545", Select_Language))
			End If
		Catch ex As Exception
			Me.Close()
		End Try

	End Sub

#End Region

#Region "Sub Lbl_5_MouseHover"

	''' <summary>
	''' This handler, along with the Lbl_7 and XpLetterBox1 hover handlers, is what resets the
	''' highlight set by Lbl_6_MouseHover.
	''' </summary>
	Private Sub Lbl_5_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles Lbl_5.MouseHover
		'--------------------------------------------------------------------
		'Beschreibung:
		'-------------------------------------------------------------------
		'Description: 
		'-------------------------------------------------------------------

		Lbl_6.ForeColor = System.Drawing.SystemColors.InactiveCaptionText
		Lbl_6.Refresh()
	End Sub

#End Region

#Region "Sub Lbl_7_MouseHover"

	Private Sub Lbl_7_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles Lbl_7.MouseHover
		'--------------------------------------------------------------------
		'Beschreibung:
		'-------------------------------------------------------------------
		'Description: 
		'-------------------------------------------------------------------

		Lbl_6.ForeColor = System.Drawing.SystemColors.InactiveCaptionText
		Lbl_6.Refresh()
	End Sub

#End Region

#Region "Sub XpLetterBox1_MouseHover"

	Private Sub XpLetterBox1_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles XpLetterBox1.MouseHover
		'--------------------------------------------------------------------
		'Beschreibung:
		'-------------------------------------------------------------------
		'Description: 
		'-------------------------------------------------------------------

		Lbl_6.ForeColor = System.Drawing.SystemColors.InactiveCaptionText
		Lbl_6.Refresh()
	End Sub

#End Region

End Class
