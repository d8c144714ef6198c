' Code for the Help 2 page layout (layout 19) that resets, locks, unlocks and saves its input
' controls. SaveLayout_19 checks the chapter and section choices and rewrites the chosen combo
' entry with a three-digit page number. It then writes the layout file and the table file and
' updates the group entry. Finally it reloads the contents tree into both combos, locks the panel
' and sets Layout_Edit back to -1. The "Select" text that Layout_19_CleerField puts into both
' combos is the value SaveLayout_19 treats as no choice.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.Win32
Imports System
Imports quickhelp.Funktionen


Partial Public Class FrmAuthor
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Resets every input of the panel and clears the shared alignment values vZPageAusricht and
	''' vZAusRicht; the page number box is enabled only to clear it and is left disabled.
	''' </summary>
	Private Sub Layout_19_CleerField()
		Cb_Help_2_Kapitel_Select.Text = "Select"
		Cb_Help_2_Rubrik_Select.Text = "Select"
		Tx_Help_2_Seitennummer.Enabled = True
		Tx_Help_2_Seitennummer.Text = ""
		Tx_Help_2_Seitennummer.Enabled = False
		Tx_Help_2_Text_Titel.Text = ""
		
		Tx_Help_2_Table_Titel_1.Text = ""
		Tx_Help_2_Table_Titel_2.Text = ""
		Tx_Help_2_Text.Text = ""
		Tx_Help_2_Link_Text.Text = ""
		Tx_Help_2_Link.Text = ""
		Tx_Help_2_Table_Row.Text = ""
		Trv_Help_2.Nodes.Clear()
		vZPageAusricht = ""
		vZAusRicht = ""
	End Sub
	
	
	''' <summary>
	''' Disables every control of the panel, including Save and Cancel; SaveLayout_19 calls this
	''' once a save has fully succeeded.
	''' </summary>
	Private Sub Help_2_CloseControlls()
		'*************************************************
		' ** Close Help 2 FrameControlls
		'*************************************************
		
		Cb_Help_2_Kapitel_Select.Enabled = False
		Cb_Help_2_Rubrik_Select.Enabled = False
		Tx_Help_2_Seitennummer.Enabled = False
		Btn_Help_2_Delete.Enabled = False
		Btn_Help_2_Edit.Enabled = False
		Btn_Help_2_Table.Enabled = False
		Btn_Help_2_Row.Enabled = False
		Btn_Help_2_Text.Enabled = False
		Btn_Help_2_TableOH.Enabled = False
		Btn_Help_2_PicRow.Enabled = False
		Btn_Help_2_ScreenShotOT.Enabled = False
		Btn_Help_2_ScreenShotTable.Enabled = False
		Btn_Help_2_ExampleRow.Enabled = False
		Btn_Help_2_ParameterRow.Enabled = False
		Btn_Help_2_RemarksRow.Enabled = False
		Btn_Help_2_SeeAlsoRow.Enabled = False
		Btn_Help_2_Save.Enabled = False
		Btn_Help_2_Cancel.Enabled = False
		
		Cb_Help_2_Table_Select.Enabled = False
		Tx_Help_2_Text_Titel.Enabled = False
		Tx_Help_2_Table_Titel_1.Enabled = False
		Tx_Help_2_Table_Titel_2.Enabled = False
		Tx_Help_2_Table_Row.Enabled = False
		Tx_Help_2_Text.Enabled = False
		Trv_Help_2.Enabled = False
		Cb_Help_2_Icon_Select.Enabled = False
		Tx_Help_2_Link_Text.Enabled = False
		Tx_Help_2_Link.Enabled = False
	End Sub
	
	
	''' <summary>
	''' Enables selection, the action buttons and the tree, but leaves Save, Cancel, the table
	''' selector and the text inputs disabled.
	''' </summary>
	Private Sub Help_2_OpenControlls()
		'*************************************************
		' ** Open Help 2 FrameControlls
		'*************************************************
		
		
		Cb_Help_2_Kapitel_Select.Enabled = True
		Cb_Help_2_Rubrik_Select.Enabled = True
		Tx_Help_2_Seitennummer.Enabled = True
		Btn_Help_2_Delete.Enabled = True
		Btn_Help_2_Edit.Enabled = True
		Btn_Help_2_Table.Enabled = True
		Btn_Help_2_Row.Enabled = True
		Btn_Help_2_Text.Enabled = True
		Btn_Help_2_TableOH.Enabled = True
		Btn_Help_2_PicRow.Enabled = True
		Btn_Help_2_ScreenShotOT.Enabled = True
		Btn_Help_2_ScreenShotTable.Enabled = True
		Btn_Help_2_ExampleRow.Enabled = True
		Btn_Help_2_ParameterRow.Enabled = True
		Btn_Help_2_RemarksRow.Enabled = True
		Btn_Help_2_SeeAlsoRow.Enabled = True
		Btn_Help_2_Save.Enabled = False
		Btn_Help_2_Cancel.Enabled = False
		
		Cb_Help_2_Table_Select.Enabled = False
		Tx_Help_2_Text_Titel.Enabled = False
		Tx_Help_2_Table_Titel_1.Enabled = False
		Tx_Help_2_Table_Titel_2.Enabled = False
		Tx_Help_2_Table_Row.Enabled = False
		Tx_Help_2_Text.Enabled = False
		Trv_Help_2.Enabled = True
	End Sub
	
	
	Private Sub SaveLayout_19()
		'*******************************************************************
		'** Save Layout 19
		'*******************************************************************
		Dim vZNeuerEintrag As String
		Dim vZSeitenNr As Integer
		Dim vZSeitenNrText As String
		Dim vZMidStringLenght2 As Integer
		Dim vZTitel As String
		Dim vZLayoutDatei As String
		Dim vZSeitenNummer As String
		On Error GoTo vErr
		
		' A chapter is required; the unchanged "Select" text counts as no choice.
		If Trim(Cb_Help_2_Kapitel_Select.Text) = "Select" Then
			Call XpMsgInfo(ResString("9601", Select_Language), "")
			Cb_Help_2_Kapitel_Select.Focus()
			Exit Sub
		End If
		
		' A section is optional, but when one is chosen KapitelCheck must accept it against the
		' chosen chapter and RubrikKapitelCheck must accept it, or the save stops with focus on
		' the section combo.
		If Trim(Cb_Help_2_Rubrik_Select.Text) <> "Select" Then
			If KapitelCheck(Cb_Help_2_Kapitel_Select.Text, Cb_Help_2_Rubrik_Select.Text) = False Then
				Call XpMsgInfo(ResString("9816", Select_Language), ResString("9817", Select_Language))
				Cb_Help_2_Rubrik_Select.Focus()
				Exit Sub
			End If
			If RubrikKapitelCheck(Cb_Help_2_Rubrik_Select.Text) = False Then
				Call XpMsgInfo(ResString("9814", Select_Language), ResString("9815", Select_Language))
				Cb_Help_2_Rubrik_Select.Focus()
				Exit Sub
			End If
		End If
		
		' The page number box is enabled only for this read and is disabled again right after.
		Tx_Help_2_Seitennummer.Enabled = True
		vZSeitenNummer = Trim(Tx_Help_2_Seitennummer.Text)
		Tx_Help_2_Seitennummer.Enabled = False
		
		If Trim(Cb_Help_2_Rubrik_Select.Text) <> "Select" Then 
			vZMidStringLenght2 = Len(Cb_Help_2_Rubrik_Select.Text)
			' The entry text is read as a 6-character prefix, the old page number in characters 7
			' to 9, and the title from character 11; a text of length 25 gives a title of
			' characters 11 to 25. A text shorter than 10 characters gives Mid a negative length,
			' which raises an error that ends at vErr.
			vZTitel = Mid(Cb_Help_2_Rubrik_Select.Text, 11, vZMidStringLenght2 - 10)
			' CInt followed by CStr drops leading zeros, so "007" becomes "7" before it is padded
			' again. An empty or non-numeric page number raises an error here and the save stops.
			vZSeitenNr = CInt(vZSeitenNummer)
			vZSeitenNrText = CStr(vZSeitenNr)
			
			' Pads the number to three digits: 7 becomes "007", 42 becomes "042" and 123 stays as
			' it is. A number of four or more digits matches no case, so vZNeuerEintrag is never
			' set and the combo text ends up empty.
			Select Case Len(vZSeitenNrText)
				Case 1
					vZNeuerEintrag = Mid(Cb_Help_2_Rubrik_Select.Text, 1, 6) & "00" & vZSeitenNrText & " " & vZTitel
				Case 2
					vZNeuerEintrag = Mid(Cb_Help_2_Rubrik_Select.Text, 1, 6) & "0" & vZSeitenNrText & " " & vZTitel
				Case 3
					vZNeuerEintrag = Mid(Cb_Help_2_Rubrik_Select.Text, 1, 6) & vZSeitenNrText & " " & vZTitel
			End Select
			Cb_Help_2_Rubrik_Select.Text = vZNeuerEintrag
		Else 
			' With no section chosen, the same renumbering is applied to the chapter entry
			' instead.
			vZMidStringLenght2 = Len(Cb_Help_2_Kapitel_Select.Text)
			vZTitel = Mid(Cb_Help_2_Kapitel_Select.Text, 11, vZMidStringLenght2 - 10)
			vZSeitenNr = CInt(vZSeitenNummer)
			vZSeitenNrText = CStr(vZSeitenNr)
			
			Select Case Len(vZSeitenNrText)
				Case 1
					vZNeuerEintrag = Mid(Cb_Help_2_Kapitel_Select.Text, 1, 6) & "00" & vZSeitenNrText & " " & vZTitel
				Case 2
					vZNeuerEintrag = Mid(Cb_Help_2_Kapitel_Select.Text, 1, 6) & "0" & vZSeitenNrText & " " & vZTitel
				Case 3
					vZNeuerEintrag = Mid(Cb_Help_2_Kapitel_Select.Text, 1, 6) & vZSeitenNrText & " " & vZTitel
			End Select
			Cb_Help_2_Kapitel_Select.Text = vZNeuerEintrag
		End If
		' The file name uses the trimmed page number as typed, not the padded one, so "7" and
		' "007" name different files.
		vZLayoutDatei = ProjectLayoutIni & vZSeitenNummer & ".dat"
		' Each step runs only if the one before it returned True, and a failed layout write or
		' table file creation shows the same message 1055.
		If LayoutSaveToFile(19, vZLayoutDatei) = True Then
			If CreateTblFile(vZSeitenNummer) Then
				If Trim(Cb_Help_2_Rubrik_Select.Text) <> "Select" Then 
					' The group is looked up by the combo text that was just renumbered above.
					Call SeekUGroup(Cb_Help_2_Rubrik_Select.Text, vZSeitenNummer)
				Else 
					Call SeekHGroup(Cb_Help_2_Kapitel_Select.Text, vZSeitenNummer)
				End If
				
				Call SaveVzFile()
				' CreateFileNo runs only when Layout_Edit is 0; after a successful save
				' Layout_Edit is set to -1 further down.
				If Layout_Edit = 0 Then CreateFileNo(vZSeitenNummer)
				Call ProjectInhaltLoad()
				' Both combos are refilled from TrvInhalt after ProjectInhaltLoad, the chapter
				' combo from level 1 and the section combo from level 2.
				Call LoadComboBoxFromTreeView(Cb_Help_2_Kapitel_Select, TrvInhalt, 1)
				Call LoadComboBoxFromTreeView(Cb_Help_2_Rubrik_Select, TrvInhalt, 2)
				
				' Locks the panel and returns the main buttons to browse mode, with layout choice,
				' edit, create and delete enabled.
				Call Help_2_CloseControlls()
				Btn_Verwerfen.Enabled = False
				Btn_Save.Enabled = False
				Btn_Cancel.Enabled = False
				Btn_LayoutWahl.Enabled = True
				Btn_Bearbeiten.Enabled = True
				Btn_Create.Enabled = True
				Btn_Delete.Enabled = True
				Layout_Edit = -1
				
				Call XpMsgInfo(ResString("1054", Select_Language), "")
			Else
				Call XpMsgInfo(ResString("1055", Select_Language), "")
				Cb_Help_2_Kapitel_Select.Focus()
			End If
		Else
			Call XpMsgInfo(ResString("1055", Select_Language), "")
			Cb_Help_2_Kapitel_Select.Focus()
		End If
		Exit Sub
        
' Any runtime error in the save ends here with the same message as a failed write. Changes made
' before the error, such as the renumbered combo text, are not undone.
vErr: 
		Call XpMsgInfo(ResString("1055", Select_Language), "")
	End Sub
End Class
