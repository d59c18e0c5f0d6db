<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmInpBoxEx
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.pnlMain = New ComponentFactory.Krypton.Toolkit.KryptonPanel
        Me.picIcon = New System.Windows.Forms.PictureBox
        Me.picInfo = New System.Windows.Forms.PictureBox
        Me.lblPrompt = New ComponentFactory.Krypton.Toolkit.KryptonWrapLabel
        Me.txtInput = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.cbCheckbox = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.btnOK = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.btnCancel = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.KryptonManager = New ComponentFactory.Krypton.Toolkit.KryptonManager(Me.components)
        Me.ilIcons = New System.Windows.Forms.ImageList(Me.components)
        Me.pnlMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlMain
        '
        Me.pnlMain.Controls.Add(Me.picIcon)
        Me.pnlMain.Controls.Add(Me.picInfo)
        Me.pnlMain.Controls.Add(Me.lblPrompt)
        Me.pnlMain.Controls.Add(Me.txtInput)
        Me.pnlMain.Controls.Add(Me.cbCheckbox)
        Me.pnlMain.Controls.Add(Me.btnOK)
        Me.pnlMain.Controls.Add(Me.btnCancel)
        Me.pnlMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlMain.Name = "pnlMain"
        Me.pnlMain.StateNormal.Color2 = System.Drawing.Color.White
        Me.pnlMain.StateNormal.ColorAngle = -90.0!
        Me.pnlMain.StateNormal.ColorStyle = ComponentFactory.Krypton.Toolkit.PaletteColorStyle.RoundedTopLight
        '
        'picIcon
        '
        Me.picIcon.Location = New System.Drawing.Point(12, 12)
        Me.picIcon.Name = "picIcon"
        Me.picIcon.Size = New System.Drawing.Size(32, 32)
        '
        'picInfo
        '
        Me.picInfo.Location = New System.Drawing.Point(12, 104)
        Me.picInfo.Name = "picInfo"
        Me.picInfo.Size = New System.Drawing.Size(32, 32)
        '
        'lblPrompt
        '
        Me.lblPrompt.AutoSize = True
        Me.lblPrompt.Location = New System.Drawing.Point(66, 16)
        Me.lblPrompt.MaximumSize = New System.Drawing.Size(400, 0)
        Me.lblPrompt.Name = "lblPrompt"
        '
        'txtInput
        '
        Me.txtInput.Location = New System.Drawing.Point(66, 48)
        Me.txtInput.Name = "txtInput"
        Me.txtInput.Size = New System.Drawing.Size(326, 22)
        '
        'cbCheckbox
        '
        Me.cbCheckbox.Location = New System.Drawing.Point(66, 106)
        Me.cbCheckbox.Name = "cbCheckbox"
        Me.cbCheckbox.Size = New System.Drawing.Size(150, 20)
        Me.cbCheckbox.Visible = False
        '
        'btnOK
        '
        Me.btnOK.AutoSize = True
        Me.btnOK.Location = New System.Drawing.Point(248, 104)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(70, 30)
        Me.btnOK.Values.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.AutoSize = True
        Me.btnCancel.Location = New System.Drawing.Point(322, 104)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(70, 30)
        Me.btnCancel.Values.Text = " Abbrechen "
        '
        'frmInpBoxEx
        '
        Me.AcceptButton = Me.btnOK
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(404, 148)
        Me.Controls.Add(Me.pnlMain)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmInpBoxEx"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Eingabe:"
        Me.pnlMain.ResumeLayout(False)
        Me.pnlMain.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlMain As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents picIcon As System.Windows.Forms.PictureBox
    Friend WithEvents picInfo As System.Windows.Forms.PictureBox
    Friend WithEvents lblPrompt As ComponentFactory.Krypton.Toolkit.KryptonWrapLabel
    Friend WithEvents txtInput As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents cbCheckbox As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents btnOK As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnCancel As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonManager As ComponentFactory.Krypton.Toolkit.KryptonManager
    Friend WithEvents ilIcons As System.Windows.Forms.ImageList
End Class
