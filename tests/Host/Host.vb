Imports System.IO
Imports System.Reflection

''' <summary>
''' Test helper: "Host.exe Part.exe args…" runs the part's own start (its Main) with those
''' arguments in this process, answering its dialogs with OK (or with the answers listed in the
''' environment variable HOST_ANSWERS, e.g. "Yes,No") and printing "DIALOG: text" for each,
''' followed by the texts of its controls.
''' Run under any other name (copied as "Tattoo Agent.exe", say), it only writes its arguments
''' into started.txt beside itself.
''' </summary>
Module Host

    Sub Main(args As String())
        Dim self = Assembly.GetEntryAssembly().Location
        If Not Path.GetFileName(self).Equals("Host.exe", StringComparison.OrdinalIgnoreCase) Then
            File.WriteAllText(Path.Combine(Path.GetDirectoryName(self), "started.txt"), String.Join(" ", args))
            Return
        End If
        Console.OutputEncoding = Text.Encoding.UTF8
        Dim dialogs As New Dialogs
        For Each answer In If(Environment.GetEnvironmentVariable("HOST_ANSWERS"), "").Split({","c}, StringSplitOptions.RemoveEmptyEntries)
            dialogs.Answers.Enqueue(CType([Enum].Parse(GetType(DialogResult), answer), DialogResult))
        Next
        dialogs.OnDialog = Sub(f)
                               Console.WriteLine("DIALOG: " & dialogs.Seen.Last().Replace(vbCr, " ").Replace(vbLf, " "))
                               PrintControls(f)
                               Console.Out.Flush()
                           End Sub
        Dim part = Assembly.LoadFrom(Path.GetFullPath(args(0)))
        part.EntryPoint.Invoke(Nothing, {args.Skip(1).ToArray()})
    End Sub

    ''' <summary>Prints "  name: text" for each control of the dialog that shows a text.</summary>
    Private Sub PrintControls(parent As Control)
        For Each c As Control In parent.Controls
            If c.Text <> "" Then Console.WriteLine("  " & c.Name & ": " & c.Text.Replace(vbCr, " ").Replace(vbLf, " "))
            PrintControls(c)
        Next
    End Sub

End Module
