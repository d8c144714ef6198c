Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports System.Drawing.Color
Imports System.IO


Partial Module Funktionen

    '-------------------------------------------------------------------------------------------------
    Public Function CreateLayout_18_Html(ByVal s1 As String, ByVal s2 As String, ByVal s3 As String, ByVal s4 As String, _
                                         ByVal s5 As String, ByVal s6 As String, ByVal s7 As String, ByVal s8 As String) As Boolean

        '**************************************************************************************************************************************************

        On Error GoTo Err_CreateLayout_18

        ' The same name goes to CopyStyle and into the link tag of the head, so the page finds its
        ' stylesheet only while both use this value.
        Dim sCssFile As String = "quickhelp.css"
        ' ************************************************************

        Dim sBody As String
        Dim sBanner As String
        Dim sBannerRow As String
        Dim sBannerTable As String
        Dim sHeaderRow As String
        Dim sRunningHead As String
        Dim sProduct As String
        Dim sTableEnd As String
        Dim sDivEnd As String
        Dim sTitleRow As String
        Dim sTitleH1 As String
        Dim sTextDiv As String
        Dim sSpacer As String
        Dim sContentTable As String
        Dim sTHead As String
        Dim sTHeadRow As String
        Dim sTh As String
        Dim sThText As String
        Dim sTHeadEnd As String
        Dim sTBody As String
        Dim sTBodyRow As String
        Dim sTd As String
        Dim sContent As String
        Dim sFooter As String
        Dim sEnd As String

        ' Holds the length of s3 first and is then reused for the length of s4.
        Dim iLenght As Int32

        Dim sScript As String
        Dim sCreator As String

        Dim sr As System.IO.StreamWriter
        Dim fs As FileStream

        Dim bRet As Boolean = False

        Dim sOM1 As String
        Dim sOM2 As String
        Dim sOM3 As String
        Dim sOM4 As String
        Dim sOM5 As String
        Dim sOM6 As String
        Dim sOM7 As String
        Dim sOM8 As String
        Dim sOM9 As String
        Dim sOM10 As String
        Dim sOM11 As String
        Dim sOM12 As String

        Dim sImageBR As String
        Dim sImageNS As String

        Dim sQuote As Char
        Dim sGreater As Char

        ' ************************************************************

        Dim sFileName As String

        ' ProjectPfadSide is joined with no separator added, so it must already end with one; for
        ' example, an s2 of " intro " gives the file name "intro.html".
        sFileName = ProjectPfadSide & Trim(s2) & ".html"


        '  ******************************************************
        ' variable definitions
        '  ******************************************************

        sGreater = Chr(62)

        ' Chr(34) is the double quote and Chr(62) the greater-than sign, used to build attribute
        ' values and to close opening tags.
        sQuote = Chr(34)

        Dim sBodyText As String

        ' Three non-breaking spaces, used as the only content of the spacer paragraph so that it
        ' keeps its height.
        sImageNS = "&nbsp;&nbsp;&nbsp;"

        sImageBR = "<br>"

        ' These heading tags are overwritten by the head-section lines further down before
        ' anything is written; only sOM1 to sOM9 reach the file.
        sOM1 = "<h1>"
        sOM2 = "</h1>"
        sOM3 = "<h2>"
        sOM4 = "</h2>"
        sOM5 = "<h3>"
        sOM6 = "</h3>"
        sOM7 = "<h4>"
        sOM8 = "</h4>"
        sOM9 = "<h5>"
        sOM10 = "</h5>"
        sOM11 = "<h6>"
        sOM12 = "</h6>"


        '*******************************************************************
        ' set the content text, the copyright line and the titles
        '******************************************************************
        sBodyText = Replace(s8, vbCrLf, sImageBR)
        sCreator = "&copy; " & cCompName & ". " & ResString("904", Select_Language) & "."
        Dim sTitName As String
        If Trim(s4) = "Select" Then s4 = ""

        ' s3 loses its first 10 characters to give the page heading. For example, a 25-character
        ' s3 yields characters 11 to 25, which is 15 characters. Input of 10 characters or fewer
        ' gives an empty heading.
        iLenght = Len(s3)
        If (iLenght > 10) Then
            sTitName = Mid(s3, 11, iLenght - 10)
        Else
            sTitName = ""
        End If
        ' s4 is cut the same way to give the HTML title and the table header. When s4 has 10
        ' characters or fewer or was "Select", the heading from s3 is used instead.
        iLenght = Len(s4)
        If (iLenght > 10) Then
            sScript = Mid(s4, 11, iLenght - 10)
        Else
            sScript = sTitName
        End If

        ' The head declares the Windows-1252 charset while the writer uses Encoding.Default, so
        ' non-ASCII text shows correctly only where the system default is that code page.
        sOM1 = "<!DOCTYPE html PUBLIC " & sQuote & "-//W3C//DTD HTML 4.01 Transitional//EN" & sQuote & ">"
        sOM2 = "<html><head><title>" & sScript & "</title>"
        sOM3 = "<meta http-equiv=" & sQuote & "content-type" & sQuote & " content=" & sQuote & "text/html; charset=Windows-1252" & sQuote & ">"
        sOM4 = "<meta name=" & sQuote & "author" & sQuote & " content=" & sQuote & "QuickHelp - eBook Ebooksite.Example" & sQuote & ">"
        sOM5 = "<meta name=" & sQuote & "publisher" & sQuote & " content=" & sQuote & "QuickHelp - eBook - Example Publishing Co." & sQuote & ">"
        sOM6 = "<meta name=" & sQuote & "copyright" & sQuote & " content=" & sQuote & "QuickHelp - eBook - Example Publishing Co." & sQuote & ">"
        sOM7 = "<meta name=" & sQuote & "siteinfo" & sQuote & " content=" & sQuote & "http://www.ebooksite.example/" & sQuote & ">"
        sOM8 = "<link rel=" & sQuote & "stylesheet" & sQuote & " type=" & sQuote & "text/css" & sQuote & " href=" & sQuote & sCssFile & sQuote & ">"
        sOM9 = "</head>"
        sBody = "<body id=" & sQuote & "bodyID" & sQuote & " class=" & sQuote & "dtBODY" & sQuote & sGreater
        sBanner = "<div id=" & sQuote & "nsbanner" & sQuote & sGreater
        sBannerRow = "<div id=" & sQuote & "bannerrow1" & sQuote & sGreater
        sBannerTable = "<table class=" & sQuote & "bannerparthead" & sQuote & " cellspacing=" & sQuote & "0" & sQuote & " id=" & sQuote & "Table1" & sQuote & sGreater
        sHeaderRow = "<tr id=" & sQuote & "hdr" & sQuote & sGreater
        ' s1 is placed into the running-head cell of the banner without changes.
        sRunningHead = "<td class=" & sQuote & "runninghead" & sQuote & sGreater & s1 & "</td>"
        sProduct = "<td class=" & sQuote & "product" & sQuote & sGreater & "</td>"
        sTableEnd = "</tr></table>"
        sDivEnd = "</div>"

        sTitleRow = "<div id=" & sQuote & "TitleRow" & sQuote & sGreater
        ' The visible page heading uses the shortened s3, which may be empty.
        sTitleH1 = "<h1 class=" & sQuote & "dtH1" & sQuote & sGreater & sTitName & "</h1>"
        sTextDiv = "<div id=" & sQuote & "nstext" & sQuote & sGreater
        sSpacer = "<p>" & sImageNS & "</p>"
        sContentTable = "<table class=" & sQuote & "dtTABLE" & sQuote & " cellspacing=" & sQuote & "0" & sQuote & " style=" & sQuote & "WIDTH: 94%" & sQuote & " ID=" & sQuote & "Table2" & sQuote & sGreater
        sTHead = "<thead>"
        sTHeadRow = "<tr vAlign=" & sQuote & "top" & sQuote & sGreater
        sTh = "<th width=" & sQuote & "94%" & sQuote & sGreater
        ' The table header repeats the HTML title, so both come from s4 or fall back to the s3
        ' heading together.
        sThText = sScript
        sTHeadEnd = "</th></tr></thead>"
        sTBody = "<tbody>"
        sTBodyRow = "<tr vAlign=" & sQuote & "top" & sQuote & sGreater
        sTd = "<td>"

        sContent = "<p>" & sBodyText & "</p>"

        sFooter = "<p>" & sImageBR & sImageBR & sCreator & "</p> " & sImageBR & sImageBR
        ' Closes the cell, row, body and table opened by sTd through sContentTable, puts the
        ' footer after the table inside the nstext div, and then closes that div, the body and the
        ' document.
        sEnd = "</td></tr></tbody></table>" & sFooter & "</div></body></html>"


        '************************************************************

        If (CopyStyle(sCssFile) = False) Then
            ' Returning here means no page file was deleted or created.
            bRet = False
            CreateLayout_18_Html = bRet
            Exit Function
        Else


            ' Any old page is removed first; FileMode.Create below would also replace it.
            If System.IO.File.Exists(sFileName) = True Then
                System.IO.File.Delete(sFileName)
            End If

            fs = New FileStream(sFileName, FileMode.Create, FileAccess.Write)
            sr = New StreamWriter(fs, System.Text.Encoding.Default)
            ' The position is set to the start of the new file before the first line is written.
            sr.BaseStream.Seek(0, SeekOrigin.Begin)

            ' The writes follow the nesting of the markup, so changing their order breaks the tag
            ' structure; each string ends up on its own line.
            sr.WriteLine(sOM1)
            sr.WriteLine(sOM2)
            sr.WriteLine(sOM3)
            sr.WriteLine(sOM4)
            sr.WriteLine(sOM5)
            sr.WriteLine(sOM6)
            sr.WriteLine(sOM7)
            sr.WriteLine(sOM8)
            sr.WriteLine(sOM9)
            sr.WriteLine(sBody)
            sr.WriteLine(sBanner)
            sr.WriteLine(sBannerRow)
            sr.WriteLine(sBannerTable)
            sr.WriteLine(sHeaderRow)
            sr.WriteLine(sRunningHead)
            sr.WriteLine(sProduct)
            sr.WriteLine(sTableEnd)
            ' Closes bannerrow1; the two closing divs after the title heading close TitleRow and
            ' then nsbanner.
            sr.WriteLine(sDivEnd)
            sr.WriteLine(sTitleRow)
            sr.WriteLine(sTitleH1)
            sr.WriteLine(sDivEnd)
            sr.WriteLine(sDivEnd)
            sr.WriteLine(sTextDiv)
            sr.WriteLine(sSpacer)
            sr.WriteLine(sContentTable)
            sr.WriteLine(sTHead)
            sr.WriteLine(sTHeadRow)
            sr.WriteLine(sTh)
            sr.WriteLine(sThText)
            sr.WriteLine(sTHeadEnd)
            sr.WriteLine(sTBody)
            sr.WriteLine(sTBodyRow)
            sr.WriteLine(sTd)
            sr.WriteLine(sContent)
            sr.WriteLine(sEnd)
            ' Closing the writer flushes the buffered text and also closes the file stream
            ' underneath.
            sr.Close()

            bRet = True
            CreateLayout_18_Html = bRet
            Exit Function

        End If

' Reached through On Error from any failing step, such as deleting, creating or writing the file,
' and returns False.
Err_CreateLayout_18:
        bRet = False
        CreateLayout_18_Html = bRet
        Exit Function

        '************************************************************
    End Function

    '-------------------------------------------------------------------------------------------------------------------------------------------------


End Module
