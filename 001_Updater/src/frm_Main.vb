Imports System.Net

Public Class frm_Main
    Dim DBC
    ''' <summary>
    ''' Declared WithEvents so that the progress and completion handlers below attach to each new
    ''' WebClient that fn_Update or fn_Auto_Update assigns.
    ''' </summary>
    Private WithEvents httpClient As WebClient
    Dim Msg As String
    ''' <summary>
    ''' The zip is downloaded to this one fixed path in the application folder, and fn_Entpacken
    ''' later reads and unpacks it from the same path.
    ''' </summary>
    Dim str_Pfad As String = My.Application.Info.DirectoryPath & "\TA10.zip"
    ''' <summary>
    ''' Set only by the /TA10 argument. In the completion handler it decides between a restart
    ''' through tmr_Start and a plain success message.
    ''' </summary>
    Dim bl_AUTO_Mode As Boolean


    Private Sub frm_Main_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim argument As String

        For Each argument In My.Application.CommandLineArgs

            ' Any argument that begins with /TA10 switches to automatic mode, for example "/TA10x"
            ' as well. The download is not started here. It starts on the first tmr_Pause tick,
            ' which comes once Load has returned.
            If argument.StartsWith("/TA10") = True Then

                argument = argument.Remove(0, 5)
                tmr_Pause.Enabled = True
                bl_AUTO_Mode = True

            End If

        Next argument

        prg_Fortschritt.Visible = False
        lbl_Progress.Visible = False
        cmd_Update.Enabled = True

    End Sub
    Private Sub cmd_Update_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_Update.Click

        If My.Computer.Network.IsAvailable Then

            Try
                My.Computer.Network.Ping("www.obviro.example")
            Catch
            End Try

            pic_Verbindung.BackColor = Color.Lime
            fn_Update()


        Else

            Msg = "Die Verbindung zum Internet konnte nicht hergestellt werden." & ControlChars.Cr & _
                  "Das Programm-Update wurde nicht durchgeführt. "

            MsgBox(Msg, MsgBoxStyle.Exclamation, "Achtung")



        End If

    End Sub
    Private Sub fn_Auto_Update()

        lbl_Progress.Text = "0 KB"
        prg_Fortschritt.Value = 0
        prg_Fortschritt.Maximum = 100
        ' Or adds TLS 1.2 to the protocols already enabled and leaves the others switched on.
        ServicePointManager.SecurityProtocol = ServicePointManager.SecurityProtocol Or SecurityProtocolType.Tls12
        httpClient = New WebClient


        Dim strURL As String = My.Settings.Update_URL

        Dim excp As Exception

        ' Disabled so that no second download can start while one is running. The completion
        ' handler enables it again.
        cmd_Update.Enabled = False
        Dim strSave As String = str_Pfad

        Try

            ' DownloadFileAsync returns at once. The result, success or failure, arrives in
            ' httpClient_DownloadFileCompleted. The Catch only sees errors raised while the
            ' download is being started, such as an invalid URL in New Uri.
            httpClient.DownloadFileAsync(New Uri(strURL), strSave)

            lbl_Progress.Visible = True
            prg_Fortschritt.Visible = True

        Catch excp
            MsgBox("Fehler!" & ControlChars.NewLine & excp.Message, MsgBoxStyle.Exclamation)
            pic_Verbindung.BackColor = Color.Red
        End Try


    End Sub
    Private Sub fn_Update()

        lbl_Progress.Text = "0 KB"
        prg_Fortschritt.Value = 0
        prg_Fortschritt.Maximum = 100
        ServicePointManager.SecurityProtocol = ServicePointManager.SecurityProtocol Or SecurityProtocolType.Tls12
        httpClient = New WebClient


        Dim strURL As String = My.Settings.Update_URL

        Dim excp As Exception

        ' Same steps as in fn_Auto_Update. This path is started by the button instead of the
        ' timer.
        cmd_Update.Enabled = False
        Dim strSave As String = str_Pfad

        Try

            httpClient.DownloadFileAsync(New Uri(strURL), strSave)

            lbl_Progress.Visible = True
            prg_Fortschritt.Visible = True

        Catch excp
            MsgBox("Fehler!" & ControlChars.NewLine & excp.Message, MsgBoxStyle.Exclamation)
            pic_Verbindung.BackColor = Color.Red
        End Try

    End Sub
    Private Sub httpClient_DownloadProgressChanged(ByVal sender As Object, ByVal e As DownloadProgressChangedEventArgs) _
    Handles httpClient.DownloadProgressChanged

        With prg_Fortschritt
            ' ProgressPercentage runs from 0 to 100, matching the Maximum set before the download.
            .Value = e.ProgressPercentage

            ' CLng rounds the quotient, so 1,536,000 bytes gives 1500 KB. When the total size is
            ' unknown, TotalBytesToReceive is -1. That rounds to 0, and the next lines raise it to
            ' 1.
            Dim downloadTotalSize As Long = CLng(e.TotalBytesToReceive / 1024)
            Dim downloadSize As Long = CLng(e.BytesReceived / 1024)
            If downloadTotalSize < 1 Then downloadTotalSize = 1
            If downloadSize < 1 Then downloadSize = 1
            lbl_Progress.Text = downloadSize.ToString & " KB von " & downloadTotalSize.ToString & _
                                " KB"
        End With

    End Sub
    Private Sub httpClient_DownloadFileCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs) _
    Handles httpClient.DownloadFileCompleted

        ' A failed download is reported, and whatever lies at the path is not unpacked.
        If e.Error IsNot Nothing Then
            MsgBox("Fehler!" & ControlChars.NewLine & e.Error.Message, MsgBoxStyle.Exclamation)
        Else
            ' Unpacking happens before the restart timer is enabled, so the restarted program
            ' starts from the extracted files.
            fn_Entpacken()

            If bl_AUTO_Mode = True Then
                tmr_Start.Enabled = True
            Else
                MsgBox("Das Programm-Update wurde erfolgreich abgeschlossen.", MsgBoxStyle.Information, "Programm-Update")
            End If
        End If

        prg_Fortschritt.Visible = False
        lbl_Progress.Visible = False
        cmd_Update.Enabled = True

        ' The indicator goes back to red after every completion, whether it succeeded or failed.
        pic_Verbindung.BackColor = Color.Red

    End Sub
    Private Sub fn_Entpacken()

        If System.IO.File.Exists(str_Pfad) Then

            Dim DieZip As New ICSharpCode.SharpZipLib.Zip.FastZip

            ' An empty file filter extracts all entries into the application folder, the same
            ' folder that holds the running program.
            DieZip.ExtractZip(str_Pfad, My.Application.Info.DirectoryPath, "")

        Else

            Msg = "Die Update-Datei konnte nicht gefunden werden." & ControlChars.Cr & _
                  "Bitte wiederholen Sie diesen Vorgang."
            MsgBox(Msg, MsgBoxStyle.Exclamation, "Programm-Update")

        End If

    End Sub
    Private Sub cmd_Zip_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_Zip.Click

        If System.IO.File.Exists(My.Application.Info.DirectoryPath & "\Test.txt") Then

            Dim DieZip As New ICSharpCode.SharpZipLib.Zip.FastZip

            ' "Backup.zip" is a relative path, so it is resolved against the process's current
            ' directory, not the application folder. The source folder is searched recursively
            ' using "Test.txt" as the file filter.
            DieZip.CreateZip("Backup.zip", My.Application.Info.DirectoryPath, True, "Test.txt", "")
            MsgBox("Die Datei wurde erfolgreich komprimiert", MsgBoxStyle.Information, "Datei-Komprimierung")

        Else

            MsgBox("Die Datei wurde nicht komprimiert. Die Datei konnte nicht gefunden werden.", _
            MsgBoxStyle.Exclamation, "Datei-Komprimierung")

        End If

    End Sub
    Private Sub tmr_Pause_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmr_Pause.Tick

        ' Disabling the timer first makes it fire only once, so a single automatic download is
        ' started.
        tmr_Pause.Enabled = False

        fn_Auto_Update()

    End Sub
    Private Sub tmr_Start_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmr_Start.Tick

        ' Disabled first so the message and the restart happen only once.
        tmr_Start.Enabled = False

        Msg = "Das Programm-Update wurde erfolgreich durchgeführt." & ControlChars.Cr & _
              "Die aktualisierte Anwendung wird nun neu gestartet."

        MsgBox(Msg, MsgBoxStyle.Information, "Programm Update")

        ' The program is started again only if the executable exists. In either case the updater
        ' then ends at once through End. Because Shell is called with Wait False, it does not wait
        ' for the started program.
        If System.IO.File.Exists(My.Application.Info.DirectoryPath & "\Tattoo Agent.exe") Then
            DBC = Shell(My.Application.Info.DirectoryPath & "\Tattoo Agent.exe /ADMIN", AppWinStyle.MinimizedFocus, False, -1)
        End If

        End

    End Sub
End Class
