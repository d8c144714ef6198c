' Saves a layout 18 help page and drives the panel for layout 19 help pages. Saving runs a fixed
' chain. It checks the chapter and rubric choices, the screenshot title and the help text, then
' copies the picture into the project's side-picture folder. It rewrites the chosen combo entry
' with a three-digit page number and writes the layout .dat file, then updates the group entries,
' directory file, content tree, combo lists and toolbar. The layout 19 panel opens through its
' menu item, which sizes the panel, sets the shared state (Layout_Select, Layout_Edit,
' cHelpEditModus, Project_Activ_Page), loads captions and combo lists and clears the fields. The
' remaining handlers show each control's hint in StBarP1 with the same resource key as its
' tooltip, pass edits to cLayoutDatChange and record which control was right-clicked.
#Region "Imports"

Imports System
Imports System.IO
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System.Windows.Forms
Imports AxSHDocVw
Imports SHDocVw
Imports TD.SandBar
Imports ptxp1102
Imports ImageCombo

#End Region

Partial Public Class FrmAuthor
    Inherits System.Windows.Forms.Form


#Region " Vb.Net Deklarationen "

    ''' <summary>
    ''' Saves the layout 18 page being edited and stops at the first failed check, showing a message
    ''' and focusing the field to correct. Each check exits before anything is written. Only when
    ''' all checks pass are the picture copied, the combo text rewritten and the .dat file written.
    ''' On success the project content is reloaded and the toolbar returns to its browsing state. A
    ''' failed LayoutSaveToFile or any runtime error only shows the failure message.
    ''' </summary>
    Private Sub SaveLayout_18()

        ' Any runtime error jumps to IsError and ends the sub with the message of a failed save.
        ' Steps already done, such as the rewritten combo box text, are not undone.
        On Error GoTo IsError

        ' The literal "Select" counts as no choice. A chapter is required. A rubric left at
        ' "Select" means the chapter entry itself is renumbered below and handed to SeekHGroup.
        If Trim(Cb_Help_1_Kapitel_Select.Text) = "Select" Then
            ' xxxxxxxxxxxxxxxxxxxxx
            ' xx 180018 xx
            ' xxxxxxxxxxxxxxxxxxxxx
            ' Bitte ein Kapitel auswählen.
            XpMsgInfo(ResString("9601", Select_Language), "")
            Cb_Help_1_Kapitel_Select.Focus()
            Exit Sub
        Else
            ' With a rubric chosen, two checks run in order: KapitelCheck on the chapter and
            ' rubric pair, then RubrikKapitelCheck on the rubric alone. Either failure returns
            ' focus to the rubric combo. Without a rubric, neither check runs.
            If Not Trim(Cb_Help_1_Rubrik_Select.Text) = "Select" Then
                If Not KapitelCheck(Cb_Help_1_Kapitel_Select.Text, Cb_Help_1_Rubrik_Select.Text) Then
                    ' xxxxxxxxxxxxxxxxxxxxx
                    ' xx 181817-A xx
                    ' xxxxxxxxxxxxxxxxxxxxx
                    ' Das Überthemen wird im Projekt (Navigationsframe) nicht gelistet.
                    ' Möglicherweise ist der Gruppenname (Key) falsch.
                    XpMsgInfo(ResString("9816", Select_Language), _
                              ResString("9817", Select_Language))
                    Cb_Help_1_Rubrik_Select.Focus()
                    Exit Sub
                End If
                If Not RubrikKapitelCheck(Cb_Help_1_Rubrik_Select.Text) Then
                    ' xxxxxxxxxxxxxxxxxxxxx
                    ' xx 181817-B xx
                    ' xxxxxxxxxxxxxxxxxxxxx
                    ' In dem Thema existiert die Rubrik nicht.
                    ' Möglicherweise ist der Gruppenname (Key) falsch.
                    XpMsgInfo(ResString("9814", Select_Language), _
                              ResString("9815", Select_Language))
                    Cb_Help_1_Rubrik_Select.Focus()
                    Exit Sub
                End If
            End If
        End If

        ' A screenshot title is required only when the picture box holds an image. An empty
        ' picture box skips this check.
        If Not Pic_Help_1_ScreenShot_Pic.Image Is Nothing Then
            If Trim(Tx_Help_1_ScreeShot_Title.Text) = "" Then
                ' xxxxxxxxxxxxxxxxxxxxx
                ' xx 180022 xx
                ' xxxxxxxxxxxxxxxxxxxxx
                ' Bitte geben Sie einen Titel des ScreenShots ein. 
                XpMsgInfo(ResString("943", Select_Language), "")
                Tx_Help_1_ScreeShot_Title.Focus()
                Exit Sub
            End If
        End If

        ' Help text is always required. Because of Trim, text that is only spaces counts as empty.
        If Trim(Tx_Help_1_Text.Text) = "" Then
            ' xxxxxxxxxxxxxxxxxxxxx
            ' xx 180020 xx
            ' xxxxxxxxxxxxxxxxxxxxx
            ' Bitte geben Sie ein HelpText ein.
            XpMsgInfo(ResString("944", Select_Language), "")
            Tx_Help_1_Text.Focus()
            Exit Sub
        End If

        ' The field is disabled again right after reading, whatever its earlier state. SeNummer
        ' keeps the trimmed text as typed and is used unpadded in the file name and the group
        ' calls below.
        Tx_Help_1_Seitennummer.Enabled = True
        Dim SeNummer As String = Trim(Tx_Help_1_Seitennummer.Text)
        Tx_Help_1_Seitennummer.Enabled = False

        ' xxxx
        ' xxxx  Zu testen ob das Bild im Zielverzeichnis existiert. Wenn nicht mitteilen.
        ' xxxx
        If Not Trim(Pic_Help_1_ScreenShot_Pic.Tag) = "" Then
            ' Runs only when the picture box Tag is non-empty. It copies the image into
            ' main.ProjectPfadSidePic for the current Layout_Select. A False result stops the save
            ' before the combo text or any file is changed.
            If PicCopyToVz(Pic_Help_1_ScreenShot_Pic, _
                           Layout_Select, _
                           main.ProjectPfadSidePic, True) = False Then
                ' Die Bilddatei: 1803xx.jjj ist im Zielverzeichnis nicht vorhanden.Bitte Projekt überprüfen.
                XpMsgInfo(ResString("9637", Select_Language), _
                          ResString("9624", Select_Language))
                Cb_Help_1_Kapitel_Select.Focus()
                Exit Sub
            End If
        End If

        ' xxxx
        ' xxxx  Das Kapitel und Thema aufschlüsseln und Seitennummer aufbauen.
        ' xxxx
        Dim Max_Len As Integer
        Dim TitelText As String
        Dim SeitenNrText As String
        Dim iSeitenNr As Integer
        Dim NeuerEintrag As String
        If Not Trim(Cb_Help_1_Rubrik_Select.Text) = "Select" Then
            Max_Len = Len(Cb_Help_1_Rubrik_Select.Text)
            ' Entries are read as fixed columns: a six-character prefix, the page number in
            ' characters 7 to 9, a space at 10 and the title from 11 on. For "ABCDEF012 Intro"
            ' (length 15), Mid(text, 11, 5) gives "Intro". A text shorter than 10 characters gives
            ' Mid a negative length, which it rejects, so control goes to IsError.
            TitelText = Mid(Cb_Help_1_Rubrik_Select.Text, 11, Max_Len - 10)
            ' xxxx  
            ' xxxx  Wenn die SeitenNr nur  1 stelle besitzt dann mit Vorwert 00 übergeben
            ' xxxx  Wenn die SeitenNr nur  2 stelle besitzt dann mit Vorwert 0 übergeben
            ' xxxx  Wenn die SeitenNr nur  3 stelle besitzt dann ohne Vorwert übergeben
            iSeitenNr = SeNummer
            ' The assignment above turns the text into an Integer and back, which drops leading
            ' zeros: "007" becomes 7, then "7". Empty or non-numeric text fails that conversion
            ' and ends in IsError with the combo unchanged.
            SeitenNrText = iSeitenNr
            ' The cases pad to three digits. "7" gives "ABCDEF" & "00" & "7" & " " & "Intro" =
            ' "ABCDEF007 Intro", "42" gives "ABCDEF042 Intro", and "123" is used as is. Only
            ' lengths 1 to 3 have a case.
            Select Case Len(SeitenNrText)
                Case 1
                    NeuerEintrag = Mid(Cb_Help_1_Rubrik_Select.Text, 1, 6) & _
                                                     "00" & SeitenNrText & " " & TitelText
                Case 2
                    NeuerEintrag = Mid(Cb_Help_1_Rubrik_Select.Text, 1, 6) & "0" & _
                                                     SeitenNrText & " " & TitelText
                Case 3
                    NeuerEintrag = Mid(Cb_Help_1_Rubrik_Select.Text, 1, 6) & _
                                                     SeitenNrText & " " & TitelText
            End Select
            ' This padded text is what SeekUGroup receives after a successful save, so the group
            ' entry carries the three-digit number.
            Cb_Help_1_Rubrik_Select.Text = NeuerEintrag
        Else
            ' Without a rubric, the same column split and padding apply to the chapter entry, and
            ' the result goes to SeekHGroup instead.
            Max_Len = Len(Cb_Help_1_Kapitel_Select.Text)
            TitelText = Mid(Cb_Help_1_Kapitel_Select.Text, 11, Max_Len - 10)

            iSeitenNr = SeNummer
            SeitenNrText = iSeitenNr
            Select Case Len(SeitenNrText)
                Case 1
                    NeuerEintrag = Mid(Cb_Help_1_Kapitel_Select.Text, 1, 6) & _
                                                     "00" & SeitenNrText & " " & TitelText
                Case 2
                    NeuerEintrag = Mid(Cb_Help_1_Kapitel_Select.Text, 1, 6) & "0" & _
                                                     SeitenNrText & " " & TitelText
                Case 3
                    NeuerEintrag = Mid(Cb_Help_1_Kapitel_Select.Text, 1, 6) & _
                                                    SeitenNrText & " " & TitelText
            End Select
            Cb_Help_1_Kapitel_Select.Text = NeuerEintrag
        End If

        ' xxxx
        ' xxxx  Parameter wurden übergeben (Layout_Erstellen, Layout_test, Objekt)
        ' xxxx
        ' xxxx  Datensatz Speichern 
        ' xxxx 
        Dim LayoutDatei As String = main.ProjectLayoutIni & SeNummer & ".dat"
        ' The file name uses the unpadded page number. Page "7" gives main.ProjectLayoutIni &
        ' "7.dat", while the combo entry shows "007".
        If LayoutSaveToFile(18, LayoutDatei) Then
            ' xxxx  Zu nächst ist dieses File aktiviert. Um ohne Neustart aufrufen zu können
            ' xxxx 
            If Not Trim(Cb_Help_1_Rubrik_Select.Text) = "Select" Then
                ' This repeats the rubric-or-chapter decision made above. The rewritten rubric
                ' text is never "Select", so the same branch is taken as when the entry was built.
                SeekUGroup(Cb_Help_1_Rubrik_Select.Text, SeNummer)
            Else
                SeekHGroup(Cb_Help_1_Kapitel_Select.Text, SeNummer)
            End If
            ' The order is group update, SaveVzFile, the optional CreateFileNo, then
            ' ProjectInhaltLoad. The combos are refilled only after that reload.
            SaveVzFile()
            ' CreateFileNo runs only when Layout_Edit is 0. Any other value, such as -1, skips it.
            If Layout_Edit = 0 Then CreateFileNo(SeNummer)
            ProjectInhaltLoad()

            ' Both combos are refilled from TrvInhalt, chapters from level 1 and rubrics from
            ' level 2, the same calls the layout 19 panel uses when it opens.
            LoadComboBoxFromTreeView(Cb_Help_1_Kapitel_Select, TrvInhalt, 1)
            LoadComboBoxFromTreeView(Cb_Help_1_Rubrik_Select, TrvInhalt, 2)

            ' After the edit controls close, the toolbar returns to browsing: discard and cancel
            ' off; layout choice, edit, create and delete on.
            Help_1_CloseControlls()
            Btn_Verwerfen.Enabled = False
            Btn_Cancel.Enabled = False
            Btn_LayoutWahl.Enabled = True
            Btn_Bearbeiten.Enabled = True
            Btn_Create.Enabled = True
            Btn_Delete.Enabled = True
            ' -1 marks that no page is being edited. Layout_Edit must be 0 again before a later
            ' save for CreateFileNo to run on that save.
            Layout_Edit = -1
            ' xxxxxxxxxxxxxxxxxxxxx
            ' xx 180024 xx
            ' xxxxxxxxxxxxxxxxxxxxx
            ' Verwaltungsdatei wurde erfolgreich gespeichert.
            XpMsgInfo(ResString("1054", Select_Language), "")
            Btn_Save.Enabled = False
        Else
            ' xxxxxxxxxxxxxxxxxxxxx
            ' xx 180025 xx
            ' xxxxxxxxxxxxxxxxxxxxx
            ' Verwaltungsdatei wurde nicht erfolgreich gespeichert.
            XpMsgInfo(ResString("1055", Select_Language), "")
            ' On failure the edit controls stay open and Layout_Edit keeps its value, so the user
            ' can correct the page and save again.
            Cb_Help_1_Kapitel_Select.Focus()
            Exit Sub
        End If
        Exit Sub
' Errors from any step, including the Integer conversion and Mid, land here. They show the same
' message as a failed LayoutSaveToFile but leave focus where it was.
IsError:
        XpMsgInfo(ResString("1055", Select_Language), "")
    End Sub

    ''' <summary>
    ''' Prepares the layout 19 panel. It enlarges the panel to 657 by 758 at the top left and sets
    ''' the shared state for a fresh, unedited page: Layout_Select 19, Layout_Edit -1,
    ''' LayoutDatChange False and cHelpEditModus 0.
    ''' </summary>
    Private Sub Help_2_Open()

        XpLayout_Help_2.Size = New Size(657, 758)
        XpLayout_Help_2.Location = New Point(2, 2)
        XpLayout_Help_2.Visible = True
        XpLayout_Help_2.Refresh()
        Project_Activ_Page = "XpLayout_Help_2"
        SelectProject_Type = 3
        Layout_Select = 19
        Layout_Edit = -1
        LayoutDatChange = False
        cHelpEditModus = 0

        Dim colorScheme As Office2003Renderer.Office2003ColorScheme
        ' vStyleColor must name a member of Office2003ColorScheme, otherwise Enum.Parse throws,
        ' and the menu handler then ends silently. TB_Help_2's renderer is assigned to an
        ' Office2003Renderer variable, so the toolbar must use that renderer type.
        colorScheme = [Enum].Parse(GetType(Office2003Renderer.Office2003ColorScheme), _
                             vStyleColor)

        Dim renderer As Office2003Renderer = TB_Help_2.Renderer
        renderer.ColorScheme = colorScheme

        ' Help_2_Modus_1 runs last, after all the state above is set.
        Help_2_Modus_1()

    End Sub

    ''' <summary>
    ''' Hides the panel, shrinks it to 10 by 10 at 388, 512, and clears the shared page state set by
    ''' Help_2_Open.
    ''' </summary>
    Private Sub Help_2_Close()

        XpLayout_Help_2.Visible = False
        XpLayout_Help_2.Size = New Size(10, 10)
        XpLayout_Help_2.Location = New Point(388, 512)
        XpLayout_Help_2.Refresh()
        Project_Activ_Page = ""
        Layout_Select = 0
        SelectProject_Type = 0
        ' Layout_Select ends at -1, the later of its two assignments in this sub.
        Layout_Select = -1
        cHelpEditModus = 0

    End Sub

    ''' <summary>
    ''' Opens the layout 19 panel. The steps run in order: SelectAktivPanel, opening, captions,
    ''' combo lists, clearing the fields, closing the edit controls, then the toolbar states.
    ''' </summary>
    Private Sub Mnu_Layout_Help_2_Activate(ByVal sender As System.Object, _
                                           ByVal e As System.EventArgs) Handles Mnu_Layout_Help_2.Activate

        On Error GoTo IsError

        ' Nothing happens when no project is open.
        If Not XpProject_Open Then Exit Sub

        SelectAktivPanel()

        Help_2_Open()
        Help_2_Language()

        ' Chapters come from level 1 and rubrics from level 2 of TrvInhalt, the same as the refill
        ' after a layout 18 save.
        LoadComboBoxFromTreeView(Cb_Help_2_Kapitel_Select, TrvInhalt, 1)
        LoadComboBoxFromTreeView(Cb_Help_2_Rubrik_Select, TrvInhalt, 2)

        Layout_19_CleerField()
        Help_2_CloseControlls()

        ' Of the buttons listed, only Übernehmen is enabled; edit, delete, create and both eBook
        ' buttons stay off.
        Btn_Uebernehmen.Enabled = True
        Btn_Bearbeiten.Enabled = False
        Btn_Delete.Enabled = False
        Btn_Create.Enabled = False
        Btn_eBook.Enabled = False
        Btn_eBook_Web.Enabled = False
' IsError sits just before End Sub, so normal completion also passes through it. An error skips
' all remaining steps without a message, leaving the later steps undone.
IsError:

    End Sub

    ''' <summary>
    ''' Fills the panel's headers, captions and tooltips from ResString in Select_Language.
    ''' </summary>
    Private Sub Help_2_Language()

        XpLayout_Help_2.HeaderText = ResString("947", Select_Language)

        XpBox1_Help_2.HeaderText = ResString("574", Select_Language)

        XpBox2_Help_2.HeaderText = ResString("9596", Select_Language)

        ' xxxxxxxxxxxxxxxxxxxxx
        ' xx Ladel fÜr Control
        ' xxxxxxxxxxxxxxxxxxxxx
        Lbl_Help_2_Kapitel_Select.Text = ResString("9678", Select_Language)
        ' Each label's tooltip key matches the key its hover and focus handlers write to StBarP1
        ' (here 9679 for the chapter). Keep the pairs in step when changing keys.
        ToolTip.SetToolTip(Lbl_Help_2_Kapitel_Select, ResString("9679", Select_Language))

        Lbl_Help_2_Rubrik_Select.Text = ResString("9680", Select_Language)
        ToolTip.SetToolTip(Lbl_Help_2_Rubrik_Select, ResString("9681", Select_Language))

        Lbl_Help_2_Seitennummer.Text = ResString("9595", Select_Language)
        ToolTip.SetToolTip(Lbl_Help_2_Seitennummer, ResString("9604", Select_Language))

        ' xxxxxxxxxxxxxxxxxxxxx
        ' xx ToolTipText für ButtonText - Box
        ' xxxxxxxxxxxxxxxxxxxxx
        Btn_Help_2_Delete.ToolTipText = ResString("948", Select_Language)
        ' Toolbar buttons carry their tip in their own ToolTipText property, not through the
        ' shared ToolTip component used for the labels.
        Btn_Help_2_Edit.ToolTipText = ResString("949", Select_Language)
        Btn_Help_2_Table.ToolTipText = ResString("951", Select_Language)
        Btn_Help_2_Row.ToolTipText = ResString("953", Select_Language)
        Btn_Help_2_Text.ToolTipText = ResString("955", Select_Language)
        Btn_Help_2_TableOH.ToolTipText = ResString("980", Select_Language)
        Btn_Help_2_PicRow.ToolTipText = ResString("982", Select_Language)
        Btn_Help_2_ScreenShotOT.ToolTipText = ResString("983", Select_Language)
        Btn_Help_2_ScreenShotTable.ToolTipText = ResString("984", Select_Language)
        Btn_Help_2_ExampleRow.ToolTipText = ResString("985", Select_Language)
        Btn_Help_2_ParameterRow.ToolTipText = ResString("986", Select_Language)
        Btn_Help_2_RemarksRow.ToolTipText = ResString("987", Select_Language)
        Btn_Help_2_SeeAlsoRow.ToolTipText = ResString("988", Select_Language)
        ' xxxxxxxxxxxxxxxxxxxxx
        ' xx Ladel fÜr Control
        ' xxxxxxxxxxxxxxxxxxxxx
        Lbl_Help_2_Icon_Select.Text = ResString("989", Select_Language)
        ToolTip.SetToolTip(Lbl_Help_2_Icon_Select, ResString("990", Select_Language))
        ' The label and the icon combo share tooltip 990, which the combo's hover and focus
        ' handlers also show.
        ToolTip.SetToolTip(Cb_Help_2_Icon_Select, ResString("990", Select_Language))

        Lbl_Help_2_Link_Text.Text = ResString("991", Select_Language)
        ToolTip.SetToolTip(Lbl_Help_2_Link_Text, ResString("992", Select_Language))

        Lbl_Help_2_Link.Text = ResString("993", Select_Language)
        ToolTip.SetToolTip(Lbl_Help_2_Link, ResString("994", Select_Language))

        ' xxxxxxxxxxxxxxxxxxxxx
        ' xx ToolTipText für ButtonText - Box
        ' xxxxxxxxxxxxxxxxxxxxx
        Btn_Help_2_Save.ToolTipText = ResString("967", Select_Language)
        Btn_Help_2_Cancel.ToolTipText = ResString("929", Select_Language)

        ' xxxxxxxxxxxxxxxxxxxxx
        ' xx Ladel fÜr Control
        ' xxxxxxxxxxxxxxxxxxxxx
        Lbl_Help_2_Table_Select.Text = ResString("971", Select_Language)
        ToolTip.SetToolTip(Lbl_Help_2_Table_Select, ResString("972", Select_Language))

        Lbl_Help_2_Text_Titel.Text = ResString("956", Select_Language)
        ToolTip.SetToolTip(Lbl_Help_2_Text_Titel, ResString("957", Select_Language))

        Lbl_Help_2_Table_Titel_1.Text = ResString("958", Select_Language)
        ToolTip.SetToolTip(Lbl_Help_2_Table_Titel_1, ResString("959", Select_Language))

        Lbl_Help_2_Table_Titel_2.Text = ResString("960", Select_Language)
        ToolTip.SetToolTip(Lbl_Help_2_Table_Titel_2, ResString("961", Select_Language))

        Lbl_Help_2_Text.Text = ResString("962", Select_Language)
        ToolTip.SetToolTip(Lbl_Help_2_Text, ResString("963", Select_Language))

        Lbl_Trv_Help_2.Text = ResString("964", Select_Language)
        ToolTip.SetToolTip(Lbl_Trv_Help_2, ResString("965", Select_Language))

        Lbl_Help_2_Table_Row.Text = ResString("968", Select_Language)
        ToolTip.SetToolTip(Lbl_Help_2_Table_Row, ResString("969", Select_Language))

        Lbl_Help_2_Border.Text = ResString("1200", Select_Language)
        ToolTip.SetToolTip(Lbl_Help_2_Border, ResString("1201", Select_Language))

        Rb_Help_2_Border_Ja.Text = ResString("1202", Select_Language)
        ToolTip.SetToolTip(Rb_Help_2_Border_Ja, ResString("1203", Select_Language))

        Rb_Help_2_Border_Nein.Text = ResString("1204", Select_Language)
        ToolTip.SetToolTip(Rb_Help_2_Border_Nein, ResString("1205", Select_Language))

        Lbl_Help_2_Row_Titel.Text = ResString("1206", Select_Language)
        ToolTip.SetToolTip(Lbl_Help_2_Row_Titel, ResString("1207", Select_Language))

        Lbl_Help_2_Row_KurzBeschr.Text = ResString("1208", Select_Language)
        ToolTip.SetToolTip(Lbl_Help_2_Row_KurzBeschr, ResString("1209", Select_Language))

        Lbl_Help_2_ScreenShot.Text = ResString("1213", Select_Language)
        ToolTip.SetToolTip(Lbl_Help_2_ScreenShot, ResString("1214", Select_Language))
        ' The picture box tooltip 1215 differs from its label's 1214, and the picture box handlers
        ' below show 1215.
        ToolTip.SetToolTip(Pic_Help_2_ScreenShot, ResString("1215", Select_Language))

        Lbl_Help_2_Pic_Ausrichtung.Text = ResString("1216", Select_Language)
        ToolTip.SetToolTip(Lbl_Help_2_Pic_Ausrichtung, ResString("1217", Select_Language))

        Rb_Help_2_Pic_Left.Text = ResString("9702", Select_Language)
        ToolTip.SetToolTip(Rb_Help_2_Pic_Left, ResString("1218", Select_Language))

        Rb_Help_2_Pic_Center.Text = ResString("9704", Select_Language)
        ToolTip.SetToolTip(Rb_Help_2_Pic_Center, ResString("1219", Select_Language))

    End Sub

    ''' <summary>
    ''' Hovering over the panel or either of its two boxes clears StBarP1, so a hint left by a
    ''' control is not kept over empty areas.
    ''' </summary>
    Private Sub XpLayout_Help_2_MouseHover(ByVal sender As System.Object, _
                                           ByVal e As System.EventArgs) Handles XpLayout_Help_2.MouseHover
        StBarP1.Text = ""
    End Sub

    Private Sub XpBox1_Help_2_MouseHover(ByVal sender As System.Object, _
                                         ByVal e As System.EventArgs) Handles XpBox1_Help_2.MouseHover
        StBarP1.Text = ""
    End Sub

    Private Sub XpBox2_Help_2_MouseHover(ByVal sender As System.Object, _
                                         ByVal e As System.EventArgs) Handles XpBox2_Help_2.MouseHover
        StBarP1.Text = ""
    End Sub

    Private Sub Lbl_Help_2_Kapitel_Select_MouseHover(ByVal sender As System.Object, _
                                                     ByVal e As System.EventArgs) Handles Lbl_Help_2_Kapitel_Select.MouseHover
        StBarP1.Text = ResString("9679", Select_Language)
    End Sub

    Private Sub Lbl_Help_2_Rubrik_Select_MouseHover(ByVal sender As System.Object, _
                                                    ByVal e As System.EventArgs) Handles Lbl_Help_2_Rubrik_Select.MouseHover
        StBarP1.Text = ResString("9681", Select_Language)
    End Sub

    ''' <summary>
    ''' GotFocus shows the same hint as MouseHover, so keyboard navigation also gets it.
    ''' </summary>
    Private Sub Cb_Help_2_Kapitel_Select_GotFocus(ByVal sender As Object, _
                                                  ByVal e As System.EventArgs) Handles Cb_Help_2_Kapitel_Select.GotFocus
        StBarP1.Text = ResString("9679", Select_Language)
    End Sub

    Private Sub Cb_Help_2_Kapitel_Select_MouseHover(ByVal sender As System.Object, _
                                                    ByVal e As System.EventArgs) Handles Cb_Help_2_Kapitel_Select.MouseHover
        StBarP1.Text = ResString("9679", Select_Language)
    End Sub

    Private Sub Cb_Help_2_Rubrik_Select_GotFocus(ByVal sender As Object, _
                                                 ByVal e As System.EventArgs) Handles Cb_Help_2_Rubrik_Select.GotFocus
        StBarP1.Text = ResString("9681", Select_Language)
    End Sub

    Private Sub Cb_Help_2_Rubrik_Select_MouseHover(ByVal sender As System.Object, _
                                                   ByVal e As System.EventArgs) Handles Cb_Help_2_Rubrik_Select.MouseHover
        StBarP1.Text = ResString("9681", Select_Language)
    End Sub

    Private Sub Lbl_Help_2_Seitennummer_MouseHover(ByVal sender As System.Object, _
                                                   ByVal e As System.EventArgs) Handles Lbl_Help_2_Seitennummer.MouseHover
        StBarP1.Text = ResString("9604", Select_Language)
    End Sub

    Private Sub Lbl_Help_2_Text_Titel_MouseHover(ByVal sender As System.Object, _
                                                 ByVal e As System.EventArgs) Handles Lbl_Help_2_Text_Titel.MouseHover
        StBarP1.Text = ResString("957", Select_Language)
    End Sub

    Private Sub Tx_Help_2_Text_Titel_GotFocus(ByVal sender As System.Object, _
                                              ByVal e As System.EventArgs) Handles Tx_Help_2_Text_Titel.GotFocus
        StBarP1.Text = ResString("957", Select_Language)
    End Sub

    ''' <summary>
    ''' Every text and radio change in this panel goes to cLayoutDatChange. Help_2_Open sets
    ''' LayoutDatChange to False before the fields are cleared and filled.
    ''' </summary>
    Private Sub Tx_Help_2_Text_Titel_TextChanged(ByVal sender As System.Object, _
                                                 ByVal e As System.EventArgs) Handles Tx_Help_2_Text_Titel.TextChanged
        cLayoutDatChange()
    End Sub

    Private Sub Lbl_Help_2_Table_Titel_1_MouseHover(ByVal sender As System.Object, _
                                                    ByVal e As System.EventArgs) Handles Lbl_Help_2_Table_Titel_1.MouseHover
        StBarP1.Text = ResString("959", Select_Language)
    End Sub

    Private Sub Tx_Help_2_Table_Titel_1_GotFocus(ByVal sender As System.Object, _
                                                 ByVal e As System.EventArgs) Handles Tx_Help_2_Table_Titel_1.GotFocus
        StBarP1.Text = ResString("959", Select_Language)
    End Sub

    Private Sub Tx_Help_2_Table_Titel_1_TextChanged(ByVal sender As System.Object, _
                                                    ByVal e As System.EventArgs) Handles Tx_Help_2_Table_Titel_1.TextChanged
        cLayoutDatChange()
    End Sub

    Private Sub Lbl_Help_2_Table_Titel_2_MouseHover(ByVal sender As System.Object, _
                                                    ByVal e As System.EventArgs) Handles Lbl_Help_2_Table_Titel_2.MouseHover
        StBarP1.Text = ResString("961", Select_Language)
    End Sub

    Private Sub Tx_Help_2_Table_Titel_2_GotFocus(ByVal sender As System.Object, _
                                                 ByVal e As System.EventArgs) Handles Tx_Help_2_Table_Titel_2.GotFocus
        StBarP1.Text = ResString("961", Select_Language)
    End Sub

    Private Sub Tx_Help_2_Table_Titel_2_TextChanged(ByVal sender As System.Object, _
                                                    ByVal e As System.EventArgs) Handles Tx_Help_2_Table_Titel_2.TextChanged
        cLayoutDatChange()
    End Sub

    Private Sub Lbl_Help_2_Text_MouseHover(ByVal sender As System.Object, _
                                           ByVal e As System.EventArgs) Handles Lbl_Help_2_Text.MouseHover
        StBarP1.Text = ResString("963", Select_Language)
    End Sub

    Private Sub Tx_Help_2_Text_GotFocus(ByVal sender As System.Object, _
                                        ByVal e As System.EventArgs) Handles Tx_Help_2_Text.GotFocus

        ' cHelpModus, not the cHelpEditModus reset on open, picks the hint: 3 shows 970, any other
        ' value shows 963.
        If cHelpModus = 3 Then
            StBarP1.Text = ResString("970", Select_Language)
        Else
            StBarP1.Text = ResString("963", Select_Language)
        End If

    End Sub

    Private Sub Tx_Help_2_Text_TextChanged(ByVal sender As System.Object, _
                                           ByVal e As System.EventArgs) Handles Tx_Help_2_Text.TextChanged
        cLayoutDatChange()
    End Sub

    Private Sub Lbl_Trv_Help_2_MouseHover(ByVal sender As System.Object, _
                                          ByVal e As System.EventArgs) Handles Lbl_Trv_Help_2.MouseHover
        StBarP1.Text = ResString("965", Select_Language)
    End Sub

    Private Sub Trv_Help_2_GotFocus(ByVal sender As System.Object, _
                                    ByVal e As System.EventArgs) Handles Trv_Help_2.GotFocus
        StBarP1.Text = ResString("965", Select_Language)
    End Sub

    Private Sub Lbl_Help_2_Table_Row_MouseHover(ByVal sender As System.Object, _
                                                ByVal e As System.EventArgs) Handles Lbl_Help_2_Table_Row.MouseHover
        StBarP1.Text = ResString("969", Select_Language)
    End Sub

    Private Sub Tx_Help_2_Table_Row_GotFocus(ByVal sender As System.Object, _
                                             ByVal e As System.EventArgs) Handles Tx_Help_2_Table_Row.GotFocus
        StBarP1.Text = ResString("969", Select_Language)
    End Sub

    Private Sub Tx_Help_2_Table_Row_TextChanged(ByVal sender As System.Object, _
                                                ByVal e As System.EventArgs) Handles Tx_Help_2_Table_Row.TextChanged
        cLayoutDatChange()
    End Sub

    Private Sub Cb_Help_2_Table_Select_GotFocus(ByVal sender As Object, _
                                                ByVal e As System.EventArgs) Handles Cb_Help_2_Table_Select.GotFocus
        StBarP1.Text = ResString("972", Select_Language)
    End Sub

    Private Sub Cb_Help_2_Table_Select_TextChanged(ByVal sender As Object, _
                                                   ByVal e As System.EventArgs) Handles Cb_Help_2_Table_Select.TextChanged
        cLayoutDatChange()
    End Sub

    Private Sub Lbl_Help_2_Table_Select_MouseHover(ByVal sender As System.Object, _
                                                   ByVal e As System.EventArgs) Handles Lbl_Help_2_Table_Select.MouseHover
        StBarP1.Text = ResString("972", Select_Language)
    End Sub

    Private Sub Cb_Help_2_Icon_Select_MouseHover(ByVal sender As System.Object, _
                                                 ByVal e As System.EventArgs) Handles Cb_Help_2_Icon_Select.MouseHover
        StBarP1.Text = ResString("990", Select_Language)
    End Sub

    Private Sub Cb_Help_2_Icon_Select_GotFocus(ByVal sender As System.Object, _
                                               ByVal e As System.EventArgs) Handles Cb_Help_2_Icon_Select.GotFocus
        StBarP1.Text = ResString("990", Select_Language)
    End Sub

    Private Sub Tx_Help_2_Link_Text_GotFocus(ByVal sender As System.Object, _
                                             ByVal e As System.EventArgs) Handles Tx_Help_2_Link_Text.GotFocus
        StBarP1.Text = ResString("992", Select_Language)
    End Sub

    Private Sub Tx_Help_2_Link_Text_MouseHover(ByVal sender As System.Object, _
                                               ByVal e As System.EventArgs) Handles Tx_Help_2_Link_Text.MouseHover
        StBarP1.Text = ResString("992", Select_Language)
    End Sub

    Private Sub Tx_Help_2_Link_GotFocus(ByVal sender As System.Object, _
                                        ByVal e As System.EventArgs) Handles Tx_Help_2_Link.GotFocus
        StBarP1.Text = ResString("994", Select_Language)
    End Sub

    Private Sub Tx_Help_2_Link_MouseHover(ByVal sender As System.Object, _
                                          ByVal e As System.EventArgs) Handles Tx_Help_2_Link.MouseHover
        StBarP1.Text = ResString("994", Select_Language)
    End Sub

    ''' <summary>
    ''' Only a right click stores this text box in the shared Tex_Focus. e.Button.ToString() must
    ''' equal "Right" exactly, so a press combining several buttons does not match.
    ''' </summary>
    Private Sub Tx_Help_2_Link_MouseDown(ByVal sender As System.Object, _
                                         ByVal e As System.Windows.Forms.MouseEventArgs) Handles Tx_Help_2_Link.MouseDown

        Select Case e.Button.ToString()
            Case "Right"
                Tex_Focus = Tx_Help_2_Link
        End Select

    End Sub

    Private Sub Tx_Help_2_Link_Text_TextChanged(ByVal sender As System.Object, _
                                                ByVal e As System.EventArgs) Handles Tx_Help_2_Link_Text.TextChanged
        cLayoutDatChange()
    End Sub

    Private Sub Tx_Help_2_Link_TextChanged(ByVal sender As System.Object, _
                                           ByVal e As System.EventArgs) Handles Tx_Help_2_Link.TextChanged
        cLayoutDatChange()
    End Sub

    Private Sub Rb_Help_2_Border_Ja_GotFocus(ByVal sender As Object, _
                                             ByVal e As System.EventArgs) Handles Rb_Help_2_Border_Ja.GotFocus
        StBarP1.Text = ResString("1203", Select_Language)
    End Sub

    Private Sub Rb_Help_2_Border_Ja_MouseHover(ByVal sender As System.Object, _
                                               ByVal e As System.EventArgs) Handles Rb_Help_2_Border_Ja.MouseHover
        StBarP1.Text = ResString("1203", Select_Language)
    End Sub

    ''' <summary>
    ''' When Ja and Nein share a container, CheckedChanged fires on both as the choice switches, so
    ''' one switch reaches cLayoutDatChange twice.
    ''' </summary>
    Private Sub Rb_Help_2_Border_Ja_CheckedChanged(ByVal sender As System.Object, _
                                                   ByVal e As System.EventArgs) Handles Rb_Help_2_Border_Ja.CheckedChanged
        cLayoutDatChange()
    End Sub

    Private Sub Rb_Help_2_Border_Nein_GotFocus(ByVal sender As Object, _
                                               ByVal e As System.EventArgs) Handles Rb_Help_2_Border_Nein.GotFocus
        StBarP1.Text = ResString("1205", Select_Language)
    End Sub

    Private Sub Rb_Help_2_Border_Nein_MouseHover(ByVal sender As System.Object, _
                                                 ByVal e As System.EventArgs) Handles Rb_Help_2_Border_Nein.MouseHover
        StBarP1.Text = ResString("1205", Select_Language)
    End Sub

    Private Sub Rb_Help_2_Border_Nein_CheckedChanged(ByVal sender As System.Object, _
                                                     ByVal e As System.EventArgs) Handles Rb_Help_2_Border_Nein.CheckedChanged
        cLayoutDatChange()
    End Sub

    Private Sub Tx_Help_2_Row_Titel_GotFocus(ByVal sender As Object, _
                                             ByVal e As System.EventArgs) Handles Tx_Help_2_Row_Titel.GotFocus
        StBarP1.Text = ResString("1207", Select_Language)
    End Sub

    Private Sub Tx_Help_2_Row_Titel_MouseHover(ByVal sender As System.Object, _
                                               ByVal e As System.EventArgs) Handles Tx_Help_2_Row_Titel.MouseHover
        StBarP1.Text = ResString("1207", Select_Language)
    End Sub

    Private Sub Tx_Help_2_Row_Titel_TextChanged(ByVal sender As System.Object, _
                                                ByVal e As System.EventArgs) Handles Tx_Help_2_Row_Titel.TextChanged
        cLayoutDatChange()
    End Sub

    Private Sub Tx_Help_2_Row_KurzBeschr_GotFocus(ByVal sender As Object, _
                                                  ByVal e As System.EventArgs) Handles Tx_Help_2_Row_KurzBeschr.GotFocus
        StBarP1.Text = ResString("1209", Select_Language)
    End Sub

    Private Sub Tx_Help_2_Row_KurzBeschr_MouseHover(ByVal sender As System.Object, _
                                                    ByVal e As System.EventArgs) Handles Tx_Help_2_Row_KurzBeschr.MouseHover
        StBarP1.Text = ResString("1209", Select_Language)
    End Sub

    Private Sub Tx_Help_2_Row_KurzBeschr_TextChanged(ByVal sender As System.Object, _
                                                     ByVal e As System.EventArgs) Handles Tx_Help_2_Row_KurzBeschr.TextChanged
        cLayoutDatChange()
    End Sub

    Private Sub Pic_Help_2_ScreenShot_GotFocus(ByVal sender As System.Object, _
                                               ByVal e As System.EventArgs) Handles Pic_Help_2_ScreenShot.GotFocus
        StBarP1.Text = ResString("1215", Select_Language)
    End Sub

    ''' <summary>
    ''' As with the link box, a right click stores this picture box in Pic_Focus. Other buttons
    ''' leave Pic_Focus unchanged.
    ''' </summary>
    Private Sub Pic_Help_2_ScreenShot_MouseDown(ByVal sender As System.Object, _
                                                ByVal e As System.Windows.Forms.MouseEventArgs) Handles Pic_Help_2_ScreenShot.MouseDown

        Select Case e.Button.ToString()
            Case "Right"
                Pic_Focus = Pic_Help_2_ScreenShot
        End Select

    End Sub

    Private Sub Pic_Help_2_ScreenShot_MouseHover(ByVal sender As System.Object, _
                                                 ByVal e As System.EventArgs) Handles Pic_Help_2_ScreenShot.MouseHover
        StBarP1.Text = ResString("1215", Select_Language)
    End Sub

    Private Sub Rb_Help_2_Pic_Left_GotFocus(ByVal sender As Object, _
                                            ByVal e As System.EventArgs) Handles Rb_Help_2_Pic_Left.GotFocus
        StBarP1.Text = ResString("1218", Select_Language)
    End Sub

    Private Sub Rb_Help_2_Pic_Left_MouseHover(ByVal sender As System.Object, _
                                              ByVal e As System.EventArgs) Handles Rb_Help_2_Pic_Left.MouseHover
        StBarP1.Text = ResString("1218", Select_Language)
    End Sub

    Private Sub Rb_Help_2_Pic_Left_CheckedChanged(ByVal sender As System.Object, _
                                                  ByVal e As System.EventArgs) Handles Rb_Help_2_Pic_Left.CheckedChanged
        cLayoutDatChange()
    End Sub

    Private Sub Rb_Help_2_Pic_Center_GotFocus(ByVal sender As Object, _
                                              ByVal e As System.EventArgs) Handles Rb_Help_2_Pic_Center.GotFocus
        StBarP1.Text = ResString("1219", Select_Language)
    End Sub

    Private Sub Rb_Help_2_Pic_Center_MouseHover(ByVal sender As System.Object, _
                                                ByVal e As System.EventArgs) Handles Rb_Help_2_Pic_Center.MouseHover
        StBarP1.Text = ResString("1219", Select_Language)
    End Sub

    ''' <summary>
    ''' The alignment pair works like the border pair: each switch calls cLayoutDatChange from both
    ''' radio buttons.
    ''' </summary>
    Private Sub Rb_Help_2_Pic_Center_CheckedChanged(ByVal sender As System.Object, _
                                                    ByVal e As System.EventArgs) Handles Rb_Help_2_Pic_Center.CheckedChanged
        cLayoutDatChange()
    End Sub

#End Region

End Class
