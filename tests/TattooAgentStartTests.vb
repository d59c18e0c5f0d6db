Imports System.IO
Imports Xunit
Imports Tattoo_Agent
Imports TA = Tattoo_Agent.My.MyProject

''' <summary>
''' Every test runs its body on the shared UI thread through UI.Run, and each first resets the
''' trial, because the trial data lives in the one UserDataFolder of the whole run.
''' </summary>
Public Class TattooAgentStartTests

    <Fact>
    Public Sub Start_ShowsLicenceDialogThenLoadsStudioSettings()
        UI.ResetTrial()
        ' Run returns the Host.Dialogs whose Seen lists the dialog texts recorded while the body
        ' ran; a failing Assert inside the body is rethrown by Run.
        Dim dialogs = UI.Run(Sub(d)
                                 ' The default instance is used, and the asserts on frm_Config's
                                 ' default instance expect that showing the main form has filled
                                 ' it with the studio settings.
                                 Dim frm = TA.Forms.frm_Main
                                 frm.Show()
                                 Assert.Equal("Tattoo Studio Beispiel", TA.Forms.frm_Config.txt_Studio.Text)
                                 Assert.Equal("Leiden Sie unter Wundheilungsstörungen?", frm.lbl_Frage_10.Text)
                                 Assert.Equal("Sind Sie schwanger?", frm.lbl_Frage_13.Text)
                                 Assert.Equal("geheim", TA.Forms.frm_Config.txt_Paßwort.Text)
                                 Assert.Equal({"Anna Nadel", "Ben Farbe", "Carla Linie", "David Schatten", "Eva Punkt"}, frm.cbo_Künstler.Items.Cast(Of String))
                             End Sub)
        ' On a fresh trial, the licence dialog is the only one met while the main form starts.
        Assert.Equal({"Lizenzverwaltung"}, dialogs.Seen)
    End Sub

    <Fact>
    Public Sub TrialStatus_FreshTrialAndExpiredFlag()
        UI.ResetTrial()
        Dim dialogs = UI.Run(Sub(d)
                                 Dim frm As New frm_Check_Register
                                 frm.Show()
                                 Assert.Equal(Date.Today.ToShortDateString(), frm.lblStatus_1.Text)
                                 Assert.Equal("Das Programm ist nicht registriert!", frm.lblStatus_5.Text)
                                 Assert.Equal("Testzeit noch nicht abgelaufen", frm.lblStatus_6.Text)
                                 Assert.Equal("Testversion sperren", frm.cmd_Expired.Text)
                                 ' Opening the check form on a fresh trial records no dialog.
                                 Assert.Empty(d.Seen)

                                 ' The button toggles the expired flag: the first click locks the
                                 ' trial and flips both texts, and the second click unlocks it
                                 ' again.
                                 frm.cmd_Expired.PerformClick()
                                 Assert.Equal("Testzeit abgelaufen", frm.lblStatus_6.Text)
                                 Assert.Equal("Testversion entsperren", frm.cmd_Expired.Text)

                                 frm.cmd_Expired.PerformClick()
                                 Assert.Equal("Testzeit noch nicht abgelaufen", frm.lblStatus_6.Text)
                                 Assert.Equal("Testversion sperren", frm.cmd_Expired.Text)
                             End Sub)
        ' Only one message is recorded, and only after the clicks, so it comes from locking the
        ' trial; unlocking adds none.
        Assert.Equal({"Bitte registrieren Sie Ihre Programm." & vbCr & "Die Testzeit ist abgelaufen."}, dialogs.Seen)
    End Sub

    <Fact>
    Public Sub TrialStatus_After30Days_EndsTheProgram()
        ' Writes the install date, in round-trip format, as 30 days ago, so the program counts the
        ' trial as used up.
        UI.ResetTrial(Date.Today.AddDays(-30))
        UI.RunTattooAgent("/ADMIN", "", "",
                          Sub(dialogs, output, folder)
                              ' Out of process, the message's vbCr shows as a space in the
                              ' "DIALOG: " line, and the expiry message comes before the licence
                              ' dialog.
                              Assert.Equal({"DIALOG: Bitte registrieren Sie Ihre Programm. Die Testzeit ist abgelaufen.", "DIALOG: Lizenzverwaltung"}, dialogs)
                              Assert.Contains("lblStatus_6: Testzeit abgelaufen", output)
                              Assert.Contains("lblStatus_3: 30", output)
                          End Sub)
        ' Resets again so that the past install date does not reach later tests.
        UI.ResetTrial()
    End Sub

End Class
