' Lets the author view and start help pages in two page layouts, numbered 18 and 19, and unlink
' pages from the content tree. Opening a page from the context menu clears the shared cl1_Pr
' fields, shows the layout panel, reads the page's .dat file into those fields, copies them into
' the controls, fills the Kapitel and Rubrik combos from TrvInhalt, and locks the controls. That
' order matters because the loader and VariToControls communicate only through the cl1_Pr fields.
' Form-wide flags such as Layout_Edit, Project_Activ_Page, LayoutDatChange, vZAusRicht and
' Pic_Focus carry state between the menu handlers, the panel open and close routines, and the
' change handlers.
#Region " Imports "

Imports System.IO
Imports System.Text


Imports System.ComponentModel
Imports System.Math

Imports System.Resources


#End Region


Partial Public Class FrmAuthor
    Inherits System.Windows.Forms.Form



#Region " Layout 18 "

    ''' <summary>
    ''' Reads ProjectLayoutIni &amp; pSiteNo &amp; ".dat" line by line into the cl1_Pr fields for
    ''' the given layout. The first four characters of each line are the key. Layout 18 reads Pr01
    ''' to Pr08 and layout 19 reads Pr01 to Pr04. The result is True only if at least one line was
    ''' read and end of file came before any blank or whitespace-only line. A missing file, an empty
    ''' file or a blank line gives False. Lines after the first blank line are not parsed.
    ''' </summary>
    Private Function LoadLayoutFileIni_Null(ByVal pSiteNo As String, ByVal pLayoutNo As Integer) As Boolean

        ' Any runtime error jumps to Layout_Fehler, which closes the reader and returns the result
        ' as it stood at that moment.
        On Error GoTo Layout_Fehler

        Dim cFileName As String
        Dim cZeileninhalt As String
        Dim cZeilenkennung As String

        Dim nLen As Integer
        Dim nLength As Integer
        Dim nStartPos As Integer
        Dim r As StreamReader

        ' pSiteNo is used exactly as given. MnuCon_Side_Activate passes the number after Val, so a
        ' site "007" looks for ProjectLayoutIni & "7.dat".
        cFileName = ProjectLayoutIni & pSiteNo & ".dat"
        LoadLayoutFileIni_Null = False

        If File.Exists(cFileName) Then

            ' FileShare.ReadWrite lets the file be read even while another handle has it open for
            ' writing.
            Dim F As New FileStream(cFileName, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
            r = New StreamReader(F, System.Text.Encoding.Default)

            r.BaseStream.Seek(0, SeekOrigin.Begin)
            While r.Peek() > -1

                cZeileninhalt = r.ReadLine()
                If Trim(cZeileninhalt) <> "" Then 'Es wurden Inhalte gefunden


                    LoadLayoutFileIni_Null = True
                    ' The key is characters 1 to 4 and values start at character 6. Character 5 is
                    ' a separator and is never checked.
                    cZeilenkennung = Mid(cZeileninhalt, 1, 4)
                    Select Case pLayoutNo

                        Case 18

                            Select Case cZeilenkennung
                                Case "Pr01"
                                    ' Pr01 takes only two characters, positions 6 and 7. For
                                    ' example, "Pr01=18x" yields "18".
                                    cl1_Pr01 = Mid(cZeileninhalt, 6, 2)
                                Case "Pr02"
                                    nStartPos = 6
                                    nLen = Len(cZeileninhalt)
                                    nLength = nLen - nStartPos
                                    cl1_Pr02 = Mid(cZeileninhalt, nStartPos, nLength + 1)
                                Case "Pr03"
                                    nStartPos = 6
                                    nLen = Len(cZeileninhalt)
                                    nLength = nLen - nStartPos
                                    cl1_Pr03 = Mid(cZeileninhalt, nStartPos, nLength + 1)
                                Case "Pr04"
                                    nStartPos = 6
                                    nLen = Len(cZeileninhalt)
                                    nLength = nLen - nStartPos
                                    cl1_Pr04 = Mid(cZeileninhalt, nStartPos, nLength + 1)
                                    ' A stored "0" becomes "Select", the placeholder text
                                    ' Layout_18_CleerField puts in the combos and KapitelCheck
                                    ' treats as no choice.
                                    If cl1_Pr04 = "0" Then cl1_Pr04 = "Select"
                                Case "Pr05"
                                    nStartPos = 6
                                    nLen = Len(cZeileninhalt)
                                    nLength = nLen - nStartPos
                                    cl1_Pr05 = Mid(cZeileninhalt, nStartPos, nLength + 1)
                                Case "Pr06"
                                    nStartPos = 6
                                    nLen = Len(cZeileninhalt)
                                    nLength = nLen - nStartPos
                                    cl1_Pr06 = Mid(cZeileninhalt, nStartPos, nLength + 1)
                                    ' Semicolons in the stored value become CR LF, so a multi-line
                                    ' title fits on one file line. Pr08 below uses the same
                                    ' encoding.
                                    cl1_Pr06 = Replace(cl1_Pr06, ";", vbCrLf)
                                Case "Pr07"
                                    nStartPos = 6
                                    nLen = Len(cZeileninhalt)
                                    nLength = nLen - nStartPos
                                    cl1_Pr07 = Mid(cZeileninhalt, nStartPos, nLength + 1)

                                Case "Pr08"
                                    nStartPos = 6
                                    nLen = Len(cZeileninhalt)
                                    nLength = nLen - nStartPos
                                    cl1_Pr08 = Mid(cZeileninhalt, nStartPos, nLength + 1)
                                    cl1_Pr08 = Replace(cl1_Pr08, ";", vbCrLf)

                            End Select

                        ' Layout 19 reads only the first four keys here. Any other key in the file
                        ' is ignored for this layout.
                        Case 19

                            Select Case cZeilenkennung
                                Case "Pr01"
                                    cl1_Pr01 = Mid(cZeileninhalt, 6, 2)
                                Case "Pr02"
                                    nStartPos = 6
                                    nLen = Len(cZeileninhalt)
                                    nLength = nLen - nStartPos
                                    cl1_Pr02 = Mid(cZeileninhalt, nStartPos, nLength + 1)
                                Case "Pr03"
                                    nStartPos = 6
                                    nLen = Len(cZeileninhalt)
                                    nLength = nLen - nStartPos
                                    cl1_Pr03 = Mid(cZeileninhalt, nStartPos, nLength + 1)
                                Case "Pr04"
                                    nStartPos = 6
                                    nLen = Len(cZeileninhalt)
                                    nLength = nLen - nStartPos
                                    cl1_Pr04 = Mid(cZeileninhalt, nStartPos, nLength + 1)
                                    If cl1_Pr04 = "0" Then cl1_Pr04 = "Select"

                            End Select


                    End Select

                Else

                    ' A blank line ends parsing and forces the result to False, even if earlier
                    ' lines were read.
                    LoadLayoutFileIni_Null = False
                    Exit While

                End If

            End While

            ' Closing the StreamReader also closes the FileStream F it wraps.
            r.Close()

        End If

        Exit Function

Layout_Fehler:
        ' r is Nothing if the error happened before the reader was created, for example while
        ' opening the FileStream.
        If Not r Is Nothing Then r.Close()

    End Function

    ''' <summary>
    ''' Copies the cl1_Pr fields into the controls of the given layout, so it must run after
    ''' LoadLayoutFileIni_Null. Errors end the Sub silently through Layout_Fehler, which leaves the
    ''' remaining controls as they were.
    ''' </summary>
    Private Sub VariToControls(ByVal sLayout As Integer)

        On Error GoTo Layout_Fehler

        Dim cDatei As String

        Select Case sLayout

            Case 18

                Tx_Help_1_Seitennummer.Text = cl1_Pr02

                ' The page number is shown from Pr02 but cannot be edited here.
                Tx_Help_1_Seitennummer.Enabled = False

                Cb_Help_1_Kapitel_Select.Text = cl1_Pr03
                Cb_Help_1_Rubrik_Select.Text = cl1_Pr04

                If Trim(cl1_Pr05) <> "" Then

                    ' The Tag keeps the bare file name from Pr05, while the image shown is the
                    ' "mini" variant. For example, Pr05 "a.png" loads ProjectPfadSidePic &
                    ' "minia.png".
                    Pic_Help_1_ScreenShot_Pic.Tag = cl1_Pr05

                    cDatei = ProjectPfadSidePic & Trim("mini" & cl1_Pr05)

                    ViewPicture(Pic_Help_1_ScreenShot_Pic, cDatei, 100)

                End If

                Tx_Help_1_ScreeShot_Title.Text = cl1_Pr06

                ' Only the exact words "left" or "center" (after Trim) change the radio buttons.
                ' Any other value leaves them unchanged. Setting Checked raises their
                ' CheckedChanged handlers, which rewrite vZAusRicht and call cLayoutDatChange.
                Select Case Trim(cl1_Pr07)

                    Case "left"

                        RD_Help_1_ScreenShot_Ausricht_1.Checked = True
                        RD_Help_1_ScreenShot_Ausricht_2.Checked = False

                    Case "center"

                        RD_Help_1_ScreenShot_Ausricht_1.Checked = False
                        RD_Help_1_ScreenShot_Ausricht_2.Checked = True

                End Select

                ' Setting Text raises Tx_Help_1_Text_TextChanged and thus cLayoutDatChange, as
                ' does the title assignment above.
                Tx_Help_1_Text.Text = cl1_Pr08

            ' Layout 19 fills only the page number and the two combos here. Its other data is
            ' loaded by Help_2_TblLoad in the caller.
            Case 19

                Tx_Help_2_Seitennummer.Text = cl1_Pr02

                Tx_Help_2_Seitennummer.Enabled = False

                Cb_Help_2_Kapitel_Select.Text = cl1_Pr03
                Cb_Help_2_Rubrik_Select.Text = cl1_Pr04

        End Select

        Exit Sub

Layout_Fehler:

    End Sub

#End Region


#Region " Layout Variablen "

    ''' <summary>
    ''' Opens the selected tree page for viewing. This runs only with a project open and Layout_Edit
    ''' True. Any error, including a non-numeric layout number in CInt, exits silently through
    ''' SIDECONTEXTERR.
    ''' </summary>
    Private Sub MnuCon_Side_Activate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MnuCon_Side.Activate

        On Error GoTo SIDECONTEXTERR

        Dim cSite As String
        Dim iSite As Integer
        Dim cLayoutNummer As String

        If XpProject_Open = True And Layout_Edit = True Then

            cSite = NoteIndex_SiteNo()
            ' Val reads leading digits only, so "012abc" becomes 12 and a non-numeric value
            ' becomes 0, which skips all of the work below.
            iSite = Val(cSite)
            ' Assigning the Integer back to the String drops leading zeros, so "007" becomes "7".
            ' This normalized form is what both the layout lookup and the .dat file name receive.
            cSite = iSite

            If iSite > 0 Then

                ' Clearing first keeps values from the previously opened page out of the fields
                ' that the loader does not overwrite.
                Call ClearToVari()

                SelectAktivPanel()
                cLayoutNummer = LyoutNummerFromFile(cSite)

                Select Case CInt(cLayoutNummer)

                    Case 18 ' 1 Site ( Normaler Page-Master )

                        Call Help_1_Open()
                        Call Help_1_Language()

                        ' The layout number string is converted implicitly to the Integer
                        ' parameter. The Boolean result is not used.
                        Call LoadLayoutFileIni_Null(cSite, cLayoutNummer)
                        Call VariToControls(cLayoutNummer)

                        Call LoadComboBoxFromTreeView(Cb_Help_1_Kapitel_Select, TrvInhalt, 1)
                        Call LoadComboBoxFromTreeView(Cb_Help_1_Rubrik_Select, TrvInhalt, 2)

                        ' The panel is left read-only. The controls are re-enabled only by
                        ' Help_1_OpenControlls.
                        Call Help_1_CloseControlls()

                    Case 19

                        Call Help_2_Open()
                        Call Help_2_Language()

                        Call LoadLayoutFileIni_Null(cSite, cLayoutNummer)
                        Call Help_2_TblLoad(cSite)
                        Call VariToControls(cLayoutNummer)

                        Call LoadComboBoxFromTreeView(Cb_Help_2_Kapitel_Select, TrvInhalt, 1)
                        Call LoadComboBoxFromTreeView(Cb_Help_2_Rubrik_Select, TrvInhalt, 2)

                        Call Help_2_CloseControlls()

                End Select


                ' These button states are set whenever iSite > 0, even when the layout number is
                ' neither 18 nor 19 and no panel was opened.
                Btn_LayoutWahl.Enabled = True
                Btn_Uebernehmen.Enabled = False
                Btn_Verwerfen.Enabled = False

                Btn_Bearbeiten.Enabled = True
                Btn_Delete.Enabled = True
                Btn_Create.Enabled = True
                Btn_eBook.Enabled = True
                Btn_eBook_Web.Enabled = True

            End If

        End If

        Exit Sub

SIDECONTEXTERR:

        Exit Sub

    End Sub

    ''' <summary>
    ''' Removes the page link from the selected tree node after a yes/no prompt. This is allowed
    ''' only while a project is open and no layout panel is active (Project_Activ_Page is ""). If no
    ''' node is selected, accessing .Text raises an error and the handler exits silently.
    ''' </summary>
    Private Sub MnuCon_SideDel_Activate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MnuCon_SideDel.Activate

        On Error GoTo DELETEDSITE

        Dim objTreeNode As TreeNode
        Dim cName As String
        Dim cTagName As String
        Dim cRestString As String
        Dim iNameLen As Integer
        Dim cNummer As String
        Dim cCutName As String
        iNameLen = 0


        cNummer = "000"

        If XpProject_Open = True And Project_Activ_Page = "" Then


            objTreeNode = TrvInhalt.SelectedNode
            cName = objTreeNode.Text
            cTagName = CType(objTreeNode.Tag, String)

            'Tag wird abgefragt ob ein Screen Link hinterlegt ist
            If cTagName <> "" Then

                Call XpMsgYesNo(ResString("9617", Select_Language), "")

                ' The removal proceeds only when AntYesNo is 1 after the prompt.
                If AntYesNo = 1 Then


                    iNameLen = Len(cName)
                    ' The node text is rebuilt by keeping characters 1 to 6, writing "000", and
                    ' appending the left-trimmed text from character 11 onward. For example,
                    ' "01.02 018 Intro" becomes "01.02 000 Intro". A text shorter than 10
                    ' characters makes the Mid length negative and ends in the handler.
                    cNummer = Mid(cName, 1, 6)

                    cCutName = Mid(cName, 11, iNameLen - 10)

                    cRestString = cNummer & "000" & " " & LTrim(cCutName)

                    objTreeNode.Text = cRestString

                    ' An empty Tag marks the node as having no linked page. SaveVzFile then
                    ' persists the changed tree.
                    objTreeNode.Tag = ""

                    SaveVzFile()


                    Call XpMsgInfo(ResString("9616", Select_Language), "")

                End If

            End If

        End If

        Exit Sub

DELETEDSITE:

        Exit Sub

    End Sub

    ''' <summary>
    ''' Pic_Focus is the picture box last right-clicked (see Pic_Help_1_ScreenShot_Pic_MouseDown).
    ''' ClearToVari resets it to Nothing.
    ''' </summary>
    Private Sub Mnu_Layout_Color_Select_Activate(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Mnu_Layout_Color_Select.Activate

        Call ColorSelectLayout(Pic_Focus)

    End Sub

    ''' <summary>
    ''' Performs the same node rewrite as MnuCon_SideDel_Activate, but without the project and panel
    ''' checks or the confirmation prompt, and shows message 9620 instead of 9616.
    ''' </summary>
    Private Sub DeletedLayoutSite()

        On Error GoTo DELETEDSITE

        Dim objTreeNode As TreeNode
        Dim cName As String
        Dim cTagName As String
        Dim cRestString As String
        Dim iNameLen As Integer
        Dim cNummer As String
        Dim cCutName As String
        iNameLen = 0


        cNummer = "000"
        objTreeNode = TrvInhalt.SelectedNode
        cName = objTreeNode.Text
        cTagName = CType(objTreeNode.Tag, String)

        'Tag wird abgefragt ob ein Screen Link hinterlegt ist
        If cTagName <> "" Then


            iNameLen = Len(cName)
            cNummer = Mid(cName, 1, 6)

            cCutName = Mid(cName, 11, iNameLen - 10)

            cRestString = cNummer & "000" & " " & LTrim(cCutName)

            objTreeNode.Text = cRestString

            objTreeNode.Tag = ""

            SaveVzFile()


            Call XpMsgInfo(ResString("9620", Select_Language), "")

        End If

        Exit Sub

DELETEDSITE:

    End Sub

    ''' <summary>
    ''' Marks the open layout as changed and enables the discard button. It acts only when
    ''' Layout_Edit = 1. Change handlers call it, including changes made in code by VariToControls
    ''' and Layout_18_CleerField.
    ''' </summary>
    Private Sub cLayoutDatChange()

        If Layout_Edit = 1 Then

            LayoutDatChange = True

            If Btn_Verwerfen.Enabled = False Then

                Btn_Verwerfen.Enabled = True

            End If

        End If

    End Sub

    Private Sub Mnu_Layout_PicLoad_Activate(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Mnu_Layout_PicLoad.Activate

        Call PictureLoad(Pic_Focus, 0, Pic_Focus.Width, Pic_Focus.Height)

    End Sub

    Private Sub Mnu_Layout_PicDel_Activate(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Mnu_Layout_PicDel.Activate

        Call IconDeleted(Pic_Focus)

    End Sub

    ''' <summary>
    ''' Resets all form-wide layout state before a page is loaded. Note that vZAusRicht defaults to
    ''' "center" and vZPageAusricht to "left" here, while Layout_18_CleerField later sets both to
    ''' "". Pr09 to Pr32 are cleared as well, although this part of the form reads only up to Pr08.
    ''' </summary>
    Public Sub ClearToVari()

        Pic_Focus = Nothing
        Tex_Focus = Nothing

        vZAusRicht = "center"
        vZPageAusricht = "left"

        vZSelectGroup = ""
        vZSelectGroupText = ""
        vZSelectIndex = 0

        cHelp_Var_1 = ""
        cHelp_Var_2 = ""
        cHelp_Var_3 = ""
        cHelp_Var_4 = ""
        cHelp_Var_5 = ""
        cHelp_Var_6 = ""

        Help_2_sTrv_Kennung = ""
        Help_2_TableSelect = ""

        Cb_Help_2_Table_Select.Items.Clear()

        cl1_Pr01 = ""
        cl1_Pr02 = ""
        cl1_Pr03 = ""
        cl1_Pr04 = ""
        cl1_Pr05 = ""
        cl1_Pr06 = ""
        cl1_Pr07 = ""
        cl1_Pr08 = ""
        cl1_Pr09 = ""
        cl1_Pr10 = ""
        cl1_Pr11 = ""
        cl1_Pr12 = ""
        cl1_Pr13 = ""
        cl1_Pr14 = ""
        cl1_Pr15 = ""
        cl1_Pr16 = ""
        cl1_Pr17 = ""
        cl1_Pr18 = ""
        cl1_Pr19 = ""
        cl1_Pr20 = ""
        cl1_Pr21 = ""
        cl1_Pr22 = ""
        cl1_Pr23 = ""
        cl1_Pr24 = ""
        cl1_Pr25 = ""
        cl1_Pr26 = ""
        cl1_Pr27 = ""
        cl1_Pr28 = ""
        cl1_Pr29 = ""
        cl1_Pr30 = ""
        cl1_Pr31 = ""
        cl1_Pr32 = ""

    End Sub

    ''' <summary>
    ''' Takes the first two characters of cKapitelEintrag plus ".00" and scans ProjectInhaltStructur
    ''' for lines starting with that text. For example, "03 Setup" gives "03.00". A line "03.00 012
    ''' Setup" has page 12 at characters 7 to 9 and makes the result False. Lines with page 000 are
    ''' skipped. True means no such line has a page above zero. Any error, such as a missing file or
    ''' a non-numeric page, gives False.
    ''' </summary>
    Private Function RubrikKapitelCheck(ByVal cKapitelEintrag As String) As Boolean

        On Error GoTo Layout_Fehler

        Dim cZeileninhalt As String
        Dim cKapitel As String
        Dim cRubrik As String
        Dim cSeite As String

        Dim iSeite As Integer

        RubrikKapitelCheck = False

        cKapitel = Mid(cKapitelEintrag, 1, 2) & ".00"

        Dim F As New FileStream(ProjectInhaltStructur, FileMode.Open, FileAccess.Read)
        Dim r As New StreamReader(F, System.Text.Encoding.Default)

        r.BaseStream.Seek(0, SeekOrigin.Begin)
        While r.Peek() > -1

            cZeileninhalt = r.ReadLine()
            iSeite = Len(cZeileninhalt)

            If iSeite > 0 Then

                cRubrik = Mid(cZeileninhalt, 1, 5)

                If cKapitel = cRubrik Then

                    cSeite = Mid(cZeileninhalt, 7, 3)

                    ' CInt on characters 7 to 9 expects the same "NNN" page field that the delete
                    ' routines reset to "000".
                    iSeite = CInt(cSeite)
                    cSeite = iSeite

                    If cSeite > 0 Then


                        RubrikKapitelCheck = False
                        Call r.Close()
                        Return RubrikKapitelCheck

                    End If

                End If

            End If

        End While

        r.Close()

        RubrikKapitelCheck = True
        Exit Function

Layout_Fehler:
        If Not r Is Nothing Then r.Close()

        RubrikKapitelCheck = False
    End Function

    ''' <summary>
    ''' Returns True only when cRubrik is not "Select" and both values start with the same two
    ''' characters. For example, "02 Basics" with "02.03 Menus" gives True, while "02 Basics" with
    ''' "03.01 Menus" gives False.
    ''' </summary>
    Private Function KapitelCheck(ByVal cKapitel As String, ByVal cRubrik As String) As Boolean

        On Error GoTo Layout_Fehler

        Dim cKapitelEintrag As String
        Dim cRubrikEintrag As String

        KapitelCheck = False

        cKapitelEintrag = Mid(cKapitel, 1, 2)
        cRubrikEintrag = Mid(cRubrik, 1, 2)

        If Trim(cRubrik) <> "Select" Then

            If cKapitelEintrag = cRubrikEintrag Then

                KapitelCheck = True
                Exit Function

            Else

                KapitelCheck = False
                Exit Function

            End If

        Else

            KapitelCheck = False
            Exit Function

        End If

        Exit Function

Layout_Fehler:

        KapitelCheck = False

    End Function


#End Region

#Region " Layout Help_1 "

#Region " Help_1 Öffnen "

    ''' <summary>
    ''' Shows the layout 18 panel at a fixed size and position and sets the form-wide mode flags. A
    ''' non-empty Project_Activ_Page blocks MnuCon_SideDel_Activate until Help_1_Close clears it.
    ''' LayoutDatChange starts as False so the page counts as unchanged.
    ''' </summary>
    Private Sub Help_1_Open()

        XpLayout_Help_1.Size = New System.Drawing.Size(657, 734)
        XpLayout_Help_1.Location = New System.Drawing.Point(2, 2)

        XpLayout_Help_1.Visible = True
        XpLayout_Help_1.Refresh()

        Project_Activ_Page = "XpLayout_Help_1"
        SelectProject_Type = 3
        Layout_Select = 18
        Layout_Edit = True

        LayoutDatChange = False

    End Sub

    ''' <summary>
    ''' Hides and shrinks the panel and clears the mode flags. Layout_Select ends as -1 because the
    ''' assignment of 0 is overwritten two lines later.
    ''' </summary>
    Private Sub Help_1_Close()

        XpLayout_Help_1.Visible = False
        XpLayout_Help_1.Size = New System.Drawing.Size(10, 10)
        XpLayout_Help_1.Location = New System.Drawing.Point(368, 512)
        XpLayout_Help_1.Refresh()

        Project_Activ_Page = ""
        Layout_Select = 0
        SelectProject_Type = 0

        Layout_Select = -1

    End Sub

    ''' <summary>
    ''' Starts a new, empty layout 18 page. Layout_18_CleerField runs after the combos are filled,
    ''' so both show "Select". Only Btn_Uebernehmen stays enabled while the page is being created.
    ''' </summary>
    Private Sub Mnu_Layout_Help_1_Activate(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Mnu_Layout_Help_1.Activate

        On Error GoTo Kein_Project

        If XpProject_Open = True Then

            SelectAktivPanel()

            Call Help_1_Open()
            Help_1_Language()
            Call LoadComboBoxFromTreeView(Cb_Help_1_Kapitel_Select, TrvInhalt, 1)
            Call LoadComboBoxFromTreeView(Cb_Help_1_Rubrik_Select, TrvInhalt, 2)
            Call Layout_18_CleerField()
            Call Help_1_CloseControlls()

            Btn_Uebernehmen.Enabled = True
            Btn_Bearbeiten.Enabled = False
            Btn_Create.Enabled = False
            Btn_Delete.Enabled = False

            Btn_eBook.Enabled = False
            Btn_eBook_Web.Enabled = False

        End If

        Exit Sub

Kein_Project:

    End Sub


#End Region

#Region " Language "

    ''' <summary>
    ''' Sets captions and tooltips from ResString ids in Select_Language. The hover and focus
    ''' handlers below reuse the same tooltip ids for the status bar text.
    ''' </summary>
    Private Sub Help_1_Language()

        'Name vom Layout auf die Extender- Leiste

        XpLayout_Help_1.HeaderText = ResString("932", Select_Language)

        XpBox1_Help_1.HeaderText = ResString("574", Select_Language)
        XpBox2_Help_1.HeaderText = ResString("9596", Select_Language)

        Lbl_Help_1_Kapitel_Select.Text = ResString("9678", Select_Language)
        ToolTip.SetToolTip(Lbl_Help_1_Kapitel_Select, ResString("9679", Select_Language))

        Lbl_Help_1_Rubrik_Select.Text = ResString("9680", Select_Language)
        ToolTip.SetToolTip(Lbl_Help_1_Rubrik_Select, ResString("9681", Select_Language))

        Lbl_Help_1_Seitennummer.Text = ResString("9595", Select_Language)
        ToolTip.SetToolTip(Lbl_Help_1_Seitennummer, ResString("9604", Select_Language))

        Lbl_Help_1_ScreenShot_Pic.Text = ResString("933", Select_Language)
        ToolTip.SetToolTip(Lbl_Help_1_ScreenShot_Pic, ResString("934", Select_Language))

        Lbl_Help_1_ScreenShot_Ausricht.Text = ResString("935", Select_Language)
        ToolTip.SetToolTip(Lbl_Help_1_ScreenShot_Ausricht, ResString("936", Select_Language))

        RD_Help_1_ScreenShot_Ausricht_1.Text = ResString("9702", Select_Language)
        ToolTip.SetToolTip(RD_Help_1_ScreenShot_Ausricht_1, ResString("937", Select_Language))

        RD_Help_1_ScreenShot_Ausricht_2.Text = ResString("9704", Select_Language)
        ToolTip.SetToolTip(RD_Help_1_ScreenShot_Ausricht_2, ResString("938", Select_Language))

        Lbl_Help_1_ScreeShot_Title.Text = ResString("939", Select_Language)
        ToolTip.SetToolTip(Lbl_Help_1_ScreeShot_Title, ResString("940", Select_Language))

        Lbl_Help_1_Text.Text = ResString("941", Select_Language)
        ToolTip.SetToolTip(Lbl_Help_1_Text, ResString("942", Select_Language))

    End Sub


#End Region

#Region " MouseHover "

    ''' <summary>
    ''' Pointing at the panel or its group boxes clears StBarP1. The field handlers that follow put
    ''' each field's tooltip text there instead.
    ''' </summary>
    Private Sub XpLayout_Help_1_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles XpLayout_Help_1.MouseHover

        StBarP1.Text = ""

    End Sub

    Private Sub XpBox1_Help_1_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles XpBox1_Help_1.MouseHover

        StBarP1.Text = ""

    End Sub

    Private Sub XpBox2_Help_1_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles XpBox2_Help_1.MouseHover

        StBarP1.Text = ""

    End Sub

    Private Sub Lbl_Help_1_Kapitel_Select_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles Lbl_Help_1_Kapitel_Select.MouseHover

        StBarP1.Text = ResString("9679", Select_Language)

    End Sub

    Private Sub Lbl_Help_1_Rubrik_Select_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles Lbl_Help_1_Rubrik_Select.MouseHover

        StBarP1.Text = ResString("9681", Select_Language)


    End Sub

    Private Sub Cb_Help_1_Kapitel_Select_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cb_Help_1_Kapitel_Select.GotFocus

        StBarP1.Text = ResString("9679", Select_Language)

    End Sub

    Private Sub Cb_Help_1_Kapitel_Select_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cb_Help_1_Kapitel_Select.MouseHover

        StBarP1.Text = ResString("9679", Select_Language)

    End Sub

    Private Sub Cb_Help_1_Rubrik_Select_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cb_Help_1_Rubrik_Select.GotFocus

        StBarP1.Text = ResString("9681", Select_Language)

    End Sub

    Private Sub Cb_Help_1_Rubrik_Select_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cb_Help_1_Rubrik_Select.MouseHover

        StBarP1.Text = ResString("9681", Select_Language)

    End Sub

    Private Sub Lbl_Help_1_Seitennummer_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles Lbl_Help_1_Seitennummer.MouseHover

        StBarP1.Text = ResString("9604", Select_Language)

    End Sub

    Private Sub Pic_Help_1_ScreenShot_Pic_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Pic_Help_1_ScreenShot_Pic.GotFocus

        StBarP1.Text = ResString("934", Select_Language)

    End Sub

    Private Sub RD_Help_1_ScreenShot_Ausricht_1_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles RD_Help_1_ScreenShot_Ausricht_1.MouseHover

        StBarP1.Text = ResString("937", Select_Language)

    End Sub

    Private Sub RD_Help_1_ScreenShot_Ausricht_1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles RD_Help_1_ScreenShot_Ausricht_1.GotFocus

        StBarP1.Text = ResString("937", Select_Language)


    End Sub

    ''' <summary>
    ''' Only the button that becomes checked acts. vZAusRicht then holds "left" or "center", the
    ''' same words VariToControls reads from Pr07.
    ''' </summary>
    Private Sub RD_Help_1_ScreenShot_Ausricht_1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RD_Help_1_ScreenShot_Ausricht_1.CheckedChanged

        If RD_Help_1_ScreenShot_Ausricht_1.Checked = True Then

            vZAusRicht = "left"
            Call cLayoutDatChange()

        End If

    End Sub

    Private Sub RD_Help_1_ScreenShot_Ausricht_2_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles RD_Help_1_ScreenShot_Ausricht_2.MouseHover

        StBarP1.Text = ResString("938", Select_Language)

    End Sub

    Private Sub RD_Help_1_ScreenShot_Ausricht_2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles RD_Help_1_ScreenShot_Ausricht_2.GotFocus

        StBarP1.Text = ResString("938", Select_Language)

    End Sub

    Private Sub RD_Help_1_ScreenShot_Ausricht_2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RD_Help_1_ScreenShot_Ausricht_2.CheckedChanged

        If RD_Help_1_ScreenShot_Ausricht_2.Checked = True Then

            vZAusRicht = "center"
            Call cLayoutDatChange()

        End If

    End Sub

    Private Sub Tx_Help_1_ScreeShot_Title_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tx_Help_1_ScreeShot_Title.GotFocus

        StBarP1.Text = ResString("940", Select_Language)

    End Sub

    ''' <summary>
    ''' Any typing in the title marks the page as changed.
    ''' </summary>
    Private Sub Tx_Help_1_ScreeShot_Title_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tx_Help_1_ScreeShot_Title.TextChanged
        Call cLayoutDatChange()
    End Sub

    Private Sub Tx_Help_1_Text_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tx_Help_1_Text.GotFocus

        StBarP1.Text = ResString("942", Select_Language)

    End Sub

    Private Sub Tx_Help_1_Text_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tx_Help_1_Text.TextChanged

        Call cLayoutDatChange()

    End Sub


#End Region

#Region " Layout Beenden "

    ''' <summary>
    ''' Resets the layout 18 fields to their empty state. The page number box is enabled only
    ''' briefly while it is cleared, then disabled again.
    ''' </summary>
    Private Sub Layout_18_CleerField()

        Cb_Help_1_Kapitel_Select.Text = "Select"
        Cb_Help_1_Rubrik_Select.Text = "Select"

        Tx_Help_1_Seitennummer.Enabled = True
        Tx_Help_1_Seitennummer.Text = ""
        Tx_Help_1_Seitennummer.Enabled = False

        Pic_Help_1_ScreenShot_Pic.Image = Nothing
        Pic_Help_1_ScreenShot_Pic.Tag = ""
        ' Checking this button raises its CheckedChanged handler, which sets vZAusRicht to "left"
        ' before the line below clears it.
        RD_Help_1_ScreenShot_Ausricht_1.Checked = True
        RD_Help_1_ScreenShot_Ausricht_2.Checked = False

        Tx_Help_1_ScreeShot_Title.Text = ""

        Tx_Help_1_Text.Text = ""

        ' Both alignment variables end as "" even though the "left" button is checked. They change
        ' again only when a radio button's checked state changes.
        vZPageAusricht = ""
        vZAusRicht = ""

    End Sub

#End Region

#Region " CloseControlls "

    ''' <summary>
    ''' Locks every layout 18 input. Help_1_OpenControlls below is the matching unlock.
    ''' </summary>
    Private Sub Help_1_CloseControlls()

        Cb_Help_1_Kapitel_Select.Enabled = False
        Cb_Help_1_Rubrik_Select.Enabled = False
        Tx_Help_1_Seitennummer.Enabled = False
        Pic_Help_1_ScreenShot_Pic.Enabled = False
        RD_Help_1_ScreenShot_Ausricht_1.Enabled = False
        RD_Help_1_ScreenShot_Ausricht_2.Enabled = False
        Tx_Help_1_ScreeShot_Title.Enabled = False
        Tx_Help_1_Text.Enabled = False

    End Sub

    Private Sub Help_1_OpenControlls()

        Cb_Help_1_Kapitel_Select.Enabled = True
        Cb_Help_1_Rubrik_Select.Enabled = True
        Tx_Help_1_Seitennummer.Enabled = True

        Pic_Help_1_ScreenShot_Pic.Enabled = True
        RD_Help_1_ScreenShot_Ausricht_1.Enabled = True
        RD_Help_1_ScreenShot_Ausricht_2.Enabled = True
        Tx_Help_1_ScreeShot_Title.Enabled = True
        Tx_Help_1_Text.Enabled = True

    End Sub
#End Region


    ''' <summary>
    ''' A right click stores this picture box in Pic_Focus, which the load, delete and color menu
    ''' commands act on. The check compares against the MouseButtons.Right name.
    ''' </summary>
    Private Sub Pic_Help_1_ScreenShot_Pic_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Pic_Help_1_ScreenShot_Pic.MouseDown

        Select Case e.Button.ToString

            Case "Right"
                Pic_Focus = Pic_Help_1_ScreenShot_Pic

        End Select

    End Sub

#End Region

End Class
