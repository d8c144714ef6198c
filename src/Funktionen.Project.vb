' Handles per-project files and picture choices: it reads a project's company details from its ini
' file into shared globals, builds the project folder tree, copies template files into it and
' keeps a page-number counter file. Picture boxes carry their chosen image in Tag as file name,
' Chr(149), folder; PictureLoad writes that form and PicCopyToVz reads it, copies the image (and
' optionally its "mini" thumbnail) into a target folder, then cuts Tag down to the bare name.
' ClearVariProject resets the shared project fields and the box sizes that PictureLoad's width
' checks depend on. Colour helpers keep a picked colour as an ARGB integer in Tag and read single
' channels back, and size helpers measure images in the side picture folder. Most routines trap
' errors with On Error and return a neutral value instead of raising.
Option Strict Off
Option Explicit On

Imports System.IO

Partial Module Funktionen

    ''' <summary>
    ''' Fills the shared company globals from the project's ini file, one line at a time. Only keys
    ''' pro21 to pro26 are used, other lines are skipped, and if a key appears twice the later line
    ''' wins. Globals whose key is not in the file keep their previous value.
    ''' </summary>
    Function IniProjectCompany(ByVal sProName As String)
        On Error GoTo Label1
        Dim vText As String
        Dim vKenner As String
        Dim vZeile As Integer
        Dim vLaenge As Integer
        Dim vVal As String
        ' The ini file lives in the project's own folder and is named after the project, so
        ' project "demo" reads ProjectPfad & "demo\demo.ini".
        Dim vPfadName As String = ProjectPfad & sProName & "\" & sProName & ".ini"
        Dim fsCheck As FileStream
        Dim VtCheck As StreamReader
        ' With no ini file the function returns without touching any global.
        If File.Exists(vPfadName) Then
            With fsCheck
                fsCheck = New FileStream(vPfadName, FileMode.Open, FileAccess.Read)
                VtCheck = New StreamReader(fsCheck, System.Text.Encoding.Default)
                'at the start of the stream
                VtCheck.BaseStream.Seek(0, SeekOrigin.Begin)
                Do While VtCheck.Peek > -1
                    vText = VtCheck.ReadLine
                    ' A line is read as a five-character key, one character that is skipped, and
                    ' the value from character 7 to the end. For "pro21=Name" (length 10) the
                    ' value length is 10 - 7 + 1 = 4, so Mid gives "Name".
                    vKenner = Mid(vText, 1, 5)
                    vZeile = 7 '6+1 
                    ' A line of exactly six characters gives length 0 and an empty value. A
                    ' shorter line gives a negative length, which makes Mid raise an error;
                    ' control then passes to Label1 and the read stops, keeping the values set so
                    ' far.
                    vLaenge = Len(vText) - vZeile
                    vLaenge += 1
                    vVal = Mid(vText, vZeile, vLaenge)
                    Select Case vKenner
                        Case "pro21"
                            cCompName = vVal
                        Case "pro22"
                            cCompStreet = vVal
                        Case "pro23"
                            cCompState = vVal
                        Case "pro24"
                            cCompCity = vVal
                        Case "pro25"
                            cCompSupportTel = vVal
                        Case "pro26"
                            cCompSupportMail = vVal
                    End Select
                Loop
                VtCheck.Close()
            End With
        Else
            Exit Function
        End If
        Exit Function
' On any read error the reader is closed if it was opened, and the values already assigned stay in
' place.
Label1:
        If Not VtCheck Is Nothing Then VtCheck.Close()
    End Function

    ''' <summary>
    ''' Lets the user pick an image, shows it in sPic and records it in Tag as name &amp; Chr(149)
    ''' &amp; folder for a later PicCopyToVz. Nothing changes if the dialog is cancelled, and errors
    ''' end the function silently.
    ''' </summary>
    Function PictureLoad(ByVal sPic As PictureBox, Optional ByVal sPicKenn As Integer = 0, Optional ByVal sPicBreite As Integer = 0, Optional ByVal sPicHoehe As Integer = 0)
        On Error GoTo Label1
        Dim cTrenner As Char = Chr(149)
        Dim ofd As New OpenFileDialog
        ' When sPicKenn is 1 the dialog opens in the background-picture folder. Otherwise it opens
        ' at the last chosen picture, held in vAktPfadPic, or at InstPath when nothing has been
        ' chosen yet.
        Select Case sPicKenn
            Case 1
                ofd.InitialDirectory = ProjectPfadBgrounfPic
            Case Else
                If (vAktPfadPic = "") = False Then
                    ofd.InitialDirectory = vAktPfadPic
                Else
                    ofd.InitialDirectory = InstPath
                End If
        End Select
        ofd.Filter = "Bilddateien (*.bmp)|*.bmp|(*.jpg)|*.jpg|(*.gif)|*.gif|(*.tif)|*.tif|(*.ico)|*.ico"
        ofd.RestoreDirectory = True
        ofd.Title = ResString("1062", Select_Language)
        Dim PicSaveOut As String
        Dim NeuBild As System.Drawing.Bitmap
        Dim AktNeu As String
        PicSaveOut = ofd.FileName
        If ofd.ShowDialog() = DialogResult.OK Then
            PicSaveOut = ofd.FileName
            Dim Dateiname As System.IO.FileInfo = New System.IO.FileInfo(PicSaveOut)
            AktNeu = Dateiname.Name
            ' A copy of the bitmap read from the file, for under Mono a bitmap read from a file or
            ' stream is not drawn on screen in a box of its size or larger.
            Dim PicStream As FileStream = File.OpenRead(PicSaveOut)
            Dim FileBild As New Bitmap(PicStream)
            ' The box is given NeuBild, a copy, so the file bitmap and its stream can be closed at
            ' once and the image file is not left locked.
            NeuBild = New Bitmap(FileBild)
            FileBild.Dispose()
            PicStream.Close()
            ' The box width sets the display mode. Widths 20, 24 and 130 centre the image, and 32
            ' and 48 stretch it; these are the sizes ClearVariProject gives the icon boxes.
            Select Case sPic.Width
                Case 20
                    sPic.SizeMode = PictureBoxSizeMode.CenterImage
                    sPic.Image = NeuBild
                Case 32
                    sPic.SizeMode = PictureBoxSizeMode.StretchImage
                    sPic.Image = NeuBild
                Case 48
                    sPic.SizeMode = PictureBoxSizeMode.StretchImage
                    sPic.Image = NeuBild
                Case 24
                    sPic.SizeMode = PictureBoxSizeMode.CenterImage
                    sPic.Image = NeuBild
                Case 130
                    sPic.SizeMode = PictureBoxSizeMode.CenterImage
                    sPic.Image = NeuBild
                Case Else
                    ' Boxes of any other width either only get CenterImage, on the
                    ' Xp_1_Create_WebHelp page, or show a thumbnail. In both cases NeuBild is not
                    ' assigned to the box.
                    Select Case Project_Activ_Page
                        Case "Xp_1_Create_WebHelp"
                            sPic.SizeMode = PictureBoxSizeMode.CenterImage
                        Case Else
                            ' The thumbnail is only made when both target sizes are above 0. It is
                            ' saved as JPEG next to the source under "mini" plus the file name,
                            ' which is the name PicCopyToVz looks for when scMiniYes is set.
                            If sPicBreite > 0 And sPicHoehe > 0 Then
                                Dim SmallPic As Bitmap
                                Dim sSmallPicAlt As String = "mini"
                                SmallPic = NeuBild.GetThumbnailImage(sPicBreite, sPicHoehe, Nothing, Nothing)
                                SmallPic.Save(Path.Combine(Dateiname.DirectoryName, sSmallPicAlt & AktNeu), System.Drawing.Imaging.ImageFormat.Jpeg)
                                sPic.SizeMode = PictureBoxSizeMode.CenterImage
                                sPic.Image = SmallPic
                            End If
                    End Select
            End Select
            ' The full-size copy is disposed unless the box displays it, which happens in the
            ' thumbnail and web-help cases and when no thumbnail is made.
            If Not sPic.Image Is NeuBild Then NeuBild.Dispose()
            ' This Tag form is what PicCopyToVz splits at Chr(149).
            sPic.Tag = AktNeu & cTrenner & Dateiname.DirectoryName
            ' The full file path is kept, so the next dialog opens at the same place.
            vAktPfadPic = PicSaveOut
        End If
        ofd.Dispose()
        Exit Function
Label1:
    End Function

    ''' <summary>
    ''' Copies the picture named in sPic.Tag into sZielPfad. It returns True when the copy succeeded
    ''' or when Tag holds no separator, and False for an empty Tag or on any error. sZielPfad is
    ''' joined to the file name directly, so it must end with a path separator.
    ''' </summary>
    Function PicCopyToVz(ByVal sPic As PictureBox, ByVal sLSel As Integer, ByVal sZielPfad As String, Optional ByVal scMiniYes As Boolean = False) As Boolean
        On Error GoTo Label1
        Dim ePos As Integer
        Dim eLaeng As Integer
        Dim cCopyYes As Boolean
        cCopyYes = False
        Dim cVari As String = sPic.Tag
        Dim cTrenner As Char = Chr(149)
        Dim CopySource As String
        Dim CopyTarget As String
        Dim CopySourceMini As String
        Dim CopyTargetMini As String
        Dim cPicNameAktSm As String
        Dim cActVz As String
        Dim cFound As Integer
        If (Trim(cVari) = "") = False Then
            cFound = 1
            ' For Tag "logo.gif" & Chr(149) & "C:\pics" (16 characters) the separator is at 9. The
            ' name is the 8 characters before it, and the folder starts at 10 with length 16 - 10
            ' + 1 = 7, giving "C:\pics".
            ePos = InStr(cVari, cTrenner, CompareMethod.Text)
            If ePos > 0 Then
                cPicNameAktSm = Mid(cVari, 1, ePos - 1)
                cFound = ePos
                cFound += 1
                eLaeng = Len(cVari)
                eLaeng = eLaeng - cFound
                cActVz = Mid(cVari, cFound, eLaeng + 1)
                CopySource = cActVz & "\" & cPicNameAktSm
                CopyTarget = sZielPfad & cPicNameAktSm
                ' Existing target files are never overwritten.
                If Not File.Exists(CopyTarget) Then
                    File.Copy(CopySource, CopyTarget)
                End If
                ' If the thumbnail source is missing, File.Copy raises an error and the function
                ' returns False with Tag unchanged, but the main image has already been copied. A
                ' retry then skips that file because it already exists.
                If scMiniYes Then
                    CopySourceMini = cActVz & "\" & "mini" & cPicNameAktSm
                    CopyTargetMini = sZielPfad & "mini" & cPicNameAktSm
                    If Not File.Exists(CopyTargetMini) Then
                        File.Copy(CopySourceMini, CopyTargetMini)
                    End If
                End If
                ' Once copied, Tag is cut down to the bare name, so a later call on the same box
                ' finds no separator and copies nothing. A failed copy keeps the full Tag.
                sPic.Tag = cPicNameAktSm
                cCopyYes = True
            Else
                cCopyYes = True
            End If
        Else
            cCopyYes = False
        End If
        Return cCopyYes
Label1:
        Return cCopyYes
    End Function

    ''' <summary>
    ''' Removes the picture and empties Tag, so a later PicCopyToVz on this box returns False.
    ''' </summary>
    Function IconDeleted(ByVal sPic As PictureBox)
        sPic.Image = NULL
        sPic.Tag = ""
        Exit Function
    End Function

    ''' <summary>
    ''' Builds a string by walking index d from cFn up to one below the length of cc and folding
    ''' each step's value into a. While c equals cFn a step goes through cWinBarColor and c is
    ''' updated by cStatusSkin; other steps go through cMenuBarSkin. Any error gives an empty
    ''' string.
    ''' </summary>
    Function SkinColorToLeft(ByVal cc As String) As String
        On Error GoTo Label1
        Dim cCode As String = ""
        Dim CDecode As String
        a = cFm
        b = cc.Length
        c = cFn
        For d = cFn To b
            If d = b Then Exit For
            e = cSkinToolBar(cc, d)
            f = cColorSkin(e)
            f = cColorWinToSkin(f, c1)
            f = cWinToSkin(f, c2)
            f = cSkinToWin(f, c3)
            If c = cFn Then
                a = cWinBarColor(a, f)
                c = cStatusSkin(c, c4)
            Else
                a = cMenuBarSkin(a, cFo, f)
            End If
        Next d
        cCode = a
        Return cCode
Label1:
        cCode = ""
        Return cCode
    End Function

    ''' <summary>
    ''' Walks cc in segments bounded by the positions InStr finds for cFo, starting each search at
    ''' j. Each segment is fed through cBottomColor one index at a time and then through the panel
    ''' chain, and the result is added to g with cPanelCenter. Any error gives an empty string.
    ''' </summary>
    Function SkinColorToBottom(ByVal cc As String) As String
        On Error GoTo Label1
        Dim cCode As String = ""
        Dim CDecode As String = ""
        g = cFm
        h = cFn
        i = cFn
        j = cFn
        k = cFm
        For j = cFp To cc.Length
            If j = cc.Length Then Exit For
            l = cFn
            l = InStr(j, cc, cFo, 0)
            i = j
            i = i - cFp
            j = l
            ' When the found position l equals cFn, the rest of cc from i is processed and the
            ' result is returned at once, ending the loop.
            If j = cFn Then
                For m = i To cc.Length
                    If m = cc.Length Then Exit For
                    k = cBottomColor(k, cc, m)
                Next m
                n = cFm
                k = cPanelLeft(k, c3)
                k = cRightPanel(k, c2)
                k = cPanelBottom(k, c1)
                n = cPanelTop(k)
                g = cPanelCenter(g, n)
                cCode = g
                Return cCode
            End If
            ' Segments after the first start at i; the first one, where i is not above h, starts
            ' at cFn and sets h. In both cases k is reset to cFm so the next segment starts fresh.
            If i > h Then
                l = l - cFp
                For m = i To l
                    If m = l Then Exit For
                    k = cBottomColor(k, cc, m)
                Next m
                k = cPanelLeft(k, c3)
                k = cRightPanel(k, c2)
                k = cPanelBottom(k, c1)
                n = cPanelTop(k)
                k = cFm
                g = cPanelCenter(g, n)
            Else
                h = i
                l = l - cFp
                For m = cFn To l
                    If m = l Then Exit For
                    k = cBottomColor(k, cc, m)
                Next m
                k = cPanelLeft(k, c3)
                k = cRightPanel(k, c2)
                k = cPanelBottom(k, c1)
                n = cPanelTop(k)
                k = cFm
                g = cPanelCenter(g, n)
            End If
        Next j
        cCode = g
        Return cCode
Label1:
        cCode = ""
        Return cCode
    End Function

    ''' <summary>
    ''' True when the two strings are equal ignoring case (text comparison), for example "ff0000"
    ''' and "FF0000".
    ''' </summary>
    Function GetColorToBack(ByVal c1 As String, ByVal c2 As String) As Boolean
        Dim cStrNum As Integer = 1
        cStrNum = StrComp(c1, c2, CompareMethod.Text)
        If cStrNum = 0 Then
            GetColorToBack = True
        Else
            GetColorToBack = False
        End If
    End Function

    ''' <summary>
    ''' Puts only the name of the chosen HTML file, without its folder, into the text box. A
    ''' cancelled dialog leaves the box unchanged.
    ''' </summary>
    Function XpDateiLoad(ByVal sTBox As TextBox)
        On Error GoTo Label1
        Dim ofd As New OpenFileDialog
        ofd.InitialDirectory = ProjectPfadSide
        ofd.Filter = "Bilddateien (*.html)|*.html|(*.htm)|*.htm"
        ofd.RestoreDirectory = True
        ofd.Title = ResString("9537", Select_Language)
        Dim PicSaveOut As String
        Dim AktNeu As String
        PicSaveOut = ofd.FileName
        If ofd.ShowDialog() = DialogResult.OK Then
            PicSaveOut = ofd.FileName
            Dim Dateiname As System.IO.FileInfo = New System.IO.FileInfo(PicSaveOut)
            AktNeu = Dateiname.Name
            sTBox.Text = AktNeu
        End If
        Exit Function
Label1:
    End Function

    ''' <summary>
    ''' Creates the project tree under ProjectPfad: outfit, contents\ini, contents\side\pic,
    ''' install\daten\contents\pic and install\daten\help. Folders that already exist are kept. It
    ''' returns True only if every step succeeds, and False on the first error, with the folders
    ''' made so far left in place.
    ''' </summary>
    Function createVzStructure(ByVal sProname As String) As Boolean
        On Error GoTo Label1
        Dim Pfadanlegen As String = ProjectPfad & sProname
        createVzStructure = False
        Dim OutFitVz As String
        Dim ContentVz As String
        Dim IniVz As String
        Dim SideContVz As String
        Dim SidePicVz As String
        Dim InstalVz As String
        Dim InstalSubVzDaten As String
        Dim InstalSubVzHelp As String
        Dim InstalSubVzCont As String
        Dim InstalSubVzContPic As String
        Dim HelpSrcFile As String
        Dim HelpSrcFilecopy As String

        OutFitVz = Pfadanlegen & "\outfit"
        ContentVz = Pfadanlegen & "\contents"
        IniVz = ContentVz & "\ini"
        SideContVz = ContentVz & "\side"
        SidePicVz = SideContVz & "\pic"

        InstalVz = Pfadanlegen & "\install"
        InstalSubVzDaten = InstalVz & "\daten"
        InstalSubVzCont = InstalSubVzDaten & "\contents"
        InstalSubVzContPic = InstalSubVzCont & "\pic"
        InstalSubVzHelp = InstalSubVzDaten & "\help"

        HelpSrcFile = InstPath & "\daten\vorlagen\style.css"
        HelpSrcFilecopy = SideContVz & "\style.css"
        If Not Directory.Exists(Pfadanlegen) Then Directory.CreateDirectory(Pfadanlegen)
        If Not Directory.Exists(OutFitVz) Then Directory.CreateDirectory(OutFitVz)
        If Not Directory.Exists(ContentVz) Then Directory.CreateDirectory(ContentVz)
        If Not Directory.Exists(IniVz) Then Directory.CreateDirectory(IniVz)
        If Not Directory.Exists(SideContVz) Then Directory.CreateDirectory(SideContVz)
        ' A style.css already in side is kept, as the folders are.
        If File.Exists(HelpSrcFile) AndAlso Not File.Exists(HelpSrcFilecopy) Then File.Copy(HelpSrcFile, HelpSrcFilecopy)
        If Not Directory.Exists(SidePicVz) Then Directory.CreateDirectory(SidePicVz)
        If Not Directory.Exists(InstalVz) Then Directory.CreateDirectory(InstalVz)
        If Not Directory.Exists(InstalSubVzDaten) Then Directory.CreateDirectory(InstalSubVzDaten)
        If Not Directory.Exists(InstalSubVzCont) Then Directory.CreateDirectory(InstalSubVzCont)
        If Not Directory.Exists(InstalSubVzContPic) Then Directory.CreateDirectory(InstalSubVzContPic)
        If Not Directory.Exists(InstalSubVzHelp) Then Directory.CreateDirectory(InstalSubVzHelp)
        createVzStructure = True
        Exit Function
Label1:
        createVzStructure = False
    End Function

    ''' <summary>
    ''' Empties the shared project fields and resets each icon box to its standard size and mode.
    ''' Sizes 20 (centred) and 32 or 48 (stretched) match the width cases PictureLoad uses to choose
    ''' how a picked image is shown.
    ''' </summary>
    Sub ClearVariProject()
        vPro_1 = "" 'Project Titel
        vPro_2 = "" 'Project Sprache
        vPro_3 = "" 'Gruppe
        vPro_4.Image = NULL 'Icon
        vPro_4.Size = New System.Drawing.Size(20, 20)
        vPro_4.SizeMode = PictureBoxSizeMode.CenterImage
        vPro_4.Tag = ""
        vPro_5 = "" 'Projektbeschreibung
        vPro_6.Image = NULL
        vPro_6.Size = New System.Drawing.Size(32, 32)
        vPro_6.SizeMode = PictureBoxSizeMode.StretchImage
        vPro_6.Tag = ""
        vPro_7 = "" 'Projectgrafik
        vPro_8.Image = NULL
        vPro_8.Size = New System.Drawing.Size(20, 20)
        vPro_8.SizeMode = PictureBoxSizeMode.CenterImage
        vPro_8.Tag = ""
        vPro_9 = ""
        vPro_10.Image = NULL
        vPro_10.Size = New System.Drawing.Size(20, 20)
        vPro_10.SizeMode = PictureBoxSizeMode.CenterImage
        vPro_10.Tag = ""
        vPro_11 = ""
        vPro_12.Image = NULL
        vPro_12.Size = New System.Drawing.Size(20, 20)
        vPro_12.SizeMode = PictureBoxSizeMode.CenterImage
        vPro_12.Tag = ""
        vPro_13 = ""
        vPro_14.Image = NULL
        vPro_14.Size = New System.Drawing.Size(32, 32)
        vPro_14.SizeMode = PictureBoxSizeMode.StretchImage
        vPro_14.Tag = ""
        vPro_15 = ""
        vPro_16.Image = NULL
        vPro_16.Size = New System.Drawing.Size(48, 48)
        vPro_16.SizeMode = PictureBoxSizeMode.StretchImage
        vPro_16.Tag = ""

        vPro_17 = ""
        vPro_18 = ""
        vPro_19 = ""
        vPro_20 = ""
    End Sub

    ''' <summary>
    ''' Refills the combo box from the tree. With cGroup 1 it lists the top-level node texts; with
    ''' any other value it lists the texts of the second-level nodes under each top node, in tree
    ''' order. Deeper levels are not read.
    ''' </summary>
    Function LoadComboBoxFromTreeView(ByVal cCbx As ComboBox, ByVal cTrv As TreeView, ByVal cGroup As Integer)
        Dim cNodeCount As Integer
        Dim cSubNodeCount As Integer
        Dim cNodeText As String
        cNodeCount = cTrv.GetNodeCount(False)
        cCbx.Items.Clear()
        For i As Integer = 0 To cNodeCount - 1
            If cGroup = 1 Then
                cNodeText = cTrv.Nodes(i).Text
                cCbx.Items.Add(cNodeText)
            Else
                cSubNodeCount = cTrv.Nodes.Item(i).GetNodeCount(False)
                If cSubNodeCount > 0 Then
                    For x As Integer = 0 To cSubNodeCount - 1
                        cNodeText = cTrv.Nodes.Item(i).Nodes.Item(x).Text
                        cCbx.Items.Add(cNodeText)
                    Next x
                End If
            End If
        Next i
    End Function

    ''' <summary>
    ''' Replaces the page-number file with a single line holding cStartNo. Errors are swallowed, so
    ''' a failed write is not reported to the caller.
    ''' </summary>
    Function CreateFileNo(ByVal cStartNo As String)

        On Error GoTo Label1

        Dim myStream As FileStream
        Dim myStreamFromFile As StreamWriter
        If System.IO.File.Exists(ProjektSeitenNummerDatei) Then
            System.IO.File.Delete(ProjektSeitenNummerDatei)
        End If
        With myStream
            myStream = New FileStream(ProjektSeitenNummerDatei, FileMode.Create, FileAccess.Write)
            myStreamFromFile = New StreamWriter(myStream, System.Text.Encoding.Default)
            myStreamFromFile.BaseStream.Seek(0, SeekOrigin.Begin)
            myStreamFromFile.WriteLine(cStartNo)
        End With
        myStreamFromFile.Close()
        Exit Function
Label1:
        Exit Function
    End Function

    ''' <summary>
    ''' Returns the stored page number plus one; the file is opened read-write but only read here.
    ''' For a stored "7" it returns "8", and any result of 0 or less, such as a stored "-3", becomes
    ''' "1". A missing file is first created holding "1" and "1" is returned. There is no error
    ''' trap, so an empty or non-numeric file raises to the caller.
    ''' </summary>
    Function NextPageNo() As String

        Dim myStream As FileStream
        Dim myStreamFromFile As StreamReader
        Dim myInputString As String
        Dim cAktNo As String

        If System.IO.File.Exists(ProjektSeitenNummerDatei) Then
            With myStream
                myStream = New FileStream(ProjektSeitenNummerDatei, FileMode.Open, FileAccess.ReadWrite)
                myStreamFromFile = New StreamReader(myStream, System.Text.Encoding.Default)
                myStreamFromFile.BaseStream.Seek(0, SeekOrigin.Begin)

                myInputString = myStreamFromFile.ReadLine.ToString
                myStreamFromFile.Close()
                Dim nNo As Integer = CInt(myInputString)
                nNo += 1

                If nNo > 0 Then
                    cAktNo = CStr(nNo)
                    NextPageNo = cAktNo
                Else
                    cAktNo = "1"
                    NextPageNo = cAktNo
                End If
            End With

        Else
            CreateFileNo("1")
            cAktNo = "1"
            NextPageNo = cAktNo
        End If

    End Function

    ''' <summary>
    ''' Copies the line_0.gif template into the side picture folder unless it is already there. It
    ''' returns True when the target exists afterwards, and False when the template is missing or
    ''' the copy fails. The path globals are joined directly, so they must end with a separator.
    ''' </summary>
    Function CopyLine_1() As Boolean
        On Error GoTo Label1
        Dim cCopySource As String = VorLagenPfad & "line_" & "0.gif"
        Dim CopyTarget As String = ProjectPfadSidePic & "line_" & "0.gif"
        CopyLine_1 = False
        If File.Exists(cCopySource) Then
            If Not File.Exists(CopyTarget) Then
                File.Copy(cCopySource, CopyTarget)
                CopyLine_1 = True
            Else
                CopyLine_1 = True
            End If
        Else
            CopyLine_1 = False
        End If
        Exit Function
Label1:
        CopyLine_1 = False
    End Function

    ''' <summary>
    ''' Same pattern as CopyLine_1, for line_1.gif.
    ''' </summary>
    Function CopyLine_2() As Boolean
        On Error GoTo Label1
        Dim cCopySource As String = VorLagenPfad & "line_" & "1.gif"
        Dim CopyTarget As String = ProjectPfadSidePic & "line_" & "1.gif"
        CopyLine_2 = False
        If File.Exists(cCopySource) Then
            If Not File.Exists(CopyTarget) Then
                File.Copy(cCopySource, CopyTarget)
                CopyLine_2 = True
            Else
                CopyLine_2 = True
            End If
        Else
            CopyLine_2 = False
        End If
        Exit Function
Label1:
        CopyLine_2 = False
    End Function

    ''' <summary>
    ''' Same copy-if-absent pattern for any named template file, placed in the side picture folder.
    ''' </summary>
    Function CopySpacer(ByVal sDatei As String) As Boolean
        On Error GoTo Label1
        Dim cCopySource As String = VorLagenPfad & sDatei
        Dim CopyTarget As String = ProjectPfadSidePic & sDatei
        CopySpacer = False
        If File.Exists(cCopySource) Then
            If Not File.Exists(CopyTarget) Then
                File.Copy(cCopySource, CopyTarget)
                CopySpacer = True
            Else
                CopySpacer = True
            End If
        Else
            CopySpacer = False
        End If
        Exit Function
Label1:
        CopySpacer = False
    End Function

    ''' <summary>
    ''' Same copy-if-absent pattern, but the target is the side folder itself, not its pic
    ''' subfolder.
    ''' </summary>
    Function CopyStyle(ByVal sDatei As String) As Boolean
        On Error GoTo Label1
        Dim cCopySource As String = VorLagenPfad & sDatei
        Dim CopyTarget As String = ProjectPfadSide & sDatei
        CopyStyle = False
        If File.Exists(cCopySource) Then
            If Not File.Exists(CopyTarget) Then
                File.Copy(cCopySource, CopyTarget)
                CopyStyle = True
            Else
                CopyStyle = True
            End If
        Else
            CopyStyle = False
        End If
        Exit Function
Label1:
        CopyStyle = False
    End Function

    ''' <summary>
    ''' Sets the box colour from the colour dialog and stores it in Tag as an ARGB integer, the form
    ''' IntToColorRgB takes as cIntg. A cancelled dialog changes nothing.
    ''' </summary>
    Function ColorSelectLayout(ByVal cPic As PictureBox)
        On Error GoTo Label1
        Dim c As New ColorDialog
        c.AllowFullOpen = True
        c.AnyColor = True
        c.SolidColorOnly = False
        c.ShowHelp = True

        If c.ShowDialog() = DialogResult.OK Then
            cPic.BackColor = c.Color
            cPic.Tag = c.Color.ToArgb
        End If
Label1:
    End Function

    ''' <summary>
    ''' Returns one channel ("R", "G" or "B") of an ARGB integer given as a string, as decimal text.
    ''' It reads the channel back out of the colour's ToString text. Any other sRgb gives "", and a
    ''' conversion error gives "0".
    ''' </summary>
    Function IntToColorRgB(ByVal sRgb As String, ByVal cIntg As String) As String
        On Error GoTo Label1
        Dim cBackIntToColorRgB As String = ""
        Dim eSicolor As New Windows.Forms.PictureBox
        Dim eString As String
        eSicolor.BackColor = System.Drawing.Color.FromArgb(CInt(cIntg))
        eString = eSicolor.BackColor.ToString
        '   [Color [R=255, G=0, B=0]]
        Select Case sRgb
            Case "R"
                Dim fRot As Integer
                Dim fRotCode As String
                Dim fRotNew As String
                fRot = InStr(eString, "R=", CompareMethod.Text)
                If fRot > 0 Then
                    ' Three characters follow "R=", and the trailing comma or bracket is blanked
                    ' and trimmed away. For "R=7, G" the characters "7, " become "7"; for a final
                    ' "B=0]" the characters "0]" become "0".
                    fRotCode = Mid(eString, fRot + 2, 3)
                    fRotNew = Replace(fRotCode, ",", " ")
                    cBackIntToColorRgB = Trim(Replace(fRotNew, "]", " "))
                Else
                    cBackIntToColorRgB = "0"
                End If
            Case "G"

                Dim fGreen As Integer
                Dim fGreenCode As String
                Dim fGreenNew As String
                fGreen = InStr(eString, "G=", CompareMethod.Text)
                If fGreen > 0 Then
                    fGreenCode = Mid(eString, fGreen + 2, 3)
                    fGreenNew = Replace(fGreenCode, ",", " ")
                    cBackIntToColorRgB = Trim(Replace(fGreenNew, "]", " "))
                Else
                    cBackIntToColorRgB = "0"
                End If
            Case "B"
                Dim fBlau As Integer
                Dim fBlauCode As String
                Dim fBlauNew As String
                fBlau = InStr(eString, "B=", CompareMethod.Text)
                If fBlau > 0 Then
                    fBlauCode = Mid(eString, fBlau + 2, 3)
                    fBlauNew = Replace(fBlauCode, ",", " ")
                    cBackIntToColorRgB = Trim(Replace(fBlauNew, "]", " "))
                Else
                    cBackIntToColorRgB = "0"
                End If
        End Select
        Return cBackIntToColorRgB
Label1:
        cBackIntToColorRgB = "0"
        Return cBackIntToColorRgB
    End Function
    ''' <summary>
    ''' Scales the image in the side picture folder to a target size sH while keeping its aspect
    ''' ratio. With scBack 1, sH is the target height and the matching width is returned; with
    ''' scBack 2, sH is the target width and the matching height is returned. The result is "" when
    ''' the file is missing, sH or the width is not above 0, scBack has another value, or an error
    ''' occurs.
    ''' </summary>
    Function ScreenPictureSize(ByVal sPicDat As String, ByVal sH As Integer, ByVal scBack As Integer) As String
        On Error GoTo Label1
        Dim cPicPath As String
        cPicPath = ProjectPfadSidePic & sPicDat
        Dim PHre As Double
        Dim PBre As Double
        Dim AnzH As Double = sH
        Dim cErge As Double
        Dim cBackPHre As Double
        Dim cBackPHoehen As String
        cBackPHoehen = ""
        If File.Exists(cPicPath) Then
            Dim NeuBild As System.Drawing.Bitmap
            Dim PicStream As FileStream = File.OpenRead(cPicPath)
            NeuBild = New Bitmap(PicStream)
            PHre = NeuBild.Height
            PBre = NeuBild.Width
            NeuBild.Dispose()
            PicStream.Close()

            If sH > 0 And PBre > 0 Then
                Select Case scBack
                    Case 1
                        ' Höhe verhältniss berechnen
                        cErge = PHre / AnzH
                        cBackPHre = PBre / cErge
                        cBackPHoehen = CStr(cBackPHre)
                    Case 2
                        ' Breite verhältnis berechnen
                        cErge = PBre / AnzH
                        If cErge > 0 Then
                            cBackPHre = PHre / cErge
                            cBackPHoehen = CStr(cBackPHre)
                        End If
                End Select
            End If
        End If
        ScreenPictureSize = cBackPHoehen
        Exit Function
Label1:
        ScreenPictureSize = cBackPHoehen
    End Function
    ''' <summary>
    ''' Returns two thirds of the width of the image in the side picture folder, as text, or "" when
    ''' the file is missing, a side is 0, or an error occurs.
    ''' </summary>
    Function ZweiDrittelPic(ByVal sPicDat As String) As String

        On Error GoTo Label1
        Dim cPicPath As String
        cPicPath = ProjectPfadSidePic & sPicDat
        Dim PHre As Integer
        Dim PBre As Integer
        Dim cErge As Integer
        Dim PBreErgebniss As Integer
        Dim cBackPHoehen As String
        cBackPHoehen = ""
        If File.Exists(cPicPath) Then
            Dim NeuBild As System.Drawing.Bitmap
            Dim PicStream As FileStream = File.OpenRead(cPicPath)
            NeuBild = New Bitmap(PicStream)
            PHre = NeuBild.Height
            PBre = NeuBild.Width
            NeuBild.Dispose()
            PicStream.Close()
            If PBre > 0 And PHre > 0 Then
                ' The division gives a Double that is rounded into the Integer before doubling. A
                ' width of 100 gives 33.33, rounded to 33, then 66; a width of 5 gives 1.67,
                ' rounded to 2, then 4.
                cErge = PBre / 3
                PBreErgebniss = cErge * 2
                cBackPHoehen = CStr(PBreErgebniss)
            End If
        End If
        ZweiDrittelPic = cBackPHoehen
        Exit Function
Label1:
        ZweiDrittelPic = cBackPHoehen
    End Function

End Module
