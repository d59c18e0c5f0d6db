' Stand-in for the Windows program notepad.exe, which PelveDex starts with Shell to show its log
' file: "notepad.exe FILE" opens a plain window, titled with the file's name, that shows the
' file's text. The path may be a Windows path (its backslashes are taken as separators).

Imports System.IO

Public Module Notepad

    Public Sub Main(args As String())
        Dim fileName = args(0).Replace("\"c, Path.DirectorySeparatorChar)
        Dim window As New Form With {.Text = Path.GetFileName(fileName), .Size = New Size(640, 600)}
        window.Controls.Add(New TextBox With {.Multiline = True, .ReadOnly = True, .ScrollBars = ScrollBars.Both, .Dock = DockStyle.Fill,
                                              .Text = File.ReadAllText(fileName)})
        Application.Run(window)
    End Sub

End Module
