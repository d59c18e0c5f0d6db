''' <summary>
''' Dialog form that stores the chosen button's number in its Tag and then closes; a checked "don't
''' show" box adds 256 to that number.
''' </summary>
Public Class frmMsgBoxEx

    Private Sub frmMsgBoxEx_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        On Error Resume Next

        SetFormOptics(Me, KryptonManager, Nothing, Nothing)
    End Sub

    Private Sub btn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn1.Click, btn2.Click, btn3.Click, btn4.Click
        On Error Resume Next

        ' The number is the last character of the clicked button's name, so btn3 gives 3.
        Dim iResult As Integer = CInt(Val(Strings.Right(CStr(sender.Name), 1)))

        ' Example: btn2 with the box visible and checked gives 258.
        If cbDontShow.Visible And cbDontShow.Checked Then iResult += 256

        Me.Tag = iResult
        Me.Close()
    End Sub

    Private Sub pnlMain_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles pnlMain.DoubleClick
        ' A string "0" is stored here, while button clicks store an Integer.
        Me.Tag = "0"
        Me.Close()
    End Sub

    Private Sub picInfo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picInfo.Click
        On Error Resume Next

        ' Shows the text held in picInfo.Tag in a further message box.
        MsgBoxEx(CStr(picInfo.Tag), Nothing, eIcons.vbInfo, 0, 0, False, txtTitel, "", "Diese Meldung nicht mehr anzeigen")
    End Sub


End Class
