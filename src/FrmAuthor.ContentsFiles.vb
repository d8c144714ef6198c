' Keeps a two-level table of contents in tree views and stores it as text, one line per node. Each
' node text starts with a nine-character number "HH.UU.NNN", then a space, then the title, and
' each file line swaps that space for a Chr(149) separator. VzStructurLoad fills TrvVzStructur and
' CbBoxSelect from the file, and CreateVzFile and SaveVzFile write trees back to the same path.
' Selecting a node, editing, saving, undoing and deleting share vZSelectGroup, vZSelectGroupText,
' XpVzKennung and the vZEdit flag, and NewVzNo renumbers after a delete. Page layouts are written
' as "PrNN" key lines, and a layout number is read back from a page's .dat file.
Imports System.IO

Partial Public Class FrmAuthor
    Inherits System.Windows.Forms.Form


    Private Sub CreateVzFile()

        ' Any runtime error, including a Mid call on a node text too short for the slicing below,
        ' jumps to the label at the end and leaves the sub without writing further lines.
        On Error GoTo Err_CreateVzFile

        Dim vZp1 As String
        Dim vZp2 As String
        Dim i1 As Integer
        Dim i2 As Integer
        Dim vzLen As Integer
        Dim vzText1 As String
        Dim vzText2 As String
        Dim cTrenner As Char = Chr(149)

        ' Deleting first means the append stream below starts on an empty file, so the output
        ' holds only the current tree.
        If File.Exists(ProjectInhaltStructur) = True Then
            File.Delete(ProjectInhaltStructur)
        End If

        Dim vzfstream As New FileStream(ProjectInhaltStructur, FileMode.Append, FileAccess.Write)
        Dim VzStreamWriter As New StreamWriter(vzfstream, System.Text.Encoding.Default)

        VzStreamWriter.BaseStream.Seek(0, SeekOrigin.Begin)

        '--- Anzahl der Hauptebenen

        Dim VzAntHgMax As Integer
        Dim VzAntUg As Integer

        ' Passing False counts only root nodes, and the loop reaches one level of children below
        ' each of them, so deeper nodes are not written.
        VzAntHgMax = TrvVzStructur.GetNodeCount(False)

        For i1 = 0 To VzAntHgMax - 1

            vzLen = Len(TrvVzStructur.Nodes.Item(i1).Text)
            vzp1 = TrvVzStructur.Nodes.Item(i1).Text
            ' Splits "01.00.005 Intro" into "01.00.005" and the text from position 11 on, then
            ' joins them with the separator, giving "01.00.005" & Chr(149) & "Intro". The length
            ' Mid is given is at least what remains, so the whole tail is taken.
            vzText1 = Mid(vzp1, 1, 9)
            vzText2 = Mid(vzp1, 11, vzLen - 9)
            vzp2 = vzText1 & cTrenner & LTrim(vzText2)
            VzStreamWriter.WriteLine(vzp2)

            '-----------------------------------
            '--- Unterpunkte
            '-----------------------------------


            VzAntUg = TrvVzStructur.Nodes.Item(i1).GetNodeCount(False)

            ' Children are written directly after their parent, and VzStructurLoad depends on that
            ' order to attach each child line to the most recent root.
            If VzAntUg > 0 Then
                For i2 = 0 To VzAntUg - 1

                    vzLen = Len(TrvVzStructur.Nodes.Item(i1).Nodes(i2).Text)
                    vzp1 = TrvVzStructur.Nodes.Item(i1).Nodes(i2).Text
                    vzText1 = Mid(vzp1, 1, 9)
                    vzText2 = Mid(vzp1, 11, vzLen - 9)
                    vzp2 = vzText1 & cTrenner & LTrim(vzText2)
                    VzStreamWriter.WriteLine(vzp2)

                Next
            End If


        Next

        VzStreamWriter.Close()

        ' A successful write clears the pending-changes flag that the edit, undo and delete
        ' routines set to True.
        vZEdit = False
        Return


Err_CreateVzFile:


    End Sub


    ''' <summary>
    ''' Writes the same line format as CreateVzFile to the same file, but reads from TrvInhalt, and
    ''' it leaves vZEdit unchanged.
    ''' </summary>
    Private Sub SaveVzFile()

        On Error GoTo Err_SaveVzFile

        Dim vZp1 As String
        Dim vZp2 As String
        Dim i1 As Integer
        Dim i2 As Integer
        Dim vzLen As Integer
        Dim vzText1 As String
        Dim vzText2 As String
        Dim cTrenner As Char = Chr(149)

        ' As in CreateVzFile, the old file is removed so the append stream writes only this tree.
        If File.Exists(ProjectInhaltStructur) = True Then
            File.Delete(ProjectInhaltStructur)
        End If

        Dim vzfstream As New FileStream(ProjectInhaltStructur, FileMode.Append, FileAccess.Write)
        Dim VzStreamWriter As New StreamWriter(vzfstream, System.Text.Encoding.Default)

        VzStreamWriter.BaseStream.Seek(0, SeekOrigin.Begin)

        '--- Anzahl der Hauptebenen

        Dim VzAntHgMax As Integer
        Dim VzAntUg As Integer

        VzAntHgMax = TrvInhalt.GetNodeCount(False)

        For i1 = 0 To VzAntHgMax - 1

            vzLen = Len(TrvInhalt.Nodes.Item(i1).Text)
            vzp1 = TrvInhalt.Nodes.Item(i1).Text
            vzText1 = Mid(vzp1, 1, 9)
            vzText2 = Mid(vzp1, 11, vzLen - 9)
            vzp2 = vzText1 & cTrenner & LTrim(vzText2)
            VzStreamWriter.WriteLine(vzp2)

            '-----------------------------------
            '--- Unterpunkte
            '-----------------------------------


            VzAntUg = TrvInhalt.Nodes.Item(i1).GetNodeCount(False)

            If VzAntUg > 0 Then
                For i2 = 0 To VzAntUg - 1

                    vzLen = Len(TrvInhalt.Nodes.Item(i1).Nodes(i2).Text)
                    vzp1 = TrvInhalt.Nodes.Item(i1).Nodes(i2).Text
                    vzText1 = Mid(vzp1, 1, 9)
                    vzText2 = Mid(vzp1, 11, vzLen - 9)
                    vzp2 = vzText1 & cTrenner & LTrim(vzText2)
                    VzStreamWriter.WriteLine(vzp2)

                Next
            End If

        Next

        VzStreamWriter.Close()
        Return

Err_SaveVzFile:

    End Sub


    ''' <summary>
    ''' Rebuilds TrvVzStructur and the combo box from the file written by CreateVzFile or
    ''' SaveVzFile, and does nothing if the file does not exist.
    ''' </summary>
    Private Sub VzStructurLoad()

        On Error GoTo Err_VzStructurLoad


        ' Laden der Datei VzStructur in die TreeView

        Dim VzFildStream As FileStream
        Dim VzStreamReader As StreamReader
        Dim vZfCells1 As String
        Dim vZStufe1 As Integer
        Dim vZStufe2 As Integer
        Dim vZNummer As String
        Dim vZNummer1 As String
        Dim vZTitelStart As Integer
        Dim vZTitel As String
        Dim VztitelNo As String
        Dim Vzlength As Integer
        Dim vZIndexStufe1 As Integer
        Dim vZIndexStufe2 As Integer
        Dim VZFA As Integer
        Dim cTrenner As String = Chr(149)
        Dim vZNummer2 As String
        Dim vZEintrag As String

        If File.Exists(ProjectInhaltStructur) = True Then

            VzFildStream = New FileStream(ProjectInhaltStructur, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
            VzStreamReader = New StreamReader(VzFildStream, System.Text.Encoding.Default)

            vZStufe1 = 0
            vZStufe2 = 0
            vZIndexStufe1 = 0
            vZIndexStufe2 = 0
            VZFA = 0

            VzStreamReader.BaseStream.Seek(0, SeekOrigin.Begin)   'Zeiger an Dateianfang setzen
            ' The combo box and the tree are cleared first, so reloading replaces the entries
            ' rather than adding duplicates.
            CbBoxSelect.Items.Clear()
            With TrvVzStructur
                .Nodes.Clear()
                .Indent = 19
                .HideSelection = False
                .Scrollable = True
                Do While VzStreamReader.Peek() > -1   'Dateiende erreicht?
                    vZfCells1 = VzStreamReader.ReadLine  'Record lesen
                    ' Fields sit at fixed columns: level-1 number in 1–2, level-2 number in 4–5,
                    ' and the three-character tag number in 7–9. CInt on a non-numeric field
                    ' raises an error that ends the load.
                    vZStufe1 = CInt(Mid$(vZfCells1, 1, 2))
                    vZNummer1 = Mid$(vZfCells1, 1, 2)
                    vZStufe2 = CInt(Mid$(vZfCells1, 4, 2))
                    vZNummer2 = Mid$(vZfCells1, 4, 2)
                    vZNummer = Mid$(vZfCells1, 7, 3)
                    Vzlength = Len(Trim(vZNummer))
                    ' Pads the trimmed tag number to three digits, so " 5 " becomes "005" and "12
                    ' " becomes "012".
                    Select Case Vzlength
                        Case 1
                            VztitelNo = "00" & Trim(vZNummer)
                        Case 2
                            VztitelNo = "0" & Trim(vZNummer)
                        Case 3
                            If vZNummer <> "000" Then
                                VztitelNo = vZNummer
                            Else
                                VztitelNo = "000"
                            End If
                    End Select
                    ' VZFA is 1 for a root line ("03.00.…") and 2 for a child line ("03.02.…").
                    ' Lines whose first field is 00 are skipped by the check below.
                    If vZStufe1 > 0 Then
                        VZFA = 1
                        If vZStufe2 > 0 Then
                            VZFA = 2
                        End If
                    End If
                    ' The title starts one character after the first separator and runs to the end
                    ' of the line. A later separator in the line stays part of the title.
                    vZTitelStart = InStr(vZfCells1, cTrenner, CompareMethod.Text)
                    vZTitelStart = vZTitelStart + 1
                    vzLength = InStrRev(vZfCells1, cTrenner, -1, CompareMethod.Text)
                    vzLength = vzLength - vZTitelStart
                    vZTitel = Mid$(vZfCells1, vZTitelStart)
                    ' Rebuilds the node text in display form with a space instead of the
                    ' separator. For "03.02.004" & Chr(149) & "Detail" this gives "03.02.004
                    ' Detail".
                    vZEintrag = vZNummer1 & "." & vZNummer2 & "." & VztitelNo & " " & vZTitel
                    If vZStufe1 > 0 Then
                        Select Case VZFA
                            Case 1
                                ' Nodes.Add returns the new root's index. It is kept so the child
                                ' lines that follow attach under it, and the tag keeps the
                                ' three-digit number for NewVzNo.
                                vZIndexStufe1 = .Nodes.Add(New Windows.Forms.TreeNode(vZEintrag))
                                .Nodes(vZIndexStufe1).Tag = VztitelNo
                                CbBoxSelect.Items.Add(vZEintrag)
                            Case 2
                                ' Child entries go only into the tree. Only root entries are
                                ' listed in CbBoxSelect.
                                vZIndexStufe2 = .Nodes(vZIndexStufe1).Nodes.Add(New Windows.Forms.TreeNode(vZEintrag))
                                .Nodes(vZIndexStufe1).Nodes(vZIndexStufe2).Tag = VztitelNo
                        End Select
                    End If
                Loop

                .ExpandAll()
                .Refresh()

            End With
            VzStreamReader.Close()
            Return
        Else
            Return
        End If


Err_VzStructurLoad:
        ' Closes the underlying file stream if an error occurred after it was opened.
        If Not VzFildStream Is Nothing Then VzFildStream.Close()

    End Sub


    ''' <summary>
    ''' XpVzKennung = 3 marks group-text editing. Disabling the tree keeps the selection fixed, so
    ''' VzEditSave writes to the node that was selected when editing began.
    ''' </summary>
    Private Sub vZEditGroupText()

        XpVzKennung = 3
        BtnVzHGroup.Enabled = False
        BtnVzUGroup.Enabled = False
        BtnVzEdit.Enabled = False
        BtnVzDel.Enabled = False
        BtnVzCreate.Enabled = False
        BtnVzExit.Enabled = False
        BtnVzSave.Enabled = True
        BtnVzUndo.Enabled = True
        BtnVzAbbruch.Enabled = True
        TxtGroupText.Enabled = True
        TxtGroupText.Focus()
        TrvVzStructur.Enabled = False

    End Sub


    ''' <summary>
    ''' Splits the selected node's text into its nine-character number and its title. "01.02.007
    ''' Setup" gives "01.02.007" and "Setup". Both are kept for VzEditSave and VzEditUndo.
    ''' </summary>
    Private Sub TrvVzStructur_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TrvVzStructur.AfterSelect

        On Error GoTo Err_TrvVzStructur_AfterSelect

        Dim AntNodesObenV1 As Integer
        Dim Titelstring As String
        Dim StrLength As Integer

        ' True counts nodes at every level, so the split only runs while the tree has at least one
        ' node.
        AntNodesObenV1 = TrvVzStructur.GetNodeCount(True)
        If AntNodesObenV1 > 0 Then
            Dim snode1 As Windows.Forms.TreeNode = TrvVzStructur.SelectedNode
            Titelstring = snode1.Text
            vZSelectGroup = Mid$(Titelstring, 1, 9)
            StrLength = Len(Titelstring)
            vZSelectGroupText = Mid$(Titelstring, 11, StrLength - 10)
            ' The box is enabled only long enough to set its text and is left read-only until
            ' vZEditGroupText opens it.
            TxtGroupText.Enabled = True
            TxtGroupText.Text = vZSelectGroupText
            TxtGroupText.Enabled = False
        End If

        Return

Err_TrvVzStructur_AfterSelect:

    End Sub


    ''' <summary>
    ''' Puts back the title taken at selection, leaves edit mode and restores the buttons. With an
    ''' empty tree only the root-group button is offered.
    ''' </summary>
    Private Sub VzEditUndo()

        Dim AntNodesObenV1 As Integer

        AntNodesObenV1 = TrvVzStructur.GetNodeCount(True)
        TxtGroupText.Text = vZSelectGroupText
        XpVzKennung = 0
        If AntNodesObenV1 > 0 Then
            BtnVzHGroup.Enabled = True
            BtnVzUGroup.Enabled = True
            BtnVzEdit.Enabled = True
            BtnVzCreate.Enabled = True
            BtnVzDel.Enabled = True
        Else
            BtnVzHGroup.Enabled = True
            BtnVzUGroup.Enabled = False
        End If
        BtnvzExit.Enabled = True
        BtnVzSave.Enabled = False
        BtnVzUndo.Enabled = False
        BtnVzAbbruch.Enabled = False
        TxtGroupText.Enabled = False
        TrvVzStructur.Enabled = True
        TrvVzStructur.Focus()
        ' Both saved values are cleared, so another edit needs a fresh selection, which refills
        ' them through AfterSelect.
        vZSelectGroup = ""
        vZSelectGroupText = ""
        vZEdit = True

    End Sub


    ''' <summary>
    ''' Writes the edited title back to the selected node behind the saved number, so the text keeps
    ''' the "HH.UU.NNN title" layout that the file writers slice.
    ''' </summary>
    Private Sub VzEditSave()

        On Error GoTo Err_VzEditSave


        Dim AntNodesObenV1 As Integer
        Dim snode1 As System.Windows.Forms.TreeNode

        TrvVzStructur.Enabled = True
        AntNodesObenV1 = TrvVzStructur.GetNodeCount(True)
        snode1 = TrvVzStructur.SelectedNode
        ' With no selected node this line raises an error, and the label ends the sub with the
        ' buttons still in edit mode.
        snode1.Text = vZSelectGroup & " " & TxtGroupText.Text
        XpVzKennung = 0
        If AntNodesObenV1 > 0 Then
            BtnVzHGroup.Enabled = True
            BtnVzUGroup.Enabled = True
            BtnVzEdit.Enabled = True
            BtnVzCreate.Enabled = True
            BtnVzDel.Enabled = True
        Else
            BtnVzHGroup.Enabled = True
            BtnVzUGroup.Enabled = False
        End If
        BtnvzExit.Enabled = True
        BtnVzSave.Enabled = False
        BtnVzUndo.Enabled = False
        BtnVzAbbruch.Enabled = False
        TxtGroupText.Enabled = False
        TrvVzStructur.Focus()
        vZSelectGroup = ""
        vZSelectGroupText = ""
        vZEdit = True

        Return

Err_VzEditSave:

    End Sub


    ''' <summary>
    ''' Asks for confirmation with resource text 9589 and removes the selected node only when
    ''' AntYesNo is 1. Removing a root also removes its children.
    ''' </summary>
    Private Sub VzGroupDeleted()

        Dim AntNodesObenV1 As Integer

        On Error GoTo Err_VzGroupDeleted

        AntNodesObenV1 = TrvVzStructur.GetNodeCount(True)
        If AntNodesObenV1 > 0 Then
            XpMsgYesNo(ResString("9589", Select_Language), "")
            If AntYesNo = 1 Then
                vZEdit = True
                Dim snode1 As System.Windows.Forms.TreeNode = TrvVzStructur.SelectedNode
                snode1.Remove()
                TrvVzStructur.Refresh()
                AntNodesObenV1 = TrvVzStructur.GetNodeCount(True)
                If AntNodesObenV1 > 0 Then
                    BtnVzHGroup.Enabled = True
                    BtnVzUGroup.Enabled = True
                    BtnVzEdit.Enabled = True
                    BtnVzCreate.Enabled = True
                    BtnVzDel.Enabled = True
                Else
                    BtnVzHGroup.Enabled = True
                    BtnVzUGroup.Enabled = False
                End If
                BtnvzExit.Enabled = True
                BtnVzSave.Enabled = False
                BtnVzUndo.Enabled = False
                BtnVzAbbruch.Enabled = False
                ' Renumbering closes the gap left by the removed node, so the remaining numbers
                ' run from 01 again.
                NewVzNo()
                TrvVzStructur.Refresh()
            End If
        End If
        TrvVzStructur.Focus()
        Return

Err_VzGroupDeleted:

    End Sub


    ''' <summary>
    ''' Rewrites the first two number fields of every root and child from their positions and keeps
    ''' the three-digit tag part. If the second of three roots, "02.00.005 B", becomes the first, it
    ''' turns into "01.00.005 B", and its second child "02.02.009 X" becomes "01.02.009 X".
    ''' </summary>
    Private Sub NewVzNo()

        On Error GoTo Err_NewVzNo

        Dim i1 As Integer
        Dim i2 As Integer
        Dim VzHRec1 As String
        Dim VzHRNo1 As String
        Dim VzUrec1 As String
        Dim VzURNo1 As String
        Dim VzAntH As Integer
        Dim VzAntU As Integer
        Dim VzLenH As Integer
        Dim VzLenU As Integer
        Dim VzTitelH As String
        Dim VzTitelU As String
        Dim VzNeuHNo As String
        Dim VzNewHNr As String
        Dim VzNewHn As Integer
        Dim VzNewUn As Integer
        Dim VzNewUNo As String
        Dim VzNewUNr As String

        VzAntH = TrvVzStructur.GetNodeCount(False)
        For i1 = 0 To VzAntH - 1
            VzNewHn = 0
            ' The tag set by VzStructurLoad is padded to three digits. A node without a tag gets
            ' "000".
            VzHRec1 = TrvVzStructur.Nodes.Item(i1).Tag
            VzLenH = Len(VzHRec1)
            Select Case VzLenH
                Case 0
                    VzHRNo1 = "000" & VzHRec1
                Case 1
                    VzHRNo1 = "00" & VzHRec1
                Case 2
                    VzHRNo1 = "0" & VzHRec1
                Case 3
                    VzHRNo1 = VzHRec1
                Case Else
                    VzHRNo1 = "000" & VzHRec1

            End Select
            VzLenH = Len(TrvVzStructur.Nodes.Item(i1).Text)
            ' The title is everything from position 11, after the number and its space.
            VzTitelH = Mid$(TrvVzStructur.Nodes.Item(i1).Text, 11, VzLenH - 10)
            VzNeuHNo = CStr(i1 + 1)
            VzLenH = Len(VzNeuHNo)
            '-------------------------------------
            Select Case VzLenH

                Case 1
                    VzNewHn = i1 + 1
                    ' Root numbers are two digits with a level-2 field of "00", for example index
                    ' 0 gives "01.00.".
                    VzNewHNr = "0" & CStr(VzNewHn)
                    VzNeuHNo = VzNewHNr & ".00." & VzHRNo1 & " " & VzTitelH


                Case 2
                    VzNewHn = i1 + 1
                    VzNewHNr = CStr(VzNewHn)
                    VzNeuHNo = VzNewHNr & ".00." & VzHRNo1 & " " & VzTitelH

            End Select

            TrvVzStructur.Nodes.Item(i1).Text = VzNeuHNo

            VzAntU = TrvVzStructur.Nodes.Item(i1).GetNodeCount(False)
            If VzAntU > 0 Then
                For i2 = 0 To VzAntU - 1
                    VzNewUn = 0
                    VzUrec1 = TrvVzStructur.Nodes.Item(i1).Nodes.Item(i2).Tag
                    VzLenU = Len(VzUrec1)
                    Select Case VzLenU
                        Case 0
                            VzURNo1 = "000" & VzUrec1
                        Case 1
                            VzURNo1 = "00" & VzUrec1
                        Case 2
                            VzURNo1 = "0" & VzUrec1
                        Case 3
                            VzURNo1 = VzUrec1
                        Case Else
                            VzURNo1 = "000" & VzUrec1
                    End Select
                    VzLenU = Len(TrvVzStructur.Nodes.Item(i1).Nodes.Item(i2).Text)
                    VzTitelU = Mid$(TrvVzStructur.Nodes.Item(i1).Nodes.Item(i2).Text, 11, VzLenU - 10)
                    VzNewUNo = CStr(i2 + 1)
                    VzLenU = Len(VzNewUNo)
                    Select Case VzLenU
                        Case 1
                            VzNewUn = i2 + 1
                            VzNewUNr = "0" & CStr(VzNewUn)
                            ' A child number reuses its parent's new two-digit number, so children
                            ' follow their root after renumbering.
                            VzNewUNo = VzNewHNr & "." & VzNewUNr & "." & VzURNo1 & " " & VzTitelU
                        Case 2
                            VzNewUn = i2 + 1
                            VzNewUNr = CStr(VzNewUn)
                            VzNewUNo = VzNewHNr & "." & VzNewUNr & "." & VzURNo1 & " " & VzTitelU
                    End Select

                    TrvVzStructur.Nodes.Item(i1).Nodes.Item(i2).Text = VzNewUNo
                Next
            End If
        Next

        Return

Err_NewVzNo:

    End Sub


    ''' <summary>
    ''' Saves one page layout as "PrNN" &amp; Chr(149) &amp; value lines and returns True once the
    ''' writer closes, or False after any error. Layout 18 writes Pr01 to Pr08, and layout 19 writes
    ''' Pr01 to Pr04. Any other value produces an empty file and still returns True.
    ''' </summary>
    Private Function LayoutSaveToFile(ByVal cLayout As Integer, ByVal cFile As String) As Boolean

        On Error GoTo ErrSave

        Dim cTrenner As Char = Chr(149)
        LayoutSaveToFile = False

        If File.Exists(cFile) = True Then
            File.Delete(cFile)
        End If

        Dim vLeDateiStream As New FileStream(cFile, FileMode.Create, FileAccess.Write)

        Dim vLeStreamWriter As New StreamWriter(vLeDateiStream, System.Text.Encoding.Default)

        vLeStreamWriter.BaseStream.Seek(0, SeekOrigin.End)

        Select Case cLayout
            Case 18
                'Page Layout Number 18  -- Textseite mit Bild
                vLeStreamWriter.WriteLine("Pr01" & cTrenner & cLayout)
                vLeStreamWriter.WriteLine("Pr02" & cTrenner & Trim(Tx_Help_1_Seitennummer.Text))
                vLeStreamWriter.WriteLine("Pr03" & cTrenner & Cb_Help_1_Kapitel_Select.Text)

                ' The combo's placeholder text "Select" is stored as "0", meaning no rubric was
                ' chosen.
                If Trim(Cb_Help_1_Rubrik_Select.Text) = "Select" Then
                    vLeStreamWriter.WriteLine("Pr04" & cTrenner & "0")
                Else
                    vLeStreamWriter.WriteLine("Pr04" & cTrenner & Cb_Help_1_Rubrik_Select.Text)
                End If

                vLeStreamWriter.WriteLine("Pr05" & cTrenner & Pic_Help_1_ScreenShot_Pic.Tag)
                vLeStreamWriter.WriteLine("Pr06" & cTrenner & Tx_Help_1_ScreeShot_Title.Text)
                vLeStreamWriter.WriteLine("Pr07" & cTrenner & vzausricht)


                ' Line breaks (CR LF, or LF alone as under Mono) become ";" so the text stays on the
                ' single Pr08 line; a ";" typed in the text cannot be told apart from a line break
                ' afterwards.
                vLeStreamWriter.WriteLine("Pr08" & cTrenner & Replace(Replace(Tx_Help_1_Text.Text, vbCrLf, vbLf), vbLf, ";"))

            Case 19
                'Page Layout Number 19  -- Hilfeseite mit 2 frei konfigurierbare Bilder
                vLeStreamWriter.WriteLine("Pr01" & cTrenner & cLayout)
                vLeStreamWriter.WriteLine("Pr02" & cTrenner & Trim(Tx_Help_2_Seitennummer.Text))
                vLeStreamWriter.WriteLine("Pr03" & cTrenner & Cb_Help_2_Kapitel_Select.Text)

                If Trim(Cb_Help_2_Rubrik_Select.Text) = "Select" Then
                    vLeStreamWriter.WriteLine("Pr04" & cTrenner & "0")
                Else
                    vLeStreamWriter.WriteLine("Pr04" & cTrenner & Cb_Help_2_Rubrik_Select.Text)
                End If

        End Select

        vLeStreamWriter.Close()
        LayoutSaveToFile = True
        Exit Function

ErrSave:
        LayoutSaveToFile = False
        Exit Function

    End Function


    ''' <summary>
    ''' Returns the value of the first line of the page's .dat file. It returns an empty string if
    ''' the file is missing, the first line or its value is blank, or an error occurs.
    ''' </summary>
    Private Function LyoutNummerFromFile(ByVal pSiteNo As String) As String

        On Error GoTo Err_LyoutNummerFromFile

        Dim vInputLine As String
        Dim vrec1 As String
        Dim vrecLen As Integer

        Dim file1 As String = ProjectLayoutIni & pSiteNo & ".dat"

        Dim vNrlayout As String = ""

        If File.Exists(file1) = True Then
            Dim vInpFildStream As New FileStream(file1, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
            Dim VzStreamReader As New StreamReader(vInpFildStream, System.Text.Encoding.Default)
            VzStreamReader.BaseStream.Seek(0, SeekOrigin.Begin)

            Do While VzStreamReader.Peek() > -1
                vInputLine = VzStreamReader.ReadLine
                If Trim(vInputLine) = "" Then
                    vNrlayout = ""
                    Exit Do
                Else
                    vrecLen = Len(vInputLine)
                    If vrecLen > 0 Then
                        ' Skips the four-character key and the separator, so "Pr01" & Chr(149) &
                        ' "18" yields "18". The loop reads only this one line.
                        vrec1 = Mid(vInputLine, 6, vrecLen - 5)
                        If Trim(vrec1) <> "" Then
                            vNrlayout = vrec1
                            Exit Do
                        Else
                            vNrlayout = ""
                            Exit Do
                        End If
                    Else
                        vNrlayout = ""
                        Exit Do
                    End If
                End If
            Loop
            VzStreamReader.Close()
        End If

        Return vNrlayout
Err_LyoutNummerFromFile:

        Return vNrlayout
    End Function

    ''' <summary>
    ''' Returns the page number stored in the Tag of the selected TrvInhalt node, or "0" when the
    ''' tag is blank, not positive, not numeric, or when no node is selected.
    ''' </summary>
    Private Function NoteIndex_SiteNo() As String


        Dim vSiteNo As String = "0"
        Dim Titelstring1 As String
        Dim sTag As String
        Dim xSiteNo As Integer

        On Error GoTo Err_NoteIndex_SiteNo

        Dim snode1 As Windows.Forms.TreeNode = TrvInhalt.SelectedNode

        Titelstring1 = snode1.Text

        sTag = CStr(snode1.Tag)

        If Trim(sTag) = "" Then sTag = "0"

        xSiteNo = CInt(sTag)

        ' A positive tag is returned as it was written, so "012" stays "012" rather than becoming
        ' "12".
        If xSiteNo > 0 Then vSiteNo = sTag

        Return vSiteNo

Err_NoteIndex_SiteNo:


        Return vSiteNo

    End Function

End Class
