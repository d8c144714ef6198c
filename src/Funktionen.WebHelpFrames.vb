' Writes the pieces of a frame-based HTML help page to disk, one function per piece. Each function
' returns True on success, or False when any runtime error sends it to its nError label.
' HeaderFrame deletes and recreates the target file and writes the doctype and head. BodyRow,
' FrameSet, FrameTopSide and BeginMaster open the same kind of path with FileMode.Append and add
' their markup at the end, so the finished page depends on the order in which callers invoke them.
' No function escapes its arguments: titles, file names, sizes and colors go into the markup
' exactly as given, and every writer encodes text with Encoding.Default.
Partial Module Funktionen

    ''' <summary>
    ''' Starts a page from scratch. All sixteen lines are built in memory first, then the file is
    ''' replaced and the lines are written in order. Some lines are skipped when their argument is
    ''' empty. The head is closed, but no body or frameset is written, so a later appending call
    ''' must supply it.
    ''' </summary>
    Public Function HeaderFrame(ByVal cFile As String, ByVal cStyleCss As String, ByVal cTitle As String, ByVal cBaseTarget As String, ByVal cJavaFile As String, ByVal cBackGroundGif As String) As Boolean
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

        Dim bResult As Boolean 'Result variable
        Dim oFile As System.IO.FileStream
        Dim cLine1, cLine2, cLine3, cLine4, cLine5 As String
        Dim cLine6, cLine7, cLine8, cLine9, cLine10 As String
        Dim cLine11, cLine12, cLine13, cLine14, cLine15 As String
        Dim cLine16 As String

        Dim cGreater As Char = ">" 'Char var
        Dim cQuote As Char = """" 'Char var

        bResult = False 'Set preset var

        'Set all lines
        cLine1 = "<!DOCTYPE html PUBLIC " & cQuote & "-//W3C//DTD HTML 4.01 Transitional//EN" & cQuote & cGreater
        cLine2 = "<html><head><title>" & cTitle & "</title>"
        cLine3 = "<meta http-equiv=" & cQuote & "content-type" & cQuote & " content=" & cQuote & "text/html; charset=Windows-1252" & cQuote & cGreater 'Western Europe
        cLine4 = "<meta name=" & cQuote & "author" & cQuote & " content=" & cQuote & "QuickHelp - Webhelp eBook Evrofen.example" & cQuote & cGreater
        cLine5 = "<meta name=" & cQuote & "publisher" & cQuote & " content=" & cQuote & "QuickHelp - Webhelp eBook - Sample Publisher Ltd." & cQuote & cGreater
        cLine6 = "<meta name=" & cQuote & "copyright" & cQuote & " content=" & cQuote & "QuickHelp - Webhelp eBook - Sample Publisher Ltd." & cQuote & cGreater
        cLine7 = "<meta name=" & cQuote & "siteinfo" & cQuote & " content=" & cQuote & "http://www.evrofen.example/" & cQuote & cGreater
        ' Written only when cJavaFile is non-empty; the script's path is used as given, relative
        ' to the page.
        cLine8 = "<script language=" & cQuote & "javascript" & cQuote & "src=" & cQuote & cJavaFile & cQuote & cGreater & "</script>"
        cLine9 = "<link rel=" & cQuote & "stylesheet" & cQuote & " type=" & cQuote & "text/css" & cQuote & " href=" & cQuote & cStyleCss & cQuote & cGreater
        cLine10 = "<base target=" & cQuote & cBaseTarget & cQuote & cGreater
        cLine11 = "<style type=" & cQuote & "text/css" & cQuote & cGreater
        cLine12 = "<!--"
        ' The background image is always looked up in a pic folder next to the page, e.g. "Bg.gif"
        ' becomes url( pic/Bg.gif).
        cLine13 = "body { background-image: url( pic/" & cBackGroundGif & ");}"
        cLine14 = "-->"
        cLine15 = "</style>"
        cLine16 = "</head>"

        ' FileMode.Create below would also truncate an existing file, so either way the old
        ' content is gone before writing starts.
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
        ' Only an exactly empty string skips the script tag; unlike the two checks below, blanks
        ' are not trimmed, so a name of spaces still produces a script tag.
        If cJavaFile <> "" Then
            oSWriter.WriteLine(cLine8)
        End If
        oSWriter.WriteLine(cLine9)
        ' A blank or whitespace-only target omits the base element, so links open in the frame
        ' that holds the page.
        If Trim(cBaseTarget) <> "" Then
            oSWriter.WriteLine(cLine10)
        End If
        ' The five style lines belong together: the style element, the comment wrapper, the body
        ' rule and both closers are written only as a group when a background image is named.
        If Trim(cBackGroundGif) <> "" Then
            oSWriter.WriteLine(cLine11)
            oSWriter.WriteLine(cLine12)
            oSWriter.WriteLine(cLine13)
            oSWriter.WriteLine(cLine14)
            oSWriter.WriteLine(cLine15)
        End If
        ' Closes the head. Content written by later calls follows directly after this line.
        oSWriter.WriteLine(cLine16)

        oSWriter.Close()

        bResult = True

        Return bResult
' Any runtime error above jumps here, for example a bad path or a file in use. A file that was
' already created keeps whatever lines were written before the failure.
nError:
        bResult = False

        Return bResult
    End Function

    ''' <summary>
    ''' Appends a single opening body tag; nothing here closes it. The margin arguments are strings
    ''' and are quoted into the tag verbatim. For example, BodyRow("0","0","0","0","225,255,255",f)
    ''' writes &lt;body marginheight="0" marginwidth="0" topmargin="0" leftmargin="0"
    ''' style="background-color: rgb(225,255,255);"&gt;.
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

        Dim bResult As Boolean 'Result var
        Dim oFile As System.IO.FileStream
        Dim cLine As String
        Dim cGreater As Char = ">" 'Char var
        Dim cQuote As Char = """" 'Char var

        bResult = False 'Preset var

        cLine = "<body marginheight=" & cQuote & cMarginHeight & cQuote & " marginwidth=" & cQuote & cMarginWidth & cQuote & " topmargin=" & cQuote & cTopMargin & cQuote & " leftmargin=" & cQuote & cLeftMargin & cQuote & " style=" & cQuote & "background-color: rgb(" & cColor & ");" & cQuote & cGreater

        ' FileMode.Append creates the file when it does not exist yet, so this call does not fail
        ' just because HeaderFrame was not run first.
        oFile = New System.IO.FileStream(cFile, IO.FileMode.Append, IO.FileAccess.Write)
        Dim oSWriter As New System.IO.StreamWriter(oFile, System.Text.Encoding.Default)
        'Set stream read/write way
        oSWriter.BaseStream.Seek(0, System.IO.SeekOrigin.End)

        oSWriter.WriteLine(cLine)
        oSWriter.Close()

        bResult = True 'OK
        Return bResult
nError:
        bResult = False
        Return bResult
    End Function

    ''' <summary>
    ''' Appends the whole frame layout and closes the html element, so nothing written after it
    ''' belongs inside the document. The top and left frame pages are fixed names; only the main
    ''' frame's page comes from the caller.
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
        Dim bResult As Boolean 'Result var
        Dim oFile As System.IO.FileStream
        Dim cLine1, cLine2, cLine3, cLine4, cLine5, cLine6, cLine7, cLine8, cLine9, cLine10 As String
        Dim cGreater As Char = ">"
        Dim cQuote As Char = """"

        bResult = False 'Preset var

        ' The outer frameset splits the window into a 34-pixel top row and the remaining height;
        ' the nested frameset below fills that second row.
        cLine1 = "<frameset rows=" & cQuote & "34,*" & cQuote & " cols=" & cQuote & "*" & cQuote & " frameborder=" & cQuote & "NO" & cQuote & " border=" & cQuote & "0" & cQuote & " framespacing=" & cQuote & "0" & cQuote & cGreater
        cLine2 = "<frame src=" & cQuote & "top.html" & cQuote & " name=" & cQuote & "topFrame" & cQuote & " scrolling=" & cQuote & "NO" & cQuote & " noresize title=" & cQuote & "topFrame" & cQuote & cGreater
        ' The inner frameset gives the left menu a fixed 250 pixels and the main frame the rest of
        ' the width.
        cLine3 = "<frameset rows=" & cQuote & "*" & cQuote & " cols=" & cQuote & "250,*" & cQuote & " frameborder=" & cQuote & "NO" & cQuote & " border=" & cQuote & "0" & cQuote & " framespacing=" & cQuote & "0" & cQuote & cGreater
        cLine4 = "<frame src=" & cQuote & "leftmenu.html" & cQuote & " name=" & cQuote & "leftFrame" & cQuote & " scrolling=" & cQuote & "NO" & cQuote & " noresize title=" & cQuote & "leftFrame" & cQuote & cGreater
        ' The home page is always loaded from the side folder, e.g. "01.html" gives
        ' src="side/01.html". This is the only frame that scrolls and has a border.
        cLine5 = "<frame src=" & cQuote & "side/" & cNameHomeFile & cQuote & " name=" & cQuote & "mainFrame" & cQuote & " frameborder=" & cQuote & "YES" & cQuote & " border=" & cQuote & "1" & cQuote & " scrolling=" & cQuote & "YES" & cQuote & " title=" & cQuote & "mainFrame" & cQuote & cGreater
        cLine6 = "</frameset>"
        cLine7 = "</frameset>"
        ' The noframes section gets an empty body, so browsers without frame support show a blank
        ' page.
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

        bResult = True

        Return bResult
nError:
        bResult = False
        Return bResult
    End Function

    ''' <summary>
    ''' Appends a one-row, five-cell banner table holding the logo, the bold program title and a
    ''' right-aligned button image. It then closes body and html, so it must be the last write to
    ''' its file.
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

        Dim bResult As Boolean
        Dim oFile As System.IO.FileStream
        Dim cLine1, cLine2, cLine3, cLine4, cLine5, cLine6, cLine7, cLine8 As String
        Dim cLine9, cLine10, cLine11, cLine12 As String
        Dim cGreater As Char = ">"
        Dim cQuote As Char = """"
        ' The same alt text is shared by both images.
        Dim cAlt As String = " alt=" & cQuote & "QuickHelp - WebHelp eBook www.evrofen.example" & cQuote

        bResult = False

        ' The cell widths add up as 1% spacer, a 32px logo cell, 45% title, 45% button and 5%
        ' spacer inside a full-width, 42px-high table.
        cLine1 = "<table cellpadding=" & cQuote & "0" & cQuote & " cellspacing=" & cQuote & "0" & cQuote & " border=" & cQuote & "0" & cQuote & " style=" & cQuote & "text-align: left; height: 42px; width: 100%;" & cQuote & cGreater
        cLine2 = "<tbody><tr>"
        cLine3 = "<td style=" & cQuote & "vertical-align: top; width: 1%;" & cQuote & cGreater
        cLine4 = "<br></td>"
        cLine5 = "<td style=" & cQuote & "width: 32px; vertical-align: middle;" & cQuote & cGreater
        ' The logo is always taken from the pic folder and drawn at 26 by 26 pixels, whatever its
        ' real size.
        cLine6 = "<img src=" & cQuote & "pic/" & cPic_1 & cQuote & cAlt & " style=" & cQuote & "width: 26px; height: 26px;" & cQuote & cGreater
        cLine7 = "<td style=" & cQuote & "vertical-align: middle; width: 45%; text-align: left;" & cQuote & cGreater
        cLine8 = "<b>" & cProgrammTitle & "</b>"
        cLine9 = "<td style=" & cQuote & "vertical-align: middle; width: 45%; text-align: right;" & cQuote & cGreater
        cLine10 = "<img src=" & cQuote & "pic/" & cPic_2 & cQuote & cAlt & " style=" & cQuote & "width: 120px; height: 14px;" & cQuote & cGreater
        cLine11 = "<td style=" & cQuote & "vertical-align: top; width: 5%;" & cQuote & cGreater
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
        ' cLine4 is reused as the closer of each cell: it follows the spacer, the logo, the title
        ' and the button, four times in all.
        oSWriter.WriteLine(cLine4)
        oSWriter.WriteLine(cLine7)
        oSWriter.WriteLine(cLine8)
        oSWriter.WriteLine(cLine4)
        oSWriter.WriteLine(cLine9)
        oSWriter.WriteLine(cLine10)
        oSWriter.WriteLine(cLine4)
        oSWriter.WriteLine(cLine11)
        ' The last cell is closed by cLine12, which also ends the table, body and html in one
        ' line.
        oSWriter.WriteLine(cLine12)

        oSWriter.Close()

        bResult = True
        Return bResult
nError:
        bResult = False
        Return bResult
    End Function

    ''' <summary>
    ''' Appends the opening of a nested layout: an outer table of fixed pixel height, an inner
    ''' full-size table with the given background color, and a div. Two tables, their rows and cells
    ''' and the div are left open, so later writes must close all of them in reverse order.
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

        Dim bResult As Boolean 'Result var 
        Dim oFile As System.IO.FileStream
        Dim cLine1, cLine2, cLine3, cLine4, cLine5 As String
        Dim cGreater As Char = ">"
        Dim cQuote As Char = """"
        Dim cA As String = "'"

        bResult = False 'Preset var

        'Write a Zeile
        cLine1 = "<table cellpadding=" & cQuote & "0" & cQuote & " " & "cellspacing=" & cQuote & "0" & cQuote & " " & "border=" & cQuote & "0" & cQuote & " style=" & cQuote & "text-align: left; height: " & cTableHeight & "px; width: 100%" & cQuote & cGreater
        cLine2 = "<tr><td valign=" & cQuote & "top" & cQuote & cGreater
        ' cBgColor goes into the bgcolor attribute verbatim. The shown example passes an rgb
        ' triple such as "255,255,255".
        cLine3 = ("<table cellpadding=" & cQuote & "0" & cQuote & " cellspacing=" & cQuote & "0" & cQuote & " border=" & cQuote & "0" & cQuote & " style=" & cQuote) & _
            "text-align: left; height: 100%; width: 100%" & cQuote & " bgcolor=" & cQuote & cBgColor & cQuote & cGreater
        cLine4 = "<tr><td valign=" & cQuote & "top" & cQuote & cGreater
        ' The div id is quoted with single quotes from cA, unlike the double quotes used for every
        ' other attribute in this module.
        cLine5 = "<div id=" & cA & "masterdiv" & cA & cGreater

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

        bResult = True 'OK
        Return bResult 'Return result
nError:
        bResult = False 'Error
        Return bResult 'Return result
    End Function

End Module
