''' <summary>
''' Drives the author program's main menu and exit handling, and checks captions, the style setting,
''' the help reader, the About box, exit refusals and the FrmHoly offer. Each Fact hands a Shared
''' body to Harness.Isolated, and each body makes its own Harness and acts on the FrmAuthor given to
''' h.Start. The body copies what it needs into locals inside that callback and asserts only after
''' Start returns. Texts are compared with ResString results, or with h.Shown, which holds both
''' message texts and form names. StyleIsSavedAndReadBack needs its two isolated runs in order: the
''' first leaves the style.ini path in an environment variable for the second.
''' </summary>
Public Class MenuTests
    ''' <summary>Language menu: German, then English captions on menus and toolbar.</summary>
    <Fact>
    Public Sub LanguageChangesCaptions()
        Harness.Isolated(AddressOf Language)
    End Sub

    Shared Sub Language()
        Dim h As New Harness
        ' The four arrays are filled inside the Start callback and checked after it returns, so
        ' they are declared out here and start as Nothing.
        Dim german As String() = Nothing, english As String() = Nothing, de As String() = Nothing, en As String() = Nothing
        h.Start(Sub(f)
                    f.Mnu_German.PerformClick()
                    german = {f.Mnu_Exit.Text, f.Btn_eBook.Text, f.Mnu_Help.Text}
                    ' The expected captions come from the same three resource keys under CDe, read
                    ' right after the German click; captions and keys line up by position.
                    de = {ResString("106", CDe), ResString("931", CDe), ResString("400", CDe)}
                    f.Mnu_Engl.PerformClick()
                    english = {f.Mnu_Exit.Text, f.Btn_eBook.Text, f.Mnu_Help.Text}
                    en = {ResString("106", CUs), ResString("931", CUs), ResString("400", CUs)}
                End Sub)
        Assert.Equal(de, german)
        Assert.Equal(en, english)
        ' Comparing across languages shows the switch really changes captions; if both languages
        ' gave the same exit and help texts, the Equal checks alone would prove nothing.
        Assert.NotEqual(german(0), english(0))
        Assert.NotEqual(german(2), english(2))
    End Sub

    ''' <summary>Colour style: Silver is written to style.ini and is the style at the next start.</summary>
    <Fact>
    Public Sub StyleIsSavedAndReadBack()
        Harness.Isolated(AddressOf StyleSave)
        Harness.Isolated(AddressOf StyleRead)
    End Sub

    Shared Sub StyleSave()
        Dim h As New Harness
        h.Start(Sub(f) f.Mnu_Style_Silver.PerformClick())
        ' An environment variable outlives this run's Harness, so the next isolated run can find
        ' the style.ini that this run's folder received.
        Environment.SetEnvironmentVariable("QH_STYLE_INI", Path.Combine(h.Folder, "style.ini"))
    End Sub

    Shared Sub StyleRead()
        Dim h As New Harness
        ' The saved style.ini is copied into the new run's own folder before the start, so Silver
        ' can only come from what the program reads at startup.
        File.Copy(Environment.GetEnvironmentVariable("QH_STYLE_INI"), Path.Combine(h.Folder, "style.ini"))
        Dim color As String = ""
        h.Start(Sub(f) color = vStyleColor)
        Assert.Equal("LunaSilver", color)
    End Sub

    ''' <summary>Help starts helpebook.exe from the start folder, and nothing when it is absent.</summary>
    <Fact>
    Public Sub HelpStartsReader()
        Harness.Isolated(AddressOf Help)
    End Sub

    ''' <summary>
    ''' Returns the ids of processes whose /proc cmdline mentions both this run's folder name and
    ''' helpebook.exe, so readers started from other folders do not count.
    ''' </summary>
    Shared Function Readers(ByVal folder As String) As List(Of Integer)
        Dim found As New List(Of Integer)
        For Each d As String In Directory.GetDirectories("/proc")
            Dim id As Integer
            ' Only numeric entries under /proc are process directories; the others are skipped.
            If Not Integer.TryParse(Path.GetFileName(d), id) Then Continue For
            Try
                ' A process can end between listing and reading, or its cmdline can be unreadable;
                ' the empty Catch skips such an entry instead of failing the scan.
                Dim line As String = File.ReadAllText(Path.Combine(d, "cmdline"))
                If line.Contains(Path.GetFileName(folder)) AndAlso line.Contains("helpebook.exe") Then found.Add(id)
            Catch
            End Try
        Next
        Return found
    End Function

    Shared Sub Help()
        Dim h As New Harness
        Dim absent, present As New List(Of Integer)
        h.Start(Sub(f)
                    f.Mnu_Help.PerformClick()
                    ' The first click runs with no helpebook.exe in the folder; the two-second
                    ' wait gives a reader, if one were started, time to appear before the scan.
                    Threading.Thread.Sleep(2000)
                    absent = Readers(h.Folder)
                    File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "helpebook.exe"), Path.Combine(h.Folder, "helpebook.exe"))
                    f.Mnu_Help.PerformClick()
                    ' Polls at most 50 times with 100 ms pauses, about five seconds, and stops as
                    ' soon as a reader shows up.
                    For i As Integer = 1 To 50
                        present = Readers(h.Folder)
                        If present.Count > 0 Then Exit For
                        Threading.Thread.Sleep(100)
                    Next
                End Sub)
        ' Found readers are killed before the asserts, so a failing assert does not leave them
        ' running.
        For Each id As Integer In present
            Process.GetProcessById(id).Kill()
        Next
        Assert.Empty(absent)
        Assert.Single(present)
    End Sub

    ''' <summary>About shows the program's version.</summary>
    <Fact>
    Public Sub AboutShowsVersion()
        Harness.Isolated(AddressOf About)
    End Sub

    Shared Sub About()
        Dim h As New Harness
        Dim version As String = ""
        h.Start(Sub(f)
                    ' Timer ticks arrive through the message loop on the form's thread. Starting
                    ' the timer before the click lets it find the About form while the click has
                    ' not yet returned, read Lbl_8 and press OK.
                    Dim closer As New Timer With {.Interval = 200}
                    AddHandler closer.Tick, Sub()
                                                ' Only visible FrmAbout instances count, and the
                                                ' timer stops at the first one. ToList takes a copy,
                                                ' so closing the form does not change OpenForms
                                                ' while the loop runs.
                                                For Each a As FrmAbout In Application.OpenForms.OfType(Of FrmAbout)().Where(Function(x) x.Visible).ToList()
                                                    closer.Stop()
                                                    version = a.Lbl_8.Text
                                                    a.BtnOk.PerformClick()
                                                Next
                                            End Sub
                    closer.Start()
                    f.Mnu_About.PerformClick()
                End Sub)
        ' The expected text is the assembly version of the FrmAuthor type in its Version.ToString
        ' form.
        Assert.Equal(GetType(FrmAuthor).Assembly.GetName().Version.ToString(), version)
    End Sub

    ''' <summary>Exit: refused with 9779 while project data is edited and with 9760 while a project is open; No (menu and close box) stays; Yes ends.</summary>
    <Fact>
    Public Sub ExitAsksAndIsRefusedWithOpenProject()
        Harness.Isolated(AddressOf ExitProgram)
    End Sub

    Shared Sub ExitProgram()
        Dim h As New Harness
        Dim refused As String = "", question As String = "", editing As String = ""
        Dim stayedOpen, stayedMenu, stayedBox As Boolean
        h.Start(Sub(f)
                    ' Message texts are read inside the run, where Select_Language holds the
                    ' program's language.
                    refused = ResString("9760", Select_Language)
                    question = ResString("912", Select_Language)
                    editing = ResString("9779", Select_Language)
                    ' This selects the first project under the first root. Properties then Edit
                    ' puts its data into editing, so the Exit that follows must give 9779 before
                    ' any other message.
                    f.TrvProject.SelectedNode = f.TrvProject.Nodes(0).Nodes(0)
                    f.MnuCon_Projectproperty.PerformClick()
                    f.Btn_Bearbeiten.PerformClick()
                    f.Mnu_Exit.PerformClick()
                    ' Cancel ends the editing. Then come Exit with the project open, which is
                    ' refused, and Exit after closing it.
                    f.Btn_Cancel.PerformClick()
                    f.MnuCon_ProjectOpen.PerformClick()
                    f.Mnu_Exit.PerformClick()
                    stayedOpen = f.Visible
                    f.MnuCon_ProjectClose.PerformClick()
                    ' Each queued No answers one exit question, first from the menu and then from
                    ' Close; after each No the form must still be visible.
                    h.Answers.Enqueue("No")
                    f.Mnu_Exit.PerformClick()
                    stayedMenu = f.Visible
                    h.Answers.Enqueue("No")
                    f.Close()
                    stayedBox = f.Visible
                End Sub)
        ' FrmHoly entries are dropped because in December and January that form is shown on
        ' project open, close and exit, and it would shift asked(0).
        Dim asked As List(Of String) = h.Shown.Where(Function(s) s <> "FrmHoly").ToList()
        Assert.True(stayedOpen And stayedMenu And stayedBox)
        Assert.Equal(editing, asked(0))
        Assert.Contains(refused, asked)
        ' StartsWith lets a shown question carry more text after the 912 message; exactly three
        ' such questions must be asked.
        Assert.Equal(3, asked.Where(Function(s) s.StartsWith(question)).Count())
    End Sub

    ''' <summary>New-Year offer: in trial mode in December and January FrmHoly opens on open and close of a project and on exit.</summary>
    <Fact>
    Public Sub NewYearOfferInTrial()
        Harness.Isolated(AddressOf NewYear)
    End Sub

    Shared Sub NewYear()
        Dim h As New Harness
        h.Start(Sub(f)
                    f.TrvProject.SelectedNode = f.TrvProject.Nodes(0).Nodes(0)
                    f.MnuCon_ProjectOpen.PerformClick()
                    f.MnuCon_ProjectClose.PerformClick()
                End Sub)
        ' For example, in January the run opens and closes one project and then exits, giving
        ' three FrmHoly entries; in March it gives none.
        Dim expected As Integer = If(Now.Month = 12 Or Now.Month = 1, 3, 0)
        Assert.Equal(expected, h.Shown.Where(Function(s) s = "FrmHoly").Count())
    End Sub
End Class
