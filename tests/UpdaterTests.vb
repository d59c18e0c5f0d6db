Imports Xunit
Imports Updater

Public Class UpdaterTests

    <Fact>
    Public Sub Start_ShowsWindowReadyForUpdate()
        UI.Run(Sub(ui)
                   Dim frm As New frm_Main
                   frm.Show()
                   Assert.Equal("Obviro Updater", frm.Text)
                   Assert.False(frm.prg_Fortschritt.Visible)
                   Assert.False(frm.lbl_Progress.Visible)
                   Assert.True(frm.cmd_Update.Enabled)
                   Assert.Equal(Color.Red, frm.pic_Verbindung.BackColor)
               End Sub)
    End Sub

End Class
