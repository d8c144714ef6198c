Public Class PageTests
    Shared Function Msg(ByVal key As String) As String
        Return ResString(key, Select_Language)
    End Function

    ''' <summary>Runs a test body in a fresh program start, with an unused trial.</summary>
    Shared Sub Run(ByVal body As CrossAppDomainDelegate)
        For Each key As String In {"RedMond", "PosXWin", "PosXPanel"}
            Microsoft.Win32.Registry.CurrentUser.DeleteSubKeyTree(key, False)
        Next
        Harness.Isolated(body)
    End Sub

    Shared Sub OpenProject(ByVal f As FrmAuthor)
        f.TrvProject.SelectedNode = f.TrvProject.Nodes(0).Nodes.Cast(Of TreeNode)().First(Function(n) n.Text = "quickhelp")
        f.MnuCon_ProjectOpen.PerformClick()
    End Sub

    ''' <summary>Runs the user's steps on an opened project and closes it again, so that the program can end.</summary>
    Shared Sub InProject(ByVal f As FrmAuthor, ByVal steps As Action)
        OpenProject(f)
        Try
            steps()
        Finally
            Harness.Invoke(f, "SelectProjectClose")
        End Try
    End Sub

    Shared Function Contents(ByVal h As Harness) As String
        Return File.ReadAllText(Path.Combine(h.Folder, "project/quickhelp/contents/contents.dat"))
    End Function

    ''' <summary>J8: chapter and section are added (empty text 9586/9587, no chapter 9588), Create writes contents.dat and reloads the tree.</summary>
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
                    f.BtnVzSave.PerformClick()
                    f.TxtGroupText.Text = "Kapitel"
                    f.BtnVzSave.PerformClick()
                    f.BtnVzUGroup.PerformClick()
                    f.BtnVzSave.PerformClick()
                    f.TxtGroupText.Text = "Abschnitt"
                    f.CbBoxSelect.Text = "Select"
                    f.BtnVzSave.PerformClick()
                    f.CbBoxSelect.Text = "02.00.000 Kapitel"
                    f.BtnVzSave.PerformClick()
                    f.BtnVzCreate.PerformClick()
                    chapters = f.TrvInhalt.Nodes.Count
                    expected.AddRange({Msg("9586"), Msg("9587"), Msg("9588")})
                                   End Sub))
        Assert.Equal(expected, h.Shown.Where(Function(s) expected.Contains(s)).ToList())
        Assert.Contains("02.00.000" & ChrW(8226) & "Kapitel", Contents(h))
        Assert.Contains("02.01.000" & ChrW(8226) & "Abschnitt", Contents(h))
        Assert.Equal(2, chapters)
    End Sub

    ''' <summary>J9/J12: a text page with a screenshot is refused without chapter (9601) and without picture title (943), then saved into ini\3.dat, contents.dat and contno.dat with the picture and its thumbnail, and built as HTML.</summary>
    <Fact>
    Public Sub TextPageIsSaved()
        Run(AddressOf TextPage)
    End Sub

    Shared Sub TextPage()
        Dim h As New Harness
        Dim refusals As New List(Of String)
        Directory.CreateDirectory(Path.Combine(h.Folder, "shots"))
        Call New System.Drawing.Bitmap(60, 40).Save(Path.Combine(h.Folder, "shots/shot.png"))
        h.Picks.Enqueue(Path.Combine(h.Folder, "shots/shot.png"))
        h.Start(Sub(f) InProject(f, Sub()
                    f.Mnu_Layout_Help_1.PerformClick()
                    f.Btn_Uebernehmen.PerformClick()
                    f.Cb_Help_1_Kapitel_Select.Text = "Select"
                    f.Tx_Help_1_Text.Text = "Hallo Welt"
                    f.Btn_Save.PerformClick()
                    Harness.Invoke(f, "Pic_Help_1_ScreenShot_Pic_MouseDown", f.Pic_Help_1_ScreenShot_Pic, New MouseEventArgs(MouseButtons.Right, 1, 0, 0, 0))
                    f.Mnu_Layout_PicLoad.PerformClick()
                    f.Cb_Help_1_Kapitel_Select.SelectedIndex = f.Cb_Help_1_Kapitel_Select.FindString("01.00")
                    f.Btn_Save.PerformClick()
                    f.Tx_Help_1_ScreeShot_Title.Text = "Bild"
                    f.Btn_Save.PerformClick()
                    f.Btn_Create.PerformClick()
                    refusals.AddRange({Msg("9601"), Msg("943")})
                                   End Sub))
        Dim ini As String = Path.Combine(h.Folder, "project/quickhelp/contents/")
        Assert.Equal(refusals, h.Shown.Where(Function(s) refusals.Contains(s)).ToList())
        Assert.Contains("Hallo Welt", File.ReadAllText(ini & "ini/3.dat"))
        Assert.Contains("01.00.003", Contents(h))
        Assert.Equal("3", File.ReadAllText(ini & "contno.dat").Trim())
        Assert.True(File.Exists(ini & "side/pic/minishot.png"))
        Assert.Contains("pic/shot.png", File.ReadAllText(ini & "side/3.html"))
    End Sub

    ''' <summary>J11: a table page's rows, written by CreateTblFile, come back through Help_2_TblLoad with the table list.</summary>
    <Fact>
    Public Sub TablePageRowsReload()
        Run(AddressOf TableRows)
    End Sub

    Shared Sub TableRows()
        Dim h As New Harness
        Dim before, after As String
        Dim tables As Integer
        h.Start(Sub(f) InProject(f, Sub()
                    Dim sep As String = Chr(149)
                    Dim table As TreeNode = f.Trv_Help_2.Nodes.Add("T.01.00 Name | Value")
                    table.Tag = "T.01.00" & sep & "Name" & sep & "Value"
                    table.Nodes.Add("R.01.01 a | first" & vbCrLf & "line").Tag = "R.01.01" & sep & "a" & sep & "first" & vbCrLf & "line"
                    table.Nodes.Add("R.01.02 b | second").Tag = "R.01.02" & sep & "b" & sep & "second"
                    f.Trv_Help_2.Nodes.Add("L.02.00 Text | block").Tag = "L.02.00" & sep & "Text" & sep & "block"
                    before = Dump(f.Trv_Help_2.Nodes)
                    Assert.True(Harness.Invoke(f, "CreateTblFile", "7"))
                    f.Trv_Help_2.Nodes.Clear()
                    Harness.Invoke(f, "Help_2_TblLoad", "7")
                    after = Dump(f.Trv_Help_2.Nodes)
                    tables = f.Cb_Help_2_Table_Select.Items.Count
                                   End Sub))
        Assert.Equal(before, after)
        Assert.Equal(1, tables)
    End Sub

    Shared Function Dump(ByVal nodes As TreeNodeCollection) As String
        Return String.Join("/", nodes.Cast(Of TreeNode)().Select(Function(n) n.Text & "=" & CStr(n.Tag) & "{" & Dump(n.Nodes) & "}"))
    End Function

    ''' <summary>J14: removing the page number of a contents entry asks (9617), rewrites contents.dat and says so (9616).</summary>
    <Fact>
    Public Sub PageNumberIsRemoved()
        Run(AddressOf RemovePageNumber)
    End Sub

    Shared Sub RemovePageNumber()
        Dim h As New Harness
        Dim expected As New List(Of String)
        h.Start(Sub(f) InProject(f, Sub()
                    For Each n As TreeNode In f.TrvInhalt.Nodes(0).Nodes
                        f.TrvInhalt.SelectedNode = n
                    Next
                    f.MnuCon_SideDel.PerformClick()
                    expected.AddRange({Msg("9617"), Msg("9616")})
                                   End Sub))
        Assert.Equal(expected, h.Shown.Where(Function(s) expected.Contains(s)).ToList())
        Assert.Contains("01.01.000", Contents(h))
        Assert.DoesNotContain("01.01.002", Contents(h))
    End Sub

    ''' <summary>J13: deleting the open page is refused in trial mode (1100/1101) and contents.dat keeps it.</summary>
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
                    enabled = f.Btn_Delete.Enabled
                    f.Btn_Delete.PerformClick()
                    refusal = Msg("1100") & vbLf & vbCr & vbLf & vbCr & Msg("1101")
                    f.Btn_Cancel.PerformClick()
                                   End Sub))
        Assert.True(enabled)
        Assert.Contains(refusal, h.Shown)
        Assert.Contains("01.01.002", Contents(h))
    End Sub

    ''' <summary>J10/J12: a table and a row under it are added to a table page, which is saved with its .tbl and built as HTML with the row's texts.</summary>
    <Fact>
    Public Sub TablePageIsSavedAndBuilt()
        Run(AddressOf TableRow)
    End Sub

    Shared Sub TableRow()
        Dim h As New Harness
        Dim rows As String = ""
        h.Start(Sub(f) InProject(f, Sub()
                    f.Mnu_Layout_Help_2.PerformClick()
                    f.Btn_Uebernehmen.PerformClick()
                    f.Btn_Help_2_Table.PerformClick()
                    f.Tx_Help_2_Table_Titel_1.Text = "Name"
                    f.Tx_Help_2_Table_Titel_2.Text = "Value"
                    f.Btn_Help_2_Save.PerformClick()
                    f.Trv_Help_2.SelectedNode = f.Trv_Help_2.Nodes(0)
                    f.Btn_Help_2_Row.PerformClick()
                    f.Cb_Help_2_Table_Select.Text = "T.01.00"
                    f.Tx_Help_2_Table_Row.Text = "a"
                    f.Tx_Help_2_Text.Text = "first"
                    f.Btn_Help_2_Save.PerformClick()
                    rows = String.Join("/", f.Trv_Help_2.Nodes(0).Nodes.Cast(Of TreeNode)().Select(Function(n) CStr(n.Tag)))
                    f.Cb_Help_2_Kapitel_Select.SelectedIndex = f.Cb_Help_2_Kapitel_Select.FindString("01.00")
                    f.Btn_Save.PerformClick()
                    f.Btn_Create.PerformClick()
                                   End Sub))
        Assert.Equal("R.01.01" & Chr(149) & "a" & Chr(149) & "first", rows)
        Dim side As String = Path.Combine(h.Folder, "project/quickhelp/contents/")
        Assert.Contains("first", File.ReadAllText(side & "ini/3.tbl"))
        Assert.Contains("first", File.ReadAllText(side & "side/3.html"))
    End Sub
End Class
