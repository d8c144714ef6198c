''' <summary>
''' Builds output from the sample project quickhelp and checks the files written under
''' project/quickhelp/install in the run's folder. OpenPage opens the project and its page through
''' the menus and creates the page HTML. EBook and WebHelp then press their output buttons.
''' RightClick raises a right mouse-down through the control's own protected handler, and All
''' flattens a tree so that a node can be found at any depth. Messages are matched by their text in
''' h.Shown, which is read with ResString inside the run.
''' </summary>
Public Class OutputTests
    ''' <summary>Opens the sample project "quickhelp" and its page 2, and creates the page's HTML.</summary>
    Shared Sub OpenPage(ByVal f As FrmAuthor)
        ' This takes the child of the first root whose caption is exactly quickhelp; First throws
        ' if there is none, which fails the test at this point.
        f.TrvProject.SelectedNode = f.TrvProject.Nodes(0).Nodes.Cast(Of TreeNode)().First(Function(n) n.Text = "quickhelp")
        f.MnuCon_ProjectOpen.PerformClick()
        ' The page is searched across the whole contents tree because its depth is not fixed; the
        ' first node whose caption contains Erste Seite is used.
        f.TrvInhalt.SelectedNode = All(f.TrvInhalt.Nodes).First(Function(n) n.Text.Contains("Erste Seite"))
        f.MnuCon_Side.PerformClick()
        f.Btn_Create.PerformClick()
    End Sub

    ''' <summary>A right click on a control, raised through the control as the mouse does.</summary>
    Shared Sub RightClick(ByVal c As Control)
        ' OnMouseDown is protected, so reflection with NonPublic finds it on Control. The call
        ' raises MouseDown with the right button, one click, position 0,0 and wheel delta 0, the
        ' way a real click reaches the control's handlers.
        GetType(Control).GetMethod("OnMouseDown", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(c, {New MouseEventArgs(MouseButtons.Right, 1, 0, 0, 0)})
    End Sub

    Shared Function All(ByVal nodes As TreeNodeCollection) As IEnumerable(Of TreeNode)
        ' This is a pre-order walk: each node comes before its descendants. For root A with
        ' children B and C, and D under B, the order is A, B, D, C.
        Return nodes.Cast(Of TreeNode)().SelectMany(Function(n) {n}.Concat(All(n.Nodes)))
    End Function

    ''' <summary>eBook: with a page open the button builds install\helpebook with contents, ini files, pages and the reader; without the project's settings file it reports failure.</summary>
    <Fact>
    Public Sub EBookIsBuilt()
        Harness.Isolated(AddressOf EBook)
    End Sub

    Shared Sub EBook()
        Dim h As New Harness
        Dim ok As String = "", failed As String = ""
        ' The reader exe is copied in before the start so the eBook build can include it; the
        ' later check on helpebook.exe inside the book depends on this.
        File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "helpebook.exe"), Path.Combine(h.Folder, "helpebook.exe"))
        h.Start(Sub(f)
                    ok = ResString("9836", Select_Language)
                    failed = ResString("9838", Select_Language)
                    OpenPage(f)
                    f.Btn_eBook.PerformClick()
                    ' Removing the project's settings file makes the second build fail, which
                    ' gives the 9838 text after 9836.
                    File.Delete(ProjectIni)
                    f.Btn_eBook.PerformClick()
                    f.MnuCon_ProjectClose.PerformClick()
                End Sub)
        ' The book is expected under install/helpebook of the project inside this run's folder.
        Dim book As String = Path.Combine(h.Folder, "project", "quickhelp", "install", "helpebook")
        ' Shown is filtered to the two texts and compared in order, so each must appear once,
        ' success first.
        Assert.Equal({ok, failed}, h.Shown.Where(Function(s) s = ok OrElse s = failed))
        Assert.True(File.Exists(Path.Combine(book, "helpebook.exe")))
        Assert.True(File.Exists(Path.Combine(book, "help", "error.html")))
        Assert.True(File.Exists(Path.Combine(book, "help", "ebook.ini")))
        Assert.NotEmpty(Directory.GetFiles(Path.Combine(book, "help"), "*contents.dat"))
        Assert.NotEmpty(Directory.GetFiles(book, "2.html", SearchOption.AllDirectories))
    End Sub

    ''' <summary>
    ''' WebHelp with a menu skin and a tree skin: frameset, menu (its style attributes whole) and pages are written; View opens
    ''' index.html. A picture picked for the page icon after one for the open book lands in the page
    ''' icon and in top.html; a second opening lists each skin and page once.
    ''' </summary>
    <Fact>
    Public Sub WebHelpIsBuiltAndViewed()
        Harness.Isolated(AddressOf WebHelp)
    End Sub

    Shared Sub WebHelp()
        Dim h As New Harness
        Dim ok As String = "", noTitle As String = ""
        Dim viewOff As Boolean, menuJs, treeJs As Boolean
        Dim skins, pages, distinctPages As Integer, openTag, iconTag, menuHtml As String
        ' The picture dialog takes its answers from this queue in order. The first pick goes to
        ' the open-book icon and the second to the page icon, matching the order of the right
        ' clicks below.
        h.Picks.Enqueue(Path.Combine(h.Folder, "daten/vorlagen/web/skin_2/bookopen.gif"))
        h.Picks.Enqueue(Path.Combine(h.Folder, "daten/vorlagen/quickhelp/info.gif"))
        Dim web As String = Path.Combine(h.Folder, "project", "quickhelp", "install", "webhelp")
        Dim output As New StringWriter
        ' Console output is captured during the run so the index.html path reached through View
        ' can be checked at the end; afterwards stdout gets a fresh autoflushing writer.
        Console.SetOut(output)
        h.Start(Sub(f)
                    ok = ResString("9836", Select_Language)
                    noTitle = ResString("9800", Select_Language)
                    OpenPage(f)
                    f.Btn_eBook_Web.PerformClick()
                    Assert.True(f.Xp_1_Create_WebHelp.Visible)
                    viewOff = Not f.Btn_CrWeb_View.Enabled
                    Dim title As String = f.Tx_CrWeb_Titel.Text
                    ' An empty title makes the first Create refuse with 9800; the title is put
                    ' back before the next Create.
                    f.Tx_CrWeb_Titel.Text = ""
                    f.Btn_CrWeb_Create.PerformClick()
                    f.Tx_CrWeb_Titel.Text = title
                    RightClick(f.Pic_CrWeb_IconOpen)
                    f.Mnu_Layout_PicLoad.PerformClick()
                    RightClick(f.Pic_CrWeb_Icon)
                    f.Mnu_Layout_PicLoad.PerformClick()
                    openTag = f.Pic_CrWeb_IconOpen.Tag
                    iconTag = f.Pic_CrWeb_Icon.Tag
                    f.Tx_CrWeb_Logo_Link.Text = "http://www.example.com"
                    f.Cb_CrWeb_Start_Page.SelectedIndex = 0
                    ' Skin 0 gives the menu output, checked through leftmenu.js and leftmenu.html;
                    ' skin 7 below gives the tree output with dtree.js.
                    f.Cb_CrWeb_Skins.SelectedIndex = 0
                    f.Btn_CrWeb_Create.PerformClick()
                    menuJs = File.Exists(Path.Combine(web, "leftmenu.js"))
                    menuHtml = File.ReadAllText(Path.Combine(web, "leftmenu.html"))
                    f.Cb_CrWeb_Skins.SelectedIndex = 7
                    f.Btn_CrWeb_Create.PerformClick()
                    treeJs = File.Exists(Path.Combine(web, "dtree.js"))
                    f.Btn_CrWeb_View.PerformClick()
                    f.Btn_CrWeb_Abort.PerformClick()
                    ' Abort and then reopening the dialog fills its lists again; the counts read
                    ' now must show 13 skins and no page listed twice.
                    f.Btn_eBook_Web.PerformClick()
                    skins = f.Cb_CrWeb_Skins.Items.Count
                    pages = f.Cb_CrWeb_Start_Page.Items.Count
                    distinctPages = f.Cb_CrWeb_Start_Page.Items.Cast(Of String)().Distinct().Count()
                    f.Btn_CrWeb_Abort.PerformClick()
                    f.MnuCon_ProjectClose.PerformClick()
                End Sub)
        Console.SetOut(New StreamWriter(Console.OpenStandardOutput()) With {.AutoFlush = True})
        Assert.True(viewOff)
        Assert.Contains(noTitle, h.Shown)
        ' Two successes are expected, from the Creates with skin 0 and skin 7; the Create with an
        ' empty title is not one of them.
        Assert.Equal(2, h.Shown.Where(Function(s) s = ok).Count())
        Assert.True(menuJs)
        ' The pattern fails the test if any style attribute value in the menu contains an equals
        ' sign.
        Assert.DoesNotMatch("style=""[^""]*=", menuHtml)
        Assert.True(treeJs)
        For Each name As String In {"index.html", "top.html", "leftmenu.html", Path.Combine("side", "2.html")}
            Assert.True(File.Exists(Path.Combine(web, name)), name)
        Next
        Assert.Contains("2.html", File.ReadAllText(Path.Combine(web, "leftmenu.html")))
        Assert.StartsWith("bookopen.gif", openTag)
        Assert.StartsWith("info.gif", iconTag)
        ' Backslashes are turned into slashes so the picture path matches whichever separator
        ' top.html uses.
        Assert.Contains("pic/info.gif", File.ReadAllText(Path.Combine(web, "top.html")).Replace("\", "/"))
        Assert.True(File.Exists(Path.Combine(web, "pic", "info.gif")))
        Assert.Equal(13, skins)
        Assert.Equal(distinctPages, pages)
        ' Both sides are turned into backslashes, so the check does not depend on the separator
        ' that was printed.
        Assert.Contains(Path.Combine("webhelp", "index.html").Replace("/", "\"), output.ToString().Replace("/", "\"))
    End Sub
End Class
