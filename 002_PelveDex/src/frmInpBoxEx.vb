''' <summary>
''' The input box beside frmMsgBoxEx (see InpBoxEx). Its Tag holds the result: "" when cancelled,
''' else the typed text followed by "|" and "1" when the check box is ticked ("0" when not).
''' </summary>
Public Class frmInpBoxEx

    Public Sub New()
        InitializeComponent()
        ' Blank placeholders under the icon names InpBoxEx asks for.
        For Each strKey In {"Info", "Question", "Exclamation", "Critical"}
            ilIcons.Images.Add(strKey, New Bitmap(32, 32))
        Next
        Me.Tag = ""
    End Sub

    Private Sub frmInpBoxEx_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        On Error Resume Next

        SetFormOptics(Me, KryptonManager, Nothing, Nothing)
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Tag = txtInput.Text & "|" & IIf(cbCheckbox.Visible And cbCheckbox.Checked, "1", "0")
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Tag = ""
        Me.Close()
    End Sub

    Private Sub picInfo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picInfo.Click
        On Error Resume Next

        MsgBoxEx(CStr(picInfo.Tag), Nothing, eIcons.vbInfo, 0, 0, False, txtTitel, "", "Diese Meldung nicht mehr anzeigen")
    End Sub

End Class
