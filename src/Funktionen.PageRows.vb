' Appends HTML help-page sections to the end of a file, one section per call. Each function builds
' an h4 heading from the title, then its body markup, and opens the target file in append mode
' with the system default encoding. It then writes the pieces line by line and returns True, or
' False when an error is raised or there is nothing to write. No state is shared between calls,
' since each call opens and closes the file itself, so the sections appear in the file in the
' order the functions are called.
Imports System.IO
Imports Microsoft.Win32
Imports System.Data.OleDb
Imports System.Windows.Forms

Partial Module Funktionen

    Function ExampleRow(ByVal cFile As String, ByVal cBorder As String, ByVal cRTitel As String, ByVal cText As String) As Boolean

        On Error GoTo OpenFileErr

        Dim cHeader As String
        Dim cCodeHead As String
        Dim cCodeFoot As String
        Dim cCode As String
        Dim cFooter As String
        Dim cBr As String = "<br>"
        Dim cGreater As Char
        Dim cQuote As Char
        Dim cTextReplace As String

        ' Semicolons in the text become line breaks, so one parameter can carry several lines; for
        ' example "a;b" is written as "a<br>b".
        cTextReplace = Replace(cText, ";", cBr)

        ' ChrW(62) is '>' and ChrW(34) is the double quote, used to build attribute values inside
        ' the tags.
        cGreater = ChrW(62)
        cQuote = ChrW(34)


        ExampleRow = False

        ' Only the trimmed value "Yes" selects the boxed syntax layout; every other value gives
        ' the heading-plus-pre layout.
        If Trim(cBorder) = "Yes" Then

            cHeader = "<h4 class=" & cQuote & "dtH4" & cQuote & cGreater & cRTitel & "</h4>"
            cCodeHead = "<div class=" & cQuote & "syntax" & cQuote & cGreater
            ' This second opening div pairs with the double "</div></div>" in the footer.
            cCodeFoot = "<div>"
            cCode = cTextReplace
            cFooter = "</div></div>" & cBr
        Else

            ' In this layout the h4 tag is split across two written lines: the title, written
            ' next, closes the heading and opens the paragraph.
            cHeader = "<h4 class=" & cQuote & "dtH4" & cQuote & cGreater
            cCodeHead = cRTitel & "</h4><p>"
            cCodeFoot = "<pre class=" & cQuote & "code" & cQuote & cGreater
            cCode = cTextReplace
            cFooter = "</pre></p>" & cBr
        End If


        ' FileMode.Append creates the file if it does not exist and writes after any existing
        ' content, so earlier sections stay in place.
        Dim StreamObj As FileStream = New FileStream(cFile, FileMode.Append, FileAccess.Write)
        Dim WriteObj As New StreamWriter(StreamObj, System.Text.Encoding.Default)

        WriteObj.BaseStream.Seek(0, SeekOrigin.End)

        WriteObj.WriteLine(cHeader)
        WriteObj.WriteLine(cCodeHead)
        WriteObj.WriteLine(cCodeFoot)
        WriteObj.WriteLine(cCode)
        WriteObj.WriteLine(cFooter)

        WriteObj.Close()

        ExampleRow = True

        Exit Function

' Any error from opening or writing the file ends up here, and the caller sees only False.
OpenFileErr:
        ExampleRow = False
    End Function

    Function ScreenShotRow(ByVal cFile As String, ByVal cRTitel As String, ByVal cText As String, ByVal cPicFile As String, ByVal cAusr As String) As Boolean

        On Error GoTo OpenFileErr

        Dim cHeader As String
        Dim cCodeHead As String
        Dim cCodeFoot As String
        Dim cCode As String
        Dim cFooter As String
        Dim cBr As String = "<br>"
        Dim cCodeline As String
        Dim cGreater As Char
        Dim cQuote As Char
        Dim cTextReplace As String

        cTextReplace = Replace(cText, ";", cBr)

        cGreater = ChrW(62)
        cQuote = ChrW(34)

        ScreenShotRow = False

        cHeader = "<h4 class=" & cQuote & "dtH4" & cQuote & cGreater
        cCodeHead = cRTitel & "</h4><p>"
        cCodeFoot = cTextReplace & "</p>"

        ' "Yes" left-aligns the image block; any other value centers it.
        If Trim(cAusr) = "Yes" Then
            cCode = "<div style=" & cQuote & "text-align: left;" & cQuote & cGreater
        Else
            cCode = "<div style=" & cQuote & "text-align: center;" & cQuote & cGreater
        End If

        ' The image path is relative to the page, for example cPicFile "shot.png" gives
        ' src="pic/shot.png".
        cCodeline = "<img src=" & cQuote & "pic/" & cPicFile & cQuote & cGreater
        cFooter = "</div>" & cBr

        Dim StreamObj As FileStream = New FileStream(cFile, FileMode.Append, FileAccess.Write)
        Dim WriteObj As New StreamWriter(StreamObj, System.Text.Encoding.Default)

        WriteObj.BaseStream.Seek(0, SeekOrigin.End)

        WriteObj.WriteLine(cHeader)
        WriteObj.WriteLine(cCodeHead)
        WriteObj.WriteLine(cCodeFoot)
        WriteObj.WriteLine(cCode)
        WriteObj.WriteLine(cCodeline)
        WriteObj.WriteLine(cFooter)

        WriteObj.Close()

        ScreenShotRow = True

        Exit Function

OpenFileErr:
        ScreenShotRow = False
    End Function

    Function SeeAlsoRow(ByVal cFile As String, ByVal cRTitel As String, ByVal cText As String) As Boolean

        On Error GoTo OpenFileErr

        Dim cHeader As String
        Dim cCodeHead As String
        Dim cCodeFoot As String
        Dim cCode As String
        Dim cCodeLine As String
        Dim cFooter As String
        Dim cTrenner As String
        Dim cBr As String = "<br>"
        Dim nPos As Integer
        Dim nCounts As Integer
        Dim i As Integer
        Dim cZeichen As String
        Dim nLenght As Integer
        Dim nPosStart As Integer
        Dim nPosEnd As Integer
        Dim nLenTitel As Integer
        Dim nLinkNr As Integer
        Dim cLink As String
        Dim cTitel As String
        Dim cGreater As Char
        Dim cQuote As Char

        cGreater = ChrW(62)
        cQuote = ChrW(34)

        SeeAlsoRow = False

        nCounts = 0
        nLenght = Len(cText)

        ' Each '#' ends one "Title:link" entry, so counting them gives the number of links to
        ' write.
        For i = 1 To nLenght
            cZeichen = Mid(cText, i, 1)

            If Trim(cZeichen) = "#" Then
                nCounts = nCounts + 1
            End If
        Next

        ' Without any '#' there is no link to write, so the function returns False before the file
        ' is opened.
        If nCounts = 0 Then
            SeeAlsoRow = False

            Exit Function
        End If

        cHeader = "<h4 class=" & cQuote & "dtH4" & cQuote & cGreater
        cCodeHead = cRTitel & "</h4>"
        cCodeFoot = "<p>"
        cCode = ""
        cCodeLine = ""
        cTrenner = " | "
        cFooter = "</p>" & cBr

        Dim StreamObj As FileStream = New FileStream(cFile, FileMode.Append, FileAccess.Write)
        Dim WriteObj As New StreamWriter(StreamObj, System.Text.Encoding.Default)

        WriteObj.BaseStream.Seek(0, SeekOrigin.End)

        WriteObj.WriteLine(cHeader)
        WriteObj.WriteLine(cCodeHead)
        WriteObj.WriteLine(cCodeFoot)

        nPos = 1
        nLinkNr = 1

        ' The loop runs nCounts+1 times; on the last pass no further '#' is found and nothing is
        ' written.
        For i = 0 To nCounts

            nPosStart = InStr(nPos, cText, "#", CompareMethod.Text)

            If nPosStart > 0 Then

                ' The title ends at the first ':' at or after nPos. If that ':' lies beyond
                ' this '#', the negative length makes Mid raise, and the function closes the
                ' file and returns False after the header is already appended.
                nPosEnd = InStr(nPos, cText, ":", CompareMethod.Text)

                If nPosEnd > 0 Then

                    ' Example: with "Home:index.htm#", nPos=1, nPosEnd=5 and nPosStart=15 give
                    ' title Mid(1,4)="Home" and link Mid(6,9)="index.htm".
                    nLenTitel = nPosEnd - nPos
                    cTitel = Mid(cText, nPos, nLenTitel)
                    nPosEnd = nPosEnd + 1

                    nLenTitel = nPosStart - nPosEnd
                    cLink = Mid(cText, nPosEnd, nLenTitel)


                    cCode = "<a href=" & cQuote & cLink & cQuote & cGreater
                    cCodeLine = cTitel & "</a>"

                    WriteObj.WriteLine(cCode)
                    WriteObj.WriteLine(cCodeLine)

                    ' The " | " separator goes between links but not after the last one, because
                    ' nLinkNr counts the links written so far.
                    If nLinkNr < nCounts Then
                        WriteObj.WriteLine(cTrenner)
                    End If

                    nLinkNr = nLinkNr + 1
                    ' The next entry starts right after this '#', so any spaces there become part
                    ' of the next title.
                    nPos = nPosStart + 1

                End If
            End If

        Next

        WriteObj.WriteLine(cFooter)

        WriteObj.Close()
        SeeAlsoRow = True

        Exit Function

OpenFileErr:
        ' The writer is closed only if it was created, because the error may come before the file
        ' is opened.
        If Not WriteObj Is Nothing Then WriteObj.Close()
        SeeAlsoRow = False
    End Function


End Module
