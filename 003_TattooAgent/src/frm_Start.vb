''' <summary>
''' The splash screen shown while the program starts: its title and version.
''' </summary>
Public Class frm_Start
    Inherits Form

    Private ReadOnly lbl_Titel As New Label With {.Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleCenter,
                                                   .Font = New Font("Microsoft Sans Serif", 14.0!, FontStyle.Bold)}

    Public Sub New()
        FormBorderStyle = FormBorderStyle.None
        StartPosition = FormStartPosition.CenterScreen
        ClientSize = New Size(360, 120)
        Controls.Add(lbl_Titel)
    End Sub

    Private Sub frm_Start_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lbl_Titel.Text = My.Application.Info.Title & vbCrLf & "Version " & My.Application.Info.Version.ToString
    End Sub

End Class
