Imports System.Reflection

''' <summary>
''' Test helper: answers every modal dialog (message box, form shown with ShowDialog) that opens on
''' the thread that made it, from a timer of that thread's message loop, and keeps its text.
''' </summary>
Public Class Dialogs

    ''' <summary>The texts of the dialogs that were answered, in order.</summary>
    Public ReadOnly Seen As New List(Of String)
    ''' <summary>How each next dialog is answered; OK when the queue is empty.</summary>
    Public ReadOnly Answers As New Queue(Of DialogResult)
    ''' <summary>Called with a dialog form before it is answered; may fill it in or close it itself.</summary>
    Public OnDialog As Action(Of Form)
    Private WithEvents tmrDialogs As New Timer With {.Interval = 50}

    Public Sub New()
        tmrDialogs.Start()
    End Sub

    Public Sub [Stop]()
        tmrDialogs.Stop()
    End Sub

    Private Sub tmrDialogs_Tick(sender As Object, e As EventArgs) Handles tmrDialogs.Tick
        ' Only the innermost dialog is answered: one that opened another (a message box from its
        ' Load, say) waits until that one is closed.
        Dim f = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(x) x.Modal)
        If f Is Nothing OrElse f.Tag Is Me Then Return
        f.Tag = Me
        Dim textField = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
        Seen.Add(If(textField IsNot Nothing, CStr(textField.GetValue(f)), f.Text))
        If OnDialog IsNot Nothing Then OnDialog(f)
        If f.Visible Then f.DialogResult = If(Answers.Count > 0, Answers.Dequeue(), DialogResult.OK)
    End Sub

End Class
