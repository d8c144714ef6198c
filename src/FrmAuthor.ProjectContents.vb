' Manages the project side of the authoring form. It opens or closes the project chosen in
' TrvProject, rewrites the project list file when an entry is removed, and loads the
' table-of-contents file into TrvInhalt. It also runs the panel where main groups and subgroups
' are built in TrvVzStructur. Form-level fields such as XpProject_Open, Project_Name,
' SelectProject_Type, Layout_Edit, XpVzKennung and vZEdit carry the state between these routines.
' The contents panel opens only while a project is open and no layout is being edited. Its toolbar
' Save button acts according to the mode held in XpVzKennung.
Option Explicit On
Option Strict On

Imports quickhelp.SkinControlCollection
Imports quickhelp.SkinControls
Imports quickhelp.SkinColor
Imports System.Text
Imports System.IO


Partial Public Class FrmAuthor
    Inherits System.Windows.Forms.Form

#Region " Vom System generierter Code "


#End Region

#Region " Globale Objekte und Variablen Definition "

#End Region

#Region " SelectProject "

    ''' <summary>
    ''' Opens the project selected in TrvProject and switches the form into editing mode. Any
    ''' runtime error, such as having no selected node (SelectedNode is Nothing), jumps to the empty
    ''' exit label, so the call just ends with no message.
    ''' </summary>
    Private Sub SelectProjectOpen()

        '-----------------------------------------------------------------------
        ' Projekt aufrufen                                         05.04.2005 *
        '-----------------------------------------------------------------------
        ' Last Change :                                            07.04.2005 *
        '-----------------------------------------------------------------------
        On Error GoTo Exit_SelectProjectOpen

        ' Projekt wird schon bearbeitet
        If XpProject_Open Then
            ' Only one project can be open at a time, so a second open is refused with a message
            ' and no state changes.
            XpMsgInfo(ResString("9568", Select_Language), "")
            Exit Sub
        End If

        Dim objTreeNode As TreeNode
        Dim strNodeText As String

        ' The node's text is taken as the project name and compared against the root caption
        ' "Project", which is never opened.
        objTreeNode = TrvProject.SelectedNode
        strNodeText = objTreeNode.Text

        ' Root-Node soll uebergangen werden
        If Not Trim(strNodeText) = "Project" Then
            ' Projekt öffnen
            ClearToVari()

            ' The project name is appended to the existing caption; SelectProjectClose resets the
            ' caption to a fixed string rather than stripping this suffix.
            Me.Text = Me.Text & " * " & strNodeText
            SelectAktivPanel()
            XpProject_Open = True
            Project_Name = strNodeText
            ' SelectProject_Type 2 marks an opened project, 1 is set by the demo/property view and
            ' the contents-panel close, and 0 by SelectProjectClose; Layout_Edit -1 means no
            ' layout is being edited, which MnuCon_Edit_Activate requires.
            SelectProject_Type = 2
            Layout_Edit = -1

            ' Buttonbar auf Projekt bearbeitungsstatus aufrufen
            ButtonOpenProject()

            ' lädt die Projektdateien 
            ProjectVzName_NewIni()

            ' Inhaltsverzeichnis von der Prjekt_Inhalt_Struktur.ini laden
            ProjectInhaltLoad()
            ' The contents tree is loaded before the company settings, and both run only after
            ' Project_Name has been set above.
            IniProjectCompany(Project_Name)

        End If

        Exit Sub

Exit_SelectProjectOpen:

    End Sub

    ''' <summary>
    ''' Reverses SelectProjectOpen: clears the working variables, resets every project and layout
    ''' flag to its idle value, and empties the contents tree. Errors end the routine silently
    ''' through the empty exit label.
    ''' </summary>
    Private Sub SelectProjectClose()

        '-----------------------------------------------------------------------
        ' Projekt schliessen                                      05.04.2005   *
        '-----------------------------------------------------------------------
        ' Last Change :                                          07.04.2005   *
        '-----------------------------------------------------------------------
        On Error GoTo Exit_SelectProjectClose

        ' Projekt ist noch nicht geöffnet bzw. wurde noch nicht angelegt
        If Not XpProject_Open Then
            ' Closing with nothing open only shows a message; none of the flags below are touched.
            XpMsgInfo(ResString("9569", Select_Language), "")
            Exit Sub
        End If

        ClearToVari()
        SelectAktivPanel()
        Me.Text = "Quickhelp"

        ' These values are the idle state that SelectProjectOpen and the menu handlers test, so
        ' each must be reset here or the next open or edit would be refused or misread.
        XpProject_Open = False
        Project_Name = ""
        SelectProject_Type = 0
        Layout_Edit = -1
        Layout_Select = 0
        ProjectDatChange = False
        LayoutDatChange = False
        Project_Modus = 0

        ButtonProjectDat_AfterRedo()
        TrvProject.Focus()

        ' The contents tree is cleared because ProjectInhaltLoad only refills it for the next open
        ' project.
        TrvInhalt.Nodes.Clear()
        TrvInhalt.Refresh()
        Exit Sub

Exit_SelectProjectClose:

    End Sub

    ''' <summary>
    ''' Menu entry for opening a project. When cWinPanelPosX is set and CMenuItemGreenColor is 12 or
    ''' 1, FrmHoly is shown modally first, then the project is opened in every case.
    ''' </summary>
    Private Sub MnuCon_ProjectOpen_Activate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MnuCon_ProjectOpen.Activate
        ' Menü - Projekt aufrufen
        If cWinPanelPosX = True Then
            If CMenuItemGreenColor = 12 Or CMenuItemGreenColor = 1 Then
                Dim Form_Holy As New FrmHoly()
                ' A form shown with ShowDialog is not disposed when it closes, so Dispose is
                ' called explicitly after it returns.
                Form_Holy.ShowDialog(Me)
                Form_Holy.Dispose()
            End If
        End If

        SelectProjectOpen()
    End Sub

    ''' <summary>
    ''' Menu entry for closing a project, using the same FrmHoly condition as the open entry before
    ''' calling SelectProjectClose.
    ''' </summary>
    Private Sub MnuCon_ProjectClose_Activate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MnuCon_ProjectClose.Activate
        ' Menü - Projekt schliessen
        If cWinPanelPosX = True Then
            If CMenuItemGreenColor = 12 Or CMenuItemGreenColor = 1 Then
                Dim Form_Holy As New FrmHoly()
                Form_Holy.ShowDialog(Me)
                Form_Holy.Dispose()
            End If
        End If

        SelectProjectClose()
    End Sub

    ''' <summary>
    ''' Only acts when no project is open. It then sets SelectProject_Type to 1 and shows the
    ''' project data for viewing; with a project open the branch is empty and nothing happens.
    ''' </summary>
    Private Sub MnuCon_Projectproperty_Activate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MnuCon_Projectproperty.Activate
        ' Menü - Projekt Propertys
        ' Es wird nur gestatet nur die Propertys anzusehen

        If XpProject_Open Then
            ' Es ist ein Projekt geöffnet 
        Else
            ' Es ist kein Projekt geöffnet wird nur als Demo benutzt 
            SelectProject_Type = 1
            ViewProjectDat()
        End If

    End Sub

#End Region

#Region " Project Mappe "

    ''' <summary>
    ''' Removes the selected entry from TrvProject and rewrites the project list file from the
    ''' remaining root children. Each entry becomes one line of node text and Tag joined by
    ''' Chr(149). Errors end silently, so the node may already be gone from the tree when the write
    ''' fails.
    ''' </summary>
    Private Sub SaveProjectMappe()

        '-----------------------------------------------------------------------
        ' loescht  die aktive Mappe im Projekt                    05.04.2005 *
        '-----------------------------------------------------------------------
        ' Last Change :                                           07.04.2005 *
        '-----------------------------------------------------------------------
        On Error GoTo Exit_SaveProjectMappe

        Dim objFileStream As FileStream
        Dim objTreeNode As TreeNode
        Dim NodeCnt As Integer
        Dim NodeText, ProjectMapName, ProjectMapAll, strTag As String
        Dim cRecordTrenn As Char = Chr(149)
        Dim i As Integer

        ' Mappe löschen
        objTreeNode = TrvProject.SelectedNode
        NodeText = objTreeNode.Text
        strTag = CStr(objTreeNode.Tag)

        ' The node is removed before counting, so the rewritten file no longer contains it.
        objTreeNode.Remove()
        TrvProject.Refresh()

        ' Anzahl gefundene Knoten in Treeview
        NodeCnt = TrvProject.GetNodeCount(True)
        ' GetNodeCount(True) counts the whole tree including the single root, so subtracting one
        ' gives the number of root children. For example, root plus 4 projects gives 5, then 4
        ' lines are written. This holds only while projects sit directly under Nodes(0) with no
        ' deeper children.
        NodeCnt = NodeCnt - 1

        ' Datei komplett schreiben (alte mit neuer Daten überschreiben)
        If (File.Exists(Projectverzeichnis)) Then
            ' Deleting first means Append mode below starts on an empty file, so the whole list is
            ' written fresh rather than added to the old content.
            File.Delete(Projectverzeichnis)
        End If

        objFileStream = New FileStream(Projectverzeichnis, FileMode.Append, FileAccess.Write)

        ' + Stream Writer verwenden
        Dim objStreamWriter As New StreamWriter(objFileStream, System.Text.Encoding.Default)
        ' On a freshly created file the seek to the start has no effect on where lines land.
        objStreamWriter.BaseStream.Seek(0, SeekOrigin.Begin)

        ' Schenife in die Projektmappe schreiben
        For i = 0 To NodeCnt - 1
            ProjectMapName = TrvProject.Nodes(0).Nodes(i).Text
            strTag = CStr(TrvProject.Nodes(0).Nodes(i).Tag)
            ' Record layout: project name, the Chr(149) separator, then the tag. ProjectInhaltLoad
            ' splits contents lines on the same separator character.
            ProjectMapAll = ProjectMapName & cRecordTrenn & strTag

            objStreamWriter.WriteLine(ProjectMapAll)
        Next

        ' FilStream schließen
        objStreamWriter.Close()

        Exit Sub

Exit_SaveProjectMappe:

    End Sub

    ''' <summary>
    ''' Fills TrvInhalt from the file named by ProjectInhaltStructur if it exists; a missing file
    ''' leaves the tree untouched. Each line is fixed-position: columns 1-2 main group, 4-5
    ''' subgroup, 7-9 page number, then after Chr(149) the entry text. Lines with main group 00 are
    ''' skipped.
    ''' </summary>
    Private Sub ProjectInhaltLoad()

        '-----------------------------------------------------------------------
        ' Inhaltsverzeichnis für PanelVz laden - Project          06.04.2005 *
        '-----------------------------------------------------------------------
        ' Last Change :                                           07.04.2005 *
        '-----------------------------------------------------------------------
        On Error GoTo Exit_ProjectInhaltLoad
        Dim objFileStream As FileStream

        If (File.Exists(ProjectInhaltStructur)) Then
            Dim objStreamReader As StreamReader
            Dim Vz1, Vz2, Vz3, Vz1Vz2Vz3 As String
            Dim Vz012Text, Vz345Text, VzSiteNo As String
            Dim Vz012, Vz345, VzRect, VzLenRect, VzLen As Integer
            Dim VzKennung As Integer
            Dim ProjKennung As Integer
            Dim ProjVz1, ProjVz2 As Integer
            Dim cRecordTrenn As String = Chr(149)

            ' Inhalts -struktur einlesen
            objFileStream = New FileStream(ProjectInhaltStructur, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
            ' The file is opened with FileShare.ReadWrite so it can be read while another writer
            ' holds it open; Encoding.Default matches the writer used in SaveProjectMappe.
            objStreamReader = New StreamReader(objFileStream, System.Text.Encoding.Default)

            Vz012 = 0
            ' ProjKennung keeps the index of the last main-group node added, so subgroup lines
            ' attach to the main group that precedes them in the file.
            Vz345 = 0 : ProjKennung = 0 : ProjVz1 = 0 : ProjVz2 = 0

            ' mit Structur
            objStreamReader.BaseStream.Seek(0, SeekOrigin.Begin)
            With TrvInhalt
                .Nodes.Clear()
                .Indent = 19
                .HideSelection = False
                .Scrollable = True

                While (objStreamReader.Peek() > -1)

                    Vz1Vz2Vz3 = objStreamReader.ReadLine()
                    ' CInt on a non-numeric two-character field raises an error. That jumps to the
                    ' exit label, which closes the stream but leaves the nodes added so far in the
                    ' tree.
                    Vz012 = CInt(Mid(Vz1Vz2Vz3, 1, 2))
                    Vz012Text = Mid(Vz1Vz2Vz3, 1, 2)
                    Vz345 = CInt(Mid(Vz1Vz2Vz3, 4, 2))
                    Vz345Text = Mid(Vz1Vz2Vz3, 4, 2)
                    VzSiteNo = Mid(Vz1Vz2Vz3, 7, 3)
                    VzLenRect = Len(Trim(VzSiteNo))

                    ' The page field is left-padded to three digits. For example "7" becomes "007"
                    ' and "12" becomes "012"; a three-character field, including "000", is used as
                    ' read.
                    Select Case VzLenRect
                        Case 1
                            Vz3 = "00" & Trim(VzSiteNo)
                        Case 2
                            Vz3 = "0" & Trim(VzSiteNo)
                        Case 3
                            Select Case VzSiteNo
                                Case "000" : Vz3 = "000"
                                Case Else : Vz3 = VzSiteNo
                            End Select
                    End Select

                    ' VzKennung 1 means main group only (subgroup 00); 2 means both numbers are
                    ' above zero, which makes the line a subgroup.
                    If Vz012 > 0 Then
                        VzKennung = 1
                        If Vz345 > 0 Then
                            VzKennung = 2
                        End If
                    End If

                    ' The text starts one character after the first separator and runs to the end
                    ' of the line.
                    VzRect = InStr(Vz1Vz2Vz3, cRecordTrenn, CompareMethod.Text)
                    VzRect = VzRect + 1
                    VzLen = InStrRev(Vz1Vz2Vz3, cRecordTrenn, -1, CompareMethod.Text)
                    VzLen = VzLen - VzRect
                    Vz2 = Mid(Vz1Vz2Vz3, VzRect)

                    ' Node caption format "NN.NN.PPP text". For example, line "01.02.12 " followed
                    ' by the separator and "Setup" yields "01.02.012 Setup" with Tag "012".
                    ' SeekHGroup and SeekUGroup depend on this layout.
                    Vz1 = Vz012Text & "." & Vz345Text & "." & Vz3 & " " & LTrim(Vz2)

                    ' Hauptgroup Vz.----
                    If Vz012 > 0 Then
                        Select Case VzKennung
                            Case 1
                                ' A main group becomes a new top-level node and its index is
                                ' remembered for following subgroup lines; Continue While skips
                                ' the subgroup code below.
                                ProjKennung = .Nodes.Add(New TreeNode(Vz1))
                                .Nodes(ProjKennung).Tag = Vz3
                                Continue While
                            Case 2 : Exit Select
                            Case Else : Continue While
                        End Select
                        ' Subgroups go under the most recent main group. A subgroup line before
                        ' any main group attaches to top-level node 0, or raises if the tree is
                        ' still empty.
                        ProjVz1 = .Nodes(ProjKennung).Nodes.Add(New TreeNode(Vz1))
                        .Nodes(ProjKennung).Nodes(ProjVz1).Tag = Vz3
                    End If

                End While

                ' The tree is expanded after loading so every subgroup is visible.
                .ExpandAll()
                .Refresh()

            End With
            objStreamReader.Close()

        Else
            ' No contents file means no change to TrvInhalt and no message.
            Exit Sub
        End If

        Exit Sub

Exit_ProjectInhaltLoad:
        ' Only closes the stream when an error interrupted the loop; the normal path closes
        ' through the reader above.
        If Not objFileStream Is Nothing Then objFileStream.Close()
    End Sub

    ''' <summary>
    ''' Removes the selected project entry from the project list after a yes/no confirmation.
    ''' Nothing happens if the node's Tag is blank. Errors raised here show message 9572;
    ''' SaveProjectMappe's own errors are caught inside it and do not reach this handler.
    ''' </summary>
    Private Sub DeletedProject()

        ' ****************************************************************
        ' *   Ein Projekt löschen oder verschieben          05.04.2005   *
        ' ****************************************************************
        ' Last Change :                                     05.04.2005 **
        ' ****************************************************************

        On Error GoTo Exit_DeletedProject

        Dim objTreeNode As TreeNode
        Dim strTag, NodeText, PathProject, PathBak As String

        objTreeNode = TrvProject.SelectedNode

        NodeText = objTreeNode.Text

        PathProject = ProjectPfad & NodeText

        PathBak = ProjectPfad & "backup-" & NodeText

        strTag = CStr(objTreeNode.Tag)

        ' A blank tag is treated as a node with no project behind it, such as the root, so no
        ' question is asked.
        If Not Trim(strTag) = "" Then
            SelectAktivPanel()
            XpMsgYesNo(ResString("9570", Select_Language), ResString("9571", Select_Language) & " " & NodeText)

            ' AntYesNo is read after XpMsgYesNo returns; the value 1 is the answer that carries
            ' out the removal.
            If AntYesNo = 1 Then
                ' SaveProjectMappe acts on TrvProject.SelectedNode, which is the node read at the
                ' start of this routine.
                SaveProjectMappe()
                XpMsgInfo(ResString("9573", Select_Language), "")
            End If
        End If

        Exit Sub

Exit_DeletedProject:

        XpMsgInfo(ResString("9572", Select_Language), "")

    End Sub

#End Region

#Region " Opt Hgroup und UGroup Volltext suche "

    ''' <summary>
    ''' Finds the first top-level TrvInhalt node whose first six characters ("NN.NN.") equal those
    ''' of sHgroup. It rewrites that node's page number to sSiteNo padded to three digits, stores
    ''' the trimmed number in Tag, and stops. Nodes whose text is shorter than nine characters make
    ''' Mid raise, which ends the search silently.
    ''' </summary>
    Private Sub SeekHGroup(ByVal sHgroup As String, ByVal sSiteNo As String)

        '*********************************************************************
        '* Gruppe suchen und aktualisieren                        22.05.2005 *
        '*********************************************************************
        ' Last Change :                                       07.01.2006 **
        '*********************************************************************
        On Error GoTo Exit_SeekHGroup

        Dim i, iAnzahlNodes As Integer
        Dim aSeekItem, aExistItem As String
        Dim iItemLen As Integer
        Dim aActItem, aGroupItem, aNewItem As String
        Dim iFoundItem As Integer

        aSeekItem = Mid(sHgroup, 1, 6)
        iAnzahlNodes = TrvInhalt.GetNodeCount(False)

        For i = 0 To iAnzahlNodes - 1
            ' The first six characters of a caption identify the group, so the page number in
            ' columns 7-9 plays no part in the match.
            aExistItem = Mid(TrvInhalt.Nodes(i).Text, 1, 6)
            iItemLen = Len(TrvInhalt.Nodes(i).Text)
            ' Everything from position 10 to the end is kept as the entry text.
            aActItem = Mid(TrvInhalt.Nodes(i).Text, 10, iItemLen - 9)
            iFoundItem = String.Compare(aExistItem, aSeekItem)
            Select Case iFoundItem
                Case 0
                    aGroupItem = Mid(aExistItem, 1, 6)
                    iItemLen = Len(Trim(sSiteNo))
                    Select Case iItemLen
                        ' Padding example: sSiteNo "7" with group "02.00." gives "02.00.007"
                        ' followed by the kept text, and Tag "7". A trimmed length outside 1-3
                        ' leaves aNewItem unchanged from its previous value.
                        Case 1 : aNewItem = aGroupItem & "00" & Trim(sSiteNo) & " " & aActItem
                        Case 2 : aNewItem = aGroupItem & "0" & Trim(sSiteNo) & " " & aActItem
                        Case 3 : aNewItem = aGroupItem & Trim(sSiteNo) & " " & aActItem
                    End Select
                    TrvInhalt.Nodes(i).Text = aNewItem
                    TrvInhalt.Nodes(i).Tag = Trim(sSiteNo)
                    ' Exit Sub ends the whole search after the first match, so only one main group
                    ' is updated per call.
                    Exit Sub
                Case Else : Continue For
            End Select
        Next

        Exit Sub

Exit_SeekHGroup:

    End Sub

    ''' <summary>
    ''' Same page-number update as SeekHGroup, but applied to subgroup nodes. For each top-level
    ''' node it scans the children and updates the first child whose "NN.NN." prefix matches
    ''' sUgroup, then moves on to the next top-level node.
    ''' </summary>
    Private Sub SeekUGroup(ByVal sUgroup As String, ByVal sSiteNo As String)

        '*********************************************************************
        '* Gruppe suchen und aktualisieren                        07.01.2006 *
        '*********************************************************************
        ' Last Change :                                       07.01.2006 **
        '*********************************************************************
        On Error GoTo Exit_SeekUGroup


        Dim i, j, iAnzahlNodes, iAnzahlSubNodes As Integer
        Dim aSeekItem, aExistItem As String
        Dim iItemLen As Integer
        Dim aActItem, aGroupItem, aNewItem As String
        Dim iFoundItem As Integer

        aSeekItem = Mid(sUgroup, 1, 6)
        iAnzahlNodes = TrvInhalt.GetNodeCount(False)

        For i = 0 To iAnzahlNodes - 1
            iAnzahlSubNodes = TrvInhalt.Nodes(i).GetNodeCount(False)
            If iAnzahlSubNodes > 0 Then
                ' Top-level nodes without children are skipped, so a main group never matches here
                ' even if its prefix is equal.
                For j = 0 To iAnzahlSubNodes - 1
                    aExistItem = Mid(TrvInhalt.Nodes(i).Nodes(j).Text, 1, 6)
                    iItemLen = Len(TrvInhalt.Nodes(i).Nodes(j).Text)
                    aActItem = Mid(TrvInhalt.Nodes(i).Nodes(j).Text, 10, iItemLen - 9)
                    iFoundItem = String.Compare(aExistItem, aSeekItem)
                    Select Case iFoundItem
                        Case 0
                            aGroupItem = Mid(aExistItem, 1, 6)
                            iItemLen = Len(Trim(sSiteNo))
                            Select Case iItemLen
                                Case 1 : aNewItem = aGroupItem & "00" & Trim(sSiteNo) & " " & aActItem
                                Case 2 : aNewItem = aGroupItem & "0" & Trim(sSiteNo) & " " & aActItem
                                Case 3 : aNewItem = aGroupItem & Trim(sSiteNo) & " " & aActItem
                            End Select
                            TrvInhalt.Nodes(i).Nodes(j).Text = aNewItem
                            TrvInhalt.Nodes(i).Nodes(j).Tag = Trim(sSiteNo)
                            ' Exit For leaves only the inner child loop; the outer loop keeps
                            ' scanning the remaining main groups.
                            Exit For
                        Case Else : Continue For
                    End Select
                Next
            End If
        Next

        Exit Sub

Exit_SeekUGroup:

    End Sub

#End Region

#Region " Panel Auswahl "

    ''' <summary>
    ''' Dispatches toolbar clicks by the string in the clicked item's Tag. The group buttons set
    ''' XpVzKennung before enabling input, so the later Save click knows whether to add a main group
    ''' (1), add a subgroup (2) or save an edit (3).
    ''' </summary>
    Private Sub ToolBarVzPanel_ButtonClick(ByVal sender As Object, ByVal e As TD.SandBar.ToolBarItemEventArgs) Handles ToolBarVzPanel.ButtonClick
        ' ******************************************************************
        ' *   ToolBarVzPanel Auswahl                            09.04.2005 *
        ' ******************************************************************
        ' Last Change :                                           09.04.2005 *
        ' ******************************************************************
        Dim StrItem As String = CStr(e.Item.Tag)

        Select Case StrItem
            Case "BtnVzHGroup"
                XpVzKennung = 1
                VzHGroupOpenClose()
                XpPanelVzEditOpen()
            Case "BtnVzUGroup"
                XpVzKennung = 2
                VzHGroupOpenClose()
                XpPanelVzEditOpen()
            Case "BtnVzEdit"
                vZEditGroupText()
            Case "BtnVzSave"
                ' Any other mode value, including 0 after cancel or after a finished add, makes
                ' Save do nothing.
                Select Case XpVzKennung
                    Case 1 : AddVzHgroup()
                    Case 2 : AddVzUgroup()
                    Case 3 : VzEditSave()
                End Select
            Case "BtnVzUndo"
                VzEditUndo()
            Case "BtnVzAbbruch"
                XpVzCancel()
            Case "BtnVzDel"
                ' Deleting a group is refused with a message while cWinPanelPosX is set.
                If Not cWinPanelPosX Then
                    VzGroupDeleted()
                Else
                    XpMsgInfo(ResString("1100", Select_Language), ResString("1101", Select_Language))
                End If
            Case "BtnVzCreate"
                CreateVzFile()
                ' ProjectInhaltLoad fills TrvInhalt, so the tree is enabled for the reload and
                ' disabled again, keeping it inactive while the panel is open.
                TrvInhalt.Enabled = True
                ProjectInhaltLoad()
                TrvInhalt.Enabled = False
            Case "BtnVzExit"
                ' Leaving the panel is blocked while vZEdit is set, which AddVzHgroup and
                ' AddVzUgroup do after adding a node.
                If vZEdit Then
                    XpMsgInfo(ResString("9590", Select_Language), ResString("9591", Select_Language))
                Else
                    vZSelectGroup = ""
                    vZSelectGroupText = ""
                    XpProjectVzClose()
                    Btn_LayoutWahl.Enabled = True
                    TrvInhalt.Enabled = True
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Shows the contents panel over the form, colours its toolbar from the vStyleColor name, and
    ''' marks the panel as the active page.
    ''' </summary>
    Private Sub XpProjectVzOpen()

        '-----------------------------------------------------------------------
        ' öffnet   Projekt - Verzeichnis                          09.04.2005 *
        '-----------------------------------------------------------------------
        ' Last Change :                                           09.04.2005 *
        '-----------------------------------------------------------------------

        ' ToolBar Header Color setzen
        Dim skinStyle As TD.SandBar.Office2003Renderer.Office2003ColorScheme
        ' Enum.Parse raises if vStyleColor is not a member name of the colour scheme enum, and
        ' there is no error handler here. The renderer cast also requires the toolbar to use that
        ' renderer type.
        skinStyle = CType(System.Enum.Parse(GetType(TD.SandBar.Office2003Renderer.Office2003ColorScheme), vStyleColor), _
                                           TD.SandBar.Office2003Renderer.Office2003ColorScheme)
        Dim myRenderer As TD.SandBar.Office2003Renderer
        myRenderer = CType(Me.ToolBarVzPanel.Renderer, TD.SandBar.Office2003Renderer)
        myRenderer.ColorScheme = skinStyle


        ' Mode 0 means no group entry is in progress.
        XpVzKennung = 0
        Project_Activ_Page = "XpPanelVz"

        ' Laden
        XpPanelVz.Size = New Size(623, 422)
        XpPanelVz.Location = New Point(2, 2)
        XpPanelVz.Visible = True
        XpPanelVz.Refresh()

        ' Type 2 while the panel is open; XpProjectVzClose sets it back to 1.
        SelectProject_Type = 2

    End Sub

    ''' <summary>
    ''' Hides the contents panel and resets its mode and active-page marker, undoing
    ''' XpProjectVzOpen.
    ''' </summary>
    Private Sub XpProjectVzClose()

        '-----------------------------------------------------------------------
        ' schliessen Projekt - Verzeichnis                        09.04.2005 *
        '-----------------------------------------------------------------------
        ' Last Change :                                           09.04.2005 *
        '-----------------------------------------------------------------------
        ' schliessen
        XpVzKennung = 0
        Project_Activ_Page = ""

        XpPanelVz.Visible = False
        XpPanelVz.Dock = System.Windows.Forms.DockStyle.None
        ' The hidden panel is undocked and shrunk to 10x10 at a fixed spot, so it takes no room
        ' until XpProjectVzOpen sizes it again.
        XpPanelVz.Location = New Point(32, 512)
        XpPanelVz.Size = New Size(10, 10)

        SelectProject_Type = 1

    End Sub

    ''' <summary>
    ''' Opens the contents panel and sets its controls to the idle state. The order matters: all
    ''' buttons are disabled first and then re-enabled from the current node counts, the input
    ''' fields are closed, and then the structure tree is loaded.
    ''' </summary>
    Private Sub SelectXpPanelVz()

        '-----------------------------------------------------------------------
        ' öffnet   Projekt - Verzeichnis                          09.04.2005 *
        '-----------------------------------------------------------------------
        ' Last Change :                                           09.04.2005 *
        '-----------------------------------------------------------------------
        Btn_LayoutWahl.Enabled = False
        XpVzKennung = 0
        SelectAktivPanel()
        XpProjectVzOpen()
        LanguageXpPanelVz()
        CloseToolBVzPanel()
        ToolBGroupOpen()
        XpPanelVzEditClose()
        VzStructurLoad()
        ' TrvInhalt stays disabled while the panel is open; the Exit button enables it again.
        TrvInhalt.Enabled = False

    End Sub

    ''' <summary>
    ''' Applies language-dependent captions and tooltips to the contents panel from ResString keys
    ''' for Select_Language. The label and tree tooltip keys match those shown in the status bar by
    ''' the hover handlers below.
    ''' </summary>
    Private Sub LanguageXpPanelVz()

        '-----------------------------------------------------------------------
        ' setzt die Sprach spezifischen Einstelungen PanelVz               *
        '-----------------------------------------------------------------------
        ' Last Change :                                           09.04.2005 *
        '-----------------------------------------------------------------------
        ' Lebel + Titel setzen
        XpPanelVz.HeaderText = ResString("9574", Select_Language)
        XpBoxInhaltsverZeichnis.HeaderText = ResString("9575", Select_Language)

        ' BtnName, Tooltip Text, setzen
        BtnVzHGroup.ToolTipText = ResString("9576", Select_Language)
        BtnVzUGroup.ToolTipText = ResString("9577", Select_Language)
        BtnVzEdit.ToolTipText = ResString("1007", Select_Language)
        BtnVzSave.ToolTipText = ResString("1009", Select_Language)
        BtnVzUndo.ToolTipText = ResString("1042", Select_Language)
        BtnVzAbbruch.ToolTipText = ResString("9584", Select_Language)
        BtnVzDel.ToolTipText = ResString("1011", Select_Language)
        BtnVzCreate.ToolTipText = ResString("9578", Select_Language)
        BtnVzExit.ToolTipText = ResString("909", Select_Language)

        ' Lable + Tooltip Text, setzen
        LblGroupSelect.Text = ResString("9579", Select_Language)
        ToolTip.SetToolTip(LblGroupSelect, ResString("9581", Select_Language))

        LblGroupText.Text = ResString("9580", Select_Language)
        ToolTip.SetToolTip(LblGroupText, ResString("9582", Select_Language))

        ToolTip.SetToolTip(TrvVzStructur, ResString("9583", Select_Language))

    End Sub

    ''' <summary>
    ''' The hover handlers copy the matching tooltip text into the status bar, so label and input
    ''' share one hint: 9581 for group selection, 9582 for group text, 9583 for the tree.
    ''' </summary>
    Private Sub LblGroupSelect_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles LblGroupSelect.MouseHover
        StBarP1.Text = ResString("9581", Select_Language)
    End Sub

    Private Sub CbBoxSelect_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles CbBoxSelect.MouseHover
        StBarP1.Text = ResString("9581", Select_Language)
    End Sub

    Private Sub LblGroupText_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles LblGroupText.MouseHover
        StBarP1.Text = ResString("9582", Select_Language)
    End Sub

    Private Sub TxtGroupText_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtGroupText.MouseHover
        StBarP1.Text = ResString("9582", Select_Language)
    End Sub

    Private Sub TrvVzStructur_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles TrvVzStructur.MouseHover
        StBarP1.Text = ResString("9583", Select_Language)
    End Sub

#End Region

#Region " Panel Close "

    ''' <summary>
    ''' Hovering the panel or its box clears the status-bar hint set by the controls inside it.
    ''' </summary>
    Private Sub XpPanelVz_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles XpPanelVz.MouseHover
        StBarP1.Text = ""
    End Sub

    Private Sub XpBoxInhaltsverZeichnis_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles XpBoxInhaltsverZeichnis.MouseHover
        StBarP1.Text = ""
    End Sub

#End Region

#Region " Menü - Project_Add_Activate "


    ''' <summary>
    ''' Opens the contents panel only while a project is open; unlike MnuCon_Edit_Activate it does
    ''' not check Layout_Edit.
    ''' </summary>
    Private Sub MnuCon_Add_Activate(ByVal sender As Object, ByVal e As System.EventArgs)
        If XpProject_Open Then
            '-----------------------------------------------------------------------
            ' öffnet   Projekt - Verzeichnis                          09.04.2005 *
            '-----------------------------------------------------------------------
            ' Last Change :                                           09.04.2005 *
            '-----------------------------------------------------------------------
            SelectXpPanelVz()
        End If
    End Sub


#End Region

#Region " Menü - Project __Edit_Activate "

    ''' <summary>
    ''' Opens the contents panel only when a project is open and Layout_Edit is -1, the value set by
    ''' SelectProjectOpen and SelectProjectClose.
    ''' </summary>
    Private Sub MnuCon_Edit_Activate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MnuCon_Edit.Activate
        ' Projekt bearbeiten
        If XpProject_Open = True And Layout_Edit = -1 Then
            '-----------------------------------------------------------------------
            ' öffnet   Projekt - Verzeichnis                          09.04.2005 *
            '-----------------------------------------------------------------------
            ' Last Change :                                           09.04.2005 *
            '-----------------------------------------------------------------------
            SelectXpPanelVz()

        End If
    End Sub

#End Region

#Region "Menü -  Project_Deleted_Activate "

    ''' <summary>
    ''' Same guard and action as MnuCon_Add_Activate.
    ''' </summary>
    Private Sub MnuCon_Deleted_Activate(ByVal sender As Object, ByVal e As System.EventArgs)
        If XpProject_Open Then
            '-----------------------------------------------------------------------
            ' öffnet   Projekt - Verzeichnis                          09.04.2005 *
            '-----------------------------------------------------------------------
            ' Last Change :                                           09.04.2005 *
            '-----------------------------------------------------------------------
            SelectXpPanelVz()
        End If
    End Sub


#End Region

#Region " Öffnet / Schliesst die Button und EinstKategorie/Layouts Panels / Subs "

    ''' <summary>
    ''' Idle toolbar state: every button except Exit is disabled. ToolBGroupOpen then re-enables the
    ''' ones that apply.
    ''' </summary>
    Private Sub CloseToolBVzPanel()

        '-----------------------------------------------------------------------
        ' schliesst die Controls des Project Panel                            *
        '-----------------------------------------------------------------------
        ' Last Change :                                           09.04.2005 *
        '-----------------------------------------------------------------------
        BtnVzHGroup.Enabled = False
        BtnVzUGroup.Enabled = False
        BtnVzEdit.Enabled = False
        BtnVzSave.Enabled = False
        BtnVzUndo.Enabled = False
        BtnVzAbbruch.Enabled = False
        BtnVzCreate.Enabled = False
        BtnVzDel.Enabled = False
        BtnVzCreate.Enabled = False
        BtnVzExit.Enabled = True

    End Sub

    ''' <summary>
    ''' Enables toolbar buttons from the node counts of TrvInhalt and TrvVzStructur. Both trees are
    ''' counted fully, including subgroups.
    ''' </summary>
    Private Sub ToolBGroupOpen()

        '-----------------------------------------------------------------------
        ' öffnet die Controls des Project Panel                               *
        '-----------------------------------------------------------------------
        ' Last Change :                                           09.04.2005 *
        '-----------------------------------------------------------------------
        Dim NodeCnt, NodeCntV As Integer

        NodeCnt = TrvInhalt.GetNodeCount(True)
        NodeCntV = TrvVzStructur.GetNodeCount(True)

        ' With at least one node in either tree, subgroup, edit, delete and create become
        ' available. Save, Undo and Cancel keep whatever state they had before.
        If NodeCnt > 0 Or NodeCntV > 0 Then
            BtnVzHGroup.Enabled = True
            BtnVzUGroup.Enabled = True
            BtnVzCreate.Enabled = True
            BtnVzEdit.Enabled = True
            BtnVzDel.Enabled = True
        Else
            ' With both trees empty only the main-group button is enabled, because a subgroup
            ' needs an existing main group to attach to.
            BtnVzHGroup.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Entry state while a group is being typed: everything except Save and Cancel is disabled,
    ''' including Exit, so the entry must be saved or cancelled first.
    ''' </summary>
    Private Sub VzHGroupOpenClose()

        '-----------------------------------------------------------------------
        ' öffnet / schliesst die Controls des Project Panel  
        '-----------------------------------------------------------------------
        ' Last Change :                                           09.04.2005 *
        '-----------------------------------------------------------------------
        BtnVzHGroup.Enabled = False
        BtnVzUGroup.Enabled = False
        BtnVzEdit.Enabled = False
        BtnVzUndo.Enabled = False
        BtnVzDel.Enabled = False
        BtnVzCreate.Enabled = False
        BtnVzExit.Enabled = False

        BtnVzSave.Enabled = True
        BtnVzAbbruch.Enabled = True

    End Sub

    ''' <summary>
    ''' Locks the group combo and text box so nothing can be typed while no entry is in progress.
    ''' </summary>
    Private Sub XpPanelVzEditClose()

        '-----------------------------------------------------------------------
        ' schliesst die Eingabe-Controls des Project Panel  
        '-----------------------------------------------------------------------
        ' Last Change :                                           09.04.2005 *
        '-----------------------------------------------------------------------
        CbBoxSelect.Enabled = False
        TxtGroupText.Enabled = False

    End Sub


    ''' <summary>
    ''' A main group has no parent, so the parent combo stays locked in mode 1 and is unlocked for
    ''' subgroups or edits.
    ''' </summary>
    Private Sub XpPanelVzEditOpen()

        '-----------------------------------------------------------------------
        ' öffnet die Eingabe-Controls des Project Panel  
        '-----------------------------------------------------------------------
        ' Last Change :                                           09.04.2005 *
        '-----------------------------------------------------------------------
        If XpVzKennung = 1 Then
            CbBoxSelect.Enabled = False
        Else
            CbBoxSelect.Enabled = True
        End If

        TxtGroupText.Enabled = True

    End Sub

#End Region

#Region " Funktionen  Cancel - Save - Delete - Addgroup - Answer "

    ''' <summary>
    ''' Asks for confirmation, then abandons the current entry and returns the panel to its idle
    ''' state.
    ''' </summary>
    Private Sub XpVzCancel()

        '*********************************************************************
        '* Cancel vZ    ....                                 08.01.2005 *
        '*********************************************************************
        ' Last Change :                                     08.01.2006 *
        '*******************************************************************

        XpMsgYesNo(ResString("9585", Select_Language), "")

        ' A "no" answer leaves the entry and all controls unchanged.
        If AntYesNo = 1 Then
            ' In edit mode (3) the box gets back the text saved when editing began; in add modes
            ' it is simply emptied.
            If XpVzKennung = 3 Then
                TxtGroupText.Text = vZSelectGroupText
            Else
                TxtGroupText.Text = ""
            End If

            ' The same close/disable/re-enable sequence that ends AddVzHgroup and AddVzUgroup.
            XpPanelVzEditClose()
            CloseToolBVzPanel()
            ToolBGroupOpen()

            TrvVzStructur.Enabled = True
            TrvVzStructur.Focus()
            XpVzKennung = 0
            vZSelectGroup = ""
            vZSelectGroupText = ""
        End If

    End Sub

    ''' <summary>
    ''' Appends a new main group to TrvVzStructur from the typed text and numbers it by its
    ''' position. It also adds the numbered caption to CbBoxSelect so subgroups can choose it as a
    ''' parent. Errors end silently through the exit label.
    ''' </summary>
    Private Sub AddVzHgroup()

        '-----------------------------------------------------------------------
        ' Neue Hauptgroup aufnehmen                               08.01.2006 *
        '-----------------------------------------------------------------------
        ' Last Change :                                           09.04.2006 *
        '-----------------------------------------------------------------------

        On Error GoTo Exit_AddVzHgroup

        ' Empty or blank text is refused and the input keeps focus, so no node is added.
        If Trim(TxtGroupText.Text) = "" Then
            XpMsgInfo(ResString("9586", Select_Language), "")
            TxtGroupText.Focus()
            Exit Sub
        End If

        Dim StringItem As String = TxtGroupText.Text
        Dim StringVz As String

        ' Ausgaben in Treeview darstellen,
        ' dazu must Properties gesetzt werden *********** START ***************
        With TrvVzStructur

            .Enabled = True
            .Indent = 19
            .HideSelection = False
            .Scrollable = True

            ' Hauptgroup ermitteln
            Dim NewIndex, NewGroup, GroupLen As Integer

            ' The node is added first with plain text so its index is known; the number is derived
            ' from that index afterwards.
            NewIndex = .Nodes.Add(New TreeNode(StringItem))
            NewGroup = NewIndex
            NewGroup = NewGroup + 1
            ' Group number is index + 1, padded to two digits. For example, index 0 gives
            ' "01.00.000" and index 11 gives "12.00.000"; from index 99 the number has three
            ' digits.
            GroupLen = Len(CStr(NewGroup))
            If GroupLen = 1 Then
                StringVz = "0" & CStr(NewGroup) & ".00.000"
            Else
                StringVz = CStr(NewGroup) & ".00.000"
            End If

            ' The caption follows the "NN.NN.PPP text" layout that the Seek routines and
            ' AddVzUgroup parse.
            .Nodes(NewIndex).Text = StringVz & " " & StringItem

        End With
        TrvVzStructur.Refresh()

        ' vZEdit marks unsaved structure changes and blocks the Exit button.
        vZEdit = True

        'Ergebniss für die Combo Upgroup erstellen
        'dazu must Properties gesetzt werden
        CbBoxSelect.Items.Add(StringVz & " " & StringItem)
        TxtGroupText.Text = ""
        XpPanelVzEditClose()
        CloseToolBVzPanel()
        ToolBGroupOpen()
        XpVzKennung = 0

        Exit Sub

Exit_AddVzHgroup:

    End Sub

    ''' <summary>
    ''' Adds a subgroup under the main group chosen in CbBoxSelect and numbers it by its position
    ''' among that group's children. A selected text whose first two characters are not numeric
    ''' makes CInt raise, and the routine exits silently.
    ''' </summary>
    Private Sub AddVzUgroup()

        '*********************************************************************
        '* Neue Untergroup aufnehmen                              08.01.2006 *
        '*********************************************************************
        ' Last Change :                                          08.01.2006 **
        '*********************************************************************
        On Error GoTo Exit_AddVzUgroup

        Dim StringVz1 As String
        Dim StringVz2 As String
        Dim StringVz3 As String
        Dim NewIndex As Integer
        Dim GroupLen As Integer
        ' The combo's current text is read once here, before the checks below.
        Dim SelectVzItem As String = CbBoxSelect.Text

        If Trim(TxtGroupText.Text) = "" Then
            XpMsgInfo(ResString("9587", Select_Language), "")
            TxtGroupText.Focus()
            Exit Sub
        End If

        ' "Select" is the placeholder text the combo is reset to after each add; it counts as no
        ' parent chosen.
        If Trim(SelectVzItem) = "Select" Then
            XpMsgInfo(ResString("9588", Select_Language), "")
            CbBoxSelect.Focus()
            Exit Sub
        End If

        ' The parent's number comes from the first two characters of the combo entry, for example
        ' "03.00.000 Intro" gives 3 and then "03".
        NewIndex = CInt(Mid(SelectVzItem, 1, 2))
        GroupLen = Len(CStr(NewIndex))
        If GroupLen = 1 Then
            StringVz1 = "0" & CStr(NewIndex)
        Else
            StringVz1 = CStr(NewIndex)
        End If

        StringVz2 = TxtGroupText.Text

        ' Ausgaben in Treeview darstellen,
        ' dazu must Properties gesetzt werden ************************* START ********************************
        With TrvVzStructur

            .Enabled = True
            .Indent = 19
            .HideSelection = False
            .Scrollable = True

            ' Hauptgroup ermitteln
            Dim SubIndex, NewSubIndex As Integer
            ' Main group N is expected at top-level index N - 1, which holds while groups are
            ' numbered by position as AddVzHgroup does.
            NewIndex = NewIndex - 1
            SubIndex = .Nodes(NewIndex).Nodes.Add(New TreeNode(StringVz2))
            ' Subgroup number is child index + 1, padded to two digits. For example, the first
            ' child under group 03 becomes "03.01.000", and the tenth becomes "03.10.000".
            NewSubIndex = SubIndex + 1
            GroupLen = Len(CStr(NewSubIndex))
            If GroupLen = 1 Then
                StringVz3 = StringVz1 & ".0" & CStr(NewSubIndex) & ".000"
            Else
                StringVz3 = StringVz1 & "." & CStr(NewSubIndex) & ".000"
            End If

            .Nodes(NewIndex).Nodes(SubIndex).Text = StringVz3 & " " & StringVz2

        End With

        TrvVzStructur.ExpandAll()
        TrvVzStructur.Refresh()

        ' Marks unsaved changes, as in AddVzHgroup, and then resets the combo to its placeholder
        ' text.
        vZEdit = True
        'Ergebniss für die Combo Kategorie erstellen ************** ENDE **************
        CbBoxSelect.Text = "Select"
        TxtGroupText.Text = ""
        XpPanelVzEditClose()
        CloseToolBVzPanel()
        ToolBGroupOpen()
        XpVzKennung = 0

        Exit Sub

Exit_AddVzUgroup:

    End Sub

#End Region


End Class
