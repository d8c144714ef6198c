''' <summary>
''' Drives the contents editor and the page editors of the running program on the sample project
''' quickhelp, and checks the files written under project/quickhelp/contents. Each Fact hands a
''' Shared body to Run, which deletes three registry keys and passes the body on to
''' Harness.Isolated. Each body wraps its steps in InProject, which opens the project first and
''' closes it afterwards, even when a step throws. Expected message texts are built with Msg inside
''' the run and compared in order with the matching entries of h.Shown, while files are read after
''' Start returns. Dump and OnScreen turn tree contents and painted pixels into values that can be
''' compared.
''' </summary>
Public Class PageTests
    Shared Function Msg(ByVal key As String) As String
        Return ResString(key, Select_Language)
    End Function

    ''' <summary>Runs a test body in a fresh program start, with an unused trial.</summary>
    Shared Sub Run(ByVal body As CrossAppDomainDelegate)
        For Each key As String In {"RedMond", "PosXWin", "PosXPanel"}
            ' With False, a missing key is no error, so a run on a profile without these keys
            ' works too.
            Microsoft.Win32.Registry.CurrentUser.DeleteSubKeyTree(key, False)
        Next
        Harness.Isolated(body)
    End Sub

    Shared Sub OpenProject(ByVal f As FrmAuthor)
        ' Picks quickhelp by its caption under the first root; First throws if it is absent.
        f.TrvProject.SelectedNode = f.TrvProject.Nodes(0).Nodes.Cast(Of TreeNode)().First(Function(n) n.Text = "quickhelp")
        f.MnuCon_ProjectOpen.PerformClick()
    End Sub

    ''' <summary>Runs the user's steps on an opened project and closes it again, so that the program can end.</summary>
    Shared Sub InProject(ByVal f As FrmAuthor, ByVal steps As Action)
        OpenProject(f)
        Try
            steps()
        Finally
            ' The close runs through Harness.Invoke by the method name SelectProjectClose. Because
            ' it sits in Finally, a failed step still leaves no project open, and with a project
            ' open Exit is refused.
            Harness.Invoke(f, "SelectProjectClose")
        End Try
    End Sub

    Shared Function Contents(ByVal h As Harness) As String
        Return File.ReadAllText(Path.Combine(h.Folder, "project/quickhelp/contents/contents.dat"))
    End Function

    ''' <summary>Contents editor: chapter and section are added (empty text 9586/9587, no chapter 9588); a title is renamed, while undo and cancel (9585) keep it; delete is refused in trial mode (1100/1101) and Exit before Create (9590/9591); Create writes contents.dat and reloads the tree.</summary>
    <Fact>
    Public Sub TableOfContentsIsEdited()
        Run(AddressOf Toc)
    End Sub

    Shared Sub Toc()
        Dim h As New Harness
        Dim chapters As Integer
        Dim expected As New List(Of String)
        h.Start(Sub(f) InProject(f, Sub()
                    f.MnuCon_Edit.PerformClick()
                    f.BtnVzHGroup.PerformClick()
                    ' Saving before any text is typed gives 9586; the chapter then saves as
                    ' Kapitel, which contents.dat lists as 02.00.000.
                    f.BtnVzSave.PerformClick()
                    f.TxtGroupText.Text = "Kapitel"
                    f.BtnVzSave.PerformClick()
                    f.BtnVzUGroup.PerformClick()
                    ' The empty section gives 9587, and with text but chapter Select it gives
                    ' 9588; picking 02.00.000 Kapitel then saves it as 02.01.000 Abschnitt.
                    f.BtnVzSave.PerformClick()
                    f.TxtGroupText.Text = "Abschnitt"
                    f.CbBoxSelect.Text = "Select"
                    f.BtnVzSave.PerformClick()
                    f.CbBoxSelect.Text = "02.00.000 Kapitel"
                    f.BtnVzSave.PerformClick()
                    For Each finish As TD.SandBar.ButtonItem In {f.BtnVzSave, f.BtnVzUndo, f.BtnVzAbbruch}
                        ' Selecting node 1 before node 0 makes the selection really change, so
                        ' node 0 is loaded again each round even if it was selected already.
                        f.TrvVzStructur.SelectedNode = f.TrvVzStructur.Nodes(1)
                        f.TrvVzStructur.SelectedNode = f.TrvVzStructur.Nodes(0)
                        f.BtnVzEdit.PerformClick()
                        ' Only the Save round keeps its text. The Undo and Cancel rounds type
                        ' Wrong and must leave the title unchanged, and Cancel shows 9585;
                        ' contents.dat then holds Intro as 01.00.000.
                        f.TxtGroupText.Text = If(finish Is f.BtnVzSave, "Intro", "Wrong")
                        finish.PerformClick()
                    Next
                    ' Delete is tried in trial mode, and Exit is tried once before Create, where
                    ' it must be refused, and once after Create.
                    f.BtnVzDel.PerformClick()
                    f.BtnVzExit.PerformClick()
                    f.BtnVzCreate.PerformClick()
                    ' Read after Create to see the reloaded contents tree: Intro and Kapitel make
                    ' two top nodes.
                    chapters = f.TrvInhalt.Nodes.Count
                    f.BtnVzExit.PerformClick()
                    ' Each refusal pair is joined with vbLf vbCr vbLf vbCr, and the shown text
                    ' must use the same joint for the comparison to match.
                    expected.AddRange({Msg("9586"), Msg("9587"), Msg("9588"), Msg("9585"), Msg("1100") & vbLf & vbCr & vbLf & vbCr & Msg("1101"),
                                       Msg("9590") & vbLf & vbCr & vbLf & vbCr & Msg("9591")})
                                   End Sub))
        ' Filtering Shown to the expected texts keeps their order and any repeats, so each message
        ' must appear exactly once and in this order.
        Assert.Equal(expected, h.Shown.Where(Function(s) expected.Contains(s)).ToList())
        ' Each contents line joins its number and its title with the ChrW(8226) separator.
        Assert.Contains("02.00.000" & ChrW(8226) & "Kapitel", Contents(h))
        Assert.Contains("02.01.000" & ChrW(8226) & "Abschnitt", Contents(h))
        Assert.Contains("01.00.000" & ChrW(8226) & "Intro", Contents(h))
        Assert.Equal(2, chapters)
    End Sub

    ''' <summary>A text page with a screenshot is refused without chapter (9601) and without picture title (943), then saved into ini\3.dat, contents.dat and contno.dat with the picture and its thumbnail, and built as HTML, also under a short typed chapter and section; it reopens with both lines of its text and its thumbnail on screen; the next page starts without that picture and may not take a section whose chapter has a page (9814/9815).</summary>
    <Fact>
    Public Sub TextPageIsSaved()
        Run(AddressOf TextPage)
    End Sub

    Shared Sub TextPage()
        Dim h As New Harness
        Dim refusals As New List(Of String)
        Dim reopened As String = "", thumbnail As Boolean
        Directory.CreateDirectory(Path.Combine(h.Folder, "shots"))
        ' A blank 60 by 40 bitmap serves as the screenshot; its path is queued so the picture
        ' dialog answers with it at Mnu_Layout_PicLoad.
        Call New System.Drawing.Bitmap(60, 40).Save(Path.Combine(h.Folder, "shots/shot.png"))
        h.Picks.Enqueue(Path.Combine(h.Folder, "shots/shot.png"))
        h.Start(Sub(f) InProject(f, Sub()
                    f.Mnu_Layout_Help_1.PerformClick()
                    f.Btn_Uebernehmen.PerformClick()
                    f.Cb_Help_1_Kapitel_Select.Text = "Select"
                    f.Tx_Help_1_Text.Text = "Hallo" & vbLf & "Welt"
                    ' This first Save meets chapter Select and must give 9601.
                    f.Btn_Save.PerformClick()
                    ' The picture's MouseDown handler is invoked by name with a right-button
                    ' event; then PicLoad takes the queued shot.
                    Harness.Invoke(f, "Pic_Help_1_ScreenShot_Pic_MouseDown", f.Pic_Help_1_ScreenShot_Pic, New MouseEventArgs(MouseButtons.Right, 1, 0, 0, 0))
                    f.Mnu_Layout_PicLoad.PerformClick()
                    f.Cb_Help_1_Kapitel_Select.SelectedIndex = f.Cb_Help_1_Kapitel_Select.FindString("01.00")
                    ' With chapter 01.00 but no picture title, this Save gives 943; with the title
                    ' Bild, the next Save stores the page and gives the first of the two expected
                    ' 9622 texts.
                    f.Btn_Save.PerformClick()
                    f.Tx_Help_1_ScreeShot_Title.Text = "Bild"
                    f.Btn_Save.PerformClick()
                    ' Create runs with chapter and section typed as the plain names Intro and
                    ' Tipps rather than picked entries.
                    f.Cb_Help_1_Kapitel_Select.Text = "Intro"
                    f.Cb_Help_1_Rubrik_Select.Text = "Tipps"
                    f.Btn_Create.PerformClick()
                    f.TrvInhalt.SelectedNode = f.TrvInhalt.Nodes(0)
                    f.MnuCon_Side.PerformClick()
                    reopened = String.Join("|", f.Tx_Help_1_Text.Lines)
                    ' The thumbnail counts as shown when the painted centre pixel differs from the
                    ' picture box's BackColor; an empty box would paint its BackColor there.
                    thumbnail = OnScreen(f.Pic_Help_1_ScreenShot_Pic).ToArgb() <> f.Pic_Help_1_ScreenShot_Pic.BackColor.ToArgb()
                    f.Btn_Cancel.PerformClick()
                    ' A second page starts here. With chapter 01.00 and section 01.01, its Save is
                    ' refused with 9814/9815; with section Select it saves and gives the second
                    ' 9622.
                    f.Mnu_Layout_Help_1.PerformClick()
                    f.Btn_Uebernehmen.PerformClick()
                    f.Tx_Help_1_Text.Text = "Zweite"
                    f.Cb_Help_1_Kapitel_Select.SelectedIndex = f.Cb_Help_1_Kapitel_Select.FindString("01.00")
                    f.Cb_Help_1_Rubrik_Select.SelectedIndex = f.Cb_Help_1_Rubrik_Select.FindString("01.01")
                    f.Btn_Save.PerformClick()
                    f.Cb_Help_1_Rubrik_Select.Text = "Select"
                    f.Btn_Save.PerformClick()
                    f.Cb_Help_1_Kapitel_Select.Text = "Intro"
                    f.Cb_Help_1_Rubrik_Select.Text = "Tipps"
                    f.Btn_Create.PerformClick()
                    refusals.AddRange({Msg("9601"), Msg("943"), Msg("9814") & vbLf & vbCr & vbLf & vbCr & Msg("9815")})
                                   End Sub))
        ' The path ends with a slash so the file names below can be appended with &.
        Dim ini As String = Path.Combine(h.Folder, "project/quickhelp/contents/")
        Assert.Equal(refusals, h.Shown.Where(Function(s) refusals.Contains(s)).ToList())
        ' The page's two text lines are stored in 3.dat joined with a semicolon.
        Assert.Contains("Hallo;Welt", File.ReadAllText(ini & "ini/3.dat"))
        Assert.Equal("Hallo|Welt", reopened)
        Assert.True(thumbnail)
        ' The first page got number 3 (ini/3.dat, side/3.html) and the second page got 4, so
        ' contents.dat lists 01.00.004 and contno.dat holds 4.
        Assert.Contains("01.00.004", Contents(h))
        Assert.Equal("4", File.ReadAllText(ini & "contno.dat").Trim())
        Assert.True(File.Exists(ini & "side/pic/minishot.png"))
        Assert.Equal(2, h.Shown.Where(Function(s) s = Msg("9622")).Count())
        Dim html As String = File.ReadAllText(ini & "side/3.html")
        Assert.Contains("pic/shot.png", html)
        ' Every opening table tag must reach its closing bracket before the next opening bracket;
        ' a tag cut open by text makes the two counts differ.
        Assert.Equal(System.Text.RegularExpressions.Regex.Matches(html, "<table").Count, System.Text.RegularExpressions.Regex.Matches(html, "<table[^<>]*>").Count)
        ' 4.dat belongs to the second page, which must not carry over shot.png.
        Assert.DoesNotContain("shot.png", File.ReadAllText(ini & "ini/4.dat"))
    End Sub

    ''' <summary>The sample text page opens read-only with its text and picture; after Edit, Discard (9618) brings the text back and Cancel asks 9759.</summary>
    <Fact>
    Public Sub TextPageIsOpenedAndDiscarded()
        Run(AddressOf OpenPage)
    End Sub

    Shared Sub OpenPage()
        Dim h As New Harness
        Dim opened, discarded As String
        Dim expected As New List(Of String)
        h.Start(Sub(f) InProject(f, Sub()
                    f.TrvInhalt.SelectedNode = f.TrvInhalt.Nodes(0).Nodes(0)
                    f.MnuCon_Side.PerformClick()
                    ' First line, editability and whether a picture is present are packed into one
                    ' string; the expected value shows the page opens read-only with its picture.
                    opened = f.Tx_Help_1_Text.Lines(0) & "|" & f.Tx_Help_1_Text.Enabled & "|" & (f.Pic_Help_1_ScreenShot_Pic.Image IsNot Nothing)
                    f.Btn_Bearbeiten.PerformClick()
                    f.Tx_Help_1_Text.Text = "changed"
                    ' Discard after a change shows 9618 and brings back the saved text; Cancel
                    ' then shows 9759.
                    f.Btn_Verwerfen.PerformClick()
                    discarded = f.Tx_Help_1_Text.Lines(0)
                    f.Btn_Cancel.PerformClick()
                    expected.AddRange({Msg("9618"), Msg("9759")})
                                   End Sub))
        Assert.Equal("Willkommen bei QuickHelp.|False|True", opened)
        Assert.Equal("Willkommen bei QuickHelp.", discarded)
        Assert.Equal(expected, h.Shown.Where(Function(s) expected.Contains(s)).ToList())
    End Sub

    ''' <summary>The colour the screen shows at the middle of a control, once the window has painted.</summary>
    Shared Function OnScreen(ByVal c As Control) As System.Drawing.Color
        ' Twenty rounds of DoEvents with 20 ms sleeps, about 400 ms in all, let pending paint
        ' messages run before the screen is read.
        For i As Integer = 1 To 20
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Next
        Dim shot As New System.Drawing.Bitmap(1, 1)
        Using g As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(shot)
            ' Copies the one screen pixel at the control's centre; if another window covers that
            ' point, its pixel is read instead.
            g.CopyFromScreen(c.PointToScreen(New System.Drawing.Point(c.Width \ 2, c.Height \ 2)), System.Drawing.Point.Empty, shot.Size)
        End Using
        Return shot.GetPixel(0, 0)
    End Function

    Shared Function Dump(ByVal nodes As TreeNodeCollection) As String
        ' Each node becomes Text=Tag{children}, with siblings joined by a slash; a node T tagged x
        ' with untagged rows a and b gives T=x{a={}/b={}}.
        Return String.Join("/", nodes.Cast(Of TreeNode)().Select(Function(n) n.Text & "=" & CStr(n.Tag) & "{" & Dump(n.Nodes) & "}"))
    End Function

    ''' <summary>Removing the page number of a contents entry asks (9617), rewrites contents.dat and says so (9616).</summary>
    <Fact>
    Public Sub PageNumberIsRemoved()
        Run(AddressOf RemovePageNumber)
    End Sub

    Shared Sub RemovePageNumber()
        Dim h As New Harness
        Dim expected As New List(Of String)
        h.Start(Sub(f) InProject(f, Sub()
                    ' The loop leaves the last child of the first chapter selected, and that
                    ' entry's page number is the one removed.
                    For Each n As TreeNode In f.TrvInhalt.Nodes(0).Nodes
                        f.TrvInhalt.SelectedNode = n
                    Next
                    f.MnuCon_SideDel.PerformClick()
                    expected.AddRange({Msg("9617"), Msg("9616")})
                                   End Sub))
        Assert.Equal(expected, h.Shown.Where(Function(s) expected.Contains(s)).ToList())
        ' The entry itself stays as 01.01.000 while 01.01.002 is gone, so only the number was
        ' cleared.
        Assert.Contains("01.01.000", Contents(h))
        Assert.DoesNotContain("01.01.002", Contents(h))
    End Sub

    ''' <summary>Deleting the open page is refused in trial mode (1100/1101) and contents.dat keeps it.</summary>
    <Fact>
    Public Sub PageDeleteRefusedInTrial()
        Run(AddressOf DeletePage)
    End Sub

    Shared Sub DeletePage()
        Dim h As New Harness
        Dim refusal As String = ""
        Dim enabled As Boolean
        h.Start(Sub(f) InProject(f, Sub()
                    For Each n As TreeNode In f.TrvInhalt.Nodes(0).Nodes
                        f.TrvInhalt.SelectedNode = n
                    Next
                    f.MnuCon_Side.PerformClick()
                    ' The button is enabled even in trial mode; the refusal comes only when it is
                    ' pressed.
                    enabled = f.Btn_Delete.Enabled
                    f.Btn_Delete.PerformClick()
                    refusal = Msg("1100") & vbLf & vbCr & vbLf & vbCr & Msg("1101")
                    f.Btn_Cancel.PerformClick()
                                   End Sub))
        Assert.True(enabled)
        Assert.Contains(refusal, h.Shown)
        Assert.Contains("01.01.002", Contents(h))
    End Sub

    ''' <summary>A table page gets each kind of row, a remark before its first table; a row is edited, a delete is refused in trial mode (1100/1101), a second screenshot row needs its own picture (1220), a typed chapter that names none fails the save (1055), an icon row without the icon folder offers None Icon; the page is saved with its .tbl, built as HTML with its icons and screenshot, and opened again with its rows.</summary>
    <Fact>
    Public Sub TablePageIsSavedAndBuilt()
        Run(AddressOf TablePage)
    End Sub

    Shared Sub TablePage()
        Dim h As New Harness
        Dim rows, reopened, noIcons As String
        Dim side As String = Path.Combine(h.Folder, "project/quickhelp/contents/")
        File.WriteAllText(side & "side/2.html", "")
        Call New System.Drawing.Bitmap(60, 40).Save(Path.Combine(h.Folder, "shot2.png"))
        h.Picks.Enqueue(Path.Combine(h.Folder, "shot2.png"))
        h.Start(Sub(f) InProject(f, Sub()
                    ' add presses a row button and fills in the row's title and text; save presses
                    ' the table editor's Save, so most rows below are one button, their fields,
                    ' then save.
                    Dim add = Sub(button As TD.SandBar.ButtonItem, title As String, text As String)
                                  button.PerformClick()
                                  f.Tx_Help_2_Row_Titel.Text = title
                                  f.Tx_Help_2_Text.Text = text
                              End Sub
                    Dim save As Action = AddressOf f.Btn_Help_2_Save.PerformClick
                    f.Mnu_Layout_Help_2.PerformClick()
                    f.Btn_Uebernehmen.PerformClick()
                    ' The remark comes first, so it is node 0 and the table added next is node 1,
                    ' which the row loop selects.
                    add(f.Btn_Help_2_RemarksRow, "Note", "first note")
                    save()
                    f.Btn_Help_2_Table.PerformClick()
                    f.Tx_Help_2_Table_Titel_1.Text = "Name"
                    f.Tx_Help_2_Table_Titel_2.Text = "Value"
                    save()
                    For Each r As String In {"a", "b"}
                        f.Trv_Help_2.SelectedNode = f.Trv_Help_2.Nodes(1)
                        f.Btn_Help_2_Row.PerformClick()
                        ' Rows a and b go into table T.02.00, and both row texts have two lines.
                        f.Cb_Help_2_Table_Select.Text = "T.02.00"
                        f.Tx_Help_2_Table_Row.Text = r
                        f.Tx_Help_2_Text.Text = "row " & r & vbLf & "more"
                        save()
                    Next
                    ' Nodes(1).Nodes(1) is row b, which is edited to second; the Delete after it
                    ' is refused in trial mode.
                    f.Trv_Help_2.SelectedNode = f.Trv_Help_2.Nodes(1).Nodes(1)
                    f.Btn_Help_2_Edit.PerformClick()
                    f.Tx_Help_2_Text.Text = "second"
                    save()
                    f.Btn_Help_2_Delete.PerformClick()
                    f.Btn_Help_2_Text.PerformClick()
                    f.Tx_Help_2_Text_Titel.Text = "Block"
                    f.Tx_Help_2_Text.Text = "block text" & vbLf & "second line"
                    save()
                    ' Without the icon folder an icon row offers "None Icon" alone.
                    Dim gifs As String = Path.Combine(h.Folder, "daten/vorlagen/quickhelp")
                    ' The folder is moved back straight after, so the icon rows below find their
                    ' gifs.
                    Directory.Move(gifs, gifs & "-away")
                    f.Btn_Help_2_TableOH.PerformClick()
                    noIcons = f.Cb_Help_2_Icon_Select.Text
                    f.Btn_Help_2_Cancel.PerformClick()
                    Directory.Move(gifs & "-away", gifs)
                    For Each button As TD.SandBar.ButtonItem In {f.Btn_Help_2_TableOH, f.Btn_Help_2_PicRow}
                        ' The last top node is selected before each button. Each row text carries
                        ' the button's Tag, so the PicRow row shows in the HTML as icon
                        ' Btn_Help_2_PicRow.
                        f.Trv_Help_2.SelectedNode = f.Trv_Help_2.Nodes(f.Trv_Help_2.Nodes.Count - 1)
                        button.PerformClick()
                        f.Cb_Help_2_Table_Select.Text = "A.04.00"
                        f.Cb_Help_2_Icon_Select.SelectedIndex = 1
                        f.Tx_Help_2_Link_Text.Text = "Go"
                        f.Tx_Help_2_Link.Text = "2.html"
                        f.Tx_Help_2_Text.Text = "icon " & button.Tag
                        save()
                    Next
                    add(f.Btn_Help_2_ParameterRow, "Param", "param text")
                    f.Tx_Help_2_Row_KurzBeschr.Text = "short"
                    save()
                    add(f.Btn_Help_2_RemarksRow, "Remarks", "remark text")
                    save()
                    add(f.Btn_Help_2_ExampleRow, "Example", "code()")
                    save()
                    add(f.Btn_Help_2_ScreenShotOT, "Shot", "shot text")
                    ' shot2.png is loaded for the first screenshot row. The second screenshot row
                    ' has no picture, its save gives 1220, and Cancel then drops it.
                    Harness.Invoke(f, "Pic_Help_2_ScreenShot_MouseDown", f.Pic_Help_2_ScreenShot, New MouseEventArgs(MouseButtons.Right, 1, 0, 0, 0))
                    f.Mnu_Layout_PicLoad.PerformClick()
                    save()
                    add(f.Btn_Help_2_ScreenShotOT, "Shot", "no picture")
                    save()
                    f.Btn_Help_2_Cancel.PerformClick()
                    add(f.Btn_Help_2_SeeAlsoRow, "See also", "Start:2.html#")
                    save()
                    rows = Dump(f.Trv_Help_2.Nodes)
                    ' The typed chapter Intro names no chapter here, so this Save gives 1055; the
                    ' next Save uses the 01.00 entry.
                    f.Cb_Help_2_Kapitel_Select.Text = "Intro"
                    f.Btn_Save.PerformClick()
                    f.Cb_Help_2_Kapitel_Select.SelectedIndex = f.Cb_Help_2_Kapitel_Select.FindString("01.00")
                    f.Btn_Save.PerformClick()
                    f.Btn_Create.PerformClick()
                    ' Clearing the row tree before reopening makes sure the reopened rows come
                    ' from the saved page and not from what was on screen.
                    f.Trv_Help_2.Nodes.Clear()
                    f.TrvInhalt.SelectedNode = f.TrvInhalt.Nodes(0)
                    f.MnuCon_Side.PerformClick()
                    reopened = Dump(f.Trv_Help_2.Nodes)
                    f.Btn_Cancel.PerformClick()
                                   End Sub))
        Assert.Contains(Msg("1100") & vbLf & vbCr & vbLf & vbCr & Msg("1101"), h.Shown)
        Assert.Contains(Msg("1220"), h.Shown)
        Assert.Contains(Msg("1055"), h.Shown)
        Assert.Equal("None Icon", noIcons)
        ' CR characters are stripped from the reopened dump only, so line breaks read back with CR
        ' still match the LF-only texts typed in.
        Assert.Equal(rows, reopened.Replace(vbCr, ""))
        Dim tbl As String = File.ReadAllText(side & "ini/3.tbl")
        For Each kind As String In {"T", "R", "B", "A", "I", "P", "M", "X", "C", "L"}
            ' Putting vbLf in front of both sides matches each kind letter with its dot at the
            ' start of any line, the first line included; all ten kinds must occur.
            Assert.Contains(vbLf & kind & ".", vbLf & tbl)
        Next
        Dim html As String = File.ReadAllText(side & "side/3.html")
        ' Every opening table tag must have a closing one.
        Assert.Equal(System.Text.RegularExpressions.Regex.Matches(html, "<table").Count, System.Text.RegularExpressions.Regex.Matches(html, "</table>").Count)
        For Each text As String In {"first note", "row a", "second", "block text", "icon Btn_Help_2_PicRow", "param text", "remark text", "code()", "shot text", "Start", "Einleitung"}
            Assert.Contains(text, html)
        Next
        ' No cell may contain the placeholder Select as its text.
        Assert.DoesNotContain(">Select<", html)
        For Each name As String In {"info.gif", "shot2.png"}
            Assert.True(File.Exists(side & "side/pic/" & name), name)
        Next
    End Sub
End Class
