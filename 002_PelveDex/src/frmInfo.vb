''' <summary>
''' The add-in's info dialog: title, version and the licence holder the licence code keeps.
''' </summary>
Public Class frmInfo

    Private Sub frmInfo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        On Error Resume Next

        SetFormOptics(Me, KryptonManager, pnlMain, Nothing)
        GetTitleText()
        Me.Text = " Info · " & txtTitel
        lblTitel.Text = txtTitel
        lblVers.Text = "Version " & txtVers
        With LICInfos
            lblLicense.Text = Trim(.strUserName) & vbNewLine & Trim(.strUserCompany) & vbNewLine & _
                              Trim(.strUserStreet) & vbNewLine & Trim(.strUserCity) & vbNewLine & Trim(.strSerNum)
        End With
    End Sub

End Class
