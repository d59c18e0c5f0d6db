<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLicense
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLicense))
        Me.lblLicense = New System.Windows.Forms.Label()
        Me.lblReg = New System.Windows.Forms.Label()
        Me.btnReadLicense = New System.Windows.Forms.Button()
        Me.ilLEDs = New System.Windows.Forms.ImageList(Me.components)
        Me.btnDone = New System.Windows.Forms.Button()
        Me.lblActUser = New System.Windows.Forms.Label()
        Me.btnUpdateAct = New System.Windows.Forms.Button()
        Me.imgLEDs_1 = New System.Windows.Forms.PictureBox()
        Me.imgLEDs_2 = New System.Windows.Forms.PictureBox()
        Me.imgLEDs_3 = New System.Windows.Forms.PictureBox()
        Me.imgLEDs_4 = New System.Windows.Forms.PictureBox()
        Me.imgLEDs_5 = New System.Windows.Forms.PictureBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblLICPath = New System.Windows.Forms.Label()
        Me.lblCUAU = New System.Windows.Forms.Label()
        Me.lblRegTxt = New System.Windows.Forms.Label()
        Me.DlgFileOpen = New System.Windows.Forms.OpenFileDialog()
        Me.ttToolTips = New System.Windows.Forms.ToolTip(Me.components)
        Me.imgFlag_0 = New System.Windows.Forms.PictureBox()
        Me.imgFlag_1 = New System.Windows.Forms.PictureBox()
        Me.btnOrder = New System.Windows.Forms.Button()
        Me.Line1 = New System.Windows.Forms.Label()
        Me.lvActive = New System.Windows.Forms.ListView()
        Me.chUser = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.chMachine = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.chLogedOn = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.lblDomain = New System.Windows.Forms.Label()
        Me.TimerCheck = New System.Windows.Forms.Timer(Me.components)
        Me.TimerSend = New System.Windows.Forms.Timer(Me.components)
        Me.lblStatus = New System.Windows.Forms.Label()
        CType(Me.imgLEDs_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgLEDs_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgLEDs_3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgLEDs_4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgLEDs_5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgFlag_0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgFlag_1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblLicense
        '
        Me.lblLicense.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLicense.ForeColor = System.Drawing.Color.Blue
        Me.lblLicense.Location = New System.Drawing.Point(11, 16)
        Me.lblLicense.Name = "lblLicense"
        Me.lblLicense.Size = New System.Drawing.Size(301, 30)
        Me.lblLicense.TabIndex = 0
        Me.lblLicense.Text = "?????"
        '
        'lblReg
        '
        Me.lblReg.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReg.ForeColor = System.Drawing.Color.Red
        Me.lblReg.Location = New System.Drawing.Point(30, 79)
        Me.lblReg.Name = "lblReg"
        Me.lblReg.Size = New System.Drawing.Size(269, 137)
        Me.lblReg.TabIndex = 1
        Me.lblReg.Text = "Testphase abgelaufen..."
        '
        'btnReadLicense
        '
        Me.btnReadLicense.AutoSize = True
        Me.btnReadLicense.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnReadLicense.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnReadLicense.ImageKey = "(Keine)"
        Me.btnReadLicense.Location = New System.Drawing.Point(9, 284)
        Me.btnReadLicense.Name = "btnReadLicense"
        Me.btnReadLicense.Size = New System.Drawing.Size(112, 23)
        Me.btnReadLicense.TabIndex = 3
        Me.btnReadLicense.Tag = "Lizenz-Datei einlesen|Neue Lizenzdatei auswählen...|Read license file|Choose anoth" & _
            "er lic file..."
        Me.btnReadLicense.Text = "Lizenzdatei einlesen"
        Me.btnReadLicense.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnReadLicense.UseVisualStyleBackColor = True
        '
        'ilLEDs
        '
        Me.ilLEDs.ImageStream = CType(resources.GetObject("ilLEDs.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ilLEDs.TransparentColor = System.Drawing.Color.Transparent
        Me.ilLEDs.Images.SetKeyName(0, "Gelb")
        Me.ilLEDs.Images.SetKeyName(1, "Blau")
        Me.ilLEDs.Images.SetKeyName(2, "Grün")
        Me.ilLEDs.Images.SetKeyName(3, "Lila")
        Me.ilLEDs.Images.SetKeyName(4, "Rot")
        Me.ilLEDs.Images.SetKeyName(5, "Grau")
        Me.ilLEDs.Images.SetKeyName(6, "key.ico")
        '
        'btnDone
        '
        Me.btnDone.AutoSize = True
        Me.btnDone.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnDone.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnDone.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDone.Location = New System.Drawing.Point(656, 284)
        Me.btnDone.Name = "btnDone"
        Me.btnDone.Size = New System.Drawing.Size(71, 23)
        Me.btnDone.TabIndex = 4
        Me.btnDone.Tag = "Schließen|Zurück...|Close|Return..."
        Me.btnDone.Text = "Schließen"
        Me.btnDone.UseVisualStyleBackColor = True
        '
        'lblActUser
        '
        Me.lblActUser.AutoSize = True
        Me.lblActUser.Location = New System.Drawing.Point(318, 34)
        Me.lblActUser.Name = "lblActUser"
        Me.lblActUser.Size = New System.Drawing.Size(101, 13)
        Me.lblActUser.TabIndex = 6
        Me.lblActUser.Text = "Aktuelle Anwender:"
        '
        'btnUpdateAct
        '
        Me.btnUpdateAct.AutoSize = True
        Me.btnUpdateAct.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnUpdateAct.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnUpdateAct.ImageKey = "(Keine)"
        Me.btnUpdateAct.Location = New System.Drawing.Point(317, 284)
        Me.btnUpdateAct.Name = "btnUpdateAct"
        Me.btnUpdateAct.Size = New System.Drawing.Size(78, 23)
        Me.btnUpdateAct.TabIndex = 7
        Me.btnUpdateAct.Tag = "Aktualisieren|List aktualisieren...|Update|Update list..."
        Me.btnUpdateAct.Text = "Aktualisieren"
        Me.btnUpdateAct.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnUpdateAct.UseVisualStyleBackColor = True
        '
        'imgLEDs_1
        '
        Me.imgLEDs_1.Image = CType(resources.GetObject("imgLEDs_1.Image"), System.Drawing.Image)
        Me.imgLEDs_1.Location = New System.Drawing.Point(653, 39)
        Me.imgLEDs_1.Name = "imgLEDs_1"
        Me.imgLEDs_1.Size = New System.Drawing.Size(8, 8)
        Me.imgLEDs_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.imgLEDs_1.TabIndex = 8
        Me.imgLEDs_1.TabStop = False
        Me.imgLEDs_1.Tag = "|Alles klar...||General state OK..."
        '
        'imgLEDs_2
        '
        Me.imgLEDs_2.Image = CType(resources.GetObject("imgLEDs_2.Image"), System.Drawing.Image)
        Me.imgLEDs_2.Location = New System.Drawing.Point(667, 39)
        Me.imgLEDs_2.Name = "imgLEDs_2"
        Me.imgLEDs_2.Size = New System.Drawing.Size(8, 8)
        Me.imgLEDs_2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.imgLEDs_2.TabIndex = 9
        Me.imgLEDs_2.TabStop = False
        Me.imgLEDs_2.Tag = "|Netzwerk gestört...||Network instable..."
        '
        'imgLEDs_3
        '
        Me.imgLEDs_3.Image = CType(resources.GetObject("imgLEDs_3.Image"), System.Drawing.Image)
        Me.imgLEDs_3.Location = New System.Drawing.Point(681, 39)
        Me.imgLEDs_3.Name = "imgLEDs_3"
        Me.imgLEDs_3.Size = New System.Drawing.Size(8, 8)
        Me.imgLEDs_3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.imgLEDs_3.TabIndex = 10
        Me.imgLEDs_3.TabStop = False
        Me.imgLEDs_3.Tag = "|Netzwerkverbindung verloren...||Network connection lost..."
        '
        'imgLEDs_4
        '
        Me.imgLEDs_4.Image = CType(resources.GetObject("imgLEDs_4.Image"), System.Drawing.Image)
        Me.imgLEDs_4.Location = New System.Drawing.Point(695, 39)
        Me.imgLEDs_4.Name = "imgLEDs_4"
        Me.imgLEDs_4.Size = New System.Drawing.Size(8, 8)
        Me.imgLEDs_4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.imgLEDs_4.TabIndex = 11
        Me.imgLEDs_4.TabStop = False
        Me.imgLEDs_4.Tag = "|Ungültige Lizenz oder Demo-Version...||Illegal license or evaluation version..."
        '
        'imgLEDs_5
        '
        Me.imgLEDs_5.Image = CType(resources.GetObject("imgLEDs_5.Image"), System.Drawing.Image)
        Me.imgLEDs_5.Location = New System.Drawing.Point(709, 39)
        Me.imgLEDs_5.Name = "imgLEDs_5"
        Me.imgLEDs_5.Size = New System.Drawing.Size(8, 8)
        Me.imgLEDs_5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.imgLEDs_5.TabIndex = 12
        Me.imgLEDs_5.TabStop = False
        Me.imgLEDs_5.Tag = "|WTS/Citrix...||WTS/Citrix..."
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(550, 10)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(167, 26)
        Me.Label4.TabIndex = 13
        Me.Label4.Text = "1=Grün, 2=Gelb, 3=Blau, 4=Rot, 5= Lila"
        Me.Label4.Visible = False
        '
        'lblLICPath
        '
        Me.lblLICPath.AutoSize = True
        Me.lblLICPath.ForeColor = System.Drawing.Color.Gray
        Me.lblLICPath.Location = New System.Drawing.Point(669, 240)
        Me.lblLICPath.Name = "lblLICPath"
        Me.lblLICPath.Size = New System.Drawing.Size(18, 13)
        Me.lblLICPath.TabIndex = 14
        Me.lblLICPath.Text = "LP"
        '
        'lblCUAU
        '
        Me.lblCUAU.AutoSize = True
        Me.lblCUAU.ForeColor = System.Drawing.Color.Gray
        Me.lblCUAU.Location = New System.Drawing.Point(693, 240)
        Me.lblCUAU.Name = "lblCUAU"
        Me.lblCUAU.Size = New System.Drawing.Size(21, 13)
        Me.lblCUAU.TabIndex = 15
        Me.lblCUAU.Text = "CU"
        '
        'lblRegTxt
        '
        Me.lblRegTxt.AutoSize = True
        Me.lblRegTxt.Font = New System.Drawing.Font("Tahoma", CType(9.0!, Single), System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRegTxt.Location = New System.Drawing.Point(27, 47)
        Me.lblRegTxt.Name = "lblRegTxt"
        Me.lblRegTxt.Size = New System.Drawing.Size(98, 14)
        Me.lblRegTxt.TabIndex = 16
        Me.lblRegTxt.Text = "Registriert für:"
        Me.lblRegTxt.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'DlgFileOpen
        '
        Me.DlgFileOpen.Title = "Lizenzdatei einlesen:"
        '
        'ttToolTips
        '
        Me.ttToolTips.StripAmpersands = True
        '
        'imgFlag_0
        '
        Me.imgFlag_0.Image = CType(resources.GetObject("imgFlag_0.Image"), System.Drawing.Image)
        Me.imgFlag_0.Location = New System.Drawing.Point(475, 13)
        Me.imgFlag_0.Name = "imgFlag_0"
        Me.imgFlag_0.Size = New System.Drawing.Size(30, 24)
        Me.imgFlag_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.imgFlag_0.TabIndex = 21
        Me.imgFlag_0.TabStop = False
        Me.ttToolTips.SetToolTip(Me.imgFlag_0, " Auf deutsche Sprache umschalten...")
        '
        'imgFlag_1
        '
        Me.imgFlag_1.Image = CType(resources.GetObject("imgFlag_1.Image"), System.Drawing.Image)
        Me.imgFlag_1.Location = New System.Drawing.Point(511, 13)
        Me.imgFlag_1.Name = "imgFlag_1"
        Me.imgFlag_1.Size = New System.Drawing.Size(30, 24)
        Me.imgFlag_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.imgFlag_1.TabIndex = 22
        Me.imgFlag_1.TabStop = False
        Me.ttToolTips.SetToolTip(Me.imgFlag_1, " Switch to english language...")
        '
        'btnOrder
        '
        Me.btnOrder.AutoSize = True
        Me.btnOrder.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnOrder.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnOrder.ImageKey = "(Keine)"
        Me.btnOrder.Location = New System.Drawing.Point(142, 284)
        Me.btnOrder.Name = "btnOrder"
        Me.btnOrder.Size = New System.Drawing.Size(66, 23)
        Me.btnOrder.TabIndex = 17
        Me.btnOrder.Tag = "Bestellung|Bestellformular anzeigen...|Order|Open order form..."
        Me.btnOrder.Text = "Bestellung"
        Me.btnOrder.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnOrder.UseVisualStyleBackColor = True
        '
        'Line1
        '
        Me.Line1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Line1.Location = New System.Drawing.Point(26, 64)
        Me.Line1.Name = "Line1"
        Me.Line1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Line1.Size = New System.Drawing.Size(260, 3)
        Me.Line1.TabIndex = 18
        Me.Line1.Visible = False
        '
        'lvActive
        '
        Me.lvActive.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.chUser, Me.chMachine, Me.chLogedOn})
        Me.lvActive.FullRowSelect = True
        Me.lvActive.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.lvActive.HideSelection = False
        Me.lvActive.Location = New System.Drawing.Point(317, 50)
        Me.lvActive.MultiSelect = False
        Me.lvActive.Name = "lvActive"
        Me.lvActive.ShowGroups = False
        Me.lvActive.Size = New System.Drawing.Size(410, 190)
        Me.lvActive.TabIndex = 19
        Me.lvActive.UseCompatibleStateImageBehavior = False
        Me.lvActive.View = System.Windows.Forms.View.Details
        '
        'chUser
        '
        Me.chUser.Text = "User"
        Me.chUser.Width = 120
        '
        'chMachine
        '
        Me.chMachine.Text = "Machine"
        Me.chMachine.Width = 120
        '
        'chLogedOn
        '
        Me.chLogedOn.Text = "LogedOn"
        Me.chLogedOn.Width = 130
        '
        'lblDomain
        '
        Me.lblDomain.ForeColor = System.Drawing.Color.Gray
        Me.lblDomain.Location = New System.Drawing.Point(328, 243)
        Me.lblDomain.Name = "lblDomain"
        Me.lblDomain.Size = New System.Drawing.Size(333, 13)
        Me.lblDomain.TabIndex = 20
        Me.lblDomain.Text = "lblDomain"
        Me.lblDomain.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'TimerCheck
        '
        Me.TimerCheck.Interval = 3000
        '
        'TimerSend
        '
        Me.TimerSend.Interval = 5000
        '
        'lblStatus
        '
        Me.lblStatus.ForeColor = System.Drawing.Color.Gray
        Me.lblStatus.Location = New System.Drawing.Point(416, 288)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(221, 19)
        Me.lblStatus.TabIndex = 23
        Me.lblStatus.Text = "lblStatus"
        Me.lblStatus.UseMnemonic = False
        '
        'frmLicense
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnDone
        Me.ClientSize = New System.Drawing.Size(744, 322)
        Me.Controls.Add(Me.lblStatus)
        Me.Controls.Add(Me.imgFlag_1)
        Me.Controls.Add(Me.imgFlag_0)
        Me.Controls.Add(Me.lblDomain)
        Me.Controls.Add(Me.lvActive)
        Me.Controls.Add(Me.Line1)
        Me.Controls.Add(Me.btnOrder)
        Me.Controls.Add(Me.lblRegTxt)
        Me.Controls.Add(Me.lblCUAU)
        Me.Controls.Add(Me.lblLICPath)
        Me.Controls.Add(Me.imgLEDs_5)
        Me.Controls.Add(Me.imgLEDs_4)
        Me.Controls.Add(Me.imgLEDs_3)
        Me.Controls.Add(Me.imgLEDs_2)
        Me.Controls.Add(Me.imgLEDs_1)
        Me.Controls.Add(Me.btnUpdateAct)
        Me.Controls.Add(Me.lblActUser)
        Me.Controls.Add(Me.btnDone)
        Me.Controls.Add(Me.btnReadLicense)
        Me.Controls.Add(Me.lblReg)
        Me.Controls.Add(Me.lblLicense)
        Me.Controls.Add(Me.Label4)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmLicense"
        Me.Padding = New System.Windows.Forms.Padding(5)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Lizenz:"
        CType(Me.imgLEDs_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgLEDs_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgLEDs_3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgLEDs_4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgLEDs_5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgFlag_0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgFlag_1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblLicense As System.Windows.Forms.Label
    Friend WithEvents lblReg As System.Windows.Forms.Label
    Friend WithEvents btnReadLicense As System.Windows.Forms.Button
    Friend WithEvents ilLEDs As System.Windows.Forms.ImageList
    Friend WithEvents btnDone As System.Windows.Forms.Button
    Friend WithEvents lblActUser As System.Windows.Forms.Label
    Friend WithEvents btnUpdateAct As System.Windows.Forms.Button
    Friend WithEvents imgLEDs_1 As System.Windows.Forms.PictureBox
    Friend WithEvents imgLEDs_2 As System.Windows.Forms.PictureBox
    Friend WithEvents imgLEDs_3 As System.Windows.Forms.PictureBox
    Friend WithEvents imgLEDs_4 As System.Windows.Forms.PictureBox
    Friend WithEvents imgLEDs_5 As System.Windows.Forms.PictureBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblLICPath As System.Windows.Forms.Label
    Friend WithEvents lblCUAU As System.Windows.Forms.Label
    Friend WithEvents lblRegTxt As System.Windows.Forms.Label
    Friend WithEvents DlgFileOpen As System.Windows.Forms.OpenFileDialog
    Friend WithEvents ttToolTips As System.Windows.Forms.ToolTip
    Friend WithEvents btnOrder As System.Windows.Forms.Button
    Friend WithEvents Line1 As System.Windows.Forms.Label
    Friend WithEvents lvActive As System.Windows.Forms.ListView
    Friend WithEvents chUser As System.Windows.Forms.ColumnHeader
    Friend WithEvents chMachine As System.Windows.Forms.ColumnHeader
    Friend WithEvents chLogedOn As System.Windows.Forms.ColumnHeader
    Friend WithEvents lblDomain As System.Windows.Forms.Label
    Friend WithEvents imgFlag_0 As System.Windows.Forms.PictureBox
    Friend WithEvents imgFlag_1 As System.Windows.Forms.PictureBox
    Friend WithEvents TimerCheck As System.Windows.Forms.Timer
    Friend WithEvents TimerSend As System.Windows.Forms.Timer
    Friend WithEvents lblStatus As System.Windows.Forms.Label
End Class
