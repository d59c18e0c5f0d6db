Imports System.Reflection
Imports System.Threading

<Assembly: Xunit.CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs a test's body on a thread of its own, as the program's UI thread, so that each test
''' gets fresh default form instances, and answers the modal dialogs the code opens there.
''' </summary>
Friend Class UI

    ''' <summary>The texts of the dialogs that were answered, in order.</summary>
    Public ReadOnly Seen As New List(Of String)
    ''' <summary>How each next dialog is answered; OK when the queue is empty.</summary>
    Public ReadOnly Answers As New Queue(Of DialogResult)
    Private WithEvents tmrDialogs As Windows.Forms.Timer

    Public Shared Function Run(body As Action(Of UI)) As UI
        Dim ui As New UI
        Dim failure As Exception = Nothing
        Dim t As New Thread(Sub()
                                Try
                                    ui.tmrDialogs = New Windows.Forms.Timer With {.Interval = 50}
                                    ui.tmrDialogs.Start()
                                    body(ui)
                                Catch ex As Exception
                                    failure = ex
                                Finally
                                    ui.tmrDialogs.Stop()
                                    For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                        f.Dispose()
                                    Next
                                End Try
                            End Sub)
        t.SetApartmentState(ApartmentState.STA)
        t.Start()
        If Not t.Join(TimeSpan.FromSeconds(60)) Then Throw New TimeoutException("The UI thread did not end.")
        If failure IsNot Nothing Then Throw New Exception(failure.Message, failure)
        Return ui
    End Function

    ''' <summary>Lets the thread's message loop run until the condition holds (or times out).</summary>
    Public Shared Sub WaitFor(condition As Func(Of Boolean), Optional seconds As Integer = 15)
        Dim until = Date.Now.AddSeconds(seconds)
        Do Until condition() OrElse Date.Now > until
            Application.DoEvents()
            Thread.Sleep(10)
        Loop
    End Sub

    Private Sub tmrDialogs_Tick(sender As Object, e As EventArgs) Handles tmrDialogs.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If Not f.Modal OrElse f.Tag Is Me Then Continue For
            f.Tag = Me
            Dim textField = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
            Seen.Add(If(textField IsNot Nothing, CStr(textField.GetValue(f)), f.Text))
            f.DialogResult = If(Answers.Count > 0, Answers.Dequeue(), DialogResult.OK)
        Next
    End Sub

End Class
