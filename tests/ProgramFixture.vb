Imports System.IO
Imports System.Reflection
Imports System.Threading
Imports Mono.Data.Sqlite
Imports MultiPurpose

''' <summary>
''' Runs MultiPurpose as a user meets it. The program keeps its databases and MPdll.dll in its own folder
''' (Application.StartupPath), which inside the test host is the SDK's folder; so Run starts a new process,
''' "mono Tests.exe", in a scratch copy of the output folder, and runs the test's body there on the main thread.
''' The body must not use the test's local variables (it runs in the other process); its failure fails the test.
''' Inside that process a timer answers the program's modal windows the way a user would: message boxes (Yes, else
''' OK, or the next of Replies; their texts go to Messages), frmSoftwareMode (Desktop), frmFirstUse (Access, Local,
''' the offered currency and year, user Admin with AdminPassword), frmFlexActivate (Demo with CompanyName and
''' CompanyAddress) and any window a test adds to Dialogs (by type name).
''' Steps: FirstStart() starts frmParent in the empty folder and goes through first use and the Demo activation to
''' the login window; Started() reaches the same state from the files that the first FirstStart of the test run
''' left (or runs FirstStart); LoggedIn() then logs in as Admin. Database() makes the business database without
''' the start-up, for data-layer tests. Rows reads a database file of the program folder.
''' </summary>
Public Module ProgramFixture

    Public Const AdminPassword As String = "Adm1n'pw"
    Public Const CompanyName As String = "Test Company Ltd"
    Public Const CompanyAddress As String = "1 Test Street, Lagos"
    Public ReadOnly Messages As New List(Of String)
    Public ReadOnly Replies As New Queue(Of MsgBoxResult)
    Public ReadOnly Dialogs As New Dictionary(Of String, Action(Of Form)) From {
        {"frmSoftwareMode", Sub(f) Click(DirectCast(f, frmSoftwareMode).btnDesktop)},
        {"frmFirstUse", Sub(f)
                            Dim d = DirectCast(f, frmFirstUse)
                            d.txtPassword.Text = AdminPassword : d.txtPassword2.Text = AdminPassword
                            Click(d.btnSave)
                        End Sub},
        {"frmFlexActivate", Sub(f)
                                Dim d = DirectCast(f, frmFlexActivate)
                                Commit(d.cmbLicense, "Demo")
                                d.txtCompanyName.Text = CompanyName : d.txtCompanyAddress.Text = CompanyAddress
                                Click(d.btnActivate)
                            End Sub}}
    Private Const Passed As String = "== body passed =="
    Private InProgram As Boolean
    Private ReadOnly Seen As New Dictionary(Of Form, Date)
    Private RunRoot As String

    ''' <summary>The program's folder (in the program process).</summary>
    Public ReadOnly Property Folder As String
        Get
            Return AppDomain.CurrentDomain.BaseDirectory
        End Get
    End Property

    ''' <summary>The program's default instances (My.Forms): frmParent, frmLogin...</summary>
    Friend ReadOnly Property Forms As Global.MultiPurpose.My.MyProject.MyForms
        Get
            Return Global.MultiPurpose.My.MyProject.Forms
        End Get
    End Property

    '---------------------------------------------------------------------------------------------------------
    ' Test side: run a body in a new program process.
    '---------------------------------------------------------------------------------------------------------
    Public Sub Run(ByVal Body As Action)
        If InProgram Then Body() : Return
        Dim m As MethodInfo = Body.Method
        If m.DeclaringType.GetFields(BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic).Any(Function(x) x.Name.StartsWith("$VB$")) Then
            Throw New ArgumentException("The body runs in another process and cannot use the test's local variables.")
        End If
        Dim Bin As String = AppDomain.CurrentDomain.BaseDirectory
        Dim Root As String = PrepareRunRoot()
        Dim Dir As String = Path.Combine(Root, Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Path.Combine(Dir, "logs"))
        For Each f As String In Directory.GetFiles(Bin)
            If {".dll", ".exe", ".config", ".pdb"}.Contains(Path.GetExtension(f).ToLower()) AndAlso Path.GetFileName(f) <> "MPdll.dll" Then File.Copy(f, Path.Combine(Dir, Path.GetFileName(f)))
        Next
        File.Copy(Path.Combine(Bin, "logs", "AccessControl.mdb"), Path.Combine(Dir, "logs", "AccessControl.mdb"))
        Dim Info As New ProcessStartInfo("mono", "--debug """ & Path.Combine(Dir, "Tests.exe") & """ " & m.MetadataToken) With {
            .UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True, .WorkingDirectory = Dir}
        Info.EnvironmentVariables("MONO_IOMAP") = "all"
        Info.EnvironmentVariables("PATH") = StubsFolder(Bin) & Path.PathSeparator & Environment.GetEnvironmentVariable("PATH")
        Info.EnvironmentVariables("MP_TEMPLATE") = Path.Combine(Root, "template")
        Try
            Using p As Process = Process.Start(Info)
                Dim Out = p.StandardOutput.ReadToEndAsync(), ErrText = p.StandardError.ReadToEndAsync()
                If Not p.WaitForExit(300000) Then p.Kill() : p.WaitForExit()
                Dim Output As String = Out.Result & ErrText.Result
                If Not Output.Contains(Passed) Then Throw New Xunit.Sdk.XunitException("In the program process:" & vbLf & Output)
            End Using
        Finally
            Try : Directory.Delete(Dir, True) : Catch : End Try
        End Try
    End Sub

    ''' <summary>One folder per test run under the temp folder, removed when the test host ends.</summary>
    Private Function PrepareRunRoot() As String
        SyncLock Messages
            If RunRoot Is Nothing Then
                For Each Old As String In Directory.GetDirectories(Path.GetTempPath(), "mp-tests-*")
                    Dim Pid As Integer
                    If Integer.TryParse(Path.GetFileName(Old).Substring(9), Pid) AndAlso Not Directory.Exists("/proc/" & Pid) Then
                        Try : Directory.Delete(Old, True) : Catch : End Try
                    End If
                Next
                RunRoot = Path.Combine(Path.GetTempPath(), "mp-tests-" & Process.GetCurrentProcess().Id)
                Directory.CreateDirectory(RunRoot)
                AddHandler AppDomain.CurrentDomain.ProcessExit, Sub()
                                                                     Try : Directory.Delete(RunRoot, True) : Catch : End Try
                                                                 End Sub
            End If
            Return RunRoot
        End SyncLock
    End Function

    ''' <summary>The repository's stubs folder (it holds the vbnc script that VBCodeProvider runs).</summary>
    Private Function StubsFolder(ByVal Start As String) As String
        Dim d As New DirectoryInfo(Start)
        While d IsNot Nothing AndAlso Not File.Exists(Path.Combine(d.FullName, "stubs", "vbnc"))
            d = d.Parent
        End While
        If d Is Nothing Then Throw New FileNotFoundException("stubs/vbnc not found above " & Start)
        Return Path.Combine(d.FullName, "stubs")
    End Function

    '---------------------------------------------------------------------------------------------------------
    ' Program side: the entry point of the program process, and the dialog answers.
    '---------------------------------------------------------------------------------------------------------
    <STAThread>
    Public Function Main(ByVal Args As String()) As Integer
        InProgram = True
        Dim Watchdog As New Thread(Sub()
                                       Thread.Sleep(240000)
                                       GiveUp("Timed out.", 3)
                                   End Sub) With {.IsBackground = True}
        Watchdog.Start()
        Try
            AddHandler Application.ThreadException, Sub(s, e) Messages.Add("Unhandled: " & e.Exception.ToString())
            Dim Answerer As New Windows.Forms.Timer With {.Interval = 50}
            AddHandler Answerer.Tick, AddressOf Answer
            Answerer.Start()
            Dim Body As MethodBase = GetType(ProgramFixture).Assembly.ManifestModule.ResolveMethod(CInt(Args(0)))
            Body.Invoke(If(Body.IsStatic, Nothing, Activator.CreateInstance(Body.DeclaringType, True)), Nothing)
            Console.WriteLine(Passed)
        Catch ex As Exception
            GiveUp(If(TypeOf ex Is TargetInvocationException, ex.InnerException, ex).ToString(), 1)
        End Try
        GiveUp(Nothing, 0)
        Return 0
    End Function

    ''' <summary>Ends the program process, telling why (when Reason is given), which windows are open and the messages.</summary>
    Private Sub GiveUp(ByVal Reason As String, ByVal Code As Integer)
        Try
            Dim Open As Form() = Application.OpenForms.Cast(Of Form)().ToArray()
            If Reason IsNot Nothing Then
                Console.Error.WriteLine(Reason & vbLf & "Open windows: " & String.Join(", ", Open.Select(Function(f) f.GetType().Name & If(f.Visible, "", " (hidden)"))) &
                                        vbLf & "Messages:" & vbLf & String.Join(vbLf, Messages.ToArray()))
            End If
            ' Mono's finalizer of an undisposed owned form lays out its owner, whose font may be gone at exit.
            For Each f In Seen.Keys.Concat(Open).ToArray()
                GC.SuppressFinalize(f)
            Next
        Finally
            Console.Out.Flush() : Console.Error.Flush()
            Environment.Exit(Code)
        End Try
    End Sub

    ''' <summary>
    ''' Each visible modal window is answered once, through a posted call, so that the windows the answer opens
    ''' get their own answers while it runs. When the newest of them still waits 30 seconds on, the test fails.
    ''' </summary>
    Private Sub Answer(ByVal sender As Object, ByVal e As EventArgs)
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToArray()
            If Not f.Visible OrElse Not f.Modal OrElse Seen.ContainsKey(f) Then Continue For
            Seen(f) = Now
            Dim Name As String = f.GetType().Name
            Dim Act As Action(Of Form) = Nothing
            If Name = "MessageBoxForm" Then
                Messages.Add(CStr(f.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(f)))
                Dim Buttons = CType(f.GetType().GetField("msgbox_buttons", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(f), MessageBoxButtons)
                Dim Reply As DialogResult = If(Replies.Count > 0, CType(Replies.Dequeue(), DialogResult),
                                               If(Buttons = MessageBoxButtons.YesNo OrElse Buttons = MessageBoxButtons.YesNoCancel, DialogResult.Yes, DialogResult.OK))
                Act = Sub(x) x.DialogResult = Reply
            ElseIf Not Dialogs.TryGetValue(Name, Act) Then
                Continue For
            End If
            f.BeginInvoke(Sub()
                              Try
                                  Act(f)
                              Catch ex As Exception
                                  Messages.Add("Answering " & Name & ": " & ex.ToString())
                              End Try
                          End Sub)
        Next
        Dim Waiting = Seen.Where(Function(x) x.Key.Visible AndAlso x.Key.Modal).OrderBy(Function(x) x.Value).LastOrDefault()
        If Waiting.Key IsNot Nothing AndAlso Now - Waiting.Value > TimeSpan.FromSeconds(30) Then
            GiveUp("The window " & Waiting.Key.GetType().Name & " (""" & Waiting.Key.Text & """) still waits for an answer.", 4)
        End If
    End Sub

    '---------------------------------------------------------------------------------------------------------
    ' Program side: the steps.
    '---------------------------------------------------------------------------------------------------------

    ''' <summary>Starts frmParent in the empty program folder: first use, Demo activation, up to the login window.</summary>
    Public Sub FirstStart()
        Show({"It Appears you are using the system for this first time", "Flex+ Activated Successfully"})
        Dim Template As String = Environment.GetEnvironmentVariable("MP_TEMPLATE")
        If Template <> "" AndAlso Not Directory.Exists(Template) Then
            Dim Copy As String = Template & "-" & Guid.NewGuid().ToString("N")
            Directory.CreateDirectory(Path.Combine(Copy, "logs"))
            For Each Name As String In {"logs/DBSystem.mdb", "logs/DBAdmin.mdb", "MPdll.dll"}
                File.Copy(Path.Combine(Folder, Name), Path.Combine(Copy, Name))
            Next
            Try : Directory.Move(Copy, Template) : Catch ex As IOException : Directory.Delete(Copy, True) : End Try
        End If
    End Sub

    ''' <summary>The program started after its first use and Demo activation: the login window is open.</summary>
    Public Sub Started()
        Dim Template As String = Environment.GetEnvironmentVariable("MP_TEMPLATE")
        If Template = "" OrElse Not Directory.Exists(Template) Then FirstStart() : Return
        For Each Name As String In {"logs/DBSystem.mdb", "logs/DBAdmin.mdb", "MPdll.dll"}
            File.Copy(Path.Combine(Template, Name), Path.Combine(Folder, Name))
        Next
        Show({})
    End Sub

    ''' <summary>Started, then logged in as Admin.</summary>
    Public Sub LoggedIn()
        Started()
        Login("Admin", AdminPassword)
        If Messages.Count > 0 OrElse Forms.frmParent.PanButtons.Enabled = False Then Throw New Xunit.Sdk.XunitException("Admin login failed: " & String.Join(vbLf, Messages))
    End Sub

    ''' <summary>Types the user and password into the login window and presses Enter in the password box.</summary>
    Public Sub Login(ByVal User As String, ByVal Password As String)
        Dim f = Forms.frmLogin
        f.txtID.Text = User
        f.txtPassword.Text = Password
        f.txtPassword.Focus()
        Raise(f.txtPassword, "OnKeyUp", New KeyEventArgs(Keys.Enter))
    End Sub

    ''' <summary>Shows frmParent (its Load runs the start-up) and checks the messages and the login window.</summary>
    Private Sub Show(ByVal Expected As String())
        Messages.Clear()
        Forms.frmParent.Show()
        Dim Unexpected = Messages.Where(Function(m) Not Expected.Any(Function(x) m.StartsWith(x))).ToList()
        If Unexpected.Count > 0 OrElse Messages.Count <> Expected.Length OrElse Not Forms.frmLogin.Visible Then
            Throw New Xunit.Sdk.XunitException("The start-up did not reach the login window. Messages:" & vbLf & String.Join(vbLf, Messages))
        End If
        Messages.Clear()
    End Sub

    ''' <summary>
    ''' The business database (logs/DBAdmin.mdb) made by TableCreation, with frmParent's settings as a local Access
    ''' start leaves them, and no start-up.
    ''' </summary>
    Public Sub Database()
        With Forms.frmParent
            .DBType = "Access" : .DBSource = "Local" : .LocalAccessDBLoc = Folder & "logs/"
            Dim ErrorInd As Object = ""
            TableCreation.CreateDatabase(ErrorInd, "Local", "Access", "")
            If ErrorInd = "Y" Then Throw New Xunit.Sdk.XunitException("CreateDatabase failed: " & String.Join(vbLf, Messages))
        End With
    End Sub

    '---------------------------------------------------------------------------------------------------------
    ' Program side: acting on controls, reading the data.
    '---------------------------------------------------------------------------------------------------------

    ''' <summary>A click on a control (button, picture box, label...) as the mouse gives it.</summary>
    Public Sub Click(ByVal Target As Control)
        Raise(Target, "OnClick", EventArgs.Empty)
    End Sub

    ''' <summary>Picks Item in a combo box as the user does (SelectionChangeCommitted follows).</summary>
    Public Sub Commit(ByVal Box As ComboBox, ByVal Item As Object)
        Box.SelectedItem = Item
        Raise(Box, "OnSelectionChangeCommitted", EventArgs.Empty)
    End Sub

    ''' <summary>A click on a toolbar button (the forms' Save, Delete, Close... buttons).</summary>
    Public Sub Press(ByVal Button As ToolBarButton)
        Raise(Button.Parent, "OnButtonClick", New ToolBarButtonClickEventArgs(Button))
    End Sub

    ''' <summary>Calls the protected event raiser Method (OnClick, OnKeyUp...) of Target.</summary>
    Public Sub Raise(ByVal Target As Object, ByVal Method As String, ByVal Args As EventArgs)
        Try
            Target.GetType().GetMethod(Method, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public, Nothing, {Args.GetType()}, Nothing).Invoke(Target, {Args})
        Catch ex As TargetInvocationException
            Throw ex.InnerException
        End Try
    End Sub

    ''' <summary>The rows of Sql (with "?" or @p1.. values in order) read from File (relative to the program folder).</summary>
    Public Function Rows(ByVal File As String, ByVal Sql As String, ByVal ParamArray Values As Object()) As DataTable
        Using c As New SqliteConnection("Data Source=" & Path.Combine(Folder, File) & ";FailIfMissing=True")
            c.Open()
            Using cmd As New SqliteCommand(Sql, c)
                For Each v In Values
                    cmd.Parameters.Add(New SqliteParameter With {.Value = v})
                Next
                Dim t As New DataTable
                t.Load(cmd.ExecuteReader())
                Return t
            End Using
        End Using
    End Function

End Module
