' Lays out and switches the editing panel XpBox2_Help_2 between numbered modes, one kind of help
' entry per mode. Each Help_2_Modus_N method calls HideAllControls, then places and shows only
' that mode's labels and inputs, puts the tree view Trv_Help_2 at the bottom and sizes the panel
' to fit it. The matching _Open methods make the mode's inputs editable and disable the tree, the
' _Close methods undo that, and the _Clear methods empty the text boxes. Modes 4 and 6 also call
' LoadGifForCB, which fills the icon combo and the IconWeb image list from the GIF files in
' ProjectHtmlGif.
Option Compare Text
#Region " Option "
Option Explicit On 
Option Strict On
Imports Microsoft.Win32
#End Region

Imports System.Resources
Imports System.IO
Imports System.Environment
Imports mshtml
Imports SHDocVw

Imports System.Data.SqlClient
Imports System.Data.OleDb


Partial Public Class FrmAuthor
    Inherits System.Windows.Forms.Form

#Region "Funktionen Modus 1-11 Help2 Object"

#Region "Help_2_Modus_1"
    ''' <summary>
    ''' Mode 1 shows two title fields and the tree. Labels sit at x 10 and their inputs at x 230,
    ''' two pixels higher, with rows 25 pixels apart. The tree's top at 155 plus its height of 160
    ''' ends at 315, so the panel height of 325 leaves 10 pixels below it. SuspendLayout holds back
    ''' layout until ResumeLayout, so the many moves cost one layout pass, and every mode keeps this
    ''' pair balanced.
    ''' </summary>
    Private Sub Help_2_Modus_1()

        XpBox2_Help_2.SuspendLayout()
        ' Each mode calls this before showing its own controls, so the Visible = True lines that
        ' follow decide what the mode displays.
        HideAllControls()

        Lbl_Help_2_Table_Titel_1.Location = New System.Drawing.Point(10, 82)
        Tx_Help_2_Table_Titel_1.Location = New System.Drawing.Point(230, 80)
        Lbl_Help_2_Table_Titel_1.Visible = True
        Tx_Help_2_Table_Titel_1.Visible = True


        Lbl_Help_2_Table_Titel_2.Location = New System.Drawing.Point(10, 107)
        Tx_Help_2_Table_Titel_2.Location = New System.Drawing.Point(230, 105)
        Lbl_Help_2_Table_Titel_2.Visible = True
        Tx_Help_2_Table_Titel_2.Visible = True


        Lbl_Trv_Help_2.Location = New System.Drawing.Point(10, 132)
        Trv_Help_2.Location = New System.Drawing.Point(10, 155)
        Trv_Help_2.Size = New System.Drawing.Size(600, 160)
        Lbl_Trv_Help_2.Visible = True
        Trv_Help_2.Visible = True

        XpBox2_Help_2.Size = New System.Drawing.Size(641, 325)
        XpBox2_Help_2.ResumeLayout()

    End Sub
#End Region

#Region "Help_2_Modus_2"
    ''' <summary>
    ''' Mode 2 shows the table picker, a row field and the text box. The text box sits under its
    ''' label at x 10 because it is 600 wide. The tree ends at 298 + 160 = 458, inside the 475-high
    ''' panel, and only this mode widens the panel to 970.
    ''' </summary>
    Private Sub Help_2_Modus_2()

        XpBox2_Help_2.SuspendLayout()
        HideAllControls()

        Lbl_Help_2_Table_Select.Location = New System.Drawing.Point(10, 82)
        Cb_Help_2_Table_Select.Location = New System.Drawing.Point(230, 80)
        Lbl_Help_2_Table_Select.Visible = True
        Cb_Help_2_Table_Select.Visible = True


        Lbl_Help_2_Table_Row.Location = New System.Drawing.Point(10, 107)
        Tx_Help_2_Table_Row.Location = New System.Drawing.Point(230, 105)
        Lbl_Help_2_Table_Row.Visible = True
        Tx_Help_2_Table_Row.Visible = True


        Lbl_Help_2_Text.Location = New System.Drawing.Point(10, 132)
        Tx_Help_2_Text.Location = New System.Drawing.Point(10, 157)
        Tx_Help_2_Text.Size = New System.Drawing.Size(600, 120)
        ' The tooltip text comes from resource entry 963 in the current Select_Language, so it
        ' follows the chosen language each time this mode is laid out.
        ToolTip.SetToolTip(Lbl_Help_2_Text, ResString("963", Select_Language))
        Lbl_Help_2_Text.Visible = True
        Tx_Help_2_Text.Visible = True

        Lbl_Trv_Help_2.Location = New System.Drawing.Point(10, 281)
        Trv_Help_2.Location = New System.Drawing.Point(10, 298)
        Trv_Help_2.Size = New System.Drawing.Size(600, 160)
        Lbl_Trv_Help_2.Visible = True
        Trv_Help_2.Visible = True


        XpBox2_Help_2.Size = New System.Drawing.Size(970, 475)
        XpBox2_Help_2.ResumeLayout()
        ' Refresh repaints the panel as soon as layout resumes. Modes 2 and 3 do this, while the
        ' others wait for the normal paint.
        XpBox2_Help_2.Refresh()

    End Sub
#End Region

#Region "Help_2_Modus_3"
    ''' <summary>
    ''' Mode 3 shows a text title, the text box and the tree. The tree ends at 281 + 160 = 441,
    ''' within the 450-high panel.
    ''' </summary>
    Private Sub Help_2_Modus_3()

        XpBox2_Help_2.SuspendLayout()
        HideAllControls()

        Lbl_Help_2_Text_Titel.Location = New System.Drawing.Point(10, 82)
        Tx_Help_2_Text_Titel.Location = New System.Drawing.Point(230, 80)
        Lbl_Help_2_Text_Titel.Visible = True
        Tx_Help_2_Text_Titel.Visible = True

        Lbl_Help_2_Text.Location = New System.Drawing.Point(10, 107)
        Tx_Help_2_Text.Location = New System.Drawing.Point(10, 132)
        Tx_Help_2_Text.Size = New System.Drawing.Size(600, 120)
        Lbl_Help_2_Text.Visible = True
        Tx_Help_2_Text.Visible = True


        Lbl_Trv_Help_2.Location = New System.Drawing.Point(10, 256)
        Trv_Help_2.Location = New System.Drawing.Point(10, 281)
        Trv_Help_2.Size = New System.Drawing.Size(600, 160)
        Lbl_Trv_Help_2.Visible = True
        Trv_Help_2.Visible = True


        XpBox2_Help_2.Size = New System.Drawing.Size(641, 450)
        XpBox2_Help_2.ResumeLayout()
        XpBox2_Help_2.Refresh()

    End Sub
#End Region

#Region "Help_2_Modus_4"
    ''' <summary>
    ''' Mode 4 shows the icon picker, link text, link and text box above the tree, which ends at 316
    ''' + 160 = 476 in a 490-high panel. The icon combo is filled before the other fields are
    ''' placed.
    ''' </summary>
    Private Sub Help_2_Modus_4()

        XpBox2_Help_2.SuspendLayout()
        HideAllControls()

        Lbl_Help_2_Icon_Select.Location = New System.Drawing.Point(10, 82)
        Lbl_Help_2_Icon_Select.Visible = True

        Cb_Help_2_Icon_Select.Location = New System.Drawing.Point(230, 80)
        Cb_Help_2_Icon_Select.Visible = True

        'all Gif files in to Combobox
        'Now load the ImageList with all gif Icons
        If LoadGifForCB() Then
            ' Both outcomes select the first item. That index exists in every case, because
            ' LoadGifForCB either refills the combo starting with "None Icon" or adds that entry
            ' when the combo is empty. After a refill, item 0 is "None Icon" with image index -1.
            Cb_Help_2_Icon_Select.SelectedIndex = 0
        Else
            Cb_Help_2_Icon_Select.SelectedIndex = 0
        End If


        Lbl_Help_2_Link_Text.Location = New System.Drawing.Point(10, 107)
        Lbl_Help_2_Link_Text.Visible = True
        Tx_Help_2_Link_Text.Location = New System.Drawing.Point(230, 105)
        Tx_Help_2_Link_Text.Visible = True

        Lbl_Help_2_Link.Location = New System.Drawing.Point(10, 132)
        Lbl_Help_2_Link.Visible = True
        Tx_Help_2_Link.Location = New System.Drawing.Point(230, 129)
        Tx_Help_2_Link.Visible = True

        Lbl_Help_2_Text.Location = New System.Drawing.Point(10, 153)
        Lbl_Help_2_Text.Visible = True
        Tx_Help_2_Text.Location = New System.Drawing.Point(10, 173)
        Tx_Help_2_Text.Size = New System.Drawing.Size(600, 120)
        Tx_Help_2_Text.Visible = True

        Lbl_Trv_Help_2.Location = New System.Drawing.Point(10, 296)
        Lbl_Trv_Help_2.Visible = True

        Trv_Help_2.Location = New System.Drawing.Point(10, 316)
        Trv_Help_2.Size = New System.Drawing.Size(600, 160)
        Trv_Help_2.Visible = True

        XpBox2_Help_2.Size = New System.Drawing.Size(641, 490)

        XpBox2_Help_2.ResumeLayout()

    End Sub
#End Region

#Region "Help_2_Modus_4_Open"
    ''' <summary>
    ''' Enables the mode 4 inputs and disables the tree, so the tree can't be used while an entry is
    ''' being edited. Help_2_Modus_4_Close reverses each setting and must follow, or the tree stays
    ''' disabled.
    ''' </summary>
    Private Sub Help_2_Modus_4_Open()
        Cb_Help_2_Icon_Select.Enabled = True
        Tx_Help_2_Link_Text.Enabled = True
        Tx_Help_2_Link.Enabled = True
        Tx_Help_2_Text.Enabled = True
        Trv_Help_2.Enabled = False
    End Sub
#End Region

#Region "Help_2_Modus_4_Close"
    ''' <summary>
    ''' Leaves the field contents in place. Help_2_Clear_Modus_4 is the separate step that empties
    ''' them.
    ''' </summary>
    Private Sub Help_2_Modus_4_Close()
        Cb_Help_2_Icon_Select.Enabled = False
        Tx_Help_2_Link_Text.Enabled = False
        Tx_Help_2_Link.Enabled = False
        Tx_Help_2_Text.Enabled = False
        Trv_Help_2.Enabled = True
    End Sub
#End Region

#Region "Help_2_Clear_Modus_4"
    ''' <summary>
    ''' Empties only the three text boxes, and the icon combo keeps its selection.
    ''' </summary>
    Private Sub Help_2_Clear_Modus_4()
        Tx_Help_2_Link_Text.Text = ""
        Tx_Help_2_Link.Text = ""
        Tx_Help_2_Text.Text = ""
    End Sub
#End Region

#Region "Help_2_Modus_6"
    ''' <summary>
    ''' Mode 6 is mode 4's layout with the table picker added on top, which pushes each later row
    ''' down about 24 pixels. The tree ends at 340 + 160 = 500 in a 510-high panel.
    ''' </summary>
    Private Sub Help_2_Modus_6()
        XpBox2_Help_2.SuspendLayout()
        HideAllControls()

        Lbl_Help_2_Table_Select.Location = New System.Drawing.Point(10, 82)
        Lbl_Help_2_Table_Select.Visible = True
        Cb_Help_2_Table_Select.Visible = True
        Cb_Help_2_Table_Select.Location = New System.Drawing.Point(230, 80)

        Lbl_Help_2_Icon_Select.Location = New System.Drawing.Point(10, 106)
        Lbl_Help_2_Icon_Select.Visible = True
        Cb_Help_2_Icon_Select.Location = New System.Drawing.Point(230, 104)
        Cb_Help_2_Icon_Select.Visible = True
        'all Gif files in to Combobox
        'Now load the ImageList with all gif Icons
        If LoadGifForCB() Then
            ' As in mode 4, the combo holds at least one item here, so index 0 is valid on either
            ' branch.
            Cb_Help_2_Icon_Select.SelectedIndex = 0
        Else
            Cb_Help_2_Icon_Select.SelectedIndex = 0
        End If

        Lbl_Help_2_Link_Text.Location = New System.Drawing.Point(10, 131)
        Lbl_Help_2_Link_Text.Visible = True
        Tx_Help_2_Link_Text.Location = New System.Drawing.Point(230, 129)
        Tx_Help_2_Link_Text.Visible = True

        Lbl_Help_2_Link.Location = New System.Drawing.Point(10, 155)
        Lbl_Help_2_Link.Visible = True
        Tx_Help_2_Link.Location = New System.Drawing.Point(230, 153)
        Tx_Help_2_Link.Visible = True

        Lbl_Help_2_Text.Location = New System.Drawing.Point(10, 177)
        Lbl_Help_2_Text.Visible = True
        Tx_Help_2_Text.Location = New System.Drawing.Point(10, 197)
        Tx_Help_2_Text.Size = New System.Drawing.Size(600, 120)
        Tx_Help_2_Text.Visible = True

        Lbl_Trv_Help_2.Location = New System.Drawing.Point(10, 320)
        Lbl_Trv_Help_2.Visible = True
        Trv_Help_2.Location = New System.Drawing.Point(10, 340)
        Trv_Help_2.Size = New System.Drawing.Size(600, 160)
        Trv_Help_2.Visible = True

        XpBox2_Help_2.Size = New System.Drawing.Size(641, 510)
        XpBox2_Help_2.ResumeLayout()


    End Sub
#End Region

#Region "Help_2_Modus_6_Open"
    ''' <summary>
    ''' Works like the mode 4 version but also enables the table picker. No control gets focus here.
    ''' </summary>
    Private Sub Help_2_Modus_6_Open()
        Cb_Help_2_Table_Select.Enabled = True
        Cb_Help_2_Icon_Select.Enabled = True
        Tx_Help_2_Link_Text.Enabled = True
        Tx_Help_2_Link.Enabled = True
        Tx_Help_2_Text.Enabled = True
        Trv_Help_2.Enabled = False
    End Sub
#End Region

#Region "Help_2_Modus_6_Close"
    Private Sub Help_2_Modus_6_Close()
        Cb_Help_2_Table_Select.Enabled = False
        Cb_Help_2_Icon_Select.Enabled = False
        Tx_Help_2_Link_Text.Enabled = False
        Tx_Help_2_Link.Enabled = False
        Tx_Help_2_Text.Enabled = False
        Trv_Help_2.Enabled = True
    End Sub
#End Region

#Region "Help_2_Clear_Modus_6"
    ''' <summary>
    ''' Leaves both combos as they are and empties the three text boxes.
    ''' </summary>
    Private Sub Help_2_Clear_Modus_6()
        Tx_Help_2_Link_Text.Text = ""
        Tx_Help_2_Link.Text = ""
        Tx_Help_2_Text.Text = ""
    End Sub
#End Region

#Region "LoadGifForCB"
    ''' <summary>
    ''' Returns True only when at least one GIF was added. Each loaded file adds one image to
    ''' IconWeb and one combo item that carries that image's position, so the two lists stay
    ''' aligned. With a.gif and b.gif the combo reads "None Icon" (-1), "a.gif" (0), "b.gif" (1),
    ''' and IconWeb holds two images in the order Directory.GetFiles returned the files.
    ''' </summary>
    Private Function LoadGifForCB() As Boolean
        Dim IsSuccessfulLoad As Boolean = False
        Dim fileName As String
        Dim files() As String
        Dim positionLen As Integer
        Dim positionStr As Integer
        ' Used to find the last separator in each full path, so the shown name is the file name
        ' only.
        Dim pathSeparator As String = Path.DirectorySeparatorChar
        Dim laenge As Integer
        Dim wertIndex As Integer
        Dim stringName As String
        Dim gifpic As Image
        ' When the folder is missing, neither the combo nor IconWeb is touched, so both keep
        ' whatever an earlier load put there; a combo never filled gets "None Icon" alone.
        If System.IO.Directory.Exists(ProjectHtmlGif) Then
            laenge = 0
            wertIndex = 0
            stringName = ""
            positionLen = 0      'Position of the gif in the name
            files = Directory.GetFiles(ProjectHtmlGif, "*.gif")
            'Icons
            Cb_Help_2_Icon_Select.Items.Clear()
            ' The clear and the "None Icon" entry come before the Try, so even a failed load
            ' leaves that entry at index 0.
            Cb_Help_2_Icon_Select.Items.Add(New ImageComboItem("None Icon", -1))
            ' Cleared together with the combo, so leftover images can't shift the indexes stored
            ' in the new items.
            IconWeb.Images.Clear()
            'For Each in all gif
            Try
                For Each fileName In files
                    stringName = fileName
                    laenge = Len(stringName)
                    positionStr = InStrRev(stringName, pathSeparator)
                    ' A path with no separator is skipped entirely and takes no image index.
                    If positionStr > 0 Then
                        ' This is the number of characters after the last path separator. For
                        ' "C:\g\a.gif" the length is 10 and the backslash is at 5, giving 5
                        ' characters, so Mid from 6 takes "a.gif". The extension stays in the
                        ' shown name.
                        positionLen = laenge - positionStr
                        positionStr = positionStr + 1
                        ' A path ending in a separator leaves no name, so it is skipped and uses
                        ' no image index.
                        If positionLen > 0 Then
                            wertIndex = wertIndex + 1
                            stringName = Mid(stringName, positionStr, positionLen)
                            ' If opening or decoding a file throws, the loop stops at that file.
                            ' Images and items added before it stay, and the Catch makes the
                            ' result False.
                            gifpic = Image.FromStream(File.OpenRead(fileName))
                            IconWeb.Images.Add(gifpic)
                            ' wertIndex was raised before this line, so the first GIF gets 0,
                            ' which matches its position in IconWeb.
                            Cb_Help_2_Icon_Select.Items.Add(New ImageComboItem(stringName, wertIndex - 1))
                        End If
                    End If
                Next
                ' An empty folder, or files that were all skipped, leave wertIndex at 0 and give
                ' False even though the combo was reset.
                If wertIndex > 0 Then
                    IsSuccessfulLoad = True
                Else
                    IsSuccessfulLoad = False
                End If
                ' Returning here skips the final Return, which only the Catch path and a missing
                ' folder reach.
                Return IsSuccessfulLoad
            Catch ex As Exception
                IsSuccessfulLoad = False
            End Try
        Else
            If Cb_Help_2_Icon_Select.Items.Count = 0 Then Cb_Help_2_Icon_Select.Items.Add(New ImageComboItem("None Icon", -1))
            IsSuccessfulLoad = False
        End If
        Return IsSuccessfulLoad
    End Function
#End Region

#Region "Help_2_Modus_1_Open"
    ''' <summary>
    ''' Enables both title fields before focusing the first one. Focus can't move to a disabled
    ''' control, so this order matters. The tree stays disabled until Help_2_Modus_1_Close.
    ''' </summary>
    Private Sub Help_2_Modus_1_Open()
        Tx_Help_2_Table_Titel_1.Enabled = True
        Tx_Help_2_Table_Titel_2.Enabled = True

        Trv_Help_2.Enabled = False
        Tx_Help_2_Table_Titel_1.Focus()
    End Sub
#End Region

#Region "Help_2_Modus_1_Close"
    Private Sub Help_2_Modus_1_Close()
        Tx_Help_2_Table_Titel_1.Enabled = False
        Tx_Help_2_Table_Titel_2.Enabled = False
        Trv_Help_2.Enabled = True
    End Sub
#End Region

#Region "Help_2_Clear_Modus_1"
    ''' <summary>
    ''' Empties the two title fields and leaves their enabled state to the Open and Close methods.
    ''' </summary>
    Private Sub Help_2_Clear_Modus_1()
        Tx_Help_2_Table_Titel_1.Text = ""
        Tx_Help_2_Table_Titel_2.Text = ""
    End Sub
#End Region

#Region "Help_2_Modus_2_Open"
    ''' <summary>
    ''' Enables the table picker, row field and text box, and disables the tree.
    ''' </summary>
    Private Sub Help_2_Modus_2_Open()
        Cb_Help_2_Table_Select.Enabled = True
        ' The picker's text is prefilled only when cHelpEditModus is 1. It gets the stored
        ' Help_2_TableSelect, or "Select" when that value is empty or only spaces, since Trim then
        ' gives "". Any other value leaves the picker's current text.
        If cHelpEditModus = 1 Then
            If Trim(Help_2_TableSelect) <> "" Then
                Cb_Help_2_Table_Select.Text = Help_2_TableSelect
            Else
                Cb_Help_2_Table_Select.Text = "Select"
            End If
        End If
        Tx_Help_2_Table_Row.Enabled = True
        Tx_Help_2_Text.Enabled = True
        Cb_Help_2_Table_Select.Focus()
        Trv_Help_2.Enabled = False
    End Sub
#End Region

#Region "Help_2_Modus_2_Close"
    Private Sub Help_2_Modus_2_Close()
        Cb_Help_2_Table_Select.Enabled = False
        Tx_Help_2_Table_Row.Enabled = False
        Tx_Help_2_Text.Enabled = False
        Trv_Help_2.Enabled = True
    End Sub
#End Region

#Region "Help_2_Clear_Modus_2"
    ''' <summary>
    ''' The table picker isn't reset here. Only the row and text fields are emptied.
    ''' </summary>
    Private Sub Help_2_Clear_Modus_2()
        Tx_Help_2_Table_Row.Text = ""
        Tx_Help_2_Text.Text = ""
    End Sub
#End Region

#Region "Help_2_Modus_3_Open"
    ''' <summary>
    ''' The text title gets focus after it is enabled. The tree stays disabled until
    ''' Help_2_Modus_3_Close.
    ''' </summary>
    Private Sub Help_2_Modus_3_Open()
        Tx_Help_2_Text_Titel.Enabled = True
        Tx_Help_2_Text.Enabled = True
        Tx_Help_2_Text_Titel.Focus()
        Trv_Help_2.Enabled = False
    End Sub
#End Region

#Region "Help_2_Modus_3_Close"
    Private Sub Help_2_Modus_3_Close()
        Tx_Help_2_Text_Titel.Enabled = False
        Tx_Help_2_Text.Enabled = False
        Trv_Help_2.Enabled = True
    End Sub
#End Region

#Region "Help_2_Clear_Modus_3"
    Private Sub Help_2_Clear_Modus_3()
        Tx_Help_2_Text_Titel.Text = ""
        Tx_Help_2_Text.Text = ""
    End Sub
#End Region

#Region "Help_2_Modus_10"
    ''' <summary>
    ''' Mode 10 shows a border choice as two radio buttons side by side, Rb_Help_2_Border_Ja at x
    ''' 230 and Rb_Help_2_Border_Nein at x 330. Below them come a row title, the text box and the
    ''' tree, with rows about 20 pixels apart. The tree ends at 285 + 160 = 445 in a 460-high panel.
    ''' </summary>
    Private Sub Help_2_Modus_10()

        XpBox2_Help_2.SuspendLayout()
        HideAllControls()

        Lbl_Help_2_Border.Location = New System.Drawing.Point(10, 80)
        Lbl_Help_2_Border.Visible = True

        Rb_Help_2_Border_Ja.Location = New System.Drawing.Point(230, 80)
        Rb_Help_2_Border_Ja.Visible = True

        Rb_Help_2_Border_Nein.Location = New System.Drawing.Point(330, 80)
        Rb_Help_2_Border_Nein.Visible = True


        Lbl_Help_2_Row_Titel.Location = New System.Drawing.Point(10, 102)
        Lbl_Help_2_Row_Titel.Visible = True
        Tx_Help_2_Row_Titel.Location = New System.Drawing.Point(230, 100)
        Tx_Help_2_Row_Titel.Visible = True

        Lbl_Help_2_Text.Location = New System.Drawing.Point(10, 122)
        Lbl_Help_2_Text.Visible = True
        Tx_Help_2_Text.Location = New System.Drawing.Point(10, 142)
        Tx_Help_2_Text.Size = New System.Drawing.Size(600, 120)
        Tx_Help_2_Text.Visible = True


        Lbl_Trv_Help_2.Location = New System.Drawing.Point(10, 265)
        Lbl_Trv_Help_2.Visible = True
        Trv_Help_2.Location = New System.Drawing.Point(10, 285)
        Trv_Help_2.Size = New System.Drawing.Size(600, 160)
        Trv_Help_2.Visible = True

        XpBox2_Help_2.Size = New System.Drawing.Size(641, 460)
        XpBox2_Help_2.ResumeLayout()


    End Sub
#End Region

#Region "Help_2_Modus_10_Open"
    ''' <summary>
    ''' Enables both radio buttons and the two text fields, then focuses the first radio button.
    ''' </summary>
    Private Sub Help_2_Modus_10_Open()
        Rb_Help_2_Border_Ja.Enabled = True
        Rb_Help_2_Border_Nein.Enabled = True
        Tx_Help_2_Row_Titel.Enabled = True
        Tx_Help_2_Text.Enabled = True
        Trv_Help_2.Enabled = False
        Rb_Help_2_Border_Ja.Focus()
    End Sub
#End Region

#Region "Help_2_Modus_10_Close"
    Private Sub Help_2_Modus_10_Close()
        Rb_Help_2_Border_Ja.Enabled = False
        Rb_Help_2_Border_Nein.Enabled = False
        Tx_Help_2_Row_Titel.Enabled = False
        Tx_Help_2_Text.Enabled = False
        Trv_Help_2.Enabled = True
    End Sub
#End Region

#Region "Help_2_Clear_Modus_10"
    ''' <summary>
    ''' The border radio buttons keep their checked state, and only the two text fields are emptied.
    ''' </summary>
    Private Sub Help_2_Clear_Modus_10()
        Tx_Help_2_Row_Titel.Text = ""
        Tx_Help_2_Text.Text = ""
    End Sub
#End Region

#Region "Help_2_Modus_11"
    ''' <summary>
    ''' Mode 11 shows a row title and Tx_Help_2_Row_KurzBeschr above the text box and the tree. The
    ''' tree ends at 288 + 160 = 448 in a 460-high panel.
    ''' </summary>
    Private Sub Help_2_Modus_11()

        XpBox2_Help_2.SuspendLayout()
        HideAllControls()

        Lbl_Help_2_Row_Titel.Location = New System.Drawing.Point(10, 82)
        Lbl_Help_2_Row_Titel.Visible = True
        Tx_Help_2_Row_Titel.Location = New System.Drawing.Point(230, 80)
        Tx_Help_2_Row_Titel.Visible = True

        Lbl_Help_2_Row_KurzBeschr.Location = New System.Drawing.Point(10, 106)
        Lbl_Help_2_Row_KurzBeschr.Visible = True
        Tx_Help_2_Row_KurzBeschr.Location = New System.Drawing.Point(230, 104)
        Tx_Help_2_Row_KurzBeschr.Visible = True

        Lbl_Help_2_Text.Location = New System.Drawing.Point(10, 128)
        Lbl_Help_2_Text.Visible = True
        Tx_Help_2_Text.Location = New System.Drawing.Point(10, 148)
        Tx_Help_2_Text.Size = New System.Drawing.Size(600, 120)
        Tx_Help_2_Text.Visible = True

        Lbl_Trv_Help_2.Location = New System.Drawing.Point(10, 271)
        Lbl_Trv_Help_2.Visible = True
        Trv_Help_2.Location = New System.Drawing.Point(10, 288)
        Trv_Help_2.Size = New System.Drawing.Size(600, 160)
        Trv_Help_2.Visible = True

        XpBox2_Help_2.Size = New System.Drawing.Size(641, 460)
        XpBox2_Help_2.ResumeLayout()
    End Sub

#End Region

#End Region

End Class
