Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Threading

''' <summary>
''' Test helper: a small SMTP server on 127.0.0.1 that accepts one mail (any login) and keeps its
''' envelope and its data.
''' </summary>
Friend Class SmtpServer
    Implements IDisposable

    ''' <summary>
    ''' Port 0 lets the system pick a free loopback port; Port reads it back from LocalEndpoint,
    ''' which gives the real number only once Start has run in the constructor.
    ''' </summary>
    Private ReadOnly listener As New TcpListener(IPAddress.Loopback, 0)
    Private ReadOnly worker As Thread
    ''' <summary>
    ''' Written by the worker thread: Recipients gets each RCPT address in the order sent, while
    ''' Sender and Data keep only the last MAIL and DATA.
    ''' </summary>
    Public ReadOnly Recipients As New List(Of String)
    Public Sender As String
    Public Data As String

    Public ReadOnly Property Port As Integer
        Get
            Return CType(listener.LocalEndpoint, IPEndPoint).Port
        End Get
    End Property

    Public Sub New()
        ' Starting before the thread makes Port valid as soon as New returns, and a client that
        ' connects early waits in the backlog.
        listener.Start()
        worker = New Thread(AddressOf Serve) With {.IsBackground = True}
        worker.Start()
    End Sub

    ''' <summary>
    ''' AcceptTcpClient runs once, so a single connection is served; the loop ends on QUIT or when
    ''' the client closes the stream.
    ''' </summary>
    Private Sub Serve()
        ' Socket and stream errors, including those from Dispose stopping the listener during a
        ' pending accept, end the thread quietly.
        Try
            Using client = listener.AcceptTcpClient(), stream = client.GetStream(),
                  reader As New StreamReader(stream), writer As New StreamWriter(stream) With {.NewLine = vbCrLf, .AutoFlush = True}
                writer.WriteLine("220 localhost SMTP")
                Do
                    Dim line = reader.ReadLine()
                    If line Is Nothing Then Exit Do
                    ' The verb is the text before the first space, upper-cased: "mail FROM:<a@b>"
                    ' gives "MAIL".
                    Dim verb = line.Split(" "c)(0).ToUpperInvariant()
                    Select Case verb
                        Case "EHLO", "HELO"
                            writer.WriteLine("250-localhost")
                            writer.WriteLine("250 AUTH LOGIN PLAIN")
                        Case "AUTH"
                            ' AUTH LOGIN sends two 334 prompts and reads and ignores one line
                            ' after each; any AUTH then gets 235, so every login passes.
                            If line.ToUpperInvariant().StartsWith("AUTH LOGIN") Then
                                writer.WriteLine("334 VXNlcm5hbWU6") : reader.ReadLine()
                                writer.WriteLine("334 UGFzc3dvcmQ6") : reader.ReadLine()
                            End If
                            writer.WriteLine("235 OK")
                        Case "MAIL"
                            ' Everything after the first colon, trimmed: "MAIL FROM:<a@b>" keeps
                            ' "<a@b>" with its brackets.
                            Sender = line.Substring(line.IndexOf(":"c) + 1).Trim()
                            writer.WriteLine("250 OK")
                        Case "RCPT"
                            Recipients.Add(line.Substring(line.IndexOf(":"c) + 1).Trim())
                            writer.WriteLine("250 OK")
                        Case "DATA"
                            writer.WriteLine("354 Go ahead")
                            Dim text As New Text.StringBuilder
                            Do
                                Dim dataLine = reader.ReadLine()
                                ' A line holding just "." ends the data and is not stored; every
                                ' other line is kept with a line break.
                                If dataLine Is Nothing OrElse dataLine = "." Then Exit Do
                                text.AppendLine(dataLine)
                            Loop
                            Data = text.ToString()
                            writer.WriteLine("250 OK")
                        Case "QUIT"
                            writer.WriteLine("221 Bye")
                            Exit Do
                        Case Else
                            writer.WriteLine("250 OK")
                    End Select
                Loop
            End Using
        Catch ex As Exception When TypeOf ex Is IOException OrElse TypeOf ex Is SocketException OrElse TypeOf ex Is ObjectDisposedException
        End Try
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        listener.Stop()
        ' Join waits at most 5000 ms, so Dispose returns even if the client never sends QUIT.
        worker.Join(5000)
    End Sub

End Class
