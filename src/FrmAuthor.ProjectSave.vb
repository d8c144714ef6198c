' Checks the project form fields one by one, then creates or updates the project's files, folders
' and settings and switches the form into its post-save state. SaveXpProjectDat stops at the first
' field that is empty or only spaces, shows its localized message and focuses that field. After
' that it runs the setup steps in a fixed order, and some of them run only when Project_Modus is
' 1. CreateProjectIni is one of those steps. It writes the field values as keyed lines to an ini
' file, fills the shared company variables and copies the file to a second name.
Imports System.IO

Partial Public Class FrmAuthor
    Inherits System.Windows.Forms.Form

    Private Sub SaveXpProjectDat()
        ' Any runtime error jumps to Fehler1, which ends the Sub without a message, so steps
        ' already finished stay done.
        On Error GoTo Fehler1
        'die einzelnen Eingabefelder auf Eingabe prüfen
        Dim sBarText As String

        ' The title is saved before anything changes, so that in mode 1 the project name can be
        ' appended to it.
        sBarText = Me.Text


        'Projektname
        If Trim(TxProjectName.Text) = "" Then
            XpMsgInfo(ResString("9546", Select_Language), "")
            TxProjectName.Focus()
            Exit Sub
        End If
        'Projekt Beschreibung
        If Trim(TxProjectDesc.Text) = "" Then
            XpMsgInfo(ResString("9547", Select_Language), "")
            TxProjectDesc.Focus()
            Exit Sub
        End If

        'Firmenname
        If Trim(TxProjec_CompanyName.Text) = "" Then
            XpMsgInfo(ResString("9773", Select_Language), "")
            TxProjec_CompanyName.Focus()
            Exit Sub
        End If
        'Firmenstraße
        If Trim(TxProjec_CompanyStreet.Text) = "" Then
            XpMsgInfo(ResString("9774", Select_Language), "")
            TxProjec_CompanyStreet.Focus()
            Exit Sub
        End If
        'Firmenstaat
        If Trim(TxProjec_CompanyState.Text) = "" Then
            XpMsgInfo(ResString("9775", Select_Language), "")
            TxProjec_CompanyState.Focus()
            Exit Sub
        End If
        'Firmenstadt
        If Trim(TxProjec_CompanyCity.Text) = "" Then
            XpMsgInfo(ResString("9776", Select_Language), "")
            TxProjec_CompanyCity.Focus()
            Exit Sub
        End If
        'Telefonnummer
        If Trim(TxProjec_CompanySupportPhone.Text) = "" Then
            XpMsgInfo(ResString("9777", Select_Language), "")
            TxProjec_CompanySupportPhone.Focus()
            Exit Sub
        End If
        'E-Mail 
        If Trim(TxProjec_CompanySupportEmail.Text) = "" Then
            XpMsgInfo(ResString("9778", Select_Language), "")
            TxProjec_CompanySupportEmail.Focus()
            Exit Sub
        End If


        'Programmname
        If Trim(TxPrgName.Text) = "" Then
            XpMsgInfo(ResString("9548", Select_Language), "")
            TxPrgName.Focus()
            Exit Sub
        End If
        'Gruppe-1
        If Trim(TxDesc_Group_1.Text) = "" Then
            XpMsgInfo(ResString("9549", Select_Language), "")
            TxDesc_Group_1.Focus()

            Exit Sub
        End If

        'Link-1
        If Trim(TxLink_1.Text) = "" Then
            XpMsgInfo(ResString("9550", Select_Language), "")
            TxLink_1.Focus()
            Exit Sub
        End If

        'Link-2
        If Trim(TxLink_2.Text) = "" Then
            XpMsgInfo(ResString("9551", Select_Language), "")
            TxLink_2.Focus()
            Exit Sub
        End If

        'Link-3
        If Trim(TxLink_3.Text) = "" Then
            XpMsgInfo(ResString("9552", Select_Language), "")
            TxLink_3.Focus()
            Exit Sub
        End If
        'Gruppe-2
        If Trim(TxDesc_Group_2.Text) = "" Then
            XpMsgInfo(ResString("9553", Select_Language), "")
            TxDesc_Group_2.Focus()
            Exit Sub

        End If


        'Überschiften-1
        If Trim(TxDesc_Headline.Text) = "" Then
            XpMsgInfo(ResString("9554", Select_Language), "")
            TxDesc_Headline.Focus()
            Exit Sub

        End If


        'seite-1
        If Trim(TxFirst_Side.Text) = "" Then
            XpMsgInfo(ResString("9555", Select_Language), "")
            TxFirst_Side.Focus()
            Exit Sub
        End If

        ' Project_Name takes the untrimmed text and is set before the ini and title steps that
        ' follow.
        Project_Name = TxProjectName.Text


        ProjectVzName_NewIni() ' Neue XpProjectxx.ini

        ' Only in mode 1 are the folder structure and the first page file created, the page file
        ' from TxFirst_Side.
        If Project_Modus = 1 Then

            If createVzStructure(TxProjectName.Text) = False Then
                XpMsgInfo(ResString("9557", Select_Language), ResString("9558", Select_Language))
                TxProjectName.Focus()
                Exit Sub
            End If

            CreateFileNo(TxFirst_Side.Text)

        End If
        ' Pictures are copied in every mode, before the project is registered and before its ini
        ' is written.
        If NewProjectPicCopie() = False Then
            XpMsgInfo(ResString("9563", Select_Language), ResString("9558", Select_Language))
            TxProjectName.Focus()
            Exit Sub
        End If

        If Project_Modus = 1 Then

            ' Registering the name and description in the project list happens only in mode 1,
            ' after the pictures were copied.
            If AddItemProject(TxProjectName.Text, TxProjectDesc.Text) = False Then
                XpMsgInfo(ResString("9559", Select_Language), ResString("9558", Select_Language))
                TxProjectName.Focus()
                Exit Sub
            End If

        End If


        ' The ini is written last, so a failure here leaves the folders, pictures and list entry
        ' from the earlier steps in place.
        If CreateProjectIni() = False Then
            XpMsgInfo(ResString("9560", Select_Language), ResString("9558", Select_Language))
            TxProjectName.Focus()
            Exit Sub
        End If

        ' This point is reached only when every previous step reported success.
        Enabled_False_XpProjectDat()

        ' In mode 1 the project is opened. For example, a title "Author" with project "Demo"
        ' becomes "Author*Demo", the data panel is closed and the active page is cleared.
        If Project_Modus = 1 Then
            ToolBarClose()
            Btn_LayoutWahl.Enabled = True

            sBarText = sBarText & "*" & Project_Name
            Me.Text = sBarText

            XpProject_Open = True
            XpMsgInfo(ResString("9561", Select_Language), ResString("9562", Select_Language))
            XpProjectDat_Close()
            Project_Activ_Page = ""


        Else
            ' In the other branch the change flag is cleared and Project_Modus is reset to 0
            ' before the buttons are restored.
            ProjectDatChange = False
            Project_Modus = 0
            ButtonProjectDat_AfterRedo() ' Buttons wiederherstellen 
            XpMsgInfo(ResString("9567", Select_Language), "")

            TrvProject.Focus()
        End If

        Exit Sub
' The label has no statements, so an error simply leaves the Sub.
Fehler1:

    End Sub

    ''' <summary>
    ''' Returns True only after the ini is written and copied. Any error, including one while
    ''' opening or writing the file, lands on Fehler1 and returns False.
    ''' </summary>
    Private Function CreateProjectIni() As Boolean

        On Error GoTo Fehler1

        Dim fs As FileStream
        Dim sDatei, sDatei_NoDelete As String
        Dim Ok As Boolean
        Dim cTrenner As Char
        Dim w As StreamWriter

        ' The folder part uses the untrimmed name, the file name the trimmed one. For example, "
        ' Demo" gives folder " Demo\" and file "Demo.ini". The second path adds "en" before
        ' ".ini".
        sDatei = ProjectPfad & TxProjectName.Text & "\" & Trim(TxProjectName.Text) & ".ini"
        sDatei_NoDelete = ProjectPfad & TxProjectName.Text & "\" & Trim(TxProjectName.Text) & "en.ini"

        Ok = False

        ' Every line is a key such as pro01, this separator character, then the value.
        cTrenner = Chr(149)

        ' FileMode.Create replaces any existing file, so each save rewrites all keys from the
        ' current form.
        fs = New FileStream(sDatei, FileMode.Create, FileAccess.Write)  ' Zugriff zum Schreiben auf die Datei
        w = New StreamWriter(fs, System.Text.Encoding.Default)

        w.BaseStream.Seek(0, SeekOrigin.Begin) ' Zeiger auf den Anfang der Datei

        w.WriteLine("pro01" & cTrenner & Trim(TxProjectName.Text))
        w.WriteLine("pro02" & cTrenner & TxProjectDesc.Text)
        w.WriteLine("pro03" & cTrenner & TxPrgName.Text)

        ' Each picture entry stores the control's Tag, or "0" when the Tag is blank, so the key is
        ' always present.
        If Trim(PicPrg.Tag) <> "" Then
            w.WriteLine("pro04" & cTrenner & PicPrg.Tag)
        Else
            w.WriteLine("pro04" & cTrenner & "0")
        End If

        w.WriteLine("pro05" & cTrenner & TxDesc_Group_1.Text)

        If Trim(PicGruppe_1.Tag) <> "" Then
            w.WriteLine("pro06" & cTrenner & PicGruppe_1.Tag)
        Else
            w.WriteLine("pro06" & cTrenner & "0")
        End If


        w.WriteLine("pro07" & cTrenner & TxLink_1.Text)
        If Trim(Pic_Link_1.Tag) <> "" Then
            w.WriteLine("pro08" & cTrenner & Pic_Link_1.Tag)
        Else
            w.WriteLine("pro08" & cTrenner & "0")
        End If

        w.WriteLine("pro09" & cTrenner & TxLink_2.Text)
        If Trim(Pic_Link_2.Tag) <> "" Then
            w.WriteLine("pro10" & cTrenner & Pic_Link_2.Tag)
        Else
            w.WriteLine("pro10" & cTrenner & "0")
        End If

        w.WriteLine("pro11" & cTrenner & TxLink_3.Text)
        If Trim(Pic_Link_3.Tag) <> "" Then
            w.WriteLine("pro12" & cTrenner & Pic_Link_3.Tag)
        Else
            w.WriteLine("pro12" & cTrenner & "0")
        End If

        w.WriteLine("pro13" & cTrenner & TxDesc_Group_2.Text)
        If Trim(Pic_gruppe_2.Tag) <> "" Then
            w.WriteLine("pro14" & cTrenner & Pic_gruppe_2.Tag)
        Else
            w.WriteLine("pro14" & cTrenner & "0")
        End If

        w.WriteLine("pro15" & cTrenner & TxDesc_Headline.Text)
        If Trim(Pic_HeadLine.Tag) <> "" Then
            w.WriteLine("pro16" & cTrenner & Pic_HeadLine.Tag)
        Else
            w.WriteLine("pro16" & cTrenner & "0")
        End If

        w.WriteLine("pro17" & cTrenner & TxFirst_Side.Text)

        ' These three side links are not checked by the save routine and may be written empty.
        w.WriteLine("pro18" & cTrenner & TxSide_Link_1.Text)
        w.WriteLine("pro19" & cTrenner & TxSide_Link_2.Text)
        w.WriteLine("pro20" & cTrenner & TxSide_Link_3.Text)

        w.WriteLine("pro21" & cTrenner & TxProjec_CompanyName.Text)
        ' Each company value is also copied into a shared variable as it is written, so other code
        ' sees it only if writing gets this far.
        cCompName = TxProjec_CompanyName.Text
        w.WriteLine("pro22" & cTrenner & TxProjec_CompanyStreet.Text)
        cCompStreet = TxProjec_CompanyStreet.Text
        w.WriteLine("pro23" & cTrenner & TxProjec_CompanyState.Text)
        cCompState = TxProjec_CompanyState.Text
        w.WriteLine("pro24" & cTrenner & TxProjec_CompanyCity.Text)
        cCompCity = TxProjec_CompanyCity.Text
        w.WriteLine("pro25" & cTrenner & TxProjec_CompanySupportPhone.Text)
        cCompSupportTel = TxProjec_CompanySupportPhone.Text
        w.WriteLine("pro26" & cTrenner & TxProjec_CompanySupportEmail.Text)
        cCompSupportMail = TxProjec_CompanySupportEmail.Text

        ' Each language flag is stored as "1" when its box is checked and "2" otherwise.
        If Cb_German_Select.Checked Then
            w.WriteLine("pro27" & cTrenner & "1")
        Else
            w.WriteLine("pro27" & cTrenner & "2")
        End If

        If Cb_Eng_Select.Checked Then


            w.WriteLine("pro28" & cTrenner & "1")
        Else
            w.WriteLine("pro28" & cTrenner & "2")
        End If

        If Cb_Span_Select.Checked Then
            w.WriteLine("pro29" & cTrenner & "1")
        Else
            w.WriteLine("pro29" & cTrenner & "2")
        End If

        If Cb_France_Select.Checked Then
            w.WriteLine("pro30" & cTrenner & "1")
        Else
            w.WriteLine("pro30" & cTrenner & "2")
        End If

        ' The style is stored as the combo box's visible text.
        w.WriteLine("pro31" & cTrenner & Cb_Style_Select.Text)

        ' Closing flushes the writer and releases the file, which the copy below needs.
        w.Close()

        ' The copy overwrites an existing "en.ini" file, so both files hold the same content after
        ' a successful save.
        System.IO.File.Copy(sDatei, sDatei_NoDelete, True)

        Ok = True

        Return Ok
' Ok is still False here, because it is set to True only after the copy.
Fehler1:
        Return Ok

    End Function

End Class
