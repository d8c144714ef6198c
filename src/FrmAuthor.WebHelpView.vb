' Handles the web help part of FrmAuthor. A button opens the generated index.html in Internet
' Explorer. Two functions read the index file at ProjectInhaltStructur line by line, taking the
' page number from characters 7 to 9 and the page title from character 11 onward. CopySideToCombo
' puts one entry per numbered page into Cb_CrWeb_Start_Page. SideCheck stops at the first page
' whose .html file is not found under ProjectPfadSide and reports it.
#Region "Imports"

Option Strict Off
Option Explicit On 

Imports System.IO
Imports System.IO.StreamWriter
Imports System.IO.StreamReader
Imports System.IO.FileStream



Imports Microsoft.Win32

#End Region


Partial Public Class FrmAuthor
    Inherits System.Windows.Forms.Form

#Region "Events"

#End Region

#Region "Sub Btn_CrWeb_View_Click"

    ''' <summary>
    ''' Any error while starting the browser shows a localized info message instead of propagating.
    ''' cExplorer is a form field, so it keeps a reference to the window opened last.
    ''' </summary>
    Private Sub Btn_CrWeb_View_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Btn_CrWeb_View.Click
        On Error GoTo ErrorHandler

        Dim mFileName As String

        ' InstallPfadWebHelp is expected without a trailing backslash, because one is added here.
        mFileName = InstallPfadWebHelp & "\index.html"

        '----------------------------------------------------------------
        cExplorer = New SHDocVw.InternetExplorer
        CType(cExplorer, SHDocVw.IWebBrowser2).Visible = True
        cExplorer.Navigate(mFileName)

        Exit Sub
ErrorHandler: 
        XpMsgInfo(ResString("9813", Select_Language), "")
    End Sub

#End Region

#Region "Sub CopySideToCombo "

    ''' <summary>
    ''' Fills the list anew with one "N.html|text" entry per numbered line of the index file. It
    ''' returns False on any error and keeps the entries added so far.
    ''' </summary>
    Function CopySideToCombo() As Boolean
        '------------------------------------------------------------
        'Beschreibung: 
        '-------------
        'Diese Sub liest die Ref-Indexdatei linear
        'und suche die Info-Dateien ( Side....)
        '------------------------------------------------------------

        On Error GoTo ErrorHandler

        CopySideToCombo = False
        ' Clearing first means a repeated call does not duplicate entries.
        Cb_CrWeb_Start_Page.Items.Clear()
        Dim LineLen As Integer

        Dim RefLine As String
        Dim mFileName As String

        Dim RefStrRead As FileStream
        Dim RefTextRead As StreamReader
        Dim SideText As String

        '-------------------------------------------------------

        'Öffne die Ref-Datei
        RefStrRead = New FileStream(ProjectInhaltStructur, FileMode.Open, FileAccess.Read)
        RefTextRead = New StreamReader(RefStrRead, System.Text.Encoding.Default)
        RefTextRead.BaseStream.Seek(0, SeekOrigin.Begin)

        'Solange nicht das Ende der Datei erreicht ist
        While RefTextRead.Peek > -1
            'nächste Zeile aus Datei lesen
            RefLine = RefTextRead.ReadLine()
            'Länge der Zeile merken
            LineLen = Len(RefLine)
            If LineLen > 0 Then

                Dim mNumb As String
                ' For the line "ABCDEF012 Intro", the number is "012" and the title is "Intro"; a
                ' line shorter than seven characters gives an empty number.
                mNumb = Mid(RefLine, 7, 3) ' Seite Nummer
                SideText = Mid(RefLine, 11) ' Seite Text

                '----------------------- ist Eingabe eine Zahl ----------------------------------------

                Dim idx As Integer
                ' Under Option Strict Off this assignment converts like CInt, so "012" becomes 12,
                ' but empty or non-numeric text throws and jumps to ErrorHandler, which ends the
                ' list there; SideCheck uses Val instead.
                idx = mNumb

                ' Converting back to text drops leading zeros, so the file name is "12.html", not
                ' "012.html".
                mNumb = CStr(idx)

                ' Page numbers of zero or below are skipped.
                If Val(mNumb) > 0 Then
                    mFileName = mNumb & ".html"
                    Cb_CrWeb_Start_Page.Items.Add(mFileName & "|" & SideText)
                End If

            End If
        End While
        RefTextRead.Close()

        CopySideToCombo = True
        Exit Function

ErrorHandler: 
        ' The reader is still Nothing if opening the file failed; closing the StreamReader also
        ' closes its FileStream.
        If Not RefTextRead Is Nothing Then RefTextRead.Close()
        MsgBox("ja Error")
        CopySideToCombo = False
    End Function

#End Region

#Region "Funktion SideCheck"

    Private Function SideCheck() As Boolean
        '------------------------------------------------------------
        'Beschreibung: 
        '-------------
        'Prüfen ob die Seitendateien vorhanden sind
        '------------------------------------------------------------

        On Error GoTo ErrorHandler

        SideCheck = False
        Dim LineLen As Integer

        Dim RefLine As String
        Dim SideFileName As String
        Dim SideText As String
        Dim SidePath As String

        '   ------------------------------------------------

        Dim RefStrRead As FileStream
        Dim RefTextRead As StreamReader

        '-------------------------------------------------------

        'Öffne die Ref-Datei
        RefStrRead = New FileStream(ProjectInhaltStructur, FileMode.Open, FileAccess.Read)
        RefTextRead = New StreamReader(RefStrRead, System.Text.Encoding.Default)
        RefTextRead.BaseStream.Seek(0, SeekOrigin.Begin)

        'Solange nicht das Ende der Datei erreicht ist
        While RefTextRead.Peek > -1
            'nächste Zeile aus Datei lesen
            RefLine = RefTextRead.ReadLine()
            'Länge der Zeile merken
            LineLen = Len(RefLine)
            If LineLen > 0 Then

                Dim mNumb As String
                mNumb = Mid(RefLine, 7, 3) ' Seite Nummer
                SideText = Mid(RefLine, 11) ' Seite Text

                '----------------------- ist Eingabe eine Zahl ----------------------------------------

                Dim idx As Integer
                ' Val gives 0 for empty or non-numeric text, so such lines are skipped here
                ' instead of raising an error.
                idx = CInt(Val(mNumb))

                mNumb = CStr(idx)

                If Val(mNumb) > 0 Then
                    SideFileName = mNumb & ".html"
                    ' ProjectPfadSide must end with a separator, since the file name is appended
                    ' directly.
                    SidePath = ProjectPfadSide & SideFileName
                    If Not System.IO.File.Exists(SidePath) Then
                        XpMsgInfo(ResString("9810", Select_Language) & " " & SideFileName & " " & ResString("9811", Select_Language), ResString("9812", Select_Language))
                        SideCheck = False
                        ' The reader is closed before the early exit, because the normal close
                        ' further down is skipped.
                        RefTextRead.Close()
                        Exit Function
                    End If
                End If

            End If
        End While
        RefTextRead.Close()

        SideCheck = True
        Exit Function

' Here a read error returns False silently, unlike CopySideToCombo, which shows a message box.
ErrorHandler: 
        If Not RefTextRead Is Nothing Then RefTextRead.Close()
        SideCheck = False
        Exit Function

    End Function

#End Region

#Region "Sub Btn_NewProjekt_Activate"

    Private Sub Btn_NewProjekt_Activate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Btn_NewProjekt.Activate

    End Sub

#End Region

End Class
