<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmInfo
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.pnlMain = New ComponentFactory.Krypton.Toolkit.KryptonPanel
        Me.lblTitel = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblVers = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblLicense = New ComponentFactory.Krypton.Toolkit.KryptonWrapLabel
        Me.btnOK = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.KryptonManager = New ComponentFactory.Krypton.Toolkit.KryptonManager(Me.components)
        CType(Me.pnlMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlMain
        '
        Me.pnlMain.Controls.Add(Me.lblTitel)
        Me.pnlMain.Controls.Add(Me.lblVers)
        Me.pnlMain.Controls.Add(Me.lblLicense)
        Me.pnlMain.Controls.Add(Me.btnOK)
        Me.pnlMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlMain.Location = New System.Drawing.Point(0, 0)
        Me.pnlMain.Name = "pnlMain"
        Me.pnlMain.Size = New System.Drawing.Size(404, 208)
        Me.pnlMain.StateNormal.Color2 = System.Drawing.Color.White
        Me.pnlMain.StateNormal.ColorAngle = -90.0!
        Me.pnlMain.StateNormal.ColorStyle = ComponentFactory.Krypton.Toolkit.PaletteColorStyle.RoundedTopLight
        Me.pnlMain.TabIndex = 0
        '
        'lblTitel
        '
        Me.lblTitel.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lblTitel.Location = New System.Drawing.Point(16, 16)
        Me.lblTitel.Name = "lblTitel"
        Me.lblTitel.TabIndex = 0
        '
        'lblVers
        '
        Me.lblVers.Location = New System.Drawing.Point(16, 44)
        Me.lblVers.Name = "lblVers"
        Me.lblVers.TabIndex = 1
        '
        'lblLicense
        '
        Me.lblLicense.AutoSize = True
        Me.lblLicense.Location = New System.Drawing.Point(16, 72)
        Me.lblLicense.MaximumSize = New System.Drawing.Size(360, 0)
        Me.lblLicense.Name = "lblLicense"
        '
        'btnOK
        '
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOK.Location = New System.Drawing.Point(306, 164)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(80, 30)
        Me.btnOK.TabIndex = 2
        Me.btnOK.Values.Text = "OK"
        '
        'frmInfo
        '
        Me.AcceptButton = Me.btnOK
        Me.ClientSize = New System.Drawing.Size(404, 208)
        Me.Controls.Add(Me.pnlMain)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmInfo"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Info"
        CType(Me.pnlMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlMain.ResumeLayout(False)
        Me.pnlMain.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlMain As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents lblTitel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblVers As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblLicense As ComponentFactory.Krypton.Toolkit.KryptonWrapLabel
    Friend WithEvents btnOK As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonManager As ComponentFactory.Krypton.Toolkit.KryptonManager
End Class
