''' <summary>
''' Tests of the project page of FrmAuthor: creating, opening, closing, editing, icon choice and
''' deletion of projects. Each public Fact passes a Shared body to Harness.Isolated. Each body
''' creates a Harness, queues any file-dialog answers in h.Picks and drives the form inside h.Start
''' by selecting the sample project and clicking buttons and menu items. Values read inside the
''' callback are kept in locals and asserted only after Start returns, against h.Shown and the files
''' written under h.Folder. Trial limits are checked by the third new project being accepted while a
''' fourth, or a deletion, is refused.
''' </summary>
Public Class ProjectTests
    ''' <summary>
    ''' Looks up one resource text in the current Select_Language, so the expected messages follow
    ''' the language the form uses.
    ''' </summary>
    Private Shared Function Msg(ByVal key As String) As String
        Return ResString(key, Select_Language)
    End Function

    ''' <summary>
    ''' Builds the text of a two-part message: the first text, then vbLf, vbCr, vbLf, vbCr, then the
    ''' second text; for example Msg("1100", "1101") is the 1100 text, those four characters, then
    ''' the 1101 text.
    ''' </summary>
    Private Shared Function Msg(ByVal key1 As String, ByVal key2 As String) As String
        Return Msg(key1) & vbLf & vbCr & vbLf & vbCr & Msg(key2)
    End Function

    ''' <summary>
    ''' Returns the second child of the first root in TrvProject; this throws if the list holds
    ''' fewer than two projects.
    ''' </summary>
    Private Shared Function Sample(ByVal f As FrmAuthor) As TreeNode
        Return f.TrvProject.Nodes(0).Nodes(1)
    End Function

    ''' <summary>Fills every field of the project page with a value.</summary>
    Private Shared Sub Fill(ByVal f As FrmAuthor)
        ' Each box gets "v" plus its control name, so TxProjectDesc holds "vTxProjectDesc", which
        ' NewProject later finds in project.dat.
        For Each t As TextBox In {f.TxProjectName, f.TxProjectDesc, f.TxPrgName, f.TxProjec_CompanyName, f.TxProjec_CompanyStreet,
                                  f.TxProjec_CompanyState, f.TxProjec_CompanyCity, f.TxProjec_CompanySupportPhone, f.TxProjec_CompanySupportEmail,
                                  f.TxDesc_Group_1, f.TxLink_1, f.TxLink_2, f.TxLink_3, f.TxDesc_Group_2, f.TxDesc_Headline}
            t.Text = "v" & t.Name
        Next
        ' Overrides the loop's value, so the project folder becomes project\Demo; TxFirst_Side is
        ' not in the loop and gets a plain number.
        f.TxProjectName.Text = "Demo"
        f.TxFirst_Side.Text = "5"
    End Sub

    ''' <summary>New project after viewing another's properties: files, list line, copied icon shown in its box, no icon of the other project, new node; then a fourth project is refused in trial mode.</summary>
    <Fact>
    Public Sub NewProjectIsCreated()
        ' The body is a separate Shared Sub because Harness.Isolated takes it by AddressOf.
        Harness.Isolated(AddressOf NewProject)
    End Sub

    Shared Sub NewProject()
        Dim h As New Harness
        Dim nodes As Integer
        Dim shown As System.Drawing.Color
        ' A 24-bit BMP, kept out of the dialog's start folder, where Mono's dialog draws thumbnails of
        ' pictures and can hang when Open is pressed meanwhile.
        Using icon As New System.Drawing.Bitmap(32, 32, System.Drawing.Imaging.PixelFormat.Format24bppRgb)
            ' The bitmap is filled red so that the colour read back from PicGruppe_1 can be
            ' compared with Color.Red.
            System.Drawing.Graphics.FromImage(icon).Clear(System.Drawing.Color.Red)
            icon.Save(Path.Combine(h.Folder, "project/group1.bmp"), System.Drawing.Imaging.ImageFormat.Bmp)
        End Using
        ' This is the answer to the single file dialog opened by MnuCon_Icon_Select below.
        h.Picks.Enqueue(Path.Combine(h.Folder, "project/group1.bmp"))
        h.Start(Sub(f)
                    ' Viewing the sample's properties first checks that the new project takes
                    ' nothing from it, such as its program icon.
                    f.TrvProject.SelectedNode = Sample(f)
                    f.MnuCon_Projectproperty.PerformClick()
                    f.Btn_NewProjekt.PerformClick()
                    Fill(f)
                    ' Simulates a right-click on the first group picture by calling its private
                    ' MouseDown handler by name, before the icon-select menu item is clicked.
                    Harness.Invoke(f, "PicGruppe_1_MouseDown", f.PicGruppe_1, New MouseEventArgs(MouseButtons.Right, 1, 0, 0, 0))
                    f.MnuCon_Icon_Select.PerformClick()
                    shown = PageTests.OnScreen(f.PicGruppe_1)
                    f.Btn_Save.PerformClick()
                    ' Read after Save: the two samples plus Demo make 3.
                    nodes = f.TrvProject.Nodes(0).Nodes.Count
                    f.MnuCon_ProjectClose.PerformClick()
                    ' A second new project after closing is the fourth, which trial mode refuses
                    ' with 1100/1102.
                    f.Btn_NewProjekt.PerformClick()
                End Sub)
        ' The trailing separator lets each file name below be appended directly.
        Dim p As String = Path.Combine(h.Folder, "project\Demo\")
        Assert.Equal(3, nodes)
        Assert.Equal(System.Drawing.Color.Red.ToArgb(), shown.ToArgb())
        Assert.Contains(Msg("9561", "9562"), h.Shown)
        Assert.Contains(Msg("1100", "1102"), h.Shown)
        For Each name As String In {"Demo.ini", "Demoen.ini", "contents\contno.dat", "outfit\group1.bmp", "contents\side\style.css"}
            Assert.True(File.Exists(p & name), name)
        Next
        ' project.dat lines are matched as name, Chr(149), description; Encoding.Default must
        ' match the encoding the file is written with.
        Assert.Contains("Demo" & Chr(149) & "vTxProjectDesc", File.ReadAllLines(Path.Combine(h.Folder, "project\project.dat"), System.Text.Encoding.Default))
        Assert.Contains("pro25" & Chr(149) & "vTxProjec_CompanySupportPhone", File.ReadAllLines(p & "Demo.ini", System.Text.Encoding.Default))
        ' "0" under pro04 means no program icon; the Icons test stores the same value after
        ' deleting one.
        Assert.Contains("pro04" & Chr(149) & "0", File.ReadAllLines(p & "Demo.ini", System.Text.Encoding.Default))
    End Sub

    ''' <summary>New-project checks: each empty field, in the form's order, is named by its own message and gets the focus; nothing is written.</summary>
    <Fact>
    Public Sub EachEmptyFieldHasOwnMessage()
        Harness.Isolated(AddressOf EmptyFields)
    End Sub

    Shared Sub EmptyFields()
        Dim h As New Harness
        Dim expected As New List(Of String), focused As New List(Of Boolean)
        h.Start(Sub(f)
                    f.Btn_NewProjekt.PerformClick()
                    Fill(f)
                    ' The keys are in the same order as fields, one message per field.
                    Dim keys As String() = {"9546", "9547", "9773", "9774", "9775", "9776", "9777", "9778", "9548", "9549", "9550", "9551", "9552", "9553", "9554", "9555"}
                    Dim fields As TextBox() = {f.TxProjectName, f.TxProjectDesc, f.TxProjec_CompanyName, f.TxProjec_CompanyStreet, f.TxProjec_CompanyState,
                                               f.TxProjec_CompanyCity, f.TxProjec_CompanySupportPhone, f.TxProjec_CompanySupportEmail, f.TxPrgName, f.TxDesc_Group_1,
                                               f.TxLink_1, f.TxLink_2, f.TxLink_3, f.TxDesc_Group_2, f.TxDesc_Headline, f.TxFirst_Side}
                    For i As Integer = 0 To fields.Length - 1
                        Dim text As String = fields(i).Text
                        ' A single space, not an empty string, so Save has to treat blank text as
                        ' empty.
                        fields(i).Text = " "
                        ' Only the current field is blank, because the previous one was restored,
                        ' so this Save can only report that field.
                        f.Btn_Save.PerformClick()
                        focused.Add(fields(i).Focused)
                        ' Restoring the field before the next turn keeps an earlier field from
                        ' being reported again.
                        fields(i).Text = text
                        expected.Add(Msg(keys(i)))
                    Next
                    f.Btn_Cancel.PerformClick()
                End Sub)
        ' With 16 distinct texts, a message shown for the wrong field cannot match by chance.
        Assert.Equal(16, expected.Distinct().Count())
        ' Entries equal to "FrmHoly" are skipped, and the first 16 remaining messages must match
        ' the fields in order.
        Assert.Equal(expected, h.Shown.Where(Function(s) s <> "FrmHoly").Take(16).ToList())
        Assert.DoesNotContain(False, focused)
        ' After Cancel no Demo folder may exist, so no failed Save wrote anything.
        Assert.False(Directory.Exists(Path.Combine(h.Folder, "project\Demo")))
    End Sub

    ''' <summary>Open fills the contents tree and the title; opening again is refused with 9568.</summary>
    <Fact>
    Public Sub OpenProjectFillsContents()
        Harness.Isolated(AddressOf OpenProject)
    End Sub

    Shared Sub OpenProject()
        Dim h As New Harness
        Dim title As String = "", entries As Integer
        h.Start(Sub(f)
                    f.TrvProject.SelectedNode = Sample(f)
                    f.MnuCon_ProjectOpen.PerformClick()
                    title = f.Text
                    ' GetNodeCount(True) counts nested entries too, so any content in the tree
                    ' gives a positive count.
                    entries = f.TrvInhalt.GetNodeCount(True)
                    ' Opening the already open project must be refused with 9568.
                    f.MnuCon_ProjectOpen.PerformClick()
                    f.MnuCon_ProjectClose.PerformClick()
                End Sub)
        Assert.EndsWith("QuickHelp-English", title)
        Assert.True(entries > 0)
        Assert.Contains(Msg("9568"), h.Shown)
    End Sub

    ''' <summary>Close empties the contents tree and resets the title; closing again is refused with 9569.</summary>
    <Fact>
    Public Sub CloseProjectResets()
        Harness.Isolated(AddressOf CloseProject)
    End Sub

    Shared Sub CloseProject()
        Dim h As New Harness
        ' Starts at -1, so the check for 0 fails if the callback never assigns it.
        Dim title As String = "", entries As Integer = -1
        h.Start(Sub(f)
                    f.TrvProject.SelectedNode = Sample(f)
                    f.MnuCon_ProjectOpen.PerformClick()
                    f.MnuCon_ProjectClose.PerformClick()
                    title = f.Text
                    entries = f.TrvInhalt.GetNodeCount(True)
                    ' Closing with no open project must be refused with 9569.
                    f.MnuCon_ProjectClose.PerformClick()
                End Sub)
        Assert.Equal("Quickhelp", title)
        Assert.Equal(0, entries)
        Assert.Contains(Msg("9569"), h.Shown)
    End Sub

    ''' <summary>Properties: shown read-only; Discard brings back every field; Save writes the ini (9567); Cancel asks 9759 and leaves the toolbar as after closing a project, with no 9569.</summary>
    <Fact>
    Public Sub PropertiesEditDiscardSave()
        Harness.Isolated(AddressOf Properties)
    End Sub

    Shared Sub Properties()
        Dim h As New Harness
        Dim shown, restored As String, readOnlyAtFirst, newAndDelete As Boolean
        h.Start(Sub(f)
                    f.TrvProject.SelectedNode = Sample(f)
                    f.MnuCon_Projectproperty.PerformClick()
                    shown = f.TxLink_2.Text & "|" & f.TxSide_Link_1.Text
                    ' Properties open disabled, that is read-only, until Btn_Bearbeiten is
                    ' clicked.
                    readOnlyAtFirst = Not f.TxLink_2.Enabled
                    f.Btn_Bearbeiten.PerformClick()
                    For Each t As TextBox In {f.TxLink_2, f.TxLink_3, f.TxDesc_Group_2, f.TxDesc_Headline, f.TxFirst_Side, f.TxSide_Link_1, f.TxSide_Link_3}
                        t.Text = "changed"
                    Next
                    ' Discard must bring back the stored values of all seven changed boxes, which
                    ' restored checks against the sample's data.
                    f.Btn_Verwerfen.PerformClick()
                    restored = String.Join("|", {f.TxLink_2.Text, f.TxLink_3.Text, f.TxDesc_Group_2.Text, f.TxDesc_Headline.Text, f.TxFirst_Side.Text, f.TxSide_Link_1.Text, f.TxSide_Link_3.Text})
                    f.MnuCon_Projectproperty.PerformClick()
                    f.Btn_Bearbeiten.PerformClick()
                    ' The only field saved; pro24 in the ini must then hold "Paris".
                    f.TxProjec_CompanyCity.Text = "Paris"
                    f.Btn_Save.PerformClick()
                    f.MnuCon_Projectproperty.PerformClick()
                    f.Btn_Bearbeiten.PerformClick()
                    ' Cancel while editing asks with 9759 and must enable both New and Delete,
                    ' which is checked without any 9569 being shown.
                    f.Btn_Cancel.PerformClick()
                    newAndDelete = f.Btn_NewProjekt.Enabled AndAlso f.Btn_ProjektDel.Enabled
                End Sub)
        Assert.True(readOnlyAtFirst)
        Assert.True(newAndDelete)
        Assert.DoesNotContain(Msg("9569"), h.Shown)
        Assert.Equal("Link 2|2.html", shown)
        Assert.Equal("Link 2|Link 3|Topics|Overview|1|2.html|2.html", restored)
        Assert.Contains(Msg("9567"), h.Shown)
        Assert.Contains(Msg("9759"), h.Shown)
        Dim ini As String() = File.ReadAllLines(Path.Combine(h.Folder, "project\QuickHelp-English\QuickHelp-English.ini"), System.Text.Encoding.Default)
        Assert.Contains("pro24" & Chr(149) & "Paris", ini)
        ' The discarded "changed" value must not reach the ini; pro09 still holds "Link 2".
        Assert.Contains("pro09" & Chr(149) & "Link 2", ini)
    End Sub

    ''' <summary>Project icons and side links: right-click pictures and a side-link box: the program icon is deleted, an icon and a page are chosen in the file dialog; after Save the properties show them, the icon is copied to outfit and the ini stores "0" for the deleted one.</summary>
    <Fact>
    Public Sub IconsAndSideLinkAreChosen()
        Harness.Isolated(AddressOf Icons)
    End Sub

    Shared Sub Icons()
        Dim h As New Harness
        Dim p As String = Path.Combine(h.Folder, "project/QuickHelp-English/")
        ' An empty page is written into the side folder so the file dialog has a page to pick.
        File.WriteAllText(p & "contents/side/9.html", "")
        ' Picks are queued in the order the dialogs open below: first the icon, then the side
        ' page.
        h.Picks.Enqueue(Path.Combine(h.Folder, "daten/vorlagen/quickhelp/info.gif"))
        h.Picks.Enqueue(p & "contents/side/9.html")
        Dim right As New MouseEventArgs(MouseButtons.Right, 1, 0, 0, 0)
        Dim before, after As String
        h.Start(Sub(f)
                    f.TrvProject.SelectedNode = Sample(f)
                    f.MnuCon_Projectproperty.PerformClick()
                    ' The sample has a program icon but no icon for link 1, giving "True|False".
                    before = (f.PicPrg.Image IsNot Nothing) & "|" & (f.Pic_Link_1.Image IsNot Nothing)
                    f.Btn_Bearbeiten.PerformClick()
                    Harness.Invoke(f, "PicPrg_MouseDown", f.PicPrg, right)
                    ' Deleting the program icon is what makes pro04 hold "0" after Save.
                    f.MnuCon_Icon_Delete.PerformClick()
                    Harness.Invoke(f, "Pic_Link_1_MouseDown", f.Pic_Link_1, right)
                    f.MnuCon_Icon_Select.PerformClick()
                    Harness.Invoke(f, "TxSide_Link_1_MouseDown", f.TxSide_Link_1, right)
                    f.MnuCon_Side_Select.PerformClick()
                    f.Btn_Save.PerformClick()
                    ' Reopening the properties shows what Save stored, not what the boxes still
                    ' held.
                    f.MnuCon_Projectproperty.PerformClick()
                    after = (f.PicPrg.Image IsNot Nothing) & "|" & (f.Pic_Link_1.Image IsNot Nothing) & "|" & f.TxSide_Link_1.Text
                End Sub)
        Assert.Equal("True|False", before)
        Assert.Equal("False|True|9.html", after)
        ' The chosen icon is copied into the project's outfit folder, and pro08 stores only its
        ' file name.
        Assert.True(File.Exists(p & "outfit/info.gif"))
        Dim ini As String() = File.ReadAllLines(p & "QuickHelp-English.ini", System.Text.Encoding.Default)
        Assert.Contains("pro04" & Chr(149) & "0", ini)
        Assert.Contains("pro08" & Chr(149) & "info.gif", ini)
    End Sub

    ''' <summary>Delete project in trial mode is refused with 1100/1101; the list stays as it was.</summary>
    <Fact>
    Public Sub DeleteProjectRefusedInTrial()
        Harness.Isolated(AddressOf DeleteProject)
    End Sub

    Shared Sub DeleteProject()
        Dim h As New Harness
        ' The list file is read before the run, so its text can be compared unchanged afterwards.
        Dim list As String = File.ReadAllText(Path.Combine(h.Folder, "project\project.dat"))
        Dim nodes As Integer
        h.Start(Sub(f)
                    f.TrvProject.SelectedNode = Sample(f)
                    f.Btn_ProjektDel.PerformClick()
                    nodes = f.TrvProject.Nodes(0).Nodes.Count
                End Sub)
        ' The refusal must be the first message other than "FrmHoly".
        Assert.Equal(Msg("1100", "1101"), h.Shown.First(Function(s) s <> "FrmHoly"))
        Assert.Equal(2, nodes)
        Assert.Equal(list, File.ReadAllText(Path.Combine(h.Folder, "project\project.dat")))
    End Sub
End Class
