Imports System.IO
Imports System.Reflection

''' <summary>
''' Test helper: "Host.exe Part.exe args…" runs the part's own start (its Main) with those
''' arguments in this process, answering its message boxes with OK (or with the answers listed in
''' the environment variable HOST_ANSWERS, e.g. "Yes,No") and printing "DIALOG: text" for each,
''' followed by the texts of its controls. Without HOST_SCRIPT its dialog forms are answered with
''' OK too; with it ("cmd_Ende;txt_Name=Text;cmd_OK;!close"), the steps click or fill in the named
''' controls of the frontmost window (or close it), one after the other, each once that control is
''' there.
''' Run under any other name (copied as "Tattoo Agent.exe", say), it only writes its arguments
''' into started.txt beside itself.
''' </summary>
Module Host

    Private ReadOnly Steps As New Queue(Of String)
    Private Answerer As Dialogs

    Sub Main(args As String())
        Dim self = Assembly.GetEntryAssembly().Location
        If Not Path.GetFileName(self).Equals("Host.exe", StringComparison.OrdinalIgnoreCase) Then
            File.WriteAllText(Path.Combine(Path.GetDirectoryName(self), "started.txt"), String.Join(" ", args))
            Return
        End If
        Console.OutputEncoding = New Text.UTF8Encoding(False)
        ' The part runs in an application domain of its own, as its own entry assembly with its own
        ' configuration file, so that it sees itself (My.Application.Info) as when started alone.
        Dim part = Path.GetFullPath(args(0))
        Dim domain = AppDomain.CreateDomain(Path.GetFileNameWithoutExtension(part), Nothing,
                                            New AppDomainSetup With {.ApplicationBase = Path.GetDirectoryName(part), .ConfigurationFile = part & ".config"})
        domain.DoCallBack(AddressOf StartDialogs)
        domain.ExecuteAssembly(part, args.Skip(1).ToArray())
    End Sub

    ''' <summary>Answers the part's dialogs and runs the script, on the thread that runs the part.</summary>
    Private Sub StartDialogs()
        Answerer = New Dialogs
        For Each answer In If(Environment.GetEnvironmentVariable("HOST_ANSWERS"), "").Split({","c}, StringSplitOptions.RemoveEmptyEntries)
            Answerer.Answers.Enqueue(CType([Enum].Parse(GetType(DialogResult), answer), DialogResult))
        Next
        For Each [step] In If(Environment.GetEnvironmentVariable("HOST_SCRIPT"), "").Split({";"c}, StringSplitOptions.RemoveEmptyEntries)
            Steps.Enqueue([step])
        Next
        Answerer.AnswerForms = Steps.Count = 0
        Answerer.OnDialog = Sub(f)
                               Console.WriteLine("DIALOG: " & Answerer.Seen.Last().Replace(vbCr, " ").Replace(vbLf, " "))
                               PrintControls(f)
                               Console.Out.Flush()
                           End Sub
        Dim script As New Timer With {.Interval = 100}
        AddHandler script.Tick, AddressOf NextStep
        script.Start()
    End Sub

    ''' <summary>Prints "  name: text" for each control of the dialog that shows a text.</summary>
    Private Sub PrintControls(parent As Control)
        For Each c As Control In parent.Controls
            If c.Text <> "" Then Console.WriteLine("  " & c.Name & ": " & c.Text.Replace(vbCr, " ").Replace(vbLf, " "))
            PrintControls(c)
        Next
    End Sub

    ''' <summary>Carries out the next step on the frontmost window once its control is there.</summary>
    Private Sub NextStep(sender As Object, e As EventArgs)
        If Steps.Count = 0 Then Return
        Dim top = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(f) f.Visible)
        If top Is Nothing OrElse top.Modal AndAlso Not Answerer.HasSeen(top) Then Return
        Dim parts = Steps.Peek().Split({"="c}, 2)
        If parts(0) = "!close" Then
            Steps.Dequeue()
            Dialogs.Later(AddressOf top.Close)
            Return
        End If
        Dim target = top.Controls.Find(parts(0), True).FirstOrDefault()
        If target Is Nothing OrElse Not target.Enabled Then Return
        Steps.Dequeue()
        Console.WriteLine("STEP: " & top.Name & ": " & String.Join("=", parts))
        Console.Out.Flush()
        ' Done after this tick, so that a dialog the step opens does not stop the script's timer.
        Dialogs.Later(Sub()
                          If parts.Length = 2 Then
                              target.Text = parts(1)
                          Else
                              CType(target, IButtonControl).PerformClick()
                          End If
                      End Sub)
    End Sub

End Module
