Partial Module Funktionen

    ''' <summary>
    ''' Starts a page file and must run before the appending routines, because it deletes and
    ''' recreates the file and anything already in it is lost. The head is left open for a body or
    ''' frameset: it ends with &lt;/head&gt; but not &lt;/html&gt;. Every argument is inserted as is
    ''' without escaping, so a title containing &lt; or &amp; must already be HTML-safe.
    ''' </summary>
    Public Function HeaderFrame(ByVal cFile As String, ByVal cStyleCss As String, ByVal cTitle As String, ByVal cBaseTarget As String, ByVal cJavaFile As String, ByVal cBackGroundGif As String) As Boolean
        ' Any runtime error, such as a bad path or a locked file, jumps to nError and returns
        ' False instead of raising.
        On Error GoTo nError
        '####################################################
        '### Create a new header file. An existing file
        '### is replaced.
        '###
        '### Input : cFile as String - File name
        '###         cStyleCss as String - Style Css
        '###         cTitle as String - Name of the Title
        '###         cBaseTarget as String - Name of the base target
        '###         cJavaFile as String - Name of the Java File
        '###         cBackGroundGif as String - Name of the Background Gif
        '### Output: True or False
        '### 
        '###
        '### Example: HeaderFrame("Side\01.html","Style.Css","Main Frame",
        '###          "","Java.js","Bg.gif")
        '###
        '### Last-Modify: 20040706
        '#####################################################

        Dim bFalse As Boolean 'Result variable
        Dim oFile As System.IO.FileStream
        Dim cLine1, cLine2, cLine3, cLine4, cLine5 As String
        Dim cLine6, cLine7, cLine8, cLine9, cLine10 As String
        Dim cLine11, cLine12, cLine13, cLine14, cLine15 As String
        Dim cLine16 As String

        Dim cArrow As Char = ">" 'Char var
        Dim cPunkt As Char = """" 'Char var

        bFalse = False 'Set preset var

        'Set all lines
        cLine1 = "<!DOCTYPE html PUBLIC " & cPunkt & "-//W3C//DTD HTML 4.01 Transitional//EN" & cPunkt & cArrow
        cLine2 = "<html><head><title>" & cTitle & "</title>"
        ' This declares Windows-1252, but the writer below uses Encoding.Default, the system ANSI
        ' code page. The two match only where that code page is 1252.
        cLine3 = "<meta http-equiv=" & cPunkt & "content-type" & cPunkt & " content=" & cPunkt & "text/html; charset=Windows-1252" & cPunkt & cArrow 'Western Europe
        cLine4 = "<meta name=" & cPunkt & "author" & cPunkt & " content=" & cPunkt & "QuickHelp - Webhelp eBook Evrofen.example" & cPunkt & cArrow
        cLine5 = "<meta name=" & cPunkt & "publisher" & cPunkt & " content=" & cPunkt & "QuickHelp - Webhelp eBook - Sample Publisher Ltd." & cPunkt & cArrow
        cLine6 = "<meta name=" & cPunkt & "copyright" & cPunkt & " content=" & cPunkt & "QuickHelp - Webhelp eBook - Sample Publisher Ltd." & cPunkt & cArrow
        cLine7 = "<meta name=" & cPunkt & "siteinfo" & cPunkt & " content=" & cPunkt & "http://www.evrofen.example/" & cPunkt & cArrow
        cLine8 = "<script language=" & cPunkt & "javascript" & cPunkt & "src=" & cPunkt & cJavaFile & cPunkt & cArrow & "</script>"
        cLine9 = "<link rel=" & cPunkt & "stylesheet" & cPunkt & " type=" & cPunkt & "text/css" & cPunkt & " href=" & cPunkt & cStyleCss & cPunkt & cArrow
        cLine10 = "<base target=" & cPunkt & cBaseTarget & cPunkt & cArrow
        cLine11 = "<style type=" & cPunkt & "text/css" & cPunkt & cArrow
        cLine12 = "<!--"
        cLine13 = "body { background-image: url( pic/" & cBackGroundGif & ");}"
        cLine14 = "-->"
        cLine15 = "</style>"
        cLine16 = "</head>"

        If System.IO.File.Exists(cFile) = True Then
            System.IO.File.Delete(cFile)
        End If

        oFile = New System.IO.FileStream(cFile, IO.FileMode.Create, IO.FileAccess.Write)
        Dim oSWriter As New System.IO.StreamWriter(oFile, System.Text.Encoding.Default)
        'Set stream read/write way
        oSWriter.BaseStream.Seek(0, System.IO.SeekOrigin.Begin)

        oSWriter.WriteLine(cLine1)
        oSWriter.WriteLine(cLine2)
        oSWriter.WriteLine(cLine3)
        oSWriter.WriteLine(cLine4)
        oSWriter.WriteLine(cLine5)
        oSWriter.WriteLine(cLine6)
        oSWriter.WriteLine(cLine7)
        ' Compared without Trim, so only an exact empty string leaves out the script tag. The base
        ' target and background checks below trim first.
        If cJavaFile <> "" Then
            oSWriter.WriteLine(cLine8)
        End If
        oSWriter.WriteLine(cLine9)
        If Trim(cBaseTarget) <> "" Then
            oSWriter.WriteLine(cLine10)
        End If
        ' The five style lines are written together so the comment-wrapped style block is always
        ' complete. The image path is relative to a pic folder beside the page, for example
        ' "Bg.gif" gives url( pic/Bg.gif).
        If Trim(cBackGroundGif) <> "" Then
            oSWriter.WriteLine(cLine11)
            oSWriter.WriteLine(cLine12)
            oSWriter.WriteLine(cLine13)
            oSWriter.WriteLine(cLine14)
            oSWriter.WriteLine(cLine15)
        End If
        oSWriter.WriteLine(cLine16)

        oSWriter.Close()

        bFalse = True

        Return bFalse
nError:
        bFalse = False

        Return bFalse
    End Function

    ''' <summary>
    ''' Appends the opening body tag to a file that already has its head, normally from HeaderFrame.
    ''' The margins are written as quoted strings, and cColor must be three comma-separated numbers:
    ''' "225,255,255" gives background-color: rgb(225,255,255);.
    ''' </summary>
    Public Function BodyRow(ByVal cMarginHeight As String, ByVal cMarginWidth As String, ByVal cTopMargin As String, ByVal cLeftMargin As String, ByVal cColor As String, ByVal cFile As String) As Boolean
        On Error GoTo nError

        '####################################################
        '### Write the Body Row
        '###
        '### Input : cMarginHeight as Integer - Size of marginheight
        '###         cMarginWidth as Integer - Size of marginwidth
        '###         cTopMargin as Integer - Size of topmargin
        '###         cLeftMargin as Integer - Size of leftmargin
        '###         cColor as String - Background color
        '###         cFile as String - Filename
        '### Output: True or False 
        '###
        '### Example: BodyRow("0","0","0","0","225,255,255",
        '###         "c:\evrofen\side\01.html")
        '### 
        '### Last-Modified : 20040706
        '####################################################

        Dim bFalse As Boolean 'Result var
        Dim oFile As System.IO.FileStream
        Dim cLine As String
        Dim cArrow As Char = ">" 'Char var
        Dim cPunkt As Char = """" 'Char var

        bFalse = False 'Preset var

        cLine = "<body marginheight=" & cPunkt & cMarginHeight & cPunkt & " marginwidth=" & cPunkt & cMarginWidth & cPunkt & " topmargin=" & cPunkt & cTopMargin & cPunkt & " leftmargin=" & cPunkt & cLeftMargin & cPunkt & " style=" & cPunkt & "background-color: rgb(" & cColor & ");" & cPunkt & cArrow

        ' FileMode.Append creates the file if it is missing, so calling this first yields a page
        ' without a head rather than an error.
        oFile = New System.IO.FileStream(cFile, IO.FileMode.Append, IO.FileAccess.Write)
        Dim oSWriter As New System.IO.StreamWriter(oFile, System.Text.Encoding.Default)
        'Set stream read/write way
        oSWriter.BaseStream.Seek(0, System.IO.SeekOrigin.End)

        oSWriter.WriteLine(cLine)
        oSWriter.Close()

        bFalse = True 'OK
        Return bFalse
nError:
        bFalse = False
        Return bFalse
    End Function

    ''' <summary>
    ''' Appends the frame layout of the start page after its head and closes the document with
    ''' &lt;/html&gt;, so it is the last write to that file. The only body is the empty one inside
    ''' noframes.
    ''' </summary>
    Public Function FrameSet(ByVal cFile As String, ByVal cNameHomeFile As String) As Boolean
        On Error GoTo nError
        '####################################################
        '### Open a file and append the frames
        '###
        '### Input : cFile as String -  Name File
        '###         cNameHomeFile as String - Name home file
        '### Output: True or False
        '###
        '### Example: Result = FrameSet(c:\evrofen\side\01.html,"01.html")
        '###
        '### Last-Modified : 20040706
        '####################################################
        Dim bFalse As Boolean 'Result var
        Dim oFile As System.IO.FileStream
        Dim cLine1, cLine2, cLine3, cLine4, cLine5, cLine6, cLine7, cLine8, cLine9, cLine10 As String
        Dim cArrow As Char = ">"
        Dim cPunkt As Char = """"

        bFalse = False 'Preset var

        ' Outer split: a 34 px row for the top bar, then the rest of the window. The inner
        ' frameset splits that rest into a 250 px left menu and the main area.
        cLine1 = "<frameset rows=" & cPunkt & "34,*" & cPunkt & " cols=" & cPunkt & "*" & cPunkt & " frameborder=" & cPunkt & "NO" & cPunkt & " border=" & cPunkt & "0" & cPunkt & " framespacing=" & cPunkt & "0" & cPunkt & cArrow
        ' The names topFrame, leftFrame and mainFrame are the targets that links and the base
        ' target from HeaderFrame can name. The file names top.html and leftmenu.html are fixed
        ' here, so they must exist beside the start page.
        cLine2 = "<frame src=" & cPunkt & "top.html" & cPunkt & " name=" & cPunkt & "topFrame" & cPunkt & " scrolling=" & cPunkt & "NO" & cPunkt & " noresize title=" & cPunkt & "topFrame" & cPunkt & cArrow
        cLine3 = "<frameset rows=" & cPunkt & "*" & cPunkt & " cols=" & cPunkt & "250,*" & cPunkt & " frameborder=" & cPunkt & "NO" & cPunkt & " border=" & cPunkt & "0" & cPunkt & " framespacing=" & cPunkt & "0" & cPunkt & cArrow
        cLine4 = "<frame src=" & cPunkt & "leftmenu.html" & cPunkt & " name=" & cPunkt & "leftFrame" & cPunkt & " scrolling=" & cPunkt & "NO" & cPunkt & " noresize title=" & cPunkt & "leftFrame" & cPunkt & cArrow
        ' The home page is looked up in the side folder below the start page, for example
        ' "01.html" gives side/01.html.
        cLine5 = "<frame src=" & cPunkt & "side/" & cNameHomeFile & cPunkt & " name=" & cPunkt & "mainFrame" & cPunkt & " frameborder=" & cPunkt & "YES" & cPunkt & " border=" & cPunkt & "1" & cPunkt & " scrolling=" & cPunkt & "YES" & cPunkt & " title=" & cPunkt & "mainFrame" & cPunkt & cArrow
        cLine6 = "</frameset>"
        cLine7 = "</frameset>"
        cLine8 = "<noframes><body>"
        cLine9 = "</body></noframes>"
        cLine10 = "</html>"

        oFile = New System.IO.FileStream(cFile, IO.FileMode.Append, IO.FileAccess.Write)
        Dim oSWriter As New System.IO.StreamWriter(oFile, System.Text.Encoding.Default)
        'Set stream read/write way
        oSWriter.BaseStream.Seek(0, System.IO.SeekOrigin.End)

        oSWriter.WriteLine(cLine1)
        oSWriter.WriteLine(cLine2)
        oSWriter.WriteLine(cLine3)
        oSWriter.WriteLine(cLine4)
        oSWriter.WriteLine(cLine5)
        oSWriter.WriteLine(cLine6)
        oSWriter.WriteLine(cLine7)
        oSWriter.WriteLine(cLine8)
        oSWriter.WriteLine(cLine9)
        oSWriter.WriteLine(cLine10)

        oSWriter.Close()

        bFalse = True

        Return bFalse
nError:
        bFalse = False
        Return bFalse
    End Function

    ''' <summary>
    ''' Appends the top bar table and closes the document with &lt;/body&gt;&lt;/html&gt;, so it
    ''' must follow HeaderFrame and BodyRow and be the last write to the file.
    ''' </summary>
    Public Function FrameTopSide(ByVal cFile As String, ByVal cPic_1 As String, ByVal cPic_2 As String, ByVal cProgrammTitle As String) As Boolean
        On Error GoTo nError
        '###############################################
        '### Top frame
        '###
        '### Input : cFile as String - Filename
        '###         cPic_1 as String - Name of the pic 1 (logo)
        '###         cPic_2 as String - Name of the pic 2 (Button)
        '###         cProgrammTitle as String - Titlename of Programm
        '###         
        '###         Returns True or False
        '###
        '###############################################

        Dim bFalse As Boolean
        Dim oFile As System.IO.FileStream
        Dim cLine1, cLine2, cLine3, cLine4, cLine5, cLine6, cLine7, cLine8 As String
        Dim cLine9, cLine10, cLine11, cLine12 As String
        Dim cArrow As Char = ">"
        Dim cPunkt As Char = """"
        Dim cAlt As String = " alt=" & cPunkt & "QuickHelp - WebHelp eBook www.evrofen.example" & cPunkt
        Dim cBr As String = "<br>"

        bFalse = False

        cLine1 = "<table cellpadding=" & cPunkt & "0" & cPunkt & " cellspacing=" & cPunkt & "0" & cPunkt & " border=" & cPunkt & "0" & cPunkt & " style=" & cPunkt & "text-align: left; height: 42px; width: 100%;" & cPunkt & cArrow
        cLine2 = "<tbody><tr>"
        ' The table has five cells: 1 %, 32 px for the logo, 45 % for the title, 45 % for the
        ' button image, and 5 %. Pictures are taken from the pic folder and scaled to the sizes
        ' given.
        cLine3 = "<td style=" & cPunkt & "vertical-align: top; width: 1%;" & cPunkt & cArrow
        cLine4 = "<br></td>"
        cLine5 = "<td style=" & cPunkt & "width: 32px; vertical-align: middle;" & cPunkt & cArrow
        cLine6 = "<img src=" & cPunkt & "pic/" & cPic_1 & cPunkt & cAlt & " style=" & cPunkt & "width: 26px; height: 26px;" & cPunkt & cArrow
        cLine7 = "<td style=" & cPunkt & "vertical-align: middle; width: 45%; text-align: left;" & cPunkt & cArrow
        cLine8 = "<b>" & cProgrammTitle & "</b>"
        cLine9 = "<td style=" & cPunkt & "vertical-align: middle; width: 45%; text-align: right;" & cPunkt & cArrow
        cLine10 = "<img src=" & cPunkt & "pic/" & cPic_2 & cPunkt & cAlt & " style=" & cPunkt & "width: 120px; height: 14px;" & cPunkt & cArrow
        cLine11 = "<td style=" & cPunkt & "vertical-align: top; width: 5%;" & cPunkt & cArrow
        cLine12 = "<br></td></tr></tbody></table></body></html>"

        oFile = New System.IO.FileStream(cFile, IO.FileMode.Append, IO.FileAccess.Write)
        Dim oSWriter As New System.IO.StreamWriter(oFile, System.Text.Encoding.Default)
        oSWriter.BaseStream.Seek(0, System.IO.SeekOrigin.End)
        oSWriter.WriteLine(cLine1)
        oSWriter.WriteLine(cLine2)
        oSWriter.WriteLine(cLine3)
        oSWriter.WriteLine(cLine4)
        oSWriter.WriteLine(cLine5)
        oSWriter.WriteLine(cLine6)
        ' cLine4 is reused to close the cells opened by cLine3, cLine5, cLine7 and cLine9. The
        ' last cell, from cLine11, is closed inside cLine12.
        oSWriter.WriteLine(cLine4)
        oSWriter.WriteLine(cLine7)
        oSWriter.WriteLine(cLine8)
        oSWriter.WriteLine(cLine4)
        oSWriter.WriteLine(cLine9)
        oSWriter.WriteLine(cLine10)
        oSWriter.WriteLine(cLine4)
        oSWriter.WriteLine(cLine11)
        oSWriter.WriteLine(cLine12)

        oSWriter.Close()

        bFalse = True
        Return bFalse
nError:
        bFalse = False
        Return bFalse
    End Function

    ''' <summary>
    ''' Appends the opening of the page frame: an outer table of fixed pixel height, an inner table
    ''' filling it, and a div with id masterdiv. None of these are closed here, so later writes to
    ''' the file must close the div, then td, tr and table twice. Example: cTableHeight "345" gives
    ''' height: 345px.
    ''' </summary>
    Public Function BeginMaster(ByVal cFile As String, ByVal cTableHeight As String, ByVal cBgColor As String) As Boolean
        On Error GoTo nError
        '###############################################
        '### View of pages html
        '###
        '### Input : cFile as String - Filename
        '###         cTableHeight as Integer - Table height in pixel
        '###         cBgcolor as Color - Backgroundcolor of table
        '###
        '### Output: True or False result
        '###
        '### Example: Result = BeginMaster(c:\evrofen\side\01.html,"345","255,255,255")
        '### Last-Modified: 20040706
        '###############################################

        Dim bFalse As Boolean 'Result var 
        Dim oFile As System.IO.FileStream
        Dim cLine1, cLine2, cLine3, cLine4, cLine5 As String
        Dim cArrow As Char = ">"
        Dim cPunkt As Char = """"
        Dim cA As String = "'"

        bFalse = False 'Preset var

        'Write a Zeile
        cLine1 = "<table cellpadding=" & cPunkt & "0" & cPunkt & " " & "cellspacing=" & cPunkt & "0" & cPunkt & " " & "border=" & cPunkt & "0" & cPunkt & " style=" & cPunkt & "text-align: left; height: " & cTableHeight & "px; width: 100%" & cPunkt & cArrow
        cLine2 = "<tr><td valign=" & cPunkt & "top" & cPunkt & cArrow
        cLine3 = ("<table cellpadding=" & cPunkt & "0" & cPunkt & " cellspacing=" & cPunkt & "0" & cPunkt & " border=" & cPunkt & "0" & cPunkt & " style=" & cPunkt) & _
            "text-align: left; height: 100%; width: 100%" & cPunkt & " bgcolor=" & cPunkt & cBgColor & cPunkt & cArrow
        cLine4 = "<tr><td valign=" & cPunkt & "top" & cPunkt & cArrow
        ' cA is a single quote, so the id is written as id='masterdiv'.
        cLine5 = "<div id=" & cA & "masterdiv" & cA & cArrow

        oFile = New System.IO.FileStream(cFile, IO.FileMode.Append, IO.FileAccess.Write)
        Dim oSWriter As New System.IO.StreamWriter(oFile, System.Text.Encoding.Default)
        'Set stream read/write way
        oSWriter.BaseStream.Seek(0, System.IO.SeekOrigin.End)
        oSWriter.WriteLine(cLine1)
        oSWriter.WriteLine(cLine2)
        oSWriter.WriteLine(cLine3)
        oSWriter.WriteLine(cLine4)
        oSWriter.WriteLine(cLine5)
        oSWriter.Close()

        bFalse = True 'OK
        Return bFalse 'Return result
nError:
        bFalse = False 'Error
        Return bFalse 'Return result
    End Function

End Module
