''' <summary>
''' The splash screen shown while the program starts: its title and version.
''' </summary>
Public Class frm_Start

    Private Sub frm_Start_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lbl_Titel.Text = My.Application.Info.Title & vbCrLf & "Version " & My.Application.Info.Version.ToString
    End Sub

End Class
