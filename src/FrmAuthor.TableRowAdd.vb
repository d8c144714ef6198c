' Turns the help editor's inputs into nodes of the tree view Trv_Help_2, with cHelpModus choosing
' which controls are read and checked. Help_2_Add_HGroup adds top-level entries: each gets a
' letter prefix and a zero-padded sequence number, visible text joined by "|", and a Tag joined by
' Chr(149). For modes 1 and 4 the new number is also put into Cb_Help_2_Table_Select.
' Help_2_Add_TableRow reads that number back to find its parent node, so a table must exist before
' rows can be added under it. Both functions return True only when a node was added.
Option Strict Off
Option Explicit On
Imports System.IO
Partial Public Class FrmAuthor
	Inherits System.Windows.Forms.Form
#Region "Declarations Help 2"
    '-----------------------------------------------------------------
    'Variable to indicate HelpModus and Update or Add new PName
    '-----------------------------------------------------------------
#End Region
	''' <summary>
	''' Checks the inputs for the current cHelpModus, builds display text and tag data from them,
	''' then appends one top-level node numbered from its position in Trv_Help_2.
	''' </summary>
	Private Function Help_2_Add_HGroup() As Boolean
		' Any runtime error jumps to the empty label at the end, so the function returns the False
		' set below and the tree is left as it was before the failing step.
		On Error GoTo Help_2_Add_HGroup_Error
		Dim NodePrefix, AddChar, PNumber As String
		Dim TreeCount As Integer
		Dim TreeCount_2 As String
		Dim DL As String
		Dim DL_Len As Integer
		Dim IconNo, RowText As String
		Dim BorderJa As String
		Dim Pic2 As String
		Dim Pos As Integer
		'get the Hgroup number
		Help_2_Add_HGroup = False
		' Chr(149) separates fields in the node Tag, while "|" with spaces separates them in the
		' visible node text; both strings list the same fields in the same order.
		AddChar = Chr(149)
		DL = "|" '<- Add Text 
		'----------------------------------------------------------------------------------------------
		' Read Developer Help from Control
		'----------------------------------------------------------------------------------------------
		Select Case cHelpModus
			Case 1 ' HGroup
				' Each required-field check follows one pattern: show the localized message, focus
				' the empty control and exit with False before anything is added.
				If Trim(Tx_Help_2_Table_Titel_1.Text) = "" Then
					Call XpMsgInfo(ResString("973", Select_Language), "")
					Tx_Help_2_Table_Titel_1.Focus()
					Exit Function
				End If
				If Trim(Tx_Help_2_Table_Titel_2.Text) = "" Then
					Call XpMsgInfo(ResString("974", Select_Language), "")
					Tx_Help_2_Table_Titel_2.Focus()
					Exit Function
				End If
				' NodePrefix names the entry kind and becomes the first two characters of the node
				' number, for example "T." gives numbers such as "T.03.00".
				NodePrefix = "T." '<- Add HGroup 
				RowText = Tx_Help_2_Table_Titel_1.Text & " " & DL & " " & Tx_Help_2_Table_Titel_2.Text
				PNumber = Tx_Help_2_Table_Titel_1.Text & AddChar & Tx_Help_2_Table_Titel_2.Text
			Case 4 ' hr <tablerow>
				If Trim(Tx_Help_2_Link_Text.Text) = "" Then
					Call XpMsgInfo(ResString("995", Select_Language), "")
					Tx_Help_2_Link_Text.Focus()
					Exit Function
				End If
				If Trim(Tx_Help_2_Text.Text) = "" Then
					Call XpMsgInfo(ResString("996", Select_Language), "")
					Tx_Help_2_Text.Focus()
					Exit Function
				End If
				IconNo = Cb_Help_2_Icon_Select.Text
				' The "None Icon" choice is stored as "0" so the icon field is never empty.
				If IconNo = "None Icon" Then IconNo = "0"
				If Trim(Tx_Help_2_Link.Text) <> "" Then
					Pic2 = Trim(Tx_Help_2_Link.Text)
					' A given link must name an existing file under ProjectPfadSide; an empty link
					' is stored as "0".
					If Not File.Exists(ProjectPfadSide & Pic2) Then
						Call XpMsgInfo(ResString("997", Select_Language), "")
						Tx_Help_2_Link.Focus()
						Exit Function
					End If
				Else
					Pic2 = "0"
				End If
				NodePrefix = "A." '<- Add Hyperlink 
				RowText = IconNo & " " & DL & " " & Tx_Help_2_Link_Text.Text & " " & DL & " " & Pic2 & " " & DL & " " & Tx_Help_2_Text.Text
				PNumber = IconNo & AddChar & Tx_Help_2_Link_Text.Text & AddChar & Pic2 & AddChar & Tx_Help_2_Text.Text
			Case 3 ' HChapter
				If Trim(Tx_Help_2_Text_Titel.Text) = "" Then
					Call XpMsgInfo(ResString("975", Select_Language), "")
					Tx_Help_2_Text_Titel.Focus()
					Exit Function
				End If
				If Trim(Tx_Help_2_Text.Text) = "" Then
					Call XpMsgInfo(ResString("976", Select_Language), "")
					Tx_Help_2_Text.Focus()
					Exit Function
				End If
				NodePrefix = "B."
				RowText = Tx_Help_2_Text_Titel.Text & " " & DL & " " & Tx_Help_2_Text.Text
				PNumber = Tx_Help_2_Text_Titel.Text & AddChar & Tx_Help_2_Text.Text
				'---------------------------------------------
			Case 11 ' HTextP
				If Trim(Tx_Help_2_Row_Titel.Text) = "" Then
					Call XpMsgInfo(ResString("1210", Select_Language), "")
					Tx_Help_2_Row_Titel.Focus()
					Exit Function
				End If
				If Trim(Tx_Help_2_Row_KurzBeschr.Text) = "" Then
					Call XpMsgInfo(ResString("1211", Select_Language), "")
					Tx_Help_2_Row_KurzBeschr.Focus()
					Exit Function
				End If
				If Trim(Tx_Help_2_Text.Text) = "" Then
					Call XpMsgInfo(ResString("1212", Select_Language), "")
					Tx_Help_2_Text.Focus()
					Exit Function
				End If
				NodePrefix = "P."
				RowText = Tx_Help_2_Row_Titel.Text & " " & DL & " " & Tx_Help_2_Row_KurzBeschr.Text & " " & DL & " " & Tx_Help_2_Text.Text
				PNumber = Tx_Help_2_Row_Titel.Text & AddChar & Tx_Help_2_Row_KurzBeschr.Text & AddChar & Tx_Help_2_Text.Text
				'---------------------------------------------
			Case 12 ' HText
				If Trim(Tx_Help_2_Row_Titel.Text) = "" Then
					Call XpMsgInfo(ResString("1210", Select_Language), "")
					Tx_Help_2_Row_Titel.Focus()
					Exit Function
				End If
				If Trim(Tx_Help_2_Text.Text) = "" Then
					Call XpMsgInfo(ResString("1212", Select_Language), "")
					Tx_Help_2_Text.Focus()
					Exit Function
				End If
				NodePrefix = "M."
				RowText = Tx_Help_2_Row_Titel.Text & " " & DL & " " & Tx_Help_2_Text.Text
				PNumber = Tx_Help_2_Row_Titel.Text & AddChar & Tx_Help_2_Text.Text
				'---------------------------------------------
			Case 10 ' People
				If Trim(Tx_Help_2_Row_Titel.Text) = "" Then
					Call XpMsgInfo(ResString("1210", Select_Language), "")
					Tx_Help_2_Row_Titel.Focus()
					Exit Function
				End If
				If Trim(Tx_Help_2_Text.Text) = "" Then
					Call XpMsgInfo(ResString("1212", Select_Language), "")
					Tx_Help_2_Text.Focus()
					Exit Function
				End If
				' The radio button only picks a "Yes" or "No" word that becomes the first field of
				' this entry.
				If Rb_Help_2_Border_Ja.Checked = True Then
					BorderJa = "Yes"
				Else
					BorderJa = "No"
				End If
				NodePrefix = "X." '<- Add Text
				RowText = BorderJa & " " & DL & " " & Tx_Help_2_Row_Titel.Text & " " & DL & " " & Tx_Help_2_Text.Text
				PNumber = BorderJa & AddChar & Tx_Help_2_Row_Titel.Text & AddChar & Tx_Help_2_Text.Text
				'---------------------------------------------
			Case 7 ' Image
				If Trim(Tx_Help_2_Row_Titel.Text) = "" Then
					Call XpMsgInfo(ResString("1210", Select_Language), "")
					Tx_Help_2_Row_Titel.Focus()
					Exit Function
				End If
				If Trim(Tx_Help_2_Text.Text) = "" Then
					Call XpMsgInfo(ResString("1212", Select_Language), "")
					Tx_Help_2_Text.Focus()
					Exit Function
				End If
				' The picture box Tag must already hold an image name; its text is used as the
				' stored picture field below.
				If Trim(CStr(Pic_Help_2_ScreenShot.Tag)) = "" Then
					Call XpMsgInfo(ResString("1220", Select_Language), "")
					Pic_Help_2_ScreenShot.Focus()
					Exit Function
				End If
				' BorderJa is reused here: "Yes" means the left-alignment radio button is checked.
				If Rb_Help_2_Pic_Left.Checked = True Then
					BorderJa = "Yes"
				Else
					BorderJa = "No"
				End If
				' The picture field is filled only when PicCopyToVz returns True for
				' ProjectPfadSidePic; on False a message is shown and nothing is added.
				If PicCopyToVz(Pic_Help_2_ScreenShot, 0, ProjectPfadSidePic, False) Then
					Pic2 = CStr(Pic_Help_2_ScreenShot.Tag)
				Else
					Call XpMsgInfo(ResString("1221", Select_Language), "")
					Pic_Help_2_ScreenShot.Focus()
					Exit Function
				End If
				NodePrefix = "C." '<- AddHelpImage
				RowText = Tx_Help_2_Row_Titel.Text & " " & DL & " " & Tx_Help_2_Text.Text & " " & DL & " " & Pic2 & " " & DL & " " & BorderJa
				PNumber = Tx_Help_2_Row_Titel.Text & AddChar & Tx_Help_2_Text.Text & AddChar & Pic2 & AddChar & BorderJa
				'---------------------------------------------
			Case 13 ' Table <tabletext>
				If Trim(Tx_Help_2_Row_Titel.Text) = "" Then
					Call XpMsgInfo(ResString("1210", Select_Language), "")
					Tx_Help_2_Row_Titel.Focus()
					Exit Function
				End If
				If Trim(Tx_Help_2_Text.Text) = "" Then
					Call XpMsgInfo(ResString("1212", Select_Language), "")
					Tx_Help_2_Text.Focus()
					Exit Function
				End If
				' The table text must contain both ":" and "#"; missing either one gives the same
				' pair of messages.
				Pos = InStr(Tx_Help_2_Text.Text, ":", CompareMethod.Text)
				If Pos = 0 Then
					Call XpMsgInfo(ResString("1222", Select_Language), ResString("1223", Select_Language))
					Tx_Help_2_Text.Focus()
					Exit Function
				End If
				Pos = InStr(Tx_Help_2_Text.Text, "#", CompareMethod.Text)
				If Pos = 0 Then
					Call XpMsgInfo(ResString("1222", Select_Language), ResString("1223", Select_Language))
					Tx_Help_2_Text.Focus()
					Exit Function
				End If
				NodePrefix = "L." '<- Add Table <tabletext>
				RowText = Tx_Help_2_Row_Titel.Text & " " & DL & " " & Tx_Help_2_Text.Text
				PNumber = Tx_Help_2_Row_Titel.Text & AddChar & Tx_Help_2_Text.Text
		End Select
		'----------------------------------------------------------------------------------------------
		' Add in Debug Project
		'----------------------------------------------------------------------------------------------
		With Trv_Help_2
			.Enabled = True
			.Indent = 19
			.HideSelection = False
			.Scrollable = True
			Dim NodeIndex As Integer
			' Nodes.Add returns the zero-based index of the appended node, which becomes the basis
			' for its number.
			NodeIndex = .Nodes.Add(New TreeNode(RowText))
			TreeCount = NodeIndex
			' The number is the index plus one, left-padded to two digits: index 2 gives "03.00",
			' index 11 gives "12.00", index 99 gives "100.00".
			TreeCount = TreeCount + 1
			DL_Len = Len(CStr(TreeCount))
			If DL_Len = 1 Then
				TreeCount_2 = "0" & CStr(TreeCount) & ".00"
			Else
				TreeCount_2 = CStr(TreeCount) & ".00"
			End If
			' The text is first set to RowText alone, then rewritten with the number, for example
			' "T.03.00 Title | Subtitle".
			.Nodes(NodeIndex).Text = NodePrefix & TreeCount_2 & " " & RowText
			' The Tag repeats the number followed by Chr(149) and the Chr(149)-joined fields, so
			' the number and each field can be split out again.
			.Nodes(NodeIndex).Tag = NodePrefix & TreeCount_2 & AddChar & PNumber
		End With
		Trv_Help_2.Refresh()
		' Only group (1) and hyperlink table (4) entries become selectable parents for rows. The
		' combo box is enabled just long enough to add the item and then disabled again.
		If cHelpModus = 1 Or cHelpModus = 4 Then
			Cb_Help_2_Table_Select.Enabled = True
			Cb_Help_2_Table_Select.Items.Add(NodePrefix & TreeCount_2)
			Cb_Help_2_Table_Select.Enabled = False
		End If
		Help_2_Add_HGroup = True
		TB_Help_2.Focus()
		Exit Function
' Error target with no handling code; the function ends returning False.
Help_2_Add_HGroup_Error:
	End Function
	''' <summary>
	''' Adds one child row under the top-level node chosen in Cb_Help_2_Table_Select. Rows are
	''' numbered from the parent's number and the row's position, and the function returns True only
	''' when the row was added.
	''' </summary>
	Private Function Help_2_Add_TableRow() As Boolean
		On Error GoTo Help_2_Add_TableRow_Error
		Dim RowText, HNumber, PNumber As String
		Dim RowNumber As String
		Dim TableNo As Integer
		Dim IconNo As String
		Dim DL_Len As Integer
		Dim Pic2, TableSelect As String
		Dim DL As String
		Dim AddChar As String
		Dim RowIndex, RowNo As Integer
		Help_2_Add_TableRow = False
		AddChar = Chr(149)
		DL = "|"
		'----------------------------------------------------------------------------------------------
		' Read selected Table
		'----------------------------------------------------------------------------------------------
		TableSelect = Cb_Help_2_Table_Select.Text
		' The text "Select" counts as no table chosen.
		If Trim(TableSelect) = "Select" Then
			Call XpMsgInfo(ResString("977", Select_Language), "")
			Cb_Help_2_Table_Select.Focus()
			Exit Function
		End If
		If Trim(Tx_Help_2_Text.Text) = "" Then
			Call XpMsgInfo(ResString("979", Select_Language), "")
			Tx_Help_2_Text.Focus()
			Exit Function
		End If
		' The table number is read from characters 3 and 4 of the selection: "T.03.00" gives "03",
		' which is 3.
		TableNo = CInt(Mid(TableSelect, 3, 2))
		DL_Len = Len(CStr(TableNo))
		' Mode 2 builds a plain row with prefix "R.", and mode 6 builds a hyperlink row with
		' prefix "I."; both are padded to two digits from TableNo.
		Select Case cHelpModus
			Case 2 ' Table Row
				If Trim(Tx_Help_2_Table_Row.Text) = "" Then
					Call XpMsgInfo(ResString("978", Select_Language), "")
					Tx_Help_2_Table_Row.Focus()
					Exit Function
				End If
				' Single-digit table numbers get a leading zero, so table 3 gives "R.03" and table
				' 12 gives "R.12".
				If DL_Len = 1 Then
					HNumber = "R.0" & CStr(TableNo)
				Else
					HNumber = "R." & CStr(TableNo)
				End If
				RowText = Tx_Help_2_Table_Row.Text & " " & DL & " " & Tx_Help_2_Text.Text
				PNumber = Tx_Help_2_Table_Row.Text & AddChar & Tx_Help_2_Text.Text
				'---------------------------------------------
			Case 6 ' Hyperlink Row
				If Trim(Tx_Help_2_Link_Text.Text) = "" Then
					Call XpMsgInfo(ResString("995", Select_Language), "")
					Tx_Help_2_Link_Text.Focus()
					Exit Function
				End If
				IconNo = Cb_Help_2_Icon_Select.Text
				' Icon and link handling match mode 4 of Help_2_Add_HGroup, so hyperlink rows
				' store their fields in the same order as hyperlink tables.
				If IconNo = "None Icon" Then IconNo = "0"
				If Trim(Tx_Help_2_Link.Text) <> "" Then
					Pic2 = Trim(Tx_Help_2_Link.Text)
					If Not File.Exists(ProjectPfadSide & Pic2) Then
						Call XpMsgInfo(ResString("997", Select_Language), "")
						Tx_Help_2_Link.Focus()
						Exit Function
					End If
				Else
					Pic2 = "0"
				End If
				If DL_Len = 1 Then
					HNumber = "I.0" & CStr(TableNo)
				Else
					HNumber = "I." & CStr(TableNo)
				End If
				RowText = IconNo & " " & DL & " " & Tx_Help_2_Link_Text.Text & " " & DL & " " & Pic2 & " " & DL & " " & Tx_Help_2_Text.Text
				PNumber = IconNo & AddChar & Tx_Help_2_Link_Text.Text & AddChar & Pic2 & AddChar & Tx_Help_2_Text.Text
		End Select
		'----------------------------------------------------------------------------------------------
		' Add Row below the Table
		'----------------------------------------------------------------------------------------------
		With Trv_Help_2
			.Enabled = True
			.Indent = 19
			.HideSelection = False
			.Scrollable = True
			' The table number came from the node's index plus one in Help_2_Add_HGroup, so
			' subtracting one finds that node again: table 3 is Nodes(2).
			TableNo = TableNo - 1
			RowIndex = .Nodes(TableNo).Nodes.Add(New TreeNode(RowText))
			' Row numbers count from 1 among the parent's children: a third child at index 2 under
			' table 3 becomes "R.03.03".
			RowNo = RowIndex + 1
			DL_Len = Len(CStr(RowNo))
			If DL_Len = 1 Then
				RowNumber = HNumber & ".0" & CStr(RowNo)
			Else
				RowNumber = HNumber & "." & CStr(RowNo)
			End If
			.Nodes(TableNo).Nodes(RowIndex).Text = RowNumber & " " & RowText
			' The Tag layout matches the top-level nodes: the row number, then Chr(149), then the
			' Chr(149)-joined fields.
			.Nodes(TableNo).Nodes(RowIndex).Tag = RowNumber & AddChar & PNumber
		End With
		Help_2_Add_TableRow = True
		' ExpandAll makes the new child visible even when its parent was collapsed.
		Trv_Help_2.ExpandAll()
		Trv_Help_2.Refresh()
		TB_Help_2.Focus()
		Exit Function
Help_2_Add_TableRow_Error:
	End Function
End Class
