' Managed replacements for the Windows API functions (kernel32) that a job calls and that are not
' to be had here. The caller's Declare of the function is removed, so its call binds to these.

Imports System.IO

Public Module Kernel32

    ''' <summary>
    ''' Like GetPrivateProfileSection: writes the key=value lines of the INI file's section
    ''' (found case-insensitively) into the caller's buffer, each followed by a NUL and the list by
    ''' another, and returns the number of characters written without the final NUL (nSize - 2
    ''' when the buffer is too small; 0 when the file or section is missing).
    ''' </summary>
    Public Function GetPrivateProfileSection(ByVal lpAppName As String, ByRef lpReturnedString As String,
                                             ByVal nSize As Integer, ByVal lpFileName As String) As Integer
        Dim lines As New List(Of String)
        If File.Exists(lpFileName) Then
            Dim inSection = False
            For Each rawLine In File.ReadAllLines(lpFileName)
                Dim line = rawLine.Trim()
                If line.StartsWith("[") AndAlso line.EndsWith("]") Then
                    inSection = String.Equals(line.Substring(1, line.Length - 2).Trim(), lpAppName, StringComparison.OrdinalIgnoreCase)
                ElseIf inSection AndAlso line <> "" AndAlso Not line.StartsWith(";") Then
                    lines.Add(line)
                End If
            Next
        End If
        Dim section = String.Concat(lines.Select(Function(l) l & vbNullChar))
        Dim written = section.Length
        If nSize < 2 Then
            written = 0
        ElseIf written > nSize - 2 Then
            written = nSize - 2
        End If
        Dim buffer = section.Substring(0, written) & vbNullChar
        lpReturnedString = buffer & If(lpReturnedString IsNot Nothing AndAlso lpReturnedString.Length > buffer.Length,
                                       lpReturnedString.Substring(buffer.Length), "")
        Return written
    End Function

End Module
