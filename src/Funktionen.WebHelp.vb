' Builds a frame-based HTML web help from the project's table-of-contents structure file.
' CreateWebHelp creates the output folders and copies the logo and item pictures. It copies one
' skin's asset set: CopyWebskin_1 for the menu style (cSkinMenuSys 1) or CopyWebskin_2 for the
' tree style (2). It then writes index.html, top.html and leftmenu.html through writer helpers and
' walks the structure file line by line to emit one navigation entry per line. CountHItem sizes
' the style 1 menu, and CopyWebHelpFile copies every page the structure file references into the
' output side folder. All of them share module-level path variables, which must be set before the
' first call.
Option Strict Off
Option Explicit On
Imports System.Text
Imports System.IO
Imports Microsoft.Win32
Imports Microsoft.Win32.Registry
Imports System.Reflection.Assembly
Partial Module Funktionen

    ''' <summary>
    ''' Returns True only when every stage has succeeded, and reports progress and errors through
    ''' cLbl.Text. The first stage that returns False stops the build with a resource or German
    ''' status message. If the structure file is missing, it returns False at once and the label
    ''' stays empty. Earlier stages are not undone, so a failed run can leave a partly written help
    ''' folder behind.
    ''' </summary>
    Public Function CreateWebHelp(ByVal cWebSkin As String, ByVal cProjectName As String, ByVal cQuickLogo As String, ByVal cPicItem As String, ByVal cPicItemPfad As String, ByVal cPicSubItem As String, ByVal cPicSubItemPfad As String, ByVal cPicLogo_1 As String, ByVal cPicLogo_1_Pfad As String, ByVal cPicLogo_2_Pfad As String, ByVal cPicLogo_2 As String, ByVal cJavaFile As String, ByVal cBackGroundColor As String, ByVal cHomeFile As String, ByVal cLogoLink As String, ByVal cBgColor As String, ByVal cColor_Menu_1 As String, ByVal cColor_Menu_2 As String, ByVal cPicItemH As String, ByVal cPicItemW As String, ByVal cPicSubItemH As String, ByVal cPicSubItemW As String, ByVal cPicPageH As String, ByVal cPicPageW As String, ByVal cSkinMenuSys As Integer, ByVal cLbl As Label) As Boolean
        ' Entry kind of the current line: 1 for a top-level entry (ID above 0, level 0) and 2 for
        ' a sub entry (ID above 0, level above 0). It is only read when QIT_ID is above 0, and in
        ' that case it has just been set.
        Dim HasSRTyp As Integer
        ' Any runtime exception jumps to Err, which closes the reader if one exists and returns
        ' False. The label keeps whatever progress text it last showed.
        On Error GoTo Err
        Dim Index As String
        Dim PItem As Integer
        ' Tracks the previous entry: 0 before any entry, 1 after a top-level entry and 2 after a
        ' sub entry. Style 1 uses it to decide whether an open submenu must be closed with
        ' EndMasterMenu before the next top-level item and again after the last line.
        Dim HasPage_Flag As Integer
        Dim Page As String
        ' In style 1, HasItem_Counter is the running count of top-level items (1, 2, 3 …) and
        ' serves as the menu id. In style 2, it holds the line number of the most recent top-level
        ' entry, so that the following sub entries can name it as their parent node.
        Dim HasPage_Counter, HasItem_Counter, PId As Integer
        Dim m_index, m_top, m_Menu_1 As String
        ' The 1-based number of the structure line being processed. The tree style uses it as the
        ' node id.
        Dim n_index As Integer
        Dim FrameRows As String
        Dim cTrenner As String
        Dim cWebPicItem, cWebPicSubItem, cWebPicLogo_1, cWebPicLogo_2 As String
        Dim InhaltStream As FileStream
        Dim InhaltReader As StreamReader
        Dim ZeilenElement As String
        Dim QIT_ID As Integer
        Dim QIT_Level As Integer
        CreateWebHelp = False
        cLbl.Text = ""

        ' Everything below needs the structure file. Without it, control skips to the final False
        ' return.
        If File.Exists(ProjectInhaltStructur) Then
            ' Pictures are copied into the output pic folder under their bare file names. The HTML
            ' writers are later given only those bare names (cPicItem, cPicLogo_1 …), so the names
            ' must match.
            cWebPicItem = InstallPfadWebHelpPic & "\" & cPicItem
            cWebPicSubItem = InstallPfadWebHelpPic & "\" & cPicSubItem
            cWebPicLogo_1 = InstallPfadWebHelpPic & "\" & cPicLogo_1
            cWebPicLogo_2 = InstallPfadWebHelpPic & "\" & cPicLogo_2

            m_index = InstallPfadWebHelp & "\" & "index.html"
            m_top = InstallPfadWebHelp & "\" & "top.html"
            m_Menu_1 = InstallPfadWebHelp & "\" & "leftmenu.html"

            cLbl.Text = ResString("9818", Select_Language)

            ' All folders are created before any copy or write, because File.Copy and the writers
            ' fail on a missing target folder. Directory.CreateDirectory also creates any missing
            ' parent folders.
            If Not Directory.Exists(ProjectWebDesignVorlagenPfad) Then
                Directory.CreateDirectory(ProjectWebDesignVorlagenPfad)
            End If
            If Not Directory.Exists(ProjecteCreateInstallPfad) Then
                Directory.CreateDirectory(ProjecteCreateInstallPfad)
            End If

            If Not Directory.Exists(InstallPfadWebHelp) Then
                Directory.CreateDirectory(InstallPfadWebHelp)
            End If

            If Not Directory.Exists(InstallPfadWebHelpPic) Then
                Directory.CreateDirectory(InstallPfadWebHelpPic)
            End If

            If Not Directory.Exists(InstallPfadWebHelpSide) Then
                Directory.CreateDirectory(InstallPfadWebHelpSide)
            End If

            If Not Directory.Exists(cWebHtmlPicTo) Then
                Directory.CreateDirectory(cWebHtmlPicTo)
            End If

            ' Each of the four source pictures must exist. A missing one stops the build with
            ' message 9820 before any HTML is written. Copies overwrite existing files, so a
            ' rebuild replaces the previous output.
            cLbl.Text = ResString("9819", Select_Language)
            ' copy all web material into the projekt pfad
            'copy pic
            If File.Exists(cPicItemPfad) Then
                File.Copy(cPicItemPfad, cWebPicItem, True)
            Else
                cLbl.Text = ResString("9820", Select_Language)
                CreateWebHelp = False
                Exit Function
            End If

            If File.Exists(cPicSubItemPfad) Then
                File.Copy(cPicSubItemPfad, cWebPicSubItem, True)
            Else
                cLbl.Text = ResString("9820", Select_Language)
                CreateWebHelp = False
                Exit Function
            End If

            If File.Exists(cPicLogo_1_Pfad) Then
                File.Copy(cPicLogo_1_Pfad, cWebPicLogo_1, True)
            Else
                cLbl.Text = ResString("9820", Select_Language)
                CreateWebHelp = False
                Exit Function
            End If

            If File.Exists(cPicLogo_2_Pfad) Then
                File.Copy(cPicLogo_2_Pfad, cWebPicLogo_2, True)
            Else
                cLbl.Text = ResString("9820", Select_Language)
                CreateWebHelp = False
                Exit Function
            End If

            ' Copies every file from the HTML picture source folder to its target, with a trailing
            ' separator added to both paths. On failure the function returns False without
            ' changing the label.
            If CopyAllFiles(cWebHtmlPicFrom & "\", cWebHtmlPicTo & "\", "*.*") = False Then
                CreateWebHelp = False
                Exit Function
            End If

            ' This separator character marks where the entry title begins in each structure line.
            cTrenner = Chr(149)
            HasItem_Counter = 0
            HasPage_Flag = 0
            n_index = 0

            ' The structure file is opened here but is only read after the frame headers and the
            ' menu start have been written.
            InhaltStream = New FileStream(ProjectInhaltStructur, FileMode.Open, FileAccess.Read)
            ' Encoding.Default is the system ANSI code page, so the structure file must be written
            ' in that same encoding for titles and the separator to match.
            InhaltReader = New StreamReader(InhaltStream, System.Text.Encoding.Default)
            QIT_ID = 0
            QIT_Level = 0

            cLbl.Text = ResString("9821", Select_Language)
            ' index.html is produced in two steps: a header with leftmenu.css and the JavaScript
            ' file, then the frameset that points at the home file. The header must come first.
            If HeaderFrame(m_index, "leftmenu.css", cProjectName, "", cJavaFile, "") = False Then
                CreateWebHelp = False
                cLbl.Text = ResString("9822", Select_Language)
                Exit Function
            End If

            If FrameSet(m_index, cHomeFile) = False Then
                CreateWebHelp = False
                cLbl.Text = ResString("9822", Select_Language)
                Exit Function
            End If

            ' top.html gets the topFrame name and background.gif. That picture reaches the pic
            ' folder only later, when CopyWebskin_1 or CopyWebskin_2 runs.
            If HeaderFrame(m_top, "leftmenu.css", cProjectName, "topFrame", cJavaFile, "background.gif") = False Then
                CreateWebHelp = False
                cLbl.Text = ResString("9822", Select_Language)
                Exit Function
            End If


            If BodyRow("0", "0", "0", "0", cBackGroundColor, m_top) = False Then
                CreateWebHelp = False
                cLbl.Text = ResString("9822", Select_Language)
                Exit Function
            End If

            If FrameTopSide(m_top, cPicLogo_1, cQuickLogo, cProjectName) = False Then
                CreateWebHelp = False
                cLbl.Text = ResString("9822", Select_Language)
                Exit Function
            End If

            If HeaderFrame(m_Menu_1, "leftmenu.css", cProjectName, "leftFrame", cJavaFile, "") = False Then
                CreateWebHelp = False
                cLbl.Text = ResString("9822", Select_Language)
                Exit Function
            End If

            ' The tree style passes "5" as the fourth BodyRow argument for the left menu; every
            ' other style passes "0".
            If cSkinMenuSys = 2 Then
                FrameRows = "5"
            Else
                FrameRows = "0"
            End If

            If BodyRow("0", "0", "0", FrameRows, cBackGroundColor, m_Menu_1) = False Then
                CreateWebHelp = False
                cLbl.Text = ResString("9822", Select_Language)
                Exit Function
            End If

            ' MenuLogo is called here, before the entries, and again after the menu is closed, so
            ' the left menu gets the logo block at both ends.
            If MenuLogo(m_Menu_1, cPicLogo_2, cLogoLink) = False Then
                CreateWebHelp = False
                cLbl.Text = ResString("9822", Select_Language)
                Exit Function
            End If
            ' if  the left peace is ready then we need to build
            ' the start and end of the menu 
            Select Case cSkinMenuSys
                ' Style 1 needs a size up front: CountHItem returns 25 per top-level line. A
                ' result of 0 means no top-level lines (or a read error), and the build aborts.
                ' The value is handed to BeginMaster as a string.
                Case 1
                    HasPage_Counter = CountHItem(ProjectInhaltStructur)
                    If HasPage_Counter = 0 Then
                        CreateWebHelp = False
                        cLbl.Text = ResString("9822", Select_Language)
                        Exit Function
                    End If
                    If CopyWebskin_1(cWebSkin) = False Then
                        CreateWebHelp = False
                        cLbl.Text = ResString("9823", Select_Language)
                        Exit Function
                    End If
                    If BeginMaster(m_Menu_1, CStr(HasPage_Counter), cBgColor) = False Then
                        CreateWebHelp = False
                        cLbl.Text = ResString("9823", Select_Language)
                        Exit Function
                    End If
                ' Style 2 needs no count; the tree is opened with the project name. For any other
                ' cSkinMenuSys value, no skin is copied and no entries are written, but the frame
                ' files are still finished.
                Case 2
                    If CopyWebskin_2(cWebSkin) = False Then
                        CreateWebHelp = False
                        cLbl.Text = ResString("9823", Select_Language)
                        Exit Function
                    End If
                    If BeginTree(m_Menu_1, cProjectName) = False Then
                        CreateWebHelp = False
                        cLbl.Text = ResString("9823", Select_Language)
                        Exit Function
                    End If
            End Select

            cLbl.Text = "Navigation Einträge werden erstellt..."
            ' Reading starts at byte 0. Nothing has been read through the reader yet, so its
            ' buffer is still empty and the seek needs no buffer discard.
            InhaltReader.BaseStream.Seek(0, SeekOrigin.Begin)

            Do While InhaltReader.Peek() > -1
                n_index = n_index + 1
                ZeilenElement = InhaltReader.ReadLine()
                ' Each line is fixed-width: characters 1–2 hold the ID, 4–5 the level, 7–9 the
                ' page number, and the title follows the separator. For example, "01 00 012", then
                ' the separator, then "Intro" gives ID 1, level 0, page 12 and title "Intro". A
                ' blank line or a non-numeric field makes CInt throw, which ends the build through
                ' Err.
                QIT_ID = CInt(Mid(ZeilenElement, 1, 2))
                QIT_Level = CInt(Mid(ZeilenElement, 4, 2))
                Dim PId_H As String = Mid(ZeilenElement, 7, 3)
                PId = CInt(PId_H)
                ' Lines with ID 0 keep HasSRTyp unchanged and are skipped entirely by the check
                ' further down.
                If QIT_ID > 0 Then
                    HasSRTyp = 1
                    If QIT_Level > 0 Then
                        HasSRTyp = 2
                    End If
                End If
                ' InStr returns the 1-based position of the separator, and adding one starts the
                ' title right after it. If the separator is missing, InStr gives 0, PItem becomes
                ' 1 and the whole line is used as the title.
                PItem = InStr(ZeilenElement, cTrenner, CompareMethod.Text)
                PItem = PItem + 1
                Index = Mid(ZeilenElement, PItem)

                ' The page number loses its leading zeros ("012" becomes "side/12.html"). This
                ' matches the file names that CopyWebHelpFile produces with Val. A page number of
                ' 0 means the entry has no page and Page stays empty.
                If PId > 0 Then
                    PId_H = CStr(PId)
                    Page = "side/" & Trim(PId_H) & ".html"
                Else
                    PId_H = ""
                    Page = ""
                End If
                If QIT_ID > 0 Then
                    Select Case HasSRTyp
                        Case 1
                            HasItem_Counter = HasItem_Counter + 1
                            Select Case cSkinMenuSys
                                Case 1
                                    ' A new top-level item closes the previous submenu only if the
                                    ' last entry was a sub item (flag 2).
                                    If HasPage_Flag = 2 Then
                                        If EndMasterMenu(m_Menu_1) = False Then
                                            CreateWebHelp = False
                                            cLbl.Text = "WebHelp Navigationseinträge können nicht erstellt werden!"
                                            InhaltReader.Close()
                                            Exit Function
                                        End If
                                    End If

                                    ' The menu id is the sequential top-level count, passed
                                    ' together with the item picture, the title and the picture's
                                    ' height and width. BeginSubMenu then opens that item's
                                    ' submenu under the same id.
                                    If BeginMenu(m_Menu_1, CStr(HasItem_Counter), cPicItem, Index, cPicItemH, cPicItemW) = False Then
                                        CreateWebHelp = False
                                        cLbl.Text = "WebHelp Navigationseinträge können nicht erstellt werden!"
                                        InhaltReader.Close()
                                        Exit Function
                                    End If

                                    If BeginSubMenu(m_Menu_1, CStr(HasItem_Counter)) = False Then
                                        CreateWebHelp = False
                                        cLbl.Text = "WebHelp Navigationseinträge können nicht erstellt werden!"
                                        InhaltReader.Close()
                                        Exit Function
                                    End If
                                Case 2
                                    ' The node id of a top-level tree entry is its line number,
                                    ' stored so that later sub entries can refer to it. A
                                    ' top-level entry with a page becomes a page node with
                                    ' page.gif. One without a page becomes a folder node drawn
                                    ' with the item and sub-item pictures.
                                    HasItem_Counter = n_index
                                    If Page <> "" Then
                                        If TreeItemPage(m_Menu_1, CStr(n_index), Index, Index, Page, "page.gif") = False Then
                                            CreateWebHelp = False
                                            cLbl.Text = "WebHelp Navigationseinträge können nicht erstellt werden!"
                                            InhaltReader.Close()
                                            Exit Function
                                        End If
                                    Else
                                        If TreeItem(m_Menu_1, CStr(n_index), Index, Index, cPicItem, cPicSubItem) = False Then

                                            cLbl.Text = "WebHelp Navigationseinträge können nicht erstellt werden!"
                                            CreateWebHelp = False
                                            InhaltReader.Close()
                                            Exit Function
                                        End If
                                    End If
                            End Select

                            HasPage_Flag = 1
                        Case 2
                            Select Case cSkinMenuSys
                                Case 1
                                    ' A style 1 sub item gets its picture and size, the title, the
                                    ' page link (empty when the page number is 0) and the two menu
                                    ' colours.
                                    If SubMenuItem(m_Menu_1, cPicSubItem, Index, Page, cColor_Menu_1, cColor_Menu_2, cPicSubItemH, cPicSubItemW) = False Then
                                        CreateWebHelp = False
                                        cLbl.Text = "WebHelp Navigationseinträge können nicht erstellt werden!"
                                        InhaltReader.Close()
                                        Exit Function
                                    End If
                                Case 2
                                    If TreeSubItem(m_Menu_1, CStr(n_index), CStr(HasItem_Counter), Index, Index, Page, "page.gif") = False Then
                                        cLbl.Text = "WebHelp Navigationseinträge können nicht erstellt werden!"
                                        CreateWebHelp = False
                                        InhaltReader.Close()
                                        Exit Function
                                    End If
                            End Select

                            HasPage_Flag = 2
                    End Select
                End If
            Loop

            ' The reader is no longer needed; the closing markup and the page copy below work
            ' without it.
            InhaltReader.Close()
            Select Case cSkinMenuSys
                Case 1
                    ' After the last line, a submenu left open by a trailing sub item is closed
                    ' first, and then the menu block is ended.
                    If HasPage_Flag = 2 Then
                        If EndMasterMenu(m_Menu_1) = False Then
                            cLbl.Text = "WebHelp Frame Seiten können nicht erstellt werden!"
                            CreateWebHelp = False
                            Exit Function
                        End If
                    End If

                    If EndMenuDiv(m_Menu_1) = False Then
                        cLbl.Text = "WebHelp Frame Seiten können nicht erstellt werden!"
                        CreateWebHelp = False
                        Exit Function
                    End If
                Case 2
                    ' The tree style only needs the tree closed.
                    If EndTree(m_Menu_1) = False Then
                        cLbl.Text = "WebHelp Frame Seiten können nicht erstellt werden!"
                        CreateWebHelp = False
                        Exit Function
                    End If
            End Select


            If MenuLogo(m_Menu_1, cPicLogo_2, cLogoLink) = False Then
                cLbl.Text = "Kann die WebHelp Navigation nicht erstellen!"
                CreateWebHelp = False
                Exit Function
            End If


            ' The left menu file is completed only after the second logo has been written.
            If EndLeftMenu(m_Menu_1) = False Then
                cLbl.Text = "WebHelp Frame Seiten können nicht erstellt werden!"
                CreateWebHelp = False
                Exit Function
            End If

            ' copying all fiels from the work space into the web help.
            cLbl.Text = "WebHelp Seiten werden kopiert..."
            ' ProjectPfadSide is joined directly with the page file name, so it must end with a
            ' separator. The target folder gets one added.
            If CopyWebHelpFile(ProjectPfadSide, InstallPfadWebHelpSide) = False Then
                cLbl.Text = "WebHelp Seiten können nicht kopiert werden. Abrbruch!"
                CreateWebHelp = False
                Exit Function
            End If
            cLbl.Text = "WebHelp wurde erfolgreich erstellt."
            CreateWebHelp = True
            Exit Function
        End If

        ' Reached only when the structure file does not exist.
        CreateWebHelp = False
        Exit Function
Err:
        ' InhaltReader is Nothing when the failure happened before the reader was created.
        If Not InhaltReader Is Nothing Then InhaltReader.Close()
        CreateWebHelp = False
    End Function

    ''' <summary>
    ''' Counts structure lines whose level field (characters 4–5) is exactly the text "00" and
    ''' returns 25 times that count. For example, 4 such lines give 100. It does not check the ID
    ''' field, so lines with ID 0 are counted too. If no line matches or an error occurs, the result
    ''' is 0.
    ''' </summary>
    Public Function CountHItem(ByVal cFile As String) As Integer
        On Error GoTo Err

        Dim InhaltStream As New FileStream(cFile, FileMode.Open, FileAccess.Read)
        Dim InhaltReader As New StreamReader(InhaltStream, System.Text.Encoding.Default)
        Dim ZeilenElement, cTopLevel, cLevel As String
        Dim HasPage_Counter, HasItem_Counter As Integer

        HasItem_Counter = 0
        cTopLevel = "00"
        ' The fixed multiplier applied per top-level line.
        HasPage_Counter = 25
        InhaltReader.BaseStream.Seek(0, SeekOrigin.Begin)
        Do While InhaltReader.Peek() > -1
            ZeilenElement = InhaltReader.ReadLine()
            ' The comparison is textual, so a level written as " 0" or "0" does not count as top
            ' level.
            cLevel = Mid(ZeilenElement, 4, 2)
            If cLevel = cTopLevel Then
                HasItem_Counter = HasItem_Counter + 1
            End If


        Loop
        InhaltReader.Close()

        If HasItem_Counter > 0 Then
            HasPage_Counter = HasPage_Counter * HasItem_Counter
            CountHItem = HasPage_Counter
        Else
            CountHItem = 0
        End If
        Exit Function
Err:
        CountHItem = 0
    End Function
    ''' <summary>
    ''' Reads the structure file named by ProjectInhaltStructur (not a parameter). For every
    ''' non-blank line with a page number above 0, it copies "&lt;cVzFile&gt;&lt;number&gt;.html"
    ''' into cZielVz, overwriting existing files. It stops at the first missing source page, showing
    ''' message 9840 with that path, and returns False. Pages copied before that point stay in
    ''' place.
    ''' </summary>
    Public Function CopyWebHelpFile(ByVal cVzFile As String, ByVal cZielVz As String) As Boolean
        On Error GoTo Err
        CopyWebHelpFile = False
        Dim InhaltStream As New FileStream(ProjectInhaltStructur, FileMode.Open, FileAccess.Read)
        Dim InhaltReader As New StreamReader(InhaltStream, System.Text.Encoding.Default)
        Dim ZeilenElement As String
        Dim cPage, cPageAuschnitt As String
        InhaltReader.BaseStream.Seek(0, SeekOrigin.Begin)
        Do While InhaltReader.Peek() > -1
            ZeilenElement = InhaltReader.ReadLine()
            If Trim(ZeilenElement) <> "" Then
                Dim tPage As String = Mid(ZeilenElement, 7, 3)
                ' Val yields 0 for a non-numeric field, so such lines are skipped here instead of
                ' raising an error as CInt does in CreateWebHelp. For example, "007" becomes 7,
                ' then "7", then "7.html".
                Dim PId As Integer = CInt(Val(tPage))
                tPage = CStr(PId)
                If PId > 0 Then
                    ' No separator is inserted, so cVzFile must already end with one.
                    cPageAuschnitt = cVzFile & tPage & ".html"
                    cPage = cZielVz & "\" & tPage & ".html"

                    If File.Exists(cPageAuschnitt) Then
                        File.Copy(cPageAuschnitt, cPage, True)

                    Else
                        ' Shows a message box with the missing source path. A page number that
                        ' repeats across lines is simply copied again.
                        XpMsgInfo(ResString("9840", Select_Language), cPageAuschnitt)
                        CopyWebHelpFile = False
                        InhaltReader.Close()
                        Exit Function
                    End If

                End If
            End If
        Loop
        InhaltReader.Close()
        CopyWebHelpFile = True
        Exit Function
Err:
        ' The reader exists by now unless opening the stream itself failed.
        If Not InhaltReader Is Nothing Then InhaltReader.Close()
        CopyWebHelpFile = False
    End Function
    ''' <summary>
    ''' Copies the menu-style skin from the skin template folder into the help output. Six pictures
    ''' go to the pic folder, leftmenu.js and leftmenu.css go to the root, and quickhelp.css goes to
    ''' both the side folder and the root. It returns False at the first missing file, and files
    ''' already copied stay in place.
    ''' </summary>
    Public Function CopyWebskin_1(ByVal cWebSkin As String) As Boolean
        On Error GoTo err

        Dim cWebTPfad, cWebZielpfad_App, cWebZielPfad_Pic, cWebZielPfad_Side, cPageAuschnitt, cPage As String
        CopyWebskin_1 = False
        ' ProjectWebDesignVorlagenPfad is joined directly with the skin name, so it must end with
        ' a separator.
        cWebTPfad = ProjectWebDesignVorlagenPfad & cWebSkin & "\"
        cWebZielpfad_App = InstallPfadWebHelp
        cWebZielPfad_Side = InstallPfadWebHelpSide
        cWebZielPfad_Pic = InstallPfadWebHelpPic


        'copy bk
        cPageAuschnitt = cWebTPfad & "\" & "background.gif"
        cPage = cWebZielPfad_Pic & "\" & "background.gif"
        If File.Exists(cPageAuschnitt) Then
            File.Copy(cPageAuschnitt, cPage, True)

        Else
            CopyWebskin_1 = False
            Exit Function
        End If
        ' copy help
        cPageAuschnitt = cWebTPfad & "\" & "Help.gif"
        cPage = cWebZielPfad_Pic & "\" & "Help.gif"
        If File.Exists(cPageAuschnitt) Then
            File.Copy(cPageAuschnitt, cPage, True)

        Else
            CopyWebskin_1 = False
            Exit Function
        End If

        'copy bookclose
        cPageAuschnitt = cWebTPfad & "\" & "bookclosed.gif"
        cPage = cWebZielPfad_Pic & "\" & "bookclosed.gif"
        If File.Exists(cPageAuschnitt) Then
            File.Copy(cPageAuschnitt, cPage, True)

        Else
            CopyWebskin_1 = False
            Exit Function
        End If
        'copy book open
        cPageAuschnitt = cWebTPfad & "\" & "bookopen.gif"
        cPage = cWebZielPfad_Pic & "\" & "bookopen.gif"
        If File.Exists(cPageAuschnitt) Then
            File.Copy(cPageAuschnitt, cPage, True)

        Else
            CopyWebskin_1 = False
            Exit Function
        End If
        'copy quickhelp.gif
        cPageAuschnitt = cWebTPfad & "\" & "quickhelp.gif"
        cPage = cWebZielPfad_Pic & "\" & "quickhelp.gif"
        If File.Exists(cPageAuschnitt) Then
            File.Copy(cPageAuschnitt, cPage, True)

        Else
            CopyWebskin_1 = False
            Exit Function
        End If
        'copy page
        cPageAuschnitt = cWebTPfad & "\" & "page.gif"
        cPage = cWebZielPfad_Pic & "\" & "page.gif"
        If File.Exists(cPageAuschnitt) Then
            File.Copy(cPageAuschnitt, cPage, True)

        Else
            CopyWebskin_1 = False
            Exit Function
        End If
        'copy template js
        cPageAuschnitt = cWebTPfad & "\" & "leftmenu.js"
        ' The menu script goes to the root folder, next to the frame files.
        cPage = cWebZielpfad_App & "\" & "leftmenu.js"

        If File.Exists(cPageAuschnitt) Then
            File.Copy(cPageAuschnitt, cPage, True)
        Else
            CopyWebskin_1 = False
            Exit Function
        End If

        'copy template css
        cPageAuschnitt = cWebTPfad & "\" & "quickhelp.css"
        ' quickhelp.css is copied twice, once into the side folder with the pages and once into
        ' the root.
        cPage = cWebZielPfad_Side & "\" & "quickhelp.css"

        If File.Exists(cPageAuschnitt) Then
            File.Copy(cPageAuschnitt, cPage, True)
        Else
            CopyWebskin_1 = False
            Exit Function
        End If

        cPageAuschnitt = cWebTPfad & "\" & "quickhelp.css"
        cPage = cWebZielpfad_App & "\" & "quickhelp.css"

        If File.Exists(cPageAuschnitt) Then
            File.Copy(cPageAuschnitt, cPage, True)
        Else
            CopyWebskin_1 = False
            Exit Function
        End If

        ' leftmenu.css is the stylesheet name given to HeaderFrame for index.html, top.html and
        ' leftmenu.html.
        cPageAuschnitt = cWebTPfad & "\" & "leftmenu.css"
        cPage = cWebZielpfad_App & "\" & "leftmenu.css"

        If File.Exists(cPageAuschnitt) Then
            File.Copy(cPageAuschnitt, cPage, True)
        Else
            CopyWebskin_1 = False
            Exit Function
        End If

        CopyWebskin_1 = True
        Exit Function
' An I/O error, such as a locked or read-only target, ends here with False.
err:
        CopyWebskin_1 = False
    End Function
    ''' <summary>
    ''' Copies the tree-style skin. It uses the same base pictures and stylesheets as CopyWebskin_1,
    ''' plus the node and line images the tree draws, and dtree.js instead of leftmenu.js. Every
    ''' listed file must exist in the skin folder. The first missing one returns False, and earlier
    ''' copies stay in place.
    ''' </summary>
    Public Function CopyWebskin_2(ByVal cWebSkin As String) As Boolean
        On Error GoTo err

        Dim cWebTPfad, cWebZielpfad_App, cWebZielPfad_Pic, cWebZielPfad_Side, cPageAuschnitt, cPage As String
        CopyWebskin_2 = False
        cWebTPfad = ProjectWebDesignVorlagenPfad & cWebSkin & "\"
        cWebZielpfad_App = InstallPfadWebHelp
        cWebZielPfad_Side = InstallPfadWebHelpSide
        cWebZielPfad_Pic = InstallPfadWebHelpPic

        'copy bk
        cPageAuschnitt = cWebTPfad & "\" & "background.gif"
        cPage = cWebZielPfad_Pic & "\" & "background.gif"
        If File.Exists(cPageAuschnitt) Then
            File.Copy(cPageAuschnitt, cPage, True)

        Else
            CopyWebskin_2 = False
            Exit Function
        End If
        ' copy help
        cPageAuschnitt = cWebTPfad & "\" & "Help.gif"
        cPage = cWebZielPfad_Pic & "\" & "Help.gif"
        If File.Exists(cPageAuschnitt) Then
            File.Copy(cPageAuschnitt, cPage, True)

        Else
            CopyWebskin_2 = False
            Exit Function
        End If

        'copy quickhelp.gif
        cPageAuschnitt = cWebTPfad & "\" & "quickhelp.gif"
        cPage = cWebZielPfad_Pic & "\" & "quickhelp.gif"
        If File.Exists(cPageAuschnitt) Then
            File.Copy(cPageAuschnitt, cPage, True)

        Else
            CopyWebskin_2 = False
            Exit Function
        End If

        'copy bookclose
        cPageAuschnitt = cWebTPfad & "\" & "bookclosed.gif"
        cPage = cWebZielPfad_Pic & "\" & "bookclosed.gif"
        If File.Exists(cPageAuschnitt) Then
            File.Copy(cPageAuschnitt, cPage, True)

        Else
            CopyWebskin_2 = False
            Exit Function
        End If
        'copy book open
        cPageAuschnitt = cWebTPfad & "\" & "bookopen.gif"
        cPage = cWebZielPfad_Pic & "\" & "bookopen.gif"
        If File.Exists(cPageAuschnitt) Then
            File.Copy(cPageAuschnitt, cPage, True)

        Else
            CopyWebskin_2 = False
            Exit Function
        End If

        'copy page
        cPageAuschnitt = cWebTPfad & "\" & "page.gif"
        cPage = cWebZielPfad_Pic & "\" & "page.gif"
        If File.Exists(cPageAuschnitt) Then
            File.Copy(cPageAuschnitt, cPage, True)

        Else
            CopyWebskin_2 = False
            Exit Function
        End If

        ' From here on, the images are specific to the tree style. Each one is required, just like
        ' the base pictures above.
        cPageAuschnitt = cWebTPfad & "\" & "empty.gif"
        cPage = cWebZielPfad_Pic & "\" & "empty.gif"
        If File.Exists(cPageAuschnitt) Then
            File.Copy(cPageAuschnitt, cPage, True)

        Else
            CopyWebskin_2 = False
            Exit Function
        End If

        cPageAuschnitt = cWebTPfad & "\" & "folder.gif"
        cPage = cWebZielPfad_Pic & "\" & "folder.gif"
        If File.Exists(cPageAuschnitt) Then
            File.Copy(cPageAuschnitt, cPage, True)

        Else
            CopyWebskin_2 = False
            Exit Function
        End If

        cPageAuschnitt = cWebTPfad & "\" & "folderopen.gif"
        cPage = cWebZielPfad_Pic & "\" & "folderopen.gif"
        If File.Exists(cPageAuschnitt) Then
            File.Copy(cPageAuschnitt, cPage, True)

        Else
            CopyWebskin_2 = False
            Exit Function
        End If

        cPageAuschnitt = cWebTPfad & "\" & "imgfolder.gif"
        cPage = cWebZielPfad_Pic & "\" & "imgfolder.gif"
        If File.Exists(cPageAuschnitt) Then
            File.Copy(cPageAuschnitt, cPage, True)

        Else
            CopyWebskin_2 = False
            Exit Function
        End If

        cPageAuschnitt = cWebTPfad & "\" & "join.gif"
        cPage = cWebZielPfad_Pic & "\" & "join.gif"
        If File.Exists(cPageAuschnitt) Then
            File.Copy(cPageAuschnitt, cPage, True)

        Else
            CopyWebskin_2 = False
            Exit Function
        End If

        cPageAuschnitt = cWebTPfad & "\" & "joinbottom.gif"
        cPage = cWebZielPfad_Pic & "\" & "joinbottom.gif"
        If File.Exists(cPageAuschnitt) Then
            File.Copy(cPageAuschnitt, cPage, True)

        Else
            CopyWebskin_2 = False
            Exit Function
        End If

        cPageAuschnitt = cWebTPfad & "\" & "line.gif"
        cPage = cWebZielPfad_Pic & "\" & "line.gif"
        If File.Exists(cPageAuschnitt) Then
            File.Copy(cPageAuschnitt, cPage, True)

        Else
            CopyWebskin_2 = False
            Exit Function
        End If

        cPageAuschnitt = cWebTPfad & "\" & "minus.gif"
        cPage = cWebZielPfad_Pic & "\" & "minus.gif"
        If File.Exists(cPageAuschnitt) Then
            File.Copy(cPageAuschnitt, cPage, True)

        Else
            CopyWebskin_2 = False
            Exit Function
        End If

        cPageAuschnitt = cWebTPfad & "\" & "minusbottom.gif"
        cPage = cWebZielPfad_Pic & "\" & "minusbottom.gif"
        If File.Exists(cPageAuschnitt) Then
            File.Copy(cPageAuschnitt, cPage, True)

        Else
            CopyWebskin_2 = False
            Exit Function
        End If

        cPageAuschnitt = cWebTPfad & "\" & "nolines_minus.gif"
        cPage = cWebZielPfad_Pic & "\" & "nolines_minus.gif"
        If File.Exists(cPageAuschnitt) Then
            File.Copy(cPageAuschnitt, cPage, True)

        Else
            CopyWebskin_2 = False
            Exit Function
        End If

        cPageAuschnitt = cWebTPfad & "\" & "nolines_plus.gif"
        cPage = cWebZielPfad_Pic & "\" & "nolines_plus.gif"
        If File.Exists(cPageAuschnitt) Then
            File.Copy(cPageAuschnitt, cPage, True)

        Else
            CopyWebskin_2 = False
            Exit Function
        End If

        cPageAuschnitt = cWebTPfad & "\" & "plus.gif"
        cPage = cWebZielPfad_Pic & "\" & "plus.gif"
        If File.Exists(cPageAuschnitt) Then
            File.Copy(cPageAuschnitt, cPage, True)

        Else
            CopyWebskin_2 = False
            Exit Function
        End If

        cPageAuschnitt = cWebTPfad & "\" & "plusbottom.gif"
        cPage = cWebZielPfad_Pic & "\" & "plusbottom.gif"
        If File.Exists(cPageAuschnitt) Then
            File.Copy(cPageAuschnitt, cPage, True)

        Else
            CopyWebskin_2 = False
            Exit Function
        End If

        'copy template js
        cPageAuschnitt = cWebTPfad & "\" & "dtree.js"
        ' The tree script goes to the root folder, where the frame files are written.
        cPage = cWebZielpfad_App & "\" & "dtree.js"

        If File.Exists(cPageAuschnitt) Then
            File.Copy(cPageAuschnitt, cPage, True)
        Else
            CopyWebskin_2 = False
            Exit Function
        End If

        'copy template css
        cPageAuschnitt = cWebTPfad & "\" & "quickhelp.css"
        ' As in the menu style, quickhelp.css goes to both the side folder and the root.
        cPage = cWebZielPfad_Side & "\" & "quickhelp.css"

        If File.Exists(cPageAuschnitt) Then
            File.Copy(cPageAuschnitt, cPage, True)
        Else
            CopyWebskin_2 = False
            Exit Function
        End If

        cPageAuschnitt = cWebTPfad & "\" & "quickhelp.css"
        cPage = cWebZielpfad_App & "\" & "quickhelp.css"

        If File.Exists(cPageAuschnitt) Then
            File.Copy(cPageAuschnitt, cPage, True)
        Else
            CopyWebskin_2 = False
            Exit Function
        End If

        cPageAuschnitt = cWebTPfad & "\" & "leftmenu.css"
        ' Same stylesheet name that the frame headers refer to.
        cPage = cWebZielpfad_App & "\" & "leftmenu.css"

        If File.Exists(cPageAuschnitt) Then
            File.Copy(cPageAuschnitt, cPage, True)
        Else
            CopyWebskin_2 = False
            Exit Function
        End If

        CopyWebskin_2 = True
        Exit Function
' Any exception while copying ends here with False.
err:
        CopyWebskin_2 = False
    End Function

End Module
