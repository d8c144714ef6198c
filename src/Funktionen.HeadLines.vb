' Builds the pieces of a browser-readable HTML help page. HeadLine hands out the lines of a fixed
' HTML 4.01 head one index at a time. HeadJava does the same for a JavaScript function that opens
' an image popup, and PopUpFile writes the page that popup loads. HeadJava's script and PopUpFile
' agree on the page name: "p", plus the image file name without its last four characters, plus
' ".html". Both image routines size the picture from ZweiDrittelPic and ScreenPictureSize. A
' runtime error in any function is turned into an empty string or False rather than raised.
Option Strict Off
Option Explicit On

Imports System.Drawing.Text
Imports System.IO
Imports System.Math
Imports System
Imports VB = Microsoft.VisualBasic

Partial Module Funktionen

    ' --------------------------------------------------------------
    ' Liefert den Header für onlineHilfe die im Browser geöffnet werden KANN
    ' --------------------------------------------------------------
    Public Function HeadLine(ByVal sLineNo As Integer, ByVal csStyle As String) As String
        ' Any runtime error jumps to GetError, which returns the empty returnValue.
        On Error GoTo GetError
        Dim returnValue As String = ""
        Dim cap As Char = """"
        ' s0 holds the closing head tag, so index 12 maps to s0 while 1 to 11 map to s1 to s11.
        Dim s0, s1, s2, s3, s4, s5, s6, s7, s8, s9, s10, s11 As String

        s1 = "<!DOCTYPE" & " html PUBLIC " & cap & "-//W3C//DTD HTML 4.01 Transitional //EN" & cap & ">"
        s2 = "<html><head>"
        ' The title is split into an opening line (index 3) and a closing line (index 4), leaving
        ' the caller to write the title text between them.
        s3 = "<title>" : s4 = "</title>"
        s5 = "<meta http-equiv=" & cap & "content-type" & cap & " content=" & cap & "text/html; charset=ISO-8859-1" & cap & ">"
        s6 = "<meta http-equiv=" & cap & "content-Style-Type" & cap & " content=" & cap & "text/css" & cap & ">"
        ' csStyle goes into the href as given, without any escaping.
        s7 = "<link rel=" & cap & "stylesheet" & cap & " href=" & cap & csStyle & cap & ">"
        s8 = "<meta name=" & cap & "author" & cap & " content=" & cap & "eBook Example Books" & cap & ">"
        s9 = "<meta name=" & cap & "publisher" & cap & " content=" & cap & "eBook - Sample Publishing Ltd." & cap & ">"
        s10 = "<meta name=" & cap & "copyright" & cap & " content=" & cap & "eBook - Sample Publishing Ltd." & cap & ">"
        s11 = "<meta name=" & cap & "siteinfo" & cap & " content=" & cap & "http://www.ebook-help.example/" & cap & ">"
        s0 = "</head>"

        ' The head is assembled by requesting indexes 1 to 12 in order, one line per call.
        Select Case sLineNo
            Case 1 : Return s1
            Case 2 : Return s2
            Case 3 : Return s3
            Case 4 : Return s4
            Case 5 : Return s5
            Case 6 : Return s6
            Case 7 : Return s7
            Case 8 : Return s8
            Case 9 : Return s9
            Case 10 : Return s10
            Case 11 : Return s11
            Case 12 : Return s0
        End Select
        ' An index outside 1 to 12 matches no case and returns the function's default value,
        ' Nothing, not the empty returnValue.
        Exit Function
GetError:
        Return returnValue
    End Function

    ' --------------------------------------------------------------
    ' Header und Funktion für onlineHilfe die im BROWSER geöffnet werden KANN
    ' --------------------------------------------------------------
    Public Function HeadJava(ByVal sPicFile As String, ByVal sZeile As Integer) As String
        ' Any error lands in GetError and yields "", including a name of one to three characters,
        ' where Mid gets a negative length.
        On Error GoTo GetError
        Dim eFile As Integer = Len(sPicFile)
        Dim iPic As Integer = ZweiDrittelPic(sPicFile)
        Dim sFile, sWidth, sHigh As String
        Dim iWidth, iPercent As Integer

        Dim cgs As Char = ">"
        Dim cap As Char = """" : Dim csp As Char = "'"
        Dim s1, s2, s3, s4, s5, s6, s7, s8, s9, s10, s11, s12, s13, s14 As String
        HeadJava = ""
        'Aufbau für Grafik

        If eFile > 0 Then
            ' Dropping the last four characters strips an extension such as ".jpg", so "bild.jpg"
            ' gives sFile "bild" and the script function pbild.
            eFile = eFile - 4
            sFile = Mid(sPicFile, 1, eFile)
        Else
            HeadJava = ""
            Return HeadJava
        End If

        ' The popup width is the ZweiDrittelPic value, raised to at least 300 and then enlarged by
        ' 6.6 percent. With 300, the product 300 / 100 * 6.6 = 19.8 is rounded to 20 on assignment
        ' to the Integer, giving 320.
        If iPic > 0 Then
            If iPic < 300 Then iPic = 300
            iPercent = iPic / 100 * 6.6
            iWidth = iPic + iPercent
            sWidth = CStr(iWidth)
        Else
            sWidth = "0"
        End If

        If CInt(sWidth) > 0 Then
            ' The height comes from ScreenPictureSize for that width and is set to 245 when below
            ' 240. It is then enlarged by 23 percent: 245 gives 56.35, rounded to 56, so 301. iPic
            ' is reused here to hold the height.
            iWidth = ScreenPictureSize(sPicFile, CInt(sWidth), 2)
            If iWidth < 240 Then iWidth = 245
            iPercent = iWidth / 100 * 23
            iPic = iWidth + iPercent
            sHigh = CStr(iPic)
        Else
            ' When no width was found, both script variables breite and hoehe become 0.
            sHigh = "0"
        End If
        s1 = "<script language=" & cap & "JavaScript" & cap & cgs   'auf Grund der Javasyntax ist es so
        s2 = "function p" & sFile & "()"             'PopUPFunktion wird erzeugt
        s3 = "{"                                        'Beginn der Funktion
        s4 = " var breite=" & sWidth & ";"              'berechnen der Bildbreite
        s5 = " var hoehe=" & sHigh & ";"                'berechnen der Bildhoehe
        ' The window is centred by taking half the available screen size minus half the window
        ' size on each axis.
        s6 = " var positionX=((screen.availWidth / 2) - breite / 2);"   'Einschränkung der PositionX
        s7 = " var positionY=((screen.availHeight / 2) - hoehe / 2);"   'Einschränkung der PositionY
        ' The url points to p<name>.html, the page PopUpFile writes for the same image.
        s8 = " var url=" & csp & "p" & sFile & ".html" & csp & ";"    'Einbau der PicureUrl
        ' The window opens empty at top and left 10000, is resized and moved to the centred
        ' position, and only then receives the url. The quote pairs splice the script variables
        ' breite and hoehe into the feature string.
        s9 = " pop=window.open(" & csp & csp & "," & csp & csp & "," & csp & "toolbar=0,location=0,directories=0,status=0,menubar=0,scrollbars=0,resizable=0,fullscreen=0,width=" & csp & "+breite+" & csp & ",height=" & csp & "+hoehe+" & csp & ",top=10000,left=10000" & csp & ");"
        s10 = " pop.resizeTo(breite,hoehe);"            'Setzen der Bildgröße
        s11 = " pop.moveTo(positionX,positionY);"       'Ausrichten der Bildposition
        s12 = " pop.location=url;"                      'Aktionieren der Bildanzeige
        s13 = "}"                                       'Ende der Funktion
        s14 = "</script>"

        ' Lines are requested with sZeile 1 to 14; any other value returns "".
        Select Case sZeile
            Case 1 : HeadJava = s1
            Case 2 : HeadJava = s2
            Case 3 : HeadJava = s3
            Case 4 : HeadJava = s4
            Case 5 : HeadJava = s5
            Case 6 : HeadJava = s6
            Case 7 : HeadJava = s7
            Case 8 : HeadJava = s8
            Case 9 : HeadJava = s9
            Case 10 : HeadJava = s10
            Case 11 : HeadJava = s11
            Case 12 : HeadJava = s12
            Case 13 : HeadJava = s13
            Case 14 : HeadJava = s14
        End Select
        ' Returning here keeps successful calls from falling into the error handler below.
        Return HeadJava
GetError:
        HeadJava = ""
        Return HeadJava
    End Function

    ' --------------------------------------------------------------
    ' Erzeugt PopUp Dateien der aktuell angeclickten Grafik
    ' --------------------------------------------------------------
    Public Function PopUpFile(ByVal sPicFile As String, ByVal sKTitel As String, ByVal sStyle As String) As Boolean

        ' Returns True only after the whole page is written; each early exit and any runtime error
        ' give False.
        On Error GoTo GetError
        Dim cgs As Char = ">"
        Dim cap As Char = """"
        Dim s1, s2, s3, s4, s5, s6, s7, s8, s9, s10, s11, s12, s13, s14, s15, s16, s17, s18, s19, s20 As String
        Dim sBreak, sFile, sPopUpFile As String, WriteToFile As System.IO.StreamWriter
        Dim eFile As Integer, FileNameStream As FileStream, sImageAlt, sPicKenngroesse, sScreenPic As String
        Dim iPicKenngroesse As Integer, iPic As Integer

        PopUpFile = False
        sBreak = "<br>"
        ' Unlike HeadJava, this page uses the ZweiDrittelPic value unchanged as the image width,
        ' without the 300 minimum or the 6.6 percent.
        iPic = ZweiDrittelPic(sPicFile)      'Ermitteln zwei drittel Grafik
        sImageAlt = " alt=" & cap & "eBook www.ebook-help.example" & cap

        eFile = Len(sPicFile)
        If eFile > 0 Then
            ' This is the same four-character strip as in HeadJava, so both derive the same page
            ' name.
            eFile = eFile - 4
            sFile = Mid(sPicFile, 1, eFile)
        Else
            PopUpFile = False
            Return PopUpFile
        End If

        ' A non-positive width returns False before any file is touched.
        If iPic > 0 Then
            sScreenPic = CStr(iPic)
        Else
            PopUpFile = False
            Return PopUpFile
        End If

        If CInt(sScreenPic) > 0 Then
            ' The image height comes from ScreenPictureSize for that width; unlike HeadJava, no
            ' minimum or percentage is applied.
            iPicKenngroesse = ScreenPictureSize(sPicFile, CInt(sScreenPic), 2)
            sPicKenngroesse = CStr(iPicKenngroesse)
        Else
            PopUpFile = False
            Return PopUpFile
        End If
        ' The page is placed in main.ProjectPfadSide as p<name>.html, with Trim applied to the
        ' stripped name only here.
        sPopUpFile = main.ProjectPfadSide & "p" & Trim(sFile) & ".html"

        s1 = "<!DOCTYPE" & " html PUBLIC " & cap & "-//W3C//DTD HTML 4.01 Transitional //EN" & cap & ">"
        s2 = "<html><head>"
        s3 = "<title>" & "PopUp: " & sKTitel & "</title>"
        s4 = "<meta http-equiv=" & cap & "content-type" & cap & " content=" & cap & "text/html; charset=ISO-8859-1" & cap & ">"
        s5 = "<meta http-equiv=" & cap & "content-Style-Type" & cap & " content=" & cap & "text/css" & cap & ">"
        s6 = "<link rel=" & cap & "stylesheet" & cap & " href=" & cap & sStyle & cap & ">"
        s7 = "<meta name=" & cap & "author" & cap & " content=" & cap & "eBook Example Books" & cap & ">"
        s8 = "<meta name=" & cap & "publisher" & cap & " content=" & cap & "eBook - Sample Publishing Ltd." & cap & ">"
        s9 = "<meta name=" & cap & "copyright" & cap & " content=" & cap & "eBook - Sample Publishing Ltd." & cap & ">"
        s10 = "<meta name=" & cap & "siteinfo" & cap & " content=" & cap & "http://www.ebook-help.example/" & cap & ">"
        s11 = "</head>"
        s12 = "<body style=" & cap & "background-color: rgb(194, 228, 255);" & cap & cgs
        s13 = "<div align=" & cap & "center" & cap & cgs
        ' The table width and the image width both use sScreenPic in pixels.
        s14 = "<table cellpadding=" & cap & "2" & cap & " cellspacing=" & cap & "2" & cap & " border=" & cap & "0" & cap & " style=" & cap & "text-align: center; width: " & sScreenPic & "px;" & cap & cgs
        s15 = "<tbody><tr>"
        s16 = "<td style=" & cap & "vertical-align: top; text-align: center;" & cap & cgs
        s17 = "<h6>" & sKTitel & "</h6>"
        s18 = "</td></tr><tr>"
        ' The image is referenced in a pic subfolder relative to the page, with the computed width
        ' and height set as inline style.
        s19 = "<img src=" & cap & "pic/" & sPicFile & cap & sImageAlt & " style=" & cap & "width: " & sScreenPic & "px;  height: " & sPicKenngroesse & "px;" & cap & cgs & sBreak
        s20 = "</div></td></tr></tbody></table></body></html>"

        '------------------------------------------------------------------------------------------
        If System.IO.File.Exists(sPopUpFile) Then
            System.IO.File.Delete(sPopUpFile)
        End If
        FileNameStream = New FileStream(sPopUpFile, FileMode.Create, FileAccess.Write)
        WriteToFile = New StreamWriter(FileNameStream, System.Text.Encoding.Default)
        WriteToFile.BaseStream.Seek(0, SeekOrigin.Begin)
        WriteToFile.WriteLine(s1)
        WriteToFile.WriteLine(s2)
        WriteToFile.WriteLine(s3)
        WriteToFile.WriteLine(s4)
        WriteToFile.WriteLine(s5)
        WriteToFile.WriteLine(s6)
        WriteToFile.WriteLine(s7)
        WriteToFile.WriteLine(s8)
        WriteToFile.WriteLine(s9)
        WriteToFile.WriteLine(s10)
        WriteToFile.WriteLine(s11)
        WriteToFile.WriteLine(s12)
        WriteToFile.WriteLine(s13)
        WriteToFile.WriteLine(s14)
        WriteToFile.WriteLine(s15)
        WriteToFile.WriteLine(s16)
        WriteToFile.WriteLine(s17)
        WriteToFile.WriteLine(s18)
        ' s16 is written a second time to open the second-row cell that holds the image, after s18
        ' closed the title row.
        WriteToFile.WriteLine(s16)
        WriteToFile.WriteLine(s19)
        WriteToFile.WriteLine(s20)
        WriteToFile.Close()
        PopUpFile = True
        Return PopUpFile
GetError:
        PopUpFile = False
        Return PopUpFile
    End Function

End Module
