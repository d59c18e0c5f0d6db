''' <summary>
''' The add-in's info dialog: title, version and the licence holder the licence code keeps.
''' </summary>
Public Class frmInfo
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    Private components As System.ComponentModel.IContainer
    Friend WithEvents pnlMain As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents lblTitel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblVers As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblLicense As ComponentFactory.Krypton.Toolkit.KryptonWrapLabel
    Friend WithEvents btnOK As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonManager As ComponentFactory.Krypton.Toolkit.KryptonManager

    Public Sub New()
        Me.components = New System.ComponentModel.Container
        Me.pnlMain = New ComponentFactory.Krypton.Toolkit.KryptonPanel With {.Dock = DockStyle.Fill, .Name = "pnlMain"}
        Me.lblTitel = New ComponentFactory.Krypton.Toolkit.KryptonLabel With {.Location = New Point(16, 16), .Name = "lblTitel",
                                                                                .Font = New Font("Segoe UI", 12.0!, FontStyle.Bold)}
        Me.lblVers = New ComponentFactory.Krypton.Toolkit.KryptonLabel With {.Location = New Point(16, 44), .Name = "lblVers"}
        Me.lblLicense = New ComponentFactory.Krypton.Toolkit.KryptonWrapLabel With {.Location = New Point(16, 72), .Name = "lblLicense",
                                                                                      .AutoSize = True, .MaximumSize = New Size(360, 0)}
        Me.btnOK = New ComponentFactory.Krypton.Toolkit.KryptonButton With {.Location = New Point(306, 164), .Name = "btnOK",
                                                                               .Size = New Size(80, 30), .DialogResult = DialogResult.OK}
        Me.btnOK.Values.Text = "OK"
        Me.KryptonManager = New ComponentFactory.Krypton.Toolkit.KryptonManager(Me.components)
        Me.pnlMain.StateNormal.Color2 = Color.White
        Me.pnlMain.StateNormal.ColorAngle = -90.0!
        Me.pnlMain.StateNormal.ColorStyle = ComponentFactory.Krypton.Toolkit.PaletteColorStyle.RoundedTopLight
        Me.pnlMain.Controls.AddRange({Me.lblTitel, Me.lblVers, Me.lblLicense, Me.btnOK})
        Me.Controls.Add(Me.pnlMain)
        Me.AcceptButton = Me.btnOK
        Me.ClientSize = New Size(404, 208)
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmInfo"
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.Text = "Info"
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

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
