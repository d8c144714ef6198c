' Builds an HTML help page one piece at a time: each public function appends one fragment (banner,
' title row, text block, table start, table row, table end, parameter or remarks block) to the
' file named by its first argument. Each function returns True on success, or False if a runtime
' error sent it to its Endp label. Each call opens the file in append mode, writes its lines and
' closes it again, so fragments land in the order the functions are called and nothing stays open
' between calls. Callers must pair openers with closers themselves: SideBeginTable with
' SideEndTable, and BeginTableOHeader with EndTableOHeader, with SideTableRow or TableRowIcon rows
' in between. Text arguments go into the markup unchanged, and the block and row writers turn each
' semicolon into a <br> line break.
Option Strict Off
Option Explicit On 
Imports VB = Microsoft.VisualBasic
Imports System
Imports System.IO

Partial Module Funktionen
#Region "Generate File Partialdialoge"

    ''' <summary>
    ''' Writes the banner: an nsbanner div holding a bannerrow1 div, with a one-row table whose
    ''' first cell carries cTitle and whose second, product cell is empty. Only one &lt;/div&gt; is
    ''' written for the two divs opened here, so bannerrow1 stays open in the output.
    ''' </summary>
    Public Function SideHeader_1(ByVal cFile As String, ByVal cTitle As String) As Boolean
        'Subroutine to generate side2 HTML code
        'Param1 = Output File
        'Param2 = Title of the Page
        On Error GoTo Endp

        Dim cDiv1 As String 'Div1
        Dim cDiv2 As String 'Div2
        Dim cTable As String 'Table
        Dim ctr1 As String  'TR1
        Dim ctd1 As String  'TD1
        Dim cTD2 As String 'TD2
        Dim ctr_ As String 'TR_
        Dim cDiv1_ As String   'Div_
        Dim fs As FileStream
        Dim cQuote As Char, cGreater As Char
        ' cGreater holds Chr(62), the ">" that closes each opening tag, and cQuote holds Chr(34),
        ' the double quote around attribute values. For example, "<div id=" & cQuote &
        ' "nsbanner" & cQuote & cGreater gives <div id="nsbanner">.
        cGreater = Chr(62)
        cQuote = Chr(34)

        ' The result starts as False and becomes True only after the writer is closed; an error at
        ' any step jumps to Endp, which also returns False.
        SideHeader_1 = False
        cDiv1 = "<div id=" & cQuote & "nsbanner" & cQuote & cGreater
        cDiv2 = "<div id=" & cQuote & "bannerrow1" & cQuote & cGreater
        ' The fixed ID Table1 is written on every call, so two banners in one file share that ID.
        cTable = "<table class=" & cQuote & "bannerparthead" & cQuote & " cellspacing=" & cQuote & "0" & cQuote & " id=" & cQuote & "Table1" & cQuote & cGreater
        ctr1 = "<tr id=" & cQuote & "hdr" & cQuote & cGreater
        ctd1 = "<td class=" & cQuote & "runninghead" & cQuote & cGreater & cTitle & "</td>"
        cTD2 = "<td class=" & cQuote & "product" & cQuote & cGreater & "</td>"
        ctr_ = "</tr></table>"
        cDiv1_ = "</div>"

        ' FileMode.Append creates the file if it does not exist and otherwise keeps its content,
        ' so repeated calls build up one page.
        fs = New FileStream(cFile, FileMode.Append, FileAccess.Write)
        ' Encoding.Default is the system's ANSI code page, so characters outside that code page in
        ' titles or text are not written as given; every function in this module writes with the
        ' same encoding.
        Dim s As New StreamWriter(fs, System.Text.Encoding.Default)
        ' Moves the write position to the current end of the file before the first line is
        ' written.
        s.BaseStream.Seek(0, SeekOrigin.End)
        ' Der Code
        s.WriteLine(cDiv1)
        s.WriteLine(cDiv2)
        s.WriteLine(cTable)
        s.WriteLine(ctr1)
        s.WriteLine(ctd1)
        s.WriteLine(cTD2)
        s.WriteLine(ctr_)
        s.WriteLine(cDiv1_)
        ' Close flushes the buffered lines and releases the file, so the next fragment call can
        ' open it again.
        s.Close()
        SideHeader_1 = True
        Exit Function
' Reached through On Error GoTo for any failure, such as a missing directory or a file locked by
' another process.
Endp:
        SideHeader_1 = False
    End Function

    ''' <summary>
    ''' Writes the page title as a dtH1 heading inside a TitleRow div, then opens an nstext div and
    ''' adds two line breaks. Two &lt;/div&gt; lines follow the heading, though only TitleRow is
    ''' opened before them in this function. The nstext div is not closed here, so later fragments
    ''' are written inside it.
    ''' </summary>
    Public Function SideHeader_2(ByVal cFile As String, ByVal cTitle As String) As Boolean
        'Subroutine to generate side2 HTML code
        'Param1 = Output File
        'Param2 = Title of the Page
        On Error GoTo Endp
        Dim cDiv1 As String 'Div1
        Dim ch1 As String  'h1
        Dim cDiv1_ As String 'Div2
        Dim cDiv2 As String  'Div3

        Dim nstext As String  'Brief
        Dim brief As String   'Brief

        Dim fs As FileStream
        Dim cQuote, cGreater As Char
        cGreater = Chr(62)
        cQuote = Chr(34)
        SideHeader_2 = False
        cDiv1 = "<div id=" & cQuote & "TitleRow" & cQuote & cGreater
        ch1 = "<h1 class=" & cQuote & "dtH1" & cQuote & cGreater & cTitle & "</h1>"
        cDiv1_ = "</div>"
        cDiv2 = "</div>"

        nstext = "<div id=" & cQuote & "nstext" & cQuote & cGreater
        brief = "<br><br>"

        fs = New FileStream(cFile, FileMode.Append, FileAccess.Write)
        Dim s As New StreamWriter(fs, System.Text.Encoding.Default)
        s.BaseStream.Seek(0, SeekOrigin.End)
        ' Den Code
        s.WriteLine(cDiv1)
        s.WriteLine(ch1)
        s.WriteLine(cDiv1_)
        s.WriteLine(cDiv2)

        s.WriteLine(nstext)
        s.WriteLine(brief)

        s.Close()
        SideHeader_2 = True
        Exit Function
Endp:
        SideHeader_2 = False
    End Function

    ''' <summary>
    ''' Opens an nstext div and writes cText as one paragraph. Unlike the block and row writers,
    ''' this function does not split the text at semicolons, and the div is not closed here.
    ''' </summary>
    Public Function SideFirstText(ByVal cFile As String, ByVal cText As String) As Boolean
        On Error GoTo Endp
        Dim cDiv As String
        Dim cP As String
        Dim fs As FileStream
        Dim cQuote, cGreater As Char
        cGreater = Chr(62)
        cQuote = Chr(34)
        SideFirstText = False
        cDiv = "<div id=" & cQuote & "nstext" & cQuote & cGreater

        cP = "<p>" & cText & "</p>"

        fs = New FileStream(cFile, FileMode.Append, FileAccess.Write)
        Dim s As New StreamWriter(fs, System.Text.Encoding.Default)
        s.BaseStream.Seek(0, SeekOrigin.End)
        s.WriteLine(cDiv)
        s.WriteLine(cP)

        'Die Abschlusscodes
        s.Close()
        SideFirstText = True
        Exit Function
Endp:
        SideFirstText = False
    End Function

    ''' <summary>
    ''' Writes a dtH4 heading with cTitel, followed by cText as a paragraph and a line break.
    ''' </summary>
    Public Function SideTextBlock(ByVal cFile As String, ByVal cTitel As String, ByVal cText As String) As Boolean
        On Error GoTo Endp

        Dim cText1, ch4, cP1, cP2 As String
        Dim fs As FileStream
        Dim cQuote, cGreater As Char, brief As String
        brief = "<br>"
        cGreater = Chr(62)
        cQuote = Chr(34)

        SideTextBlock = False
        ' Each semicolon becomes a line break; for example "Start;Stop" is written as
        ' Start<br>Stop, and text without semicolons is unchanged.
        cText1 = Replace(cText, ";", brief)
        ch4 = "<h4 class=" & cQuote & "dtH4" & cQuote & cGreater & cTitel & "</h4>"
        cP1 = "<p>"
        cP2 = cText1
        ' cText is reused to hold the paragraph's closing tag plus a <br>; because the parameter
        ' is ByVal, the caller's string is not affected.
        cText = "</p>" & brief

        fs = New FileStream(cFile, FileMode.Append, FileAccess.Write)
        Dim s As New StreamWriter(fs, System.Text.Encoding.Default)
        s.BaseStream.Seek(0, SeekOrigin.End)
        s.WriteLine(ch4)
        s.WriteLine(cP1)
        s.WriteLine(cP2)
        s.WriteLine(cText)
        'Die Abschlusscodes
        s.Close()
        SideTextBlock = True
        Exit Function
Endp:
        SideTextBlock = False
    End Function

    ''' <summary>
    ''' Starts a two-column table with a header row of cTitel_1 (40% wide) and cTitel_2 (60%), and
    ''' leaves a tbody open for SideTableRow calls. SideEndTable closes it.
    ''' </summary>
    Public Function SideBeginTable(ByVal cFile As String, ByVal cTitel_1 As String, ByVal cTitel_2 As String, ByVal cTableNo As String) As Boolean
        On Error GoTo Endp

        Dim cTableSet, ctheader, ctr, ctd1_, ctd2_, ctr_ As String
        Dim fs As FileStream
        Dim cQuote, cGreater As Char
        cGreater = Chr(62)
        cQuote = Chr(34)

        SideBeginTable = False
        ' cTableNo is appended to "Table" to form the element ID, so "3" gives ID="Table3";
        ' passing different numbers gives each table on a page its own ID.
        cTableSet = "<table class=" & cQuote & "dtTABLE" & cQuote & " cellspacing=" & cQuote & "0" & cQuote & " style=" & cQuote & "WIDTH: 94%" & cQuote & " ID=" & cQuote & "Table" & cTableNo & cQuote & cGreater
        ctheader = "<thead>"
        ctr = "<tr valign=" & cQuote & "top" & cQuote & cGreater
        ctd1_ = "<th width=" & cQuote & "40%" & cQuote & cGreater & cTitel_1 & "</th>"
        ctd2_ = "<th width=" & cQuote & "60%" & cQuote & cGreater & cTitel_2 & "</th>"
        ctr_ = "</tr></thead><tbody>"

        fs = New FileStream(cFile, FileMode.Append, FileAccess.Write)
        Dim s As New StreamWriter(fs, System.Text.Encoding.Default)
        s.BaseStream.Seek(0, SeekOrigin.End)
        s.WriteLine(cTableSet)
        s.WriteLine(ctheader)

        s.WriteLine(ctr)
        s.WriteLine(ctd1_)
        s.WriteLine(ctd2_)
        s.WriteLine(ctr_)
        'Die Abschlusscodes
        s.Close()
        SideBeginTable = True
        Exit Function
Endp:
        SideBeginTable = False
    End Function

    ''' <summary>
    ''' Opens a tablediv div and a table without a header, and writes the table's first row in the
    ''' same call. The row has a 40% cell with an optional icon and a link or plain label, and a 60%
    ''' cell with the text. More rows come from TableRowIcon, and EndTableOHeader closes both the
    ''' table and the div.
    ''' </summary>
    Public Function BeginTableOHeader(ByVal cFile As String, ByVal cCIcon As String, ByVal cLinkText As String, ByVal cLHref As String, ByVal cText As String, ByVal cTableNo As String) As Boolean
        On Error GoTo Endp

        Dim cText1, cDivTabelle, cTableSet, ctr, ctd1, cTD2, cTD3, cTD4, cTR2 As String
        Dim fs As FileStream
        Dim cQuote, cGreater As Char, brief As String
        Dim cpic As String
        brief = "<br>"
        cGreater = Chr(62)
        cQuote = Chr(34)

        BeginTableOHeader = False
        cText1 = Replace(cText, ";", brief)

        cDivTabelle = "<div class=" & cQuote & "tablediv" & cQuote & cGreater

        cTableSet = "<table class=" & cQuote & "dtTABLE" & cQuote & " cellspacing=" & cQuote & "0" & cQuote & " style=" & cQuote & "WIDTH: 94%" & cQuote & " ID=" & cQuote & "Table" & cTableNo & cQuote & cGreater
        ctr = "<tr valign=" & cQuote & "top" & cQuote & cGreater
        ctd1 = "<td width=" & cQuote & "40%" & cQuote & cGreater
        ' The string "0", with surrounding spaces ignored, means no icon. Any other value is taken
        ' as a file name under pic/, so "help.gif" gives <img src="pic/help.gif">. The same test
        ' at the write step decides whether cpic is written.
        If Trim(cCIcon) <> "0" Then
            cpic = "<img src=" & cQuote & "pic/" & cCIcon & cQuote & cGreater
        End If

        ' A blank cLHref writes cLinkText as plain text; otherwise cLinkText becomes the anchor
        ' text. Both branches also close the first cell.
        If Trim(cLHref) <> "" Then
            cTD2 = "<a href=" & cQuote & cLHref & cQuote & cGreater & cLinkText & "</a></td>"
        Else
            cTD2 = cLinkText & "</td>"
        End If

        ' cTR2 holds the opening tag of the second, 60% cell in the same row.
        cTR2 = "<td width=" & cQuote & "60%" & cQuote & cGreater
        cTD3 = cText1
        cTD4 = "</td></tr>"

        fs = New FileStream(cFile, FileMode.Append, FileAccess.Write)
        Dim s As New StreamWriter(fs, System.Text.Encoding.Default)
        s.BaseStream.Seek(0, SeekOrigin.End)
        ' The div, table, row and first cell are written in this order, so the closing tags from
        ' cTD4 and EndTableOHeader match them.
        s.WriteLine(cDivTabelle)
        s.WriteLine(cTableSet)
        s.WriteLine(ctr)
        s.WriteLine(ctd1)
        If Trim(cCIcon) <> "0" Then
            s.WriteLine(cpic)
        End If

        s.WriteLine(cTD2)
        s.WriteLine(cTR2)
        s.WriteLine(cTD3)
        s.WriteLine(cTD4)

        'Die Abschlusscodes
        s.Close()
        BeginTableOHeader = True
        Exit Function
Endp:
        BeginTableOHeader = False
    End Function

    ''' <summary>
    ''' Adds one row to a table opened by BeginTableOHeader, using the same icon, link and text
    ''' rules as that function's first row.
    ''' </summary>
    Public Function TableRowIcon(ByVal cFile As String, ByVal cCIcon As String, ByVal cLinkText As String, ByVal cLHref As String, ByVal cText As String, ByVal cTableNo As String) As Boolean
        On Error GoTo Endp

        Dim ctr, ctd_1, ctd_2, ctd_3, ctr_ As String
        Dim fs As FileStream
        Dim cQuote, cGreater As Char, brief As String
        Dim cText1, cpic As String
        brief = "<br>"
        cGreater = Chr(62)
        cQuote = Chr(34)

        TableRowIcon = False
        ' Semicolons in cText become <br>, so a multi-line description can be passed as one
        ' string.
        cText1 = Replace(cText, ";", brief)

        'erste Spalte 40% 
        ctr = "<tr valign=" & cQuote & "top" & cQuote & cGreater
        ctd_1 = "<td width=" & cQuote & "40%" & cQuote & cGreater
        If Trim(cCIcon) <> "0" Then
            cpic = "<img src=" & cQuote & "pic/" & cCIcon & cQuote & cGreater
        End If
        If Trim(cLHref) <> "" Then
            ctd_2 = "<a href=" & cQuote & cLHref & cQuote & cGreater & cLinkText & "</a></td>"
        Else
            ctd_2 = cLinkText & "</td>"
        End If
        '2te Spalte 60%
        ctd_3 = "<td width=" & cQuote & "60%" & cQuote & cGreater
        ' Closes the 60% cell and the row; the table itself stays open for further rows.
        ctr_ = "</td></tr>"

        fs = New FileStream(cFile, FileMode.Append, FileAccess.Write)
        Dim s As New StreamWriter(fs, System.Text.Encoding.Default)
        s.BaseStream.Seek(0, SeekOrigin.End)
        s.WriteLine(ctr)
        s.WriteLine(ctd_1)
        If Trim(cCIcon) <> "0" Then
            s.WriteLine(cpic)
        End If

        'WriteTable
        s.WriteLine(ctd_2)
        s.WriteLine(ctd_3)
        s.WriteLine(cText1)

        'Die Abschlusscodes
        s.WriteLine(ctr_)
        s.Close()
        TableRowIcon = True
        Exit Function
Endp:
        TableRowIcon = False
    End Function

    ''' <summary>
    ''' Writes &lt;/table&gt;&lt;/div&gt;&lt;br&gt;, which closes the table and the tablediv wrapper
    ''' that BeginTableOHeader opened. Call it after the last TableRowIcon call.
    ''' </summary>
    Public Function EndTableOHeader(ByVal cFile As String) As Boolean
        On Error GoTo Endp

        Dim ctable_ As String
        Dim fs As FileStream
        EndTableOHeader = False
        ctable_ = "</table></div><br>" 'Ende ohne Header... Tabelle

        fs = New FileStream(cFile, FileMode.Append, FileAccess.Write)
        Dim s As New StreamWriter(fs, System.Text.Encoding.Default)
        s.BaseStream.Seek(0, SeekOrigin.End)
        'Den End Code schreiben
        s.WriteLine(ctable_)
        'Die Abschlusscodes
        s.Close()
        EndTableOHeader = True
        Exit Function
Endp:
        EndTableOHeader = False
    End Function

    ''' <summary>
    ''' Adds a row to a table opened by SideBeginTable: cText_Titel in bold in the first cell, and
    ''' cText in the second with its semicolons turned into &lt;br&gt;. No cell widths are set here;
    ''' the 40/60 widths come from SideBeginTable's header cells.
    ''' </summary>
    Public Function SideTableRow(ByVal cFile As String, ByVal cText_Titel As String, ByVal cText As String) As Boolean
        On Error GoTo Endp

        Dim ctr, ctd_1, ctd_2, ctd_3, ctd_4, ctr_ As String
        Dim fs As FileStream
        Dim cQuote, cGreater As Char
        Dim cText1, cBrief As String
        cBrief = "<br>"
        cText1 = Replace(cText, ";", cBrief)
        cGreater = Chr(62)
        cQuote = Chr(34)

        SideTableRow = False

        'erste Spalte 40% 
        ctr = "<tr valign=" & cQuote & "top" & cQuote & cGreater
        ctd_1 = "<td><p><b>" & cText_Titel & "</b></p></td>"
        '2te Spalte 60%
        ctd_2 = "<td><p>"
        ctd_3 = cText1
        ctd_4 = "</p></td>"
        ctr_ = "</tr>"

        fs = New FileStream(cFile, FileMode.Append, FileAccess.Write)
        Dim s As New StreamWriter(fs, System.Text.Encoding.Default)
        s.BaseStream.Seek(0, SeekOrigin.End)
        s.WriteLine(ctr)
        'WriteTable
        s.WriteLine(ctd_1)
        s.WriteLine(ctd_2)
        s.WriteLine(ctd_3)
        'Die Abschlusscodes
        s.WriteLine(ctd_4)
        s.WriteLine(ctr_)
        s.Close()
        SideTableRow = True
        Exit Function
Endp:
        SideTableRow = False
    End Function

    ''' <summary>
    ''' Closes the tbody and table begun by SideBeginTable and adds a line break after the table.
    ''' </summary>
    Public Function SideEndTable(ByVal cFile As String) As Boolean
        On Error GoTo Endp

        Dim tbody As String
        Dim fs As FileStream
        Dim cBr As String = "<br>"
        SideEndTable = False
        tbody = "</tbody></table>" + cBr

        fs = New FileStream(cFile, FileMode.Append, FileAccess.Write)
        Dim s As New StreamWriter(fs, System.Text.Encoding.Default)
        s.BaseStream.Seek(0, SeekOrigin.End)
        'Den End Code schreiben
        s.WriteLine(tbody)
        'Die Abschlusscodes
        s.Close()
        SideEndTable = True
        Exit Function
Endp:
        SideEndTable = False
    End Function

    ''' <summary>
    ''' Writes a dtH4 heading with cRTitel, then a definition list with one entry: cKText in italics
    ''' as the term, and cText with semicolons turned into &lt;br&gt; as its description.
    ''' </summary>
    Public Function ParameterRow(ByVal cFile As String, ByVal cRTitel As String, ByVal cKText As String, ByVal cText As String) As Boolean
        On Error GoTo Endp

        Dim ch4, ch4_, cRTitel1, cdttext, cdt, cdd, cddtext, cdd_ As String
        Dim fs As FileStream
        Dim cQuote, cGreater As Char
        Dim cText1, cBrief As String
        cBrief = "<br>"
        cText1 = Replace(cText, ";", cBrief)
        cGreater = Chr(62)
        cQuote = Chr(34)

        ParameterRow = False

        ch4 = "<h4 class=" & cQuote & "dtH4" & cQuote & cGreater
        ch4_ = cRTitel & "</h4>"
        cRTitel1 = "<dl><dt><i>"
        cdttext = cKText
        cdt = "</i></dt>"
        cdd = "<dd>"
        cddtext = cText1
        ' The list is closed in the same call, so each ParameterRow call produces its own separate
        ' <dl>.
        cdd_ = "</dd>" + "</dl>"

        fs = New FileStream(cFile, FileMode.Append, FileAccess.Write)
        Dim s As New StreamWriter(fs, System.Text.Encoding.Default)
        s.BaseStream.Seek(0, SeekOrigin.End)
        'den Code schreiben
        s.WriteLine(ch4)
        s.WriteLine(ch4_)
        s.WriteLine(cRTitel1)
        s.WriteLine(cdttext)
        s.WriteLine(cdt)

        s.WriteLine(cdd)
        s.WriteLine(cddtext)
        s.WriteLine(cdd_)

        'Die Abschlusscodes
        s.Close()
        ParameterRow = True
        Exit Function
Endp:
        ParameterRow = False
    End Function

    ''' <summary>
    ''' Writes a dtH4 heading with cRTitel and a paragraph whose text, with semicolons turned into
    ''' &lt;br&gt;, sits inside a span of class missing.
    ''' </summary>
    Public Function RemarksRow(ByVal cFile As String, ByVal cRTitel As String, ByVal cText As String) As Boolean
        On Error GoTo Endp

        Dim ch4, ch4_, cRTitel1, cRTitel2, cRTitel3, cRTitel4 As String
        Dim fs As FileStream
        Dim cQuote, cGreater As Char
        Dim cText1, cBrief As String
        cBrief = "<br>"
        cText1 = Replace(cText, ";", cBrief)
        cGreater = Chr(62)
        cQuote = Chr(34)

        RemarksRow = False

        ch4 = "<h4 class=" & cQuote & "dtH4" & cQuote & cGreater
        ch4_ = cRTitel & "</h4>"
        cRTitel1 = "<p>"
        'Missing
        cRTitel2 = "<span class=" & cQuote & "missing" & cQuote & cGreater
        cRTitel3 = cText1
        ' The span and paragraph are closed together, and a <br> after them separates this block
        ' from whatever is appended next.
        cRTitel4 = "</span></p>" & cBrief

        fs = New FileStream(cFile, FileMode.Append, FileAccess.Write)
        Dim s As New StreamWriter(fs, System.Text.Encoding.Default)
        s.BaseStream.Seek(0, SeekOrigin.End)

        'den Code schreiben
        s.WriteLine(ch4)
        s.WriteLine(ch4_)
        s.WriteLine(cRTitel1)
        s.WriteLine(cRTitel2)
        s.WriteLine(cRTitel3)
        s.WriteLine(cRTitel4)
        'Die Abschlusscodes
        s.Close()
        RemarksRow = True
        Exit Function
Endp:
        RemarksRow = False
    End Function

#End Region

End Module
