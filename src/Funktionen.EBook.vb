' Sets up a standalone help install by checking the project settings and then copying icons,
' settings, the style sheet, pages, pictures, helpebook.exe and its DLLs into the install folders.
' Each step is reported in a status bar panel. It also copies the icon files named in the project
' settings file. Smaller helpers derive a skin value from the machine name, multiply a number by
' cIsTrueCollection through a chain of functions, and count language matches. Results pass between
' calls through module-level state such as cAusgabeContens, cVisuaStyle and cProAnzWin.
Imports System.IO

Partial Module Funktionen

#Region " Create eBookHlep "

    ''' <summary>
    ''' Returns True only when every step succeeds. A missing source or a False from a copy helper
    ''' stops at once with False and leaves that step's message in cMsg. Any exception jumps to
    ''' ErrExit and also gives False. Copies overwrite existing files, so running it again refreshes
    ''' an existing install.
    ''' </summary>
    Function CreateHelpeBook(ByVal cMsg As StatusBarPanel) As Boolean

        On Error GoTo ErrExit

        Dim ebookIni As String = InstallPfadHelpeBook & "\ebook.ini"
        Dim ebookIniEn As String = InstallPfadHelpeBook & "\ebooken.ini"
        Dim ebookIniFr As String = InstallPfadHelpeBook & "\ebookfr.ini"
        Dim ebookIniSp As String = InstallPfadHelpeBook & "\ebooksp.ini"

        Dim styleFile As String = ProjectPfadSide & "quickhelp.css"
        Dim styleFileZiel As String = InstallPfadHelpeBookSide & "\quickhelp.css"

        Dim errorFileZiel As String = InstallPfadHelpeBook & "\error.html"

        ' Stores the contents file name for the current language in the module-level
        ' cAusgabeContens. Any language not listed gets the English name, the same as CUs.
        Select Case Select_Language
            Case CDe
                cAusgabeContens = InstallPfadHelpeBook & "\decontents.dat"
            Case CUs
                cAusgabeContens = InstallPfadHelpeBook & "\encontents.dat"
            Case CFr
                cAusgabeContens = InstallPfadHelpeBook & "\frcontents.dat"
            Case CEs
                cAusgabeContens = InstallPfadHelpeBook & "\spcontents.dat"
            Case Else
                cAusgabeContens = InstallPfadHelpeBook & "\encontents.dat"
        End Select

        cMsg.Text = ResString("9827", Select_Language)

        ' If the project settings cannot be read, nothing is built, the status line is cleared
        ' and False is returned.
        If ProjectIniRead(Project_Name) = True Then

            ' Once the settings are read, vPro_18, vPro_19 and vPro_20 must each be non-blank. The
            ' first blank one is shown in the status bar and a message box, then the status is
            ' cleared before returning, so no folder is created.
            If Trim(vPro_18) = "" Then
                cMsg.Text = ResString("9824", Select_Language)
                XpMsgInfo(ResString("9824", Select_Language), "")
                cMsg.Text = ""
                Return False
            ElseIf Trim(vPro_19) = "" Then
                cMsg.Text = ResString("9825", Select_Language)
                XpMsgInfo(ResString("9825", Select_Language), "")
                cMsg.Text = ""
                Return False
            ElseIf Trim(vPro_20) = "" Then
                cMsg.Text = ResString("9826", Select_Language)
                XpMsgInfo(ResString("9826", Select_Language), "")
                cMsg.Text = ""
                Return False
            End If

            ' The folders are created before any copy, so every File.Copy below has an existing
            ' target. CreateDirectory also builds any missing parent folders.
            If Not Directory.Exists(chelpeBookInstall) Then
                Directory.CreateDirectory(chelpeBookInstall)
            End If

            cMsg.Text = ResString("9828", Select_Language)
            If Not Directory.Exists(InstallPfadHelpeBook) Then
                Directory.CreateDirectory(InstallPfadHelpeBook)
            End If
            If Not Directory.Exists(InstallPfadHelpeBookIcon) Then
                Directory.CreateDirectory(InstallPfadHelpeBookIcon)
            End If
            If Not Directory.Exists(InstallPfadHelpeBookSide) Then
                Directory.CreateDirectory(InstallPfadHelpeBookSide)
            End If
            If Not Directory.Exists(InstallPfadHelpeBookSidePic) Then
                Directory.CreateDirectory(InstallPfadHelpeBookSidePic)
            End If

            cMsg.Text = ResString("9829", Select_Language)
            If CopyAllFiles(ProjectPfadOutFit, InstallPfadHelpeBookIcon & "\", "*.*") = False Then
                Return False
            End If

            cMsg.Text = ResString("9830", Select_Language)
            ' The same settings file is copied under four names, one per language, so every
            ' variant reads identical settings. Each copy checks again that the source still
            ' exists.
            If File.Exists(ProjectIni) Then
                File.Copy(ProjectIni, ebookIni, True)
            Else
                Return False
            End If
            If File.Exists(ProjectIni) Then
                File.Copy(ProjectIni, ebookIniEn, True)
            Else
                Return False
            End If
            If File.Exists(ProjectIni) Then
                File.Copy(ProjectIni, ebookIniFr, True)
            Else
                Return False
            End If
            If File.Exists(ProjectIni) Then
                File.Copy(ProjectIni, ebookIniSp, True)
            Else
                Return False
            End If

            cMsg.Text = ResString("9831", Select_Language)
            If File.Exists(styleFile) Then
                File.Copy(styleFile, styleFileZiel, True)
            Else
                Return False
            End If

            cMsg.Text = ResString("9832", Select_Language)
            If CopyWebHelpFile(ProjectPfadSide, InstallPfadHelpeBookSide) = False Then
                Return False
            End If

            cMsg.Text = ResString("9833", Select_Language)
            If CopyAllFiles(ProjectPfadSidePic, InstallPfadHelpeBookSidePic & "\", "*.*") = False Then
                Return False
            End If

            cMsg.Text = ResString("9834", Select_Language)
            If File.Exists(InstPath & "\helpebook.exe") Then
                File.Copy(InstPath & "\helpebook.exe", chelpeBookInstall & "\helpebook.exe", True)
            Else
                Return False
            End If

            cMsg.Text = ResString("9835", Select_Language)
            ' Only files matching *.dll are taken from the install path, and they are placed next
            ' to the copied executable.
            If CopyAllFiles(InstPath & "\", chelpeBookInstall & "\", "*.dll") = False Then
                Return False
            End If

            If File.Exists(SideErrorFile) Then
                File.Copy(SideErrorFile, errorFileZiel, True)
            Else
                Return False
            End If

            ' The contents structure goes in last, under the language-specific name chosen above.
            If File.Exists(ProjectInhaltStructur) Then
                File.Copy(ProjectInhaltStructur, cAusgabeContens, True)
            Else
                Return False
            End If

            cMsg.Text = ResString("9836", Select_Language)
            Return True
        Else
            cMsg.Text = ""
            Return False
        End If
' Reached only through On Error, because both branches of the If above return first.
ErrExit:
        Return False
    End Function

#End Region

#Region " Help Books Icon "

    ''' <summary>
    ''' Reads the project settings file line by line for the keys pro04 to pro16 (even numbers
    ''' only). It copies each named file from cVzFile to cZielVz and returns False on a missing file
    ''' or any error. cVzFile is joined to the name with no separator, so it must already end with
    ''' one.
    ''' </summary>
    Function CopyeBookIcon(ByVal cVzFile As String, ByVal cZielVz As String) As Boolean

        On Error GoTo ErrExit

        Dim cStrVal As String = ""
        Dim cLen As Integer
        Dim cKey As String
        Dim cFromFile As String
        Dim cToFile As String

        Dim fs As New FileStream(ProjectIni, FileMode.Open, FileAccess.Read)
        Dim s As New StreamReader(fs, System.Text.Encoding.Default)
        s.BaseStream.Seek(0, SeekOrigin.Begin)
        While s.Peek() > -1
            Dim tStr As String = s.ReadLine()
            If Not Trim(tStr) = "" Then

                ' The key is the first five characters, and the value starts at character 7 after
                ' one separator. For example, "pro04=a.ico" has length 11, so Mid(tStr, 7, 5)
                ' gives "a.ico". A bare key makes the length negative, which raises an error and
                ' ends in ErrExit.
                cKey = Mid(tStr, 1, 5)
                Select Case cKey

                    Case "pro04"
                        cLen = Len(tStr)
                        cStrVal = Mid(tStr, 7, cLen - 6)
                    Case "pro06"
                        cLen = Len(tStr)
                        cStrVal = Mid(tStr, 7, cLen - 6)
                    Case "pro08"
                        cLen = Len(tStr)
                        cStrVal = Mid(tStr, 7, cLen - 6)
                    Case "pro10"
                        cLen = Len(tStr)
                        cStrVal = Mid(tStr, 7, cLen - 6)
                    Case "pro12"
                        cLen = Len(tStr)
                        cStrVal = Mid(tStr, 7, cLen - 6)
                    Case "pro14"
                        cLen = Len(tStr)
                        cStrVal = Mid(tStr, 7, cLen - 6)
                    Case "pro16"
                        cLen = Len(tStr)
                        cStrVal = Mid(tStr, 7, cLen - 6)

                End Select

                ' An empty value or "0" means no file for that key, so the line is skipped.
                If Not cStrVal = "" AndAlso Not cStrVal = "0" Then

                    cFromFile = cVzFile & cStrVal
                    cToFile = cZielVz & "\" & cStrVal

                    If File.Exists(cFromFile) Then
                        File.Copy(cFromFile, cToFile, True)
                    Else
                        s.Close()
                        Return False
                    End If
                End If

            End If

            ' Clearing the value on every line stops one matching value from being copied again on
            ' later lines with other keys.
            cStrVal = ""

        End While
        s.Close()

        Return True
ErrExit:
        ' s is tested because the error may occur while opening the file, before the reader has
        ' been assigned.
        If Not s Is Nothing Then s.Close()
        Return False
    End Function

#End Region

#Region " BorderColor "

    ''' <summary>
    ''' Returns the machine name and stores SkinColorToLeft of it in cVisuaStyle. If the name is
    ''' blank or an error occurs, it returns GoSkinColor instead.
    ''' </summary>
    Function cBorderColorFg() As String
        On Error GoTo ErrExit
        Dim cActivColor As String = Environment.MachineName.ToString
        Dim getActivColor As String = Environment.MachineName.ToString

        If Not Trim(cActivColor) = "" Then
            getActivColor = cActivColor
            cVisuaStyle = SkinColorToLeft(cActivColor)
            Return getActivColor
        Else
            Return GoSkinColor
        End If
ErrExit:
        Return GoSkinColor
    End Function

#End Region

#Region " SampleApplicationKey "

    ''' <summary>
    ''' Passes cli through SampleApplicationkey and ptLicenseManagerException to ptLicense, so the
    ''' result is cli times CLng(cIsTrueCollection). For example, if that converts to 3, cli = 5
    ''' gives 15. Each function in the chain returns CLng(cIsTrueCollection) on any error, such as
    ''' Long overflow in the product.
    ''' </summary>
    Function ptLicenseManager(ByVal cli As Long) As Long
        On Error GoTo cOn0
        Dim CliCach As Long = cli
        Dim CliCach1 As Long = SampleApplicationkey(CliCach)
        CliCach = CliCach1
        Return CliCach
cOn0:
        Return CLng(cIsTrueCollection)
    End Function

    Function SampleApplicationkey(ByVal cTrial As Long) As Long
        On Error GoTo np1
        Dim cTrialCollection As Long = cTrial
        Dim cTrialCollection_3 As Long = ptLicenseManagerException(cTrialCollection)

        Return cTrialCollection_3
np1:
        Return CLng(cIsTrueCollection)
    End Function

    Function ptLicenseManagerException(ByVal cNew As Long) As Long
        On Error GoTo cOn0

        Dim cSampleCache As Long = cNew
        Dim vbXPSegments As Long = ptLicense(cSampleCache, CLng(cIsTrueCollection))

        Return vbXPSegments
cOn0:
        Return CLng(cIsTrueCollection)
    End Function

    Function ptLicense(ByVal TrialLicenseKey As Long, ByVal cLicensesRegistryLocation As Long) As Long
        On Error GoTo cOn0

        Dim vbXPSegmentLicense As Long = TrialLicenseKey
        Dim cApplicationsBin As Long = cLicensesRegistryLocation
        Dim cVbXp As Long = TrialLicenseKey * cLicensesRegistryLocation
        Return cVbXp
cOn0:
        Return CLng(cIsTrueCollection)
    End Function

#End Region

#Region " cIsLanguage "

    ''' <summary>
    ''' Compares cIL case-insensitively with cPrWin_2 and cPrWin_3 and adds one to cProAnzWin for
    ''' each match. If both hold the same text as cIL, the count rises by two.
    ''' </summary>
    Function cIsLanguage(ByVal cIL As String)

        Dim x As Integer
        x = StrComp(cIL, cPrWin_2, CompareMethod.Text)
        If x = 0 Then
            cProAnzWin = cProAnzWin + 1
        End If

        x = StrComp(cIL, cPrWin_3, CompareMethod.Text)
        If x = 0 Then
            cProAnzWin = cProAnzWin + 1
        End If

    End Function

#End Region

End Module
