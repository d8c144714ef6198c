' Holds the program's shared state as public module fields and runs startup through Funktionen in
' a fixed order. Main first records the resource assembly, enables visual styles and creates the
' shared timer. It then passes the license result to _vari_ini and calls Language_Ini before any
' check. Startup halts if the border colour equals GoSkinColor or if cVisuaStyle is still blank.
' Otherwise cSkinBorderLine chooses between calling cWinSettings directly and a catalogue-reading
' path that ends in cWinSettings only when cSkinColorBack has become True.
Imports System.Reflection
Imports System.Resources
Imports System.Timers
Imports ptxp1102
Imports ptxp1102.xptable

Module main
    Public timestart As String = ""

    ''' <summary>
    ''' Main reads this after cWinToBorder. If it is still False, the default, Main calls
    ''' Application.Exit instead of cWinSettings.
    ''' </summary>
    Public cSkinColorBack As Boolean = False
    Public iTSkinYesNo As Boolean = False
    '##############################################################################################
    ' Länder code
    Public ptcResource As [Assembly]
    ''' <summary>
    ''' Culture names in the standard language-REGION form for German, US English, French and
    ''' Spanish.
    ''' </summary>
    Public CDe As String = "de-DE"
    Public CUs As String = "en-US"
    Public CFr As String = "fr-FR"
    Public CEs As String = "es-ES"
    Public AntMyBox As Integer
    Public AntYesNo As Integer
    ''' <summary>
    ''' Declared without a type, so it is an Object, as are style_1 to style_4 and Aktuel_Style.
    ''' </summary>
    Public NULL
    ''' <summary>
    ''' Main only constructs this timer. It sets no interval or handler and does not start it.
    ''' </summary>
    Public aTimer As System.Timers.Timer

    Public Select_Language As String

    '##############################################################################################
    ' Windows Skin Variablen
    Public style_1 = [Enum].Parse(GetType(ThemeStyle), "NormalColor")
    ''' <summary>
    ''' Each style value is parsed from a ThemeStyle member name when the module is initialised,
    ''' which happens before Main's first statement. A name missing from ThemeStyle makes that
    ''' initialisation throw.
    ''' </summary>
    Public style_2 = [Enum].Parse(GetType(ThemeStyle), "HomeStead")
    Public style_3 = [Enum].Parse(GetType(ThemeStyle), "Metallic")
    Public style_4 = [Enum].Parse(GetType(ThemeStyle), "Unthemed")
    '##############################################################################################
    ' Window Composit size varib
    Public cWinPosX As String = ""
    Public cWinPosY As String = ""
    Public cWinTopPos As String = "0"
    Public cWinPanelPosX As Boolean
    Public cWinPanelPosLeft As Integer = 4
    Public cWinPanelPostBottom As Integer = 5
    Public cWinOpenPrint As String = "15"
    Public cWinPBoxPos As Boolean = False
    '##############################################################################################
    ' Clock XpTable Variable
    Public cPx As Integer = 218
    Public cPy As Integer = 746
    Public cPj As Integer = 639
    Public cPv As Integer = 274
    Public cPk As String = "-"
    Public cFm As String = ""
    Public cFn As Integer = 0
    Public cFo As String = "p"
    Public cFp As Integer = 1

    ''' <summary>
    ''' Main converts this digit string with CLng for the license call. A non-numeric value or one
    ''' beyond the Long range makes startup throw there.
    ''' </summary>
    Public cIsTrueCollection As String = "214774556357"
    '##############################################################################################
    ' Program Namen
    Public cPrWin_1 As String = "Project"
    Public cPrWin_2 As String = "quickhelp"
    Public cPrWin_3 As String = "QuickHelp-English"
    '################################################################################################
    ' Windows Skin Settings
    Public cSkinSettingsColor As Integer
    Public SkinColorFore As String = "20"
    Public SkinColorFont As String = "5"
    Public SkinColorBack As String = "100"
    Public SkinColorLeft As String = "1"
    Public SkinColorTop As String = "0"
    ''' <summary>
    ''' Main compares cBorderColorFg's result with this exact string and stops with "Error 1" on a
    ''' match.
    ''' </summary>
    Public GoSkinColor As String = "noname"
    Public cSkinStyle As Boolean
    Public cSkinFrame As Boolean
    Public cSkinSetting As Boolean = False
    Public cSkinWindows As String = "Settings"
    Public cSkinView As String = "redmond"
    Public cSkinButton As String = "Isreg"
    '##############################################################################################
    ' Windows Visual Studio 2008 Style
    Public cNewVisualStyle As String
    ''' <summary>
    ''' Starts empty. Main treats a value that is still blank after Trim at its check as "Error 2",
    ''' so one of the earlier Funktionen calls has to fill it.
    ''' </summary>
    Public cVisuaStyle As String = ""
    Public vStyleColor As String
    Public cProAnzWin As Integer
    Public cWinPanelTopPos As Integer
    '################################################################################################
    ' Catalog Fenster Layout-Organizer.xpTable
    Public cXpScreen_Cat As String
    Public cXpScreen_Vz As String
    Public Layout_Select As Integer
    Public Layout_Edit As Integer
    Public LayoutDatChange As Boolean
    '################################################################################################
    ' Project Page Organizer und Index
    Public Project_Activ_Page As String
    Public XpInhalt_Project As Boolean
    Public XpProject_Open As Boolean

    Public InstPath As String
    Public VorLagenPfad As String
    Public ProjectPfad As String
    Public Projectverzeichnis As String
    Public ProjectIni As String
    Public SideErrorFile As String
    Public ProjectIniEn As String
    Public ProjectIniFr As String
    Public ProjectIniSp As String
    Public ProjectPfadOutFit As String
    Public ProjectPfadSide As String
    Public ProjectPfadSidePic As String
    Public ProjectPfadBgrounfPic As String
    Public ProjectInhaltStructur As String
    Public ProjektSeitenNummerDatei As String
    Public ProjectLayoutIni As String
    Public ProjectLayoutIni_tbl As String
    Public ProjecteCreateInstallPfad As String
    Public ProjectHtmlGif As String
    Public ProjectWebDesign As String
    Public ProjectWebDesignVorlagenPfad As String
    Public InstallPfadWebHelp As String
    Public InstallPfadWebHelpPic As String
    Public InstallPfadWebHelpSide As String
    Public InstallPfadHelpeBook As String
    Public InstallPfadHelpeBookIcon As String
    Public InstallPfadHelpeBookSide As String
    Public InstallPfadHelpeBookSidePic As String


    Public SelectProject_Type As Integer
    Public Project_Name As String
    Public Project_Modus As Integer
    Public ProjectDatChange As Boolean
    Public vPro_1 As String
    Public vPro_2 As String
    Public vPro_3 As String
    Public vPro_4 As New PictureBox
    Public vPro_5 As String
    Public vPro_6 As New PictureBox
    Public vPro_7 As String
    Public vPro_8 As New PictureBox
    Public vPro_9 As String
    Public vPro_10 As New PictureBox
    Public vPro_11 As String
    Public vPro_12 As New PictureBox
    Public vPro_13 As String
    Public vPro_14 As New PictureBox
    Public vPro_15 As String
    Public vPro_16 As New PictureBox
    Public vPro_17 As String
    Public vPro_18 As String
    Public vPro_19 As String
    Public vPro_20 As String
    Public vPro_21 As String
    Public vPro_22 As String
    Public vPro_23 As String
    Public vPro_24 As String
    Public vPro_25 As String
    Public vPro_26 As String
    Public vPro_27 As String
    Public vPro_28 As String
    Public vPro_29 As String
    Public vPro_30 As String
    Public vPro_31 As String
    Public cl1_Pr01 As String
    Public cl1_Pr02 As String
    Public cl1_Pr03 As String
    Public cl1_Pr04 As String
    Public cl1_Pr05 As String
    Public cl1_Pr06 As String
    Public cl1_Pr07 As String
    Public cl1_Pr08 As String
    Public cl1_Pr09 As String
    Public cl1_Pr10 As String
    Public cl1_Pr11 As String
    Public cl1_Pr12 As String
    Public cl1_Pr13 As String
    Public cl1_Pr14 As String
    Public cl1_Pr15 As String
    Public cl1_Pr16 As String
    Public cl1_Pr17 As String
    Public cl1_Pr18 As String
    Public cl1_Pr19 As String
    Public cl1_Pr20 As String
    Public cl1_Pr21 As String
    Public cl1_Pr22 As String
    Public cl1_Pr23 As String
    Public cl1_Pr24 As String
    Public cl1_Pr25 As String
    Public cl1_Pr26 As String
    Public cl1_Pr27 As String
    Public cl1_Pr28 As String
    Public cl1_Pr29 As String
    Public cl1_Pr30 As String
    Public cl1_Pr31 As String
    Public cl1_Pr32 As String
    Public datei_help As String
    Public cAusgabeDir As String
    Public cAusgabeContens As String
    Public cWebHtmlPicFrom As String
    Public cWebHtmlPicTo As String
    Public chelpeBookInstall As String
    Public WebSkin As Integer
    ''' <summary>
    ''' The page style sheet, copied from the templates and linked by every page.
    ''' </summary>
    Public cCssName As String = "quickhelp.css"
    Public vAktPfadPic As String
    Public Aktuel_Style

    '##############################################################################################
    ' Firmen Informationen
    Public cCompName As String
    Public cCompStreet As String
    Public cCompCity As String
    Public cCompState As String
    Public cCompSupportTel As String
    Public cCompSupportMail As String
    ''' <summary>
    ''' Holds the value returned by ptLicenseManager. Main hands it straight to _vari_ini.
    ''' </summary>
    Public isDemoPrg As Long


    ''' <summary>
    ''' Windows Forms needs a single-threaded apartment on the UI thread for COM-based features such
    ''' as dialogs and the clipboard.
    ''' </summary>
    <System.STAThreadAttribute()> _
    Sub Main()

        ' Stores the assembly that defines FrmAuthor, so later code can read resources through
        ' ptcResource.
        ptcResource = [Assembly].GetAssembly(GetType(FrmAuthor))
        ' Visual styles only affect controls whose handles are created after this call, so it
        ' comes before any window is shown.
        Application.EnableVisualStyles()
        aTimer = New System.Timers.Timer

        ' The license result must exist before _vari_ini, which receives it. Language_Ini then
        ' runs after that initialisation.
        isDemoPrg = Funktionen.ptLicenseManager(CLng(cIsTrueCollection))
        Funktionen._vari_ini(isDemoPrg)
        Funktionen.Language_Ini()

        ' First stop condition: a border colour equal to the GoSkinColor marker ends startup with
        ' an info box.
        If Funktionen.cBorderColorFg() = GoSkinColor Then
            Funktionen.XpMsgInfo("Info", "Error 1")
            Application.Exit()
        End If
        ' Second stop condition: Trim makes a value of only spaces count as empty too.
        If Trim(cVisuaStyle) = "" Then
            Funktionen.XpMsgInfo("Info", "Error 2")
            Application.Exit()
        End If
        ' The skin colour value is fetched only after both checks, so it is never read on the
        ' "Error 1" or "Error 2" paths.
        cSkinSettingsColor = Funktionen.cGetSkinsettings()
        ' Lets queued window messages run before the branch that opens windows.
        Application.DoEvents()
        ' When cSkinBorderLine is True, the panel flag is cleared and settings are applied without
        ' reading catalogue data.
        If Funktionen.cSkinBorderLine() Then
            cWinPanelPosX = False
            Funktionen.cWinSettings()
        Else
            ' The catalogue data is read before cWinToBorder, and the whole else-branch depends on
            ' cWinToBorder to have set cSkinColorBack.
            Funktionen.Read_CatDat()
            Funktionen.cWinToBorder()
            Application.DoEvents()

            ' This is the only place besides the first branch that reaches cWinSettings. A False
            ' flag here exits the application without any message.
            If cSkinColorBack = True Then
                Funktionen.cWinSettings()
            Else
                ' mesage color ende
                Application.Exit()
            End If
        End If
    End Sub

End Module
