Imports System.IO
Imports System.Threading

<Assembly: Xunit.CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs a test's body on the program's UI thread, with that thread's dialogs answered by a
''' Host.Dialogs, and helps with what the parts under test need around it.
''' </summary>
Friend Module UI

    ''' <summary>The folder the parts under test run from (their My.Application.Info.DirectoryPath).</summary>
    Public ReadOnly ProgramFolder As String = Path.GetDirectoryName(GetType(UI).Assembly.Location)

    ''' <summary>The user data folder of the test run (the licence stand-in keeps its trial data there).</summary>
    Public ReadOnly UserDataFolder As String = NewFolder()

    Sub New()
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", UserDataFolder)
    End Sub

    ''' <summary>Starts the Tattoo Agent's trial afresh, or as installed on the given day.</summary>
    Public Sub ResetTrial(Optional installedOn As Date? = Nothing)
        Dim folder = Path.Combine(UserDataFolder, "sevLock")
        If Directory.Exists(folder) Then Directory.Delete(folder, True)
        If installedOn.HasValue Then
            Directory.CreateDirectory(folder)
            File.WriteAllText(Path.Combine(folder, "Tattoo Agent.dat"), "InstallDate=" & installedOn.Value.ToString("o"))
        End If
    End Sub

    ''' <summary>Shows the Tattoo Agent's main window as it starts (the licence dialog is answered).</summary>
    Public Function ShowMain(dialogs As Host.Dialogs) As Tattoo_Agent.frm_Main
        Dim frm = Tattoo_Agent.My.MyProject.Forms.frm_Main
        frm.Show()
        dialogs.Seen.Clear()
        Return frm
    End Function

    Private StepFailure As Exception

    ''' <summary>
    ''' Runs the steps in a dialog that has just opened, from the dialog's own message loop, then
    ''' closes it; a failing step fails the test that Run is running.
    ''' </summary>
    Public Sub InDialog(dialogs As Host.Dialogs, f As Form, steps As Action)
        dialogs.TakenOver.Add(f)
        Host.Dialogs.Later(Sub()
                               Try
                                   steps()
                               Catch ex As Exception
                                   If StepFailure Is Nothing Then StepFailure = ex
                               Finally
                                   If Not f.IsDisposed Then f.Close()
                               End Try
                           End Sub)
    End Sub

    Private ReadOnly Work As New Concurrent.BlockingCollection(Of Action)
    Private UiThread As Thread

    ''' <summary>
    ''' Runs the body on the one UI thread of the test run (Mono posts the completion of
    ''' asynchronous work to the first thread that used WinForms), then closes every form and
    ''' drops the parts' default form instances so that the next test starts afresh.
    ''' </summary>
    Public Function Run(body As Action(Of Host.Dialogs)) As Host.Dialogs
        If UiThread Is Nothing Then
            UiThread = New Thread(Sub()
                                      For Each item In Work.GetConsumingEnumerable()
                                          item()
                                      Next
                                  End Sub) With {.IsBackground = True}
            UiThread.SetApartmentState(ApartmentState.STA)
            UiThread.Start()
            AddHandler AppDomain.CurrentDomain.ProcessExit, Sub()
                                                                Work.CompleteAdding()
                                                                UiThread.Join(5000)
                                                            End Sub
        End If
        Dim dialogs As Host.Dialogs = Nothing
        Dim failure As Exception = Nothing
        Dim finished As New ManualResetEventSlim
        Work.Add(Sub()
                     Try
                         dialogs = New Host.Dialogs
                         body(dialogs)
                         If StepFailure IsNot Nothing Then failure = StepFailure
                     Catch ex As Exception
                         failure = ex
                     Finally
                         dialogs.Stop()
                         ' Closed dialogs are disposed too: Mono's finalizer of an undisposed form fails.
                         For Each f As Form In Application.OpenForms.Cast(Of Form).Concat(dialogs.Forms).ToList()
                             f.Dispose()
                         Next
                         ResetDefaultForms()
                         StepFailure = Nothing
                         finished.Set()
                     End Try
                 End Sub)
        If Not finished.Wait(TimeSpan.FromSeconds(90)) Then Throw New TimeoutException("The UI thread did not end.")
        If failure IsNot Nothing Then Throw New Exception(failure.Message, failure)
        Return dialogs
    End Function

    Private Sub ResetDefaultForms()
        For Each asm In AppDomain.CurrentDomain.GetAssemblies()
            Dim project = asm.GetTypes().FirstOrDefault(Function(t) t.FullName.EndsWith(".My.MyProject"))
            Dim forms = project?.GetProperty("Forms", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static)?.GetValue(Nothing)
            If forms Is Nothing Then Continue For
            For Each p In forms.GetType().GetProperties().Where(Function(x) GetType(Form).IsAssignableFrom(x.PropertyType))
                p.SetValue(forms, Nothing)
            Next
        Next
    End Sub

    ''' <summary>Lets the thread's message loop run until the condition holds (or time is up).</summary>
    Public Sub WaitFor(condition As Func(Of Boolean), Optional seconds As Integer = 20)
        Dim until = Date.Now.AddSeconds(seconds)
        Do Until condition() OrElse Date.Now > until
            Application.DoEvents()
            Thread.Sleep(10)
        Loop
    End Sub

    ''' <summary>Raises a control's Click as a user's click does, also for a hidden control.</summary>
    Public Sub Click(control As Control)
        Raise(control, "OnClick", EventArgs.Empty)
    End Sub

    ''' <summary>Clicks the control with the left mouse button as the mouse does: its button-down and -up messages.</summary>
    Public Sub MouseClick(control As Control)
        Dim wndProc = GetType(Control).GetMethod("WndProc", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Dim where = New IntPtr(control.Width \ 2 Or (control.Height \ 2) << 16)
        For Each msg In {&H201, &H202} ' WM_LBUTTONDOWN, WM_LBUTTONUP
            wndProc.Invoke(control, {Message.Create(control.Handle, msg, New IntPtr(If(msg = &H201, 1, 0)), where)})
        Next
    End Sub

    ''' <summary>Raises a control's event through its On… method, e.g. "OnKeyPress".</summary>
    Public Sub Raise(control As Control, method As String, args As EventArgs)
        control.GetType().GetMethod(method, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance, Nothing, {args.GetType()}, Nothing).Invoke(control, {args})
    End Sub

    ''' <summary>
    ''' Runs "Host.exe part args" in the given program folder (which the caller has filled) and
    ''' returns the host's output once it ends.
    ''' </summary>
    Public Function RunHost(folder As String, part As String, args As String, Optional answers As String = "", Optional script As String = "") As String
        Dim psi As New ProcessStartInfo("mono", """" & Path.Combine(folder, "Host.exe") & """ """ & part & """ " & args) With {
            .WorkingDirectory = folder, .UseShellExecute = False, .RedirectStandardOutput = True, .StandardOutputEncoding = Text.Encoding.UTF8}
        psi.EnvironmentVariables("HOST_ANSWERS") = answers
        psi.EnvironmentVariables("HOST_SCRIPT") = script
        Dim output As New Text.StringBuilder
        Dim ended As New ManualResetEventSlim
        Using p As New Process With {.StartInfo = psi}
            AddHandler p.OutputDataReceived, Sub(sender, e)
                                                 If e.Data Is Nothing Then ended.Set() Else SyncLock output : output.Append(e.Data).Append(vbLf) : End SyncLock
                                             End Sub
            p.Start()
            p.BeginOutputReadLine()
            If Not p.WaitForExit(60000) Then p.Kill() : Throw New TimeoutException(part & " did not end.")
            ' A program that the part started holds the output open; the host's own lines are read by then.
            ended.Wait(2000)
            SyncLock output : Return output.ToString() : End SyncLock
        End Using
    End Function

    ''' <summary>A new program folder with the parts, stand-ins, data files and Host.exe of the test folder.</summary>
    Public Function NewProgramFolder() As String
        Dim folder = NewFolder()
        For Each f In Directory.GetFiles(ProgramFolder)
            Dim name = Path.GetFileName(f)
            If Not name.StartsWith("xunit") AndAlso Not name.StartsWith("Tests.") AndAlso Not name.EndsWith(".pdb") Then File.Copy(f, Path.Combine(folder, name))
        Next
        Return folder
    End Function

    ''' <summary>
    ''' Runs "Tattoo Agent.exe args" by Host.exe in a new program folder (prepared first, if asked),
    ''' hands the output's "DIALOG: " lines, the whole output and the folder to the check, and
    ''' removes the folder.
    ''' </summary>
    Public Sub RunTattooAgent(args As String, answers As String, script As String, check As Action(Of String(), String, String),
                              Optional prepare As Action(Of String) = Nothing)
        Dim folder = NewProgramFolder()
        Try
            prepare?.Invoke(folder)
            Dim output = RunHost(folder, "Tattoo Agent.exe", args, answers, script)
            check(output.Split({vbLf}, StringSplitOptions.RemoveEmptyEntries).Where(Function(l) l.StartsWith("DIALOG: ")).ToArray(), output, folder)
        Finally
            Directory.Delete(folder, True)
        End Try
    End Sub

    ''' <summary>The running processes as /proc shows them: id, parent's id, command line (program and arguments).</summary>
    Public Iterator Function Processes() As IEnumerable(Of (Id As Integer, ParentId As Integer, Args As String()))
        For Each proc In Directory.GetDirectories("/proc").Where(Function(d) Path.GetFileName(d).All(AddressOf Char.IsDigit))
            Dim parentId As Integer, args As String()
            Try
                ' stat: "id (name) state parent-id ..."; cmdline: the arguments, each ended by a NUL.
                Dim stat = File.ReadAllText(Path.Combine(proc, "stat"))
                parentId = CInt(stat.Substring(stat.LastIndexOf(")"c) + 2).Split(" "c)(1))
                args = File.ReadAllText(Path.Combine(proc, "cmdline")).TrimEnd(ChrW(0)).Split(ChrW(0))
            Catch ex As Exception When TypeOf ex Is IOException OrElse TypeOf ex Is UnauthorizedAccessException OrElse TypeOf ex Is ArgumentException
                Continue For
            End Try
            Yield (CInt(Path.GetFileName(proc)), parentId, args)
        Next
    End Function

    ''' <summary>Ends a process by its id, if it still runs.</summary>
    Public Sub EndProcess(id As Integer)
        Try
            Process.GetProcessById(id).Kill()
        Catch ex As ArgumentException
        End Try
    End Sub

    ''' <summary>Ends, by their process ids, the programs that run from the given folder.</summary>
    Public Sub EndStartedFrom(folder As String)
        For Each proc In Processes().Where(Function(p) p.Args.Any(Function(a) a.Contains(folder & "/")))
            EndProcess(proc.Id)
        Next
    End Sub

    ''' <summary>A new empty folder under the system's temp folder.</summary>
    Public Function NewFolder() As String
        Dim folder = Path.Combine(Path.GetTempPath(), "ta-test-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        Return folder
    End Function

End Module
