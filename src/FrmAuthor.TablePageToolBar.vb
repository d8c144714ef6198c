' Handles each click on the TB_Help_2 toolbar and runs a two-step edit cycle for entries in
' Trv_Help_2. First, a new-entry button or Edit opens the panel for one kind of entry and locks
' the other actions. Then Save or Cancel ends the cycle and unlocks them. The kind of entry is
' kept in cHelpModus and the step in cHelpEditModus (1 for a new entry, 2 for an edit, 0 after
' Save or Cancel). Both are shared form fields, and Save and Cancel read them later to decide
' which routines to call. Edit copies the values on screen into cHelp_Var_1 to cHelp_Var_5 before
' the panel opens, so Cancel can write them back, which means a Save or Cancel click only acts on
' an entry after a new-entry or Edit click has set both fields.
Imports System.Data.OleDb
Imports TD.SandBar
Imports TD.Tabbar
Imports System.IO.File
Imports quickhelp.Funktionen
Imports AxSHDocVw
Imports SHDocVw

Partial Public Class FrmAuthor
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Chooses the action from the trimmed Tag of the clicked item, not from its name or caption,
    ''' so each button's Tag must equal one of the Case strings below. A tag that matches no Case
    ''' falls through to the Exit Sub before error_ and does nothing.
    ''' </summary>
    Private Sub TB_Help_2_ButtonClick(ByVal sender As Object, ByVal e As TD.SandBar.ToolBarItemEventArgs) Handles TB_Help_2.ButtonClick
        ' Any runtime error jumps to error_ at the end. The handler then returns with the message
        ' of a failed save, and buttons, tree state and cHelpEditModus stay as they were at the
        ' failing step.
        On Error GoTo error_

        Dim Btn As ButtonItemBase = e.Item
        ' Tools is declared as Object but compared with string literals, so Select Case compares
        ' it as text. Trim removes surrounding spaces from the Tag first, so " Btn_Help_2_Edit "
        ' still matches the Edit case.
        Dim Tools As Object = Trim(Btn.Tag)

        ' Überprüfen ob Zeilen vorhanden sind. 
        Dim iCount As Integer = Trv_Help_2.GetNodeCount(True)
        ' iCount is read once, before any action runs, so it counts the tree as it was before a
        ' delete; the Delete button is set from a fresh count after it.
        Select Case Tools

            ' Delete does nothing when the tree had no nodes at the time of the click. Otherwise
            ' it removes the entry through Help_2_Del_Item and puts the toolbar back into the
            ' layout it has when no edit is open. It does not change cHelpModus, cHelpEditModus or
            ' the enabled state of the tree.
            Case "Btn_Help_2_Delete"        'Löschen markierte Zeile
                ' Only Delete checks cWinPanelPosX. Every other case below runs whatever this flag
                ' holds.
                If cWinPanelPosX = True Then      'Ist Form minimiert keine Aktion zulassen. 
                    XpMsgInfo(ResString("1100", Select_Language), ResString("1101", Select_Language))
                    Exit Sub
                End If
                If iCount > 0 Then
                    Help_2_Del_Item()
                    ' The tree is counted again after the delete, so Delete stays usable only
                    ' while nodes remain. For example, 3 nodes before the click and 2 after leave
                    ' it enabled, while removing the last node leaves 0 and disables it. The
                    ' new-entry buttons below stay enabled, so a first entry can still be added to
                    ' an empty tree.
                    If Trv_Help_2.GetNodeCount(True) > 0 Then
                        Btn_Help_2_Delete.Enabled = True
                    Else
                        Btn_Help_2_Delete.Enabled = False
                    End If
                    ' These are the same settings Save and Cancel apply at their end: every action
                    ' button on, Save and Cancel off.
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
                End If
                Exit Sub

            ' Edit needs at least one node. It sets step 2 and disables the tree so the selected
            ' node cannot change while its values are being edited. Within this handler, only the
            ' Cancel case enables the tree again.
            Case "Btn_Help_2_Edit"          'Edit markierte Zeile
                If iCount > 0 Then
                    cHelpEditModus = 2
                    Trv_Help_2.Enabled = False
                    ' The values copied here must match, field for field, the values the Cancel
                    ' case writes back for the same cHelpModus. For example, mode 4 copies
                    ' Tx_Help_2_Link_Text, Tx_Help_2_Link and Tx_Help_2_Text into variables 1 to
                    ' 3, and Cancel writes variables 1 to 3 back into those three boxes. Adding a
                    ' field to a mode therefore means changing both places. Each mode takes its
                    ' copy before its Open routine is called.
                    Select Case cHelpModus
                        Case 1
                            cHelp_Var_1 = Tx_Help_2_Table_Titel_1.Text
                            cHelp_Var_2 = Tx_Help_2_Table_Titel_2.Text
                            Help_2_Modus_1_Open()
                        Case 2
                            cHelp_Var_1 = Cb_Help_2_Table_Select.Text
                            cHelp_Var_2 = Tx_Help_2_Table_Row.Text
                            cHelp_Var_3 = Tx_Help_2_Text.Text
                            Help_2_Modus_2_Open()
                        Case 3
                            cHelp_Var_1 = Tx_Help_2_Text_Titel.Text
                            cHelp_Var_2 = Tx_Help_2_Text.Text
                            Help_2_Modus_3_Open()
                        Case 4
                            cHelp_Var_1 = Tx_Help_2_Link_Text.Text
                            cHelp_Var_2 = Tx_Help_2_Link.Text
                            cHelp_Var_3 = Tx_Help_2_Text.Text
                            Help_2_Modus_4_Open()
                        Case 6
                            cHelp_Var_1 = Lbl_Help_2_Table_Select.Text
                            cHelp_Var_2 = Cb_Help_2_Icon_Select.Text
                            cHelp_Var_3 = Tx_Help_2_Link_Text.Text
                            cHelp_Var_4 = Tx_Help_2_Link.Text
                            cHelp_Var_5 = Tx_Help_2_Text.Text
                            Help_2_Modus_6_Open()
                        Case 11
                            cHelp_Var_1 = Tx_Help_2_Row_Titel.Text
                            cHelp_Var_2 = Tx_Help_2_Row_KurzBeschr.Text
                            cHelp_Var_3 = Tx_Help_2_Text.Text
                            Help_2_Modus_11_Open()
                        Case 12
                            cHelp_Var_1 = Tx_Help_2_Row_Titel.Text
                            cHelp_Var_2 = Tx_Help_2_Text.Text
                            Help_2_Modus_12_Open()
                        Case 10
                            ' The border choice is stored as the string "Yes" or "No" instead of
                            ' the radio state. Cancel later turns "Yes" back into
                            ' Rb_Help_2_Border_Ja checked and any other string into
                            ' Rb_Help_2_Border_Nein checked.
                            If Rb_Help_2_Border_Ja.Checked = True Then
                                cHelp_Var_1 = "Yes"
                            Else
                                cHelp_Var_1 = "No"
                            End If
                            cHelp_Var_2 = Tx_Help_2_Row_Titel.Text
                            cHelp_Var_3 = Tx_Help_2_Text.Text
                            Help_2_Modus_10_Open()
                        Case 7
                            cHelp_Var_1 = Tx_Help_2_Row_Titel.Text
                            cHelp_Var_2 = Tx_Help_2_Text.Text
                            ' The picture box Tag holds the screenshot file name without its
                            ' folder. Cancel joins it to ProjectPfadSidePic to build the full path
                            ' and load the image again.
                            cHelp_Var_3 = Pic_Help_2_ScreenShot.Tag
                            ' Alignment is stored the same way as the border flag: "Yes" when
                            ' Rb_Help_2_Pic_Left is checked and "No" otherwise. Cancel checks
                            ' Rb_Help_2_Pic_Center when it finds "No".
                            If Rb_Help_2_Pic_Left.Checked = True Then
                                cHelp_Var_4 = "Yes"
                            Else
                                cHelp_Var_4 = "No"
                            End If
                            Help_2_Modus_7_Open()
                        Case 13
                            cHelp_Var_1 = Tx_Help_2_Row_Titel.Text
                            cHelp_Var_2 = Tx_Help_2_Text.Text
                            Help_2_Modus_13_Open()
                    End Select
                    ' In this layout every action button is off and only Save and Cancel are on,
                    ' so the user has to finish the cycle before starting another. Each new-entry
                    ' case below ends with the same block.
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
                    Btn_Help_2_Save.Enabled = True
                    Btn_Help_2_Cancel.Enabled = True
                End If
                Exit Sub

            ' Each new-entry case stores the kind in cHelpModus and sets step 1. It then calls the
            ' setup, Open and Clear routines of that mode in this order, so clearing comes last.
            ' Unlike Edit, it leaves the tree enabled and copies nothing into cHelp_Var_*.
            Case "Btn_Help_2_Table"         'Array Modus 1
                cHelpModus = 1
                cHelpEditModus = 1
                ' Help_2_TableSelect is emptied only for the table kinds, mode 1 here and mode 4
                ' below, and this happens before their setup routines run.
                Help_2_TableSelect = ""
                Help_2_Modus_1()
                Help_2_Modus_1_Open()
                Help_2_Clear_Modus_1()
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
                Btn_Help_2_Save.Enabled = True
                Btn_Help_2_Cancel.Enabled = True
                Exit Sub

            Case "Btn_Help_2_Row"           'Array Modus 2
                ' A table row can only be started when Help_2_sTrv_Kennung is "T" or "A". Any
                ' other value shows message 977 and leaves cHelpModus, cHelpEditModus and every
                ' button as they were.
                If Help_2_sTrv_Kennung = "T" Or Help_2_sTrv_Kennung = "A" Then
                    cHelpModus = 2
                    cHelpEditModus = 1
                    Help_2_Modus_2()
                    Help_2_Modus_2_Open()
                    Help_2_Clear_Modus_2()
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
                    Btn_Help_2_Save.Enabled = True
                    Btn_Help_2_Cancel.Enabled = True
                Else
                    XpMsgInfo(ResString("977", Select_Language), "")
                End If
                Exit Sub

            ' Free-text entries (mode 3) have no check on Help_2_sTrv_Kennung, unlike modes 2 and
            ' 6, so they can be started whatever it holds.
            Case "Btn_Help_2_Text"          'Array Modus 3
                cHelpModus = 3
                cHelpEditModus = 1
                Help_2_Modus_3()
                Help_2_Modus_3_Open()
                Help_2_Clear_Modus_3()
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
                Btn_Help_2_Save.Enabled = True
                Btn_Help_2_Cancel.Enabled = True
                Exit Sub

            ' Mode 4 empties Help_2_TableSelect before setup, just as mode 1 does. When a new mode
            ' 4 entry is cancelled, the icon list is reset before its fields are cleared.
            Case "Btn_Help_2_TableOH"       'Array Modus 4
                cHelpModus = 4
                cHelpEditModus = 1
                Help_2_TableSelect = ""
                Help_2_Modus_4()
                Help_2_Modus_4_Open()
                Help_2_Clear_Modus_4()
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
                Btn_Help_2_Save.Enabled = True
                Btn_Help_2_Cancel.Enabled = True
                Exit Sub

            Case "Btn_Help_2_PicRow"        'Array Modus 6
                ' The icon row (mode 6) has the same check as the row button: it needs "T" or "A"
                ' in Help_2_sTrv_Kennung, otherwise message 977 is shown and nothing changes.
                If Help_2_sTrv_Kennung = "T" Or Help_2_sTrv_Kennung = "A" Then
                    cHelpModus = 6
                    cHelpEditModus = 1
                    Help_2_Modus_6()
                    Help_2_Modus_6_Open()
                    Help_2_Clear_Modus_6()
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
                    Btn_Help_2_Save.Enabled = True
                    Btn_Help_2_Cancel.Enabled = True
                Else
                    XpMsgInfo(ResString("977", Select_Language), "")
                End If
                Exit Sub

            ' Parameter, remark, example, screenshot and see-also entries (modes 11, 12, 10, 7 and
            ' 13) start the same way as mode 3. They have no tree check and do not reset
            ' Help_2_TableSelect.
            Case "Btn_Help_2_ParameterRow"    'Array Modus 11  Parameter
                cHelpModus = 11
                cHelpEditModus = 1
                Help_2_Modus_11()
                Help_2_Modus_11_Open()
                Help_2_Clear_Modus_11()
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
                Btn_Help_2_Save.Enabled = True
                Btn_Help_2_Cancel.Enabled = True
                Exit Sub

            Case "Btn_Help_2_RemarksRow"   'Array Modus 12  Bemerkungen
                cHelpModus = 12
                cHelpEditModus = 1
                Help_2_Modus_12()
                Help_2_Modus_12_Open()
                Help_2_Clear_Modus_12()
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
                Btn_Help_2_Save.Enabled = True
                Btn_Help_2_Cancel.Enabled = True
                Exit Sub

            Case "Btn_Help_2_ExampleRow"    'Array Modus 10  Beispiel
                cHelpModus = 10
                cHelpEditModus = 1
                Help_2_Modus_10()
                Help_2_Modus_10_Open()
                Help_2_Clear_Modus_10()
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
                Btn_Help_2_Save.Enabled = True
                Btn_Help_2_Cancel.Enabled = True
                Exit Sub

            Case "Btn_Help_2_ScreenShotOT"    'Array Modus 7    ScreenShot Objekt
                cHelpModus = 7
                cHelpEditModus = 1
                Help_2_Modus_7()
                Help_2_Modus_7_Open()
                Help_2_Clear_Modus_7()
                ' After clearing, left alignment is preselected for a new screenshot, so the form
                ' starts with Rb_Help_2_Pic_Left checked whatever the last entry used.
                Rb_Help_2_Pic_Left.Checked = True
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
                Btn_Help_2_Save.Enabled = True
                Btn_Help_2_Cancel.Enabled = True
                Exit Sub

            Case "Btn_Help_2_SeeAlsoRow"     'Array Modus 13  Siehe auch
                cHelpModus = 13
                cHelpEditModus = 1
                Help_2_Modus_13()
                Help_2_Modus_13_Open()
                Help_2_Clear_Modus_13()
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
                Btn_Help_2_Save.Enabled = True
                Btn_Help_2_Cancel.Enabled = True
                Exit Sub

            ' Save routes by kind and by step. New entries in modes 2 and 6 go through
            ' Help_2_Add_TableRow, and new entries in every other listed mode go through
            ' Help_2_Add_HGroup. Edits in any listed mode go through Help_2_EditSave. Each of
            ' these returns a Boolean; on True the panel of the mode is closed and the step is set
            ' back to 0.
            Case "Btn_Help_2_Save"          'Speichern der Eintragungen
                Select Case cHelpModus
                    Case 1                  'Titel und Unter Titel
                        Select Case cHelpEditModus
                            Case 1  'Neu Eintrag
                                ' A False result leaves the handler at once and skips the button
                                ' reset below. The panel stays open with Save and Cancel enabled
                                ' and the entered values kept, so the user can correct them and
                                ' save again or cancel.
                                If Help_2_Add_HGroup() = True Then
                                    Help_2_Modus_1_Close()
                                    cHelpEditModus = 0
                                Else
                                    Exit Sub
                                End If
                            Case 2  'Edit 
                                If Help_2_EditSave() = True Then
                                    Help_2_Modus_1_Close()
                                    cHelpEditModus = 0
                                Else
                                    Exit Sub
                                End If
                        End Select
                    Case 2                  'Row Menü in Table  > Anordnung ó Reihen
                        Select Case cHelpEditModus
                            Case 1  'Neu Eintrag
                                ' Table rows are added through Help_2_Add_TableRow instead of
                                ' Help_2_Add_HGroup, with the same True/False handling.
                                If Help_2_Add_TableRow() = True Then
                                    Help_2_Modus_2_Close()
                                    cHelpEditModus = 0
                                Else
                                    Exit Sub
                                End If
                            Case 2  'Edit
                                If Help_2_EditSave() = True Then
                                    Help_2_Modus_2_Close()
                                    cHelpEditModus = 0
                                Else
                                    Exit Sub
                                End If
                        End Select
                    Case 3                  'Reine Textbox als Tree Eintrag 
                        Select Case cHelpEditModus
                            Case 1  'Neu Eintrag
                                If Help_2_Add_HGroup() = True Then
                                    Help_2_Modus_3_Close()
                                    cHelpEditModus = 0
                                Else
                                    Exit Sub
                                End If
                            Case 2  'Edit
                                If Help_2_EditSave() = True Then
                                    Help_2_Modus_3_Close()
                                    cHelpEditModus = 0
                                Else
                                    Exit Sub
                                End If
                        End Select
                    Case 4                  'Table Reine Textbox 
                        Select Case cHelpEditModus
                            Case 1  'Neu Eintrag
                                If Help_2_Add_HGroup() = True Then
                                    Help_2_Modus_4_Close()
                                    cHelpEditModus = 0
                                Else
                                    Exit Sub
                                End If
                            Case 2  'Edit
                                If Help_2_EditSave() = True Then
                                    Help_2_Modus_4_Close()
                                    cHelpEditModus = 0
                                Else
                                    Exit Sub
                                End If
                        End Select
                    Case 6                  'Row Menü in Table Icon_Controls
                        Select Case cHelpEditModus
                            Case 1  'Neu Eintrag
                                If Help_2_Add_TableRow() = True Then
                                    Help_2_Modus_6_Close()
                                    cHelpEditModus = 0
                                Else
                                    Exit Sub
                                End If
                            Case 2  'Edit
                                If Help_2_EditSave() = True Then
                                    Help_2_Modus_6_Close()
                                    cHelpEditModus = 0
                                Else
                                    Exit Sub
                                End If
                        End Select
                    Case 11         'Parameter
                        Select Case cHelpEditModus
                            Case 1  'Neu Eintrag
                                If Help_2_Add_HGroup() = True Then
                                    Help_2_Modus_11_Close()
                                    cHelpEditModus = 0
                                Else
                                    Exit Sub
                                End If
                            Case 2  'Edit
                                If Help_2_EditSave() = True Then
                                    Help_2_Modus_11_Close()
                                    cHelpEditModus = 0
                                Else
                                    Exit Sub
                                End If
                        End Select
                    Case 12         'Remarks
                        Select Case cHelpEditModus
                            Case 1  'Neu Eintrag
                                If Help_2_Add_HGroup() = True Then
                                    Help_2_Modus_12_Close()
                                    cHelpEditModus = 0
                                Else
                                    Exit Sub
                                End If
                            Case 2  'Edit
                                If Help_2_EditSave() = True Then
                                    Help_2_Modus_12_Close()
                                    cHelpEditModus = 0
                                Else
                                    Exit Sub
                                End If
                        End Select
                    Case 10         'Example
                        Select Case cHelpEditModus
                            Case 1  'Neu Eintrag
                                If Help_2_Add_HGroup() = True Then
                                    Help_2_Modus_10_Close()
                                    cHelpEditModus = 0
                                Else
                                    Exit Sub
                                End If
                            Case 2  'Edit
                                If Help_2_EditSave() = True Then
                                    Help_2_Modus_10_Close()
                                    cHelpEditModus = 0
                                Else
                                    Exit Sub
                                End If
                        End Select
                    Case 7          'ScreenShot
                        Select Case cHelpEditModus
                            Case 1  'Neu Eintrag
                                If Help_2_Add_HGroup() = True Then
                                    Help_2_Modus_7_Close()
                                    cHelpEditModus = 0
                                Else
                                    Exit Sub
                                End If
                            Case 2  'Edit
                                If Help_2_EditSave() = True Then
                                    Help_2_Modus_7_Close()
                                    cHelpEditModus = 0
                                Else
                                    Exit Sub
                                End If
                        End Select
                    Case 13         'Siehe auch
                        Select Case cHelpEditModus
                            Case 1  'Neu Eintrag
                                If Help_2_Add_HGroup() = True Then
                                    Help_2_Modus_13_Close()
                                    cHelpEditModus = 0
                                Else
                                    Exit Sub
                                End If
                            Case 2  'Edit
                                If Help_2_EditSave() = True Then
                                    Help_2_Modus_13_Close()
                                    cHelpEditModus = 0
                                Else
                                    Exit Sub
                                End If
                        End Select
                End Select

                ' This point is reached only after the chosen save returned True, or when
                ' cHelpModus or cHelpEditModus matched none of the cases above. The copies in
                ' cHelp_Var_* are left in place here.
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
                Exit Sub

            ' Cancel undoes the open step. A new entry has its fields cleared, while an edit gets
            ' its copied values written back into the controls. The panel is then closed and the
            ' copy variables are reset through Help_2_VariClear. Unlike Save, no routine that
            ' stores data is called.
            Case "Btn_Help_2_Cancel"       'Abbrechen der Eintragungen
                Select Case cHelpModus
                    Case 1
                        Select Case cHelpEditModus
                            Case 1  'Neu Eintrag
                                Help_2_Clear_Modus_1()
                            Case 2  'Edit
                                ' The values go back in the order they were copied in the Edit
                                ' case: variable 1 to the first title box, variable 2 to the
                                ' second.
                                Tx_Help_2_Table_Titel_1.Text = cHelp_Var_1
                                Tx_Help_2_Table_Titel_2.Text = cHelp_Var_2
                        End Select
                        Help_2_Modus_1_Close()
                        Help_2_VariClear()
                    Case 2
                        Select Case cHelpEditModus
                            Case 1  'Neu Eintrag
                                Help_2_Clear_Modus_2()
                            Case 2  'Edit
                                Cb_Help_2_Table_Select.Text = cHelp_Var_1
                                Tx_Help_2_Table_Row.Text = cHelp_Var_2
                                Tx_Help_2_Text.Text = cHelp_Var_3
                        End Select
                        Help_2_Modus_2_Close()
                        Help_2_VariClear()
                    Case 3
                        Select Case cHelpEditModus
                            Case 1  'Neu Eintrag
                                Help_2_Clear_Modus_3()
                            Case 2  'Edit
                                Tx_Help_2_Text_Titel.Text = cHelp_Var_1
                                Tx_Help_2_Text.Text = cHelp_Var_2
                        End Select
                        Help_2_Modus_3_Close()
                        Help_2_VariClear()
                    Case 4
                        Select Case cHelpEditModus
                            Case 1  'Neu Eintrag
                                ' Setting SelectedIndex to 0 needs at least one item in
                                ' Cb_Help_2_Icon_Select; the layout of the mode has put "None
                                ' Icon" there.
                                Cb_Help_2_Icon_Select.SelectedIndex = 0
                                Help_2_Clear_Modus_4()
                            Case 2  'Edit
                                Tx_Help_2_Link_Text.Text = cHelp_Var_1
                                Tx_Help_2_Link.Text = cHelp_Var_2
                                Tx_Help_2_Text.Text = cHelp_Var_3
                        End Select
                        Help_2_Modus_4_Close()
                        Help_2_VariClear()

                    Case 6
                        Select Case cHelpEditModus
                            Case 1  'Neu Eintrag
                                ' As in mode 4, the icon list is set back to its first item before
                                ' the other fields are cleared.
                                Cb_Help_2_Icon_Select.SelectedIndex = 0
                                Help_2_Clear_Modus_6()
                            Case 2  'Edit
                                ' Mode 6 writes back five values, including the label text,
                                ' matching the five copied in the Edit case.
                                Lbl_Help_2_Table_Select.Text = cHelp_Var_1
                                Cb_Help_2_Icon_Select.Text = cHelp_Var_2
                                Tx_Help_2_Link_Text.Text = cHelp_Var_3
                                Tx_Help_2_Link.Text = cHelp_Var_4
                                Tx_Help_2_Text.Text = cHelp_Var_5
                        End Select
                        Help_2_Modus_6_Close()
                        Help_2_VariClear()
                    ' Mode 11 writes back three values in the order they were copied: title, short
                    ' description and text.
                    Case 11        'Parameter
                        Select Case cHelpEditModus
                            Case 1  'Neu Eintrag
                                Help_2_Clear_Modus_11()
                            Case 2  'Edit
                                Tx_Help_2_Row_Titel.Text = cHelp_Var_1
                                Tx_Help_2_Row_KurzBeschr.Text = cHelp_Var_2
                                Tx_Help_2_Text.Text = cHelp_Var_3
                        End Select
                        Help_2_Modus_11_Close()
                        Help_2_VariClear()
                    Case 12        'Remarks
                        Select Case cHelpEditModus
                            Case 1  'Neu Eintrag
                                Help_2_Clear_Modus_12()
                            Case 2  'Edit
                                Tx_Help_2_Row_Titel.Text = cHelp_Var_1
                                Tx_Help_2_Text.Text = cHelp_Var_2
                        End Select
                        Help_2_Modus_12_Close()
                        Help_2_VariClear()
                    Case 10        'Example
                        Select Case cHelpEditModus
                            Case 1  'Neu Eintrag
                                Help_2_Clear_Modus_10()
                            Case 2  'Edit
                                ' A copied value of "Yes" checks Rb_Help_2_Border_Ja and unchecks
                                ' Rb_Help_2_Border_Nein, while "No" or any other string does the
                                ' reverse. Both radios are set explicitly.
                                If cHelp_Var_1 = "Yes" Then
                                    Rb_Help_2_Border_Ja.Checked = True
                                    Rb_Help_2_Border_Nein.Checked = False
                                Else
                                    Rb_Help_2_Border_Ja.Checked = False
                                    Rb_Help_2_Border_Nein.Checked = True
                                End If
                                Tx_Help_2_Row_Titel.Text = cHelp_Var_2
                                Tx_Help_2_Text.Text = cHelp_Var_3
                        End Select
                        Help_2_Modus_10_Close()
                        Help_2_VariClear()
                    Case 7          'Screenshot
                        Select Case cHelpEditModus
                            Case 1  'Neu Eintrag
                                Help_2_Clear_Modus_7()
                            Case 2  'Edit
                                Tx_Help_2_Row_Titel.Text = cHelp_Var_1
                                Tx_Help_2_Text.Text = cHelp_Var_2
                                ' The Tag is restored first, so it holds the file name again even
                                ' when no image is reloaded.
                                Pic_Help_2_ScreenShot.Tag = Trim(cHelp_Var_3)
                                ' When the name is not blank, the image is reloaded from
                                ' ProjectPfadSidePic joined directly to the trimmed name. For
                                ' example, a copied value of " shot.png " gives ProjectPfadSidePic
                                ' & "shot.png". No separator is added, so any separator must
                                ' already be part of ProjectPfadSidePic. A blank name leaves the
                                ' picture box as it is.
                                If Trim(cHelp_Var_3) <> "" Then
                                    Dim filename As String
                                    filename = ProjectPfadSidePic & Trim(cHelp_Var_3)
                                    ViewPicture(Me.Pic_Help_2_ScreenShot, filename, 100)
                                End If
                                ' Alignment is written back the same way as the border flag: "Yes"
                                ' checks Rb_Help_2_Pic_Left, and anything else checks
                                ' Rb_Help_2_Pic_Center.
                                If cHelp_Var_4 = "Yes" Then
                                    Rb_Help_2_Pic_Left.Checked = True
                                    Rb_Help_2_Pic_Center.Checked = False
                                Else
                                    Rb_Help_2_Pic_Left.Checked = False
                                    Rb_Help_2_Pic_Center.Checked = True
                                End If
                        End Select
                        Help_2_Modus_7_Close()
                        Help_2_VariClear()
                    Case 13         'Siehe auch
                        Select Case cHelpEditModus
                            Case 1  'Neu Eintrag
                                Help_2_Clear_Modus_13()
                            Case 2  'Edit
                                Tx_Help_2_Row_Titel.Text = cHelp_Var_1
                                Tx_Help_2_Text.Text = cHelp_Var_2
                        End Select
                        Help_2_Modus_13_Close()
                        Help_2_VariClear()
                End Select
                ' Cancel always returns to step 0 and to the layout with every action on, even
                ' when cHelpModus matched none of the cases above.
                cHelpEditModus = 0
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
                ' The tree, which Edit disabled, is enabled again here.
                Trv_Help_2.Enabled = True
                TB_Help_2.Focus()
                Exit Sub

        End Select
        ' Only a Tools value that matches no Case reaches this line, since every Case ends with
        ' its own Exit Sub. It keeps normal flow out of the error_ block below.
        Exit Sub
error_:
        XpMsgInfo(ResString("1055", Select_Language), "")
    End Sub

End Class
