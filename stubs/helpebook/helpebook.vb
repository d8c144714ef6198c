' Stands in for helpebook.exe, the eBook reader shipped with each eBook the authoring program builds.
' An eBook folder holds help\<lang>contents.dat (lines "NN.LL.PPP" + separator + title) and the
' pages help\<lang>\<PPP>.html. This reader lists the contents; a double click opens the page in
' the desktop's browser.
Module HelpeBook

    Sub Main(args As String())
        ' The help folder: the first argument, else the folder the reader was started in.
        Dim dir = If(args.Length > 0, args(0), Application.StartupPath)
        If Directory.Exists(Path.Combine(dir, "help")) Then dir = Path.Combine(dir, "help")

        Dim list As New ListBox With {.Dock = DockStyle.Fill, .IntegralHeight = False}
        Dim pages As New List(Of String)
        Dim contents = Directory.GetFiles(dir, "*contents.dat")
        If contents.Length = 0 Then
            list.Items.Add("No contents file in " & dir)
            pages.Add(Nothing)
        Else
            Dim lang = Path.GetFileName(contents(0)).Substring(0, 2)
            For Each line In File.ReadAllLines(contents(0), Text.Encoding.Default)
                If line.Trim() = "" Then Continue For
                ' Chars 4-5 are the level (above 0 for a sub entry), 7-9 the page number, 11- the title.
                list.Items.Add(If(Val(Mid(line, 4, 2)) > 0, "      ", "") & Mid(line, 11))
                Dim page = CInt(Val(Mid(line, 7, 3)))
                pages.Add(If(page > 0, Path.Combine(dir, lang, page & ".html"), Nothing))
            Next
        End If

        AddHandler list.DoubleClick,
            Sub()
                Dim i = list.SelectedIndex
                If i < 0 OrElse pages(i) Is Nothing Then Return
                Console.WriteLine(pages(i))
                Try
                    Process.Start(pages(i))
                Catch
                End Try
            End Sub

        Dim form As New Form With {.Text = "eBook - " & dir, .Size = New Size(420, 520)}
        form.Controls.Add(list)
        Application.Run(form)
    End Sub

End Module
