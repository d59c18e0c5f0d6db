''' <summary>
''' Help window whose link labels open the default mail client or browser with their own displayed
''' text, and whose OK button closes it.
''' </summary>
Public Class frm_Hilfe

    Private Sub frm_Hilfe_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub lilbl_Mail_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lilbl_Mail.LinkClicked
        ' The label text becomes the mailto recipient, with a preset subject and an empty body.
        System.Diagnostics.Process.Start("mailto:" + lilbl_Mail.Text + "?subject=Anfrage Tattoo Agent 1.0&body=")
    End Sub

    Private Sub lilbl_Homepage_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lilbl_Homepage.LinkClicked
        ' The displayed text is opened as is, so it must be a full URL the shell can launch.
        System.Diagnostics.Process.Start(lilbl_Homepage.Text)
    End Sub

    Private Sub cmd_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_OK.Click
        Me.Close()
    End Sub
End Class
