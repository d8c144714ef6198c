' Edits, saves and reloads the entries of the help-page tree Trv_Help_2. Each node's Tag holds a
' 7-character ID, a Chr(149) separator and field values joined by Chr(149), while the node Text
' shows the same ID and values joined by " | ". Help_2_EditSave checks the input fields that the
' current cHelpModus requires and rewrites the selected node's Text and Tag in that layout.
' CreateTblFile writes top-level Tags, each followed by its direct children's Tags, one per line,
' to ProjectLayoutIni & page number & ".tbl". Help_2_TblLoad reads such a file back, rebuilding
' the tree and the table list in Cb_Help_2_Table_Select; both use the system default encoding and
' map line breaks to ";" and back.
Partial Public Class FrmAuthor

    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True only after the selected node has been rewritten. A failed check shows a
    ''' localized message through XpMsgInfo, focuses the control to fix and leaves with the default
    ''' False. A runtime error, for example no node being selected so that Trv_Help_Node is Nothing,
    ''' jumps to the handler, which also returns False.
    ''' </summary>
    Private Function Help_2_EditSave() As Boolean

        Dim sDisplayTxt As String
        Dim sTagInhalt As String
        Dim sTVkennung As String
        Dim Trv_Help_Node As System.Windows.Forms.TreeNode
        Dim cTrenner As Char
        Dim Help_2_sIcon As String
        Dim Help_2_sHref As String
        Dim Help_2_sText As String
        Dim Help_2_sPic As String
        Dim Help_2_sBorder As String
        Dim Help_2_nColon As Integer
        Dim sCheck As Boolean
        Dim sCaptionText As String
        ' sCheck stays False until every step has passed, so the error handler can return it
        ' unchanged.
        sCheck = False

        '---------------------------------------------------------------
        'Save Edit TextBox//
        '---------------------------------------------------------------
        On Error GoTo Help_2_EditSave_Err
        Trv_Help_2.Enabled = True

        ' Chr(149) is the field separator inside the Tag; some cases write Chr(149) directly
        ' instead of cTrenner, which is the same character.
        cTrenner = Chr(149)

        ' Each case checks its own fields, then builds two strings from the same values in the
        ' same order: sDisplayTxt joined by " | " for the visible text and sCaptionText joined by
        ' Chr(149) for the Tag. It also sets Help_2_sTrv_Kennung to one letter per mode.
        Select Case cHelpModus
            Case 1      'Mode Table
                If Trim$(Tx_Help_2_Table_Titel_1.Text) = "" Then
                    XpMsgInfo(ResString(973, Select_Language), "")
                    Tx_Help_2_Table_Titel_1.Focus()
                    Exit Function
                End If
                If Trim$(Tx_Help_2_Table_Titel_2.Text) = "" Then
                    XpMsgInfo(ResString(974, Select_Language), "")
                    Tx_Help_2_Table_Titel_2.Focus()
                    Exit Function
                End If
                'Replace CR/LF with binary code for Tag member of TreeView
                sDisplayTxt = Tx_Help_2_Table_Titel_1.Text & " " & Chr(124) & " " & Tx_Help_2_Table_Titel_2.Text
                ' Example: titles "Name" and "Info" give display "Name | Info" and caption "Name"
                ' & Chr(149) & "Info".
                sCaptionText = Tx_Help_2_Table_Titel_1.Text & Chr(149) & Tx_Help_2_Table_Titel_2.Text
                'Mark Section for ConstSection - 
                Help_2_sTrv_Kennung = "T"
            Case 4      'Text  Link
                If Trim$(Tx_Help_2_Link_Text.Text) = "" Then
                    XpMsgInfo(ResString(995, Select_Language), "")
                    Tx_Help_2_Link_Text.Focus()
                    Exit Function
                End If
                If Trim$(Tx_Help_2_Text.Text) = "" Then
                    XpMsgInfo(ResString(996, Select_Language), "")
                    Tx_Help_2_Text.Focus()
                    Exit Function
                End If
                ' The icon is stored as the combo text, except the "None Icon" entry, which
                ' becomes "0"; an empty link likewise becomes "0", so a link entry always has four
                ' fields.
                Help_2_sIcon = Cb_Help_2_Icon_Select.Text
                If Help_2_sIcon = "None Icon" Then Help_2_sIcon = "0"
                If Trim$(Tx_Help_2_Link.Text) <> "" Then
                    Help_2_sHref = Trim$(Tx_Help_2_Link.Text)
                    ' A non-empty link must name an existing file relative to ProjectPfadSide,
                    ' otherwise the save stops at the link box.
                    If IO.File.Exists(ProjectPfadSide & Help_2_sHref) = False Then
                        XpMsgInfo(ResString(997, Select_Language), "")
                        Tx_Help_2_Link.Focus()
                        Exit Function
                    End If
                Else
                    Help_2_sHref = "0"
                End If
                'Replace CR/LF with binary code for Tag member of TreeView
                sDisplayTxt = Help_2_sIcon & " " & Chr(124) & " " & Tx_Help_2_Link_Text.Text & " " & Chr(124) & " " & Help_2_sHref & " " & Chr(124) & " " & Tx_Help_2_Text.Text
                sCaptionText = Help_2_sIcon & Chr(149) & Tx_Help_2_Link_Text.Text & Chr(149) & Help_2_sHref & Chr(149) & Tx_Help_2_Text.Text
                'Mark Section for ConstSection - 
                Help_2_sTrv_Kennung = "A"
            Case 6      'Text Link /w Topic Title
                ' Same checks as mode 4, but a table must first be chosen; the combo text "Select"
                ' is rejected as no choice, and the combo's items are the T and A IDs loaded by
                ' Help_2_TblLoad.
                If Trim$(Cb_Help_2_Table_Select.Text) = "Select" Then
                    XpMsgInfo(ResString(977, Select_Language), "")
                    Cb_Help_2_Table_Select.Focus()
                    Exit Function
                End If
                If Trim$(Tx_Help_2_Link_Text.Text) = "" Then
                    XpMsgInfo(ResString(995, Select_Language), "")
                    Tx_Help_2_Link_Text.Focus()
                    Exit Function
                End If
                If Trim$(Tx_Help_2_Text.Text) = "" Then
                    XpMsgInfo(ResString(996, Select_Language), "")
                    Tx_Help_2_Text.Focus()
                    Exit Function
                End If
                Help_2_sIcon = Cb_Help_2_Icon_Select.Text
                If Help_2_sIcon = "None Icon" Then Help_2_sIcon = "0"
                If Trim$(Tx_Help_2_Link.Text) <> "" Then
                    Help_2_sHref = Trim$(Tx_Help_2_Link.Text)
                    If IO.File.Exists(ProjectPfadSide & Help_2_sHref) = False Then
                        XpMsgInfo(ResString(997, Select_Language), "")
                        Tx_Help_2_Link.Focus()
                        Exit Function
                    End If
                Else
                    Help_2_sHref = "0"
                End If
                'Replace CR/LF with binary code for Tag member of TreeView
                sDisplayTxt = Help_2_sIcon & " " & Chr(124) & " " & Tx_Help_2_Link_Text.Text & " " & Chr(124) & " " & Help_2_sHref & " " & Chr(124) & " " & Tx_Help_2_Text.Text
                sCaptionText = Help_2_sIcon & Chr(149) & Tx_Help_2_Link_Text.Text & Chr(149) & Help_2_sHref & Chr(149) & Tx_Help_2_Text.Text
                'Mark Section for ConstSection - 
                Help_2_sTrv_Kennung = "I"
            Case 3      'Mode Text
                If Trim$(Tx_Help_2_Text_Titel.Text) = "" Then
                    XpMsgInfo(ResString(975, Select_Language), "")
                    Tx_Help_2_Text_Titel.Focus()
                    Exit Function
                End If
                If Trim$(Tx_Help_2_Text.Text) = "" Then
                    XpMsgInfo(ResString(976, Select_Language), "")
                    Tx_Help_2_Text.Focus()
                    Exit Function
                End If
                'Replace CR/LF with binary code for Tag member of TreeView
                sDisplayTxt = Tx_Help_2_Text_Titel.Text & " " & Chr(124) & " " & Tx_Help_2_Text.Text
                sCaptionText = Tx_Help_2_Text_Titel.Text & Chr(149) & Tx_Help_2_Text.Text
                'Mark Section for ConstSection - 
                Help_2_sTrv_Kennung = "R"
            Case 2      'Mode Table with Headline
                If Trim$(Cb_Help_2_Table_Select.Text) = "Select" Then
                    XpMsgInfo(ResString(977, Select_Language), "")
                    Cb_Help_2_Table_Select.Focus()
                    Exit Function
                End If
                If Trim$(Tx_Help_2_Table_Row.Text) = "" Then
                    XpMsgInfo(ResString(978, Select_Language), "")
                    Tx_Help_2_Table_Row.Focus()
                    Exit Function
                End If
                If Trim$(Tx_Help_2_Text.Text) = "" Then
                    XpMsgInfo(ResString(979, Select_Language), "")
                    Tx_Help_2_Text.Focus()
                    Exit Function
                End If
                'Replace CR/LF with binary code for Tag member of TreeView
                sDisplayTxt = Tx_Help_2_Table_Row.Text & " " & Chr(124) & " " & Tx_Help_2_Text.Text
                sCaptionText = Tx_Help_2_Table_Row.Text & Chr(149) & Tx_Help_2_Text.Text
                'Mark Section for ConstSection - 
                Help_2_sTrv_Kennung = "B"
            Case 11      'Mode Folder
                If Trim$(Tx_Help_2_Row_Titel.Text) = "" Then
                    XpMsgInfo(ResString(1210, Select_Language), "")
                    Tx_Help_2_Row_Titel.Focus()
                    Exit Function
                End If
                If Trim$(Tx_Help_2_Row_KurzBeschr.Text) = "" Then
                    XpMsgInfo(ResString(1211, Select_Language), "")
                    Tx_Help_2_Row_KurzBeschr.Focus()
                    Exit Function
                End If
                If Trim$(Tx_Help_2_Text.Text) = "" Then
                    XpMsgInfo(ResString(1212, Select_Language), "")
                    Tx_Help_2_Text.Focus()
                    Exit Function
                End If
                'Replace CR/LF with binary code for Tag member of TreeView
                sDisplayTxt = Tx_Help_2_Row_Titel.Text & " " & "|" & " " & Tx_Help_2_Row_KurzBeschr.Text & " " & "|" & " " & Tx_Help_2_Text.Text
                sCaptionText = Tx_Help_2_Row_Titel.Text & cTrenner & Tx_Help_2_Row_KurzBeschr.Text & cTrenner & Tx_Help_2_Text.Text
                'Mark Section for ConstSection - 
                Help_2_sTrv_Kennung = "P"
            Case 12      'Mode MethCalc
                If Trim$(Tx_Help_2_Row_Titel.Text) = "" Then
                    XpMsgInfo(ResString(1210, Select_Language), "")
                    Tx_Help_2_Row_Titel.Focus()
                    Exit Function
                End If
                If Trim$(Tx_Help_2_Text.Text) = "" Then
                    XpMsgInfo(ResString(1212, Select_Language), "")
                    Tx_Help_2_Text.Focus()
                    Exit Function
                End If
                'Replace CR/LF with binary code for Tag member of TreeView
                sDisplayTxt = Tx_Help_2_Row_Titel.Text & " " & "|" & " " & Tx_Help_2_Text.Text
                sCaptionText = Tx_Help_2_Row_Titel.Text & cTrenner & Tx_Help_2_Text.Text
                'Mark Section for ConstSection - 
                Help_2_sTrv_Kennung = "M"
            Case 10      'Mode Applet
                If Trim$(Tx_Help_2_Row_Titel.Text) = "" Then
                    XpMsgInfo(ResString(1210, Select_Language), "")
                    Tx_Help_2_Row_Titel.Focus()
                    Exit Function
                End If
                If Trim$(Tx_Help_2_Text.Text) = "" Then
                    XpMsgInfo(ResString(1212, Select_Language), "")
                    Tx_Help_2_Text.Focus()
                    Exit Function
                End If
                ' The border radio button becomes "Yes" or "No", stored as the first of three
                ' fields.
                If Rb_Help_2_Border_Ja.Checked = True Then
                    Help_2_sBorder = "Yes"
                Else
                    Help_2_sBorder = "No"
                End If
                'Replace CR/LF with binary code for Tag member of TreeView
                sDisplayTxt = Help_2_sBorder & " " & "|" & " " & Tx_Help_2_Row_Titel.Text & " " & "|" & " " & Tx_Help_2_Text.Text
                sCaptionText = Help_2_sBorder & cTrenner & Tx_Help_2_Row_Titel.Text & cTrenner & Tx_Help_2_Text.Text
                'Mark Section for ConstSection - 
                Help_2_sTrv_Kennung = "X"
            Case 7      'Mode Picture  
                If Trim$(Tx_Help_2_Row_Titel.Text) = "" Then
                    XpMsgInfo(ResString(1210, Select_Language), "")
                    Tx_Help_2_Row_Titel.Focus()
                    Exit Function
                End If
                If Trim$(Tx_Help_2_Text.Text) = "" Then
                    XpMsgInfo(ResString(1212, Select_Language), "")
                    Tx_Help_2_Text.Focus()
                    Exit Function
                End If
                ' The picture box Tag must be non-blank, because that value is stored as the
                ' picture field.
                If Trim$(Pic_Help_2_ScreenShot.Tag) = "" Then
                    XpMsgInfo(ResString(1220, Select_Language), "")
                    Pic_Help_2_ScreenShot.Focus()
                    Exit Function
                End If
                ' The left-alignment radio button is stored as "Yes" or "No" in Help_2_sBorder,
                ' which becomes the fourth field.
                If Rb_Help_2_Pic_Left.Checked = True Then
                    Help_2_sBorder = "Yes"
                Else
                    Help_2_sBorder = "No"
                End If

                ' The picture is copied into ProjectPfadSidePic before the node is touched; if the
                ' copy fails, the node keeps its old text and tag.
                If PicCopyToVz(Me.Pic_Help_2_ScreenShot, 0, ProjectPfadSidePic, False) = True Then
                    Help_2_sPic = Pic_Help_2_ScreenShot.Tag
                Else
                    XpMsgInfo(ResString(1221, Select_Language), "")
                    Pic_Help_2_ScreenShot.Focus()
                    Exit Function
                End If
                'Replace CR/LF with binary code for Tag member of TreeView
                sDisplayTxt = Tx_Help_2_Row_Titel.Text & " " & Chr(124) & " " & Tx_Help_2_Text.Text & " " & _
                                                            Chr(124) & " " & Help_2_sPic & " " & "|" & " " & Help_2_sBorder
                sCaptionText = Tx_Help_2_Row_Titel.Text & Chr(149) & Tx_Help_2_Text.Text & Chr(149) & _
                                                            Help_2_sPic & Chr(149) & Help_2_sBorder
                'Mark Section for ConstSection - 
                Help_2_sTrv_Kennung = "C"
            Case 13     'Mode  Math. Function   
                If Trim$(Tx_Help_2_Row_Titel.Text) = "" Then
                    XpMsgInfo(ResString(1210, Select_Language), "")
                    Tx_Help_2_Row_Titel.Focus()
                    Exit Function
                End If
                If Trim$(Tx_Help_2_Text.Text) = "" Then
                    XpMsgInfo(ResString(1212, Select_Language), "")
                    Tx_Help_2_Text.Focus()
                    Exit Function
                End If
                ' The text must contain both a colon and a "#", in any order; InStr returns 0 when
                ' a character is absent. Example: "f: x#2" passes, while "f(x)=x^2" fails at the
                ' colon check.
                Help_2_nColon = InStr(Tx_Help_2_Text.Text, ":", CompareMethod.Text)
                If Help_2_nColon = 0 Then
                    XpMsgInfo(ResString(1222, Select_Language), ResString(1223, Select_Language))
                    Tx_Help_2_Text.Focus()
                    Exit Function
                End If
                Help_2_nColon = InStr(Tx_Help_2_Text.Text, "#", CompareMethod.Text)
                If Help_2_nColon = 0 Then
                    XpMsgInfo(ResString(1222, Select_Language), ResString(1223, Select_Language))
                    Tx_Help_2_Text.Focus()
                    Exit Function
                End If
                'Replace CR/LF with binary code for Tag member of TreeView
                sDisplayTxt = Tx_Help_2_Row_Titel.Text & " " & Chr(124) & " " & Tx_Help_2_Text.Text
                sCaptionText = Tx_Help_2_Row_Titel.Text & Chr(149) & Tx_Help_2_Text.Text
                'Mark Section for ConstSection - 
                Help_2_sTrv_Kennung = "L"
        End Select

        'Read Selected Treenode
        Trv_Help_Node = Trv_Help_2.SelectedNode

        'Read Treenode-Kennung and save Tagged text
        sTVkennung = Mid(Trv_Help_Node.Text, 1, 7)
        ' Example: ID X with fields "Name" and "Info" gives Text "X Name | Info" and Tag X &
        ' Chr(149) & "Name" & Chr(149) & "Info".
        sDisplayTxt = sTVkennung & " " & sDisplayTxt
        sTagInhalt = sTVkennung & Chr(149) & sCaptionText

        Trv_Help_Node.Text = sDisplayTxt
        Trv_Help_Node.Tag = sTagInhalt

        ' Focus moves to TB_Help_2 only on success; every failure path leaves focus on the field
        ' to fix.
        TB_Help_2.Focus()
        sCheck = True
        Return sCheck

Help_2_EditSave_Err:
        Return sCheck
    End Function
    ''' <summary>
    ''' Writes Trv_Help_2 to ProjectLayoutIni &amp; sSideNo &amp; ".tbl", replacing any earlier
    ''' file, and returns True; any I/O or runtime error returns False through the handler. Example:
    ''' sSideNo "3" gives ProjectLayoutIni &amp; "3.tbl".
    ''' </summary>
    Private Function CreateTblFile(ByVal sSideNo As String) As Boolean

        Dim sTblFile As String
        Dim oTblFileStream As IO.FileStream
        Dim nPos As Integer
        Dim nSubPos As Integer
        Dim sbRet As Boolean = False
        Dim sNodeCount As Integer
        Dim nSubNodeCount As Integer
        Dim sExportLine As String

        On Error GoTo CreateTblFile_err

        sTblFile = ProjectLayoutIni & sSideNo & ".tbl"
        ' The old file is deleted first because OpenOrCreate does not truncate, so old bytes past
        ' the end of shorter new content would otherwise remain.
        If IO.File.Exists(sTblFile) = True Then IO.File.Delete(sTblFile)

        oTblFileStream = New IO.FileStream(sTblFile, IO.FileMode.OpenOrCreate, IO.FileAccess.Write)
        Dim oTblFileWriter As New IO.StreamWriter(oTblFileStream, System.Text.Encoding.Default)
        oTblFileWriter.BaseStream.Seek(0, IO.SeekOrigin.Begin)

        ' Only top-level nodes and their direct children are visited, in tree order, each parent
        ' written immediately before its children; deeper levels are not visited.
        sNodeCount = Trv_Help_2.GetNodeCount(False)
        For nPos = 0 To sNodeCount - 1
            ' The Tag can hold line breaks typed into multi-line fields. Replacing CR/LF, or LF
            ' alone as under Mono, with ";" keeps each entry on exactly one line of the table file.
            sExportLine = Replace(Replace(CType(Trv_Help_2.Nodes(nPos).Tag, String), vbCrLf, vbLf), vbLf, ";")
            oTblFileWriter.WriteLine(sExportLine)

            nSubNodeCount = Trv_Help_2.Nodes(nPos).GetNodeCount(False)
            If nSubNodeCount > 0 Then
                For nSubPos = 0 To nSubNodeCount - 1
                    sExportLine = Replace(Replace(CType(Trv_Help_2.Nodes(nPos).Nodes(nSubPos).Tag, String), vbCrLf, vbLf), vbLf, ";")
                    oTblFileWriter.WriteLine(sExportLine)
                Next
            End If
        Next nPos

        ' Closing the writer flushes the buffered text and also closes the underlying file stream.
        oTblFileWriter.Close()

        sbRet = True
        Return sbRet

CreateTblFile_err:
        sbRet = False
        Return sbRet
    End Function

    ''' <summary>
    ''' Reads a page's .tbl file, as CreateTblFile writes it, back into Trv_Help_2: row lines
    ''' (R. and I.) go under the table line before them, and tables (T. and A.) join the table list.
    ''' </summary>
    Private Sub Help_2_TblLoad(ByVal sSideNo As String)
        ' Uses the same path formula as CreateTblFile, so both methods address the same file for a
        ' given sSideNo.
        Dim sTblFile As String = ProjectLayoutIni & sSideNo & ".tbl"
        Dim sLine, sText As String
        Dim oNode As TreeNode
        Dim oTable As TreeNode = Nothing

        ' The tree and table list are cleared first, so a missing file leaves both empty rather
        ' than still showing the previous page.
        Trv_Help_2.Nodes.Clear()
        Cb_Help_2_Table_Select.Items.Clear()
        If Not IO.File.Exists(sTblFile) Then Exit Sub
        For Each sLine In IO.File.ReadAllLines(sTblFile, System.Text.Encoding.Default)
            ' Lines shorter than 7 characters cannot hold an ID and are skipped, which also drops
            ' blank lines.
            If Len(sLine) < 7 Then Continue For
            ' Reverses CreateTblFile's line-break mapping; every ";" in a stored line, including
            ' one typed by the user, comes back as CR/LF.
            sLine = Replace(sLine, ";", vbCrLf)
            ' Characters from position 9 on are the fields, and position 8 is the separator after
            ' the ID. Example: ID & Chr(149) & "Name" & Chr(149) & "Info" becomes the text "ID
            ' Name | Info", the same form Help_2_EditSave builds.
            sText = Replace(Mid(sLine, 9), Chr(149), " | ")
            oNode = New TreeNode(Mid(sLine, 1, 7) & " " & sText)
            oNode.Tag = sLine
            If (Mid(sLine, 1, 1) = "R" Or Mid(sLine, 1, 1) = "I") And Not oTable Is Nothing Then
                oTable.Nodes.Add(oNode)
            Else
                Trv_Help_2.Nodes.Add(oNode)
                oTable = oNode
                ' Only T and A IDs are offered as tables, and this is the list from which
                ' Help_2_EditSave requires a choice in modes 2 and 6.
                If Mid(sLine, 1, 1) = "T" Or Mid(sLine, 1, 1) = "A" Then Cb_Help_2_Table_Select.Items.Add(Mid(sLine, 1, 7))
            End If
        Next
        ' Expanding every node shows all nested rows as soon as the page is loaded.
        Trv_Help_2.ExpandAll()
    End Sub
End Class
