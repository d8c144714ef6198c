' Loads a project's settings file into the author form and switches the form's toolbar and label
' texts to match. ReadProjectIni reads the file line by line, splits each line into a
' five-character key and a value, and copies the value into a form control and a matching vPro_
' variable; some keys also set Project_Name or the cComp fields. XpProjectDat_Language builds its
' header from Project_Name, so the project name only shows there after ReadProjectIni has run. The
' button helpers set the Enabled flags for the no-project, editing, after-discard and open-project
' states. XpLanguage refreshes the shared menus and then only the text of the active page.
#Region " Imports "

Imports TD
Imports TD.SandBar
Imports quickhelp.Funktionen
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System.IO
Imports System.Data.SqlClient
Imports System.Text

#End Region

Partial Public Class FrmAuthor
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True once the settings file for sProName has been read to the end, and False if the
    ''' file does not exist. Unknown keys are ignored, and when a key appears more than once the
    ''' later line wins. If a runtime error occurs, control jumps to wegsprung and the function
    ''' returns whatever Gef held at that moment.
    ''' </summary>
    Private Function ReadProjectIni(ByVal sProName As String) As Boolean
        On Error GoTo wegsprung

        Dim Gef As Boolean
        Dim sInhalt As String
        Dim strFile As String
        ' Picture values in the file are file names relative to the project's outfit folder; this
        ' prefix is joined to them before they are shown.
        Dim sPicPath As String = ProjectPfad & sProName & "\outfit\"
        Dim sKey As String
        Dim s1 As Int32
        Dim l1 As Int32

        Dim sPicFile As String
        Dim subResult As String
        Dim fs As FileStream
        Dim sr As StreamReader

        ' The folder part uses sProName as given, but the file name uses the trimmed name. For
        ' example, "Demo" gives ProjectPfad & "Demo\Demo.ini".
        strFile = ProjectPfad & sProName & "\" & Trim(sProName) & ".ini"

        'Pr¢fen ob es eine Ini Datei gibt 
        If File.Exists(strFile) Then

            'Sichern 
            Funktionen.ClearVariProject()

            ' FileShare.ReadWrite lets the file open even while another process has it open for
            ' writing.
            fs = New FileStream(strFile, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
            ' Encoding.Default decodes the file with the system's default code page, so non-ASCII
            ' text has to be stored in that encoding.
            sr = New StreamReader(fs, System.Text.Encoding.Default)

            ' Moves to the start of the stream before the Peek loop, which then reads until Peek
            ' reports end of stream (-1).
            sr.BaseStream.Seek(0, SeekOrigin.Begin)

            While sr.Peek() > -1

                sInhalt = sr.ReadLine
                ' The key is always the first five characters. For example, "pro07" selects the
                ' first link text. Character six is skipped, and the value starts at character
                ' seven.
                sKey = Mid(sInhalt, 1, 5)

                s1 = 7
                l1 = Len(sInhalt) - s1
                ' Worked example: a line of length 10 gives l1 = 10 - 7 + 1 = 4, so Mid returns
                ' the four characters at positions 7 to 10. A shorter or blank line yields an
                ' empty value.
                l1 = l1 + 1
                If l1 < 0 Then l1 = 0
                subResult = Mid(sInhalt, s1, l1)

                ' A key that matches no Case, such as a comment or blank line, leaves every
                ' control and variable unchanged.
                Select Case sKey
                    Case "pro01"
                        ' Besides the text box and vPro_1, the project name goes into the panel
                        ' header and into Project_Name, which XpProjectDat_Language later uses to
                        ' rebuild that header.
                        TxProjectName.Text = subResult
                        vPro_1 = subResult
                        XpProjectDat.HeaderText = subResult
                        Project_Name = subResult

                    Case "pro02"
                        TxProjectDesc.Text = subResult
                        vPro_2 = subResult

                    Case "pro03"
                        TxPrgName.Text = subResult
                        vPro_3 = subResult

                    Case "pro04"
                        ' A value of "0" means no picture: the box is cleared and its Tag emptied.
                        ' Any other value is taken as a file name inside the outfit folder.
                        If subResult <> "0" Then
                            PicPrg.Tag = subResult

                            sPicFile = sPicPath & subResult
                            ' The third argument differs by slot: 16 for the program and link
                            ' icons, 32 for the group icons and 48 for the headline icon.
                            ViewPicture(PicPrg, sPicFile, 16)

                            ' The image now in the picture box is also given to vPro_4, together
                            ' with its file name in Tag. In the "0" branch vPro_4 is not touched.
                            vPro_4.Image = PicPrg.Image
                            vPro_4.Tag = subResult
                        Else
                            PicPrg.Image = NULL
                            PicPrg.Tag = ""
                        End If

                    Case "pro05"
                        TxDesc_Group_1.Text = subResult
                        vPro_5 = subResult

                    Case "pro06"
                        ' Same pattern as pro04, applied to the first group icon with size
                        ' argument 32.
                        If subResult <> "0" Then
                            PicGruppe_1.Tag = subResult

                            sPicFile = sPicPath & subResult
                            ViewPicture(PicGruppe_1, sPicFile, 32)

                            vPro_6.Image = PicGruppe_1.Image
                            vPro_6.Tag = subResult
                        Else
                            PicGruppe_1.Image = NULL
                            PicGruppe_1.Tag = ""
                        End If

                    Case "pro07"
                        TxLink_1.Text = subResult
                        vPro_7 = subResult

                    Case "pro08"
                        ' Link icons pro08, pro10 and pro12 follow the pro04 pattern with size
                        ' argument 16, each filling its own picture box and vPro_ holder.
                        If subResult <> "0" Then
                            Pic_Link_1.Tag = subResult

                            sPicFile = sPicPath & subResult
                            ViewPicture(Pic_Link_1, sPicFile, 16)

                            vPro_8.Image = Pic_Link_1.Image
                            vPro_8.Tag = subResult
                        Else
                            Pic_Link_1.Image = NULL
                            Pic_Link_1.Tag = ""
                        End If

                    Case "pro09"
                        TxLink_2.Text = subResult
                        vPro_9 = subResult

                    Case "pro10"
                        If subResult <> "0" Then
                            Pic_Link_2.Tag = subResult

                            sPicFile = sPicPath & subResult
                            ViewPicture(Pic_Link_2, sPicFile, 16)

                            vPro_10.Image = Pic_Link_2.Image
                            vPro_10.Tag = subResult
                        Else
                            Pic_Link_2.Image = NULL
                            Pic_Link_2.Tag = ""
                        End If

                    Case "pro11"
                        TxLink_3.Text = subResult
                        vPro_11 = subResult

                    Case "pro12"
                        If subResult <> "0" Then
                            Pic_Link_3.Tag = subResult

                            sPicFile = sPicPath & subResult
                            ViewPicture(Pic_Link_3, sPicFile, 16)

                            vPro_12.Image = Pic_Link_3.Image
                            vPro_12.Tag = subResult
                        Else
                            Pic_Link_3.Image = NULL
                            Pic_Link_3.Tag = ""
                        End If

                    Case "pro13"
                        TxDesc_Group_2.Text = subResult
                        vPro_13 = subResult

                    Case "pro14"
                        ' Same pattern for the second group icon, again with size argument 32.
                        If subResult <> "0" Then
                            Pic_gruppe_2.Tag = subResult

                            sPicFile = sPicPath & subResult
                            ViewPicture(Pic_gruppe_2, sPicFile, 32)

                            vPro_14.Image = Pic_gruppe_2.Image
                            vPro_14.Tag = subResult
                        Else
                            Pic_gruppe_2.Image = NULL
                            Pic_gruppe_2.Tag = ""
                        End If

                    Case "pro15"
                        TxDesc_Headline.Text = subResult
                        vPro_15 = subResult

                    Case "pro16"
                        ' The headline icon is the only picture slot loaded with size argument 48.
                        If subResult <> "0" Then
                            Pic_HeadLine.Tag = subResult

                            sPicFile = sPicPath & subResult
                            ViewPicture(Pic_HeadLine, sPicFile, 48)

                            vPro_16.Image = Pic_HeadLine.Image
                            vPro_16.Tag = subResult
                        Else
                            Pic_HeadLine.Image = NULL
                            Pic_HeadLine.Tag = ""
                        End If

                    Case "pro17"
                        TxFirst_Side.Text = subResult
                        vPro_17 = subResult

                    Case "pro18"
                        TxSide_Link_1.Text = subResult
                        vPro_18 = subResult

                    Case "pro19"
                        TxSide_Link_2.Text = subResult
                        vPro_19 = subResult

                    Case "pro20"
                        TxSide_Link_3.Text = subResult
                        vPro_20 = subResult

                    Case "pro21"
                        ' Keys pro21 to pro26 also fill the cComp variables, which keep the
                        ' company name, street, state, city, support phone and support mail apart
                        ' from the vPro_ copies.
                        TxProjec_CompanyName.Text = subResult
                        vPro_21 = subResult
                        cCompName = subResult

                    Case "pro22"
                        TxProjec_CompanyStreet.Text = subResult
                        vPro_22 = subResult
                        cCompStreet = subResult

                    Case "pro23"
                        TxProjec_CompanyState.Text = subResult
                        vPro_23 = subResult
                        cCompState = subResult

                    Case "pro24"
                        TxProjec_CompanyCity.Text = subResult
                        vPro_24 = subResult
                        cCompCity = subResult

                    Case "pro25"
                        TxProjec_CompanySupportPhone.Text = subResult
                        vPro_25 = subResult
                        cCompSupportTel = subResult

                    Case "pro26"
                        TxProjec_CompanySupportEmail.Text = subResult
                        vPro_26 = subResult
                        cCompSupportMail = subResult

                    Case "pro27" 'German Sprache
                        ' The value is trimmed before it is stored. A stored value of 1 checks the
                        ' language box, and any other value unchecks it. Keys pro28 to pro30 apply
                        ' the same rule to the English, Spanish and French boxes.
                        vPro_27 = Trim(subResult)
                        If vPro_27 = 1 Then
                            Cb_German_Select.Checked = True
                        Else
                            Cb_German_Select.Checked = False
                        End If


                    Case "pro28" 'English Sprache
                        vPro_28 = Trim(subResult)
                        If vPro_28 = 1 Then
                            Cb_Eng_Select.Checked = True
                        Else
                            Cb_Eng_Select.Checked = False
                        End If

                    Case "pro29" 'Spanisch Sprache
                        vPro_29 = Trim(subResult)
                        If vPro_29 = 1 Then
                            Cb_Span_Select.Checked = True
                        Else
                            Cb_Span_Select.Checked = False
                        End If

                    Case "pro30" 'Frankreich Sprache
                        vPro_30 = Trim(subResult)
                        If vPro_30 = 1 Then
                            Cb_France_Select.Checked = True
                        Else
                            Cb_France_Select.Checked = False
                        End If

                    Case "pro31" 'Style
                        ' vPro_31 keeps the trimmed value, but the combo box gets the value
                        ' untrimmed.
                        vPro_31 = Trim(subResult)
                        Cb_Style_Select.Text = subResult

                End Select

            End While

            sr.Close()

            ' An empty file still counts as found: Gef becomes True even though no key was
            ' applied.
            Gef = True
        Else
            Gef = False
        End If

        ' Returning here keeps the normal path from falling through into the error handler.
        Return Gef
wegsprung:
        If Not sr Is Nothing Then sr.Close()
        Return Gef
    End Function


    ''' <summary>
    ''' Sets every caption and tooltip on the project data page from ResString, using a numeric
    ''' resource key and Select_Language. Calling it again after a language change replaces all of
    ''' these texts.
    ''' </summary>
    Private Sub XpProjectDat_Language()

        ' Joins the localized title with Project_Name. If ReadProjectIni has not set the name yet,
        ' the header shows only the title and the separator.
        XpProjectDat.HeaderText = ResString("9500", Select_Language) & " - " & Project_Name

        XpBoxProject.HeaderText = ResString("9501", Select_Language)

        'Pr¢gramm Symbol f¨ressource refress 
        XpBoxPrgIcon.HeaderText = ResString("9565", Select_Language)
        ToolTip.SetToolTip(XpBoxPrgIcon, ResString("9566", Select_Language))

        'Projektdaten Langauge
        LblProjectName.Text = ResString("9502", Select_Language)
        ToolTip.SetToolTip(LblProjectName, ResString("9503", Select_Language))

        LblProjectDesc.Text = ResString("9504", Select_Language)
        ToolTip.SetToolTip(LblProjectDesc, ResString("9508", Select_Language))

        'M1/M2 Label 
        Lbl_Projec_CompanyName.Text = ResString("9761", Select_Language)
        ToolTip.SetToolTip(Lbl_Projec_CompanyName, ResString("9767", Select_Language))

        Lbl_Projec_CompanyStreet.Text = ResString("9762", Select_Language)
        ToolTip.SetToolTip(Lbl_Projec_CompanyStreet, ResString("9768", Select_Language))

        Lbl_Projec_CompanyState.Text = ResString("9763", Select_Language)
        ToolTip.SetToolTip(Lbl_Projec_CompanyState, ResString("9769", Select_Language))

        Lbl_Projec_CompanyCity.Text = ResString("9764", Select_Language)
        ToolTip.SetToolTip(Lbl_Projec_CompanyCity, ResString("9770", Select_Language))

        Lbl_Projec_CompanySupportPhone.Text = ResString("9765", Select_Language)
        ToolTip.SetToolTip(Lbl_Projec_CompanySupportPhone, ResString("9771", Select_Language))

        Lbl_Projec_CompanySupportEmail.Text = ResString("9766", Select_Language)
        ToolTip.SetToolTip(Lbl_Projec_CompanySupportEmail, ResString("9772", Select_Language))

        'Ausf¢hrung Outfit Hilfe 1/2
        XpBoxOutFit.HeaderText = ResString("9505", Select_Language)

        '1. Link Language 
        LblPrgName.Text = ResString("9506", Select_Language)
        ToolTip.SetToolTip(LblPrgName, ResString("9509", Select_Language))

        LblPrgIcon.Text = ResString("9507", Select_Language)
        ToolTip.SetToolTip(LblPrgIcon, ResString("9510", Select_Language))
        ' Each picture box gets the same tooltip key as its icon label, so key 9510 is shared by
        ' every icon label and picture box on the page.
        ToolTip.SetToolTip(PicPrg, ResString("9510", Select_Language))

        '2. Link Language 
        LblDesc_Gruppe_1.Text = ResString("9511", Select_Language)
        ToolTip.SetToolTip(LblDesc_Gruppe_1, ResString("9512", Select_Language))

        LblIcon_Gruppe_1.Text = ResString("9513", Select_Language)
        ToolTip.SetToolTip(LblIcon_Gruppe_1, ResString("9510", Select_Language))
        ToolTip.SetToolTip(PicGruppe_1, ResString("9510", Select_Language))

        '3. Link Language 
        Lbl_Link_1.Text = ResString("9514", Select_Language)
        ToolTip.SetToolTip(Lbl_Link_1, ResString("9515", Select_Language))

        LblIcon_Link_1.Text = ResString("9516", Select_Language)
        ToolTip.SetToolTip(LblIcon_Link_1, ResString("9510", Select_Language))
        ToolTip.SetToolTip(Pic_Link_1, ResString("9510", Select_Language))

        '4. Link Language 
        Lbl_Link_2.Text = ResString("9517", Select_Language)
        ToolTip.SetToolTip(Lbl_Link_2, ResString("9518", Select_Language))

        LblIcon_Link_2.Text = ResString("9519", Select_Language)
        ToolTip.SetToolTip(LblIcon_Link_2, ResString("9510", Select_Language))
        ToolTip.SetToolTip(Pic_Link_2, ResString("9510", Select_Language))

        '5. Link Language 
        Lbl_Link_3.Text = ResString("9520", Select_Language)
        ToolTip.SetToolTip(Lbl_Link_3, ResString("9521", Select_Language))

        LblIcon_Link_3.Text = ResString("9522", Select_Language)
        ToolTip.SetToolTip(LblIcon_Link_3, ResString("9510", Select_Language))
        ToolTip.SetToolTip(Pic_Link_3, ResString("9510", Select_Language))

        '6. Link Language 
        LblDesc_Gruppe_2.Text = ResString("9523", Select_Language)
        ToolTip.SetToolTip(LblDesc_Gruppe_2, ResString("9524", Select_Language))

        LblIcon_Gruppe_2.Text = ResString("9525", Select_Language)
        ToolTip.SetToolTip(LblIcon_Gruppe_2, ResString("9510", Select_Language))
        ToolTip.SetToolTip(Pic_gruppe_2, ResString("9510", Select_Language))

        '7. Link Language 
        Lbl_HeadLine.Text = ResString("9527", Select_Language)
        ToolTip.SetToolTip(Lbl_HeadLine, ResString("9526", Select_Language))

        LblIcon_HeadLine.Text = ResString("9528", Select_Language)
        ToolTip.SetToolTip(LblIcon_HeadLine, ResString("9510", Select_Language))
        ToolTip.SetToolTip(Pic_HeadLine, ResString("9510", Select_Language))

        '8. Link Language 
        Lbl_First_Side.Text = ResString("9529", Select_Language)
        ToolTip.SetToolTip(Lbl_First_Side, ResString("9530", Select_Language))

        LblLink_1_Side.Text = ResString("9531", Select_Language)
        ToolTip.SetToolTip(LblLink_1_Side, ResString("9532", Select_Language))

        LblLink_2_Side.Text = ResString("9533", Select_Language)
        ToolTip.SetToolTip(LblLink_2_Side, ResString("9534", Select_Language))

        LblLink_3_Side.Text = ResString("9535", Select_Language)
        ToolTip.SetToolTip(LblLink_3_Side, ResString("9536", Select_Language))

        'Sprache w¨len 
        Lbl_Langauge_Select.Text = ResString("9841", Select_Language)
        ToolTip.SetToolTip(Lbl_Langauge_Select, ResString("9842", Select_Language))

        ' The language checkboxes only get new captions here. Their checked state comes from keys
        ' pro27 to pro30 in ReadProjectIni.
        Cb_German_Select.Text = ResString("9843", Select_Language)
        Cb_Eng_Select.Text = ResString("9844", Select_Language)
        Cb_France_Select.Text = ResString("9845", Select_Language)
        Cb_Span_Select.Text = ResString("9846", Select_Language)


        'Site Style
        Lbl_Style_Select.Text = ResString("9848", Select_Language)
        ToolTip.SetToolTip(Lbl_Style_Select, ResString("9847", Select_Language))

        ' The style label and the style combo share tooltip key 9847.
        ToolTip.SetToolTip(Cb_Style_Select, ResString("9847", Select_Language))

    End Sub

    ''' <summary>
    ''' Disables the editing and export buttons. Project delete is disabled only when
    ''' XpInhalt_Project is False; otherwise it keeps its current state. Btn_NewProjekt is not
    ''' changed here.
    ''' </summary>
    Private Sub ToolBarClose()
        ' The Toolbar is deactivated 
        If XpInhalt_Project = False Then
            Btn_ProjektDel.Enabled = False
        End If

        Btn_LayoutWahl.Enabled = False
        Btn_Uebernehmen.Enabled = False
        Btn_Bearbeiten.Enabled = False
        Btn_Save.Enabled = False
        Btn_Verwerfen.Enabled = False
        Btn_Delete.Enabled = False
        Btn_Create.Enabled = False
        Btn_Cancel.Enabled = False
        Btn_eBook.Enabled = False
        Btn_eBook_Web.Enabled = False
    End Sub

    ''' <summary>
    ''' Puts the toolbar into project-editing mode: of the buttons set here, only Save and Cancel
    ''' stay enabled. The eBook buttons are not changed.
    ''' </summary>
    Private Sub ButtonProjectDat()
        Btn_NewProjekt.Enabled = False
        Btn_ProjektDel.Enabled = False
        Btn_LayoutWahl.Enabled = False
        Btn_Uebernehmen.Enabled = False
        Btn_Bearbeiten.Enabled = False
        Btn_Delete.Enabled = False
        Btn_Create.Enabled = False
        Btn_Save.Enabled = True
        Btn_Cancel.Enabled = True
        Btn_Verwerfen.Enabled = False
    End Sub

    ''' <summary>
    ''' Returns the toolbar to its idle state after a discard: New is enabled and everything else it
    ''' sets is disabled. Project delete is re-enabled only when XpInhalt_Project is True; otherwise
    ''' it keeps its current state.
    ''' </summary>
    Private Sub ButtonProjectDat_AfterRedo()
        Btn_NewProjekt.Enabled = True
        If XpInhalt_Project = True Then
            Btn_ProjektDel.Enabled = True
        End If

        Btn_LayoutWahl.Enabled = False
        Btn_Uebernehmen.Enabled = False
        Btn_Bearbeiten.Enabled = False
        Btn_Delete.Enabled = False
        Btn_Create.Enabled = False
        Btn_Save.Enabled = False
        Btn_Verwerfen.Enabled = False
        Btn_eBook.Enabled = False
        Btn_eBook_Web.Enabled = False
        Btn_Cancel.Enabled = False
    End Sub

    ''' <summary>
    ''' Enables layout selection and locks New, Delete and Edit while a project is open. All other
    ''' buttons keep their current state.
    ''' </summary>
    Private Sub ButtonOpenProject()

        Btn_LayoutWahl.Enabled = True
        Btn_NewProjekt.Enabled = False
        Btn_ProjektDel.Enabled = False
        Btn_Bearbeiten.Enabled = False

    End Sub

    ''' <summary>
    ''' The menu, project folder and content texts are refreshed on every call. After that, only the
    ''' page named in Project_Activ_Page is updated. An unlisted page name gets just the three
    ''' shared refreshes.
    ''' </summary>
    Private Sub XpLanguage(ByVal sLanguage As String)

        MnuLanguage()
        ProjectmappeLanguage()
        ProjectInhaltLanguage()

        ' Pages other than the active one keep their old texts until they become active and this
        ' runs again.
        Select Case Project_Activ_Page
            Case "XpProjectDat"
                XpProjectDat_Language()
            Case "XpPanelVz"
                LanguageXpPanelVz()
            Case "XpLayout_Help_1"
                Help_1_Language()
            Case "XpLayout_Help_2"
                Help_2_Language()
            Case "Xp_1_Create_WebHelp"
                Help_Create_Language()
        End Select

    End Sub

End Class
