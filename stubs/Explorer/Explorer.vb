' Stand-in for the Windows program explorer.exe, which PelveDex starts with Shell to show its data
' folder: "explorer.exe FOLDER" opens a plain window, titled with the folder's path, that lists the
' folder's subfolders and files. The path may be a Windows path (its backslashes are taken as
' separators).

Imports System.IO

Public Module Explorer

    Public Sub Main(args As String())
        Dim folder = args(0).Replace("\"c, Path.DirectorySeparatorChar)
        Dim window As New Form With {.Text = folder, .Size = New Size(480, 400)}
        Dim list As New ListBox With {.Dock = DockStyle.Fill}
        list.Items.AddRange(Directory.GetDirectories(folder).Concat(Directory.GetFiles(folder)).Select(Function(p) Path.GetFileName(p)).ToArray())
        window.Controls.Add(list)
        Application.Run(window)
    End Sub

End Module
