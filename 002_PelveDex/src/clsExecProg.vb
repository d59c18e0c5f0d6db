''' <summary>
''' Starts a program, or with no program name the document ProgParas names in the program that
''' opens it, in the window mode WinMode; EPError tells whether the start failed.
''' </summary>
Public Class clsExecProg

    Public ProgName As String = ""
    Public ProgParas As String = ""
    Public WinMode As AppWinStyle = AppWinStyle.NormalFocus
    Public EPError As Boolean

    Public Sub ExecProg()
        Dim psi As ProcessStartInfo
        If ProgName = "" Then
            psi = New ProcessStartInfo(ProgParas) With {.UseShellExecute = True}
        Else
            psi = New ProcessStartInfo(ProgName, ProgParas)
        End If
        Select Case WinMode
            Case AppWinStyle.Hide
                psi.WindowStyle = ProcessWindowStyle.Hidden
            Case AppWinStyle.MaximizedFocus
                psi.WindowStyle = ProcessWindowStyle.Maximized
            Case AppWinStyle.MinimizedFocus, AppWinStyle.MinimizedNoFocus
                psi.WindowStyle = ProcessWindowStyle.Minimized
        End Select
        Try
            Process.Start(psi)
            EPError = False
        Catch ex As Exception
            EPError = True
        End Try
    End Sub

End Class
