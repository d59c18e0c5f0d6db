Imports System.Reflection

''' <summary>
''' Test helper: answers every modal dialog (message box, form shown with ShowDialog, file
''' dialog) that opens on the thread that made it, from a timer of that thread's message loop,
''' and keeps its text.
''' </summary>
Public Class Dialogs

    ''' <summary>The texts of the dialogs that were answered, in order.</summary>
    Public ReadOnly Seen As New List(Of String)
    ''' <summary>How each next dialog is answered; OK (a file dialog: Cancel) when the queue is empty.</summary>
    Public ReadOnly Answers As New Queue(Of DialogResult)
    ''' <summary>The file names that the next file dialogs are given and confirmed with.</summary>
    Public ReadOnly Files As New Queue(Of String)
    ''' <summary>Called with a dialog form before it is answered; may fill it in or close it itself.</summary>
    Public OnDialog As Action(Of Form)
    ''' <summary>False: dialog forms other than message and file boxes are left to the caller.</summary>
    Public AnswerForms As Boolean = True
    ''' <summary>Dialogs the caller has taken over (it closes them itself).</summary>
    Public ReadOnly TakenOver As New HashSet(Of Form)
    Private WithEvents tmrDialogs As New Timer With {.Interval = 50}
    Private ReadOnly Answered As New HashSet(Of Form)
    ''' <summary>Every dialog form seen, closed ones too.</summary>
    Public ReadOnly Forms As New HashSet(Of Form)
    Private ReadOnly Opened As New Dictionary(Of Form, Date)

    Public Sub New()
        tmrDialogs.Start()
    End Sub

    ''' <summary>Whether the dialog has been seen (and answered where that is this class's part).</summary>
    Public Function HasSeen(f As Form) As Boolean
        Return Answered.Contains(f)
    End Function

    ''' <summary>
    ''' Runs the action from this thread's message loop once the current event is done (a dialog
    ''' that it opens then still gets its events; BeginInvoke is not used, as Mono drops it for a
    ''' form that was hidden and shown again).
    ''' </summary>
    Public Shared Sub Later(action As Action)
        Dim once As New Timer With {.Interval = 10}
        AddHandler once.Tick, Sub()
                                  once.Stop()
                                  once.Dispose()
                                  action()
                              End Sub
        once.Start()
    End Sub

    Public Sub [Stop]()
        tmrDialogs.Stop()
    End Sub

    Private Shared Function Field(owner As Object, type As Type, name As String) As Object
        Return type.GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance)?.GetValue(owner)
    End Function

    ''' <summary>A dialog that was closed may be shown again (a default form instance is only hidden).</summary>
    Private Sub Forget(sender As Object, e As EventArgs)
        Dim f = CType(sender, Form)
        If f.Visible Then Return
        Answered.Remove(f)
        Opened.Remove(f)
        TakenOver.Remove(f)
        RemoveHandler f.VisibleChanged, AddressOf Forget
    End Sub

    Private Sub tmrDialogs_Tick(sender As Object, e As EventArgs) Handles tmrDialogs.Tick
        ' Only the innermost dialog is answered: one that opened another (a message box from its
        ' Load, say) waits until that one is closed.
        Dim f = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(x) x.Modal)
        If f Is Nothing OrElse Answered.Contains(f) OrElse Not f.Visible Then Return
        ' A form whose Load is still running (and pumps messages) is not shown yet.
        If Not CBool(If(Field(f, GetType(Form), "shown_raised"), True)) Then Return
        ' Mono's file dialog lists its folder on a thread of its own: it is answered a second later.
        Dim fileDialog = TryCast(Field(f, f.GetType(), "owner"), FileDialog)
        If Not Opened.ContainsKey(f) Then Opened(f) = Date.Now
        If fileDialog IsNot Nothing AndAlso Date.Now < Opened(f).AddSeconds(1) Then Return
        Answered.Add(f)
        Forms.Add(f)
        AddHandler f.VisibleChanged, AddressOf Forget
        Dim text = Field(f, f.GetType(), "msgbox_text")
        Seen.Add(If(text IsNot Nothing, CStr(text), f.Text))
        If OnDialog IsNot Nothing Then OnDialog(f)
        If fileDialog IsNot Nothing AndAlso Files.Count > 0 Then
            CType(Field(fileDialog, GetType(FileDialog), "fileNameComboBox"), ComboBox).Text = Files.Dequeue()
            CType(Field(fileDialog, GetType(FileDialog), "openSaveButton"), Button).PerformClick()
        ElseIf f.Visible AndAlso Not TakenOver.Contains(f) AndAlso (AnswerForms OrElse text IsNot Nothing OrElse fileDialog IsNot Nothing) Then
            f.DialogResult = If(Answers.Count > 0, Answers.Dequeue(), If(fileDialog Is Nothing, DialogResult.OK, DialogResult.Cancel))
        End If
    End Sub

End Class
