' Stand-in for Visual Basic's run-time function Shell (Microsoft.VisualBasic.Interaction.Shell),
' which under Mono starts "<folder>\Program.exe" with the backslash kept, so that the started
' program takes the folder above for its own. At the global namespace this module binds before
' the imported Microsoft.VisualBasic; it turns the command's backslashes into the platform's
' directory separator (no change on Windows) and hands the command on to the run-time.

Public Module modShell

    Public Function Shell(ByVal PathName As String, Optional ByVal Style As AppWinStyle = AppWinStyle.MinimizedFocus,
                          Optional ByVal Wait As Boolean = False, Optional ByVal Timeout As Integer = -1) As Integer
        Return Interaction.Shell(PathName.Replace("\"c, IO.Path.DirectorySeparatorChar), Style, Wait, Timeout)
    End Function

End Module
