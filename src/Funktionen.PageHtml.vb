Partial Module Funktionen
    'Level  3  Erstellt Dateien

    Function CreateLayout_18_Html_2(ByVal s1 As String, ByVal s2 As String, ByVal s3 As String, ByVal s4 As String, ByVal s5 As String, ByVal s6 As String, ByVal s7 As String, ByVal s8 As String) As Boolean
        ' The parameters read are these: s1 is running-head text, s2 is the file base name, s3 and
        ' s4 are prefixed captions, s5 is an image file name, s6 is image-table header markup and
        ' s8 is body text. Any run-time error ends the function with False.
        On Error GoTo err_CreateLayout_18_Html_2
        '-------------------------------------------------------------------------------------------------------------------------------
        Dim cStyle As String = "quickhelp.css"
        Dim sHeadTitle As String
        Dim sMetaContentType As String
        Dim sMetaAuthor As String
        Dim sMetaPublisher As String
        Dim sStyleLink As String
        Dim sHeadEnd As String
        Dim sBody As String
        Dim sIndent As String
        Dim sMetaSiteinfo As String
        Dim sMetaCopyright As String
        Dim sBreak As String
        Dim sBodyText As String
        Dim caption As String

        Dim lenc As Integer

        Dim sGreater As Char
        Dim f As System.IO.FileStream
        Dim sw As System.IO.StreamWriter

        Dim caption2 As String

        Dim sBanner As String

        Dim sContentTable As String

        Dim sBannerRow As String
        Dim sTd As String
        Dim sRunningHead As String
        Dim sProduct As String
        Dim sTableEnd As String
        Dim sHeaderRow As String
        Dim sBannerTable As String

        Dim sTHead As String

        Dim sDivEnd As String
        Dim sImageAlt As String

        Dim sTitleRow As String
        Dim sTitleH1 As String
        Dim sTextDiv As String
        Dim sSpacer As String
        Dim sTHeadRow As String
        Dim sTh As String
        Dim sThText As String
        Dim sTHeadEnd As String
        Dim sTBody As String
        Dim sRow As String
        Dim sContent As String
        Dim fleerzeile As String
        Dim ftdclose As String
        Dim sPicSpacer As String
        Dim sPicTable As String
        Dim sPicHeader As String
        Dim sPicTHeadEnd As String
        Dim sPicTd As String
        Dim Bild1 As String
        Dim sFooter As String
        Dim sEnd As String

        Dim fPfad As String
        Dim fCopyr As String
        Dim sDoctype As String


        '-------------------------------------------------------------------------------------------------------------------------------

        CreateLayout_18_Html_2 = False

        ' No separator is inserted, so ProjectPfadSide must already end with one. For example, s2
        ' " intro " gives ProjectPfadSide followed by "intro.html".
        fPfad = ProjectPfadSide & Trim(s2) & ".html"

        ' Character code 62 is >. sGreater closes the tags built below.
        sGreater = Chr(62)

        sBreak = "<br>"

        ' The leading space separates this alt attribute from the src attribute it follows in
        ' Bild1.
        sImageAlt = " alt=" & Chr(34) & "eBook www.helpbooks.example" & Chr(34)

        ' Start 1 and count -1 replace every CRLF, so each line break in s8 becomes a <br>. Other
        ' characters, including markup, are written unchanged.
        sBodyText = Replace(s8, vbCrLf, sBreak, 1, -1)

        ' The comparison uses the trimmed value, so " Select " is cleared too.
        If Trim(s4) = "Select" Then
            s4 = ""
        End If

        lenc = Len(s3)
        If lenc > 10 Then
            ' Drops the first ten characters of s3 and keeps the rest. A 15-character s3 gives
            ' characters 11 to 15. A value of ten characters or fewer gives an empty caption.
            caption = Mid(s3, 11, lenc - 10)
        Else
            caption = ""
        End If

        lenc = Len(s4)
        If lenc > 10 Then
            ' s4 is cut the same way. When s4 has ten characters or fewer or was "Select", the
            ' page title and table header fall back to the h1 caption.
            caption2 = Mid(s4, 11, lenc - 10)
        Else
            caption2 = caption
        End If


        ' Non-breaking spaces keep the spacer paragraphs from collapsing to zero height in the
        ' browser.
        sIndent = "&nbsp;&nbsp;&nbsp;" 'kann als Einzug verwendet werden

        ' This footer carries no year, unlike the one SideEnd writes. Its text comes from the
        ' module-level company name and resource 904 in the selected language.
        fCopyr = "&copy; " & cCompName & ". " & ResString("904", Select_Language) & "."

        sDoctype = "<!DOCTYPE html PUBLIC " & Chr(34) & "-//W3C//DTD HTML 4.01 Transitional//EN" & Chr(34) & ">"
        ' The browser title uses caption2, so it shows the s4 caption when there is one and
        ' otherwise the s3 caption.
        sHeadTitle = "<html><head><title>" & caption2 & "</title>"
        ' The bytes come from Encoding.Default below, which is the system ANSI code page, so they
        ' match this declaration where that code page is 1252.
        sMetaContentType = "<meta http-equiv=" & Chr(34) & "content-type" & Chr(34) & " content=" & Chr(34) & "text/html; charset=Windows-1252" & Chr(34) & ">"
        sMetaAuthor = "<meta name=" & Chr(34) & "author" & Chr(34) & " content=" & Chr(34) & "QuickHelp - eBook Helpbooks.example" & Chr(34) & ">"
        sMetaPublisher = "<meta name=" & Chr(34) & "publisher" & Chr(34) & " content=" & Chr(34) & "QuickHelp - eBook - Sample Publishing Ltd." & Chr(34) & ">"
        sMetaCopyright = "<meta name=" & Chr(34) & "copyright" & Chr(34) & " content=" & Chr(34) & "QuickHelp - eBook - Sample Publishing Ltd." & Chr(34) & ">"
        sMetaSiteinfo = "<meta name=" & Chr(34) & "siteinfo" & Chr(34) & " content=" & Chr(34) & "http://www.helpbooks.example/" & Chr(34) & ">"
        sStyleLink = "<link rel=" & Chr(34) & "stylesheet" & Chr(34) & " type=" & Chr(34) & "text/css" & Chr(34) & " href=" & Chr(34) & cStyle & Chr(34) & ">"
        sHeadEnd = "</head>"
        sBody = "<body id=" & Chr(34) & "bodyID" & Chr(34) & " class=" & Chr(34) & "dtBODY" & Chr(34) & sGreater

        sBanner = "<div id=" & Chr(34) & "nsbanner" & Chr(34) & sGreater

        sBannerRow = "<div id=" & Chr(34) & "bannerrow1" & Chr(34) & sGreater
        ' The banner table gets id Table1 and the content table gets Table2, which keeps the two
        ' ids distinct on the page.
        sBannerTable = "<table class=" & Chr(34) & "bannerparthead" & Chr(34) & " cellspacing=" & Chr(34) & "0" & Chr(34) & " id=" & Chr(34) & "Table1" & Chr(34) & sGreater
        sHeaderRow = "<tr id=" & Chr(34) & "hdr" & Chr(34) & sGreater
        ' s1 is placed into the cell as given.
        sRunningHead = "<td class=" & Chr(34) & "runninghead" & Chr(34) & sGreater & s1 & "</td>"
        sProduct = "<td class=" & Chr(34) & "product" & Chr(34) & sGreater & "</td>"
        sTableEnd = "</tr></table>"
        sDivEnd = "</div>"

        'Überschrift

        sTitleRow = "<div id=" & Chr(34) & "TitleRow" & Chr(34) & sGreater
        ' The h1 always shows the s3 caption, even when the table header and title use s4.
        sTitleH1 = "<h1 class=" & Chr(34) & "dtH1" & Chr(34) & sGreater & caption & "</h1>"
        sTextDiv = "<div id=" & Chr(34) & "nstext" & Chr(34) & sGreater


        sSpacer = "<p>" & sIndent & "</p>"

        sContentTable = "<table class=" & Chr(34) & "dtTABLE" & Chr(34) & " cellspacing=" & Chr(34) & "0" & Chr(34) & " style=" & Chr(34) & "WIDTH: 94%" & Chr(34) & " ID=" & Chr(34) & "Table2" & Chr(34) & sGreater

        sTHead = "<thead>"

        sTHeadRow = "<tr vAlign=" & Chr(34) & "top" & Chr(34) & sGreater
        sTh = "<th width=" & Chr(34) & "94%" & Chr(34) & sGreater

        'Text
        sThText = caption2

        ' This closes the header cell, row and thead in one line, after sThText has been written
        ' on its own line.
        sTHeadEnd = "</th></tr></thead>"

        sTBody = "<tbody>"


        sRow = "<tr vAlign=" & Chr(34) & "top" & Chr(34) & sGreater

        sTd = "<td>"

        sContent = "<p>" & sBodyText & "</p>"
        fleerzeile = "<P></P>"
        ' This closes the text cell, row, tbody and table, so the image table that follows is a
        ' sibling rather than nested.
        ftdclose = "</td></tr></tbody></table>"

        sPicSpacer = "<p>" & sIndent & "</p>"
        sPicTable = "<table class=" & Chr(34) & "dtTABLE" & Chr(34) & " cellspacing=" & Chr(34) & "0" & Chr(34) & " style=" & Chr(34) & "WIDTH: 94%" & Chr(34) & sGreater
        ' s6 is written raw as the header content of the image table.
        sPicHeader = s6
        ' Unlike sTHeadEnd, this also opens the tbody, so no separate sTBody is written for the
        ' image table.
        sPicTHeadEnd = "</th></tr></thead><tbody>"
        sPicTd = "<td style=" & Chr(34) & "text-align: center;" & Chr(34) & sGreater

        ' The path is relative to the page. For example, s5 "a.png" gives src "pic/a.png", so the
        ' image must sit in a pic folder beside the html file.
        Bild1 = "<img src=" & Chr(34) & "pic/" & s5 & Chr(34) & sImageAlt & sGreater & sBreak

        sFooter = "<p>" & sBreak & sBreak & fCopyr & "</p> " & sBreak & sBreak

        ' This closes the image table, adds the footer, and then closes the nstext div that stays
        ' open from sTextDiv.
        sEnd = "</td></tr></tbody></table>" & sFooter & "</div></body></html>"


        ' The stylesheet is copied before the page file is touched, so a failed copy returns False
        ' and leaves any existing page as it was.
        If CopyStyle(cStyle) = False Then
            CreateLayout_18_Html_2 = False
            Exit Function
        End If

        'Kopfdatei und Seitendatei erstellen
        If System.IO.File.Exists(fPfad) Then
            System.IO.File.Delete(fPfad)
        End If
        f = New System.IO.FileStream(fPfad, IO.FileMode.Create, IO.FileAccess.Write)
        sw = New System.IO.StreamWriter(f, System.Text.Encoding.Default)

        ' A freshly created stream is already at position 0, so this seek does not move it.
        sw.BaseStream.Seek(0, IO.SeekOrigin.Begin)

        'nicht offen im Browser erkennbar
        sw.WriteLine(sDoctype)
        ' The head is written in a fixed order: title, meta tags, then the stylesheet link before
        ' </head>.
        sw.WriteLine(sHeadTitle)

        sw.WriteLine(sMetaContentType)
        sw.WriteLine(sMetaAuthor)
        sw.WriteLine(sMetaPublisher)
        sw.WriteLine(sMetaCopyright)
        sw.WriteLine(sMetaSiteinfo)
        sw.WriteLine(sStyleLink)

        sw.WriteLine(sHeadEnd)

        sw.WriteLine(sBody)
        sw.WriteLine(sBanner)
        sw.WriteLine(sBannerRow)

        sw.WriteLine(sBannerTable)
        sw.WriteLine(sHeaderRow)
        sw.WriteLine(sRunningHead)
        sw.WriteLine(sProduct)
        sw.WriteLine(sTableEnd)
        ' This closes bannerrow1. The nsbanner div stays open so that the title row sits inside
        ' it.
        sw.WriteLine(sDivEnd)

        'Überschrift
        sw.WriteLine(sTitleRow)
        sw.WriteLine(sTitleH1)
        sw.WriteLine(sDivEnd)
        ' The second close ends nsbanner, which was opened before the banner row.
        sw.WriteLine(sDivEnd)

        sw.WriteLine(sTextDiv)
        sw.WriteLine(sSpacer)

        sw.WriteLine(sContentTable)
        sw.WriteLine(sTHead)
        sw.WriteLine(sTHeadRow)
        sw.WriteLine(sTh)
        sw.WriteLine(sThText)
        sw.WriteLine(sTHeadEnd)
        sw.WriteLine(sTBody)

        sw.WriteLine(sRow)
        sw.WriteLine(sTd)

        'Text wird eingefügt
        sw.WriteLine(sContent)

        sw.WriteLine(fleerzeile)

        'Footer
        sw.WriteLine(ftdclose)
        sw.WriteLine(sPicSpacer)

        sw.WriteLine(sPicTable)
        sw.WriteLine(sTHead)
        ' sRow is the same vAlign-top row tag as sTHeadRow, so the image header row matches the
        ' text table's header.
        sw.WriteLine(sRow)
        sw.WriteLine(sTh)
        sw.WriteLine(sPicHeader)
        sw.WriteLine(sPicTHeadEnd)

        sw.WriteLine(sRow)
        sw.WriteLine(sPicTd)
        sw.WriteLine(Bild1)
        sw.WriteLine(sEnd)


        ' Closing the writer flushes its buffer and closes the FileStream under it. Until this
        ' runs, the file may be incomplete on disk.
        sw.Close()

        CreateLayout_18_Html_2 = True

        Exit Function
' Errors raised from opening, writing or CopyStyle all land here and turn into a False result.
err_CreateLayout_18_Html_2:
        CreateLayout_18_Html_2 = False

    End Function

    ''' <summary>
    ''' This recreates cFile with the doctype, head and opening body tag only. The body is left open
    ''' for the caller's content and SideEnd.
    ''' </summary>
    Function SideBegin(ByVal cStyle As String, ByVal cFile As String, ByVal cSideTitel As String) As Boolean
        On Error GoTo Err_SideBegin
        '----------------------------------
        Dim f As System.IO.FileStream
        Dim sw As System.IO.StreamWriter

        Dim S0 As String
        Dim s1 As String
        Dim s2 As String
        Dim s3 As String
        Dim s4 As String


        Dim s5 As String
        Dim s6 As String
        Dim s7 As String
        Dim s8 As String

        Dim s9 As String

        Dim sGreater As Char
        '-------------------------------------------
        SideBegin = False

        sGreater = Chr(62)

        'Kopfdatei und Seitendatei erstellen

        S0 = "<!DOCTYPE html PUBLIC " & Chr(34) & "-//W3C//DTD HTML 4.01 Transitional//EN" & Chr(34) & ">"

        ' The caller's title is inserted without escaping.
        s1 = "<html><head><title>" & cSideTitel & "</title>"

        s2 = "<meta http-equiv=" & Chr(34) & "content-type" & Chr(34) & " content=" & Chr(34) & "text/html; charset=Windows-1252" & Chr(34) & ">"
        s3 = "<meta name=" & Chr(34) & "author" & Chr(34) & " content=" & Chr(34) & "QuickHelp - eBook Helpbooks.example" & Chr(34) & ">"
        s4 = "<meta name=" & Chr(34) & "publisher" & Chr(34) & " content=" & Chr(34) & "QuickHelp - eBook - Sample Publishing Ltd." & Chr(34) & ">"
        s5 = "<meta name=" & Chr(34) & "copyright" & Chr(34) & " content=" & Chr(34) & "QuickHelp - eBook - Sample Publishing Ltd." & Chr(34) & ">"
        s6 = "<meta name=" & Chr(34) & "siteinfo" & Chr(34) & " content=" & Chr(34) & "http://www.helpbooks.example/" & Chr(34) & ">"
        ' cStyle is used only as the href. Nothing here copies the stylesheet, so the caller must
        ' put it where this relative link points.
        s7 = "<link rel=" & Chr(34) & "stylesheet" & Chr(34) & " type=" & Chr(34) & "text/css" & Chr(34) & " href=" & Chr(34) & cStyle & Chr(34) & ">"
        s8 = "</head>"
        s9 = "<body id=" & Chr(34) & "bodyID" & Chr(34) & " class=" & Chr(34) & "dtBODY" & Chr(34) & sGreater

        ' The file is deleted before it is recreated, so an earlier page with this name is always
        ' replaced rather than extended.
        If System.IO.File.Exists(cFile) Then
            System.IO.File.Delete(cFile)
        End If

        f = New System.IO.FileStream(cFile, IO.FileMode.Create, IO.FileAccess.Write)
        sw = New System.IO.StreamWriter(f, System.Text.Encoding.Default)
        ' The stream is new and empty, so this seek leaves the position at 0.
        sw.BaseStream.Seek(0, IO.SeekOrigin.Begin)

        sw.WriteLine(S0)
        sw.WriteLine(s1)
        sw.WriteLine(s2)
        sw.WriteLine(s3)
        sw.WriteLine(s4)
        sw.WriteLine(s5)
        sw.WriteLine(s6)
        sw.WriteLine(s7)
        sw.WriteLine(s8)
        sw.WriteLine(s9)

        sw.Close()

        SideBegin = True

        Exit Function
Err_SideBegin:

        SideBegin = False
        Exit Function

    End Function

    ''' <summary>
    ''' This appends the footer and closing tags to a file that SideBegin started. The cCompName
    ''' parameter here hides any module-level name of the same spelling.
    ''' </summary>
    Function SideEnd(ByVal cCompName As String, ByVal cFile As String) As Boolean
        On Error GoTo Err_SideEnd
        '--------------------------------------

        Dim s1 As String
        Dim S2 As String
        Dim s3 As String
        Dim s4 As String
        Dim s5 As String
        Dim s6 As String
        Dim s7 As String
        Dim s8 As String

        Dim Jahr As String
        Dim Jahr_intZs As Integer

        Dim f As System.IO.FileStream
        Dim sw As System.IO.StreamWriter

        '---------------------------------------
        Jahr_intZs = Date.Today.Year
        Jahr = Jahr_intZs.ToString
        SideEnd = False

        S1 = "<p>"
        S2 = "<br>"
        S3 = "&copy; " & Jahr & " " & cCompName & ". " & ResString("904", Select_Language) & "."
        S4 = "</p>"
        S5 = "<br>"
        S6 = "Generated from QuickHelp"
        S7 = "<br><br>"
        ' This closes one div that SideBegin never opened, so the content written between the two
        ' calls must leave exactly one div open.
        S8 = "</div></body></html>"

        'Alles wird in die Datei gebracht und geschlossen
        f = New System.IO.FileStream(cFile, IO.FileMode.Append, IO.FileAccess.Write)
        sw = New System.IO.StreamWriter(f, System.Text.Encoding.Default)
        ' Append mode already starts at the end, so this seek does not change where writing
        ' begins.
        sw.BaseStream.Seek(0, IO.SeekOrigin.End)

        sw.WriteLine(S1)
        sw.WriteLine(S2)
        sw.WriteLine(S3)
        sw.WriteLine(S4)
        sw.WriteLine(S5)
        sw.WriteLine(S6)
        sw.WriteLine(S7)
        sw.WriteLine(S8)

        ' Closing flushes the appended lines. After this, the page is complete and nothing more
        ' should be appended.
        sw.Close()

        SideEnd = True

        Exit Function
Err_SideEnd:
        SideEnd = False
        Exit Function
    End Function

End Module
