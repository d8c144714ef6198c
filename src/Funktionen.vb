' Module-level helpers that share one set of public fields. Language_Ini picks the language code
' and output folder. _vari_ini then resets editing state and builds every path from the current
' directory and Project_Name. ProjectVzName_NewIni rebuilds those paths when the project changes.
' The remaining routines read and write small text files (style.ini, cat.dat, the project ini),
' look up localized strings in resources, show modal dialogs, and read or delete per-user registry
' keys that decide window position and skin checks. Most routines catch their own errors and fall
' back to default values.
Imports System
Imports System.IO
Imports System.Data
Imports System.Drawing
Imports System.Resources
Imports System.Globalization
Imports System.Threading
Imports System.Collections
Imports Microsoft.VisualBasic
Imports Microsoft.Win32
Imports System.Text

Partial Friend Module Funktionen

#Region " Page Ini Option "
    Public a As String
    Public b As Integer
    Public c As Integer
    Public d As Integer
    Public e As String
    Public f As Integer
    Public g As String
    Public h As Integer
    Public i As Integer
    Public j As Integer
    Public k As String
    Public l As Integer
    Public m As Integer
    Public n As String
#End Region

    ''' <summary>
    ''' Deletes the three per-user keys read by cGetSkinsettings and cSetWindowsPos, so afterwards
    ''' those report no stored settings. All three deletions share one Try: if a key is absent
    ''' (DeleteSubKey throws) or still has subkeys, the later deletions are skipped and the error is
    ''' ignored.
    ''' </summary>
    Sub cDeletedReg()
        Try
            Registry.CurrentUser.DeleteSubKey("RedMond")
            Registry.CurrentUser.DeleteSubKey("PosXWin")
            Registry.CurrentUser.DeleteSubKey("PosXPanel")
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Sets cXpScreen_Cat from the file at cXpScreen_Vz, so _vari_ini must have set that path
    ''' first. Every line overwrites the value, so the last line wins. A blank last line restores
    ''' the built-in default, and an empty file leaves the previous value untouched.
    ''' </summary>
    Sub Read_CatDat()
        On Error GoTo ende
        Dim maus_ As String
        If File.Exists(cXpScreen_Vz) Then
            ' Opening with ReadWrite access needs write permission on the file. If the open fails,
            ' On Error jumps to the end and cXpScreen_Cat keeps whatever it held.
            Dim fstStream As New FileStream(cXpScreen_Vz, FileMode.Open, FileAccess.ReadWrite)
            Dim inStream As New StreamReader(fstStream, System.Text.Encoding.Default)
            maus_ = ""
            inStream.BaseStream.Seek(0, SeekOrigin.Begin)
            Do While (inStream.Peek() > -1)
                maus_ = inStream.ReadLine().ToString()
                If Trim(maus_) <> "" Then
                    cXpScreen_Cat = maus_
                Else
                    cXpScreen_Cat = "http://www.shareit.com/product.html?productid=PRODUCT_ID&stylefrom=PRODUCT_ID&backlink=http%3A%2F%2Fwww.vendor.example%2Fthankyou.html"
                End If
            Loop
            inStream.Close()
        Else
            cXpScreen_Cat = "http://www.shareit.com/product.html?productid=PRODUCT_ID&stylefrom=PRODUCT_ID&backlink=http%3A%2F%2Fwww.vendor.example%2Fthankyou.html"
        End If
ende:
    End Sub

    ''' <summary>
    ''' datei_help comes from _vari_ini. When the file is missing nothing happens and no message is
    ''' shown. Shell starts the program and returns without waiting for it.
    ''' </summary>
    Sub dc_help()
        If File.Exists(datei_help) Then
            Shell(datei_help, AppWinStyle.NormalFocus)
        End If
    End Sub

    ''' <summary>
    ''' Shows the exit dialog modally, then maps the shared AntMyBox value, read after the dialog
    ''' closes, to the result. The values 1 and 2 pass through; any other value gives 0, because k
    ''' is then never assigned.
    ''' </summary>
    Function PrgExit() As Integer
        Dim returnvalue As Integer = 0
        Dim k As Integer
        Dim HDialog As FrmExit = New FrmExit
        HDialog.ShowDialog()
        Select Case AntMyBox
            Case 1
                returnvalue = 1
                k = returnvalue
            Case 2
                returnvalue = 2
                k = returnvalue
        End Select
        HDialog.Dispose()
        Return k
    End Function

    ''' <summary>
    ''' Builds a modal info box whose title, header and button text come from resource keys via
    ''' ResString, so a missing key shows "Error". A second text that is empty or only spaces is
    ''' dropped; otherwise it follows the first after two LF+CR pairs, which leave a blank gap. The
    ''' function has no return type and assigns no result, so callers get Nothing.
    ''' </summary>
    Function XpMsgInfo(ByVal sMsgText_1 As String, ByVal sMsgtext_2 As String)
        Dim HDialog As FrmMsgInfo = New FrmMsgInfo
        HDialog.Text = ResString("9545", Select_Language)
        HDialog.XpLetterCenter.HeaderText = ResString("10002", Select_Language)
        HDialog.BtnOk.Text = ResString("907", Select_Language)
        If Trim(sMsgtext_2) = "" Then
            HDialog.MsgText.Text = sMsgText_1
        Else
            HDialog.MsgText.Text = sMsgText_1 & vbLf & vbCr & vbLf & vbCr & sMsgtext_2
        End If

        HDialog.ShowDialog()
        HDialog.Dispose()

    End Function

    ''' <summary>
    ''' Same layout as XpMsgInfo but with Yes and No buttons, and both title and header use key
    ''' 10003. It returns no value of its own, so the user's choice is not available through the
    ''' function result.
    ''' </summary>
    Function XpMsgYesNo(ByVal sMsgText_1 As String, ByVal sMsgtext_2 As String)


        Dim HDialog As FrmMsgYesNo = New FrmMsgYesNo
        HDialog.Text = ResString("10003", Select_Language)
        HDialog.XpLetterCenter.HeaderText = ResString("10003", Select_Language)
        HDialog.Btn_Yes.Text = ResString("910", Select_Language)
        HDialog.Btn_No.Text = ResString("911", Select_Language)
        If Trim(sMsgtext_2) = "" Then
            HDialog.MsgText.Text = sMsgText_1
        Else
            HDialog.MsgText.Text = sMsgText_1 & vbLf & vbCr & vbLf & vbCr & sMsgtext_2
        End If

        HDialog.ShowDialog()
        HDialog.Dispose()
    End Function

    ''' <summary>
    ''' Resets editing state to defaults and derives every shared path from the current directory
    ''' and Project_Name. Example: with current directory C:\app and Project_Name demo, ProjectIni
    ''' becomes C:\app\project\demo\demo.ini and ProjectLayoutIni becomes
    ''' C:\app\project\demo\contents\ini\. The skin colour strings pass through SetSkinProperty's
    ''' CInt, so a non-numeric value throws here.
    ''' </summary>
    Sub _vari_ini(ByVal cptLicense As Long)
        'Konfigurations-Standardeinstellung laden
        SelectProject_Type = 0
        SetSkinProperty(SkinColorFore, SkinColorFont, SkinColorBack, SkinColorLeft, SkinColorTop)
        Project_Modus = 0
        Layout_Select = 0
        Layout_Edit = -1
        ProjectDatChange = False
        LayoutDatChange = False
        vAktPfadPic = ""
        XpInhalt_Project = False
        XpProject_Open = False
        Project_Activ_Page = ""

        'Häufig genutzte Pfade und Dateinamen allgemein
        InstPath = CurDir()
        ' CurDir is the process working directory, not the executable's folder. Starting the
        ' program from another directory therefore moves every path derived below.
        datei_help = InstPath & "\helpebook.exe" 'Dateiname der Hilfe des Programms
        VorLagenPfad = InstPath & "\daten\vorlagen\" 'Pfad zu den Dateien der Vorlagen
        cXpScreen_Vz = VorLagenPfad & "cat.dat"
        SideErrorFile = VorLagenPfad & "error.html" 'Pfad zu der Error.html, wird als Demo benutzt.
        'Die einstellungen der Pic's werden entweder bei der Project-Erstellung oder 
        'beim Projectöffnen übertragen.
        ProjectHtmlGif = VorLagenPfad & "quickhelp\" 'Temporär Common
        ProjectPfadBgrounfPic = VorLagenPfad & "background\" 'Pfad des Background
        ProjectPfad = InstPath & "\project\" 'Pfad der Project
        Projectverzeichnis = ProjectPfad & "project.dat"

        'Temporarer Pfad des Projects je nach Project-----------------------------------
        '
        ProjectPfadOutFit = ProjectPfad & Project_Name & "\outfit\" 'Erstellen der HTML Sonderzeichen
        ProjectPfadSide = ProjectPfad & Project_Name & "\contents\side\" 'Pfad der Side
        ProjectPfadSidePic = ProjectPfadSide & "pic\" 'Pfad der Bilder der Sides sowie aller benötigten Dateien
        ProjectInhaltStructur = ProjectPfad & Project_Name & "\contents\contents.dat"
        ProjektSeitenNummerDatei = ProjectPfad & Project_Name & "\contents\contno.dat"

        ProjectLayoutIni = ProjectPfad & Project_Name & "\contents\ini\" 'Pfad der Ini des Project
        ProjectLayoutIni_tbl = ProjectLayoutIni 'Pfad der Tabellenvorlage Ini

        'Pfad der Web ----------------------------------------------------------------------------
        ProjectWebDesignVorlagenPfad = VorLagenPfad & "web\" 'Pfad der Vorlagen der Web
        ProjecteCreateInstallPfad = ProjectPfad & Project_Name & "\install" 'Pfad des Installierungsverzeichnis
        InstallPfadWebHelp = ProjectPfad & Project_Name & "\install\webhelp" 'Pfad zu den WebHilfe Dateien
        InstallPfadWebHelpPic = InstallPfadWebHelp & "\pic"
        InstallPfadWebHelpSide = InstallPfadWebHelp & "\side"
        cWebHtmlPicFrom = ProjectPfadSidePic
        cWebHtmlPicTo = InstallPfadWebHelpSide & "\pic"
        'Ini des Project
        ProjectIni = ProjectPfad & Project_Name & "\" & Project_Name & ".ini"
        ProjectIniEn = ProjectPfad & Project_Name & "\" & Project_Name & "en.ini"
        ProjectIniFr = ProjectPfad & Project_Name & "\" & Project_Name & "fr.ini"
        ProjectIniSp = ProjectPfad & Project_Name & "\" & Project_Name & "sp.ini"

        'Pfad der Installierung von ebook
        chelpeBookInstall = ProjectPfad & Project_Name & "\install\helpebook"
        'Pfad der Installierung von ebook
        InstallPfadHelpeBook = ProjectPfad & Project_Name & "\install\helpebook\help"
        cAusgabeContens = InstallPfadHelpeBook
        InstallPfadHelpeBookIcon = InstallPfadHelpeBook & "\icon"
        ' cAusgabeDir already begins with a backslash, so "\de" gives
        ' ...\install\helpebook\help\de. It is set by Language_Ini, which must run before this for
        ' these two paths to contain the language folder.
        InstallPfadHelpeBookSide = InstallPfadHelpeBook & cAusgabeDir
        InstallPfadHelpeBookSidePic = InstallPfadHelpeBook & cAusgabeDir & "\pic"

        ' Dialog answers start at 0, which PrgExit treats as neither of its two choices.
        AntMyBox = 0
        AntYesNo = 0

        ' The company fields emptied here are refilled by ProjectIniRead from keys pro21 to pro26.
        cCompName = ""
        cCompStreet = ""
        cCompCity = ""
        cCompState = ""
        cCompSupportTel = ""
        cCompSupportMail = ""

        ProjectWebDesign = ""

        cl1_Pr01 = ""
        cl1_Pr02 = ""
        cl1_Pr03 = ""
        cl1_Pr04 = ""
        cl1_Pr05 = ""
        cl1_Pr06 = ""
        cl1_Pr07 = ""
        cl1_Pr08 = ""
        cl1_Pr09 = ""
        cl1_Pr10 = ""

        cl1_Pr11 = ""
        cl1_Pr12 = ""
        cl1_Pr13 = ""
        cl1_Pr14 = ""
        cl1_Pr15 = ""
        cl1_Pr16 = ""
        cl1_Pr17 = ""
        cl1_Pr18 = ""
        cl1_Pr19 = ""
        cl1_Pr20 = ""

        cl1_Pr21 = ""
        cl1_Pr22 = ""
        cl1_Pr23 = ""
        cl1_Pr24 = ""
        cl1_Pr25 = ""
        cl1_Pr26 = ""
        cl1_Pr27 = ""
        cl1_Pr28 = ""
        cl1_Pr29 = ""
        cl1_Pr30 = ""

        cl1_Pr31 = ""
        cl1_Pr32 = ""

    End Sub

    ''' <summary>
    ''' Recomputes only the path fields, using the same formulas as _vari_ini, for the current
    ''' Project_Name; call it after Project_Name changes. It resets no editing state and leaves
    ''' datei_help, cXpScreen_Vz and cAusgabeContens at their earlier values.
    ''' </summary>
    Sub ProjectVzName_NewIni()
        InstPath = CurDir()

        ProjectPfad = InstPath & "\project\" 'Pfad der Project
        VorLagenPfad = InstPath & "\daten\vorlagen\" 'Pfad zu den Dateien der Vorlagen
        SideErrorFile = VorLagenPfad & "error.html" 'Pfad zu der Error.html, wird als Demo benutzt.
        ProjectHtmlGif = VorLagenPfad & "quickhelp\" 'Temporär Common
        ProjectPfadBgrounfPic = VorLagenPfad & "background\" 'Pfad des Background
        Projectverzeichnis = ProjectPfad & "project.dat"

        'Temporarer Pfad der Project
        ProjectPfadOutFit = ProjectPfad & Project_Name & "\outfit\" 'Erstellen der HTML Sonderzeichen
        ProjectPfadSide = ProjectPfad & Project_Name & "\contents\side\" 'Pfad der Side
        ProjectPfadSidePic = ProjectPfadSide & "pic\" 'Pfad der Bilder der Sides sowie aller benötigten Dateien

        ProjectInhaltStructur = ProjectPfad & Project_Name & "\contents\contents.dat"
        ProjektSeitenNummerDatei = ProjectPfad & Project_Name & "\contents\contno.dat"

        ProjectLayoutIni = ProjectPfad & Project_Name & "\contents\ini\" 'Pfad der Ini des Project
        ProjectLayoutIni_tbl = ProjectLayoutIni 'Pfad der Tabellenvorlage Ini

        'Pfad der Web
        ProjectWebDesignVorlagenPfad = VorLagenPfad & "web\" 'Pfad der Vorlagen der Web
        ProjecteCreateInstallPfad = ProjectPfad & Project_Name & "\install" 'Pfad des Installierungsverzeichnis
        InstallPfadWebHelp = ProjectPfad & Project_Name & "\install\webhelp" 'Pfad zu den WebHilfe Dateien
        InstallPfadWebHelpPic = InstallPfadWebHelp & "\pic"
        InstallPfadWebHelpSide = InstallPfadWebHelp & "\side"
        cWebHtmlPicFrom = ProjectPfadSidePic
        cWebHtmlPicTo = InstallPfadWebHelpSide & "\pic"
        'Ini des Project
        ProjectIni = ProjectPfad & Project_Name & "\" & Project_Name & ".ini"
        ProjectIniEn = ProjectPfad & Project_Name & "\" & Project_Name & "en.ini"
        ProjectIniFr = ProjectPfad & Project_Name & "\" & Project_Name & "fr.ini"
        ProjectIniSp = ProjectPfad & Project_Name & "\" & Project_Name & "sp.ini"

        'Pfad der Installierung von ebook
        chelpeBookInstall = ProjectPfad & Project_Name & "\install\helpebook"
        'Pfad der Installierung von ebook 
        InstallPfadHelpeBook = ProjectPfad & Project_Name & "\install\helpebook\help"
        InstallPfadHelpeBookIcon = InstallPfadHelpeBook & "\icon"
        InstallPfadHelpeBookSide = InstallPfadHelpeBook & cAusgabeDir
        InstallPfadHelpeBookSidePic = InstallPfadHelpeBook & cAusgabeDir & "\pic"

    End Sub

    ''' <summary>
    ''' Maps the current culture name to the language code and output folder used by ResString and
    ''' the eBook paths. Only exact names match, so de-AT or en-GB fall to the US case, and every
    ''' case other than de-DE uses "\en". The blank check also catches a language constant that is
    ''' empty, and any error ends in the same US fallback.
    ''' </summary>
    Sub Language_Ini()
        On Error GoTo Weiter
        Dim myCulture As CultureInfo
        myCulture = System.Globalization.CultureInfo.CurrentCulture
        Dim cvar As String = Trim(myCulture.ToString())
        Select Case cvar
            Case "de-DE"
                Select_Language = CDe
                cAusgabeDir = "\de"
            Case "en-US"
                Select_Language = CUs
                cAusgabeDir = "\en"
            Case "fr-FR"
                Select_Language = CFr
                cAusgabeDir = "\en"
            Case "es-ES"
                Select_Language = CEs
                cAusgabeDir = "\en"
            Case Else
                Select_Language = CUs
                cAusgabeDir = "\en"
        End Select
        If Trim(Select_Language) = "" Then
            Select_Language = CUs
            cAusgabeDir = "\en"
        End If
        Exit Sub
Weiter:
        Select_Language = CUs
        cAusgabeDir = "\en"

    End Sub

    ''' <summary>
    ''' Replaces style.ini under InstPath with a single line holding cSt; FileMode.Create truncates
    ''' an existing file. Write failures are swallowed, so the caller cannot tell that the setting
    ''' was not stored.
    ''' </summary>
    Function SaveStyleIni(ByVal cSt As String)
        On Error GoTo Weiter
        Dim zstyle As String = InstPath & "\style.ini"

        Dim fstStream As New FileStream(zstyle, FileMode.Create, FileAccess.Write)
        Dim fstwrite As New StreamWriter(fstStream, System.Text.Encoding.Default)
        fstwrite.BaseStream.Seek(0, SeekOrigin.Begin)
        fstwrite.WriteLine(cSt)
        fstwrite.Close()
        Exit Function
Weiter:
        Exit Function
    End Function

    ''' <summary>
    ''' Reads back the first line written by SaveStyleIni: "0", "1" and "2" select the three styles,
    ''' and any other value leaves Aktuel_Style and vStyleColor unchanged. A missing file selects
    ''' style_2. With an empty file, ReadLine returns Nothing and ToString throws, so the handler
    ''' also selects style_2.
    ''' </summary>
    Function ReadStyleIni()
        On Error GoTo Weiter
        Dim zstyle As String = InstPath & "\style.ini"
        If File.Exists(zstyle) Then
            Dim strLine As String
            Dim fstStream As New FileStream(zstyle, FileMode.Open, FileAccess.Read)
            Dim fstread As New StreamReader(fstStream, System.Text.Encoding.Default)
            fstread.BaseStream.Seek(0, SeekOrigin.Begin)
            strLine = fstread.ReadLine().ToString()
            fstread.Close()
            Select Case Trim(strLine)
                Case "0"
                    Aktuel_Style = style_1 '.Luna
                    vStyleColor = "LunaBlue"
                Case "1"
                    Aktuel_Style = style_2 '.Luna
                    vStyleColor = "LunaOlive"
                Case "2"
                    Aktuel_Style = style_3 '.Luna
                    vStyleColor = "LunaSilver"
            End Select
        Else
            Aktuel_Style = style_2 '.Luna
            vStyleColor = "LunaOlive"
        End If
        Exit Function
Weiter:
        Aktuel_Style = style_2 '.Luna
        vStyleColor = "LunaOlive"
    End Function

#Region "   Farben "
    Public c1 As Integer
    Public c2 As Integer
    Public c3 As Integer
    Public c4 As Integer
    Public c5 As Integer
    ''' <summary>
    ''' Converts the five colour strings with CInt into c1 to c5 in order, so "12" becomes 12. CInt
    ''' rounds fractions to even ("2.5" gives 2) and throws on non-numeric text, with no handler
    ''' here.
    ''' </summary>
    Function SetSkinProperty(ByVal ca As String, ByVal cb As String, ByVal cc As String, ByVal cd As String, ByVal ce As String)
        c1 = CInt(ca)
        c2 = CInt(cb)
        c3 = CInt(cc)
        c4 = CInt(cd)
        c5 = CInt(ce)
    End Function
#End Region

    ''' <summary>
    ''' Loads project settings from ProjectPfad plus name\name.ini, for example
    ''' ...\project\demo\demo.ini. Project fields are cleared only when that file exists, so a
    ''' missing file returns False with the previous project's values intact. Keys pro21 to pro26
    ''' also fill the company fields; unknown keys are ignored, and a repeated key keeps its last
    ''' value.
    ''' </summary>
    Function ProjectIniRead(ByVal sProName As String) As Boolean
        On Error GoTo enda
        Dim sLine As String
        Dim caus As String
        Dim ckey As String
        Dim ip As Integer
        Dim bRead As Boolean
        Dim inStream As StreamReader
        Dim sIniDatei As String = ProjectPfad & sProName & "\" & sProName & ".ini"

        If File.Exists(sIniDatei) Then
            ClearVariProject()
            Dim fstStream As New FileStream(sIniDatei, FileMode.Open, FileAccess.ReadWrite)
            inStream = New StreamReader(fstStream, System.Text.Encoding.Default)
            sLine = ""
            inStream.BaseStream.Seek(0, SeekOrigin.Begin)
            Do While (inStream.Peek() > -1)
                sLine = inStream.ReadLine()
                ' A line shorter than five characters yields the whole line as its key, which
                ' matches no case.
                ckey = Mid(sLine, 1, 5)
                ip = 7
                ip = Len(sLine) - ip
                ip = ip + 1
                ' The line layout is a five-character key, one separator character, then the value
                ' from column 7. For "pro21=abcd" (length 10), ip is 10 - 7 + 1 = 4, so caus is
                ' "abcd". A line of 6 characters or fewer gives an empty value.
                caus = Mid(sLine, 7, Math.Max(ip, 0))
                Select Case ckey
                    Case "pro18"
                        vPro_18 = caus
                    Case "pro19"
                        vPro_19 = caus
                    Case "pro20"
                        vPro_20 = caus
                    Case "pro21"
                        vPro_21 = caus
                        cCompName = caus
                    Case "pro22"
                        vPro_22 = caus
                        cCompStreet = caus
                    Case "pro23"
                        vPro_23 = caus
                        cCompState = caus
                    Case "pro24"
                        vPro_24 = caus
                        cCompCity = caus
                    Case "pro25"
                        vPro_25 = caus
                        cCompSupportTel = caus
                    Case "pro26"
                        vPro_26 = caus
                        cCompSupportMail = caus
                End Select
            Loop
            inStream.Close()
            bRead = True
        Else
            bRead = False
        End If

        Return bRead
' If reading fails partway, the result is False while the fields read before the failure stay set.
enda:
        If Not inStream Is Nothing Then inStream.Close()
        Return bRead
    End Function

    ''' <summary>
    ''' Today's date as a long date in the current culture's format, so a German culture gives
    ''' German weekday and month names.
    ''' </summary>
    Function Anz_Date() As String
        Dim res As String
        Try
            res = DateTime.Today.ToLongDateString
        Catch Ex As FormatException
            res = "Invalid Time"
        End Try
        Return res
    End Function

    'Gibt den Langentext zu entsprechender Resourcennummer 
    'des aktuellen Betriebssystems zurück
    Function ResString_(ByVal rIndex As String, ByVal LgManuel As String) As String
        ' Looks up rIndex in a .resources file in the current directory, chosen by LgManuel or,
        ' when that is blank, by the thread culture; unknown cultures use us.resources. Keys are
        ' compared after trimming and the scan stops at the first match, so a key that is absent
        ' returns "Error". When the file does not exist, the function exits without assigning its
        ' own result and the caller receives Nothing.
        On Error GoTo anteil
        Dim ResString As String
        Dim curr_dir As String
        Dim var_lan As String = Trim(Thread.CurrentThread.CurrentCulture.ToString)
        Dim sMName As String

        curr_dir = CurDir()
        ResString = "Error"
        If Trim(LgManuel) <> "" Then
            var_lan = Trim(LgManuel)
        End If
        Select Case var_lan
            Case "de-DE"
                sMName = "de.resources"
            Case "en-US"
                sMName = "us.resources"
            Case "fr-FR"
                sMName = "fr.resources"
            Case "es-ES"
                sMName = "es.resources"
            Case Else
                sMName = "us.resources"
        End Select
        curr_dir = curr_dir & "\" & sMName
        If File.Exists(curr_dir) Then
            'Read language file
            Dim rr As ResourceReader = New ResourceReader(curr_dir)
            Dim d As IDictionaryEnumerator = rr.GetEnumerator()
            Dim sKey As String
            While d.MoveNext()
                sKey = CStr(d.Key)
                If Trim(sKey) = Trim(rIndex) Then
                    ResString = CStr(d.Value)
                    Exit While
                End If

            End While
            rr.Close()
            Return ResString
        End If
        Exit Function

anteil:
        ResString = "Error"
        Return ResString
    End Function

    ''' <summary>
    ''' Looks up rIndex in the quickhelp.de or quickhelp.us resources embedded in the assembly that
    ''' contains FrmAuthor, chosen by Select_Language; every language other than CDe uses the US
    ''' set. A missing key makes GetString return Nothing, which Trim turns into an empty string, so
    ''' the result is "Error". The same happens when the resource set itself cannot be found.
    ''' </summary>
    Function ResString(ByVal rIndex As String, ByVal LgManuel As String) As String
        '----------------------------------------------------------------------------
        'Gibt den Langentext zu entsprechender Resourcennummer des aktuellen Betriebssystems zurück
        On Error GoTo anteil
        Dim sMName As String
        Dim t As String
        Dim rm As ResourceManager
        Dim rass As System.Reflection.Assembly
        ResString = "Error"
        rass = GetType(FrmAuthor).Assembly
        Select Case Select_Language
            Case CDe
                sMName = "quickhelp.de"
            Case CUs
                sMName = "quickhelp.us"
            Case Else
                sMName = "quickhelp.us"
        End Select
        rm = New ResourceManager(sMName, rass)
        t = rm.GetString(rIndex)
        If Trim(t) <> "" Then
            ResString = t
        Else
            ResString = "Error"
        End If
        Exit Function
anteil:
        ResString = "Error"
        Exit Function
    End Function

    ''' <summary>
    ''' Reads cNo from the quickhelp.pt resources of the ptcResource assembly and returns it
    ''' trimmed. A missing or blank entry, or any error, shows a fatal message and calls
    ''' Application.Exit. Control still returns to the caller, with Nothing as the result.
    ''' </summary>
    Function ResStr(ByVal cNo As String) As String
        'Code 1001 code_1001.code='Fotal Error'
        On Error GoTo ein
        Dim rm As ResourceManager
        Dim t As String
        rm = New ResourceManager("quickhelp.pt", ptcResource)
        t = rm.GetString(cNo)
        If Trim(t) <> "" Then
            Return Trim(t)
        Else
            XpMsgInfo("Fotal Error", "Code 1001")
            Application.Exit()
            Exit Function
        End If
ein:

        XpMsgInfo("Fotal Error", "Code 1001")
        Application.Exit()
        Exit Function
    End Function

    ''' <summary>
    ''' Application.Run starts a message loop on the current thread and blocks until FrmAuthor
    ''' closes. Calling it while a loop already runs on this thread throws
    ''' InvalidOperationException.
    ''' </summary>
    Sub cWinSettings()
        Dim sskin_set As New FrmAuthor
        System.Windows.Forms.Application.Run(sskin_set)
    End Sub

    ''' <summary>
    ''' Reads stored positions from two HKCU keys: value PosYWin under key PosXWin becomes cWinPosX,
    ''' and value PosYPanel under key PosXPanel becomes cWinPosY. If either key is missing,
    ''' OpenSubKey returns Nothing and GetValue throws, so both positions are cleared and False is
    ''' returned. A key that exists without its value still counts as success, because CStr of
    ''' Nothing gives an empty string.
    ''' </summary>
    Function cSetWindowsPos() As Boolean
        Dim t1 As Boolean = False
        Dim icont As Integer = 1
        Dim sKey_key1 As String
        Dim sKey_key2 As String
        Dim sKey_value As String
        Dim sKey_val1 As String
        Dim sKey_val2 As String
        Dim sKey_sk As String
        sKey_key1 = "PosXWin"
        sKey_key2 = "PosYWin"
        sKey_value = ""
        sKey_val2 = "PosXPanel"
        sKey_val1 = "PosYPanel"
        sKey_sk = ""
        Try
            Dim rkey_E1 As RegistryKey = Registry.CurrentUser.OpenSubKey(sKey_key1)
            sKey_value = Trim(CStr(rkey_E1.GetValue(sKey_key2)))
            Dim RKe1 As RegistryKey = Registry.CurrentUser.OpenSubKey(sKey_val2)
            sKey_sk = Trim(CStr(RKe1.GetValue(sKey_val1)))
        Catch ex As Exception
            cWinPosX = ""
            cWinPosY = ""
            t1 = False
            cWinPanelPosX = False
            icont = 0
        End Try
        If icont = 1 Then
            cWinPosX = sKey_value
            cWinPosY = sKey_sk
            t1 = True
            cWinPanelPosX = True
        End If
        Return t1
    End Function

    ''' <summary>
    ''' Returns 1 when HKCU\RedMond exists and 0 when it does not, since OpenSubKey then gives
    ''' Nothing and GetValue throws. Whether WinVersion holds a value does not change the result.
    ''' </summary>
    Function cGetSkinsettings() As Integer
        Dim icont As Integer = 1
        Dim sKey As String
        Dim sKey_key As String
        Dim sKey_value As String

        sKey = "RedMond"
        sKey_key = "WinVersion"
        sKey_value = ""
        Try
            Dim regOffice As RegistryKey = Registry.CurrentUser.OpenSubKey(sKey)

            sKey_value = Trim(CStr(regOffice.GetValue(sKey_key)))
        Catch ex As Exception
            icont = 0
        End Try
        If icont = 1 Then
            Return 1
        End If
        Return 0
    End Function

    ''' <summary>
    ''' Returns True only when cBorderColorFg equals SkinColorToBottom of the stored WinVersion,
    ''' compared without regard to case, so "ABC" and "abc" match. When GetColorToBack accepts the
    ''' result of SkinColor.cFreeMemory, cVisuaStyle replaces the registry value before the
    ''' comparison. A missing RedMond key, any exception, or an empty value gives False.
    ''' </summary>
    Function cSkinBorderLine() As Boolean
        Dim icont As Integer = 1
        Dim sKey As String
        Dim sKey_key As String
        Dim sKey_value As String
        Dim sKey_value1 As String
        Dim sKey_value2 As String
        Dim sKey_value_ck As Integer = 1

        sKey = "RedMond"
        sKey_key = "WinVersion"
        sKey_value = ""
        sKey_value1 = ""
        sKey_value2 = ""
        sKey_value_ck = 1
        Try
            Dim regOffice As RegistryKey = Registry.CurrentUser.OpenSubKey(sKey)
            sKey_value = Trim(CStr(regOffice.GetValue(sKey_key)))
            Dim irek As String
            irek = SkinColor.cFreeMemory(cVisuaStyle, cPx, cPy, cPj, cPv)
            If GetColorToBack(irek, sKey_value) = True Then
                sKey_value = cVisuaStyle
            End If
        Catch ex As Exception
            icont = 0
        End Try
        If icont = 1 Then
            If sKey_value <> "" Then
                sKey_value1 = Trim(cBorderColorFg())
                sKey_value2 = Trim(SkinColorToBottom(sKey_value))
                sKey_value_ck = StrComp(sKey_value1, sKey_value2, CompareMethod.Text)
                If sKey_value_ck = 0 Then
                    Return True
                Else
                    Return False
                End If
            Else
                Return False
            End If
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Copies files matching the search pattern cExt, such as "*.gif", from FromDir into ToDir,
    ''' without searching subfolders. Returns True when all copies succeed, including when nothing
    ''' matches. A missing source folder or a failed copy returns False, and files copied before the
    ''' failure stay in place.
    ''' </summary>
    Function CopyAllFiles(ByVal FromDir As String, ByVal ToDir As String, ByVal cExt As String) As Boolean
        On Error GoTo ein
        CopyAllFiles = False
        Dim d As New DirectoryInfo(FromDir)
        Dim FI As FileInfo
        Dim fis() As FileInfo = d.GetFiles(cExt)
        For Each FI In fis
            ' ToDir must end with a backslash, since the file name is appended directly: "C:\out\"
            ' with "a.gif" gives "C:\out\a.gif". Files already present at the target are replaced,
            ' so a source edited since the last export is copied again.
            FI.CopyTo(ToDir & FI.Name, True)
        Next
        Return True
ein:
        Return False
    End Function
    ''' <summary>
    ''' Same pattern as cWinSettings, but for FrmSkinSettings: the call blocks until that form
    ''' closes.
    ''' </summary>
    Sub cWinToBorder()
        Dim sskin_set As New FrmSkinSettings
        System.Windows.Forms.Application.Run(sskin_set)
    End Sub
End Module
