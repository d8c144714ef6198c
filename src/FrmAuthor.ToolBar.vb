' Runs the author form's toolbar and its project tree. ToolBar_ButtonClick dispatches on the
' clicked button's Tag string, and within that on the shared values SelectProject_Type (1, 2 or 3)
' and Layout_Select (18 or 19). It turns toolbar buttons on and off and calls the form's open,
' save, cancel, discard, delete and page-creation routines. The project file holds one line per
' page in the form "page<Chr(149)>content": LoadProjectFromFile builds TrvProject from it, and
' AddItemProject appends to both the file and the tree. Flags such as XpProject_Open,
' Project_Modus, Layout_Edit, ProjectDatChange and LayoutDatChange carry state from one click to
' the next, and each confirmation is read back from AntYesNo after XpMsgYesNo returns.
Imports System.Data.OleDb
Imports System.IO
Imports System.Text
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Drawing.Text
Imports ptxp1102
Imports SHDocVw

Imports TD
Imports TD.SandBar
Imports System.Windows.Forms
Imports System.Windows.Forms.ToolBarButton
Imports System.Runtime.InteropServices
Imports System.Security


Partial Public Class FrmAuthor
    Inherits System.Windows.Forms.Form


#Region "ToolBar_ButtonClick"
    ''' <summary>
    ''' Dispatches on the Tag of the clicked item, not on the item object, so each toolbar button's
    ''' Tag must equal one of the Case strings below. A Tag that matches no case does nothing.
    ''' </summary>
    Private Sub ToolBar_ButtonClick(ByVal sender As Object, ByVal e As TD.SandBar.ToolBarItemEventArgs) Handles ToolBar.ButtonClick
        ' Any runtime error in any branch jumps to the empty DbError label. The handler then ends
        ' with no message, and the buttons and flags it had already changed stay as they are.
        On Error GoTo DbError

        Dim BtnCases As TD.SandBar.ButtonItemBase = e.Item
        Dim BtnTag As Object
        BtnTag = BtnCases.Tag
        Dim iCheck, jCheck As Integer

        '###########################################################  Befehle des Menüband abarbeiten
        iCheck = TrvProject.GetNodeCount(True)
        jCheck = TrvInhalt.GetNodeCount(True)
        Select Case BtnTag
            Case "Btn_ProjektDel"
                ' A project can be deleted only while none is open, and not while cWinPanelPosX is
                ' set. Each refusal shows its own message.
                If XpProject_Open = False Then
                    If cWinPanelPosX = False Then
                        DeletedProject()
                    Else
                        XpMsgInfo(ResString("1100", Select_Language), ResString("1101", Select_Language))
                    End If
                Else
                    XpMsgInfo(ResString("9568", Select_Language), "")
                End If

            Case "Btn_NewProjekt"
                ' Prüfen ob das Projekt Helpx_Projekt geöffnet ist
                If XpProject_Open = True Then
                    XpMsgInfo(ResString("9568", Select_Language), "")
                Else
                    If cWinPanelPosX = True Then
                        ' When cWinPanelPosX is set, a new project is refused once the tree's node
                        ' count equals cWinPanelPosLeft. For example, with cWinPanelPosLeft at 3,
                        ' a tree holding the root plus two pages gives iCheck 3, and the message
                        ' is shown instead.
                        If iCheck = cWinPanelPosLeft Then
                            XpMsgInfo(ResString("1100", Select_Language), ResString("1102", Select_Language))
                        Else
                            SelectAktivPanel()
                            ' Project_Modus must be 1 before ProjectDatOpen runs, because that
                            ' routine clears the fields and Project_Name only in mode 1.
                            Project_Modus = 1
                            SelectProject_Type = 1
                            ProjectDatOpen()
                        End If
                    Else
                        SelectAktivPanel()
                        Project_Modus = 1
                        SelectProject_Type = 1
                        ProjectDatOpen()
                    End If
                End If

            Case "Btn_LayoutWahl"
                Exit Sub

            Case "Btn_Uebernehmen"
                ' Btn_Uebernehmen acts only when SelectProject_Type is 3. Types 1 and 2 leave the
                ' handler at once.
                Select Case SelectProject_Type
                    Case 1
                        Exit Sub
                    Case 2
                        Exit Sub
                    Case 3
                        Select Case Layout_Select
                            Case 18
                                ' Both layout branches lock the selection, delete and eBook
                                ' buttons and unlock Save and Cancel. Layout_Edit is set to 0
                                ' here, to 1 under Btn_Bearbeiten, and back to -1 after a layout
                                ' is cancelled, discarded or deleted.
                                Btn_LayoutWahl.Enabled = False
                                Btn_Uebernehmen.Enabled = False
                                Btn_Delete.Enabled = False
                                Btn_eBook.Enabled = False
                                Btn_eBook_Web.Enabled = False
                                Btn_Save.Enabled = True
                                Btn_Cancel.Enabled = True
                                Layout_Edit = 0
                                Help_1_OpenControlls()
                                Layout_18_CleerField()
                                ' The page number comes from NextPageNo and its field is locked, so
                                ' the user cannot change it.
                                Tx_Help_1_Seitennummer.Text = NextPageNo()
                                Tx_Help_1_Seitennummer.Enabled = False
                            Case 19
                                Btn_LayoutWahl.Enabled = False
                                Btn_Uebernehmen.Enabled = False
                                Btn_Delete.Enabled = False
                                Btn_eBook.Enabled = False
                                Btn_eBook_Web.Enabled = False
                                Btn_Save.Enabled = True
                                Btn_Cancel.Enabled = True
                                Layout_Edit = 0
                                Help_2_OpenControlls()

                                Layout_19_CleerField()

                                ' The layout 19 tree is emptied and redrawn before the page number
                                ' is assigned, so no nodes from the page shown before remain.
                                Trv_Help_2.Nodes.Clear()
                                Trv_Help_2.Refresh()
                                Tx_Help_2_Seitennummer.Text = NextPageNo()
                                Tx_Help_2_Seitennummer.Enabled = False
                        End Select
                End Select

            Case "Btn_Bearbeiten"
                Select Case SelectProject_Type
                    ' For project data, editing sets Project_Modus to 2. ProDatChange tests for
                    ' that value before it enables Btn_Verwerfen and sets ProjectDatChange.
                    Case 1
                        ButtonProjectDat()
                        Btn_Cancel.Enabled = True
                        Project_Modus = 2
                        Enabled_True_XpProjectDat()
                    Case 2
                        Exit Sub
                    Case 3
                        Select Case Layout_Select
                            Case 18
                                ' Editing an existing layout page also locks Btn_Bearbeiten and
                                ' Btn_Create. The page number stays locked, and focus goes to the
                                ' chapter box so the user can start typing there.
                                Help_1_OpenControlls()
                                Layout_Edit = 1
                                Btn_LayoutWahl.Enabled = False
                                Btn_Uebernehmen.Enabled = False
                                Btn_Bearbeiten.Enabled = False
                                Btn_Delete.Enabled = False
                                Btn_Create.Enabled = False
                                Btn_eBook.Enabled = False
                                Btn_eBook_Web.Enabled = False
                                Btn_Save.Enabled = True
                                Btn_Cancel.Enabled = True
                                Tx_Help_1_Seitennummer.Enabled = False
                                Cb_Help_1_Kapitel_Select.Focus()
                            Case 19
                                Help_2_OpenControlls()
                                Layout_Edit = 1
                                Btn_LayoutWahl.Enabled = False
                                Btn_Uebernehmen.Enabled = False
                                Btn_Bearbeiten.Enabled = False
                                Btn_Delete.Enabled = False
                                Btn_Create.Enabled = False
                                Btn_eBook.Enabled = False
                                Btn_eBook_Web.Enabled = False
                                Btn_Save.Enabled = True
                                Btn_Cancel.Enabled = True
                                Tx_Help_2_Seitennummer.Enabled = False
                                Cb_Help_2_Kapitel_Select.Focus()
                        End Select
                End Select

            Case "Btn_Save"
                ' Save, Cancel and Discard each check cHelpEditModus first. When it is non-zero,
                ' only the prompt appears and its answer is not acted on in this handler.
                If cHelpEditModus <> 0 Then
                    XpMsgYesNo(ResString("10005", Select_Language), "")
                Else
                    Select Case SelectProject_Type
                        Case 1
                            SaveXpProjectDat()
                        Case 2
                            Select Case Project_Activ_Page
                                Case "XXX"
                                    Exit Select
                            End Select
                        Case 3
                            Select Case Layout_Select
                                Case 18

                                    ' The change flags and ClearToVari run only after
                                    ' SaveLayout_18 returns. An error during the save jumps to
                                    ' DbError, so the flags then keep their values.
                                    SaveLayout_18()
                                    ProjectDatChange = False
                                    LayoutDatChange = False
                                    ClearToVari()
                                Case 19
                                    SaveLayout_19()
                                    ProjectDatChange = False
                                    LayoutDatChange = False
                                    ClearToVari()
                            End Select
                    End Select
                End If

            Case "Btn_Cancel"
                If cHelpEditModus <> 0 Then
                    XpMsgYesNo(ResString("10005", Select_Language), "")
                Else
                    Select Case SelectProject_Type
                        Case 1
                            ' Project data is closed only when the user answers yes (AntYesNo = 1)
                            ' and the active page is "XpProjectDat". Any other page name leaves
                            ' everything as it is.
                            XpMsgYesNo(ResString("9759", Select_Language), "")
                            If AntYesNo = 1 Then
                                Select Case Project_Activ_Page
                                    Case "XpProjectDat"
                                        Enabled_False_XpProjectDat()
                                        ToolBarClose()
                                        Btn_LayoutWahl.Enabled = False
                                        Btn_Cancel.Enabled = False
                                        XpProjectDat_Close()
                                        Project_Activ_Page = ""
                                        ProjectDatChange = False
                                        ' Mode 0 stops ProDatChange from marking further edits as
                                        ' changes.
                                        Project_Modus = 0
                                        ' The properties of a project that is not open leave no project to close.
                                        If XpProject_Open Then SelectProjectClose() Else ButtonProjectDat_AfterRedo()
                                        TrvProject.Focus()
                                        ClearToVari()
                                End Select
                            End If
                        Case 2
                            Exit Sub
                        Case 3
                            Select Case Layout_Select
                                Case 18
                                    ' Cancelling a layout asks first. A yes closes the layout
                                    ' controls, reactivates the panel, unlocks only Btn_LayoutWahl
                                    ' and puts Layout_Edit back to -1.
                                    XpMsgYesNo(ResString("9759", Select_Language), "")
                                    If AntYesNo = 1 Then
                                        Help_1_CloseControlls()
                                        SelectAktivPanel()
                                        Btn_LayoutWahl.Enabled = True
                                        Btn_Delete.Enabled = False
                                        Btn_Create.Enabled = False
                                        Btn_Save.Enabled = False
                                        Btn_Verwerfen.Enabled = False
                                        Btn_Cancel.Enabled = False
                                        Btn_eBook.Enabled = False
                                        Btn_eBook_Web.Enabled = False
                                        ClearToVari()
                                        ProjectDatChange = False
                                        LayoutDatChange = False
                                        Layout_Edit = -1
                                        ClearToVari()
                                    End If
                                Case 19
                                    XpMsgYesNo(ResString("9759", Select_Language), "")
                                    If AntYesNo = 1 Then
                                        Help_2_CloseControlls()
                                        SelectAktivPanel()
                                        Btn_LayoutWahl.Enabled = True
                                        Btn_Delete.Enabled = False
                                        Btn_Create.Enabled = False
                                        Btn_Save.Enabled = False
                                        Btn_Verwerfen.Enabled = False
                                        Btn_Cancel.Enabled = False
                                        Btn_eBook.Enabled = False
                                        Btn_eBook_Web.Enabled = False
                                        ClearToVari()
                                        ProjectDatChange = False
                                        LayoutDatChange = False
                                        Layout_Edit = -1
                                        ClearToVari()
                                    End If
                            End Select
                    End Select
                End If

            Case "Btn_Verwerfen"
                If cHelpEditModus <> 0 Then
                    XpMsgYesNo(ResString("10005", Select_Language), "")
                Else
                    Select Case SelectProject_Type
                        Case 1
                            ' Discard for project data does something only after ProDatChange has
                            ' set ProjectDatChange in edit mode. There is no prompt: the stored
                            ' values are restored and the fields are locked again.
                            If ProjectDatChange = True Then
                                XpProjectDat_Restore()
                                Enabled_False_XpProjectDat()
                                ProjectDatChange = False
                                Project_Modus = 0
                                ButtonProjectDat_AfterRedo()
                                TrvProject.Focus()
                                ClearToVari()
                            End If
                        Case 2
                            Exit Sub
                        Case 3
                            Select Case Layout_Select
                                Case 18
                                    XpMsgYesNo(ResString("9618", Select_Language), "")
                                    If AntYesNo = 1 Then
                                        ' Unlike Cancel, discarding a layout writes the values
                                        ' held for Layout_Select back into the controls, then
                                        ' re-enables Delete, Create and both eBook buttons so the
                                        ' page can still be used.
                                        VariToControls(Layout_Select)
                                        Help_1_CloseControlls()
                                        Btn_Save.Enabled = False
                                        Btn_Verwerfen.Enabled = False
                                        Btn_LayoutWahl.Enabled = True
                                        Btn_Delete.Enabled = True
                                        Btn_Create.Enabled = True
                                        Btn_eBook.Enabled = True
                                        Btn_eBook_Web.Enabled = True
                                        ProjectDatChange = False
                                        LayoutDatChange = False
                                        Layout_Edit = -1
                                        ClearToVari()
                                    End If
                                Case 19
                                    XpMsgYesNo(ResString("9618", Select_Language), "")
                                    If AntYesNo = 1 Then
                                        VariToControls(Layout_Select)
                                        Help_2_CloseControlls()
                                        Btn_Save.Enabled = False
                                        Btn_Verwerfen.Enabled = False
                                        Btn_LayoutWahl.Enabled = True
                                        Btn_Delete.Enabled = True
                                        Btn_Create.Enabled = True
                                        Btn_eBook.Enabled = True
                                        Btn_eBook_Web.Enabled = True
                                        ProjectDatChange = False
                                        LayoutDatChange = False
                                        Layout_Edit = -1
                                        ClearToVari()
                                    End If
                            End Select
                    End Select
                End If

            Case "Btn_Delete"
                ' Deleting applies only to layouts (type 3). It is refused while cWinPanelPosX is
                ' set.
                Select Case SelectProject_Type
                    Case 1
                        Exit Sub
                    Case 2
                        Exit Sub
                    Case 3
                        If cWinPanelPosX = True Then
                            XpMsgInfo(ResString("1100", Select_Language), ResString("1101", Select_Language))
                        Else
                            Select Case Layout_Select
                                Case 18
                                    XpMsgYesNo(ResString("9619", Select_Language), "")
                                    If AntYesNo = 1 Then
                                        DeletedLayoutSite()
                                        Help_1_Close()
                                        Layout_Edit = -1
                                        ' After a deletion SelectProject_Type becomes 1, so
                                        ' Uebernehmen, Bearbeiten, Delete and Create no longer
                                        ' reach the layout branches until the type is 3 again.
                                        SelectProject_Type = 1
                                        ProjectDatChange = False
                                        LayoutDatChange = False
                                        Btn_Bearbeiten.Enabled = False
                                        Btn_Delete.Enabled = False
                                        Btn_Create.Enabled = False
                                        Btn_eBook.Enabled = False
                                        Btn_eBook_Web.Enabled = False
                                        ClearToVari()
                                    End If
                                Case 19
                                    XpMsgYesNo(ResString("9619", Select_Language), "")
                                    If AntYesNo = 1 Then
                                        DeletedLayoutSite()
                                        Help_2_Close()
                                        Layout_Edit = -1
                                        SelectProject_Type = 1
                                        ProjectDatChange = False
                                        LayoutDatChange = False
                                        Btn_Bearbeiten.Enabled = False
                                        Btn_Delete.Enabled = False
                                        Btn_Create.Enabled = False
                                        Btn_eBook.Enabled = False
                                        Btn_eBook_Web.Enabled = False
                                        ClearToVari()
                                    End If
                            End Select
                        End If
                End Select

            Case "Btn_eBook"
                ' The eBook build runs only after a yes. Me.Refresh repaints the form before the
                ' long build starts, and the status panel StBarP1 passed to the build is cleared
                ' afterwards, whichever result it gives.
                XpMsgYesNo(ResString("9837", Select_Language), "")
                If AntYesNo = 1 Then
                    Me.Refresh()
                    If CreateHelpeBook(StBarP1) = True Then
                        XpMsgInfo(ResString("9836", Select_Language), "")
                        StBarP1.Text = ""
                    Else
                        XpMsgInfo(ResString("9838", Select_Language), "")
                        StBarP1.Text = ""
                    End If

                End If

            Case "Btn_eBook_Web"
                ' The web help has no prompt here; everything is left to the dialog.
                CreateWebHelp_Dialog()

            Case "Btn_Create"

                ' Types 1 and 2 leave this Select without doing anything, so pages are only
                ' created for layouts 18 and 19.
                Select Case SelectProject_Type
                    Case 1
                        Exit Select
                    Case 2
                        Exit Select
                    Case 3
                        Select Case Layout_Select
                            Case 18
                                ' The picture box is briefly enabled only to test whether it holds
                                ' an image, then disabled again. The result picks
                                ' CreateLayout_18_Html when no image is present and
                                ' CreateLayout_18_Html_2 when one is. Both receive the same
                                ' arguments, including the screenshot path kept in the box's Tag.
                                Pic_Help_1_ScreenShot_Pic.Enabled = True

                                Dim NoScreenShot As Boolean
                                NoScreenShot = Pic_Help_1_ScreenShot_Pic.Image Is Nothing
                                Pic_Help_1_ScreenShot_Pic.Enabled = False

                                If NoScreenShot = True Then
                                    XpMsgYesNo(ResString("9621", Select_Language), "")
                                    If AntYesNo = 1 Then
                                        StBarP1.Text = ""
                                        Me.Refresh()
                                        ' The wait form is shown without blocking and refreshed at
                                        ' once, so it appears before the page build holds the UI
                                        ' thread. It is closed and disposed on both success and
                                        ' failure.
                                        Dim WaitForm As New FrmWait
                                        WaitForm.StartPosition = FormStartPosition.CenterParent
                                        WaitForm.Show()
                                        WaitForm.Refresh()
                                        ' Startet die Erstellung einer html-Hilfedatei
                                        If CreateLayout_18_Html(Project_Name, Tx_Help_1_Seitennummer.Text, Cb_Help_1_Kapitel_Select.Text, Cb_Help_1_Rubrik_Select.Text, _
                                                      CType(Pic_Help_1_ScreenShot_Pic.Tag, String), Tx_Help_1_ScreeShot_Title.Text, vZAusRicht, Tx_Help_1_Text.Text) = True Then
                                            WaitForm.Close()
                                            WaitForm.Dispose()
                                            XpMsgInfo(ResString("9622", Select_Language), "")
                                        Else
                                            WaitForm.Close()
                                            WaitForm.Dispose()
                                            XpMsgInfo(ResString("9623", Select_Language), ResString("9624", Select_Language))
                                        End If
                                    End If
                                    '########################################################################
                                Else

                                    XpMsgYesNo(ResString("9621", Select_Language), "")
                                    If AntYesNo = 1 Then
                                        StBarP1.Text = ""
                                        Me.Refresh()
                                        Dim WaitForm As New FrmWait
                                        WaitForm.StartPosition = FormStartPosition.CenterParent
                                        WaitForm.Show()
                                        WaitForm.Refresh()
                                        ' Startet die Erstellung einer html-Hilfedatei

                                        If CreateLayout_18_Html_2(Project_Name, Tx_Help_1_Seitennummer.Text, Cb_Help_1_Kapitel_Select.Text, Cb_Help_1_Rubrik_Select.Text, _
                                       CType(Pic_Help_1_ScreenShot_Pic.Tag, String), Tx_Help_1_ScreeShot_Title.Text, vZAusRicht, Tx_Help_1_Text.Text) = True Then

                                            WaitForm.Close()
                                            WaitForm.Dispose()
                                            XpMsgInfo(ResString("9622", Select_Language), "")
                                        Else
                                            WaitForm.Close()
                                            WaitForm.Dispose()
                                            XpMsgInfo(ResString("9623", Select_Language), ResString("9624", Select_Language))
                                        End If
                                    End If
                                    '########################################################################
                                End If
                            Case 19
                                XpMsgYesNo(ResString("9621", Select_Language), "")
                                If AntYesNo = 1 Then
                                    StBarP1.Text = ""
                                    Me.Refresh()
                                    Dim WaitForm As New FrmWait
                                    WaitForm.StartPosition = FormStartPosition.CenterParent
                                    WaitForm.Show()
                                    WaitForm.Refresh()
                                    ' Startet die Erstellung einer html-Hilfedatei
                                    If CreateHelpSite(Tx_Help_2_Seitennummer.Text, Cb_Help_2_Kapitel_Select.Text, Cb_Help_2_Rubrik_Select.Text) = True Then

                                        WaitForm.Close()
                                        WaitForm.Dispose()
                                        XpMsgInfo(ResString("9622", Select_Language), "")
                                    Else
                                        WaitForm.Close()
                                        WaitForm.Dispose()
                                        XpMsgInfo(ResString("9623", Select_Language), ResString("9624", Select_Language))
                                    End If
                                End If
                        End Select
                End Select

        End Select

        ' Keeps the normal path from running on into the DbError label.
        Exit Sub
DbError:

    End Sub
#End Region


#Region "Öffnet neue Projekte"
    '########################################################################################################
    '########################################################################################################
    '######################################## Öffnet neue Projekte / Ladet vorhandenen Projekte
    '########################################################################################################
    '########################################################################################################
    Private Sub ProjectDatOpen()
        ' Cancel and ViewProjectDat compare Project_Activ_Page with the literal "XpProjectDat",
        ' and this line sets it from the panel's Name.
        Project_Activ_Page = XpProjectDat.Name
        ' Btn_ProjektDel and Btn_NewProjekt test this flag and refuse to act while it is True.
        XpProject_Open = True
        XpProjectDat_Open()
        Enabled_True_XpProjectDat()
        XpProjectDat_Language()

        ' Only a new project (mode 1) starts with empty fields and no name. Its language box is
        ' ticked from Select_Language, and any language not listed falls back to the English box.
        If Project_Modus = 1 Then
            XpProjectDat_FieldClear()
            Project_Name = ""

            Select Case Select_Language
                Case CDe
                    Cb_German_Select.Checked = True
                Case CUs
                    Cb_Eng_Select.Checked = True
                Case CFr
                    Cb_France_Select.Checked = True
                Case CEs
                    Cb_Span_Select.Checked = True
                Case Else
                    Cb_Eng_Select.Checked = True
            End Select

        End If
        ' While the project data panel is open, Save and Cancel are the only buttons set enabled
        ' here, so the user must finish or abandon the entry first.
        Btn_ProjektDel.Enabled = False
        Btn_NewProjekt.Enabled = False
        Btn_LayoutWahl.Enabled = False
        Btn_Uebernehmen.Enabled = False
        Btn_Bearbeiten.Enabled = False
        Btn_Delete.Enabled = False
        Btn_Create.Enabled = False
        Btn_Verwerfen.Enabled = False
        Btn_Save.Enabled = True
        Btn_Cancel.Enabled = True

    End Sub
#End Region


#Region "öffnet müglichen Helpxp_Projekt"
    '########################################################################################################
    '########################################################################################################
    Private Sub LoadProjectFromFile()

        ' On any error the handler closes the file stream, but the tree keeps the nodes already
        ' added.
        On Error GoTo ErrorHandler
        Dim hZeile As Integer
        Dim hStr As String
        Dim iPos As Integer
        Dim nodeNew As Integer
        Dim Seite As String
        Dim iTreefind As Integer
        ' Chr converts 149 through the current ANSI code page, and the reader here and the writer
        ' in AddItemProject both use Encoding.Default. The separator written and the separator
        ' searched for therefore match on the same machine.
        Dim cTrenner As Char = Chr(149)
        Dim hFs As FileStream
        If File.Exists(Projectverzeichnis) Then

            ' The file is opened before the tree is cleared. If opening fails, the error handler
            ' leaves the previous tree as it was.
            hFs = New FileStream(Projectverzeichnis, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
            Dim hFile As New StreamReader(hFs, System.Text.Encoding.Default)

            hFile.BaseStream.Seek(0, SeekOrigin.Begin)
            With TrvProject
                .Nodes.Clear()
                .Indent = 19
                .HideSelection = False
                .Scrollable = True
                ' After Clear, the root is the first node, at index 0. AddItemProject relies on
                ' this by adding every new page under Nodes(0).
                nodeNew = .Nodes.Add(New TreeNode("Project"))
                ' hZeile starts at 1 and is increased before each read, so the first file line is
                ' counted as 2. With cWinPanelPosX set, cIsLanguage is called with the page names
                ' of the first two file lines only.
                hZeile = 1

                ' Reads until Peek reports the end of the stream.
                Do While hFile.Peek > -1
                    hZeile = hZeile + 1
                    hStr = hFile.ReadLine
                    iPos = InStr(hStr, cTrenner, CompareMethod.Text)
                    ' Each line of the project file is "page<Chr(149)>content". For
                    ' "Intro<sep>abc" (length 9), iPos is 6 and Seite is "Intro". iPos then
                    ' becomes 7, hLen is 9 - 7 = 2, and Mid(hStr, 7, 3) gives "abc". A line
                    ' without the separator makes iPos 0 and Mid$ raise an error, which ends the
                    ' load at that line.
                    Seite = Mid$(hStr, 1, iPos - 1)
                    iPos = iPos + 1
                    Dim hLen As Integer = Len(hStr)
                    hLen = hLen - iPos
                    Dim Inhalt As String = Mid(hStr, iPos, hLen + 1)

                    If cWinPanelPosX = True Then
                        If hZeile = 2 Or hZeile = 3 Then
                            cIsLanguage(Seite)
                        End If
                    End If

                    ' Each line becomes a child of the root, with the page name as its text and
                    ' the content in its Tag, which ViewProjectDat later reads. Repeated page
                    ' names give separate nodes.
                    iTreefind = .Nodes(nodeNew).Nodes.Add(New TreeNode(Seite))
                    .Nodes(nodeNew).Nodes(iTreefind).Tag = Inhalt
                Loop
                .ExpandAll()
                ' Set to True only when the file existed and every line was read. An error on any
                ' line leaves the flag as it was.
                XpInhalt_Project = True
            End With

            ' Closing the reader also closes the underlying FileStream.
            hFile.Close()

        Else
            ' With no project file, the tree is reset to the bare root and the page content flag
            ' is cleared. cProAnzWin is zeroed only when cWinPanelPosX is set.
            If cWinPanelPosX = True Then
                cProAnzWin = 0
            End If
            With TrvProject
                .Nodes.Clear()
                .Indent = 19
                nodeNew = .Nodes.Add(New TreeNode("Project"))
                XpInhalt_Project = False
            End With
        End If

        Exit Sub
ErrorHandler:
        ' hFs is Nothing when the error happens before the file is opened, so it is checked before
        ' closing.
        If Not hFs Is Nothing Then hFs.Close()
    End Sub
#End Region

#Region "AddItemProjekt"
    '########################################################################################################
    Private Function AddItemProject(ByVal sNewItem As String, ByVal sSubItem As String) As Boolean

        ' Any error returns False through the empty handler. The line is written to the file
        ' before the tree is updated, so a failure in the tree step leaves the line in the file
        ' while the function still returns False.
        On Error GoTo Err_ICreateItem
        Dim fs As FileStream
        Dim iTrvIndexAdd As Integer = 0
        AddItemProject = False
        Dim cTrenner As Char = Chr(149)

        ' FileMode.Append creates the file if it is missing and allows only write access.
        fs = New FileStream(Projectverzeichnis, FileMode.Append, FileAccess.Write)
        Dim sw1 As New StreamWriter(fs, System.Text.Encoding.Default)
        ' For example, sNewItem "Intro" and sSubItem "abc" write "Intro<Chr(149)>abc", which
        ' LoadProjectFromFile splits back into the same two parts. A page name that itself
        ' contains the separator would be cut at its first occurrence on reload.
        Dim Newitem As String = sNewItem & cTrenner & sSubItem
        sw1.BaseStream.Seek(0, SeekOrigin.End)
        sw1.WriteLine(Newitem)
        sw1.Close()
        Dim iTreefindNew As Integer
        With TrvProject
            .Indent = 19
            .HideSelection = False
            .Scrollable = True
            ' Requires a root node at index 0. On an empty tree this line raises an error, and the
            ' function returns False even though the file line is already written.
            iTreefindNew = .Nodes(iTrvIndexAdd).Nodes.Add(New TreeNode(sNewItem))
            .Nodes(iTrvIndexAdd).Nodes(iTreefindNew).Tag = sSubItem

        End With

        TrvProject.Refresh()
        AddItemProject = True

        Exit Function
Err_ICreateItem:
    End Function
#End Region

#Region "TrvProject_AfterSelect"
    ''' <summary>
    ''' Stops at once when no project is open.
    ''' </summary>
    Private Sub TrvProject_AfterSelect(ByVal sender As Object, _
                                       ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TrvProject.AfterSelect
        If XpProject_Open = False Then
            Exit Sub
        End If

    End Sub
#End Region


#Region "zeigt den ProjektDatensatz an"
    '########################################################################################################
    '########################################################################################################
    '######################################## zeigt den ProjektDatensatz an
    '########################################################################################################
    '########################################################################################################
    Private Sub ViewProjectDat()


        ' Any error, such as having no node selected, ends the routine silently.
        On Error GoTo ErrorDat
        Dim selectnode As TreeNode = TrvProject.SelectedNode
        Dim SeitenInhalt As String = selectnode.Text
        Dim SeitenTag As String = CType(selectnode.Tag, String)

        ' Nodes with a blank Tag are skipped. The root "Project" node has no Tag and Trim of
        ' Nothing gives "", so selecting the root shows nothing.
        If Trim(SeitenTag) = "" Then Exit Sub
        ' The panel is opened only when it is not already the active page. Its language and field
        ' state are set up every time.
        If Project_Activ_Page <> "XpProjectDat" Then
            XpProjectDat_Open()
        End If
        XpProjectDat_Language()
        Enabled_True_XpProjectDat()

        ' ReadProjectIni is passed the node's text (the page name), not its Tag. On failure a
        ' message is shown; on success editing is offered and Discard stays locked until a change
        ' is made.
        If ReadProjectIni(SeitenInhalt) = False Then

            XpMsgInfo(ResString("9564", Select_Language), "")
        Else
            Btn_Bearbeiten.Enabled = True

            Btn_Verwerfen.Enabled = False

        End If

        ' The fields are locked again whether or not the read succeeded, so a viewed record stays
        ' read-only until Btn_Bearbeiten unlocks it.
        Enabled_False_XpProjectDat()
        Exit Sub
ErrorDat:

    End Sub
#End Region

#Region "Bilder anzeigen als Miniatur oder im Datenblatt"
    '########################################################################################################
    '########################################################################################################
    '######################################## Bilder anzeigen als Miniatur oder im Datenblatt
    '########################################################################################################
    '########################################################################################################

    Private Sub ViewPicture(ByVal sPic As System.Windows.Forms.PictureBox, _
                            ByVal sPfad As String, ByVal sPicSize As Integer)
        On Error GoTo ErrorPic
        ' A missing file does nothing, so the picture box keeps its previous image.
        If File.Exists(sPfad) = True Then

            ' A copy of the bitmap read from the file, for under Mono a JPEG read from a file or
            ' stream is not drawn on screen.
            ' The file and the bitmap read from it are released once copied.
            Dim picFile As FileStream = File.OpenRead(sPfad)
            Dim picRead As New Bitmap(picFile)
            Dim pic As New Bitmap(picRead)
            picRead.Dispose()
            picFile.Close()

            ' Sizes 16 are centred and sizes 32 and 48 are stretched. Any other size stretches
            ' only an image wider than the box: an 800-pixel-wide image in a 400-pixel box is
            ' stretched, while a 200-pixel-wide one is centred. Height is not compared.
            Select Case sPicSize
                Case 16
                    sPic.SizeMode = PictureBoxSizeMode.CenterImage
                Case 32
                    sPic.SizeMode = PictureBoxSizeMode.StretchImage
                Case 48
                    sPic.SizeMode = PictureBoxSizeMode.StretchImage
                Case Else
                    If pic.Width > sPic.Width Then
                        sPic.SizeMode = PictureBoxSizeMode.StretchImage
                    Else
                        sPic.SizeMode = PictureBoxSizeMode.CenterImage
                    End If
            End Select

            sPic.Image = pic

        End If
        Exit Sub

' A file that cannot be read as an image ends the routine here without a message.
ErrorPic:
    End Sub
#End Region

    Private Sub ProDatChange()
        ' Changes are flagged only in edit mode 2, which Btn_Bearbeiten sets. In mode 1 (new
        ' project) and mode 0 nothing happens, so Discard stays locked for them.
        If Project_Modus = 2 Then
            Btn_Verwerfen.Enabled = True
            ProjectDatChange = True
        End If
    End Sub

End Class
