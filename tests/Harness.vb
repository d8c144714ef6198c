Imports System.Reflection
Imports System.Threading

''' <summary>
''' Starts the program as a user does, in a fresh start folder laid out from the shipped data, and
''' answers its dialogs: the trial dialog with "continue trial", message boxes with OK, yes/no
''' questions from Answers (Yes when empty). Every message shown is kept in Shown.
''' </summary>
Public Class Harness
    Public Shown As New List(Of String)
    Public Answers As New Queue(Of String)
    ''' <summary>Files to choose, in order, in the file dialogs the program opens.</summary>
    Public Picks As New Queue(Of String)
    Public Folder As String
    Public Author As FrmAuthor
    Private script As Action(Of FrmAuthor)
    Private failure As Exception
    Private started As Boolean
    Private settingsDone As Boolean
    Private done As New ManualResetEventSlim
    Private seen As New HashSet(Of Form)
    Private answered As New HashSet(Of Form)
    ''' <summary>What the user does in the trial dialog; by default: continue the trial.</summary>
    Public Settings As Action(Of FrmSkinSettings) = Sub(s)
                                                         s.RD_Skin_Select_3.Checked = True
                                                         s.Btn_Continue.PerformClick()
                                                     End Sub

    Public Sub New()
        Folder = Path.Combine(Path.GetTempPath(), "qh" & Guid.NewGuid().ToString("N"))
        For Each part As String In {"daten", "project"}
            CopyTree(Path.Combine(Path.GetDirectoryName(GetType(Harness).Assembly.Location), part), Path.Combine(Folder, part))
        Next
        Environment.CurrentDirectory = Folder
    End Sub

    Private Shared Sub CopyTree(ByVal source As String, ByVal target As String)
        Directory.CreateDirectory(target)
        For Each f As String In Directory.GetFiles(source)
            File.Copy(f, Path.Combine(target, Path.GetFileName(f)))
        Next
        For Each d As String In Directory.GetDirectories(source)
            CopyTree(d, Path.Combine(target, Path.GetFileName(d)))
        Next
    End Sub

    ''' <summary>Runs main.Main on a UI thread; the script runs once the main window is up.</summary>
    Public Sub Start(ByVal job As Action(Of FrmAuthor))
        script = job
        ' Under Mono a message loop on a thread other than the process's first one may not wake up
        ' once the program has exited, so the test waits for the exit, not for the thread.
        Dim ui As New Thread(AddressOf RunMain) With {.IsBackground = True}
        ui.SetApartmentState(ApartmentState.STA)
        ui.Start()
        If Not done.Wait(120000) Then Throw New TimeoutException("the program did not end")
        If failure IsNot Nothing Then Throw New Exception("job failed", failure)
    End Sub

    Private Sub RunMain()
        ' Two timers: a timer does not tick again while its own handler runs, and the job's
        ' dialogs must be answered while the job runs.
        Dim answerer As New System.Windows.Forms.Timer With {.Interval = 40}
        Dim driver As New System.Windows.Forms.Timer With {.Interval = 100}
        AddHandler answerer.Tick, AddressOf Answer
        AddHandler driver.Tick, AddressOf Drive
        answerer.Start()
        driver.Start()
        Try
            Call New XpStyles.Create().WriteManifestIfMissing(Application.ExecutablePath)
            main.Main()
        Catch ex As Exception
            failure = ex
        End Try
        answerer.Stop()
        driver.Stop()
        done.Set()
    End Sub

    Private Sub Answer(ByVal sender As Object, ByVal e As EventArgs)
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            ' A closed dialog may still show until its modal loop ends: each is answered once.
            If Not f.Visible OrElse Not answered.Add(f) Then Continue For
            If f.GetType().Name = "DialogForm" Then f.Tag = f.GetType().GetField("owner", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(f)
            If TypeOf f Is FrmMsgInfo Then
                Shown.Add(CType(f, FrmMsgInfo).MsgText.Text)
                CType(f, FrmMsgInfo).BtnOk.PerformClick()
            ElseIf TypeOf f Is FrmMsgYesNo Then
                Dim q As FrmMsgYesNo = f
                Shown.Add(q.MsgText.Text)
                If Next_Answer() = "No" Then q.Btn_No.PerformClick() Else q.Btn_Yes.PerformClick()
            ElseIf TypeOf f Is FrmExit Then
                Dim q As FrmExit = f
                Shown.Add(q.Lbl_1.Text)
                If Next_Answer() = "No" Then q.Btn_No.PerformClick() Else q.Btn_Yes.PerformClick()
            ElseIf TypeOf f.Tag Is FileDialog AndAlso Picks.Count > 0 Then
                ' Types the file name into Windows Forms' own file dialog and presses Open.
                CType(Field(f.Tag, "fileNameComboBox"), ComboBox).Text = Picks.Dequeue()
                CType(Field(f.Tag, "openSaveButton"), Button).PerformClick()
            ElseIf TypeOf f Is FrmHoly Then
                Shown.Add("FrmHoly")
                f.Close()
            End If
        Next
    End Sub

    Private Sub Drive(ByVal sender As Object, ByVal e As EventArgs)
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If Not f.Visible Then Continue For
            ' Load calls Application.DoEvents, so a form can be visible while its Load still runs:
            ' it is driven from the next tick on.
            If seen.Add(f) Then Continue For
            If TypeOf f Is FrmSkinSettings AndAlso Not settingsDone Then
                settingsDone = True
                Try
                    Settings(f)
                Catch ex As Exception
                    failure = ex
                    f.Close()
                End Try
            ElseIf TypeOf f Is FrmAuthor AndAlso Not started Then
                started = True
                Author = f
                Author.BeginInvoke(New MethodInvoker(AddressOf RunScript))
            End If
        Next
    End Sub

    Private Sub RunScript()
        Try
            script(Author)
        Catch ex As Exception
            failure = ex
        End Try
        Answers.Clear()
        Author.Mnu_Exit.PerformClick()
        done.Set()
    End Sub

    Private Function Next_Answer() As String
        If Answers.Count = 0 Then Return "Yes"
        Return Answers.Dequeue()
    End Function

    ''' <summary>
    ''' Runs a test body in an application domain of its own: each start of the program gets fresh
    ''' Windows Forms state, as a new process would.
    ''' </summary>
    Public Shared Sub Isolated(ByVal body As CrossAppDomainDelegate)
        Dim setup As New AppDomainSetup With {.ApplicationBase = Path.GetDirectoryName(GetType(Harness).Assembly.Location)}
        Dim domain As AppDomain = AppDomain.CreateDomain("run" & Guid.NewGuid().ToString("N"), Nothing, setup)
        domain.DoCallBack(AddressOf New Runner With {.Body = body}.Run)
        If domain.GetData("failure") IsNot Nothing Then Throw New Xunit.Sdk.XunitException(domain.GetData("failure"))
    End Sub

    ''' <summary>Carries a failure out of the test's domain as text.</summary>
    <Serializable>
    Private Class Runner
        Public Body As CrossAppDomainDelegate
        Public Sub Run()
            Try
                Body()
            Catch ex As Exception
                AppDomain.CurrentDomain.SetData("failure", ex.ToString())
            End Try
        End Sub
    End Class

    Private Shared Function Field(ByVal dialog As Object, ByVal name As String) As Object
        Return GetType(FileDialog).GetField(name, BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(dialog)
    End Function

    ''' <summary>Calls a private member of a form, as its own event would.</summary>
    Public Shared Function Invoke(ByVal target As Object, ByVal name As String, ParamArray args() As Object) As Object
        Return target.GetType().GetMethod(name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).Invoke(target, args)
    End Function
End Class
