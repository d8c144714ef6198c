' Drives the project-properties panel of the form. Hovering over or focusing its labels, text
' boxes and check boxes puts a localized hint in the status bar through ResString and the current
' Select_Language, and every edit or check change calls ProDatChange. A right-click on a picture
' or a side-link box stores that control in Pic_Focus or Tex_Focus, and the context menu handlers
' later pass it to PictureLoad, IconDeleted or XpDateiLoad, so the right-click has to come before
' the menu choice. XpProjectDat_FieldClear blanks the panel and XpProjectDat_Restore fills it from
' the vPro_ values. NewProjectPicCopie copies the chosen icons into ProjectPfadOutFit and turns
' each picture Tag from a name plus source folder into the bare file name.
Option Explicit On

Imports System.IO

Partial Public Class FrmAuthor
    Inherits System.Windows.Forms.Form


#Region " message put in Statusbar "

    ''' <summary>
    ''' The heading label and the heading picture share resource id 9510, so hovering over either
    ''' shows the same hint. The label and input pairs below follow the same pattern, each pair with
    ''' its own id.
    ''' </summary>
    Private Sub LblIcon_HeadLine_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles LblIcon_HeadLine.MouseHover
        StBarP1.Text = ResString("9510", Select_Language)
    End Sub

    Private Sub Pic_HeadLine_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles Pic_HeadLine.MouseHover
        StBarP1.Text = ResString("9510", Select_Language)
    End Sub

    ''' <summary>
    ''' The label and the text box for the first side both use id 9530, and TxFirst_Side_GotFocus
    ''' further down uses it too, so mouse and keyboard show the same hint.
    ''' </summary>
    Private Sub Lbl_First_Side_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles Lbl_First_Side.MouseHover
        StBarP1.Text = ResString("9530", Select_Language)
    End Sub

    Private Sub TxFirst_Side_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxFirst_Side.MouseHover
        StBarP1.Text = ResString("9530", Select_Language)
    End Sub

    ''' <summary>
    ''' The three side-link labels and boxes use ids 9532, 9534 and 9536 in order, and the GotFocus
    ''' handlers of the boxes reuse the same ids.
    ''' </summary>
    Private Sub LblLink_1_Side_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles LblLink_1_Side.MouseHover
        StBarP1.Text = ResString("9532", Select_Language)
    End Sub

    Private Sub TxSide_Link_1_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxSide_Link_1.MouseHover
        StBarP1.Text = ResString("9532", Select_Language)
    End Sub

    Private Sub LblLink_2_Side_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles LblLink_2_Side.MouseHover
        StBarP1.Text = ResString("9534", Select_Language)
    End Sub

    Private Sub TxSide_Link_2_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxSide_Link_2.MouseHover
        StBarP1.Text = ResString("9534", Select_Language)
    End Sub

    Private Sub LblLink_3_Side_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles LblLink_3_Side.MouseHover
        StBarP1.Text = ResString("9536", Select_Language)
    End Sub

    Private Sub TxSide_Link_3_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxSide_Link_3.MouseHover
        StBarP1.Text = ResString("9536", Select_Language)
    End Sub

    ''' <summary>
    ''' The language label and each of the four language check boxes share id 9842, on hover and on
    ''' focus alike.
    ''' </summary>
    Private Sub Lbl_Langauge_Select_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles Lbl_Langauge_Select.MouseHover
        StBarP1.Text = ResString("9842", Select_Language)
    End Sub

    ''' <summary>
    ''' The style label, and hover and focus on the style combo, all show id 9847.
    ''' </summary>
    Private Sub Lbl_Style_Select_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles Lbl_Style_Select.MouseHover
        StBarP1.Text = ResString("9847", Select_Language)
    End Sub

    ''' <summary>
    ''' The style combo shows its hint on focus as well as on hover, so the hint also appears when
    ''' the combo is reached by keyboard.
    ''' </summary>
    Private Sub Cb_Style_Select_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cb_Style_Select.GotFocus
        StBarP1.Text = ResString("9847", Select_Language)
    End Sub

    Private Sub Cb_Style_Select_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cb_Style_Select.MouseHover
        StBarP1.Text = ResString("9847", Select_Language)
    End Sub

    ''' <summary>
    ''' This handles TextChanged, so both typing into the combo and picking an entry call
    ''' ProDatChange.
    ''' </summary>
    Private Sub Cb_Style_Select_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cb_Style_Select.TextChanged
        ProDatChange()
    End Sub

    Private Sub Cb_German_Select_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cb_German_Select.MouseHover
        StBarP1.Text = ResString("9842", Select_Language)
    End Sub

    Private Sub Cb_German_Select_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cb_German_Select.GotFocus
        StBarP1.Text = ResString("9842", Select_Language)
    End Sub

    ''' <summary>
    ''' Each language check box calls ProDatChange when it is ticked or unticked. None of the four
    ''' handlers reads the box state itself.
    ''' </summary>
    Private Sub Cb_German_Select_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cb_German_Select.CheckedChanged
        ProDatChange()
    End Sub

    Private Sub Cb_Eng_Select_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cb_Eng_Select.GotFocus
        StBarP1.Text = ResString("9842", Select_Language)
    End Sub

    Private Sub Cb_Eng_Select_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cb_Eng_Select.MouseHover
        StBarP1.Text = ResString("9842", Select_Language)
    End Sub

    Private Sub Cb_Eng_Select_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cb_Eng_Select.CheckedChanged
        ProDatChange()
    End Sub

    Private Sub Cb_Span_Select_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cb_Span_Select.GotFocus
        StBarP1.Text = ResString("9842", Select_Language)
    End Sub

    Private Sub Cb_Span_Select_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cb_Span_Select.MouseHover
        StBarP1.Text = ResString("9842", Select_Language)
    End Sub

    Private Sub Cb_Span_Select_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cb_Span_Select.CheckedChanged
        ProDatChange()
    End Sub

    Private Sub Cb_France_Select_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cb_France_Select.GotFocus
        StBarP1.Text = ResString("9842", Select_Language)
    End Sub

    Private Sub Cb_France_Select_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cb_France_Select.MouseHover
        StBarP1.Text = ResString("9842", Select_Language)
    End Sub

    Private Sub Cb_France_Select_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cb_France_Select.CheckedChanged
        ProDatChange()
    End Sub

#End Region

#Region " picture select "

    ''' <summary>
    ''' Only the right button counts, because the enum name of e.Button is compared with "Right". A
    ''' left click leaves Pic_Focus on the picture that was right-clicked last, and the context menu
    ''' handlers then act on that picture.
    ''' </summary>
    Private Sub PicGruppe_1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PicGruppe_1.MouseDown
        If e.Button.ToString() = "Right" Then
            Pic_Focus = PicGruppe_1
        End If
    End Sub

    Private Sub Pic_gruppe_2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Pic_gruppe_2.MouseDown
        If e.Button.ToString() = "Right" Then
            Pic_Focus = Pic_gruppe_2
        End If
    End Sub

    Private Sub Pic_HeadLine_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Pic_HeadLine.MouseDown
        If e.Button.ToString() = "Right" Then
            Pic_Focus = Pic_HeadLine
        End If
    End Sub

    Private Sub Pic_Link_1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Pic_Link_1.MouseDown
        If e.Button.ToString() = "Right" Then
            Pic_Focus = Pic_Link_1
        End If
    End Sub

    Private Sub Pic_Link_2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Pic_Link_2.MouseDown
        If e.Button.ToString() = "Right" Then
            Pic_Focus = Pic_Link_2
        End If
    End Sub

    Private Sub Pic_Link_3_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Pic_Link_3.MouseDown
        If e.Button.ToString() = "Right" Then
            Pic_Focus = Pic_Link_3
        End If
    End Sub

    Private Sub PicPrg_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PicPrg.MouseDown
        If e.Button.ToString() = "Right" Then
            Pic_Focus = PicPrg
        End If
    End Sub

    ''' <summary>
    ''' Side-link boxes keep their target in Tex_Focus, apart from Pic_Focus, so a right-click on a
    ''' text box does not change which picture the icon menu items act on.
    ''' </summary>
    Private Sub TxSide_Link_1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TxSide_Link_1.MouseDown
        If e.Button.ToString() = "Right" Then
            Tex_Focus = TxSide_Link_1
        End If
    End Sub

    Private Sub TxSide_Link_2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TxSide_Link_2.MouseDown
        If e.Button.ToString() = "Right" Then
            Tex_Focus = TxSide_Link_2
        End If
    End Sub

    Private Sub TxSide_Link_3_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TxSide_Link_3.MouseDown
        If e.Button.ToString() = "Right" Then
            Tex_Focus = TxSide_Link_3
        End If
    End Sub

#End Region

#Region " Context Menu "

    ''' <summary>
    ''' Loads an image into whichever picture Pic_Focus holds, passing zeros for the three numeric
    ''' arguments of PictureLoad. That picture must have been right-clicked beforehand.
    ''' </summary>
    Private Sub MnuCon_Icon_Select_Activate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MnuCon_Icon_Select.Activate
        PictureLoad(Pic_Focus, 0, 0, 0)
    End Sub

    ''' <summary>
    ''' Removes the icon of the picture held in Pic_Focus through IconDeleted, so it acts on the
    ''' last right-clicked picture and not on the one under the mouse now.
    ''' </summary>
    Private Sub MnuCon_Icon_Delete_Activate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MnuCon_Icon_Delete.Activate
        IconDeleted(Pic_Focus)
    End Sub

    ''' <summary>
    ''' Hands the side-link text box in Tex_Focus to XpDateiLoad. Tex_Focus is set by a right-click
    ''' on a side-link box, or by focus on the first one.
    ''' </summary>
    Private Sub MnuCon_Side_Select_Activate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MnuCon_Side_Select.Activate
        XpDateiLoad(Tex_Focus)
    End Sub

#End Region

#Region "Text Felder"

#Region " Desc_Group_1 "

    ''' <summary>
    ''' Every project text field below follows one pair: TextChanged calls ProDatChange, and
    ''' GotFocus puts that field's hint in the status bar. Text set by code, as in FieldClear and
    ''' Restore, fires TextChanged too.
    ''' </summary>
    Private Sub TxDesc_Group_1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxDesc_Group_1.TextChanged
        ProDatChange()
    End Sub

    Private Sub TxDesc_Group_1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxDesc_Group_1.GotFocus
        StBarP1.Text = ResString("9512", Select_Language)
    End Sub


#End Region

#Region " Desc_Group_2 "

    Private Sub TxDesc_Group_2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxDesc_Group_2.TextChanged
        ProDatChange()
    End Sub

    Private Sub TxDesc_Group_2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxDesc_Group_2.GotFocus
        StBarP1.Text = ResString("9524", Select_Language)
    End Sub

#End Region

#Region " Desc_Headline "

    Private Sub TxDesc_Headline_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxDesc_Headline.TextChanged
        ProDatChange()
    End Sub

    Private Sub TxDesc_Headline_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxDesc_Headline.GotFocus
        StBarP1.Text = ResString("9526", Select_Language)
    End Sub

#End Region

#Region " First_Side "

    Private Sub TxFirst_Side_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxFirst_Side.TextChanged
        ProDatChange()
    End Sub

    Private Sub TxFirst_Side_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxFirst_Side.GotFocus
        StBarP1.Text = ResString("9530", Select_Language)
    End Sub

#End Region

#Region " Link_1 "

    Private Sub TxLink_1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxLink_1.TextChanged
        ProDatChange()
    End Sub

    Private Sub TxLink_1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxLink_1.GotFocus
        StBarP1.Text = ResString("9515", Select_Language)
    End Sub

#End Region

#Region " Link_2 "

    Private Sub TxLink_2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxLink_2.TextChanged
        ProDatChange()
    End Sub

    Private Sub TxLink_2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxLink_2.GotFocus
        StBarP1.Text = ResString("9518", Select_Language)
    End Sub

#End Region

#Region " Link_3 "

    Private Sub TxLink_3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxLink_3.TextChanged
        ProDatChange()
    End Sub

    Private Sub TxLink_3_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxLink_3.GotFocus
        StBarP1.Text = ResString("9521", Select_Language)
    End Sub

#End Region

#Region " Projikt_Prg_Name "

    Private Sub TxPrgName_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxPrgName.TextChanged
        ProDatChange()
    End Sub

    Private Sub TxPrgName_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxPrgName.GotFocus
        StBarP1.Text = ResString("9509", Select_Language)
    End Sub

#End Region

#Region " ProjectDesc "

    Private Sub TxProjectDesc_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxProjectDesc.TextChanged
        ProDatChange()
    End Sub

    Private Sub TxProjectDesc_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxProjectDesc.GotFocus
        StBarP1.Text = ResString("9508", Select_Language)
    End Sub

#End Region

#Region " ProjectName "

    Private Sub TxProjectName_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxProjectName.TextChanged
        ProDatChange()
    End Sub

    Private Sub TxProjectName_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxProjectName.GotFocus
        StBarP1.Text = ResString("9503", Select_Language)
    End Sub


#End Region

#Region " SideLink_1 , 2 , 3 "

    Private Sub TxSide_Link_1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxSide_Link_1.TextChanged
        ProDatChange()
    End Sub

    ''' <summary>
    ''' Besides the hint, focusing the first side-link box also stores it in Tex_Focus, so the
    ''' side-select menu item can reach it without a right-click. The second and third boxes set
    ''' Tex_Focus only on a right-click.
    ''' </summary>
    Private Sub TxSide_Link_1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxSide_Link_1.GotFocus
        StBarP1.Text = ResString("9532", Select_Language)
        Tex_Focus = TxSide_Link_1
    End Sub

    Private Sub TxSide_Link_2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxSide_Link_2.TextChanged
        ProDatChange()
    End Sub

    Private Sub TxSide_Link_2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxSide_Link_2.GotFocus
        StBarP1.Text = ResString("9534", Select_Language)
    End Sub

    Private Sub TxSide_Link_3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxSide_Link_3.TextChanged
        ProDatChange()
    End Sub

    Private Sub TxSide_Link_3_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxSide_Link_3.GotFocus
        StBarP1.Text = ResString("9536", Select_Language)
    End Sub


#End Region

#Region " Hilfe Datei Projikt Infomationen "

    ''' <summary>
    ''' The company and support fields use hint ids 9767 to 9772, one per field, and each edit calls
    ''' ProDatChange like the other fields.
    ''' </summary>
    Private Sub TxProjec_CompanyCity_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxProjec_CompanyCity.GotFocus
        StBarP1.Text = ResString("9770", Select_Language)
    End Sub

    Private Sub TxProjec_CompanyCity_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxProjec_CompanyCity.TextChanged
        ProDatChange()
    End Sub

    Private Sub TxProjec_CompanyName_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxProjec_CompanyName.GotFocus
        StBarP1.Text = ResString("9767", Select_Language)
    End Sub

    Private Sub TxProjec_CompanyName_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxProjec_CompanyName.TextChanged
        ProDatChange()
    End Sub

    Private Sub TxProjec_CompanyState_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxProjec_CompanyState.GotFocus
        StBarP1.Text = ResString("9769", Select_Language)
    End Sub

    Private Sub TxProjec_CompanyState_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxProjec_CompanyState.TextChanged
        ProDatChange()
    End Sub

    Private Sub TxProjec_CompanyStreet_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxProjec_CompanyStreet.GotFocus
        StBarP1.Text = ResString("9768", Select_Language)
    End Sub

    Private Sub TxProjec_CompanyStreet_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxProjec_CompanyStreet.TextChanged
        ProDatChange()
    End Sub

    Private Sub TxProjec_CompanySupportEmail_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxProjec_CompanySupportEmail.GotFocus
        StBarP1.Text = ResString("9772", Select_Language)
    End Sub

    Private Sub TxProjec_CompanySupportEmail_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxProjec_CompanySupportEmail.TextChanged
        ProDatChange()
    End Sub

    Private Sub TxProjec_CompanySupportPhone_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxProjec_CompanySupportPhone.GotFocus
        StBarP1.Text = ResString("9771", Select_Language)
    End Sub

    Private Sub TxProjec_CompanySupportPhone_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxProjec_CompanySupportPhone.TextChanged
        ProDatChange()
    End Sub

    ''' <summary>
    ''' When the mouse rests on the panel background, the status bar is emptied, so a hint shown for
    ''' a control does not stay there.
    ''' </summary>
    Private Sub XpProjectDat_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles XpProjectDat.MouseHover
        StBarP1.Text = ""
    End Sub


#End Region

#End Region

#Region " Projekt Load  and Save  _Functions "
    ''' <summary>
    ''' This blanks every project field and picture. Each text box that was not already empty raises
    ''' TextChanged, and so calls ProDatChange. The picture Tags are emptied too, so no icon of the
    ''' last project shown is saved with a new one.
    ''' </summary>
    Private Sub XpProjectDat_FieldClear()

        ' XpProjectDat_Restore does not set the header text back, so after a clear it stays empty
        ' until something else assigns it.
        XpProjectDat.HeaderText = ""

        TxProjectName.Text = ""
        TxProjectDesc.Text = ""
        TxPrgName.Text = ""

        TxProjec_CompanyName.Text = ""
        TxProjec_CompanyStreet.Text = ""
        TxProjec_CompanyState.Text = ""
        TxProjec_CompanyCity.Text = ""
        TxProjec_CompanySupportPhone.Text = ""
        TxProjec_CompanySupportEmail.Text = ""

        ' Each picture is cleared in two steps: the Image for the display, and the Tag, which
        ' NewProjectPicCopie reads as the file reference, set to an empty string so that method
        ' skips it.
        PicPrg.Image = NULL
        PicPrg.Tag = ""
        TxDesc_Group_1.Text = ""
        PicGruppe_1.Image = NULL
        PicGruppe_1.Tag = ""
        TxLink_1.Text = ""
        Pic_Link_1.Image = NULL
        Pic_Link_1.Tag = ""
        TxLink_2.Text = ""
        Pic_Link_2.Image = NULL
        Pic_Link_2.Tag = ""
        TxLink_3.Text = ""
        Pic_Link_3.Image = NULL
        Pic_Link_3.Tag = ""
        TxDesc_Group_2.Text = ""
        Pic_gruppe_2.Image = NULL
        Pic_gruppe_2.Tag = ""
        TxDesc_Headline.Text = ""
        Pic_HeadLine.Image = NULL
        Pic_HeadLine.Tag = ""
        ' The four side fields are cleared last, and each one that held text also calls
        ' ProDatChange through its TextChanged handler.
        TxFirst_Side.Text = ""
        TxSide_Link_1.Text = ""
        TxSide_Link_2.Text = ""
        TxSide_Link_3.Text = ""

    End Sub


#Region " xml-Dateien "

#Region " Projekt-Datei PRO.xml "

    ''' <summary>
    ''' Fills the panel from the vPro_ values in a fixed order. vPro_1 to vPro_3 are texts; from
    ''' vPro_4 to vPro_16 the even slots are pictures, whose Image and Tag are both copied, and the
    ''' odd slots are texts; vPro_17 to vPro_20 are the side fields and vPro_21 to vPro_26 the
    ''' company details. Each text that differs from the current one fires TextChanged, and so
    ''' ProDatChange.
    ''' </summary>
    Private Sub XpProjectDat_Restore()
        TxProjectName.Text = vPro_1
        TxProjectDesc.Text = vPro_2
        TxPrgName.Text = vPro_3
        ' The Tag is copied along with the Image because NewProjectPicCopie later reads the file
        ' name and folder from the Tag, not from the image.
        PicPrg.Image = vPro_4.Image
        PicPrg.Tag = vPro_4.Tag
        TxDesc_Group_1.Text = vPro_5
        PicGruppe_1.Image = vPro_6.Image
        PicGruppe_1.Tag = vPro_6.Tag
        TxLink_1.Text = vPro_7
        Pic_Link_1.Image = vPro_8.Image
        Pic_Link_1.Tag = vPro_8.Tag
        TxLink_2.Text = vPro_9
        Pic_Link_2.Image = vPro_10.Image
        Pic_Link_2.Tag = vPro_10.Tag
        TxLink_3.Text = vPro_11
        Pic_Link_3.Image = vPro_12.Image
        Pic_Link_3.Tag = vPro_12.Tag
        TxDesc_Group_2.Text = vPro_13
        Pic_gruppe_2.Image = vPro_14.Image
        Pic_gruppe_2.Tag = vPro_14.Tag
        TxDesc_Headline.Text = vPro_15
        Pic_HeadLine.Image = vPro_16.Image
        Pic_HeadLine.Tag = vPro_16.Tag
        TxFirst_Side.Text = vPro_17
        TxSide_Link_1.Text = vPro_18
        TxSide_Link_2.Text = vPro_19
        TxSide_Link_3.Text = vPro_20
        TxProjec_CompanyName.Text = vPro_21
        TxProjec_CompanyStreet.Text = vPro_22
        TxProjec_CompanyState.Text = vPro_23
        TxProjec_CompanyCity.Text = vPro_24
        TxProjec_CompanySupportPhone.Text = vPro_25
        TxProjec_CompanySupportEmail.Text = vPro_26

    End Sub

#End Region

#End Region

    ''' <summary>
    ''' This copies each chosen icon into the project folder and rewrites its picture Tag to the
    ''' bare file name. It returns True only when all six pictures were handled. On the first error
    ''' it jumps to Fehler1 and returns False. Tags already rewritten before the error stay rewritten; the
    ''' failed one and the remaining pictures are left unprocessed.
    ''' </summary>
    Private Function NewProjectPicCopie() As Boolean
        ' Any runtime error from here on, such as File.Copy failing on a missing source file,
        ' jumps to Fehler1 while Ok is still False.
        On Error GoTo Fehler1
        Dim InX As Integer
        Dim Ok As Boolean = False
        Dim NewFileSTR As String
        Dim InXVar1 As Integer
        ' Tag layout read below: the file name, then the Chr(149) character as separator, then the
        ' source folder. The code itself inserts a backslash between the folder and the name.
        Dim cTrenner As Char = Chr(149)
        Dim SourcePfad, FirstPfad As String
        ' PicPrg is split with slightly different arithmetic from the five pictures after it, but
        ' both reach the same result. Example: for a Tag of "a.ico", the separator and "C:\src"
        ' (12 characters), InStr gives 6 and the name is Mid(1, 5) = "a.ico". The folder starts at
        ' 7 and InX = 12 - 7 = 5, so Mid(7, 6) = "C:\src" and SourcePfad becomes "C:\src\a.ico".
        Dim PicName As String = PicPrg.Tag
        If Not Trim(PicName) = String.Empty Then
            InXVar1 = 1
            InX = InStr(PicName, cTrenner, CompareMethod.Text)
            ' A Tag without the separator, such as a bare name left by an earlier run of this
            ' method, is left as it is and nothing is copied, so running the method twice handles
            ' each icon at most once.
            If InX > 0 Then
                NewFileSTR = Mid(PicName, 1, InX - 1)
                InXVar1 = InX
                InXVar1 = InXVar1 + 1
                InX = Len(PicName)
                InX = InX - InXVar1
                SourcePfad = Mid(PicName, InXVar1, InX + 1) & "\" & NewFileSTR
                ' The target is ProjectPfadOutFit followed directly by the name, so
                ' ProjectPfadOutFit must already end with a path separator for the file to land
                ' inside that folder.
                FirstPfad = ProjectPfadOutFit & NewFileSTR

                ' A file of the same name already in the project folder is kept, even though
                ' File.Copy is told to overwrite, because the copy is skipped before it runs. Two
                ' icons with one name from different folders therefore both end up pointing at the
                ' first copy.
                If Not File.Exists(FirstPfad) Then File.Copy(SourcePfad, FirstPfad, True)
                ' The Tag is shortened to the bare name once the copy is made. From now on, the
                ' picture refers to the file by its name inside the project folder.
                PicPrg.Tag = NewFileSTR
            End If
        End If
        ' The same split and copy repeat for the five remaining pictures, each in its own block,
        ' so a change to the Tag layout has to be made in all six blocks.
        PicName = PicGruppe_1.Tag
        If Not Trim(PicName) = String.Empty Then
            InXVar1 = InStr(PicName, cTrenner, CompareMethod.Text)
            If InXVar1 > 0 Then
                NewFileSTR = Mid(PicName, 1, InXVar1 - 1)
                InXVar1 = InXVar1 + 1
                InX = Len(PicName)
                InX = InX - InXVar1
                SourcePfad = Mid(PicName, InXVar1, InX + 1) & "\" & NewFileSTR
                FirstPfad = ProjectPfadOutFit & NewFileSTR
                If Not File.Exists(FirstPfad) Then File.Copy(SourcePfad, FirstPfad, True)
                PicGruppe_1.Tag = NewFileSTR
            End If
        End If
        PicName = Pic_Link_1.Tag
        If Not Trim(PicName) = String.Empty Then
            InXVar1 = InStr(PicName, cTrenner, CompareMethod.Text)
            If InXVar1 > 0 Then
                NewFileSTR = Mid(PicName, 1, InXVar1 - 1)
                InXVar1 = InXVar1 + 1
                InX = Len(PicName)
                InX = InX - InXVar1
                SourcePfad = Mid(PicName, InXVar1, InX + 1) & "\" & NewFileSTR
                FirstPfad = ProjectPfadOutFit & NewFileSTR
                If Not File.Exists(FirstPfad) Then File.Copy(SourcePfad, FirstPfad, True)
                Pic_Link_1.Tag = NewFileSTR
            End If
        End If
        PicName = Pic_Link_2.Tag
        If Not Trim(PicName) = String.Empty Then
            InXVar1 = InStr(PicName, cTrenner, CompareMethod.Text)
            If InXVar1 > 0 Then
                NewFileSTR = Mid(PicName, 1, InXVar1 - 1)
                InXVar1 = InXVar1 + 1
                InX = Len(PicName)
                InX = InX - InXVar1
                SourcePfad = Mid(PicName, InXVar1, InX + 1) & "\" & NewFileSTR
                FirstPfad = ProjectPfadOutFit & NewFileSTR
                If Not File.Exists(FirstPfad) Then File.Copy(SourcePfad, FirstPfad, True)
                Pic_Link_2.Tag = NewFileSTR
            End If
        End If
        PicName = Pic_Link_3.Tag
        If Not Trim(PicName) = String.Empty Then
            InXVar1 = InStr(PicName, cTrenner, CompareMethod.Text)
            If InXVar1 > 0 Then
                NewFileSTR = Mid(PicName, 1, InXVar1 - 1)
                InXVar1 = InXVar1 + 1
                InX = Len(PicName)
                InX = InX - InXVar1
                SourcePfad = Mid(PicName, InXVar1, InX + 1) & "\" & NewFileSTR
                FirstPfad = ProjectPfadOutFit & NewFileSTR
                If Not File.Exists(FirstPfad) Then File.Copy(SourcePfad, FirstPfad, True)
                Pic_Link_3.Tag = NewFileSTR
            End If
        End If
        PicName = Pic_gruppe_2.Tag
        If Not Trim(PicName) = String.Empty Then
            InXVar1 = InStr(PicName, cTrenner, CompareMethod.Text)
            If InXVar1 > 0 Then
                NewFileSTR = Mid(PicName, 1, InXVar1 - 1)
                InXVar1 = InXVar1 + 1
                InX = Len(PicName)
                InX = InX - InXVar1
                SourcePfad = Mid(PicName, InXVar1, InX + 1) & "\" & NewFileSTR
                FirstPfad = ProjectPfadOutFit & NewFileSTR
                If Not File.Exists(FirstPfad) Then File.Copy(SourcePfad, FirstPfad, True)
                Pic_gruppe_2.Tag = NewFileSTR
            End If
        End If
        PicName = Pic_HeadLine.Tag
        If Not Trim(PicName) = String.Empty Then
            InXVar1 = InStr(PicName, cTrenner, CompareMethod.Text)
            If InXVar1 > 0 Then
                NewFileSTR = Mid(PicName, 1, InXVar1 - 1)
                InXVar1 = InXVar1 + 1
                InX = Len(PicName)
                InX = InX - InXVar1
                SourcePfad = Mid(PicName, InXVar1, InX + 1) & "\" & NewFileSTR
                FirstPfad = ProjectPfadOutFit & NewFileSTR
                If Not File.Exists(FirstPfad) Then File.Copy(SourcePfad, FirstPfad, True)
                Pic_HeadLine.Tag = NewFileSTR
            End If
        End If
        ' Reached only when all six blocks ran without an error, whether or not any file was
        ' actually copied.
        Ok = True
        Return Ok
' This is the error exit. Ok is still False here, so the caller only sees failure and not
' which picture caused it.
Fehler1:
        Return Ok
    End Function

#End Region

End Class
