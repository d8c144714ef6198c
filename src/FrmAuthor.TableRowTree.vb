' Shows, deletes and renumbers the entries of the help tree Trv_Help_2, whose node texts have the
' layout "K.TT.EE " followed by fields separated by " | ", where K is a kind letter, TT a
' two-digit table number and EE a two-digit entry number. Selecting a node decodes the kind letter
' into cHelpModus, calls the matching Help_2_Modus_ routine and copies the fields into the form's
' controls. Deleting asks for confirmation, removes the selected node and then calls Help_2_NewNo,
' which renumbers the first two tree levels by position, rebuilds each node's Tag and refills
' Cb_Help_2_Table_Select with the top-level IDs. The form-level values cHelpModus,
' Help_2_sTrv_Kennung and Help_2_TableSelect are written here for other code of the form to read.
Option Strict Off
Option Explicit On
Partial Public Class FrmAuthor
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Fills the edit controls from the selected node by cutting its text at fixed positions and at
    ''' the "|" characters. Each case needs at least one "|" in the text; without one, only
    ''' cHelpModus is changed and no control is filled.
    ''' </summary>
    Private Sub Trv_Help_2_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles Trv_Help_2.AfterSelect
        ' Any runtime error, such as a negative length passed to Mid when a "|" sits before
        ' position 10, jumps to the empty handler, so controls filled before the error keep their
        ' new values and the rest keep their old ones.
        On Error GoTo Err_Trv_Help_2_AfterSelect
        ' With cHelpEditModus other than 0, a selection leaves every control unchanged.
        If cHelpEditModus = 0 Then
            Dim vCountNodes As Integer
            ' GetNodeCount(True) also counts nested nodes; a count of 0 means the tree is empty
            ' and there is no node to read.
            vCountNodes = Trv_Help_2.GetNodeCount(True)
            If vCountNodes > 0 Then
                Dim sTrventry As TreeNode
                Dim Switch_Value As String

                Dim vwork_1, vwork_2, vwork_3, vwork_4 As String
                Dim vZeichen As String
                Dim wZeichenAnz As Integer
                Dim vLaenge As Integer
                Dim vBuf_1 As String ' Tabellen-Titel
                Dim vBuf_2 As String
                Dim vBuf_3 As String
                Dim vBuf_4 As String

                Dim vCount As Integer
                Dim vBuf_7 As String
                Dim vBuf_8 As String
                Dim vBuf_9 As String
                Dim vPicFile As String

                Dim vBuf_Int_Loop As Integer
                ' Separator for the fields in the visible node text; Help_2_NewNo uses a different
                ' character for the Tag.
                vZeichen = "|" ' Vertikaler Strich

                sTrventry = Trv_Help_2.SelectedNode
                Switch_Value = sTrventry.Text

                Dim sValue As String

                sValue = Mid(Switch_Value, 1, 1)
                ' Set before the blank-text check, so a blank text still leaves
                ' Help_2_sTrv_Kennung as an empty string.
                Help_2_sTrv_Kennung = Trim(sValue)
                If Len(Trim(Switch_Value)) = 0 Then
                    Exit Sub
                End If

                ' Kind letter to mode: T=1, R=2, B=3, A=4, I=6, C=7, X=10, P=11, M=12, L=13. Any
                ' other letter sets no mode and fills nothing.
                Select Case sValue
                    Case "T"
                        cHelpModus = 1 ' Tabellen-Titel
                        ' The ID "K.TT.EE" takes characters 1 to 7 and character 8 is a space, so
                        ' the first field always starts at position 9.
                        vCount = InStr(Switch_Value, vZeichen, CompareMethod.Text)
                        If vCount > 0 Then
                            ' For "T.03.00 Title | Text", the "|" is at 15, so the length is 15 -
                            ' 10 = 5 and the title is "Title", without the space before the
                            ' separator.
                            vBuf_1 = Mid(Switch_Value, 9, vCount - 10) ' Tabellen-Titel
                            ' The seven-character table ID, such as "T.03.00", is the same form
                            ' that Help_2_NewNo puts into Cb_Help_2_Table_Select.
                            Help_2_TableSelect = Mid(Switch_Value, 1, 7)
                            vLaenge = Len(Switch_Value)
                            wZeichenAnz = vLaenge
                            wZeichenAnz = wZeichenAnz - vCount
                            ' Starts two characters after the "|" to skip "| ". The length (text
                            ' length minus separator position) is at least what remains, and Mid
                            ' clips it at the end of the text, so in the example the result is
                            ' "Text".
                            vBuf_8 = Mid(Switch_Value, vCount + 2, wZeichenAnz)
                            ' Called before the controls are written, so the field values set
                            ' below are the ones left showing.
                            Call Help_2_Modus_1()
                            ' Each control is enabled only while its text is set and is disabled
                            ' again afterwards, so the selected entry is shown in controls that
                            ' cannot be edited.
                            Tx_Help_2_Table_Titel_1.Enabled = True
                            Tx_Help_2_Table_Titel_1.Text = vBuf_1
                            Tx_Help_2_Table_Titel_1.Enabled = False
                            Tx_Help_2_Table_Titel_2.Enabled = True
                            Tx_Help_2_Table_Titel_2.Text = vBuf_8
                            Tx_Help_2_Table_Titel_2.Enabled = False
                        End If
                    Case "R"
                        cHelpModus = 2 ' Tabellen-Zeile
                        vCount = InStr(Switch_Value, vZeichen, CompareMethod.Text)
                        If vCount > 0 Then
                            ' Row entries use the same two-field layout as table titles: the label
                            ' before the "|" and the text after it.
                            vBuf_7 = Mid(Switch_Value, 9, vCount - 10)
                            vLaenge = Len(Switch_Value)
                            wZeichenAnz = vLaenge
                            wZeichenAnz = wZeichenAnz - vCount
                            vBuf_8 = Mid(Switch_Value, vCount + 2, wZeichenAnz)
                            Call Help_2_Modus_2()
                            Tx_Help_2_Table_Row.Enabled = True
                            Tx_Help_2_Table_Row.Text = vBuf_7
                            Tx_Help_2_Table_Row.Enabled = False
                            Tx_Help_2_Text.Enabled = True
                            Tx_Help_2_Text.Text = vBuf_8
                            Tx_Help_2_Text.Enabled = False
                            Cb_Help_2_Table_Select.Enabled = True
                            ' The ID of the table node the row sits under.
                            If Not sTrventry.Parent Is Nothing Then Help_2_TableSelect = Mid(sTrventry.Parent.Text, 1, 7)
                            ' When the row has no parent node, Help_2_TableSelect keeps the value
                            ' it had from an earlier selection.
                            Cb_Help_2_Table_Select.Text = Help_2_TableSelect
                            Cb_Help_2_Table_Select.Enabled = False
                        End If
                    Case "B"
                        cHelpModus = 3 ' Text
                        vCount = InStr(Switch_Value, vZeichen, CompareMethod.Text)
                        If vCount > 0 Then
                            ' Text entries carry a title before the "|" and the body after it, cut
                            ' the same way as in the table-title case.
                            vBuf_9 = Mid(Switch_Value, 9, vCount - 10)
                            vLaenge = Len(Switch_Value)
                            wZeichenAnz = vLaenge
                            wZeichenAnz = wZeichenAnz - vCount
                            vBuf_8 = Mid(Switch_Value, vCount + 2, wZeichenAnz)
                            Call Help_2_Modus_3()
                            Tx_Help_2_Text_Titel.Enabled = True
                            Tx_Help_2_Text_Titel.Text = vBuf_9
                            Tx_Help_2_Text_Titel.Enabled = False
                            Tx_Help_2_Text.Enabled = True
                            Tx_Help_2_Text.Text = vBuf_8
                            Tx_Help_2_Text.Enabled = False
                        End If
                    Case "A"
                        cHelpModus = 4
                        vCount = InStr(Switch_Value, vZeichen, CompareMethod.Text)

                        If vCount > 0 Then
                            ' Four fields in order: icon name, link text, link target and body
                            ' text.
                            Call Help_2_Modus_4()
                            ' An entry of this kind uses its own ID as Help_2_TableSelect, not the
                            ' ID of a parent node.
                            Help_2_TableSelect = Mid(Switch_Value, 1, 7)
                            vBuf_Int_Loop = 9
                            wZeichenAnz = InStr(Switch_Value, vZeichen, CompareMethod.Text)
                            ' The length 'position of "|" minus 9' includes the space before the
                            ' separator, which is why the icon name is trimmed before use.
                            wZeichenAnz = wZeichenAnz - 9
                            vwork_3 = Mid$(Switch_Value, vBuf_Int_Loop, wZeichenAnz)
                            If Trim(vwork_3) = "" Then
                                ' A blank icon field first selects the combo's first entry, before
                                ' its text is set.
                                Cb_Help_2_Icon_Select.SelectedIndex = 0
                            End If
                            Cb_Help_2_Icon_Select.Text = Trim(vwork_3)
                            vCount = vBuf_Int_Loop
                            ' Each later field is found the same way: the next "|" at or after the
                            ' previous field start, plus 2, gives the new start, and the following
                            ' "|" ends it. For "A.01.02 icon | link text | 5 | body" this yields
                            ' "link text " from 16 to 25, then "5 " from 28, then "body" from 32.
                            vBuf_Int_Loop = InStr(vCount, Switch_Value, vZeichen, CompareMethod.Text)
                            vBuf_Int_Loop = vBuf_Int_Loop + 2
                            wZeichenAnz = InStr(vBuf_Int_Loop, Switch_Value, vZeichen, CompareMethod.Text)
                            wZeichenAnz = wZeichenAnz - vBuf_Int_Loop
                            vwork_2 = Mid$(Switch_Value, vBuf_Int_Loop, wZeichenAnz)
                            Tx_Help_2_Link_Text.Text = vwork_2
                            vCount = vBuf_Int_Loop
                            vBuf_Int_Loop = InStr(vCount, Switch_Value, vZeichen, CompareMethod.Text)
                            vBuf_Int_Loop = vBuf_Int_Loop + 2
                            wZeichenAnz = InStr(vBuf_Int_Loop, Switch_Value, vZeichen, CompareMethod.Text)
                            wZeichenAnz = wZeichenAnz - vBuf_Int_Loop
                            vwork_1 = Mid$(Switch_Value, vBuf_Int_Loop, wZeichenAnz)
                            ' A link field of "0" (after trimming) is shown as an empty link.
                            If Trim(vwork_1) = "0" Then
                                vwork_1 = ""
                            End If
                            Tx_Help_2_Link.Text = vwork_1

                            vCount = vBuf_Int_Loop
                            vBuf_Int_Loop = InStr(vCount, Switch_Value, vZeichen, CompareMethod.Text)
                            vBuf_Int_Loop = vBuf_Int_Loop + 2
                            wZeichenAnz = InStr(vBuf_Int_Loop, Switch_Value, vZeichen, CompareMethod.Text)
                            wZeichenAnz = wZeichenAnz - vBuf_Int_Loop
                            ' The last field runs to the end of the text; the length computed just
                            ' above is not passed to Mid.
                            vwork_4 = Mid$(Switch_Value, vBuf_Int_Loop)
                            Tx_Help_2_Text.Text = vwork_4
                        End If
                    Case "I"
                        cHelpModus = 6 ' Tabellen-Zeile
                        vCount = InStr(Switch_Value, vZeichen, CompareMethod.Text)
                        If vCount > 0 Then
                            ' Same four fields as the "A" case, but the table ID comes from the
                            ' parent node rather than from this entry.
                            Call Help_2_Modus_6()
                            Cb_Help_2_Table_Select.Enabled = True
                            If Not sTrventry.Parent Is Nothing Then Help_2_TableSelect = Mid(sTrventry.Parent.Text, 1, 7)
                            Cb_Help_2_Table_Select.Text = Help_2_TableSelect
                            Cb_Help_2_Table_Select.Enabled = False
                            vBuf_Int_Loop = 9
                            wZeichenAnz = InStr(Switch_Value, vZeichen, CompareMethod.Text)
                            wZeichenAnz = wZeichenAnz - 9
                            vwork_3 = Mid$(Switch_Value, vBuf_Int_Loop, wZeichenAnz)
                            If Trim(vwork_3) = "" Then
                                Cb_Help_2_Icon_Select.SelectedIndex = 0
                            End If
                            Cb_Help_2_Icon_Select.Text = Trim(vwork_3)
                            vCount = vBuf_Int_Loop
                            vBuf_Int_Loop = InStr(vCount, Switch_Value, vZeichen, CompareMethod.Text)
                            vBuf_Int_Loop = vBuf_Int_Loop + 2
                            wZeichenAnz = InStr(vBuf_Int_Loop, Switch_Value, vZeichen, CompareMethod.Text)
                            wZeichenAnz = wZeichenAnz - vBuf_Int_Loop
                            vwork_2 = Mid$(Switch_Value, vBuf_Int_Loop, wZeichenAnz)
                            Tx_Help_2_Link_Text.Text = vwork_2
                            vCount = vBuf_Int_Loop
                            vBuf_Int_Loop = InStr(vCount, Switch_Value, vZeichen, CompareMethod.Text)
                            vBuf_Int_Loop = vBuf_Int_Loop + 2
                            wZeichenAnz = InStr(vBuf_Int_Loop, Switch_Value, vZeichen, CompareMethod.Text)
                            wZeichenAnz = wZeichenAnz - vBuf_Int_Loop
                            vwork_1 = Mid$(Switch_Value, vBuf_Int_Loop, wZeichenAnz)
                            If Trim(vwork_1) = "0" Then
                                vwork_1 = ""
                            End If
                            Tx_Help_2_Link.Text = vwork_1
                            vCount = vBuf_Int_Loop
                            vBuf_Int_Loop = InStr(vCount, Switch_Value, vZeichen, CompareMethod.Text)
                            vBuf_Int_Loop = vBuf_Int_Loop + 2
                            wZeichenAnz = InStr(vBuf_Int_Loop, Switch_Value, vZeichen, CompareMethod.Text)
                            wZeichenAnz = wZeichenAnz - vBuf_Int_Loop
                            vwork_4 = Mid$(Switch_Value, vBuf_Int_Loop)
                            Tx_Help_2_Text.Text = vwork_4
                        End If

                    Case "P" ' Image
                        cHelpModus = 11
                        vCount = InStr(Switch_Value, vZeichen, CompareMethod.Text)
                        If vCount > 0 Then
                            ' Three fields: row title, short description and body text. The title
                            ' keeps the trailing space before its separator because it is not
                            ' trimmed.
                            Call Help_2_Modus_11()
                            vBuf_Int_Loop = 9
                            wZeichenAnz = InStr(Switch_Value, vZeichen, CompareMethod.Text)
                            wZeichenAnz = wZeichenAnz - 9
                            vBuf_1 = Mid(Switch_Value, vBuf_Int_Loop, wZeichenAnz)
                            Tx_Help_2_Row_Titel.Text = vBuf_1
                            vCount = vBuf_Int_Loop
                            vBuf_Int_Loop = InStr(vCount, Switch_Value, vZeichen, CompareMethod.Text)
                            vBuf_Int_Loop = vBuf_Int_Loop + 2
                            wZeichenAnz = InStr(vBuf_Int_Loop, Switch_Value, vZeichen, CompareMethod.Text)
                            wZeichenAnz = wZeichenAnz - vBuf_Int_Loop
                            vBuf_2 = Mid(Switch_Value, vBuf_Int_Loop, wZeichenAnz)
                            Tx_Help_2_Row_KurzBeschr.Text = vBuf_2
                            vCount = vBuf_Int_Loop
                            vBuf_Int_Loop = InStr(vCount, Switch_Value, vZeichen, CompareMethod.Text)
                            vBuf_Int_Loop = vBuf_Int_Loop + 2
                            wZeichenAnz = InStr(vBuf_Int_Loop, Switch_Value, vZeichen, CompareMethod.Text)
                            wZeichenAnz = wZeichenAnz - vBuf_Int_Loop
                            vBuf_3 = Mid(Switch_Value, vBuf_Int_Loop)
                            Tx_Help_2_Text.Text = vBuf_3
                        End If

                    Case "M" ' Menü
                        cHelpModus = 12
                        vCount = InStr(Switch_Value, vZeichen, CompareMethod.Text)
                        If vCount > 0 Then
                            ' Two fields: the title before the first "|" and everything after it
                            ' as the body text.
                            Call Help_2_Modus_12()
                            vBuf_Int_Loop = 9
                            wZeichenAnz = InStr(Switch_Value, vZeichen, CompareMethod.Text)
                            wZeichenAnz = wZeichenAnz - 9
                            vBuf_1 = Mid(Switch_Value, vBuf_Int_Loop, wZeichenAnz)
                            Tx_Help_2_Row_Titel.Text = vBuf_1
                            vCount = vBuf_Int_Loop
                            vBuf_Int_Loop = InStr(vCount, Switch_Value, vZeichen, CompareMethod.Text)
                            vBuf_Int_Loop = vBuf_Int_Loop + 2
                            wZeichenAnz = InStr(vBuf_Int_Loop, Switch_Value, vZeichen, CompareMethod.Text)
                            wZeichenAnz = wZeichenAnz - vBuf_Int_Loop
                            vBuf_2 = Mid(Switch_Value, vBuf_Int_Loop)
                            Tx_Help_2_Text.Text = vBuf_2
                        End If

                    Case "X"
                        cHelpModus = 10
                        vCount = InStr(Switch_Value, vZeichen, CompareMethod.Text)
                        If vCount > 0 Then
                            ' Three fields: a border flag, the row title and the body text.
                            Call Help_2_Modus_10()
                            vBuf_Int_Loop = 9
                            wZeichenAnz = InStr(Switch_Value, vZeichen, CompareMethod.Text)
                            wZeichenAnz = wZeichenAnz - 9
                            vBuf_1 = Mid(Switch_Value, vBuf_Int_Loop, wZeichenAnz)
                            ' Only the exact word "Yes" after trimming selects the border option;
                            ' any other value, blank included, selects "no border".
                            If Trim(vBuf_1) = "Yes" Then
                                Rb_Help_2_Border_Ja.Checked = True
                                Rb_Help_2_Border_Nein.Checked = False
                            Else
                                Rb_Help_2_Border_Nein.Checked = True
                                Rb_Help_2_Border_Ja.Checked = False
                            End If
                            vCount = vBuf_Int_Loop
                            vBuf_Int_Loop = InStr(vCount, Switch_Value, vZeichen, CompareMethod.Text)
                            vBuf_Int_Loop = vBuf_Int_Loop + 2
                            wZeichenAnz = InStr(vBuf_Int_Loop, Switch_Value, vZeichen, CompareMethod.Text)
                            wZeichenAnz = wZeichenAnz - vBuf_Int_Loop
                            vBuf_2 = Mid(Switch_Value, vBuf_Int_Loop, wZeichenAnz)
                            Tx_Help_2_Row_Titel.Text = vBuf_2
                            vCount = vBuf_Int_Loop
                            vBuf_Int_Loop = InStr(vCount, Switch_Value, vZeichen, CompareMethod.Text)
                            vBuf_Int_Loop = vBuf_Int_Loop + 2
                            wZeichenAnz = InStr(vBuf_Int_Loop, Switch_Value, vZeichen, CompareMethod.Text)
                            wZeichenAnz = wZeichenAnz - vBuf_Int_Loop
                            vBuf_3 = Mid(Switch_Value, vBuf_Int_Loop)
                            Tx_Help_2_Text.Text = vBuf_3
                        End If

                    Case "C" ' Tabellen-Zelle
                        cHelpModus = 7
                        vCount = InStr(Switch_Value, vZeichen, CompareMethod.Text)
                        If vCount > 0 Then
                            ' Five fields: row title, body text, picture file name, and an
                            ' alignment flag as the last field.
                            Call Help_2_Modus_7()
                            vBuf_Int_Loop = 9
                            wZeichenAnz = InStr(Switch_Value, vZeichen, CompareMethod.Text)
                            wZeichenAnz = wZeichenAnz - 9
                            vBuf_2 = Mid(Switch_Value, vBuf_Int_Loop, wZeichenAnz)
                            Tx_Help_2_Row_Titel.Text = vBuf_2
                            vCount = vBuf_Int_Loop
                            vBuf_Int_Loop = InStr(vCount, Switch_Value, vZeichen, CompareMethod.Text)
                            vBuf_Int_Loop = vBuf_Int_Loop + 2
                            wZeichenAnz = InStr(vBuf_Int_Loop, Switch_Value, vZeichen, CompareMethod.Text)
                            wZeichenAnz = wZeichenAnz - vBuf_Int_Loop
                            vBuf_3 = Mid(Switch_Value, vBuf_Int_Loop, wZeichenAnz)
                            Tx_Help_2_Text.Text = vBuf_3
                            vCount = vBuf_Int_Loop
                            vBuf_Int_Loop = InStr(vCount, Switch_Value, vZeichen, CompareMethod.Text)
                            vBuf_Int_Loop = vBuf_Int_Loop + 2
                            wZeichenAnz = InStr(vBuf_Int_Loop, Switch_Value, vZeichen, CompareMethod.Text)
                            wZeichenAnz = wZeichenAnz - vBuf_Int_Loop
                            vBuf_4 = Mid(Switch_Value, vBuf_Int_Loop, wZeichenAnz)
                            ' A blank picture field skips loading, so the picture box is not
                            ' changed by this selection.
                            If Trim(vBuf_4) <> "" Then
                                ' The full path is the project's side-picture folder followed by
                                ' the trimmed name, while the Tag of the picture box holds only
                                ' the bare name.
                                vPicFile = main.ProjectPfadSidePic & Trim(vBuf_4)
                                Pic_Help_2_ScreenShot.Tag = Trim(vBuf_4)
                                ViewPicture(Pic_Help_2_ScreenShot, vPicFile, 100)
                            End If
                            vCount = vBuf_Int_Loop
                            vBuf_Int_Loop = InStr(vCount, Switch_Value, vZeichen, CompareMethod.Text)
                            vBuf_Int_Loop = vBuf_Int_Loop + 2
                            wZeichenAnz = InStr(vBuf_Int_Loop, Switch_Value, vZeichen, CompareMethod.Text)
                            wZeichenAnz = wZeichenAnz - vBuf_Int_Loop
                            vBuf_7 = Mid(Switch_Value, vBuf_Int_Loop)
                            Rb_Help_2_Pic_Left.Enabled = True
                            Rb_Help_2_Pic_Center.Enabled = True
                            ' "Yes" selects left alignment; any other value selects centred.
                            If Trim(vBuf_7) = "Yes" Then
                                Rb_Help_2_Pic_Left.Checked = True
                                Rb_Help_2_Pic_Center.Checked = False
                            Else
                                Rb_Help_2_Pic_Left.Checked = False
                                Rb_Help_2_Pic_Center.Checked = True
                            End If
                            Rb_Help_2_Pic_Left.Enabled = False
                            Rb_Help_2_Pic_Center.Enabled = False
                        End If

                    Case "L" ' Link
                        cHelpModus = 13

                        vCount = InStr(Switch_Value, vZeichen, CompareMethod.Text)
                        If vCount > 0 Then
                            ' Two fields: the title before the first "|" and the rest of the text
                            ' as the body.
                            Call Help_2_Modus_13()
                            vBuf_Int_Loop = 9
                            wZeichenAnz = InStr(Switch_Value, vZeichen, CompareMethod.Text)
                            wZeichenAnz = wZeichenAnz - 9
                            vBuf_1 = Mid(Switch_Value, vBuf_Int_Loop, wZeichenAnz)
                            Tx_Help_2_Row_Titel.Text = vBuf_1
                            vCount = vBuf_Int_Loop
                            vBuf_Int_Loop = InStr(vCount, Switch_Value, vZeichen, CompareMethod.Text)
                            vBuf_Int_Loop = vBuf_Int_Loop + 2
                            wZeichenAnz = InStr(vBuf_Int_Loop, Switch_Value, vZeichen, CompareMethod.Text)
                            wZeichenAnz = wZeichenAnz - vBuf_Int_Loop
                            vBuf_3 = Mid(Switch_Value, vBuf_Int_Loop)
                            Tx_Help_2_Text.Text = vBuf_3
                        End If

                End Select

            End If
        End If
        ' Keeps the normal path from running into the error label.
        Exit Sub

' The handler is empty, so errors end the procedure without a message.
Err_Trv_Help_2_AfterSelect:

    End Sub



    ''' <summary>
    ''' Resets the six shared cHelp_Var_ strings to empty text.
    ''' </summary>
    Private Sub Help_2_VariClear()

        cHelp_Var_1 = ""
        cHelp_Var_2 = ""
        cHelp_Var_3 = ""
        cHelp_Var_4 = ""
        cHelp_Var_5 = ""
        cHelp_Var_6 = ""

    End Sub

    ''' <summary>
    ''' Removes the selected node after a yes/no prompt and then renumbers the whole tree, so the
    ''' remaining IDs have no gaps.
    ''' </summary>
    Private Sub Help_2_Del_Item()
        Dim vCountNodes As Integer
        On Error GoTo Err_Help_2_Del_Item

        vCountNodes = Trv_Help_2.GetNodeCount(True)

        If vCountNodes > 0 Then
            ' The prompt text is resource string 9589 in the current main.Select_Language; the
            ' answer is returned through main.AntYesNo, not as a result of the call.
            Call Funktionen.XpMsgYesNo(Funktionen.ResString("9589", main.Select_Language), "")
            ' An answer of 1 counts as yes; any other value leaves the tree unchanged.
            If main.AntYesNo = 1 Then
                ' vZEdit is set to True before the node is removed.
                vZEdit = True
                Dim sTrventry As TreeNode
                sTrventry = Trv_Help_2.SelectedNode
                ' TreeNode.Remove takes the node's child nodes with it.
                sTrventry.Remove()
                Trv_Help_2.Refresh()
                ' Must run after the removal, so the numbers are rebuilt from the positions that
                ' remain.
                Help_2_NewNo()
                Trv_Help_2.Refresh()
            End If
        End If

        ' The focus is set whether or not anything was deleted.
        Trv_Help_2.Focus()
        Exit Sub
Err_Help_2_Del_Item:

    End Sub


    ''' <summary>
    ''' Rewrites each node's ID from its position: top-level node n gets "K.nn.00", and child m of
    ''' that node gets "K.nn.mm" with the parent's number. It also rebuilds each Tag with the
    ''' separator and refills the table combo.
    ''' </summary>
    Private Sub Help_2_NewNo()
        Dim w_1, w_2 As Integer
        Dim s_kennung_1, s_kennung_2, s_punkt_1, s_punkt_2, s_kennung_save_2, kennung As String
        Dim vZeichen As String
        Dim vCountAll As Integer
        Dim vBuf_8 As String
        Dim vBuf_Int_9 As Integer
        On Error GoTo Err_Help_2_NewNo

        ' Tag separator; it replaces both the space after the ID and each " | " in the stored
        ' form.
        vZeichen = Chr(149)
        ' GetNodeCount(False) counts only the top-level nodes, and the loop below handles only
        ' them and their direct children, so deeper nodes keep their text.
        vCountAll = Trv_Help_2.GetNodeCount(False)

        Cb_Help_2_Table_Select.Enabled = True
        ' The combo is cleared and refilled in the loop, so it lists exactly the current top-level
        ' IDs in tree order.
        Cb_Help_2_Table_Select.Items.Clear()


        For w_1 = 0 To vCountAll - 1

            s_punkt_1 = Mid(Trv_Help_2.Nodes.Item(w_1).Text, 1, 1) & "."
            vBuf_Int_9 = Len(Trv_Help_2.Nodes.Item(w_1).Text)
            ' Takes everything after the eight-character "K.TT.EE " prefix. The text must be at
            ' least eight characters long, or Mid gets a negative length and the error ends the
            ' renumbering.
            vBuf_8 = Mid(Trv_Help_2.Nodes.Item(w_1).Text, 9, vBuf_Int_9 - 8)
            ' Assigning the Integer to a String (allowed with Option Strict Off) makes Len give
            ' the number of digits, and that count picks the Case below.
            s_kennung_2 = w_1 + 1

            ' The length of the new number picks the padding: 1 to 9 take Case 1, 10 to 99 take
            ' Case 2. For index 2 the number is "03", so "T.05.00 Title | Text" becomes
            ' "T.03.00 Title | Text".
            Select Case Len(s_kennung_2)
                Case 1
                    s_kennung_1 = "0" & Trim(Str(w_1 + 1))
                    s_kennung_2 = s_punkt_1 & s_kennung_1 & ".00" & " " & vBuf_8
                    ' The Tag has the same form as the display text, with the separator in place
                    ' of the space after the ID.
                    s_kennung_save_2 = s_punkt_1 & s_kennung_1 & ".00" & vZeichen & vBuf_8
                Case 2
                    s_kennung_1 = Trim(Str(w_1 + 1))
                    s_kennung_2 = s_punkt_1 & s_kennung_1 & ".00" & " " & vBuf_8
                    s_kennung_save_2 = s_punkt_1 & s_kennung_1 & ".00" & vZeichen & vBuf_8

            End Select

            Trv_Help_2.Nodes.Item(w_1).Text = s_kennung_2
            ' "T.03.00" & sep & "Title | Text" becomes "T.03.00" & sep & "Title" & sep & "Text",
            ' so every field boundary in the Tag uses the one separator.
            Dim work As String = Replace(s_kennung_save_2, " | ", vZeichen)
            Trv_Help_2.Nodes.Item(w_1).Tag = work
            ' Adds only the seven-character ID, which the AfterSelect handler compares against the
            ' first seven characters of a node's text.
            Cb_Help_2_Table_Select.Items.Add(s_punkt_1 & s_kennung_1 & ".00")

            Dim i_count_Sub As Integer
            i_count_Sub = Trv_Help_2.Nodes.Item(w_1).GetNodeCount(False)


            If i_count_Sub > 0 Then

                ' Children are numbered from 01 within their parent, using the parent's new number
                ' in the middle part of the ID.
                For w_2 = 0 To i_count_Sub - 1

                    s_punkt_2 = Mid(Trv_Help_2.Nodes.Item(w_1).Nodes.Item(w_2).Text, 1, 1) & "."
                    vBuf_Int_9 = Len(Trv_Help_2.Nodes.Item(w_1).Nodes.Item(w_2).Text)

                    vBuf_8 = Mid(Trv_Help_2.Nodes.Item(w_1).Nodes.Item(w_2).Text, 9, vBuf_Int_9 - 8)

                    s_kennung_2 = w_2 + 1

                    Select Case Len(s_kennung_2)
                        Case 1
                            kennung = "0" & Trim(Str(w_2 + 1))
                            ' With w_2 = 2 under the second top-level node, "R.07.04 Row | Text"
                            ' becomes "R.02.03 Row | Text"; the child keeps its own kind letter.
                            s_kennung_2 = s_punkt_2 & s_kennung_1 & "." & kennung & " " & vBuf_8
                            s_kennung_save_2 = s_punkt_2 & s_kennung_1 & "." & kennung & vZeichen & vBuf_8
                        Case 2
                            kennung = Trim(Str(w_2 + 1))
                            s_kennung_2 = s_punkt_2 & s_kennung_1 & "." & kennung & " " & vBuf_8
                            s_kennung_save_2 = s_punkt_2 & s_kennung_1 & "." & kennung & vZeichen & vBuf_8

                    End Select

                    Trv_Help_2.Nodes.Item(w_1).Nodes.Item(w_2).Text = s_kennung_2
                    work = Replace(s_kennung_save_2, " | ", vZeichen)
                    Trv_Help_2.Nodes.Item(w_1).Nodes.Item(w_2).Tag = work
                Next w_2

            End If

        Next w_1
        ' The combo is left disabled once its list is rebuilt.
        Cb_Help_2_Table_Select.Enabled = False

        Exit Sub
Err_Help_2_NewNo:

    End Sub

End Class
