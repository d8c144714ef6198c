' Builds the left-hand navigation page of a generated web help as HTML, one fragment per call,
' each appended to the end of the file named by cFile. Every function opens the file in append
' mode, writes fixed markup with the caller's values spliced in, closes the writer and returns
' True, or returns False through its error label if anything throws. No state is kept between
' calls, so the page structure comes only from call order: a BeginMenu and BeginSubMenu pair with
' the same number, its SubMenuItem calls, then EndMasterMenu, with MenuLogo, EndMenuDiv and
' EndLeftMenu finishing the page. Tree output is BeginTree, any TreeItem, TreeItemPage and
' TreeSubItem calls, then EndTree.
Option Strict Off
Option Explicit On

Imports System.IO

Partial Module Funktionen

    ''' <summary>
    ''' Writes the clickable header of one collapsible menu group: a div whose onclick calls
    ''' SwitchMenu with 'sub' plus SubNo, an icon from the pic folder and the bold title. SubNo must
    ''' equal the one later passed to BeginSubMenu, because that function gives its span exactly
    ''' this id; SubNo "3" yields SwitchMenu('sub3') here and id='sub3' there.
    ''' </summary>
    Public Function BeginMenu(ByVal cFile As String, ByVal SubNo As String, _
    ByVal cItemPic As String, ByVal cItemTitle As String, ByVal cpH As String, ByVal cpW As String) As Boolean
        ' Any exception, from a bad path to a locked file, jumps to HandleErr, so callers learn of
        ' a failure only through the False result.
        On Error GoTo HandleErr
        Dim fs As FileStream
        Dim cQuote As Char
        ' Chr(34) is the double quote, used to wrap attribute values inside the VB string
        ' literals.
        cQuote = Chr(34)
        BeginMenu = False
        Dim Zeile1 As String
        Zeile1 = "<div class='menu' onclick=" & cQuote & "SwitchMenu('sub" & SubNo & "')" & cQuote & ">"
        Dim Zeile2 As String
        ' The alt text is the title followed directly by QuickHelp - WebHelp with no separator, so
        ' a title of Start gives alt="StartQuickHelp - WebHelp". cpW and cpH are written without
        ' quotes, so they should be plain numbers such as 16.
        Zeile2 = "<img src=" & cQuote & "pic/" & cItemPic & cQuote & _
        " alt=" & cQuote & cItemTitle & "QuickHelp - WebHelp" & cQuote & " style=" & cQuote & "vertical-align: middle" & cQuote & " width=" & cpW & " height=" & cpH & " border=0 hspace=3" & cQuote & ">"
        Dim Zeile3 As String
        Zeile3 = "<b>" & cItemTitle & "</b>"
        Dim Zeile4 As String
        Zeile4 = "</div>"

        ' Datei aufmachen
        fs = New FileStream(cFile, FileMode.Append, FileAccess.Write)
        ' FileMode.Append creates the file when it does not exist and otherwise keeps its content,
        ' which is what lets the fragments of successive calls add up to one page. Every function
        ' here writes with the platform default encoding, so all fragments of one page share it.
        Dim sw As StreamWriter = New StreamWriter(fs, System.Text.Encoding.Default)
        ' Append mode already places the stream at the end; the seek keeps the writer's position
        ' there before the first write.
        sw.BaseStream.Seek(0, SeekOrigin.End)
        ' Datei schreiben
        sw.WriteLine(Zeile1)
        sw.WriteLine(Zeile2)
        sw.WriteLine(Zeile3)
        sw.WriteLine(Zeile4)
        ' Datei schliessen
        sw.Close()
        ' Closing the writer above flushes the buffered lines and closes fs as well; True is set
        ' only after that has succeeded.
        BeginMenu = True
        Exit Function
HandleErr:
        BeginMenu = False
    End Function

    '--------------------------------------------------------------
    Public Function BeginSubMenu(ByVal cFile As String, ByVal SubNo As String) As Boolean
        ' Opens the span that holds the items of one menu group; its id 'sub' plus SubNo is what
        ' the SwitchMenu call written by BeginMenu refers to, and the span stays open until
        ' EndMasterMenu writes its closing tag.
        On Error GoTo HandleErr
        Dim fs As FileStream
        BeginSubMenu = False
        Dim Zeile1 As String
        Zeile1 = "<span class='options' id='sub" & SubNo & "'>"
        fs = New FileStream(cFile, FileMode.Append, FileAccess.Write)
        Dim sw As StreamWriter = New StreamWriter(fs, System.Text.Encoding.Default)
        sw.BaseStream.Seek(0, SeekOrigin.End)
        ' Datei schreiben
        sw.WriteLine(Zeile1)
        ' Datei schliessen
        sw.Close()
        BeginSubMenu = True
        Exit Function
HandleErr:
        BeginSubMenu = False
    End Function

    '--------------------------------------------------------------
    Public Function SubMenuItem(ByVal cFile As String, ByVal cItemPic As String, _
    ByVal cItemTitle As String, ByVal cItemLink As String, ByVal cBackColor_1 As String, _
    ByVal cBack_color_2 As String, ByVal cpH As String, ByVal cpW As String) As Boolean
        ' Writes one menu entry: a div that sets its background to cBackColor_1 on mouse over and
        ' to cBack_color_2 on mouse out, wrapping a link that opens cItemLink in the frame named
        ' mainFrame, followed by the icon and the plain title. The colours go into single-quoted
        ' JavaScript strings, so #e0e0e0 becomes this.style.background='#e0e0e0'.
        On Error GoTo HandleErr
        Dim fs As FileStream
        Dim cQuote As Char
        cQuote = Chr(34)
        SubMenuItem = False
        Dim Zeile1 As String
        Zeile1 = "<div class='option' onmouseover=" & cQuote & "this.style.background='" & cBackColor_1 & "'" & cQuote & _
        " onmouseout=" & cQuote & "this.style.background='" & cBack_color_2 & "'" & cQuote & ">"
        Dim Zeile2 As String
        Zeile2 = "<a href=" & cQuote & cItemLink & cQuote & " target=" & cQuote & "mainFrame" & cQuote & ">"
        Dim Zeile3 As String
        Zeile3 = "<img src=" & cQuote & "pic/" & cItemPic & cQuote & _
        " alt=" & cQuote & cItemTitle & "QuickHelp - WebHelp" & cQuote & " style=" & cQuote & "vertical-align: middle" & cQuote & " width=" & cpW & " height=" & cpH & " border=0 hspace=3" & cQuote & ">"
        Dim Zeile4 As String
        ' The title is written as bare text between the image and the closing tags, so any markup
        ' in it is rendered as HTML.
        Zeile4 = cItemTitle
        Dim Zeile5 As String
        ' Closes the anchor opened in Zeile2 and the div from Zeile1 on one line.
        Zeile5 = "</a></div>"

        fs = New FileStream(cFile, FileMode.Append, FileAccess.Write)
        Dim sw As StreamWriter = New StreamWriter(fs, System.Text.Encoding.Default)
        sw.BaseStream.Seek(0, SeekOrigin.End)
        ' Datei schreiben
        sw.WriteLine(Zeile1)
        sw.WriteLine(Zeile2)
        sw.WriteLine(Zeile3)
        sw.WriteLine(Zeile4)
        sw.WriteLine(Zeile5)
        ' Datei schliessen
        sw.Close()
        SubMenuItem = True
        Exit Function
HandleErr:
        SubMenuItem = False
    End Function


    '--------------------------------------------------------------
    Public Function EndMasterMenu(ByVal cFile As String) As Boolean
        ' Writes only the closing span tag, so it must follow a BeginSubMenu; it closes whichever
        ' span was opened last, regardless of which group that was.
        On Error GoTo HandleErr
        EndMasterMenu = False
        Dim fs As FileStream
        Dim Zeile1 As String
        Zeile1 = "</span>"
        fs = New FileStream(cFile, FileMode.Append, FileAccess.Write)
        Dim sw As StreamWriter = New StreamWriter(fs, System.Text.Encoding.Default)
        sw.BaseStream.Seek(0, SeekOrigin.End)
        ' Datei schreiben
        sw.WriteLine(Zeile1)
        ' Datei schliessen
        sw.Close()
        EndMasterMenu = True
        Exit Function
HandleErr:
        EndMasterMenu = False
    End Function

    '--------------------------------------------------------------
    Public Function MenuLogo(ByVal cFile As String, ByVal cPicLogo As String, _
    ByVal cLogoLink As String) As Boolean
        ' Writes a full-width table of one cell whose content links to cLogoLink in a new window
        ' (_blank); the cell shows the logo from the pic folder at a fixed 125px by 13 size, or a
        ' spacer when no logo name is given.
        On Error GoTo HandleErr
        Dim fs As FileStream
        Dim cQuote As Char
        Dim Raum As String
        cQuote = Chr(34)
        MenuLogo = False

        ' Three non-breaking spaces keep the link content non-empty when no image is written.
        Raum = "&nbsp;&nbsp;&nbsp;"

        Dim Zeile1 As String
        Zeile1 = "<table cellpadding=" & cQuote & "0" & cQuote & " cellspacing=" & cQuote & "0" & cQuote & " border=" & cQuote & "0" & cQuote & " height=" & cQuote & "15px" & cQuote & " width=" & cQuote & "100%" & cQuote & ">"
        Dim Zeile2 As String
        Zeile2 = "<tr><td align=" & cQuote & "center" & cQuote & " valign=" & cQuote & "bottom" & cQuote & ">"
        Dim Zeile3 As String
        Zeile3 = "<a href=" & cQuote & cLogoLink & cQuote & " target=" & cQuote & "_blank" & cQuote & ">"
        Dim Zeile4 As String
        Dim Zeile6 As String
        Zeile6 = "</td></tr></table>"

        ' Whitespace-only logo names count as empty because of Trim. In that case Raum stands in
        ' for the image and the link is closed after it.
        If Trim(cPicLogo) <> "" Then
            ' Here the alt text joins cLogoLink, not a title, with QuickHelp - WebHelp.
            Zeile4 = "<img src=" & cQuote & "pic/" & cPicLogo & cQuote & " alt=" & cQuote & cLogoLink & "QuickHelp - WebHelp" & cQuote & " width=" & cQuote & "125px" & cQuote & " height=" & cQuote & "13" & cQuote & " hspace=" & cQuote & "0" & cQuote & " vspace=" & cQuote & "10" & cQuote & " border=" & cQuote & "0" & cQuote & ">" & "</a>"
        Else
            Zeile4 = Raum & "</a>"
        End If
        ' Datei aufmachen

        fs = New FileStream(cFile, FileMode.Append, FileAccess.Write)
        Dim sw As StreamWriter = New StreamWriter(fs, System.Text.Encoding.Default)
        sw.BaseStream.Seek(0, SeekOrigin.End)
        ' Datei schreiben
        sw.WriteLine(Zeile1)
        sw.WriteLine(Zeile2)
        sw.WriteLine(Zeile3)
        ' Zeile4 holds the image or the spacer, and closes the anchor from Zeile3.
        sw.WriteLine(Zeile4)
        sw.WriteLine(Zeile6)
        ' Datei schliessen
        sw.Close()
        MenuLogo = True
        Exit Function
HandleErr:
        MenuLogo = False
    End Function

    '--------------------------------------------------------------
    Public Function EndMenuDiv(ByVal cFile As String) As Boolean
        ' Closes the menu area with a div end tag, a new row and cell start, two table end tags
        ' and a line break. This function opens no div or table of its own, so the caller's
        ' earlier output must have left a div and an enclosing table open.
        On Error GoTo HandleErr
        Dim fs As FileStream
        Dim cQuote As Char
        cQuote = Chr(34)
        EndMenuDiv = False
        Dim Zeile1 As String
        Zeile1 = "</div>"
        Dim Zeile2 As String
        ' Zeile2 starts a row and cell that Zeile3 closes again together with its table.
        Zeile2 = "<tr><td align=" & cQuote & "center" & cQuote & " valign=" & cQuote & "bottom" & cQuote & ">"
        Dim Zeile3 As String
        Zeile3 = "</td></tr></table>"
        Dim Zeile4 As String
        Zeile4 = "</td></tr></table>"
        Dim Zeile5 As String
        Zeile5 = "<br>"
        fs = New FileStream(cFile, FileMode.Append, FileAccess.Write)
        Dim sw As StreamWriter = New StreamWriter(fs, System.Text.Encoding.Default)
        sw.BaseStream.Seek(0, SeekOrigin.End)
        ' Datei schreiben
        sw.WriteLine(Zeile1)
        sw.WriteLine(Zeile2)
        sw.WriteLine(Zeile3)
        sw.WriteLine(Zeile4)
        sw.WriteLine(Zeile5)

        ' Datei schliessen
        sw.Close()
        EndMenuDiv = True
        Exit Function
HandleErr:
        EndMenuDiv = False
    End Function

    '--------------------------------------------------------------
    Public Function EndLeftMenu(ByVal cFile As String) As Boolean
        ' Writes the closing body and html tags, so it must be the last call for a page; anything
        ' appended later lands after the document end.
        On Error GoTo HandleErr
        EndLeftMenu = False
        Dim fs As FileStream
        Dim Zeile1 As String
        Zeile1 = "</body></html>"

        fs = New FileStream(cFile, FileMode.Append, FileAccess.Write)
        Dim sw As StreamWriter = New StreamWriter(fs, System.Text.Encoding.Default)
        sw.BaseStream.Seek(0, SeekOrigin.End)
        ' Datei schreiben
        sw.WriteLine(Zeile1)
        ' Datei schliessen
        sw.Close()
        EndLeftMenu = True
        Exit Function
HandleErr:
        EndLeftMenu = False
    End Function

    '--------------------------------------------------------------
    Public Function BeginTree(ByVal cFile As String, ByVal cTitel As String) As Boolean
        ' Starts a tree block: a div of class dtree, an inline script, and a dTree object named d
        ' created with the name "d". The root node gets id 0 and parent -1, and its label is
        ' cTitel with one leading space, so "Help" becomes " Help". The dTree script must already
        ' be loaded by the page for new dTree to run in the browser.
        On Error GoTo HandleErr
        BeginTree = False
        Dim fs As FileStream
        Dim Zeile1 As String
        Zeile1 = "<div class=" & Chr(34) & "dtree" & Chr(34) & ">"
        Dim Zeile2 As String
        Zeile2 = "<script type=" & Chr(34) & "text/javascript" & Chr(34) & ">"
        Dim Zeile3 As String
        Zeile3 = "d = new dTree(" & Chr(34) & "d" & Chr(34) & ");"
        Dim Zeile4 As String
        Zeile4 = "d.add(0,-1," & Chr(34) & " " & cTitel & Chr(34) & ");"

        fs = New FileStream(cFile, FileMode.Append, FileAccess.Write)
        Dim sw As StreamWriter = New StreamWriter(fs, System.Text.Encoding.Default)
        sw.BaseStream.Seek(0, SeekOrigin.End)
        ' Datei schreiben
        sw.WriteLine(Zeile1)
        sw.WriteLine(Zeile2)
        sw.WriteLine(Zeile3)
        sw.WriteLine(Zeile4)
        ' Datei schliessen
        sw.Close()
        BeginTree = True
        Exit Function
HandleErr:
        BeginTree = False
    End Function
    '--------------------------------------------------------------
    Public Function TreeItem(ByVal cFile As String, ByVal cNo As String, ByVal cTitel As String, _
    ByVal cToolTip As String, ByVal cPicClosed As String, ByVal cPicOpen As String) As Boolean
        ' Adds a folder node under the root (parent 0) with an empty link and target, the tooltip,
        ' and separate icons for the closed and open state. cNo is written unquoted, so it must be
        ' a number; cNo "5", title "Intro", tooltip "Tip", icons "f.gif" and "fo.gif" produce
        ' d.add(5,0,"Intro","","Tip","","pic/f.gif","pic/fo.gif");
        On Error GoTo HandleErr
        TreeItem = False
        Dim cQuote As Char
        cQuote = Chr(34)
        Dim Zeile1 As String
        Zeile1 = "d.add(" & cNo & ",0," & cQuote & cTitel & cQuote & "," & cQuote & cQuote & "," & cQuote & cToolTip & cQuote & "," & cQuote & cQuote & "," & cQuote & "pic/" & cPicClosed & cQuote & "," & cQuote & "pic/" & cPicOpen & cQuote & ");"
        Dim fs As FileStream
        fs = New FileStream(cFile, FileMode.Append, FileAccess.Write)
        Dim sw As StreamWriter = New StreamWriter(fs, System.Text.Encoding.Default)
        sw.BaseStream.Seek(0, SeekOrigin.End)
        ' Datei schreiben
        sw.WriteLine(Zeile1)
        ' Datei schliessen
        sw.Close()
        TreeItem = True
        Exit Function
HandleErr:
        TreeItem = False
    End Function
    '--------------------------------------------------------------
    Public Function TreeItemPage(ByVal cFile As String, ByVal cNo As String, ByVal cTitel As String, _
    ByVal cToolTip As String, ByVal cSideLink As String, ByVal cPicPage As String) As Boolean
        ' Adds a page node directly under the root: the link cSideLink opens in mainFrame and
        ' cPicPage is its icon, with the open-state icon left empty.
        On Error GoTo HandleErr
        TreeItemPage = False
        Dim cQuote As Char
        cQuote = Chr(34)
        Dim Zeile1 As String
        Zeile1 = "d.add(" & cNo & ",0," & cQuote & cTitel & cQuote & "," & cQuote & cSideLink & cQuote & "," & cQuote & cToolTip & cQuote & "," & cQuote & "mainFrame" & cQuote & "," & cQuote & "pic/" & cPicPage & cQuote & "," & cQuote & cQuote & ");"
        Dim fs As FileStream
        fs = New FileStream(cFile, FileMode.Append, FileAccess.Write)
        Dim sw As StreamWriter = New StreamWriter(fs, System.Text.Encoding.Default)
        sw.BaseStream.Seek(0, SeekOrigin.End)
        ' Datei schreiben
        sw.WriteLine(Zeile1)
        ' Datei schliessen
        sw.Close()
        TreeItemPage = True
        Exit Function
HandleErr:
        TreeItemPage = False
    End Function

    '--------------------------------------------------------------
    Public Function TreeSubItem(ByVal cFile As String, ByVal cNo As String, ByVal cSubNo As String, _
    ByVal cTitel As String, ByVal cToolTip As String, ByVal cSideLink As String, _
    ByVal cPicPage As String) As Boolean
        ' Writes the same line as TreeItemPage except that the parent id is cSubNo instead of 0,
        ' which hangs the page under a folder from TreeItem; cSubNo should be that folder's cNo,
        ' so cNo "12" and cSubNo "5" give a line starting d.add(12,5,.
        On Error GoTo HandleErr
        TreeSubItem = False
        Dim cQuote As Char
        cQuote = Chr(34)
        Dim Zeile1 As String
        Zeile1 = "d.add(" & cNo & "," & cSubNo & "," & cQuote & cTitel & cQuote & "," & cQuote & cSideLink & cQuote & "," & cQuote & cToolTip & cQuote & "," & cQuote & "mainFrame" & cQuote & "," & cQuote & "pic/" & cPicPage & cQuote & "," & cQuote & cQuote & ");"
        Dim fs As FileStream
        fs = New FileStream(cFile, FileMode.Append, FileAccess.Write)
        Dim sw As StreamWriter = New StreamWriter(fs, System.Text.Encoding.Default)
        sw.BaseStream.Seek(0, SeekOrigin.End)
        ' Datei schreiben
        sw.WriteLine(Zeile1)
        ' Datei schliessen
        sw.Close()
        TreeSubItem = True
        Exit Function
HandleErr:
        TreeSubItem = False
    End Function

    '--------------------------------------------------------------
    Public Function EndTree(ByVal cFile As String) As Boolean
        ' Renders the tree by writing d into the document from within the script, then closes the
        ' script and the div opened by BeginTree; d.add lines appended after this call land
        ' outside the script and are not part of the tree.
        On Error GoTo HandleErr
        Dim fs As FileStream
        Dim Zeile1 As String
        Dim Zeile2 As String
        Dim Zeile3 As String
        EndTree = False
        Zeile1 = "document.write(d);"
        Zeile2 = "</script>"
        Zeile3 = "</div>"
        fs = New FileStream(cFile, FileMode.Append, FileAccess.Write)
        Dim sw As StreamWriter = New StreamWriter(fs, System.Text.Encoding.Default)
        sw.BaseStream.Seek(0, SeekOrigin.End)
        ' Datei schreiben
        sw.WriteLine(Zeile1)
        sw.WriteLine(Zeile2)
        sw.WriteLine(Zeile3)
        ' Datei schliessen
        sw.Close()
        EndTree = True
        Exit Function
HandleErr:
        EndTree = False
    End Function


End Module
