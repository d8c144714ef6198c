Partial Public Class FrmAuthor
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Handles the Create button. It checks the form in a fixed order (title, skin, logo link,
    ''' start page, then SideCheck) and stops at the first gap with a message and focus on that
    ''' field. It then fills one set of local strings from the chosen skin, the four picture box
    ''' Tags and the start page combo, and passes them with the status label to CreateWebHelp. The
    ''' Boolean result chooses between two outcomes: the success message with the view button
    ''' enabled, or the failure message with focus back on the title.
    ''' </summary>
    Private Sub Btn_CrWeb_Create_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_CrWeb_Create.Click
        ' Any runtime error from here on jumps to the label at the end. The click then ends with
        ' the message of a failed build, the view button keeps its state and the status label is
        ' not updated.
        On Error GoTo ErrorHandler
        ' Holds a 1-based position returned by InStr, where 0 means the searched character is
        ' absent. Each split tests for a value above 0. Within a split it is later reused as a
        ' length count, so its meaning changes partway through.
        Dim myPos As Integer
        ' Scratch text for the current split. Each picture box Tag overwrites it in turn, and the
        ' start page entry overwrites it last, so it holds only the most recent source.
        Dim myFile As String
        ' The Tag of each picture box holds the file name, then this separator character, then the
        ' folder. The split below looks only for this character, so a file name that contains it
        ' would be cut in the wrong place.
        Dim mySeparator As Char = Chr(149)
        ' The 1-based start of the folder part, one past the separator, in the form Mid$ expects
        ' as its start argument.
        Dim ConIndex As Integer
        '   'Kontrollieren ob alle Werte vorhanden sind, dann Erstellen ?
        If Trim$(Tx_CrWeb_Titel.Text) = "" Then
            ' Because of Trim$, a title made only of spaces counts as empty and is refused here.
            ' The message text comes from ResString for the current Select_Language, and XpMsgInfo
            ' gets an empty second argument.
            Call XpMsgInfo(ResString("9800", Select_Language), "")
            ' Focus returns to the title box, so the user can type at once after the message.
            Call Tx_CrWeb_Titel.Focus()
            ' Returning here skips all later checks, so one click reports only the first missing
            ' value.
            Return
        End If
        ' Empty or blank skin text is refused. Text that is filled in but matches none of the Case
        ' names is not caught here and goes on to the Select Case.
        If Trim$(Cb_CrWeb_Skins.Text) = "" Then
            Call XpMsgInfo(ResString("9801", Select_Language), "")
            Call Cb_CrWeb_Skins.Focus()
            Return
        End If
        If Trim$(Tx_CrWeb_Logo_Link.Text) = "" Or Trim$(Tx_CrWeb_Logo_Link.Text) = "http://www." Then
            Call XpMsgInfo(ResString("9808", Select_Language), "")
            Call Tx_CrWeb_Logo_Link.Focus()
            Return
        End If
        ' Only the two placeholder texts are rejected here, compared as literal English words. The
        ' messages shown come from ResString in the selected language.
        If Trim$(Cb_CrWeb_Start_Page.Text) = "No Pages" Or Trim$(Cb_CrWeb_Start_Page.Text) = "Select Start Page" Then
            ' The same pattern as the checks above: one message, focus on the start page combo,
            ' then a return before anything is built.
            Call XpMsgInfo(ResString("9807", Select_Language), "")
            Call Cb_CrWeb_Start_Page.Focus()
            Return
        End If
        ' SideCheck runs only after all field checks have passed. On failure focus goes to the
        ' abort button rather than to an input field.
        If SideCheck() = False Then
            ' SideCheck returns a Boolean. What it tests and any message it shows lie outside this
            ' method.
            Call Btn_CrWeb_Abort.Focus()
            ' Nothing has been built when this return is taken, so the view button and the status
            ' label keep their states.
            Return
        End If
        ' ObjName takes the file name part of a Tag and Relative_Pfad takes its folder part. Both
        ' are reused for all four images of a branch, so each path is built from them before the
        ' next split overwrites them.
        Dim ObjName, Relative_Pfad As String
        ' The Case match uses the text as it stands, while the check above trims it. Surrounding
        ' spaces therefore pass the check but select no skin.
        Dim MySkin As String = Cb_CrWeb_Skins.Text
        ' The template folder of the chosen skin, with a trailing backslash. Fallback image paths
        ' append a file name to it directly, so each Case keeps that backslash.
        Dim NewSkinFolder As String
        ' myTitle gets the title text as typed, while MyLogo_URL gets the trimmed link text.
        Dim myTitle, MyLogo_URL As String
        ' Set to quickhelp.gif in every branch, whether or not a logo was chosen. It reaches
        ' CreateWebHelp as an argument separate from MyLogo, which holds the chosen or fallback
        ' logo name.
        Dim MyDefaultLogo As String
        ' Each image is kept as a pair of a bare file name and a full path. A chosen image gives
        ' folder & "\" & name, and a fallback gives skin folder & name.
        Dim MyLogo, MyLogoPath, MyHandIcon, MyHandIconPath As String
        ' MySkinFolder is the bare folder name, such as skin_1, without the template path in
        ' front. MyBackground holds an "R, G, B" triple as text.
        Dim MySkinFolder, MyBackground As String
        ' In skins 1 to 5 these hold "#" colour strings. In the tree skins they hold empty
        ' strings.
        Dim MyBorder, MyMarginColor, MyHighlight As String
        ' The closed-book image as a name and a path, with bookclosed.gif as the fallback name.
        Dim MyClosedIconPath, MyClosedIconTitel As String
        ' The open-book image as a name and a path, with bookopen.gif as the fallback name.
        Dim MyOpenIconPath, MyOpenIconTitel As String
        ' MyStartPage is the start page entry up to its first "|". MyTocClass names the menu
        ' script: leftmenu.js in skins 1 to 5 and dtree.js in the tree skins.
        Dim MyStartPage As String, MyTocClass As String, MyToc_Font_Folder_Size As String
        ' All font sizes are text such as "16" and go to CreateWebHelp unchanged, with no numeric
        ' check. MyUseBorder is either "1" or "2".
        Dim MyToc_Font_Page_Size, MyToc_Font_Folder_Common, MyToc_Font_Page_Common, MyUseBorder As String
        ' The second pair of sizes. With the four above, each branch sets six font sizes in all.
        Dim MyToc_Font_Folder_Size2, MyToc_Font_Page_Size2 As String
        ' The skin text must equal one of the thirteen names below. Any other text fills in no
        ' values, and CreateWebHelp is then called with every argument still Nothing.
        Select Case MySkin
            ' Each Case compares the whole skin text with one literal name. Renaming an entry in
            ' the skin combo therefore needs the same change here, or that entry selects nothing.
            Case "XP Blue"
                'Skin auswählen
                NewSkinFolder = ProjectWebDesignVorlagenPfad & "skin_1\"
                ' The folder name passed on and the path used for default images must refer to
                ' the same skin when this branch is changed.
                MySkinFolder = "skin_1"
                'Title angeben - addiert wird Current Page
                If Trim$(Tx_CrWeb_Titel.Text) <> "" Then
                    ' The title is passed exactly as typed, with any leading or trailing spaces
                    ' kept. Only the check above trims it.
                    myTitle = Tx_CrWeb_Titel.Text
                Else
                    myTitle = Project_Name
                End If
                'Logo angeben
                MyDefaultLogo = "quickhelp.gif"
                ' A blank Tag means no closed-book image was chosen, so the skin's bookclosed.gif
                ' is used.
                If Trim$(CStr(Pic_CrWeb_IconClose.Tag)) <> "" Then
                    ' CStr turns the Object Tag into text. The blank test above treats a Tag of
                    ' Nothing as blank and sends it to the fallback, so the split only ever sees
                    ' text that holds something besides spaces.
                    myFile = CStr(Pic_CrWeb_IconClose.Tag)
                    ConIndex = 1
                    ' InStr returns the position of the first separator, or 0 if there is none.
                    ' CompareMethod.Text selects text comparison rather than binary comparison.
                    myPos = InStr(myFile, CStr(mySeparator), CompareMethod.Text)
                    ' A Tag without the separator cannot be split. In that case the skin's own
                    ' closed-book image is used, even though a Tag was set.
                    If myPos > 0 Then
                        ' Only the first separator counts. A separator in position 1 leaves the
                        ' file name empty, and the path then ends in a bare backslash.
                        ObjName = Mid$(myFile, 1, myPos - 1)
                        ' The bare file name is the image name handed to CreateWebHelp, kept apart
                        ' from the full path built below.
                        MyClosedIconTitel = ObjName
                        ' ConIndex is moved to the first character after the separator. The
                        ' preceding assignment of 1 never takes part in the split.
                        ConIndex = myPos
                        ' When the separator is the last character, ConIndex now points one past
                        ' the end of the Tag, and the folder part below comes out empty.
                        ConIndex = ConIndex + 1
                        ' myPos is reused here. It changes from the separator position to the
                        ' total length of the Tag, so the separator position is gone after this
                        ' line.
                        myPos = Len(myFile)
                        ' myPos now holds one less than the number of characters after the
                        ' separator. That is why the Mid$ call below adds 1 to it.
                        myPos = myPos - ConIndex
                        ' Worked example: for a Tag of "ab.gif", separator, "D:\img" (13
                        ' characters), the separator is at 7. ConIndex becomes 8 and myPos becomes
                        ' 13 - 8 = 5. Mid$ from 8 for 5 + 1 = 6 characters gives "D:\img".
                        ' Everything after the first separator is taken as the folder.
                        Relative_Pfad = Mid$(myFile, ConIndex, myPos + 1)
                        ' The folder part has no trailing backslash, so one is added here. A
                        ' folder that already ends in a backslash would end up with two.
                        MyClosedIconPath = Relative_Pfad & "\" & ObjName
                    Else
                        ' The Tag was set but has no separator. Its text is therefore dropped
                        ' entirely, and the skin's closed-book image is used under its usual name.
                        MyClosedIconTitel = "bookclosed.gif"
                        ' NewSkinFolder already ends in a backslash, so the file name is appended
                        ' directly. The chosen-image path, by contrast, inserts its own backslash.
                        MyClosedIconPath = NewSkinFolder & "bookclosed.gif"
                    End If
                Else
                    ' Reached when the Tag is blank, holds only spaces or is unset.
                    MyClosedIconTitel = "bookclosed.gif"
                    ' With a template path P, this gives P & "skin_1\bookclosed.gif".
                    MyClosedIconPath = NewSkinFolder & "bookclosed.gif"
                End If

                ' This is the same split as for the closed-book image, applied to the open-book
                ' image, with bookopen.gif from the skin folder as the fallback.
                If Trim$(CStr(Pic_CrWeb_IconOpen.Tag)) <> "" Then
                    ' Unlike the closed-book assignment, this Tag is assigned without CStr and
                    ' relies on implicit conversion from Object to String. For a string Tag the
                    ' text is the same.
                    myFile = Pic_CrWeb_IconOpen.Tag
                    ConIndex = 1
                    myPos = InStr(myFile, CStr(mySeparator), CompareMethod.Text)
                    If myPos > 0 Then
                        ' Characters 1 to myPos - 1 form the file name. For a separator at 7, that
                        ' is the first 6 characters.
                        ObjName = Mid$(myFile, 1, myPos - 1)
                        MyOpenIconTitel = ObjName
                        ConIndex = myPos
                        ConIndex = ConIndex + 1
                        myPos = Len(myFile)
                        myPos = myPos - ConIndex
                        ' Take a Tag of "a.gif" plus the separator, 6 characters with the
                        ' separator last. ConIndex is 7 and myPos is 6 - 7 = -1. Mid$ from 7 for 0
                        ' characters returns an empty folder, and the path becomes "\a.gif".
                        Relative_Pfad = Mid$(myFile, ConIndex, myPos + 1)
                        ' For folder "D:\img" and name "open.gif", the path is "D:\img\open.gif".
                        MyOpenIconPath = Relative_Pfad & "\" & ObjName
                    Else
                        MyOpenIconTitel = "bookopen.gif"
                        ' This fallback uses the same skin folder as the closed-book fallback, so
                        ' both book images come from one skin when neither is chosen.
                        MyOpenIconPath = NewSkinFolder & "bookopen.gif"
                    End If
                Else
                    MyOpenIconTitel = "bookopen.gif"
                    MyOpenIconPath = NewSkinFolder & "bookopen.gif"
                End If
                ' The page icon follows the same rule. When no icon is chosen or the Tag has no
                ' separator, it falls back to Help.gif from the skin folder.
                If Trim$(CStr(Pic_CrWeb_Icon.Tag)) <> "" Then
                    ' The page icon Tag is again assigned without CStr, by implicit conversion.
                    myFile = Pic_CrWeb_Icon.Tag
                    ConIndex = 1
                    myPos = InStr(myFile, CStr(mySeparator), CompareMethod.Text)
                    If myPos > 0 Then
                        ObjName = Mid$(myFile, 1, myPos - 1)
                        ' MyHandIcon carries the page icon's bare file name, which is passed to
                        ' CreateWebHelp just before its path.
                        MyHandIcon = ObjName
                        ConIndex = myPos
                        ConIndex = ConIndex + 1
                        myPos = Len(myFile)
                        myPos = myPos - ConIndex
                        Relative_Pfad = Mid$(myFile, ConIndex, myPos + 1)
                        ' The folder, a backslash and the name are joined in the same way as for
                        ' the book images.
                        MyHandIconPath = Relative_Pfad & "\" & ObjName
                    Else
                        ' The fallback name is spelled Help.gif with a capital H, and the path
                        ' below uses the same spelling.
                        MyHandIcon = "Help.gif"
                        MyHandIconPath = NewSkinFolder & "Help.gif"
                    End If
                Else
                    MyHandIcon = "Help.gif"
                    MyHandIconPath = NewSkinFolder & "Help.gif"
                End If
                ' The logo follows the same rule. With no chosen logo, quickhelp.gif from the skin
                ' folder is used, the same file named in MyDefaultLogo.
                If Trim$(CStr(Pic_CrWeb_Logo.Tag)) <> "" Then
                    ' The chosen logo replaces the skin's quickhelp.gif only when this Tag holds a
                    ' separator.
                    myFile = Pic_CrWeb_Logo.Tag
                    ConIndex = 1
                    myPos = InStr(myFile, CStr(mySeparator), CompareMethod.Text)
                    If myPos > 0 Then
                        ObjName = Mid$(myFile, 1, myPos - 1)
                        ' For the logo, CreateWebHelp receives the path before the name. This is
                        ' the reverse of the order used for the other three images.
                        MyLogo = ObjName
                        ConIndex = myPos
                        ConIndex = ConIndex + 1
                        myPos = Len(myFile)
                        myPos = myPos - ConIndex
                        Relative_Pfad = Mid$(myFile, ConIndex, myPos + 1)
                        MyLogoPath = Relative_Pfad & "\" & ObjName
                    Else
                        ' A logo Tag without the separator is treated like no logo at all. The Tag
                        ' text is dropped and quickhelp.gif from the skin folder is used.
                        MyLogo = "quickhelp.gif"
                        MyLogoPath = NewSkinFolder & "quickhelp.gif"
                    End If
                Else
                    MyLogo = "quickhelp.gif"
                    MyLogoPath = NewSkinFolder & "quickhelp.gif"
                End If
                ' Leftmenu anlegn
                MyTocClass = "leftmenu.js"
                ' The background colour is passed as a comma-separated "R, G, B" string. Border,
                ' highlight and margin colours are passed as "#" hex strings.
                MyBackground = "55, 136, 221"
                ' The start page is read from the text the combo shows, not from a selected item
                ' index, so that text is what gets split.
                myFile = Cb_CrWeb_Start_Page.Text
                ConIndex = 1
                ' Take an entry such as "intro.htm|Introduction". The first "|" is at 10, so
                ' MyStartPage becomes the 9 characters "intro.htm". Anything after the bar is
                ' dropped.
                myPos = InStr(myFile, "|", CompareMethod.Text)
                If myPos > 0 Then
                    ' The start page is the part of the combo entry before the first "|". With "|"
                    ' at position 1 the start page is empty.
                    MyStartPage = Mid$(myFile, 1, myPos - 1)
                Else
                    ' An entry without "|" gets past the placeholder check above, yet it still
                    ' yields an empty start page.
                    MyStartPage = ""
                End If
                ' The logo link is trimmed before it is passed on, unlike the title.
                MyLogo_URL = Trim$(Tx_CrWeb_Logo_Link.Text)
                ' Border and margin share #f5f5f5 in this skin, and only the highlight differs.
                MyBorder = "#f5f5f5"
                MyHighlight = "#D8E4F8"
                MyMarginColor = "#f5f5f5"
                ' Font sizes are passed as text. In this skin the page size of 26 is larger than
                ' the folder size of 20, which is true of no other skin.
                MyToc_Font_Page_Size = "26"
                MyToc_Font_Folder_Size = "20"
                ' Both common sizes and both second sizes are 16 here, so the page and folder
                ' sizes differ only in the first pair.
                MyToc_Font_Page_Common = "16"
                MyToc_Font_Folder_Common = "16"
                MyToc_Font_Page_Size2 = "16"
                MyToc_Font_Folder_Size2 = "16"
                ' Skins 1 to 5 use leftmenu.js, set all three colour values and pass "1" for
                ' MyUseBorder.
                MyUseBorder = "1"
            ' "Green" is built from skin_2 with a light grey background of 243, 243, 243 and a
            ' green highlight.
            Case "Green"
                'Skin auswählen
                NewSkinFolder = ProjectWebDesignVorlagenPfad & "skin_2\"
                ' From here on, each branch repeats the first one except for the skin folder, the
                ' colours, the sizes, the menu script and MyUseBorder. A change to the shared
                ' steps must be copied into all thirteen branches.
                MySkinFolder = "skin_2"
                'Title angeben - addiert wird Current Page
                If Trim$(Tx_CrWeb_Titel.Text) <> "" Then
                    myTitle = Tx_CrWeb_Titel.Text
                Else
                    myTitle = Project_Name
                End If
                'Logo angeben
                MyDefaultLogo = "quickhelp.gif"
                ' This block splits the Tag into file name and folder in the same way as the first
                ' skin, with the same fallbacks taken from this skin's folder.
                If Trim$(CStr(Pic_CrWeb_IconClose.Tag)) <> "" Then
                    myFile = CStr(Pic_CrWeb_IconClose.Tag)
                    ConIndex = 1
                    myPos = InStr(myFile, CStr(mySeparator), CompareMethod.Text)
                    If myPos > 0 Then
                        ObjName = Mid$(myFile, 1, myPos - 1)
                        MyClosedIconTitel = ObjName
                        ConIndex = myPos
                        ConIndex = ConIndex + 1
                        myPos = Len(myFile)
                        myPos = myPos - ConIndex
                        Relative_Pfad = Mid$(myFile, ConIndex, myPos + 1)
                        ' A chosen image keeps its own folder. Choosing one therefore gives the
                        ' same path whichever skin is selected, and only the fallbacks change with
                        ' the skin.
                        MyClosedIconPath = Relative_Pfad & "\" & ObjName
                    Else
                        MyClosedIconTitel = "bookclosed.gif"
                        ' The fallback here is the template path followed by
                        ' "skin_2\bookclosed.gif".
                        MyClosedIconPath = NewSkinFolder & "bookclosed.gif"
                    End If
                Else
                    MyClosedIconTitel = "bookclosed.gif"
                    MyClosedIconPath = NewSkinFolder & "bookclosed.gif"
                End If
                If Trim$(CStr(Pic_CrWeb_IconOpen.Tag)) <> "" Then
                    myFile = Pic_CrWeb_IconOpen.Tag
                    ConIndex = 1
                    myPos = InStr(myFile, CStr(mySeparator), CompareMethod.Text)
                    If myPos > 0 Then
                        ObjName = Mid$(myFile, 1, myPos - 1)
                        MyOpenIconTitel = ObjName
                        ConIndex = myPos
                        ConIndex = ConIndex + 1
                        myPos = Len(myFile)
                        myPos = myPos - ConIndex
                        Relative_Pfad = Mid$(myFile, ConIndex, myPos + 1)
                        MyOpenIconPath = Relative_Pfad & "\" & ObjName
                    Else
                        MyOpenIconTitel = "bookopen.gif"
                        ' The open-book fallback in this skin is the template path followed by
                        ' "skin_2\bookopen.gif".
                        MyOpenIconPath = NewSkinFolder & "bookopen.gif"
                    End If
                Else
                    MyOpenIconTitel = "bookopen.gif"
                    MyOpenIconPath = NewSkinFolder & "bookopen.gif"
                End If
                If Trim$(CStr(Pic_CrWeb_Icon.Tag)) <> "" Then
                    myFile = Pic_CrWeb_Icon.Tag
                    ConIndex = 1
                    myPos = InStr(myFile, CStr(mySeparator), CompareMethod.Text)
                    If myPos > 0 Then
                        ObjName = Mid$(myFile, 1, myPos - 1)
                        MyHandIcon = ObjName
                        ConIndex = myPos
                        ConIndex = ConIndex + 1
                        myPos = Len(myFile)
                        myPos = myPos - ConIndex
                        Relative_Pfad = Mid$(myFile, ConIndex, myPos + 1)
                        MyHandIconPath = Relative_Pfad & "\" & ObjName
                    Else
                        MyHandIcon = "Help.gif"
                        ' The page icon fallback is the template path followed by
                        ' "skin_2\Help.gif".
                        MyHandIconPath = NewSkinFolder & "Help.gif"
                    End If
                Else
                    MyHandIcon = "Help.gif"
                    MyHandIconPath = NewSkinFolder & "Help.gif"
                End If
                If Trim$(CStr(Pic_CrWeb_Logo.Tag)) <> "" Then
                    myFile = Pic_CrWeb_Logo.Tag
                    ConIndex = 1
                    myPos = InStr(myFile, CStr(mySeparator), CompareMethod.Text)
                    If myPos > 0 Then
                        ObjName = Mid$(myFile, 1, myPos - 1)
                        MyLogo = ObjName
                        ConIndex = myPos
                        ConIndex = ConIndex + 1
                        myPos = Len(myFile)
                        myPos = myPos - ConIndex
                        Relative_Pfad = Mid$(myFile, ConIndex, myPos + 1)
                        MyLogoPath = Relative_Pfad & "\" & ObjName
                    Else
                        MyLogo = "quickhelp.gif"
                        ' The logo fallback is the template path followed by
                        ' "skin_2\quickhelp.gif".
                        MyLogoPath = NewSkinFolder & "quickhelp.gif"
                    End If
                Else
                    MyLogo = "quickhelp.gif"
                    MyLogoPath = NewSkinFolder & "quickhelp.gif"
                End If
                ' Leftmenu anlegn
                MyTocClass = "leftmenu.js"
                ' Seven skins use this same "243, 243, 243" triple: Green, Gray Blue, Silver, Tree
                ' Yellow Blue, Tree Green, Tree Gray Blue and Tree Silver.
                MyBackground = "243, 243, 243"
                myFile = Cb_CrWeb_Start_Page.Text
                ConIndex = 1
                ' The start page is again the part before the first "|", and it is empty when
                ' there is none.
                myPos = InStr(myFile, "|", CompareMethod.Text)
                If myPos > 0 Then
                    ' An entry with several bars, such as "a.htm|b|c", keeps only "a.htm", because
                    ' InStr finds the first bar.
                    MyStartPage = Mid$(myFile, 1, myPos - 1)
                Else
                    MyStartPage = ""
                End If
                ' The link is trimmed again here rather than taken from the check above, so
                ' leading or trailing spaces never reach CreateWebHelp.
                MyLogo_URL = Trim$(Tx_CrWeb_Logo_Link.Text)
                ' Border and margin share one colour in this skin.
                MyBorder = "#edeee6"
                ' #64c866 is the highlight of this skin alone. No other branch uses it.
                MyHighlight = "#64c866"
                MyMarginColor = "#edeee6"
                ' These six sizes are identical in Silver, Tree Green and Tree Silver. A change
                ' meant for all four must be made in each branch.
                MyToc_Font_Folder_Size = "16"
                ' In this set the folder size of 16 is above the page size of 14, and the two
                ' common sizes are equal at 15. The second sizes reverse the order, with the
                ' folder at 13 below the page at 16.
                MyToc_Font_Page_Size = "14"
                MyToc_Font_Folder_Common = "15"
                MyToc_Font_Page_Common = "15"
                MyToc_Font_Folder_Size2 = "13"
                MyToc_Font_Page_Size2 = "16"
                MyUseBorder = "1"
            ' "Gray Blue" uses skin_3, the same light grey background as Green, and a different
            ' border and margin colour.
            Case "Gray Blue"
                'Skin auswählen
                NewSkinFolder = ProjectWebDesignVorlagenPfad & "skin_3\"
                ' The numbered folder names follow the order of the Case branches, from skin_1 to
                ' skin_13, and this one is passed as it stands.
                MySkinFolder = "skin_3"

                'Title angeben - addiert wird Current Page
                If Trim$(Tx_CrWeb_Titel.Text) <> "" Then
                    myTitle = Tx_CrWeb_Titel.Text
                Else
                    myTitle = Project_Name
                End If
                'Logo angeben
                MyDefaultLogo = "quickhelp.gif"
                ' The Tag split and the fallbacks are the same as in the first skin, reading
                ' defaults from skin_3.
                If Trim$(CStr(Pic_CrWeb_IconClose.Tag)) <> "" Then
                    myFile = CStr(Pic_CrWeb_IconClose.Tag)
                    ConIndex = 1
                    myPos = InStr(myFile, CStr(mySeparator), CompareMethod.Text)
                    If myPos > 0 Then
                        ObjName = Mid$(myFile, 1, myPos - 1)
                        MyClosedIconTitel = ObjName
                        ConIndex = myPos
                        ConIndex = ConIndex + 1
                        myPos = Len(myFile)
                        myPos = myPos - ConIndex
                        Relative_Pfad = Mid$(myFile, ConIndex, myPos + 1)
                        MyClosedIconPath = Relative_Pfad & "\" & ObjName
                    Else
                        MyClosedIconTitel = "bookclosed.gif"
                        ' The closed-book fallback here is the template path followed by
                        ' "skin_3\bookclosed.gif".
                        MyClosedIconPath = NewSkinFolder & "bookclosed.gif"
                    End If
                Else
                    MyClosedIconTitel = "bookclosed.gif"
                    MyClosedIconPath = NewSkinFolder & "bookclosed.gif"
                End If

                If Trim$(CStr(Pic_CrWeb_IconOpen.Tag)) <> "" Then
                    myFile = Pic_CrWeb_IconOpen.Tag
                    ConIndex = 1
                    myPos = InStr(myFile, CStr(mySeparator), CompareMethod.Text)
                    If myPos > 0 Then
                        ObjName = Mid$(myFile, 1, myPos - 1)
                        MyOpenIconTitel = ObjName
                        ConIndex = myPos
                        ConIndex = ConIndex + 1
                        myPos = Len(myFile)
                        myPos = myPos - ConIndex
                        Relative_Pfad = Mid$(myFile, ConIndex, myPos + 1)
                        MyOpenIconPath = Relative_Pfad & "\" & ObjName
                    Else
                        MyOpenIconTitel = "bookopen.gif"
                        ' The open-book fallback is the template path followed by
                        ' "skin_3\bookopen.gif".
                        MyOpenIconPath = NewSkinFolder & "bookopen.gif"
                    End If
                Else
                    MyOpenIconTitel = "bookopen.gif"
                    MyOpenIconPath = NewSkinFolder & "bookopen.gif"
                End If
                If Trim$(CStr(Pic_CrWeb_Icon.Tag)) <> "" Then
                    myFile = Pic_CrWeb_Icon.Tag
                    ConIndex = 1
                    myPos = InStr(myFile, CStr(mySeparator), CompareMethod.Text)
                    If myPos > 0 Then
                        ObjName = Mid$(myFile, 1, myPos - 1)
                        MyHandIcon = ObjName
                        ConIndex = myPos
                        ConIndex = ConIndex + 1
                        myPos = Len(myFile)
                        myPos = myPos - ConIndex
                        Relative_Pfad = Mid$(myFile, ConIndex, myPos + 1)
                        MyHandIconPath = Relative_Pfad & "\" & ObjName
                    Else
                        MyHandIcon = "Help.gif"
                        ' The page icon fallback is the template path followed by
                        ' "skin_3\Help.gif".
                        MyHandIconPath = NewSkinFolder & "Help.gif"
                    End If
                Else
                    MyHandIcon = "Help.gif"
                    MyHandIconPath = NewSkinFolder & "Help.gif"
                End If
                If Trim$(CStr(Pic_CrWeb_Logo.Tag)) <> "" Then
                    myFile = Pic_CrWeb_Logo.Tag
                    ConIndex = 1
                    myPos = InStr(myFile, CStr(mySeparator), CompareMethod.Text)
                    If myPos > 0 Then
                        ObjName = Mid$(myFile, 1, myPos - 1)
                        MyLogo = ObjName
                        ConIndex = myPos
                        ConIndex = ConIndex + 1
                        myPos = Len(myFile)
                        myPos = myPos - ConIndex
                        Relative_Pfad = Mid$(myFile, ConIndex, myPos + 1)
                        MyLogoPath = Relative_Pfad & "\" & ObjName
                    Else
                        MyLogo = "quickhelp.gif"
                        ' The logo fallback is the template path followed by
                        ' "skin_3\quickhelp.gif".
                        MyLogoPath = NewSkinFolder & "quickhelp.gif"
                    End If
                Else
                    MyLogo = "quickhelp.gif"
                    MyLogoPath = NewSkinFolder & "quickhelp.gif"
                End If
                ' Leftmenu anlegn
                MyTocClass = "leftmenu.js"
                ' The same grey triple as Green. This skin pairs it with a border that repeats the
                ' same value in hex.
                MyBackground = "243, 243, 243"
                myFile = Cb_CrWeb_Start_Page.Text
                ConIndex = 1
                ' The start page is the part of the entry before the first "|".
                myPos = InStr(myFile, "|", CompareMethod.Text)
                If myPos > 0 Then
                    ' For an entry "index.htm|Home", the bar is at 10 and the start page is the
                    ' first 9 characters, "index.htm".
                    MyStartPage = Mid$(myFile, 1, myPos - 1)
                Else
                    MyStartPage = ""
                End If

                MyLogo_URL = Trim$(Tx_CrWeb_Logo_Link.Text)
                ' Hex F3 is 243, so #F3F3F3 is the background 243, 243, 243 written in hex, and
                ' the border matches the background here.
                MyBorder = "#F3F3F3"
                ' #8792AB is this skin's highlight and appears in no other branch.
                MyHighlight = "#8792AB"
                ' #f5f5f5 is also the margin of the first skin and of Black Gray. Here it differs
                ' from the border.
                MyMarginColor = "#f5f5f5"

                ' All six sizes are 16 here, the same as in Tree White Blue, Tree Yellow Blue and
                ' Tree Gray Blue.
                MyToc_Font_Folder_Size = "16"
                MyToc_Font_Page_Size = "16"
                MyToc_Font_Folder_Common = "16"
                MyToc_Font_Page_Common = "16"
                MyToc_Font_Folder_Size2 = "16"
                MyToc_Font_Page_Size2 = "16"
                MyUseBorder = "1"
            ' "Silver" uses skin_4 and the same grey background as the two skins before it.
            Case "Silver"
                'Skin auswählen
                NewSkinFolder = ProjectWebDesignVorlagenPfad & "skin_4\"
                ' The numbered folder for this skin is skin_4, and both NewSkinFolder and
                ' MySkinFolder carry it.
                MySkinFolder = "skin_4"

                'Title angeben - addiert wird Current Page
                If Trim$(Tx_CrWeb_Titel.Text) <> "" Then
                    myTitle = Tx_CrWeb_Titel.Text
                Else
                    myTitle = Project_Name
                End If
                'Logo angeben
                MyDefaultLogo = "quickhelp.gif"
                ' The Tag split and the fallbacks are the same as in the first skin, reading
                ' defaults from skin_4.
                If Trim$(CStr(Pic_CrWeb_IconClose.Tag)) <> "" Then
                    myFile = CStr(Pic_CrWeb_IconClose.Tag)
                    ConIndex = 1
                    myPos = InStr(myFile, CStr(mySeparator), CompareMethod.Text)
                    If myPos > 0 Then
                        ObjName = Mid$(myFile, 1, myPos - 1)
                        MyClosedIconTitel = ObjName
                        ConIndex = myPos
                        ConIndex = ConIndex + 1
                        myPos = Len(myFile)
                        myPos = myPos - ConIndex
                        Relative_Pfad = Mid$(myFile, ConIndex, myPos + 1)
                        MyClosedIconPath = Relative_Pfad & "\" & ObjName
                    Else
                        MyClosedIconTitel = "bookclosed.gif"
                        ' The closed-book fallback here is the template path followed by
                        ' "skin_4\bookclosed.gif".
                        MyClosedIconPath = NewSkinFolder & "bookclosed.gif"
                    End If
                Else
                    MyClosedIconTitel = "bookclosed.gif"
                    MyClosedIconPath = NewSkinFolder & "bookclosed.gif"
                End If

                If Trim$(CStr(Pic_CrWeb_IconOpen.Tag)) <> "" Then
                    myFile = Pic_CrWeb_IconOpen.Tag
                    ConIndex = 1
                    myPos = InStr(myFile, CStr(mySeparator), CompareMethod.Text)
                    If myPos > 0 Then
                        ObjName = Mid$(myFile, 1, myPos - 1)
                        MyOpenIconTitel = ObjName
                        ConIndex = myPos
                        ConIndex = ConIndex + 1
                        myPos = Len(myFile)
                        myPos = myPos - ConIndex
                        Relative_Pfad = Mid$(myFile, ConIndex, myPos + 1)
                        MyOpenIconPath = Relative_Pfad & "\" & ObjName
                    Else
                        MyOpenIconTitel = "bookopen.gif"
                        ' The open-book fallback is the template path followed by
                        ' "skin_4\bookopen.gif".
                        MyOpenIconPath = NewSkinFolder & "bookopen.gif"
                    End If
                Else
                    MyOpenIconTitel = "bookopen.gif"
                    MyOpenIconPath = NewSkinFolder & "bookopen.gif"
                End If
                If Trim$(CStr(Pic_CrWeb_Icon.Tag)) <> "" Then
                    myFile = Pic_CrWeb_Icon.Tag
                    ConIndex = 1
                    myPos = InStr(myFile, CStr(mySeparator), CompareMethod.Text)
                    If myPos > 0 Then
                        ObjName = Mid$(myFile, 1, myPos - 1)
                        MyHandIcon = ObjName
                        ConIndex = myPos
                        ConIndex = ConIndex + 1
                        myPos = Len(myFile)
                        myPos = myPos - ConIndex
                        Relative_Pfad = Mid$(myFile, ConIndex, myPos + 1)
                        MyHandIconPath = Relative_Pfad & "\" & ObjName
                    Else
                        MyHandIcon = "Help.gif"
                        ' The page icon fallback is the template path followed by
                        ' "skin_4\Help.gif".
                        MyHandIconPath = NewSkinFolder & "Help.gif"
                    End If
                Else
                    MyHandIcon = "Help.gif"
                    MyHandIconPath = NewSkinFolder & "Help.gif"
                End If
                If Trim$(CStr(Pic_CrWeb_Logo.Tag)) <> "" Then
                    myFile = Pic_CrWeb_Logo.Tag
                    ConIndex = 1
                    myPos = InStr(myFile, CStr(mySeparator), CompareMethod.Text)
                    If myPos > 0 Then
                        ObjName = Mid$(myFile, 1, myPos - 1)
                        MyLogo = ObjName
                        ConIndex = myPos
                        ConIndex = ConIndex + 1
                        myPos = Len(myFile)
                        myPos = myPos - ConIndex
                        Relative_Pfad = Mid$(myFile, ConIndex, myPos + 1)
                        MyLogoPath = Relative_Pfad & "\" & ObjName
                    Else
                        MyLogo = "quickhelp.gif"
                        ' The logo fallback is the template path followed by
                        ' "skin_4\quickhelp.gif".
                        MyLogoPath = NewSkinFolder & "quickhelp.gif"
                    End If
                Else
                    MyLogo = "quickhelp.gif"
                    MyLogoPath = NewSkinFolder & "quickhelp.gif"
                End If
                ' Leftmenu anlegn
                MyTocClass = "leftmenu.js"
                MyBackground = "243, 243, 243"
                myFile = Cb_CrWeb_Start_Page.Text
                ConIndex = 1
                myPos = InStr(myFile, "|", CompareMethod.Text)
                If myPos > 0 Then
                    ' For an entry such as "a.htm|About", the bar is at 6 and the start page is
                    ' the 5 characters "a.htm".
                    MyStartPage = Mid$(myFile, 1, myPos - 1)
                Else
                    MyStartPage = ""
                End If

                MyLogo_URL = Trim$(Tx_CrWeb_Logo_Link.Text)
                ' Border and margin share one colour here, the same values Green uses.
                MyBorder = "#edeee6"
                ' Apart from the skin folder, this highlight is the only value in which Silver
                ' differs from Green. Background, border, margin, sizes, menu script and
                ' MyUseBorder all match.
                MyHighlight = "#cdcdcd"
                MyMarginColor = "#edeee6"

                ' These sizes match Green, Tree Green and Tree Silver.
                MyToc_Font_Folder_Size = "16"
                MyToc_Font_Page_Size = "14"
                MyToc_Font_Folder_Common = "15"
                MyToc_Font_Page_Common = "15"
                MyToc_Font_Folder_Size2 = "13"
                MyToc_Font_Page_Size2 = "16"
                ' Each of skins 1 to 5 ends with MyUseBorder set to "1".
                MyUseBorder = "1"

            ' "Black Gray" uses skin_5. Its background of 52, 52, 52 and its border of #343434 are
            ' the same shade, since hex 34 is 52.
            Case "Black Gray"
                'Skin auswählen
                NewSkinFolder = ProjectWebDesignVorlagenPfad & "skin_5\"
                ' The numbered folder for this skin is skin_5, the last one that uses leftmenu.js.
                MySkinFolder = "skin_5"

                'Title angeben - addiert wird Current Page
                If Trim$(Tx_CrWeb_Titel.Text) <> "" Then
                    myTitle = Tx_CrWeb_Titel.Text
                Else
                    myTitle = Project_Name
                End If
                'Logo angeben
                MyDefaultLogo = "quickhelp.gif"
                ' The Tag split and the fallbacks are the same as in the first skin, reading
                ' defaults from skin_5.
                If Trim$(CStr(Pic_CrWeb_IconClose.Tag)) <> "" Then
                    myFile = CStr(Pic_CrWeb_IconClose.Tag)
                    ConIndex = 1
                    myPos = InStr(myFile, CStr(mySeparator), CompareMethod.Text)
                    If myPos > 0 Then
                        ObjName = Mid$(myFile, 1, myPos - 1)
                        MyClosedIconTitel = ObjName
                        ConIndex = myPos
                        ConIndex = ConIndex + 1
                        myPos = Len(myFile)
                        myPos = myPos - ConIndex
                        Relative_Pfad = Mid$(myFile, ConIndex, myPos + 1)
                        MyClosedIconPath = Relative_Pfad & "\" & ObjName
                    Else
                        MyClosedIconTitel = "bookclosed.gif"
                        ' The closed-book fallback here is the template path followed by
                        ' "skin_5\bookclosed.gif".
                        MyClosedIconPath = NewSkinFolder & "bookclosed.gif"
                    End If
                Else
                    MyClosedIconTitel = "bookclosed.gif"
                    MyClosedIconPath = NewSkinFolder & "bookclosed.gif"
                End If

                If Trim$(CStr(Pic_CrWeb_IconOpen.Tag)) <> "" Then
                    myFile = Pic_CrWeb_IconOpen.Tag
                    ConIndex = 1
                    myPos = InStr(myFile, CStr(mySeparator), CompareMethod.Text)
                    If myPos > 0 Then
                        ObjName = Mid$(myFile, 1, myPos - 1)
                        MyOpenIconTitel = ObjName
                        ConIndex = myPos
                        ConIndex = ConIndex + 1
                        myPos = Len(myFile)
                        myPos = myPos - ConIndex
                        Relative_Pfad = Mid$(myFile, ConIndex, myPos + 1)
                        MyOpenIconPath = Relative_Pfad & "\" & ObjName
                    Else
                        MyOpenIconTitel = "bookopen.gif"
                        ' The open-book fallback is the template path followed by
                        ' "skin_5\bookopen.gif".
                        MyOpenIconPath = NewSkinFolder & "bookopen.gif"
                    End If
                Else
                    MyOpenIconTitel = "bookopen.gif"
                    MyOpenIconPath = NewSkinFolder & "bookopen.gif"
                End If
                If Trim$(CStr(Pic_CrWeb_Icon.Tag)) <> "" Then
                    myFile = Pic_CrWeb_Icon.Tag
                    ConIndex = 1
                    myPos = InStr(myFile, CStr(mySeparator), CompareMethod.Text)
                    If myPos > 0 Then
                        ObjName = Mid$(myFile, 1, myPos - 1)
                        MyHandIcon = ObjName
                        ConIndex = myPos
                        ConIndex = ConIndex + 1
                        myPos = Len(myFile)
                        myPos = myPos - ConIndex
                        Relative_Pfad = Mid$(myFile, ConIndex, myPos + 1)
                        MyHandIconPath = Relative_Pfad & "\" & ObjName
                    Else
                        MyHandIcon = "Help.gif"
                        ' The page icon fallback is the template path followed by
                        ' "skin_5\Help.gif".
                        MyHandIconPath = NewSkinFolder & "Help.gif"
                    End If
                Else
                    MyHandIcon = "Help.gif"
                    MyHandIconPath = NewSkinFolder & "Help.gif"
                End If
                If Trim$(CStr(Pic_CrWeb_Logo.Tag)) <> "" Then
                    myFile = Pic_CrWeb_Logo.Tag
                    ConIndex = 1
                    myPos = InStr(myFile, CStr(mySeparator), CompareMethod.Text)
                    If myPos > 0 Then
                        ObjName = Mid$(myFile, 1, myPos - 1)
                        MyLogo = ObjName
                        ConIndex = myPos
                        ConIndex = ConIndex + 1
                        myPos = Len(myFile)
                        myPos = myPos - ConIndex
                        Relative_Pfad = Mid$(myFile, ConIndex, myPos + 1)
                        MyLogoPath = Relative_Pfad & "\" & ObjName
                    Else
                        MyLogo = "quickhelp.gif"
                        ' The logo fallback is the template path followed by
                        ' "skin_5\quickhelp.gif".
                        MyLogoPath = NewSkinFolder & "quickhelp.gif"
                    End If
                Else
                    MyLogo = "quickhelp.gif"
                    MyLogoPath = NewSkinFolder & "quickhelp.gif"
                End If

                ' Leftmenu anlegn
                MyTocClass = "leftmenu.js"
                ' Of the five leftmenu skins, only this one and the first use a background other
                ' than 243, 243, 243.
                MyBackground = "52, 52, 52"
                myFile = Cb_CrWeb_Start_Page.Text
                ConIndex = 1
                myPos = InStr(myFile, "|", CompareMethod.Text)
                If myPos > 0 Then
                    ' The start page is the text before the first bar. For "home.htm|Home" it is
                    ' the 8 characters "home.htm".
                    MyStartPage = Mid$(myFile, 1, myPos - 1)
                Else
                    MyStartPage = ""
                End If

                MyLogo_URL = Trim$(Tx_CrWeb_Logo_Link.Text)
                MyBorder = "#343434"
                ' #BEBEBE is the highlight of this skin alone.
                MyHighlight = "#BEBEBE"
                ' The margin stays light in this skin even though the background and border are
                ' dark.
                MyMarginColor = "#f5f5f5"

                ' These six sizes are identical in Tree Black Gray.
                MyToc_Font_Folder_Size = "18"
                ' In this set the folder sizes are above the page sizes in all three pairs: 18 to
                ' 15, 17 to 15 and 18 to 16.
                MyToc_Font_Page_Size = "15"
                MyToc_Font_Folder_Common = "17"
                MyToc_Font_Page_Common = "15"
                MyToc_Font_Folder_Size2 = "18"
                MyToc_Font_Page_Size2 = "16"
                MyUseBorder = "1"
            ' "Tree White Blue" is the first of the tree skins, 6 to 13. They use dtree.js for the
            ' menu instead of leftmenu.js.
            Case "Tree White Blue"
                'Skin auswählen
                NewSkinFolder = ProjectWebDesignVorlagenPfad & "skin_6\"
                ' From this skin on, every branch passes dtree.js, empty colour strings and "2",
                ' and the branches differ only in folder, background and sizes.
                MySkinFolder = "skin_6"

                'Title angeben - addiert wird Current Page
                If Trim$(Tx_CrWeb_Titel.Text) <> "" Then
                    myTitle = Tx_CrWeb_Titel.Text
                Else
                    myTitle = Project_Name
                End If
                'Logo angeben
                MyDefaultLogo = "quickhelp.gif"
                ' The Tag split and the fallbacks are the same as in the first skin, reading
                ' defaults from skin_6.
                If Trim$(CStr(Pic_CrWeb_IconClose.Tag)) <> "" Then
                    myFile = CStr(Pic_CrWeb_IconClose.Tag)
                    ConIndex = 1
                    myPos = InStr(myFile, CStr(mySeparator), CompareMethod.Text)
                    If myPos > 0 Then
                        ObjName = Mid$(myFile, 1, myPos - 1)
                        MyClosedIconTitel = ObjName
                        ConIndex = myPos
                        ConIndex = ConIndex + 1
                        myPos = Len(myFile)
                        myPos = myPos - ConIndex
                        Relative_Pfad = Mid$(myFile, ConIndex, myPos + 1)
                        MyClosedIconPath = Relative_Pfad & "\" & ObjName
                    Else
                        MyClosedIconTitel = "bookclosed.gif"
                        ' The closed-book fallback here is the template path followed by
                        ' "skin_6\bookclosed.gif".
                        MyClosedIconPath = NewSkinFolder & "bookclosed.gif"
                    End If
                Else
                    MyClosedIconTitel = "bookclosed.gif"
                    MyClosedIconPath = NewSkinFolder & "bookclosed.gif"
                End If

                If Trim$(CStr(Pic_CrWeb_IconOpen.Tag)) <> "" Then
                    myFile = Pic_CrWeb_IconOpen.Tag
                    ConIndex = 1
                    myPos = InStr(myFile, CStr(mySeparator), CompareMethod.Text)
                    If myPos > 0 Then
                        ObjName = Mid$(myFile, 1, myPos - 1)
                        MyOpenIconTitel = ObjName
                        ConIndex = myPos
                        ConIndex = ConIndex + 1
                        myPos = Len(myFile)
                        myPos = myPos - ConIndex
                        Relative_Pfad = Mid$(myFile, ConIndex, myPos + 1)
                        MyOpenIconPath = Relative_Pfad & "\" & ObjName
                    Else
                        MyOpenIconTitel = "bookopen.gif"
                        ' The open-book fallback is the template path followed by
                        ' "skin_6\bookopen.gif".
                        MyOpenIconPath = NewSkinFolder & "bookopen.gif"
                    End If
                Else
                    MyOpenIconTitel = "bookopen.gif"
                    MyOpenIconPath = NewSkinFolder & "bookopen.gif"
                End If
                If Trim$(CStr(Pic_CrWeb_Icon.Tag)) <> "" Then
                    myFile = Pic_CrWeb_Icon.Tag
                    ConIndex = 1
                    myPos = InStr(myFile, CStr(mySeparator), CompareMethod.Text)
                    If myPos > 0 Then
                        ObjName = Mid$(myFile, 1, myPos - 1)
                        MyHandIcon = ObjName
                        ConIndex = myPos
                        ConIndex = ConIndex + 1
                        myPos = Len(myFile)
                        myPos = myPos - ConIndex
                        Relative_Pfad = Mid$(myFile, ConIndex, myPos + 1)
                        MyHandIconPath = Relative_Pfad & "\" & ObjName
                    Else
                        MyHandIcon = "Help.gif"
                        ' The page icon fallback is the template path followed by
                        ' "skin_6\Help.gif".
                        MyHandIconPath = NewSkinFolder & "Help.gif"
                    End If
                Else
                    MyHandIcon = "Help.gif"
                    MyHandIconPath = NewSkinFolder & "Help.gif"
                End If
                If Trim$(CStr(Pic_CrWeb_Logo.Tag)) <> "" Then
                    myFile = Pic_CrWeb_Logo.Tag
                    ConIndex = 1
                    myPos = InStr(myFile, CStr(mySeparator), CompareMethod.Text)
                    If myPos > 0 Then
                        ObjName = Mid$(myFile, 1, myPos - 1)
                        MyLogo = ObjName
                        ConIndex = myPos
                        ConIndex = ConIndex + 1
                        myPos = Len(myFile)
                        myPos = myPos - ConIndex
                        Relative_Pfad = Mid$(myFile, ConIndex, myPos + 1)
                        MyLogoPath = Relative_Pfad & "\" & ObjName
                    Else
                        MyLogo = "quickhelp.gif"
                        ' The logo fallback is the template path followed by
                        ' "skin_6\quickhelp.gif".
                        MyLogoPath = NewSkinFolder & "quickhelp.gif"
                    End If
                Else
                    MyLogo = "quickhelp.gif"
                    MyLogoPath = NewSkinFolder & "quickhelp.gif"
                End If
                ' Leftmenu anlegn
                MyTocClass = "dtree.js"
                ' This light blue background is the only colour value the tree skins set. The
                ' other three colours are passed empty below.
                MyBackground = "153, 204, 255"
                myFile = Cb_CrWeb_Start_Page.Text
                ConIndex = 1
                myPos = InStr(myFile, "|", CompareMethod.Text)
                If myPos > 0 Then
                    ' This is the same first-bar split as in the leftmenu skins, and the tree menu
                    ' does not change how the start page is chosen.
                    MyStartPage = Mid$(myFile, 1, myPos - 1)
                Else
                    MyStartPage = ""
                End If


                ' The logo link is passed trimmed in the tree skins as well.
                MyLogo_URL = Trim$(Tx_CrWeb_Logo_Link.Text)
                ' Tree skins pass empty border, highlight and margin strings. CreateWebHelp
                ' receives empty text for all three, not Nothing.
                MyBorder = ""
                MyHighlight = ""
                MyMarginColor = ""

                ' All six sizes are 16. Together with the empty colour strings, this skin is set
                ' apart from the other tree skins by its folder and its background.
                MyToc_Font_Folder_Size = "16"
                MyToc_Font_Page_Size = "16"
                MyToc_Font_Folder_Common = "16"
                MyToc_Font_Page_Common = "16"
                MyToc_Font_Folder_Size2 = "16"
                MyToc_Font_Page_Size2 = "16"
                ' Tree skins pass "2" for MyUseBorder, while skins 1 to 5 pass "1".
                MyUseBorder = "2"
            ' "Tree Yellow Blue" uses skin_7 and dtree.js with the light grey background.
            Case "Tree Yellow Blue"
                'Skin auswählen
                NewSkinFolder = ProjectWebDesignVorlagenPfad & "skin_7\"
                ' The numbered folder for this skin is skin_7.
                MySkinFolder = "skin_7"

                'Title angeben - addiert wird Current Page
                If Trim$(Tx_CrWeb_Titel.Text) <> "" Then
                    myTitle = Tx_CrWeb_Titel.Text
                Else
                    myTitle = Project_Name
                End If
                'Logo angeben
                MyDefaultLogo = "quickhelp.gif"
                ' The Tag split and the fallbacks are the same as in the first skin, reading
                ' defaults from skin_7.
                If Trim$(CStr(Pic_CrWeb_IconClose.Tag)) <> "" Then
                    myFile = CStr(Pic_CrWeb_IconClose.Tag)
                    ConIndex = 1
                    myPos = InStr(myFile, CStr(mySeparator), CompareMethod.Text)
                    If myPos > 0 Then
                        ObjName = Mid$(myFile, 1, myPos - 1)
                        MyClosedIconTitel = ObjName
                        ConIndex = myPos
                        ConIndex = ConIndex + 1
                        myPos = Len(myFile)
                        myPos = myPos - ConIndex
                        Relative_Pfad = Mid$(myFile, ConIndex, myPos + 1)
                        MyClosedIconPath = Relative_Pfad & "\" & ObjName
                    Else
                        MyClosedIconTitel = "bookclosed.gif"
                        ' The closed-book fallback here is the template path followed by
                        ' "skin_7\bookclosed.gif".
                        MyClosedIconPath = NewSkinFolder & "bookclosed.gif"
                    End If
                Else
                    MyClosedIconTitel = "bookclosed.gif"
                    MyClosedIconPath = NewSkinFolder & "bookclosed.gif"
                End If

                If Trim$(CStr(Pic_CrWeb_IconOpen.Tag)) <> "" Then
                    myFile = Pic_CrWeb_IconOpen.Tag
                    ConIndex = 1
                    myPos = InStr(myFile, CStr(mySeparator), CompareMethod.Text)
                    If myPos > 0 Then
                        ObjName = Mid$(myFile, 1, myPos - 1)
                        MyOpenIconTitel = ObjName
                        ConIndex = myPos
                        ConIndex = ConIndex + 1
                        myPos = Len(myFile)
                        myPos = myPos - ConIndex
                        Relative_Pfad = Mid$(myFile, ConIndex, myPos + 1)
                        MyOpenIconPath = Relative_Pfad & "\" & ObjName
                    Else
                        MyOpenIconTitel = "bookopen.gif"
                        ' The open-book fallback is the template path followed by
                        ' "skin_7\bookopen.gif".
                        MyOpenIconPath = NewSkinFolder & "bookopen.gif"
                    End If
                Else
                    MyOpenIconTitel = "bookopen.gif"
                    MyOpenIconPath = NewSkinFolder & "bookopen.gif"
                End If
                If Trim$(CStr(Pic_CrWeb_Icon.Tag)) <> "" Then
                    myFile = Pic_CrWeb_Icon.Tag
                    ConIndex = 1
                    myPos = InStr(myFile, CStr(mySeparator), CompareMethod.Text)
                    If myPos > 0 Then
                        ObjName = Mid$(myFile, 1, myPos - 1)
                        MyHandIcon = ObjName
                        ConIndex = myPos
                        ConIndex = ConIndex + 1
                        myPos = Len(myFile)
                        myPos = myPos - ConIndex
                        Relative_Pfad = Mid$(myFile, ConIndex, myPos + 1)
                        MyHandIconPath = Relative_Pfad & "\" & ObjName
                    Else
                        MyHandIcon = "Help.gif"
                        ' The page icon fallback is the template path followed by
                        ' "skin_7\Help.gif".
                        MyHandIconPath = NewSkinFolder & "Help.gif"
                    End If
                Else
                    MyHandIcon = "Help.gif"
                    MyHandIconPath = NewSkinFolder & "Help.gif"
                End If
                If Trim$(CStr(Pic_CrWeb_Logo.Tag)) <> "" Then
                    myFile = Pic_CrWeb_Logo.Tag
                    ConIndex = 1
                    myPos = InStr(myFile, CStr(mySeparator), CompareMethod.Text)
                    If myPos > 0 Then
                        ObjName = Mid$(myFile, 1, myPos - 1)
                        MyLogo = ObjName
                        ConIndex = myPos
                        ConIndex = ConIndex + 1
                        myPos = Len(myFile)
                        myPos = myPos - ConIndex
                        Relative_Pfad = Mid$(myFile, ConIndex, myPos + 1)
                        MyLogoPath = Relative_Pfad & "\" & ObjName
                    Else
                        MyLogo = "quickhelp.gif"
                        ' The logo fallback is the template path followed by
                        ' "skin_7\quickhelp.gif".
                        MyLogoPath = NewSkinFolder & "quickhelp.gif"
                    End If
                Else
                    MyLogo = "quickhelp.gif"
                    MyLogoPath = NewSkinFolder & "quickhelp.gif"
                End If
                ' Leftmenu anlegn
                MyTocClass = "dtree.js"
                ' With this background, empty colours and all sizes at 16, the branch differs from
                ' Tree Gray Blue only in its skin folder.
                MyBackground = "243, 243, 243"
                myFile = Cb_CrWeb_Start_Page.Text
                ConIndex = 1
                ' The start page is the part of the entry before the first "|".
                myPos = InStr(myFile, "|", CompareMethod.Text)
                If myPos > 0 Then
                    MyStartPage = Mid$(myFile, 1, myPos - 1)
                Else
                    MyStartPage = ""
                End If
                MyLogo_URL = Trim$(Tx_CrWeb_Logo_Link.Text)
                ' As in every tree skin, the three colour values are passed as empty strings.
                MyBorder = ""
                MyHighlight = ""
                MyMarginColor = ""

                MyToc_Font_Folder_Size = "16"
                MyToc_Font_Page_Size = "16"
                MyToc_Font_Folder_Common = "16"
                MyToc_Font_Page_Common = "16"
                MyToc_Font_Folder_Size2 = "16"
                MyToc_Font_Page_Size2 = "16"
                ' The tree value "2" for MyUseBorder, as in every branch from skin_6 on.
                MyUseBorder = "2"

            ' "Tree Green" uses skin_8 and dtree.js with the light grey background.
            Case "Tree Green"
                'Skin auswählen
                NewSkinFolder = ProjectWebDesignVorlagenPfad & "skin_8\"
                ' The numbered folder for this skin is skin_8.
                MySkinFolder = "skin_8"

                'Title angeben - addiert wird Current Page
                If Trim$(Tx_CrWeb_Titel.Text) <> "" Then
                    myTitle = Tx_CrWeb_Titel.Text
                Else
                    myTitle = Project_Name
                End If
                'Logo angeben
                MyDefaultLogo = "quickhelp.gif"
                ' The Tag split and the fallbacks are the same as in the first skin, reading
                ' defaults from skin_8.
                If Trim$(CStr(Pic_CrWeb_IconClose.Tag)) <> "" Then
                    myFile = CStr(Pic_CrWeb_IconClose.Tag)
                    ConIndex = 1
                    myPos = InStr(myFile, CStr(mySeparator), CompareMethod.Text)
                    If myPos > 0 Then
                        ObjName = Mid$(myFile, 1, myPos - 1)
                        MyClosedIconTitel = ObjName
                        ConIndex = myPos
                        ConIndex = ConIndex + 1
                        myPos = Len(myFile)
                        myPos = myPos - ConIndex
                        Relative_Pfad = Mid$(myFile, ConIndex, myPos + 1)
                        MyClosedIconPath = Relative_Pfad & "\" & ObjName
                    Else
                        MyClosedIconTitel = "bookclosed.gif"
                        ' The closed-book fallback here is the template path followed by
                        ' "skin_8\bookclosed.gif".
                        MyClosedIconPath = NewSkinFolder & "bookclosed.gif"
                    End If
                Else
                    MyClosedIconTitel = "bookclosed.gif"
                    MyClosedIconPath = NewSkinFolder & "bookclosed.gif"
                End If

                If Trim$(CStr(Pic_CrWeb_IconOpen.Tag)) <> "" Then
                    myFile = Pic_CrWeb_IconOpen.Tag
                    ConIndex = 1
                    myPos = InStr(myFile, CStr(mySeparator), CompareMethod.Text)
                    If myPos > 0 Then
                        ObjName = Mid$(myFile, 1, myPos - 1)
                        MyOpenIconTitel = ObjName
                        ConIndex = myPos
                        ConIndex = ConIndex + 1
                        myPos = Len(myFile)
                        myPos = myPos - ConIndex
                        Relative_Pfad = Mid$(myFile, ConIndex, myPos + 1)
                        MyOpenIconPath = Relative_Pfad & "\" & ObjName
                    Else
                        MyOpenIconTitel = "bookopen.gif"
                        ' The open-book fallback is the template path followed by
                        ' "skin_8\bookopen.gif".
                        MyOpenIconPath = NewSkinFolder & "bookopen.gif"
                    End If
                Else
                    MyOpenIconTitel = "bookopen.gif"
                    MyOpenIconPath = NewSkinFolder & "bookopen.gif"
                End If
                If Trim$(CStr(Pic_CrWeb_Icon.Tag)) <> "" Then
                    myFile = Pic_CrWeb_Icon.Tag
                    ConIndex = 1
                    myPos = InStr(myFile, CStr(mySeparator), CompareMethod.Text)
                    If myPos > 0 Then
                        ObjName = Mid$(myFile, 1, myPos - 1)
                        MyHandIcon = ObjName
                        ConIndex = myPos
                        ConIndex = ConIndex + 1
                        myPos = Len(myFile)
                        myPos = myPos - ConIndex
                        Relative_Pfad = Mid$(myFile, ConIndex, myPos + 1)
                        MyHandIconPath = Relative_Pfad & "\" & ObjName
                    Else
                        MyHandIcon = "Help.gif"
                        ' The page icon fallback is the template path followed by
                        ' "skin_8\Help.gif".
                        MyHandIconPath = NewSkinFolder & "Help.gif"
                    End If
                Else
                    MyHandIcon = "Help.gif"
                    MyHandIconPath = NewSkinFolder & "Help.gif"
                End If
                If Trim$(CStr(Pic_CrWeb_Logo.Tag)) <> "" Then
                    myFile = Pic_CrWeb_Logo.Tag
                    ConIndex = 1
                    myPos = InStr(myFile, CStr(mySeparator), CompareMethod.Text)
                    If myPos > 0 Then
                        ObjName = Mid$(myFile, 1, myPos - 1)
                        MyLogo = ObjName
                        ConIndex = myPos
                        ConIndex = ConIndex + 1
                        myPos = Len(myFile)
                        myPos = myPos - ConIndex
                        Relative_Pfad = Mid$(myFile, ConIndex, myPos + 1)
                        MyLogoPath = Relative_Pfad & "\" & ObjName
                    Else
                        MyLogo = "quickhelp.gif"
                        ' The logo fallback is the template path followed by
                        ' "skin_8\quickhelp.gif".
                        MyLogoPath = NewSkinFolder & "quickhelp.gif"
                    End If
                Else
                    MyLogo = "quickhelp.gif"
                    MyLogoPath = NewSkinFolder & "quickhelp.gif"
                End If

                ' Leftmenu anlegn
                MyTocClass = "dtree.js"
                ' Tree Green and Tree Silver set the same background, sizes and empty colours, so
                ' they differ only in their skin folder.
                MyBackground = "243, 243, 243"
                myFile = Cb_CrWeb_Start_Page.Text
                ConIndex = 1
                myPos = InStr(myFile, "|", CompareMethod.Text)
                If myPos > 0 Then
                    ' The text before the first bar becomes the start page. An entry of "p.htm|P"
                    ' gives "p.htm".
                    MyStartPage = Mid$(myFile, 1, myPos - 1)
                Else
                    MyStartPage = ""
                End If
                MyLogo_URL = Trim$(Tx_CrWeb_Logo_Link.Text)
                ' These are empty strings, not Nothing, as in the other tree branches.
                MyBorder = ""
                MyHighlight = ""
                MyMarginColor = ""
                ' These sizes match Green, Silver and Tree Silver.
                MyToc_Font_Folder_Size = "16"
                MyToc_Font_Page_Size = "14"
                MyToc_Font_Folder_Common = "15"
                MyToc_Font_Page_Common = "15"
                MyToc_Font_Folder_Size2 = "13"
                MyToc_Font_Page_Size2 = "16"
                ' This is the tree value again, "2" rather than the "1" of the leftmenu skins.
                MyUseBorder = "2"

            ' "Tree Black Gray" uses skin_9. Its background of 219, 189, 228 differs from the dark
            ' grey of the non-tree Black Gray, although the font sizes are the same.
            Case "Tree Black Gray"
                'Skin auswählen
                NewSkinFolder = ProjectWebDesignVorlagenPfad & "skin_9\"
                ' The numbered folder for this skin is skin_9.
                MySkinFolder = "skin_9"

                'Title angeben - addiert wird Current Page
                If Trim$(Tx_CrWeb_Titel.Text) <> "" Then
                    myTitle = Tx_CrWeb_Titel.Text
                Else
                    myTitle = Project_Name
                End If
                'Logo angeben
                MyDefaultLogo = "quickhelp.gif"
                ' The Tag split and the fallbacks are the same as in the first skin, reading
                ' defaults from skin_9.
                If Trim$(CStr(Pic_CrWeb_IconClose.Tag)) <> "" Then
                    myFile = CStr(Pic_CrWeb_IconClose.Tag)
                    ConIndex = 1
                    myPos = InStr(myFile, CStr(mySeparator), CompareMethod.Text)
                    If myPos > 0 Then
                        ObjName = Mid$(myFile, 1, myPos - 1)
                        MyClosedIconTitel = ObjName
                        ConIndex = myPos
                        ConIndex = ConIndex + 1
                        myPos = Len(myFile)
                        myPos = myPos - ConIndex
                        Relative_Pfad = Mid$(myFile, ConIndex, myPos + 1)
                        MyClosedIconPath = Relative_Pfad & "\" & ObjName
                    Else
                        MyClosedIconTitel = "bookclosed.gif"
                        ' The closed-book fallback here is the template path followed by
                        ' "skin_9\bookclosed.gif".
                        MyClosedIconPath = NewSkinFolder & "bookclosed.gif"
                    End If
                Else
                    MyClosedIconTitel = "bookclosed.gif"
                    MyClosedIconPath = NewSkinFolder & "bookclosed.gif"
                End If

                If Trim$(CStr(Pic_CrWeb_IconOpen.Tag)) <> "" Then
                    myFile = Pic_CrWeb_IconOpen.Tag
                    ConIndex = 1
                    myPos = InStr(myFile, CStr(mySeparator), CompareMethod.Text)
                    If myPos > 0 Then
                        ObjName = Mid$(myFile, 1, myPos - 1)
                        MyOpenIconTitel = ObjName
                        ConIndex = myPos
                        ConIndex = ConIndex + 1
                        myPos = Len(myFile)
                        myPos = myPos - ConIndex
                        Relative_Pfad = Mid$(myFile, ConIndex, myPos + 1)
                        MyOpenIconPath = Relative_Pfad & "\" & ObjName
                    Else
                        MyOpenIconTitel = "bookopen.gif"
                        ' The open-book fallback is the template path followed by
                        ' "skin_9\bookopen.gif".
                        MyOpenIconPath = NewSkinFolder & "bookopen.gif"
                    End If
                Else
                    MyOpenIconTitel = "bookopen.gif"
                    MyOpenIconPath = NewSkinFolder & "bookopen.gif"
                End If
                If Trim$(CStr(Pic_CrWeb_Icon.Tag)) <> "" Then
                    myFile = Pic_CrWeb_Icon.Tag
                    ConIndex = 1
                    myPos = InStr(myFile, CStr(mySeparator), CompareMethod.Text)
                    If myPos > 0 Then
                        ObjName = Mid$(myFile, 1, myPos - 1)
                        MyHandIcon = ObjName
                        ConIndex = myPos
                        ConIndex = ConIndex + 1
                        myPos = Len(myFile)
                        myPos = myPos - ConIndex
                        Relative_Pfad = Mid$(myFile, ConIndex, myPos + 1)
                        MyHandIconPath = Relative_Pfad & "\" & ObjName
                    Else
                        MyHandIcon = "Help.gif"
                        ' The page icon fallback is the template path followed by
                        ' "skin_9\Help.gif".
                        MyHandIconPath = NewSkinFolder & "Help.gif"
                    End If
                Else
                    MyHandIcon = "Help.gif"
                    MyHandIconPath = NewSkinFolder & "Help.gif"
                End If
                If Trim$(CStr(Pic_CrWeb_Logo.Tag)) <> "" Then
                    myFile = Pic_CrWeb_Logo.Tag
                    ConIndex = 1
                    myPos = InStr(myFile, CStr(mySeparator), CompareMethod.Text)
                    If myPos > 0 Then
                        ObjName = Mid$(myFile, 1, myPos - 1)
                        MyLogo = ObjName
                        ConIndex = myPos
                        ConIndex = ConIndex + 1
                        myPos = Len(myFile)
                        myPos = myPos - ConIndex
                        Relative_Pfad = Mid$(myFile, ConIndex, myPos + 1)
                        MyLogoPath = Relative_Pfad & "\" & ObjName
                    Else
                        MyLogo = "quickhelp.gif"
                        ' The logo fallback is the template path followed by
                        ' "skin_9\quickhelp.gif".
                        MyLogoPath = NewSkinFolder & "quickhelp.gif"
                    End If
                Else
                    MyLogo = "quickhelp.gif"
                    MyLogoPath = NewSkinFolder & "quickhelp.gif"
                End If

                ' Leftmenu anlegn
                MyTocClass = "dtree.js"
                ' This triple is set only in this branch. Its red, green and blue values differ,
                ' unlike the equal triples of the grey skins.
                MyBackground = "219, 189, 228"
                myFile = Cb_CrWeb_Start_Page.Text
                ConIndex = 1
                myPos = InStr(myFile, "|", CompareMethod.Text)
                If myPos > 0 Then
                    ' An entry whose bar comes first, such as "|Title", gives an empty start page
                    ' here as well.
                    MyStartPage = Mid$(myFile, 1, myPos - 1)
                Else
                    MyStartPage = ""
                End If
                MyLogo_URL = Trim$(Tx_CrWeb_Logo_Link.Text)
                MyBorder = ""
                MyHighlight = ""
                MyMarginColor = ""

                ' These six sizes are identical in Black Gray.
                MyToc_Font_Folder_Size = "18"
                MyToc_Font_Page_Size = "15"
                MyToc_Font_Folder_Common = "17"
                MyToc_Font_Page_Common = "15"
                MyToc_Font_Folder_Size2 = "18"
                MyToc_Font_Page_Size2 = "16"
                ' This branch shares its six sizes with Black Gray but passes "2" where Black Gray
                ' passes "1".
                MyUseBorder = "2"

            ' "Tree Gray Blue" uses skin_10 and dtree.js with the light grey background.
            Case "Tree Gray Blue"
                'Skin auswählen
                NewSkinFolder = ProjectWebDesignVorlagenPfad & "skin_10\"
                ' The numbered folder for this skin is skin_10, the first with two digits. Both
                ' folder values carry it.
                MySkinFolder = "skin_10"

                'Title angeben - addiert wird Current Page
                If Trim$(Tx_CrWeb_Titel.Text) <> "" Then
                    myTitle = Tx_CrWeb_Titel.Text
                Else
                    myTitle = Project_Name
                End If
                'Logo angeben
                MyDefaultLogo = "quickhelp.gif"
                ' The Tag split and the fallbacks are the same as in the first skin, reading
                ' defaults from skin_10.
                If Trim$(CStr(Pic_CrWeb_IconClose.Tag)) <> "" Then
                    myFile = CStr(Pic_CrWeb_IconClose.Tag)
                    ConIndex = 1
                    myPos = InStr(myFile, CStr(mySeparator), CompareMethod.Text)
                    If myPos > 0 Then
                        ObjName = Mid$(myFile, 1, myPos - 1)
                        MyClosedIconTitel = ObjName
                        ConIndex = myPos
                        ConIndex = ConIndex + 1
                        myPos = Len(myFile)
                        myPos = myPos - ConIndex
                        Relative_Pfad = Mid$(myFile, ConIndex, myPos + 1)
                        MyClosedIconPath = Relative_Pfad & "\" & ObjName
                    Else
                        MyClosedIconTitel = "bookclosed.gif"
                        ' The closed-book fallback here is the template path followed by
                        ' "skin_10\bookclosed.gif".
                        MyClosedIconPath = NewSkinFolder & "bookclosed.gif"
                    End If
                Else
                    MyClosedIconTitel = "bookclosed.gif"
                    MyClosedIconPath = NewSkinFolder & "bookclosed.gif"
                End If

                If Trim$(CStr(Pic_CrWeb_IconOpen.Tag)) <> "" Then
                    myFile = Pic_CrWeb_IconOpen.Tag
                    ConIndex = 1
                    myPos = InStr(myFile, CStr(mySeparator), CompareMethod.Text)
                    If myPos > 0 Then
                        ObjName = Mid$(myFile, 1, myPos - 1)
                        MyOpenIconTitel = ObjName
                        ConIndex = myPos
                        ConIndex = ConIndex + 1
                        myPos = Len(myFile)
                        myPos = myPos - ConIndex
                        Relative_Pfad = Mid$(myFile, ConIndex, myPos + 1)
                        MyOpenIconPath = Relative_Pfad & "\" & ObjName
                    Else
                        MyOpenIconTitel = "bookopen.gif"
                        ' The open-book fallback is the template path followed by
                        ' "skin_10\bookopen.gif".
                        MyOpenIconPath = NewSkinFolder & "bookopen.gif"
                    End If
                Else
                    MyOpenIconTitel = "bookopen.gif"
                    MyOpenIconPath = NewSkinFolder & "bookopen.gif"
                End If
                If Trim$(CStr(Pic_CrWeb_Icon.Tag)) <> "" Then
                    myFile = Pic_CrWeb_Icon.Tag
                    ConIndex = 1
                    myPos = InStr(myFile, CStr(mySeparator), CompareMethod.Text)
                    If myPos > 0 Then
                        ObjName = Mid$(myFile, 1, myPos - 1)
                        MyHandIcon = ObjName
                        ConIndex = myPos
                        ConIndex = ConIndex + 1
                        myPos = Len(myFile)
                        myPos = myPos - ConIndex
                        Relative_Pfad = Mid$(myFile, ConIndex, myPos + 1)
                        MyHandIconPath = Relative_Pfad & "\" & ObjName
                    Else
                        MyHandIcon = "Help.gif"
                        ' The page icon fallback is the template path followed by
                        ' "skin_10\Help.gif".
                        MyHandIconPath = NewSkinFolder & "Help.gif"
                    End If
                Else
                    MyHandIcon = "Help.gif"
                    MyHandIconPath = NewSkinFolder & "Help.gif"
                End If
                If Trim$(CStr(Pic_CrWeb_Logo.Tag)) <> "" Then
                    myFile = Pic_CrWeb_Logo.Tag
                    ConIndex = 1
                    myPos = InStr(myFile, CStr(mySeparator), CompareMethod.Text)
                    If myPos > 0 Then
                        ObjName = Mid$(myFile, 1, myPos - 1)
                        MyLogo = ObjName
                        ConIndex = myPos
                        ConIndex = ConIndex + 1
                        myPos = Len(myFile)
                        myPos = myPos - ConIndex
                        Relative_Pfad = Mid$(myFile, ConIndex, myPos + 1)
                        MyLogoPath = Relative_Pfad & "\" & ObjName
                    Else
                        MyLogo = "quickhelp.gif"
                        ' The logo fallback is the template path followed by
                        ' "skin_10\quickhelp.gif".
                        MyLogoPath = NewSkinFolder & "quickhelp.gif"
                    End If
                Else
                    MyLogo = "quickhelp.gif"
                    MyLogoPath = NewSkinFolder & "quickhelp.gif"
                End If

                ' Leftmenu anlegn
                MyTocClass = "dtree.js"
                ' This is the same background as Tree Yellow Blue, so the two tree skins produce
                ' the same values apart from the folder.
                MyBackground = "243, 243, 243"
                myFile = Cb_CrWeb_Start_Page.Text
                ConIndex = 1
                myPos = InStr(myFile, "|", CompareMethod.Text)
                If myPos > 0 Then
                    ' The start page is cut at the first bar, as in every branch.
                    MyStartPage = Mid$(myFile, 1, myPos - 1)
                Else
                    MyStartPage = ""
                End If
                MyLogo_URL = Trim$(Tx_CrWeb_Logo_Link.Text)
                MyBorder = ""
                MyHighlight = ""
                MyMarginColor = ""

                ' All six sizes are 16, as in Gray Blue, Tree White Blue and Tree Yellow Blue.
                MyToc_Font_Folder_Size = "16"
                MyToc_Font_Page_Size = "16"
                MyToc_Font_Folder_Common = "16"
                MyToc_Font_Page_Common = "16"
                MyToc_Font_Folder_Size2 = "16"
                MyToc_Font_Page_Size2 = "16"
                ' "2" again for MyUseBorder, the tree value.
                MyUseBorder = "2"

            ' "Tree Silver" uses skin_11 and dtree.js with the light grey background.
            Case "Tree Silver"
                'Skin auswählen
                NewSkinFolder = ProjectWebDesignVorlagenPfad & "skin_11\"
                ' The numbered folder for this skin is skin_11.
                MySkinFolder = "skin_11"

                'Title angeben - addiert wird Current Page
                If Trim$(Tx_CrWeb_Titel.Text) <> "" Then
                    myTitle = Tx_CrWeb_Titel.Text
                Else
                    myTitle = Project_Name
                End If
                'Logo angeben
                MyDefaultLogo = "quickhelp.gif"
                ' The Tag split and the fallbacks are the same as in the first skin, reading
                ' defaults from skin_11.
                If Trim$(CStr(Pic_CrWeb_IconClose.Tag)) <> "" Then
                    myFile = CStr(Pic_CrWeb_IconClose.Tag)
                    ConIndex = 1
                    myPos = InStr(myFile, CStr(mySeparator), CompareMethod.Text)
                    If myPos > 0 Then
                        ObjName = Mid$(myFile, 1, myPos - 1)
                        MyClosedIconTitel = ObjName
                        ConIndex = myPos
                        ConIndex = ConIndex + 1
                        myPos = Len(myFile)
                        myPos = myPos - ConIndex
                        Relative_Pfad = Mid$(myFile, ConIndex, myPos + 1)
                        MyClosedIconPath = Relative_Pfad & "\" & ObjName
                    Else
                        MyClosedIconTitel = "bookclosed.gif"
                        ' The closed-book fallback here is the template path followed by
                        ' "skin_11\bookclosed.gif".
                        MyClosedIconPath = NewSkinFolder & "bookclosed.gif"
                    End If
                Else
                    MyClosedIconTitel = "bookclosed.gif"
                    MyClosedIconPath = NewSkinFolder & "bookclosed.gif"
                End If

                If Trim$(CStr(Pic_CrWeb_IconOpen.Tag)) <> "" Then
                    myFile = Pic_CrWeb_IconOpen.Tag
                    ConIndex = 1
                    myPos = InStr(myFile, CStr(mySeparator), CompareMethod.Text)
                    If myPos > 0 Then
                        ObjName = Mid$(myFile, 1, myPos - 1)
                        MyOpenIconTitel = ObjName
                        ConIndex = myPos
                        ConIndex = ConIndex + 1
                        myPos = Len(myFile)
                        myPos = myPos - ConIndex
                        Relative_Pfad = Mid$(myFile, ConIndex, myPos + 1)
                        MyOpenIconPath = Relative_Pfad & "\" & ObjName
                    Else
                        MyOpenIconTitel = "bookopen.gif"
                        ' The open-book fallback is the template path followed by
                        ' "skin_11\bookopen.gif".
                        MyOpenIconPath = NewSkinFolder & "bookopen.gif"
                    End If
                Else
                    MyOpenIconTitel = "bookopen.gif"
                    MyOpenIconPath = NewSkinFolder & "bookopen.gif"
                End If
                If Trim$(CStr(Pic_CrWeb_Icon.Tag)) <> "" Then
                    myFile = Pic_CrWeb_Icon.Tag
                    ConIndex = 1
                    myPos = InStr(myFile, CStr(mySeparator), CompareMethod.Text)
                    If myPos > 0 Then
                        ObjName = Mid$(myFile, 1, myPos - 1)
                        MyHandIcon = ObjName
                        ConIndex = myPos
                        ConIndex = ConIndex + 1
                        myPos = Len(myFile)
                        myPos = myPos - ConIndex
                        Relative_Pfad = Mid$(myFile, ConIndex, myPos + 1)
                        MyHandIconPath = Relative_Pfad & "\" & ObjName
                    Else
                        MyHandIcon = "Help.gif"
                        ' The page icon fallback is the template path followed by
                        ' "skin_11\Help.gif".
                        MyHandIconPath = NewSkinFolder & "Help.gif"
                    End If
                Else
                    MyHandIcon = "Help.gif"
                    MyHandIconPath = NewSkinFolder & "Help.gif"
                End If
                If Trim$(CStr(Pic_CrWeb_Logo.Tag)) <> "" Then
                    myFile = Pic_CrWeb_Logo.Tag
                    ConIndex = 1
                    myPos = InStr(myFile, CStr(mySeparator), CompareMethod.Text)
                    If myPos > 0 Then
                        ObjName = Mid$(myFile, 1, myPos - 1)
                        MyLogo = ObjName
                        ConIndex = myPos
                        ConIndex = ConIndex + 1
                        myPos = Len(myFile)
                        myPos = myPos - ConIndex
                        Relative_Pfad = Mid$(myFile, ConIndex, myPos + 1)
                        MyLogoPath = Relative_Pfad & "\" & ObjName
                    Else
                        MyLogo = "quickhelp.gif"
                        ' The logo fallback is the template path followed by
                        ' "skin_11\quickhelp.gif".
                        MyLogoPath = NewSkinFolder & "quickhelp.gif"
                    End If
                Else
                    MyLogo = "quickhelp.gif"
                    MyLogoPath = NewSkinFolder & "quickhelp.gif"
                End If

                ' Leftmenu anlegn
                MyTocClass = "dtree.js"
                ' This is the shared grey background once more. With the sizes below, it makes
                ' this branch match Tree Green apart from the folder.
                MyBackground = "243, 243, 243"
                myFile = Cb_CrWeb_Start_Page.Text
                ConIndex = 1
                myPos = InStr(myFile, "|", CompareMethod.Text)
                If myPos > 0 Then
                    ' The start page is the text before the first bar. For "s.htm|S" it is
                    ' "s.htm".
                    MyStartPage = Mid$(myFile, 1, myPos - 1)
                Else
                    MyStartPage = ""
                End If
                MyLogo_URL = Trim$(Tx_CrWeb_Logo_Link.Text)
                MyBorder = ""
                MyHighlight = ""
                MyMarginColor = ""

                ' These sizes match Green, Silver and Tree Green.
                MyToc_Font_Folder_Size = "16"
                MyToc_Font_Page_Size = "14"
                MyToc_Font_Folder_Common = "15"
                MyToc_Font_Page_Common = "15"
                MyToc_Font_Folder_Size2 = "13"
                MyToc_Font_Page_Size2 = "16"
                ' The tree value "2" for MyUseBorder.
                MyUseBorder = "2"
            ' "Tree Steel Blue" uses skin_12 with a background of 150, 166, 191. Its font sizes
            ' appear in no other skin.
            Case "Tree Steel Blue"
                'Skin auswählen
                NewSkinFolder = ProjectWebDesignVorlagenPfad & "skin_12\"
                ' The numbered folder for this skin is skin_12.
                MySkinFolder = "skin_12"

                'Title angeben - addiert wird Current Page
                If Trim$(Tx_CrWeb_Titel.Text) <> "" Then
                    myTitle = Tx_CrWeb_Titel.Text
                Else
                    myTitle = Project_Name
                End If
                'Logo angeben
                MyDefaultLogo = "quickhelp.gif"
                ' The Tag split and the fallbacks are the same as in the first skin, reading
                ' defaults from skin_12.
                If Trim$(CStr(Pic_CrWeb_IconClose.Tag)) <> "" Then
                    myFile = CStr(Pic_CrWeb_IconClose.Tag)
                    ConIndex = 1
                    myPos = InStr(myFile, CStr(mySeparator), CompareMethod.Text)
                    If myPos > 0 Then
                        ObjName = Mid$(myFile, 1, myPos - 1)
                        MyClosedIconTitel = ObjName
                        ConIndex = myPos
                        ConIndex = ConIndex + 1
                        myPos = Len(myFile)
                        myPos = myPos - ConIndex
                        Relative_Pfad = Mid$(myFile, ConIndex, myPos + 1)
                        MyClosedIconPath = Relative_Pfad & "\" & ObjName
                    Else
                        MyClosedIconTitel = "bookclosed.gif"
                        ' The closed-book fallback here is the template path followed by
                        ' "skin_12\bookclosed.gif".
                        MyClosedIconPath = NewSkinFolder & "bookclosed.gif"
                    End If
                Else
                    MyClosedIconTitel = "bookclosed.gif"
                    MyClosedIconPath = NewSkinFolder & "bookclosed.gif"
                End If

                If Trim$(CStr(Pic_CrWeb_IconOpen.Tag)) <> "" Then
                    myFile = Pic_CrWeb_IconOpen.Tag
                    ConIndex = 1
                    myPos = InStr(myFile, CStr(mySeparator), CompareMethod.Text)
                    If myPos > 0 Then
                        ObjName = Mid$(myFile, 1, myPos - 1)
                        MyOpenIconTitel = ObjName
                        ConIndex = myPos
                        ConIndex = ConIndex + 1
                        myPos = Len(myFile)
                        myPos = myPos - ConIndex
                        Relative_Pfad = Mid$(myFile, ConIndex, myPos + 1)
                        MyOpenIconPath = Relative_Pfad & "\" & ObjName
                    Else
                        MyOpenIconTitel = "bookopen.gif"
                        ' The open-book fallback is the template path followed by
                        ' "skin_12\bookopen.gif".
                        MyOpenIconPath = NewSkinFolder & "bookopen.gif"
                    End If
                Else
                    MyOpenIconTitel = "bookopen.gif"
                    MyOpenIconPath = NewSkinFolder & "bookopen.gif"
                End If
                If Trim$(CStr(Pic_CrWeb_Icon.Tag)) <> "" Then
                    myFile = Pic_CrWeb_Icon.Tag
                    ConIndex = 1
                    myPos = InStr(myFile, CStr(mySeparator), CompareMethod.Text)
                    If myPos > 0 Then
                        ObjName = Mid$(myFile, 1, myPos - 1)
                        MyHandIcon = ObjName
                        ConIndex = myPos
                        ConIndex = ConIndex + 1
                        myPos = Len(myFile)
                        myPos = myPos - ConIndex
                        Relative_Pfad = Mid$(myFile, ConIndex, myPos + 1)
                        MyHandIconPath = Relative_Pfad & "\" & ObjName
                    Else
                        MyHandIcon = "Help.gif"
                        ' The page icon fallback is the template path followed by
                        ' "skin_12\Help.gif".
                        MyHandIconPath = NewSkinFolder & "Help.gif"
                    End If
                Else
                    MyHandIcon = "Help.gif"
                    MyHandIconPath = NewSkinFolder & "Help.gif"
                End If
                If Trim$(CStr(Pic_CrWeb_Logo.Tag)) <> "" Then
                    myFile = Pic_CrWeb_Logo.Tag
                    ConIndex = 1
                    myPos = InStr(myFile, CStr(mySeparator), CompareMethod.Text)
                    If myPos > 0 Then
                        ObjName = Mid$(myFile, 1, myPos - 1)
                        MyLogo = ObjName
                        ConIndex = myPos
                        ConIndex = ConIndex + 1
                        myPos = Len(myFile)
                        myPos = myPos - ConIndex
                        Relative_Pfad = Mid$(myFile, ConIndex, myPos + 1)
                        MyLogoPath = Relative_Pfad & "\" & ObjName
                    Else
                        MyLogo = "quickhelp.gif"
                        ' The logo fallback is the template path followed by
                        ' "skin_12\quickhelp.gif".
                        MyLogoPath = NewSkinFolder & "quickhelp.gif"
                    End If
                Else
                    MyLogo = "quickhelp.gif"
                    MyLogoPath = NewSkinFolder & "quickhelp.gif"
                End If

                ' Leftmenu anlegn
                MyTocClass = "dtree.js"
                ' This triple is set only in this branch.
                MyBackground = "150, 166, 191"
                myFile = Cb_CrWeb_Start_Page.Text
                ConIndex = 1
                myPos = InStr(myFile, "|", CompareMethod.Text)
                If myPos > 0 Then
                    ' The first-bar split gives the start page. For "t.htm|T" it is "t.htm".
                    MyStartPage = Mid$(myFile, 1, myPos - 1)
                Else
                    MyStartPage = ""
                End If
                MyLogo_URL = Trim$(Tx_CrWeb_Logo_Link.Text)
                MyBorder = ""
                MyHighlight = ""
                MyMarginColor = ""

                ' The folder size of 16 is larger than the page size of 15, and both second sizes
                ' are 16.
                MyToc_Font_Folder_Size = "16"
                ' The page size of 15 equals both common sizes, so only the folder size of 16 and
                ' the two second sizes stand above 15.
                MyToc_Font_Page_Size = "15"
                MyToc_Font_Folder_Common = "15"
                MyToc_Font_Page_Common = "15"
                MyToc_Font_Folder_Size2 = "16"
                MyToc_Font_Page_Size2 = "16"
                ' The tree value "2" for MyUseBorder.
                MyUseBorder = "2"

            ' "Tree Titan" uses skin_13 with a background of 228, 228, 228. It has the smallest
            ' font sizes of all thirteen skins.
            Case "Tree Titan"
                'Skin auswählen
                NewSkinFolder = ProjectWebDesignVorlagenPfad & "skin_13\"
                ' The numbered folder for this skin is skin_13, the highest number in use.
                MySkinFolder = "skin_13"

                'Title angeben - addiert wird Current Page
                If Trim$(Tx_CrWeb_Titel.Text) <> "" Then
                    myTitle = Tx_CrWeb_Titel.Text
                Else
                    myTitle = Project_Name
                End If
                'Logo angeben
                MyDefaultLogo = "quickhelp.gif"
                ' The Tag split and the fallbacks are the same as in the first skin, reading
                ' defaults from skin_13.
                If Trim$(CStr(Pic_CrWeb_IconClose.Tag)) <> "" Then
                    myFile = CStr(Pic_CrWeb_IconClose.Tag)
                    ConIndex = 1
                    myPos = InStr(myFile, CStr(mySeparator), CompareMethod.Text)
                    If myPos > 0 Then
                        ObjName = Mid$(myFile, 1, myPos - 1)
                        MyClosedIconTitel = ObjName
                        ConIndex = myPos
                        ConIndex = ConIndex + 1
                        myPos = Len(myFile)
                        myPos = myPos - ConIndex
                        Relative_Pfad = Mid$(myFile, ConIndex, myPos + 1)
                        MyClosedIconPath = Relative_Pfad & "\" & ObjName
                    Else
                        MyClosedIconTitel = "bookclosed.gif"
                        ' The closed-book fallback here is the template path followed by
                        ' "skin_13\bookclosed.gif".
                        MyClosedIconPath = NewSkinFolder & "bookclosed.gif"
                    End If
                Else
                    MyClosedIconTitel = "bookclosed.gif"
                    MyClosedIconPath = NewSkinFolder & "bookclosed.gif"
                End If

                If Trim$(CStr(Pic_CrWeb_IconOpen.Tag)) <> "" Then
                    myFile = Pic_CrWeb_IconOpen.Tag
                    ConIndex = 1
                    myPos = InStr(myFile, CStr(mySeparator), CompareMethod.Text)
                    If myPos > 0 Then
                        ObjName = Mid$(myFile, 1, myPos - 1)
                        MyOpenIconTitel = ObjName
                        ConIndex = myPos
                        ConIndex = ConIndex + 1
                        myPos = Len(myFile)
                        myPos = myPos - ConIndex
                        Relative_Pfad = Mid$(myFile, ConIndex, myPos + 1)
                        MyOpenIconPath = Relative_Pfad & "\" & ObjName
                    Else
                        MyOpenIconTitel = "bookopen.gif"
                        ' The open-book fallback is the template path followed by
                        ' "skin_13\bookopen.gif".
                        MyOpenIconPath = NewSkinFolder & "bookopen.gif"
                    End If
                Else
                    MyOpenIconTitel = "bookopen.gif"
                    MyOpenIconPath = NewSkinFolder & "bookopen.gif"
                End If
                If Trim$(CStr(Pic_CrWeb_Icon.Tag)) <> "" Then
                    myFile = Pic_CrWeb_Icon.Tag
                    ConIndex = 1
                    myPos = InStr(myFile, CStr(mySeparator), CompareMethod.Text)
                    If myPos > 0 Then
                        ObjName = Mid$(myFile, 1, myPos - 1)
                        MyHandIcon = ObjName
                        ConIndex = myPos
                        ConIndex = ConIndex + 1
                        myPos = Len(myFile)
                        myPos = myPos - ConIndex
                        Relative_Pfad = Mid$(myFile, ConIndex, myPos + 1)
                        MyHandIconPath = Relative_Pfad & "\" & ObjName
                    Else
                        MyHandIcon = "Help.gif"
                        ' The page icon fallback is the template path followed by
                        ' "skin_13\Help.gif".
                        MyHandIconPath = NewSkinFolder & "Help.gif"
                    End If
                Else
                    MyHandIcon = "Help.gif"
                    MyHandIconPath = NewSkinFolder & "Help.gif"
                End If
                If Trim$(CStr(Pic_CrWeb_Logo.Tag)) <> "" Then
                    myFile = Pic_CrWeb_Logo.Tag
                    ConIndex = 1
                    myPos = InStr(myFile, CStr(mySeparator), CompareMethod.Text)
                    If myPos > 0 Then
                        ObjName = Mid$(myFile, 1, myPos - 1)
                        MyLogo = ObjName
                        ConIndex = myPos
                        ConIndex = ConIndex + 1
                        myPos = Len(myFile)
                        myPos = myPos - ConIndex
                        Relative_Pfad = Mid$(myFile, ConIndex, myPos + 1)
                        MyLogoPath = Relative_Pfad & "\" & ObjName
                    Else
                        MyLogo = "quickhelp.gif"
                        ' The logo fallback is the template path followed by
                        ' "skin_13\quickhelp.gif".
                        MyLogoPath = NewSkinFolder & "quickhelp.gif"
                    End If
                Else
                    MyLogo = "quickhelp.gif"
                    MyLogoPath = NewSkinFolder & "quickhelp.gif"
                End If

                ' Leftmenu anlegn
                MyTocClass = "dtree.js"
                ' This triple is set only in this branch, with equal red, green and blue values
                ' like 243, 243, 243 and 52, 52, 52.
                MyBackground = "228, 228, 228"
                myFile = Cb_CrWeb_Start_Page.Text
                ConIndex = 1
                myPos = InStr(myFile, "|", CompareMethod.Text)
                If myPos > 0 Then
                    ' The start page is cut at the first bar here as well. An entry without a bar
                    ' leaves it empty.
                    MyStartPage = Mid$(myFile, 1, myPos - 1)
                Else
                    MyStartPage = ""
                End If

                MyLogo_URL = Trim$(Tx_CrWeb_Logo_Link.Text)
                MyBorder = ""
                MyHighlight = ""
                MyMarginColor = ""

                ' The folder sizes of 14 and 12 stay above the page size of 11 in every pair.
                MyToc_Font_Folder_Size = "14"
                ' All three page sizes are 11 in this skin, so the page entries of the menu use
                ' one size throughout.
                MyToc_Font_Page_Size = "11"
                MyToc_Font_Folder_Common = "14"
                MyToc_Font_Page_Common = "11"
                MyToc_Font_Folder_Size2 = "12"
                MyToc_Font_Page_Size2 = "11"
                ' This is the last branch. Text that matches no Case name falls past it with
                ' nothing set.
                MyUseBorder = "2"
        End Select
        ' The argument order must match CreateWebHelp exactly, since every value is a plain string
        ' and a swap would not be caught. The status label is passed along as the last argument.
        If CreateWebHelp(MySkinFolder, myTitle, MyDefaultLogo, MyClosedIconTitel, MyClosedIconPath, MyOpenIconTitel, MyOpenIconPath, MyHandIcon, MyHandIconPath, MyLogoPath, MyLogo, MyTocClass, MyBackground, MyStartPage, MyLogo_URL, MyBorder, MyHighlight, MyMarginColor, MyToc_Font_Page_Size, MyToc_Font_Folder_Size, MyToc_Font_Page_Common, MyToc_Font_Folder_Common, MyToc_Font_Page_Size2, MyToc_Font_Folder_Size2, MyUseBorder, Lbl_CrWeb_Status) = True Then
            ' The view button is enabled only after a build that returns True. A failed build
            ' leaves it as it was.
            Btn_CrWeb_View.Enabled = True
            ' The success message from resource 9836 is shown after the view button has been
            ' enabled.
            Call XpMsgInfo(ResString("9836", Select_Language), "")
        Else
            ' The failure message from resource 9809 is the same one the error handler shows. A
            ' build that returns False and a runtime error therefore give the user the same text.
            Call XpMsgInfo(ResString("9809", Select_Language), "")
            ' On failure focus returns to the title field, and the click ends without touching the
            ' view button.
            Call Tx_CrWeb_Titel.Focus()
            ' This Return, like the Exit Sub below, leaves before the error label, so the handler
            ' runs only after a real error.
            Return
        End If

        ' Stops a normal run before it reaches the error label.
        Exit Sub
' Reached only by the jump set up with On Error GoTo, from any statement after it. That includes
' an error raised inside SideCheck, CreateWebHelp or XpMsgInfo that is not handled there.
ErrorHandler:
        ' After this message the method ends. The error is not raised again, and no field receives
        ' focus.
        Call XpMsgInfo(ResString("9809", Select_Language), "")
    End Sub

End Class
