' Runs the web help setup panel of the author form, where the user picks a title, a skin, a logo
' link and a start page. CreateWebHelp_Dialog opens the panel and fills its captions and tooltips
' from localized resource strings. It then disables the project's other buttons and both tree
' views, fills the skin list and loads that skin's four preview gifs. Editing the title, the start
' page or the skin enables the create button, and a skin change also reloads the previews. The
' abort button hides the panel, re-enables part of the form and puts focus back on the content
' tree. Focus and hover handlers put a matching hint into StBarP1, and right clicks on the
' previews store the picture in Pic_Focus; Project_Activ_Page, Select_Language and
' ProjectWebDesignVorlagenPfad are shared with the rest of the form.
#Region " Imports "

Imports System.IO
Imports System.Drawing
Imports System.Drawing.Printing
Imports System.Windows.Forms.TreeNode
Imports System.Resources
Imports SHDocVw
Imports TD.SandBar
Imports AxSHDocVw
Imports System.Drawing.Drawing2D
Imports XPBlueTheme
#If target_nsi Then
Imports NsisXpTheme
#End If

#End Region

Partial Public Class FrmAuthor
	Inherits System.Windows.Forms.Form


#Region " Belnetor Web-Designer - generated code "

#Region " Status Text "

	''' <summary>
	''' Focus and mouse hover show the same hint, so keyboard and mouse users see the same status
	''' text. All four preview pictures share resource 9787.
	''' </summary>
	Private Sub Pic_CrWeb_IconClose_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Pic_CrWeb_IconClose.GotFocus
		StBarP1.Text = Funktionen.ResString("9787", Select_Language)
	End Sub

	''' <summary>
	''' Same resource as the focus handler above, so a mouse user resting on the closed-book preview
	''' gets the same hint as a keyboard user tabbing to it.
	''' </summary>
	Private Sub Pic_CrWeb_IconClose_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles Pic_CrWeb_IconClose.MouseHover
		StBarP1.Text = Funktionen.ResString("9787", Select_Language)
	End Sub

	Private Sub Pic_CrWeb_IconClose_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Pic_CrWeb_IconClose.MouseDown
		' The button name is compared as text, and "Right" is the name of MouseButtons.Right. Only
		' a right click stores this picture in Pic_Focus, and a left or middle click leaves
		' Pic_Focus as it was. Nothing here clears Pic_Focus, so it keeps the last picture that
		' was right-clicked.
		Select Case e.Button.ToString()
			Case "Right"
				Pic_Focus = Pic_CrWeb_IconClose
		End Select
	End Sub

	Private Sub Pic_CrWeb_IconOpen_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Pic_CrWeb_IconOpen.GotFocus
		StBarP1.Text = Funktionen.ResString("9787", Select_Language)
	End Sub

	Private Sub Pic_CrWeb_IconOpen_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles Pic_CrWeb_IconOpen.MouseHover
		StBarP1.Text = Funktionen.ResString("9787", Select_Language)
	End Sub

	Private Sub Pic_CrWeb_IconOpen_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Pic_CrWeb_IconOpen.MouseDown
		' Works like the closed-book preview: only a right click makes the open-book picture the
		' one held in Pic_Focus.
		Select Case e.Button.ToString()
			Case "Right"
				Pic_Focus = Pic_CrWeb_IconOpen
		End Select
	End Sub

	Private Sub Pic_CrWeb_Logo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Pic_CrWeb_Logo.GotFocus
		StBarP1.Text = Funktionen.ResString("9787", Select_Language)
	End Sub

	Private Sub Pic_CrWeb_Logo_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles Pic_CrWeb_Logo.MouseHover
		StBarP1.Text = Funktionen.ResString("9787", Select_Language)
	End Sub

	Private Sub Pic_CrWeb_Logo_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Pic_CrWeb_Logo.MouseDown
		' Works like the other previews: a right click on the logo picture stores it in Pic_Focus,
		' and other buttons change nothing.
		Select Case e.Button.ToString()
			Case "Right"
				Pic_Focus = Pic_CrWeb_Logo
		End Select
	End Sub

	Private Sub Pic_CrWeb_Icon_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Pic_CrWeb_Icon.GotFocus
		StBarP1.Text = Funktionen.ResString("9787", Select_Language)
	End Sub

	Private Sub Pic_CrWeb_Icon_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles Pic_CrWeb_Icon.MouseHover
		StBarP1.Text = Funktionen.ResString("9787", Select_Language)
	End Sub

	Private Sub Pic_CrWeb_Icon_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Pic_CrWeb_Icon.MouseDown
		' Works like the other previews: a right click on the help icon picture stores it in
		' Pic_Focus.
		Select Case e.Button.ToString()
			Case "Right"
				Pic_Focus = Pic_CrWeb_Icon
		End Select
	End Sub

	Private Sub Btn_CrWeb_Abort_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles Btn_CrWeb_Abort.MouseHover
		' Resource 9797 is also the abort button's tooltip in Help_Create_Language, so the status
		' bar and the tooltip say the same thing.
		StBarP1.Text = Funktionen.ResString("9797", Select_Language)
	End Sub

	Private Sub Btn_CrWeb_Abort_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Btn_CrWeb_Abort.GotFocus
		' Keyboard focus shows the same abort hint as hovering, so tabbing onto the button also
		' explains it.
		StBarP1.Text = Funktionen.ResString("9797", Select_Language)
	End Sub

	Private Sub Btn_CrWeb_Create_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Btn_CrWeb_Create.GotFocus
		' Resource 9798 is also the create button's tooltip. The status bar shows it both on focus
		' and on hover.
		StBarP1.Text = Funktionen.ResString("9798", Select_Language)
	End Sub

	Private Sub Btn_CrWeb_Create_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles Btn_CrWeb_Create.MouseHover
		StBarP1.Text = Funktionen.ResString("9798", Select_Language)
	End Sub

	Private Sub Btn_CrWeb_View_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Btn_CrWeb_View.GotFocus
		' Resource 9799 is also the view button's tooltip, so the hint matches whichever way the
		' user reaches the button.
		StBarP1.Text = Funktionen.ResString("9799", Select_Language)
	End Sub

	Private Sub Btn_CrWeb_View_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles Btn_CrWeb_View.MouseHover
		StBarP1.Text = Funktionen.ResString("9799", Select_Language)
	End Sub

	Private Sub Lbl_CrWeb_Logo_Link_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles Lbl_CrWeb_Logo_Link.MouseHover
		' The label only reacts to hover. Its text box below handles both focus and hover with the
		' same resource 9803, so pointing at the label or entering the field gives one hint.
		StBarP1.Text = Funktionen.ResString("9803", Select_Language)
	End Sub

	Private Sub Lbl_CrWeb_Start_Page_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles Lbl_CrWeb_Start_Page.MouseHover
		' The start page label shares resource 9805 with the start page combo box, so the label
		' and its field explain the same setting.
		StBarP1.Text = Funktionen.ResString("9805", Select_Language)
	End Sub

	Private Sub Tx_CrWeb_Logo_Link_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tx_CrWeb_Logo_Link.GotFocus
		' Entering the logo link field by keyboard shows the same hint as hovering its label.
		StBarP1.Text = Funktionen.ResString("9803", Select_Language)
	End Sub

	Private Sub Tx_CrWeb_Logo_Link_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tx_CrWeb_Logo_Link.MouseHover
		StBarP1.Text = Funktionen.ResString("9803", Select_Language)
	End Sub

	Private Sub Cb_CrWeb_Start_Page_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cb_CrWeb_Start_Page.GotFocus
		' Focus on the start page list shows hint 9805, the same text as its label and tooltip.
		StBarP1.Text = Funktionen.ResString("9805", Select_Language)
	End Sub

	Private Sub Cb_CrWeb_Start_Page_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cb_CrWeb_Start_Page.MouseHover
		StBarP1.Text = Funktionen.ResString("9805", Select_Language)
	End Sub

	''' <summary>
	''' The skin list shows 9784 and the title 9785; over the page's panels the hint is cleared.
	''' </summary>
	Private Sub Cb_CrWeb_Skins_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cb_CrWeb_Skins.GotFocus
		StBarP1.Text = Funktionen.ResString("9784", Select_Language)
	End Sub

	Private Sub Cb_CrWeb_Skins_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cb_CrWeb_Skins.MouseHover
		' Hovering the skin list gives the same hint as focusing it, and this text is also the
		' skins label's tooltip.
		StBarP1.Text = Funktionen.ResString("9784", Select_Language)
	End Sub

	Private Sub Lbl_CrWeb_Titel_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles Lbl_CrWeb_Titel.MouseHover
		' The title label only handles hover. Its text box handles focus and hover, and all three
		' use resource 9785.
		StBarP1.Text = Funktionen.ResString("9785", Select_Language)
	End Sub

	Private Sub Tx_CrWeb_Titel_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tx_CrWeb_Titel.GotFocus
		' This handler also runs when CreateWebHelp_Dialog focuses the title box at the end of its
		' setup, so the dialog opens with the title hint already in the status bar.
		StBarP1.Text = Funktionen.ResString("9785", Select_Language)
	End Sub

	Private Sub Tx_CrWeb_Titel_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tx_CrWeb_Titel.MouseHover
		StBarP1.Text = Funktionen.ResString("9785", Select_Language)
	End Sub

	Private Sub Xp_1_Create_WebHelp_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles Xp_1_Create_WebHelp.MouseHover
		' Hovering the empty area of either panel clears the status bar, so a hint from a control
		' the pointer has just left does not stay behind.
		StBarP1.Text = ""
	End Sub

	Private Sub Xp_2_Create_WebHelp_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles Xp_2_Create_WebHelp.MouseHover
		' Same clearing for the second panel, so both panels behave alike.
		StBarP1.Text = ""
	End Sub

#End Region

#Region " Changes "

	Private Sub Cb_CrWeb_Start_Page_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cb_CrWeb_Start_Page.TextChanged
		' Any edit enables the create button, even one that leaves the field empty. No check of
		' the text is done here. Text set in code also raises this event when the value changes,
		' for example the "No Pages" placeholder set by CreateWebHelp_Dialog.
		Btn_CrWeb_Create.Enabled = True
	End Sub

	Private Sub Tx_CrWeb_Titel_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tx_CrWeb_Titel.TextChanged
		' Setting the title to Project_Name in CreateWebHelp_Dialog runs this handler whenever
		' that value differs from the old text, so the create button can already be enabled when
		' the panel opens.
		Btn_CrWeb_Create.Enabled = True
	End Sub

	Private Sub Cb_CrWeb_Skins_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cb_CrWeb_Skins.TextChanged
		' Every skin change enables the create button and reloads the four previews at once, so
		' the preview always follows the chosen skin name.
		Btn_CrWeb_Create.Enabled = True
		' Runs on every text change, including partial text typed into the box. Text that is not
		' one of the thirteen names matches no Case in CreateWebHelp_Dialog's preview loader and
		' leaves the pictures as they are.
		CreateWebHelp_DataShow()
	End Sub

#End Region

#Region " Create new Webhelp "

	''' <summary>
	''' The setup is done in a fixed order. The panel is shown first, then captions are set, then
	''' the rest of the form is locked, then the skin list is filled, the previews are loaded and
	''' the fields are given their defaults. Focus is set last.
	''' </summary>
	Private Sub CreateWebHelp_Dialog()

		SelectAktivPanel()
		' Projekt erzeugen und den dazu passenden Ordner
		Help_Create_Open()
		' Projekt Sprache etc. eintragen
		Help_Create_Language()
		' Alles deaktivieren
		CreateWeb_ButtonClose()
		' Visual Style eintragen
		CreateHelp_AddCombo()
		' Called directly, not left to the TextChanged event. Setting the combo to "XP Blue" in
		' CreateHelp_AddCombo raises no event when the text already was "XP Blue", for example
		' when the panel is opened a second time, and then the previews would not be loaded.
		CreateWebHelp_DataShow()
		' CopySideToCombo returns a Boolean. Only when it returns False does the start page box
		' get the placeholder "No Pages", and that text change also enables the create button
		' through the TextChanged handler.
		If CopySideToCombo() = False Then
			Cb_CrWeb_Start_Page.Text = "No Pages"
		End If

		' The link field starts with a partial address that the user is expected to complete. The
		' value is not checked anywhere here.
		Tx_CrWeb_Logo_Link.Text = "http://www."
		' The title defaults to the project name. It is set before the focus call so the user
		' lands in a field that already holds a suggestion.
		Tx_CrWeb_Titel.Text = Project_Name
		' Focus comes last, after the panel is visible and filled. Focusing the box also runs
		' Tx_CrWeb_Titel_GotFocus, which puts hint 9785 into the status bar.
		Tx_CrWeb_Titel.Focus()

	End Sub

	''' <summary>
	''' Each skin name maps to a folder skin_n under ProjectWebDesignVorlagenPfad, where n is the
	''' name's 1-based position in CreateHelp_AddCombo. Each branch loads the same four gifs into
	''' the same four pictures. For example, "Tree Green" is the eighth item, so Help.gif,
	''' bookclosed.gif, bookopen.gif and quickhelp.gif are read from skin_8.
	''' </summary>
	Private Sub CreateWebHelp_DataShow()
		' Any error in this method, such as a gif that exists but cannot be read, jumps straight
		' to DataShowEnd and is swallowed. The pictures not reached yet keep the images they
		' already had, so the preview can show a mix of two skins.
		On Error GoTo DataShowEnd

		Dim skin_Path As String

		' The Case strings must stay identical to the items added in CreateHelp_AddCombo. Renaming
		' an item on one side only makes that skin fall through every Case, and its previews are
		' then never loaded.
		Select Case Cb_CrWeb_Skins.Text

			Case "XP Blue"

				' The path is joined by plain string concatenation, so
				' ProjectWebDesignVorlagenPfad must end with a path separator or the file name
				' runs into the folder name.
				skin_Path = ProjectWebDesignVorlagenPfad & "skin_1\Help.gif"
				' When a gif is missing, its picture keeps its old image, so a skin folder with
				' only some of the files shows a mix of the new skin and the previous one.
				If System.IO.File.Exists(skin_Path) Then
					' The image keeps the gif file open for as long as the image is in use,
					' so the skin file stays held while it is shown here.
					Pic_CrWeb_Icon.Image = System.Drawing.Image.FromStream(File.OpenRead(skin_Path))
					' StretchImage scales each gif to the size of its picture box, so gifs of any
					' pixel size fill the same preview area.
					Pic_CrWeb_Icon.SizeMode = PictureBoxSizeMode.StretchImage
				End If

				' Closed-book gif of skin_1, shown in Pic_CrWeb_IconClose.
				skin_Path = ProjectWebDesignVorlagenPfad & "skin_1\bookclosed.gif"
				If System.IO.File.Exists(skin_Path) Then
					Pic_CrWeb_IconClose.Image = System.Drawing.Image.FromStream(File.OpenRead(skin_Path))
					Pic_CrWeb_IconClose.SizeMode = PictureBoxSizeMode.StretchImage
				End If

				' Open-book gif of skin_1, shown in Pic_CrWeb_IconOpen.
				skin_Path = ProjectWebDesignVorlagenPfad & "skin_1\bookopen.gif"
				If System.IO.File.Exists(skin_Path) Then
					Pic_CrWeb_IconOpen.Image = System.Drawing.Image.FromStream(File.OpenRead(skin_Path))
					Pic_CrWeb_IconOpen.SizeMode = PictureBoxSizeMode.StretchImage
				End If

				' quickhelp.gif goes into the logo preview, not an icon preview. The same file
				' name is used for the logo in every skin folder.
				skin_Path = ProjectWebDesignVorlagenPfad & "skin_1\quickhelp.gif"
				If System.IO.File.Exists(skin_Path) Then
					Pic_CrWeb_Logo.Image = System.Drawing.Image.FromStream(File.OpenRead(skin_Path))
					Pic_CrWeb_Logo.SizeMode = PictureBoxSizeMode.StretchImage
				End If

			' Second item in the list, so folder skin_2. This and every later branch repeats the
			' four loads with only the folder number changed.
			Case "Green"

				skin_Path = ProjectWebDesignVorlagenPfad & "skin_2\Help.gif"
				If System.IO.File.Exists(skin_Path) Then
					Pic_CrWeb_Icon.Image = System.Drawing.Image.FromStream(File.OpenRead(skin_Path))
					Pic_CrWeb_Icon.SizeMode = PictureBoxSizeMode.StretchImage
				End If

				skin_Path = ProjectWebDesignVorlagenPfad & "skin_2\bookclosed.gif"
				If System.IO.File.Exists(skin_Path) Then
					Pic_CrWeb_IconClose.Image = System.Drawing.Image.FromStream(File.OpenRead(skin_Path))
					Pic_CrWeb_IconClose.SizeMode = PictureBoxSizeMode.StretchImage
				End If

				skin_Path = ProjectWebDesignVorlagenPfad & "skin_2\bookopen.gif"
				If System.IO.File.Exists(skin_Path) Then
					Pic_CrWeb_IconOpen.Image = System.Drawing.Image.FromStream(File.OpenRead(skin_Path))
					Pic_CrWeb_IconOpen.SizeMode = PictureBoxSizeMode.StretchImage
				End If

				skin_Path = ProjectWebDesignVorlagenPfad & "skin_2\quickhelp.gif"
				If System.IO.File.Exists(skin_Path) Then
					Pic_CrWeb_Logo.Image = System.Drawing.Image.FromStream(File.OpenRead(skin_Path))
					Pic_CrWeb_Logo.SizeMode = PictureBoxSizeMode.StretchImage
				End If

			' Third item, folder skin_3.
			Case "Gray Blue"

				skin_Path = ProjectWebDesignVorlagenPfad & "skin_3\Help.gif"
				If System.IO.File.Exists(skin_Path) Then
					Pic_CrWeb_Icon.Image = System.Drawing.Image.FromStream(File.OpenRead(skin_Path))
					Pic_CrWeb_Icon.SizeMode = PictureBoxSizeMode.StretchImage
				End If

				skin_Path = ProjectWebDesignVorlagenPfad & "skin_3\bookclosed.gif"
				If System.IO.File.Exists(skin_Path) Then
					Pic_CrWeb_IconClose.Image = System.Drawing.Image.FromStream(File.OpenRead(skin_Path))
					Pic_CrWeb_IconClose.SizeMode = PictureBoxSizeMode.StretchImage
				End If

				skin_Path = ProjectWebDesignVorlagenPfad & "skin_3\bookopen.gif"
				If System.IO.File.Exists(skin_Path) Then
					Pic_CrWeb_IconOpen.Image = System.Drawing.Image.FromStream(File.OpenRead(skin_Path))
					Pic_CrWeb_IconOpen.SizeMode = PictureBoxSizeMode.StretchImage
				End If

				skin_Path = ProjectWebDesignVorlagenPfad & "skin_3\quickhelp.gif"
				If System.IO.File.Exists(skin_Path) Then
					Pic_CrWeb_Logo.Image = System.Drawing.Image.FromStream(File.OpenRead(skin_Path))
					Pic_CrWeb_Logo.SizeMode = PictureBoxSizeMode.StretchImage
				End If

			' Fourth item, folder skin_4.
			Case "Silver"

				skin_Path = ProjectWebDesignVorlagenPfad & "skin_4\Help.gif"
				If System.IO.File.Exists(skin_Path) Then
					Pic_CrWeb_Icon.Image = System.Drawing.Image.FromStream(File.OpenRead(skin_Path))
					Pic_CrWeb_Icon.SizeMode = PictureBoxSizeMode.StretchImage
				End If

				skin_Path = ProjectWebDesignVorlagenPfad & "skin_4\bookclosed.gif"
				If System.IO.File.Exists(skin_Path) Then
					Pic_CrWeb_IconClose.Image = System.Drawing.Image.FromStream(File.OpenRead(skin_Path))
					Pic_CrWeb_IconClose.SizeMode = PictureBoxSizeMode.StretchImage
				End If

				skin_Path = ProjectWebDesignVorlagenPfad & "skin_4\bookopen.gif"
				If System.IO.File.Exists(skin_Path) Then
					Pic_CrWeb_IconOpen.Image = System.Drawing.Image.FromStream(File.OpenRead(skin_Path))
					Pic_CrWeb_IconOpen.SizeMode = PictureBoxSizeMode.StretchImage
				End If

				skin_Path = ProjectWebDesignVorlagenPfad & "skin_4\quickhelp.gif"
				If System.IO.File.Exists(skin_Path) Then
					Pic_CrWeb_Logo.Image = System.Drawing.Image.FromStream(File.OpenRead(skin_Path))
					Pic_CrWeb_Logo.SizeMode = PictureBoxSizeMode.StretchImage
				End If

			' Fifth item, folder skin_5, the last of the skin names without the "Tree" prefix.
			Case "Black Gray"

				skin_Path = ProjectWebDesignVorlagenPfad & "skin_5\Help.gif"
				If System.IO.File.Exists(skin_Path) Then
					Pic_CrWeb_Icon.Image = System.Drawing.Image.FromStream(File.OpenRead(skin_Path))
					Pic_CrWeb_Icon.SizeMode = PictureBoxSizeMode.StretchImage
				End If

				skin_Path = ProjectWebDesignVorlagenPfad & "skin_5\bookclosed.gif"
				If System.IO.File.Exists(skin_Path) Then
					Pic_CrWeb_IconClose.Image = System.Drawing.Image.FromStream(File.OpenRead(skin_Path))
					Pic_CrWeb_IconClose.SizeMode = PictureBoxSizeMode.StretchImage
				End If

				skin_Path = ProjectWebDesignVorlagenPfad & "skin_5\bookopen.gif"
				If System.IO.File.Exists(skin_Path) Then
					Pic_CrWeb_IconOpen.Image = System.Drawing.Image.FromStream(File.OpenRead(skin_Path))
					Pic_CrWeb_IconOpen.SizeMode = PictureBoxSizeMode.StretchImage
				End If

				skin_Path = ProjectWebDesignVorlagenPfad & "skin_5\quickhelp.gif"
				If System.IO.File.Exists(skin_Path) Then
					Pic_CrWeb_Logo.Image = System.Drawing.Image.FromStream(File.OpenRead(skin_Path))
					Pic_CrWeb_Logo.SizeMode = PictureBoxSizeMode.StretchImage
				End If

			' Sixth item, folder skin_6. From here on the "Tree" skins use folders skin_6 to
			' skin_13 in list order.
			Case "Tree White Blue"

				skin_Path = ProjectWebDesignVorlagenPfad & "skin_6\Help.gif"
				If System.IO.File.Exists(skin_Path) Then
					Pic_CrWeb_Icon.Image = System.Drawing.Image.FromStream(File.OpenRead(skin_Path))
					Pic_CrWeb_Icon.SizeMode = PictureBoxSizeMode.StretchImage
				End If

				skin_Path = ProjectWebDesignVorlagenPfad & "skin_6\bookclosed.gif"
				If System.IO.File.Exists(skin_Path) Then
					Pic_CrWeb_IconClose.Image = System.Drawing.Image.FromStream(File.OpenRead(skin_Path))
					Pic_CrWeb_IconClose.SizeMode = PictureBoxSizeMode.StretchImage
				End If

				skin_Path = ProjectWebDesignVorlagenPfad & "skin_6\bookopen.gif"
				If System.IO.File.Exists(skin_Path) Then
					Pic_CrWeb_IconOpen.Image = System.Drawing.Image.FromStream(File.OpenRead(skin_Path))
					Pic_CrWeb_IconOpen.SizeMode = PictureBoxSizeMode.StretchImage
				End If

				skin_Path = ProjectWebDesignVorlagenPfad & "skin_6\quickhelp.gif"
				If System.IO.File.Exists(skin_Path) Then
					Pic_CrWeb_Logo.Image = System.Drawing.Image.FromStream(File.OpenRead(skin_Path))
					Pic_CrWeb_Logo.SizeMode = PictureBoxSizeMode.StretchImage
				End If

			Case "Tree Yellow Blue"

				skin_Path = ProjectWebDesignVorlagenPfad & "skin_7\Help.gif"
				If System.IO.File.Exists(skin_Path) Then
					Pic_CrWeb_Icon.Image = System.Drawing.Image.FromStream(File.OpenRead(skin_Path))
					Pic_CrWeb_Icon.SizeMode = PictureBoxSizeMode.StretchImage
				End If

				skin_Path = ProjectWebDesignVorlagenPfad & "skin_7\bookclosed.gif"
				If System.IO.File.Exists(skin_Path) Then
					Pic_CrWeb_IconClose.Image = System.Drawing.Image.FromStream(File.OpenRead(skin_Path))
					Pic_CrWeb_IconClose.SizeMode = PictureBoxSizeMode.StretchImage
				End If

				skin_Path = ProjectWebDesignVorlagenPfad & "skin_7\bookopen.gif"
				If System.IO.File.Exists(skin_Path) Then
					Pic_CrWeb_IconOpen.Image = System.Drawing.Image.FromStream(File.OpenRead(skin_Path))
					Pic_CrWeb_IconOpen.SizeMode = PictureBoxSizeMode.StretchImage
				End If

				skin_Path = ProjectWebDesignVorlagenPfad & "skin_7\quickhelp.gif"
				If System.IO.File.Exists(skin_Path) Then
					Pic_CrWeb_Logo.Image = System.Drawing.Image.FromStream(File.OpenRead(skin_Path))
					Pic_CrWeb_Logo.SizeMode = PictureBoxSizeMode.StretchImage
				End If

			Case "Tree Green"

				skin_Path = ProjectWebDesignVorlagenPfad & "skin_8\Help.gif"
				If System.IO.File.Exists(skin_Path) Then
					Pic_CrWeb_Icon.Image = System.Drawing.Image.FromStream(File.OpenRead(skin_Path))
					Pic_CrWeb_Icon.SizeMode = PictureBoxSizeMode.StretchImage
				End If

				skin_Path = ProjectWebDesignVorlagenPfad & "skin_8\bookclosed.gif"
				If System.IO.File.Exists(skin_Path) Then
					Pic_CrWeb_IconClose.Image = System.Drawing.Image.FromStream(File.OpenRead(skin_Path))
					Pic_CrWeb_IconClose.SizeMode = PictureBoxSizeMode.StretchImage
				End If

				skin_Path = ProjectWebDesignVorlagenPfad & "skin_8\bookopen.gif"
				If System.IO.File.Exists(skin_Path) Then
					Pic_CrWeb_IconOpen.Image = System.Drawing.Image.FromStream(File.OpenRead(skin_Path))
					Pic_CrWeb_IconOpen.SizeMode = PictureBoxSizeMode.StretchImage
				End If

				skin_Path = ProjectWebDesignVorlagenPfad & "skin_8\quickhelp.gif"
				If System.IO.File.Exists(skin_Path) Then
					Pic_CrWeb_Logo.Image = System.Drawing.Image.FromStream(File.OpenRead(skin_Path))
					Pic_CrWeb_Logo.SizeMode = PictureBoxSizeMode.StretchImage
				End If

			' Ninth item, folder skin_9.
			Case "Tree Black Gray"

				skin_Path = ProjectWebDesignVorlagenPfad & "skin_9\Help.gif"
				If System.IO.File.Exists(skin_Path) Then
					Pic_CrWeb_Icon.Image = System.Drawing.Image.FromStream(File.OpenRead(skin_Path))
					Pic_CrWeb_Icon.SizeMode = PictureBoxSizeMode.StretchImage
				End If

				skin_Path = ProjectWebDesignVorlagenPfad & "skin_9\bookclosed.gif"
				If System.IO.File.Exists(skin_Path) Then
					Pic_CrWeb_IconClose.Image = System.Drawing.Image.FromStream(File.OpenRead(skin_Path))
					Pic_CrWeb_IconClose.SizeMode = PictureBoxSizeMode.StretchImage
				End If

				skin_Path = ProjectWebDesignVorlagenPfad & "skin_9\bookopen.gif"
				If System.IO.File.Exists(skin_Path) Then
					Pic_CrWeb_IconOpen.Image = System.Drawing.Image.FromStream(File.OpenRead(skin_Path))
					Pic_CrWeb_IconOpen.SizeMode = PictureBoxSizeMode.StretchImage
				End If

				skin_Path = ProjectWebDesignVorlagenPfad & "skin_9\quickhelp.gif"
				If System.IO.File.Exists(skin_Path) Then
					Pic_CrWeb_Logo.Image = System.Drawing.Image.FromStream(File.OpenRead(skin_Path))
					Pic_CrWeb_Logo.SizeMode = PictureBoxSizeMode.StretchImage
				End If

			' Tenth item, folder skin_10. Two-digit folder numbers are joined the same way, as
			' "skin_10\".
			Case "Tree Gray Blue"

				skin_Path = ProjectWebDesignVorlagenPfad & "skin_10\Help.gif"
				If System.IO.File.Exists(skin_Path) Then
					Pic_CrWeb_Icon.Image = System.Drawing.Image.FromStream(File.OpenRead(skin_Path))
					Pic_CrWeb_Icon.SizeMode = PictureBoxSizeMode.StretchImage
				End If

				skin_Path = ProjectWebDesignVorlagenPfad & "skin_10\bookclosed.gif"
				If System.IO.File.Exists(skin_Path) Then
					Pic_CrWeb_IconClose.Image = System.Drawing.Image.FromStream(File.OpenRead(skin_Path))
					Pic_CrWeb_IconClose.SizeMode = PictureBoxSizeMode.StretchImage
				End If

				skin_Path = ProjectWebDesignVorlagenPfad & "skin_10\bookopen.gif"
				If System.IO.File.Exists(skin_Path) Then
					Pic_CrWeb_IconOpen.Image = System.Drawing.Image.FromStream(File.OpenRead(skin_Path))
					Pic_CrWeb_IconOpen.SizeMode = PictureBoxSizeMode.StretchImage
				End If

				skin_Path = ProjectWebDesignVorlagenPfad & "skin_10\quickhelp.gif"
				If System.IO.File.Exists(skin_Path) Then
					Pic_CrWeb_Logo.Image = System.Drawing.Image.FromStream(File.OpenRead(skin_Path))
					Pic_CrWeb_Logo.SizeMode = PictureBoxSizeMode.StretchImage
				End If

			Case "Tree Silver"

				skin_Path = ProjectWebDesignVorlagenPfad & "skin_11\Help.gif"
				If System.IO.File.Exists(skin_Path) Then
					Pic_CrWeb_Icon.Image = System.Drawing.Image.FromStream(File.OpenRead(skin_Path))
					Pic_CrWeb_Icon.SizeMode = PictureBoxSizeMode.StretchImage
				End If

				skin_Path = ProjectWebDesignVorlagenPfad & "skin_11\bookclosed.gif"
				If System.IO.File.Exists(skin_Path) Then
					Pic_CrWeb_IconClose.Image = System.Drawing.Image.FromStream(File.OpenRead(skin_Path))
					Pic_CrWeb_IconClose.SizeMode = PictureBoxSizeMode.StretchImage
				End If

				skin_Path = ProjectWebDesignVorlagenPfad & "skin_11\bookopen.gif"
				If System.IO.File.Exists(skin_Path) Then
					Pic_CrWeb_IconOpen.Image = System.Drawing.Image.FromStream(File.OpenRead(skin_Path))
					Pic_CrWeb_IconOpen.SizeMode = PictureBoxSizeMode.StretchImage
				End If

				skin_Path = ProjectWebDesignVorlagenPfad & "skin_11\quickhelp.gif"
				If System.IO.File.Exists(skin_Path) Then
					Pic_CrWeb_Logo.Image = System.Drawing.Image.FromStream(File.OpenRead(skin_Path))
					Pic_CrWeb_Logo.SizeMode = PictureBoxSizeMode.StretchImage
				End If

			Case "Tree Steel Blue"

				skin_Path = ProjectWebDesignVorlagenPfad & "skin_12\Help.gif"
				If System.IO.File.Exists(skin_Path) Then
					Pic_CrWeb_Icon.Image = System.Drawing.Image.FromStream(File.OpenRead(skin_Path))
					Pic_CrWeb_Icon.SizeMode = PictureBoxSizeMode.StretchImage
				End If

				skin_Path = ProjectWebDesignVorlagenPfad & "skin_12\bookclosed.gif"
				If System.IO.File.Exists(skin_Path) Then
					Pic_CrWeb_IconClose.Image = System.Drawing.Image.FromStream(File.OpenRead(skin_Path))
					Pic_CrWeb_IconClose.SizeMode = PictureBoxSizeMode.StretchImage
				End If

				skin_Path = ProjectWebDesignVorlagenPfad & "skin_12\bookopen.gif"
				If System.IO.File.Exists(skin_Path) Then
					Pic_CrWeb_IconOpen.Image = System.Drawing.Image.FromStream(File.OpenRead(skin_Path))
					Pic_CrWeb_IconOpen.SizeMode = PictureBoxSizeMode.StretchImage
				End If

				skin_Path = ProjectWebDesignVorlagenPfad & "skin_12\quickhelp.gif"
				If System.IO.File.Exists(skin_Path) Then
					Pic_CrWeb_Logo.Image = System.Drawing.Image.FromStream(File.OpenRead(skin_Path))
					Pic_CrWeb_Logo.SizeMode = PictureBoxSizeMode.StretchImage
				End If

			' Thirteenth and last item, folder skin_13.
			Case "Tree Titan"

				skin_Path = ProjectWebDesignVorlagenPfad & "skin_13\Help.gif"
				If System.IO.File.Exists(skin_Path) Then
					Pic_CrWeb_Icon.Image = System.Drawing.Image.FromStream(File.OpenRead(skin_Path))
					Pic_CrWeb_Icon.SizeMode = PictureBoxSizeMode.StretchImage
				End If

				skin_Path = ProjectWebDesignVorlagenPfad & "skin_13\bookclosed.gif"
				If System.IO.File.Exists(skin_Path) Then
					Pic_CrWeb_IconClose.Image = System.Drawing.Image.FromStream(File.OpenRead(skin_Path))
					Pic_CrWeb_IconClose.SizeMode = PictureBoxSizeMode.StretchImage
				End If

				skin_Path = ProjectWebDesignVorlagenPfad & "skin_13\bookopen.gif"
				If System.IO.File.Exists(skin_Path) Then
					Pic_CrWeb_IconOpen.Image = System.Drawing.Image.FromStream(File.OpenRead(skin_Path))
					Pic_CrWeb_IconOpen.SizeMode = PictureBoxSizeMode.StretchImage
				End If

				skin_Path = ProjectWebDesignVorlagenPfad & "skin_13\quickhelp.gif"
				If System.IO.File.Exists(skin_Path) Then
					Pic_CrWeb_Logo.Image = System.Drawing.Image.FromStream(File.OpenRead(skin_Path))
					Pic_CrWeb_Logo.SizeMode = PictureBoxSizeMode.StretchImage
				End If

		End Select


' The normal end of the method and the error handler share this label. Reaching it after an error
' leaves all remaining pictures untouched and reports nothing to the user.
DataShowEnd:
	End Sub

	''' <summary>
	''' The list is emptied first, so it holds the thirteen skins once. The order here sets the
	''' skin_n numbering used in CreateWebHelp_DataShow.
	''' </summary>
	Private Sub CreateHelp_AddCombo()
		' Function Add to ComboBox
		Cb_CrWeb_Skins.Items.Clear()
		' Position in this list decides the folder: item index i, counted from zero, loads from
		' skin_(i+1). Inserting a name in the middle would shift every later skin unless the Case
		' mapping in CreateWebHelp_DataShow is changed to match.
		Cb_CrWeb_Skins.Items.Add("XP Blue")
		Cb_CrWeb_Skins.Items.Add("Green")
		Cb_CrWeb_Skins.Items.Add("Gray Blue")
		Cb_CrWeb_Skins.Items.Add("Silver")
		Cb_CrWeb_Skins.Items.Add("Black Gray")
		Cb_CrWeb_Skins.Items.Add("Tree White Blue")
		Cb_CrWeb_Skins.Items.Add("Tree Yellow Blue")
		Cb_CrWeb_Skins.Items.Add("Tree Green")
		Cb_CrWeb_Skins.Items.Add("Tree Black Gray")
		Cb_CrWeb_Skins.Items.Add("Tree Gray Blue")
		Cb_CrWeb_Skins.Items.Add("Tree Silver")
		Cb_CrWeb_Skins.Items.Add("Tree Steel Blue")
		Cb_CrWeb_Skins.Items.Add("Tree Titan")
		' The default selection is the first skin, so a new panel starts with the skin_1 previews.
		Cb_CrWeb_Skins.Text = "XP Blue"

	End Sub

	''' <summary>
	''' Disables the project buttons and both tree views while the web help panel is open, so the
	''' project and its content cannot be changed from behind the panel. CreateWeb_ButtonOpen undoes
	''' only part of this.
	''' </summary>
	Private Sub CreateWeb_ButtonClose()

		Btn_LayoutWahl.Enabled = False
		Btn_Bearbeiten.Enabled = False
		Btn_Delete.Enabled = False
		Btn_Create.Enabled = False
		Btn_eBook.Enabled = False
		Btn_eBook_Web.Enabled = False
		TrvProject.Enabled = False
		TrvInhalt.Enabled = False

	End Sub

	''' <summary>
	''' Re-enables the layout button and both trees. The other four buttons stay disabled, and any
	''' state they had before the panel opened is not restored here.
	''' </summary>
	Private Sub CreateWeb_ButtonOpen()
		Btn_LayoutWahl.Enabled = True
		Btn_Bearbeiten.Enabled = False
		Btn_Delete.Enabled = False
		Btn_Create.Enabled = False
		Btn_eBook.Enabled = False
		Btn_eBook_Web.Enabled = False
		TrvProject.Enabled = True
		TrvInhalt.Enabled = True

	End Sub

#End Region

#Region " Open / Close "

	''' <summary>
	''' Stretches the panel over the form's work area at 657 by 734 pixels from (2, 2). Refresh
	''' paints it at once, before the rest of the setup runs.
	''' </summary>
	Private Sub Help_Create_Open()

		Xp_1_Create_WebHelp.Size = New System.Drawing.Size(657, 734)
		Xp_1_Create_WebHelp.Location = New System.Drawing.Point(2, 2)
		Xp_1_Create_WebHelp.Visible = True
		Xp_1_Create_WebHelp.Refresh()

		' Records which panel is active. Help_Create_Close resets this to an empty string, so the
		' two calls must be paired.
		Project_Activ_Page = "Xp_1_Create_WebHelp"

	End Sub

	''' <summary>
	''' Hides the panel first and then shrinks it to 10 by 10 pixels at (408, 512), so the shrinking
	''' is never seen. Help_Create_Open restores size and position before showing it again.
	''' </summary>
	Private Sub Help_Create_Close()

		Xp_1_Create_WebHelp.Visible = False
		Xp_1_Create_WebHelp.Size = New System.Drawing.Size(10, 10)
		Xp_1_Create_WebHelp.Location = New System.Drawing.Point(408, 512)
		Xp_1_Create_WebHelp.Refresh()

		Project_Activ_Page = ""

	End Sub

	''' <summary>
	''' Sets captions and tooltips in Select_Language. Each tooltip uses the same resource as the
	''' status bar hint of that control, for example 9785 for the title label, its tooltip and its
	''' text box, so all three show one text.
	''' </summary>
	Private Sub Help_Create_Language()

		' The two panels get separate headers from 9788 and 9789.
		Xp_1_Create_WebHelp.HeaderText = ResString("9788", Select_Language)
		Xp_2_Create_WebHelp.HeaderText = ResString("9789", Select_Language)

		Lbl_CrWeb_Titel.Text = ResString("9790", Select_Language)
		ToolTip.SetToolTip(Lbl_CrWeb_Titel, ResString("9785", Select_Language))
		Lbl_CrWeb_Skins.Text = ResString("9791", Select_Language)
		ToolTip.SetToolTip(Lbl_CrWeb_Skins, ResString("9784", Select_Language))
		Lbl_CrWeb_Icon.Text = ResString("9792", Select_Language)
		' All four preview labels share tooltip 9787, the same text the preview pictures show in
		' the status bar.
		ToolTip.SetToolTip(Lbl_CrWeb_Icon, ResString("9787", Select_Language))
		Lbl_CrWeb_IconClose.Text = ResString("9793", Select_Language)
		ToolTip.SetToolTip(Lbl_CrWeb_IconClose, ResString("9787", Select_Language))
		Lbl_CrWeb_IconOpen.Text = ResString("9794", Select_Language)
		ToolTip.SetToolTip(Lbl_CrWeb_IconOpen, ResString("9787", Select_Language))
		Lbl_CrWeb_Logo.Text = ResString("9795", Select_Language)
		ToolTip.SetToolTip(Lbl_CrWeb_Logo, ResString("9787", Select_Language))
		Lbl_CrWeb_Logo_Link.Text = ResString("9796", Select_Language)
		ToolTip.SetToolTip(Lbl_CrWeb_Logo_Link, ResString("9803", Select_Language))
		Lbl_CrWeb_Start_Page.Text = ResString("9802", Select_Language)
		ToolTip.SetToolTip(Lbl_CrWeb_Start_Page, ResString("9805", Select_Language))

		' The view, create and abort buttons get their captions from one set of resources and
		' their tooltips from the hint resources 9799, 9798 and 9797.
		Btn_CrWeb_View.Text = ResString("9804", Select_Language)
		ToolTip.SetToolTip(Btn_CrWeb_View, ResString("9799", Select_Language))
		Btn_CrWeb_Create.Text = ResString("9806", Select_Language)
		ToolTip.SetToolTip(Btn_CrWeb_Create, ResString("9798", Select_Language))
		Btn_CrWeb_Abort.Text = ResString("9786", Select_Language)
		ToolTip.SetToolTip(Btn_CrWeb_Abort, ResString("9797", Select_Language))

	End Sub

#End Region

#Region " Close "

	' Fenster schliesen
	Private Sub Btn_CrWeb_Abort_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_CrWeb_Abort.Click
		' The order matters. The panel is hidden, then the trees are enabled again, and only then
		' is focus moved. A disabled TrvInhalt could not take focus, so the Focus call must stay
		' after CreateWeb_ButtonOpen.
		Help_Create_Close()
		CreateWeb_ButtonOpen()
		TrvInhalt.Focus()

	End Sub

#End Region

#End Region

End Class
