''' <summary>
''' Shows a license dialog. On load it initializes sevLock, starts it for the product and sets the
''' status label. It then fills the licensee labels either from sevLock user data or from fixed demo
''' text, and shows the application version. The branch compares against the status label's text, so
''' ShowRegStatus must run before it, and its registered string must match the comparison exactly.
''' </summary>
Public Class frm_Lizenz
    Private Sub frm_Lizenz_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim eErrCode As eErrorCode

        Call sevLock_Init("Max Muster", _
                          "Musterplan", _
                          "XXXXXX-XXXXXX-XXXXXX-XXXXXX")

        ' A failed startup does not stop loading; the form still evaluates and shows the
        ' registration status.
        If Not sevLock_StartUp("Tattoo Agent") Then
            eErrCode = sevLock_LastErrorCode()
        End If

        ShowRegStatus()

        If lbl_Status.Text = "Das Programm ist registriert." Then
            lbl_Lizenznummer.Text = sevLock_GetUserData(eUserData.UserKey)
            lbl_Firma.Text = sevLock_GetUserData(eUserData.UserCompany)
            lbl_Ansprechpartner.Text = sevLock_GetUserData(eUserData.UserName)
            lbl_Strasse_Verein.Text = sevLock_GetUserData(eUserData.UserAddress)

            ' Postal code and city are joined with one space into a single label, like the demo
            ' line "12345 Musterstadt".
            lbl_Ort.Text = sevLock_GetUserData(eUserData.UserPostalcode) + " " + sevLock_GetUserData(eUserData.UserCity)

        Else
            lbl_Lizenznummer.Text = "Demoversion Tattoo Agent"
            lbl_Firma.Text = "Beispielstudio"
            lbl_Ansprechpartner.Text = "Erika Beispiel"
            lbl_Strasse_Verein.Text = "Musterstraße 1"
            lbl_Ort.Text = "12345 Musterstadt"
        End If

        Version.Text = ("Tattoo Agent " & String.Format("Version {0}", My.Application.Info.Version.ToString))

    End Sub

    Private Sub cmd_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_OK.Click
        Me.Close()
    End Sub

    Private Sub ShowRegStatus()
        If sevLock_IsRegistered() Then
            lbl_Status.Text = "Das Programm ist registriert."
        Else
            lbl_Status.Text = "Das Programm ist nicht registriert!"
        End If
    End Sub

    Private Sub lilbl_Obviro_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lilbl_Obviro.LinkClicked
        ' Passes the label's own text to the shell, so that text must be something the shell can
        ' launch.
        System.Diagnostics.Process.Start(Me.lilbl_Obviro.Text)
    End Sub

    Private Sub lilbl_Welbevio_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lilbl_Welbevio.LinkClicked
        System.Diagnostics.Process.Start(Me.lilbl_Welbevio.Text)
    End Sub
End Class
