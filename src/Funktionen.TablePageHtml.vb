Imports System.IO
Imports System.Text

Partial Module Funktionen
    ''' <summary>
    ''' Builds the page cSideNo + ".html" from the definition file cSideNo + ".tbl", one output step
    ''' per input line chosen by the line's first character. Returns True only when every step
    ''' succeeded, including the final SideEnd. A missing .tbl file, a failed CopyStyle or any
    ''' failed writer step returns False.
    ''' </summary>
    Public Function CreateHelpSite(ByVal cSideNo As String, ByVal cKapitel As String, ByVal cRubrik As String) As Boolean
        ' Any runtime error in this function jumps to ErrHandel1 and the function returns False.
        ' Examples are a malformed line that gives Mid a negative length, or a failed File.Copy.
        On Error GoTo ErrHandel1

        Dim cBriefkopfName As String
        Dim lReturn As Boolean
        Dim nCount As Integer
        Dim cFinalTemplate As String 'A for Start Header  I for Insert T for  Table     C for Column Definitions 
        Dim nIndex As Integer
        Dim nIndexTemp As Integer
        Dim cFirstParrameter As String
        Dim cSecondParameter As String
        Dim cThirdParameter As String
        Dim cFourthParameter As String
        Dim nGraficExist As Integer
        Dim lOpenTable As Boolean
        Dim [cType] As String
        Dim cGifExtension As String
        Dim cSourceFile As String
        Dim cTableSource As String
        Dim cTableTarget As String
        Dim nCountTemp As Integer
        Dim cHeader1Temp As String
        Dim cHeader2Temp As String
        Dim fs As FileStream
        Dim rd As StreamReader
        Dim strLine As String
        Dim cTrenner As String

        ' Chr(149) is the field separator inside every .tbl line, and the type letter stands
        ' before the first separator. Every search below uses vbBinaryCompare, so only this exact
        ' character counts as a separator.
        cTrenner = Chr(149)
        cBriefkopfName = main.cCssName
        lReturn = False
        cTableSource = main.ProjectLayoutIni_tbl
        ' The base folders are joined by plain concatenation, so they must already end with a path
        ' separator. Otherwise cSideNo is glued onto the folder name.
        cTableSource = cTableSource + cSideNo + ".tbl"
        cTableTarget = main.ProjectPfadSide
        cTableTarget = cTableTarget + cSideNo + ".html"
        lOpenTable = False
        cGifExtension = ".gif"
        ' Drops the first 10 characters of the chapter text, so a 15-character text keeps only
        ' characters 11 to 15. A text of 10 characters or fewer becomes empty.
        cKapitel = Mid(cKapitel, 11)      'Klummer nach Backslash

        ' The heading is only cut when its trimmed length exceeds 11. The cut itself works on the
        ' untrimmed text, so leading spaces count towards the 10 dropped characters.
        If Len(Trim(cRubrik)) > 11 Then
            cRubrik = Mid(cRubrik, 11)
        End If
        ' "Select" means no section was chosen; the chapter then heads the page, as in layout 1.
        If Trim(cRubrik) = "Select" Then cRubrik = cKapitel

        nCountTemp = 1
        nCount = 0

        ' This check runs before CopyStyle, so a missing definition file copies no style sheet and
        ' starts no page.
        If File.Exists(cTableSource) = False Then          'Tabellendefinition exist
            lReturn = False
            Return (lReturn)
        End If


        If CopyStyle(cBriefkopfName) = False Then
            lReturn = False
            Return (lReturn)
        End If

        ' Every early exit below calls rd.Close so the .tbl file is released. Closing the
        ' StreamReader also closes this FileStream.
        fs = New FileStream(cTableSource, FileMode.Open, FileAccess.Read)
        rd = New StreamReader(fs, System.Text.Encoding.Default)           'encoding.default für Umlaute beim einlesen
        rd.BaseStream.Seek(0, SeekOrigin.Begin)


        ' Peek returns -1 only at end of file, so ReadLine below never yields Nothing inside the
        ' loop. For an empty file the loop body never runs: no page start or headings are written,
        ' yet the closing step after the loop and SideEnd still run.
        While rd.Peek() > -1                          ' loop legacy source file 
            cFirstParrameter = ""
            cSecondParameter = ""
            cThirdParameter = ""
            cFourthParameter = ""

            strLine = rd.ReadLine()

            ' nCount only detects the first line. The page start and both chapter headings are
            ' written once, before that line is handled, so they always come before any table.
            If nCount = 0 Then
                If SideBegin(cBriefkopfName, cTableTarget, cKapitel) = False Then
                    lReturn = False
                    CreateHelpSite = lReturn
                    rd.Close()
                    Exit Function
                End If
                If SideHeader_1(cTableTarget, cKapitel) = False Then                                 'Head1 exist create
                    lReturn = False
                    CreateHelpSite = lReturn
                    rd.Close()
                    Exit Function
                End If
                If SideHeader_2(cTableTarget, cRubrik) = False Then                                 'Head2 exist create
                    lReturn = False
                    CreateHelpSite = lReturn
                    rd.Close()
                    Exit Function
                End If
            End If


            ' Only the first character decides the line type. An empty line gives "", and like "S"
            ' or an unknown letter it writes nothing in the loop.
            cFinalTemplate = Mid(strLine, 1, 1)      ' Get Type of the Line

            ' cHeader1Temp keeps the first seven characters of the first T or A line, whatever
            ' lines come before it. cHeader2Temp takes the same seven characters of every T or A
            ' line. The type letter is one of the seven, so a T line key never equals an A line
            ' key.
            Select Case cFinalTemplate
                Case "T"
                    If cHeader1Temp = "" Then
                        cHeader1Temp = Mid(strLine, 1, 7)
                    End If
                    cHeader2Temp = Mid(strLine, 1, 7)
                    ' nCountTemp starts here as a counter. Parsing of A, I, P, M, X, C and L lines
                    ' later overwrites it with a character position, and that value is what
                    ' SideBeginTable then receives.
                    nCountTemp = nCountTemp + 1
                Case "A"
                    If cHeader1Temp = "" Then
                        cHeader1Temp = Mid(strLine, 1, 7)
                    End If
                    cHeader2Temp = Mid(strLine, 1, 7)
                    nCountTemp = nCountTemp + 1
            End Select

            ' When a T or A line has a seven-character key different from the first table line's
            ' key, the still open table is closed first. The closer is chosen by the new line's
            ' type: SideEndTable for T, EndTableOHeader for A.
            If cFinalTemplate = "T" Then   'Table with Header
                If lOpenTable = True Then
                    If cHeader1Temp <> cHeader2Temp Then
                        If SideEndTable(cTableTarget) = False Then                  'Tabellenende
                            lReturn = False                                               ' close Table
                            CreateHelpSite = lReturn
                            rd.Close()
                            Exit Function
                        End If
                        lOpenTable = False
                    End If
                End If

            End If

            If cFinalTemplate = "A" Then    'Table without Header
                If lOpenTable = True Then

                    If cHeader1Temp <> cHeader2Temp Then
                        If EndTableOHeader(cTableTarget) = False Then
                            lReturn = False                                                   ' close Table
                            CreateHelpSite = lReturn
                            rd.Close()
                            Exit Function
                        End If
                        lOpenTable = False
                    End If
                End If

            End If


            Select Case cFinalTemplate
                Case "B"   ' Type Break
                    [cType] = Mid(cHeader1Temp, 1, 1)

                    'Question Block       ********************************************************
                    Select Case [cType]
                        Case "T"    ' Table with Header
                            If lOpenTable = True Then
                                If SideEndTable(cTableTarget) = False Then                  'Tabellenende
                                    lReturn = False                                               ' close Table
                                    CreateHelpSite = lReturn
                                    rd.Close()
                                    Exit Function
                                End If
                                lOpenTable = False
                            End If
                        Case "A"    ' Table without Header
                            If lOpenTable = True Then
                                If EndTableOHeader(cTableTarget) = False Then
                                    lReturn = False                                                   ' close Table
                                    CreateHelpSite = lReturn
                                    rd.Close()
                                    Exit Function
                                End If
                                lOpenTable = False
                            End If
                    End Select
                Case "P"
                    [cType] = Mid(cHeader1Temp, 1, 1)

                    'PassWort Block       ********************************************************
                    Select Case [cType]
                        Case "T"    ' Table with Header
                            If lOpenTable = True Then
                                If SideEndTable(cTableTarget) = False Then                  'Tabellenende
                                    lReturn = False                                               ' close Table
                                    CreateHelpSite = lReturn
                                    rd.Close()
                                    Exit Function
                                End If
                                lOpenTable = False
                            End If
                        Case "A"    ' Table without Header
                            If lOpenTable = True Then
                                If EndTableOHeader(cTableTarget) = False Then
                                    lReturn = False                                                   ' close Table
                                    CreateHelpSite = lReturn
                                    rd.Close()
                                    Exit Function
                                End If
                                lOpenTable = False
                            End If
                    End Select
                Case "M"
                    [cType] = Mid(cHeader1Temp, 1, 1)

                    'Msg Block       ********************************************************
                    Select Case [cType]
                        Case "T"    ' Table with Header
                            If lOpenTable = True Then
                                If SideEndTable(cTableTarget) = False Then                  'Tabellenende
                                    lReturn = False                                               ' close Table
                                    CreateHelpSite = lReturn
                                    rd.Close()
                                    Exit Function
                                End If
                                lOpenTable = False
                            End If
                        Case "A"    ' Table without Header
                            If lOpenTable = True Then
                                If EndTableOHeader(cTableTarget) = False Then
                                    lReturn = False                                                   ' close Table
                                    CreateHelpSite = lReturn
                                    rd.Close()
                                    Exit Function
                                End If
                                lOpenTable = False
                            End If
                    End Select
                Case "X"
                    [cType] = Mid(cHeader1Temp, 1, 1)

                    'Code Block       ********************************************************
                    Select Case [cType]
                        Case "T"    ' Table with Header
                            If lOpenTable = True Then
                                If SideEndTable(cTableTarget) = False Then                  'Tabellenende
                                    lReturn = False                                               ' close Table
                                    CreateHelpSite = lReturn
                                    rd.Close()
                                    Exit Function
                                End If
                                lOpenTable = False
                            End If
                        Case "A"    ' Table without Header
                            If lOpenTable = True Then
                                If EndTableOHeader(cTableTarget) = False Then
                                    lReturn = False                                                   ' close Table
                                    CreateHelpSite = lReturn
                                    rd.Close()
                                    Exit Function
                                End If
                                lOpenTable = False
                            End If
                    End Select
                Case "C"
                    [cType] = Mid(cHeader1Temp, 1, 1)

                    'Chater Block       ********************************************************
                    Select Case [cType]
                        Case "T"    ' Table with Header
                            If lOpenTable = True Then
                                If SideEndTable(cTableTarget) = False Then                  'Tabellenende
                                    lReturn = False                                               ' close Table
                                    CreateHelpSite = lReturn
                                    rd.Close()
                                    Exit Function
                                End If
                                lOpenTable = False
                            End If
                        Case "A"    ' Table without Header
                            If lOpenTable = True Then
                                If EndTableOHeader(cTableTarget) = False Then
                                    lReturn = False                                                   ' close Table
                                    CreateHelpSite = lReturn
                                    rd.Close()
                                    Exit Function
                                End If
                                lOpenTable = False
                            End If
                    End Select
                Case "L"
                    [cType] = Mid(cHeader1Temp, 1, 1)

                    'see also Block       ********************************************************
                    Select Case [cType]
                        Case "T"    ' Table with Header
                            If lOpenTable = True Then
                                If SideEndTable(cTableTarget) = False Then                  'Tabellenende
                                    lReturn = False                                               ' close Table
                                    CreateHelpSite = lReturn
                                    rd.Close()
                                    Exit Function
                                End If
                                lOpenTable = False
                            End If
                        Case "A"    ' Table without Header
                            If lOpenTable = True Then
                                If EndTableOHeader(cTableTarget) = False Then
                                    lReturn = False                                                   ' close Table
                                    CreateHelpSite = lReturn
                                    rd.Close()
                                    Exit Function
                                End If
                                lOpenTable = False
                            End If
                    End Select
            End Select

            Select Case cFinalTemplate

                ' T, B and R lines have two fields. The first runs from after the first separator
                ' up to the last separator, and any separators between stay inside it. The second
                ' is everything after the last separator. Example: in an 8-character line with
                ' separators at 3 and 6, the first field is Mid(line, 4, 2) and the second is
                ' Mid(line, 7).
                Case "T"
                    ' A line of this type without any separator gives a length of 0 - 1 = -1,
                    ' which Mid rejects with an error, so the function ends in ErrHandel1.
                    nIndex = InStr(strLine, cTrenner, vbBinaryCompare) 'search first separator the start of the first parameter
                    nIndex = nIndex + 1
                    nIndexTemp = InStrRev(strLine, cTrenner, -1, vbBinaryCompare)  'search last separator the end of the first parameter
                    nIndexTemp = nIndexTemp - nIndex
                    cFirstParrameter = Mid(strLine, nIndex, nIndexTemp)

                    nIndex = InStrRev(strLine, cTrenner, -1, vbBinaryCompare)        'search last separator the start of the second parameter
                    nIndex = nIndex + 1
                    cSecondParameter = Mid(strLine, nIndex)
                    ' After this call the table counts as open. It stays open until a key change,
                    ' a block line or the end-of-file step closes it.
                    If SideBeginTable(cTableTarget, cFirstParrameter, cSecondParameter, nCountTemp) = False Then 'Tabellenbegin
                        lReturn = False                                               ' end Table
                        CreateHelpSite = lReturn
                        rd.Close()
                        Exit Function

                    End If
                    lOpenTable = True

                Case "B"
                    nIndex = InStr(strLine, cTrenner, vbBinaryCompare)        'search first separator the start of the first parameter
                    nIndex = nIndex + 1
                    nIndexTemp = InStrRev(strLine, cTrenner, -1, vbBinaryCompare)  'search last separator the end of the first parameter
                    nIndexTemp = nIndexTemp - nIndex
                    cFirstParrameter = Mid(strLine, nIndex, nIndexTemp)            'catch first parameter

                    nIndex = InStrRev(strLine, cTrenner, -1, vbBinaryCompare)         'search last separator the start of the second parameter
                    nIndex = nIndex + 1
                    cSecondParameter = Mid(strLine, nIndex)                        'catch second parameter

                    ' A text block is written where it stands in the file. Any table was already
                    ' closed above, provided the first table line's type matched.
                    If SideTextBlock(cTableTarget, cFirstParrameter, cSecondParameter) = False Then 'Textblock
                        lReturn = False 'end Table
                        CreateHelpSite = lReturn
                        rd.Close()
                        Exit Function

                    End If

                Case "R"
                    nIndex = InStr(strLine, cTrenner, vbBinaryCompare)    'search first separator the start of the first parameter
                    nIndex = nIndex + 1
                    nIndexTemp = InStrRev(strLine, cTrenner, -1, vbBinaryCompare)    'search last separator the end of the first parameter
                    nIndexTemp = nIndexTemp - nIndex
                    cFirstParrameter = Mid(strLine, nIndex, nIndexTemp)        'catch firstparameter

                    nIndex = InStrRev(strLine, cTrenner, -1, vbBinaryCompare)    'search last separator the start of the second parameter
                    nIndex = nIndex + 1
                    cSecondParameter = Mid(strLine, nIndex)                            'catch secondparameter

                    ' A row is appended to whatever table is open. No open-table check is made
                    ' here.
                    If SideTableRow(cTableTarget, cFirstParrameter, cSecondParameter) = False Then 'Tabellenzeile strBegin
                        lReturn = False                                               ' end Table
                        CreateHelpSite = lReturn
                        rd.Close()
                        Exit Function

                    End If

                Case "A"
                    nIndex = InStr(strLine, cTrenner, vbBinaryCompare)    'search first separator the start of the first parameter
                    nIndex = nIndex + 1
                    nIndexTemp = InStr(nIndex, strLine, cTrenner, vbBinaryCompare)    'search next separator the end of the first parameter
                    nIndexTemp = nIndexTemp - nIndex
                    cFirstParrameter = Mid(strLine, nIndex, nIndexTemp)            'catch firstparameter

                    nCountTemp = nIndex
                    nIndex = InStr(nCountTemp, strLine, cTrenner, vbBinaryCompare)    'search next separator the start of the second parameter
                    nIndex = nIndex + 1
                    nIndexTemp = InStr(nIndex, strLine, cTrenner, vbBinaryCompare)    'search next separator the end of the second parameter
                    nIndexTemp = nIndexTemp - nIndex
                    cSecondParameter = Mid(strLine, nIndex, nIndexTemp)            'catch secondparameter


                    nCountTemp = nIndex
                    nIndex = InStr(nCountTemp, strLine, cTrenner, vbBinaryCompare)    'search next separator the start of the third parameter
                    nIndex = nIndex + 1
                    nIndexTemp = InStr(nIndex, strLine, cTrenner, vbBinaryCompare)    'search next separator the end of the third parameter
                    nIndexTemp = nIndexTemp - nIndex
                    cThirdParameter = Mid(strLine, nIndex, nIndexTemp)             'catch thirdparameter

                    ' A third field of "0", spaces ignored, is passed on as empty, meaning no file
                    ' name.
                    If Trim(cThirdParameter) = "0" Then    'If table column without x/y then the file name is not exists
                        cThirdParameter = ""
                    End If


                    ' After this step nCountTemp holds the start position of the third field. That
                    ' number is what BeginTableOHeader receives as its last argument.
                    nCountTemp = nIndex
                    nIndex = InStr(nCountTemp, strLine, cTrenner, vbBinaryCompare)    'search next separator the start of the fourth parameter
                    nIndex = nIndex + 1
                    nIndexTemp = InStr(nIndex, strLine, cTrenner, vbBinaryCompare)              ' search next separator the end of the fourth parameter
                    nIndexTemp = nIndexTemp - nIndex
                    cFourthParameter = Mid(strLine, nIndex) 'catch forthparameter

                    ' The ".gif" test ignores case because of vbTextCompare and matches anywhere
                    ' in the first (icon) field. The whole first field is then used as the file name
                    ' under both picture folders.
                    nGraficExist = InStr(1, cFirstParrameter, cGifExtension, vbTextCompare) 'find ".gif" in cell definitions
                    If nGraficExist > 0 Then                                          'test included ".gif" in text

                        cSourceFile = main.ProjectHtmlGif
                        cSourceFile = cSourceFile + cFirstParrameter

                        ' cTableSource is reused for the image target path. The .tbl file is
                        ' already open, so the reader is unaffected.
                        cTableSource = main.ProjectPfadSidePic
                        cTableSource = cTableSource + cFirstParrameter

                        ' An image already in the page picture folder is never replaced, because
                        ' the copy only runs when the target is missing. A missing source image
                        ' ends the page with False before any header row is written.
                        If File.Exists(cSourceFile) = True Then       'test existenz of GuidHTML file
                            If File.Exists(cTableSource) = False Then 'test existens of target help file
                                File.Copy(cSourceFile, cTableSource, True) 'copy file
                            End If
                        Else 'gif file is not exists
                            lReturn = False                                               ' close table
                            CreateHelpSite = lReturn
                            rd.Close()
                            Exit Function
                        End If

                    End If


                    'Header of the Table
                    If BeginTableOHeader(cTableTarget, _
                                        cFirstParrameter, _
                                        cSecondParameter, _
                                        cThirdParameter, _
                                        cFourthParameter, _
                                        nCountTemp) = False Then 'create a line with table heads
                        lReturn = False
                        CreateHelpSite = lReturn
                        rd.Close()
                        Exit Function
                    End If
                    ' Opened tables are closed by a later key change, a block line or the
                    ' end-of-file step.
                    lOpenTable = True

                Case "I"
                    nIndex = InStr(strLine, cTrenner, vbBinaryCompare)    'search first separator the start of the first parameter
                    nIndex = nIndex + 1
                    nIndexTemp = InStr(nIndex, strLine, cTrenner, vbBinaryCompare)    'search next separator the end of the first parameter
                    nIndexTemp = nIndexTemp - nIndex
                    cFirstParrameter = Mid(strLine, nIndex, nIndexTemp)            'catch firstparameter

                    nCountTemp = nIndex
                    nIndex = InStr(nCountTemp, strLine, cTrenner, vbBinaryCompare)    'search next separator the start of the second parameter
                    nIndex = nIndex + 1
                    nIndexTemp = InStr(nIndex, strLine, cTrenner, vbBinaryCompare)    'search next separator the end of the second parameter
                    nIndexTemp = nIndexTemp - nIndex
                    cSecondParameter = Mid(strLine, nIndex, nIndexTemp)            'catch secondparameter


                    nCountTemp = nIndex
                    nIndex = InStr(nCountTemp, strLine, cTrenner, vbBinaryCompare)    'search next separator the start of the third parameter
                    nIndex = nIndex + 1
                    nIndexTemp = InStr(nIndex, strLine, cTrenner, vbBinaryCompare)    'search next separator the end of the third parameter
                    nIndexTemp = nIndexTemp - nIndex
                    cThirdParameter = Mid(strLine, nIndex, nIndexTemp)             'catch thirdparameter

                    If Trim(cThirdParameter) = "0" Then    'If table column without x/y then the file name is not exists
                        cThirdParameter = ""
                    End If


                    ' As with A lines, nCountTemp now holds the start position of the third field,
                    ' which TableRowIcon receives as its last argument.
                    nCountTemp = nIndex
                    nIndex = InStr(nCountTemp, strLine, cTrenner, vbBinaryCompare)    'search next separator the start of the fourth parameter
                    nIndex = nIndex + 1
                    nIndexTemp = InStr(nIndex, strLine, cTrenner, vbBinaryCompare)              ' search next separator the end of the fourth parameter
                    nIndexTemp = nIndexTemp - nIndex
                    cFourthParameter = Mid(strLine, nIndex)                             'catch forthparameter

                    nGraficExist = InStr(1, cFirstParrameter, cGifExtension, vbTextCompare) 'find ".gif" in cell definitions
                    If nGraficExist > 0 Then                                          'test included ".gif" in text

                        cSourceFile = main.ProjectHtmlGif
                        cSourceFile = cSourceFile + cFirstParrameter

                        cTableSource = main.ProjectPfadSidePic
                        cTableSource = cTableSource + cFirstParrameter

                        If File.Exists(cSourceFile) = True Then       'test existenz of GuidHTML file
                            If File.Exists(cTableSource) = False Then 'test existens of target help file
                                File.Copy(cSourceFile, cTableSource, True) 'copy file
                            End If
                        Else 'graphik not exit if
                            lReturn = False                                               ' close Table
                            CreateHelpSite = lReturn
                            rd.Close()
                            Exit Function
                        End If

                    End If


                    If TableRowIcon(cTableTarget, _
                                    cFirstParrameter, _
                                    cSecondParameter, _
                                    cThirdParameter, _
                                    cFourthParameter, _
                                    nCountTemp) = False Then 'Tabellenzeile
                        lReturn = False                                               ' end Table
                        CreateHelpSite = lReturn
                        rd.Close()
                        Exit Function
                    End If

                ' P lines have three fields. The third is the rest of the line, including any
                ' further separators.
                Case "P"

                    nIndex = InStr(strLine, cTrenner, vbBinaryCompare)    'search first separator the start of the first parameter
                    nIndex = nIndex + 1
                    nIndexTemp = InStr(nIndex, strLine, cTrenner, vbBinaryCompare)    'search next separator the end of the first parameter
                    nIndexTemp = nIndexTemp - nIndex
                    cFirstParrameter = Mid(strLine, nIndex, nIndexTemp) 'catch firstparameter

                    nCountTemp = nIndex
                    nIndex = InStr(nCountTemp, strLine, cTrenner, vbBinaryCompare)  'search next separator the start of the second parameter
                    nIndex = nIndex + 1
                    nIndexTemp = InStr(nIndex, strLine, cTrenner, vbBinaryCompare)  'search next separator the end of the second parameter
                    nIndexTemp = nIndexTemp - nIndex
                    cSecondParameter = Mid(strLine, nIndex, nIndexTemp) 'catch secondparameter

                    nCountTemp = nIndex
                    nIndex = InStr(nCountTemp, strLine, cTrenner, vbBinaryCompare) 'search next separator the start of the third parameter
                    nIndex = nIndex + 1
                    nIndexTemp = InStr(nIndex, strLine, cTrenner, vbBinaryCompare)  'search next separator the end of the third parameter
                    nIndexTemp = nIndexTemp - nIndex
                    cThirdParameter = Mid(strLine, nIndex)  'catch thirdparameter

                    If ParameterRow(cTableTarget, _
                                    cFirstParrameter, _
                                    cSecondParameter, _
                                    cThirdParameter) = False Then 'Tabellenzeile
                        lReturn = False                                               ' end Table
                        CreateHelpSite = lReturn
                        rd.Close()
                        Exit Function

                    End If

                ' M lines have two fields. The second is the rest of the line, including any
                ' further separators.
                Case "M"

                    nIndex = InStr(strLine, cTrenner, vbBinaryCompare)    'search first separator the start of the first parameter
                    nIndex = nIndex + 1
                    nIndexTemp = InStr(nIndex, strLine, cTrenner, vbBinaryCompare)    'search next separator the end of the first parameter
                    nIndexTemp = nIndexTemp - nIndex
                    cFirstParrameter = Mid(strLine, nIndex, nIndexTemp) 'catch firstparameter

                    nCountTemp = nIndex
                    nIndex = InStr(nCountTemp, strLine, cTrenner, vbBinaryCompare)    'search next separator the start of the second parameter
                    nIndex = nIndex + 1
                    nIndexTemp = InStr(nIndex, strLine, cTrenner, vbBinaryCompare)    'search next separator the end of the second parameter
                    nIndexTemp = nIndexTemp - nIndex
                    cSecondParameter = Mid(strLine, nIndex)                            'catch secondparameter

                    If RemarksRow(cTableTarget, _
                                    cFirstParrameter, _
                                    cSecondParameter) = False Then 'Tabellenzeile
                        lReturn = False                                               ' end Table
                        CreateHelpSite = lReturn
                        rd.Close()
                        Exit Function

                    End If

                ' X lines have three fields. The third is the rest of the line.
                Case "X"

                    nIndex = InStr(strLine, cTrenner, vbBinaryCompare)    'search first separator the start of the first parameter
                    nIndex = nIndex + 1
                    nIndexTemp = InStr(nIndex, strLine, cTrenner, vbBinaryCompare)    'search next separator the end of the first parameter
                    nIndexTemp = nIndexTemp - nIndex
                    cFirstParrameter = Mid(strLine, nIndex, nIndexTemp) 'catch firstparameter

                    nCountTemp = nIndex
                    nIndex = InStr(nCountTemp, strLine, cTrenner, vbBinaryCompare)  'search next separator the start of the second parameter
                    nIndex = nIndex + 1
                    nIndexTemp = InStr(nIndex, strLine, cTrenner, vbBinaryCompare)  'search next separator the end of the second parameter
                    nIndexTemp = nIndexTemp - nIndex
                    cSecondParameter = Mid(strLine, nIndex, nIndexTemp) 'catch secondparameter

                    nCountTemp = nIndex
                    nIndex = InStr(nCountTemp, strLine, cTrenner, vbBinaryCompare)  'search next separator the start of the third parameter
                    nIndex = nIndex + 1
                    nIndexTemp = InStr(nIndex, strLine, cTrenner, vbBinaryCompare)  'search next separator the end of the third parameter
                    nIndexTemp = nIndexTemp - nIndex
                    cThirdParameter = Mid(strLine, nIndex)                             'catch thirdparameter

                    If ExampleRow(cTableTarget, _
                                    cFirstParrameter, _
                                    cSecondParameter, _
                                    cThirdParameter) = False Then 'Tabellenzeile
                        lReturn = False                                               ' end Table
                        CreateHelpSite = lReturn
                        rd.Close()
                        Exit Function

                    End If

                ' C lines have four fields. The fourth is the rest of the line.
                Case "C"

                    nIndex = InStr(strLine, cTrenner, vbBinaryCompare)    'search first separator the start of the first parameter
                    nIndex = nIndex + 1
                    nIndexTemp = InStr(nIndex, strLine, cTrenner, vbBinaryCompare)    'search next separator the end of the first parameter
                    nIndexTemp = nIndexTemp - nIndex
                    cFirstParrameter = Mid(strLine, nIndex, nIndexTemp) 'catch firstparameter

                    nCountTemp = nIndex
                    nIndex = InStr(nCountTemp, strLine, cTrenner, vbBinaryCompare)  'search next separator the start of the second parameter
                    nIndex = nIndex + 1
                    nIndexTemp = InStr(nIndex, strLine, cTrenner, vbBinaryCompare)  'search next separator the end of the second parameter
                    nIndexTemp = nIndexTemp - nIndex
                    cSecondParameter = Mid(strLine, nIndex, nIndexTemp)  'catch secondparameter

                    nCountTemp = nIndex
                    nIndex = InStr(nCountTemp, strLine, cTrenner, vbBinaryCompare)  'search next separator the start of the third parameter
                    nIndex = nIndex + 1
                    nIndexTemp = InStr(nIndex, strLine, cTrenner, vbBinaryCompare)  'search next separator the end of the third parameter
                    nIndexTemp = nIndexTemp - nIndex
                    cThirdParameter = Mid(strLine, nIndex, nIndexTemp)         'catch thirdparameter

                    nCountTemp = nIndex
                    nIndex = InStr(nCountTemp, strLine, cTrenner, vbBinaryCompare)  'search next separator the start of the fourth parameter
                    nIndex = nIndex + 1
                    nIndexTemp = InStr(nIndex, strLine, cTrenner, vbBinaryCompare)  'search next separator the end of the fourth parameter
                    nIndexTemp = nIndexTemp - nIndex
                    cFourthParameter = Mid(strLine, nIndex)                            'catch forthparameter

                    If ScreenShotRow(cTableTarget, _
                                    cFirstParrameter, _
                                    cSecondParameter, _
                                    cThirdParameter, _
                                    cFourthParameter) = False Then 'Tabellenzeile
                        lReturn = False                                               ' end Table
                        CreateHelpSite = lReturn
                        rd.Close()
                        Exit Function

                    End If

                ' L lines have two fields. The second is the rest of the line.
                Case "L"

                    nIndex = InStr(strLine, cTrenner, vbBinaryCompare)    'search first separator the start of the first parameter
                    nIndex = nIndex + 1
                    nIndexTemp = InStr(nIndex, strLine, cTrenner, vbBinaryCompare)    'search next separator the end of the first parameter
                    nIndexTemp = nIndexTemp - nIndex
                    cFirstParrameter = Mid(strLine, nIndex, nIndexTemp) 'catch firstparameter

                    nCountTemp = nIndex
                    nIndex = InStr(nCountTemp, strLine, cTrenner, vbBinaryCompare)  'search next separator the start of the second parameter
                    nIndex = nIndex + 1
                    nIndexTemp = InStr(nIndex, strLine, cTrenner, vbBinaryCompare)  'search next separator the end of the second parameter
                    nIndexTemp = nIndexTemp - nIndex
                    cSecondParameter = Mid(strLine, nIndex)                'catch secondparameter

                    If SeeAlsoRow(cTableTarget, _
                                    cFirstParrameter, _
                                    cSecondParameter) = False Then 'Tabellenzeile
                        lReturn = False                                               ' end Table
                        CreateHelpSite = lReturn
                        rd.Close()
                        Exit Function

                    End If
                Case Else
            End Select

            ' After each line cHeader2Temp is set back to the first table key. So after the loop
            ' it holds the type of the first T or A line, which the "I" case below reads.
            cHeader2Temp = cHeader1Temp
            nCount = nCount + 1

        End While

        ' cFinalTemplate still holds the type of the last line read, so only a file that ends on a
        ' table line gets a closing step here. After a final B, P, M, X, C, L or S line nothing
        ' more is closed here.
        Select Case cFinalTemplate
            Case "T" ' By Table End or entry in to the table
                If SideEndTable(cTableTarget) = False Then
                    lReturn = False                                               ' end Table
                    CreateHelpSite = lReturn
                    rd.Close()
                    Exit Function
                End If
            Case "R"
                If SideEndTable(cTableTarget) = False Then
                    lReturn = False                                               ' end Table
                    CreateHelpSite = lReturn
                    rd.Close()
                    Exit Function
                End If
            Case "A"
                If EndTableOHeader(cTableTarget) = False Then
                    lReturn = False                                               ' end Table
                    CreateHelpSite = lReturn
                    rd.Close()
                    Exit Function
                End If
            ' A file ending on an icon row is closed with the closer that matches the type of the
            ' first T or A line.
            Case "I"
                [cType] = Mid(cHeader2Temp, 1, 1)
                Select Case [cType]

                    Case "T"    'End table
                        If SideEndTable(cTableTarget) = False Then
                            lReturn = False                                               ' end Table
                            CreateHelpSite = lReturn
                            rd.Close()
                            Exit Function
                        End If
                    Case "A"
                        If EndTableOHeader(cTableTarget) = False Then
                            lReturn = False                                               ' end Table
                            CreateHelpSite = lReturn
                            rd.Close()
                            Exit Function
                        End If
                    Case Else
                End Select

            Case "S"
        End Select

        ' SideEnd runs after any closing step, so the page end always follows the last table.
        If SideEnd(main.cCompName, cTableTarget) = False Then
            lReturn = False                                               ' end Table
            CreateHelpSite = lReturn
            rd.Close()
            Exit Function
        End If

        rd.Close()
        lReturn = True
        Return (lReturn)


' Reached only through On Error from a statement above. The normal path returns before this label.
' A reader already opened is closed here too.
ErrHandel1:
        If Not rd Is Nothing Then rd.Close()
        lReturn = False
        Return (lReturn)
    End Function
End Module
