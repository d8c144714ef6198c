Partial Module Funktionen
    'Level  3  Erstellt Dateien

    ''' <summary>
    ''' Writes one complete page to ProjectPfadSide plus the trimmed s2 plus ".html". s1 is the
    ''' running head, s5 the picture file, s6 the second table header and s8 the body text. Returns
    ''' True only when every step ran.
    ''' </summary>
    Function CreateLayout_18_Html_2(ByVal s1 As String, ByVal s2 As String, ByVal s3 As String, ByVal s4 As String, ByVal s5 As String, ByVal s6 As String, ByVal s7 As String, ByVal s8 As String) As Boolean
        On Error GoTo err_CreateLayout_18_Html_2
        '-------------------------------------------------------------------------------------------------------------------------------
        Dim cStyle As String = "quickhelp.css"
        Dim ibody As String
        Dim ibanner As String
        Dim inbanner As String
        Dim ihdr As String
        Dim itd As String
        Dim itdu As String
        Dim itdh As String
        Dim itdp As String
        Dim ihdre As String
        Dim idiv As String
        Dim Replace1 As String
        Dim cLineBrut As String
        Dim caption As String

        Dim lenc As Integer

        Dim cChar2 As Char
        Dim f As System.IO.FileStream
        Dim sw As System.IO.StreamWriter

        Dim caption2 As String

        Dim ftextulo As String

        Dim ftableu As String

        Dim ftd As String
        Dim ftdu As String
        Dim ftdo As String
        Dim ftdo2 As String
        Dim ftds As String
        Dim ftot As String
        Dim ttableo As String

        Dim ftheado As String

        Dim ftdbo As String
        Dim piclink As String

        Dim ftextude As String
        Dim ftextc As String
        Dim ftextude2 As String
        Dim ftextpara As String
        Dim fTDHu As String
        Dim ftdh As String
        Dim ftextd As String
        Dim fthead As String
        Dim ftodyo As String
        Dim ftrh As String
        Dim ftextrichtig As String
        Dim fleerzeile As String
        Dim ftdclose As String
        Dim ftextueberbg As String
        Dim ftextteilo As String
        Dim ftextteil As String
        Dim ftextteilu As String
        Dim ftextuzbg As String
        Dim Bild1 As String
        Dim ftextulu As String
        Dim ftextuds As String

        Dim fPfad As String
        Dim fCopyr As String
        Dim in1 As String


        '-------------------------------------------------------------------------------------------------------------------------------

        CreateLayout_18_Html_2 = False

        fPfad = ProjectPfadSide & Trim(s2) & ".html"

        ' Character code 62 is >. cChar2 closes the tags built below.
        cChar2 = Chr(62)

        Replace1 = "<br>"

        piclink = " alt=" & Chr(34) & "eBook www.helpbooks.example" & Chr(34)

        ' Every CRLF in s8 becomes a <br>, so the text keeps its line breaks inside the single
        ' paragraph written later.
        cLineBrut = Replace(s8, vbCrLf, Replace1, 1, -1)

        ' "Select" counts as no choice, so caption2 falls back to caption below.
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


        ' These non-breaking spaces serve as an indent and keep the spacer paragraphs from
        ' collapsing.
        itdp = "&nbsp;&nbsp;&nbsp;" 'kann als Einzug verwendet werden

        ' Unlike SideEnd, this footer has no year. cCompName here is the module value, not a
        ' parameter.
        fCopyr = "&copy; " & cCompName & ". " & ResString("904", Select_Language) & "."

        in1 = "<!DOCTYPE html PUBLIC " & Chr(34) & "-//W3C//DTD HTML 4.01 Transitional//EN" & Chr(34) & ">"
        ibody = "<html><head><title>" & caption2 & "</title>"
        ibanner = "<meta http-equiv=" & Chr(34) & "content-type" & Chr(34) & " content=" & Chr(34) & "text/html; charset=Windows-1252" & Chr(34) & ">"
        inbanner = "<meta name=" & Chr(34) & "author" & Chr(34) & " content=" & Chr(34) & "QuickHelp - eBook Helpbooks.example" & Chr(34) & ">"
        ihdr = "<meta name=" & Chr(34) & "publisher" & Chr(34) & " content=" & Chr(34) & "QuickHelp - eBook - Sample Publishing Ltd." & Chr(34) & ">"
        idiv = "<meta name=" & Chr(34) & "copyright" & Chr(34) & " content=" & Chr(34) & "QuickHelp - eBook - Sample Publishing Ltd." & Chr(34) & ">"
        ihdre = "<meta name=" & Chr(34) & "siteinfo" & Chr(34) & " content=" & Chr(34) & "http://www.helpbooks.example/" & Chr(34) & ">"
        itd = "<link rel=" & Chr(34) & "stylesheet" & Chr(34) & " type=" & Chr(34) & "text/css" & Chr(34) & " href=" & Chr(34) & cStyle & Chr(34) & ">"
        itdu = "</head>"
        itdh = "<body id=" & Chr(34) & "bodyID" & Chr(34) & " class=" & Chr(34) & "dtBODY" & Chr(34) & cChar2

        ftextulo = "<div id=" & Chr(34) & "nsbanner" & Chr(34) & cChar2

        ftd = "<div id=" & Chr(34) & "bannerrow1" & Chr(34) & cChar2
        ttableo = "<table class=" & Chr(34) & "bannerparthead" & Chr(34) & " cellspacing=" & Chr(34) & "0" & Chr(34) & " id=" & Chr(34) & "Table1" & Chr(34) & cChar2
        ftot = "<tr id=" & Chr(34) & "hdr" & Chr(34) & cChar2
        ftdo = "<td class=" & Chr(34) & "runninghead" & Chr(34) & cChar2 & s1 & "</td>"
        ftdo2 = "<td class=" & Chr(34) & "product" & Chr(34) & cChar2 & "</td>"
        ftds = "</tr></table>"
        ftdbo = "</div>"

        'Überschrift

        ftextude = "<div id=" & Chr(34) & "TitleRow" & Chr(34) & cChar2
        ftextc = "<h1 class=" & Chr(34) & "dtH1" & Chr(34) & cChar2 & caption & "</h1>"
        ftextude2 = "<div id=" & Chr(34) & "nstext" & Chr(34) & cChar2


        ftextpara = "<p>" & itdp & "</p>"

        ftableu = "<table class=" & Chr(34) & "dtTABLE" & Chr(34) & " cellspacing=" & Chr(34) & "0" & Chr(34) & " style=" & Chr(34) & "WIDTH: 94%" & Chr(34) & " ID=" & Chr(34) & "Table2" & Chr(34) & cChar2

        ftheado = "<thead>"

        fTDHu = "<tr vAlign=" & Chr(34) & "top" & Chr(34) & cChar2
        ftdh = "<th width=" & Chr(34) & "94%" & Chr(34) & cChar2

        'Text
        ftextd = caption2

        fthead = "</th></tr></thead>"

        ftodyo = "<tbody>"


        ftrh = "<tr vAlign=" & Chr(34) & "top" & Chr(34) & cChar2

        ftdu = "<td>"

        ftextrichtig = "<p>" & cLineBrut & "</p>"
        fleerzeile = "<P></P>"
        ftdclose = "</td></tr></tbody></table>"

        ftextueberbg = "<p>" & itdp & "</p>"
        ftextteilo = "<table class=" & Chr(34) & "dtTABLE" & Chr(34) & " cellspacing=" & Chr(34) & "0" & Chr(34) & " style=" & Chr(34) & "WIDTH: 94%" & Chr(34) & cChar2
        ftextteil = s6
        ftextteilu = "</th></tr></thead><tbody>"
        ftextuzbg = "<td style=" & Chr(34) & "text-align: center;" & Chr(34) & cChar2

        ' The picture is referenced relative to the page, so it must lie in a pic folder beside
        ' the html file.
        Bild1 = "<img src=" & Chr(34) & "pic/" & s5 & Chr(34) & piclink & cChar2 & Replace1

        ftextulu = "<p>" & Replace1 & Replace1 & fCopyr & "</p> " & Replace1 & Replace1

        ftextuds = "</td></tr></tbody></table>" & ftextulu & "</div></body></html>"


        ' The stylesheet is copied before the page is touched. If the copy fails, an existing page
        ' stays as it was.
        If CopyStyle(cStyle) = False Then
            CreateLayout_18_Html_2 = False
            Exit Function
        End If

        'Kopfdatei und Seitendatei erstellen
        If System.IO.File.Exists(fPfad) Then
            ' Any earlier page of the same name is replaced, not appended to.
            System.IO.File.Delete(fPfad)
        End If
        f = New System.IO.FileStream(fPfad, IO.FileMode.Create, IO.FileAccess.Write)
        ' Encoding.Default is the system ANSI code page. It matches the charset=Windows-1252 meta
        ' line only where that is the active code page.
        sw = New System.IO.StreamWriter(f, System.Text.Encoding.Default)

        ' A newly created file already starts at position 0, so this seek changes nothing.
        sw.BaseStream.Seek(0, IO.SeekOrigin.Begin)

        'nicht offen im Browser erkennbar
        sw.WriteLine(in1)
        sw.WriteLine(ibody)

        sw.WriteLine(ibanner)
        sw.WriteLine(inbanner)
        sw.WriteLine(ihdr)
        sw.WriteLine(idiv)
        sw.WriteLine(ihdre)
        sw.WriteLine(itd)

        sw.WriteLine(itdu)

        sw.WriteLine(itdh)
        sw.WriteLine(ftextulo)
        sw.WriteLine(ftd)

        sw.WriteLine(ttableo)
        sw.WriteLine(ftot)
        sw.WriteLine(ftdo)
        sw.WriteLine(ftdo2)
        sw.WriteLine(ftds)
        sw.WriteLine(ftdbo)

        'Überschrift
        sw.WriteLine(ftextude)
        sw.WriteLine(ftextc)
        ' The first </div> closes TitleRow and the second closes nsbanner. bannerrow1 was already
        ' closed after the banner table.
        sw.WriteLine(ftdbo)
        sw.WriteLine(ftdbo)

        sw.WriteLine(ftextude2)
        sw.WriteLine(ftextpara)

        sw.WriteLine(ftableu)
        sw.WriteLine(ftheado)
        sw.WriteLine(fTDHu)
        sw.WriteLine(ftdh)
        sw.WriteLine(ftextd)
        sw.WriteLine(fthead)
        sw.WriteLine(ftodyo)

        sw.WriteLine(ftrh)
        sw.WriteLine(ftdu)

        'Text wird eingefügt
        sw.WriteLine(ftextrichtig)

        sw.WriteLine(fleerzeile)

        'Footer
        sw.WriteLine(ftdclose)
        sw.WriteLine(ftextueberbg)

        sw.WriteLine(ftextteilo)
        sw.WriteLine(ftheado)
        sw.WriteLine(ftrh)
        sw.WriteLine(ftdh)
        sw.WriteLine(ftextteil)
        sw.WriteLine(ftextteilu)

        sw.WriteLine(ftrh)
        sw.WriteLine(ftextuzbg)
        sw.WriteLine(Bild1)
        sw.WriteLine(ftextuds)


        ' Close flushes the buffered text. Until this runs, the file may be incomplete on disk.
        sw.Close()

        CreateLayout_18_Html_2 = True

        Exit Function
' Any runtime error in the function ends here and reports False.
err_CreateLayout_18_Html_2:
        CreateLayout_18_Html_2 = False

    End Function

    ''' <summary>
    ''' Writes only the doctype, head and opening body tag, replacing any existing cFile. No div is
    ''' opened here. The content written afterwards must open the div that SideEnd closes.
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

        Dim cChar2 As Char
        '-------------------------------------------
        SideBegin = False

        cChar2 = Chr(62)

        'Kopfdatei und Seitendatei erstellen

        S0 = "<!DOCTYPE html PUBLIC " & Chr(34) & "-//W3C//DTD HTML 4.01 Transitional//EN" & Chr(34) & ">"

        s1 = "<html><head><title>" & cSideTitel & "</title>"

        s2 = "<meta http-equiv=" & Chr(34) & "content-type" & Chr(34) & " content=" & Chr(34) & "text/html; charset=Windows-1252" & Chr(34) & ">"
        s3 = "<meta name=" & Chr(34) & "author" & Chr(34) & " content=" & Chr(34) & "QuickHelp - eBook Helpbooks.example" & Chr(34) & ">"
        s4 = "<meta name=" & Chr(34) & "publisher" & Chr(34) & " content=" & Chr(34) & "QuickHelp - eBook - Sample Publishing Ltd." & Chr(34) & ">"
        s5 = "<meta name=" & Chr(34) & "copyright" & Chr(34) & " content=" & Chr(34) & "QuickHelp - eBook - Sample Publishing Ltd." & Chr(34) & ">"
        s6 = "<meta name=" & Chr(34) & "siteinfo" & Chr(34) & " content=" & Chr(34) & "http://www.helpbooks.example/" & Chr(34) & ">"
        s7 = "<link rel=" & Chr(34) & "stylesheet" & Chr(34) & " type=" & Chr(34) & "text/css" & Chr(34) & " href=" & Chr(34) & cStyle & Chr(34) & ">"
        s8 = "</head>"
        s9 = "<body id=" & Chr(34) & "bodyID" & Chr(34) & " class=" & Chr(34) & "dtBODY" & Chr(34) & cChar2

        If System.IO.File.Exists(cFile) Then
            System.IO.File.Delete(cFile)
        End If

        f = New System.IO.FileStream(cFile, IO.FileMode.Create, IO.FileAccess.Write)
        sw = New System.IO.StreamWriter(f, System.Text.Encoding.Default)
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
' Any runtime error returns False, and cFile may then be partly written.
Err_SideBegin:

        SideBegin = False
        Exit Function

    End Function

    ''' <summary>
    ''' Appends the footer to cFile. FileMode.Append creates the file if it does not exist, so a
    ''' missing SideBegin call goes unnoticed. Meant to run after SideBegin and the page content.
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
        S8 = "</div></body></html>"

        'Alles wird in die Datei gebracht und geschlossen
        f = New System.IO.FileStream(cFile, IO.FileMode.Append, IO.FileAccess.Write)
        sw = New System.IO.StreamWriter(f, System.Text.Encoding.Default)
        ' Append mode already positions at the end, so this seek only confirms it.
        sw.BaseStream.Seek(0, IO.SeekOrigin.End)

        sw.WriteLine(S1)
        sw.WriteLine(S2)
        sw.WriteLine(S3)
        sw.WriteLine(S4)
        sw.WriteLine(S5)
        sw.WriteLine(S6)
        sw.WriteLine(S7)
        ' Closes the content div, body and html that SideBegin and the content left open.
        sw.WriteLine(S8)

        sw.Close()

        SideEnd = True

        Exit Function
Err_SideEnd:
        SideEnd = False
        Exit Function
    End Function

End Module
