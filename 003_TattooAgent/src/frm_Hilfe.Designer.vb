<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Hilfe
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Hilfe))
        Me.lbl_Firma = New System.Windows.Forms.Label()
        Me.lbl_Name = New System.Windows.Forms.Label()
        Me.lbl_Strasse = New System.Windows.Forms.Label()
        Me.lbl_Ort = New System.Windows.Forms.Label()
        Me.lbl_Telefon = New System.Windows.Forms.Label()
        Me.lbl_Mail = New System.Windows.Forms.Label()
        Me.lilbl_Mail = New System.Windows.Forms.LinkLabel()
        Me.lbl_Homepage = New System.Windows.Forms.Label()
        Me.lilbl_Homepage = New System.Windows.Forms.LinkLabel()
        Me.cmd_OK = New System.Windows.Forms.Button()
        Me.pic_Logo = New System.Windows.Forms.PictureBox()
        CType(Me.pic_Logo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lbl_Firma
        '
        Me.lbl_Firma.AutoSize = True
        Me.lbl_Firma.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lbl_Firma.Location = New System.Drawing.Point(16, 16)
        Me.lbl_Firma.Name = "lbl_Firma"
        Me.lbl_Firma.Size = New System.Drawing.Size(90, 13)
        Me.lbl_Firma.TabIndex = 0
        Me.lbl_Firma.Text = "Musterfirma"
        '
        'lbl_Name
        '
        Me.lbl_Name.AutoSize = True
        Me.lbl_Name.Location = New System.Drawing.Point(16, 40)
        Me.lbl_Name.Name = "lbl_Name"
        Me.lbl_Name.Size = New System.Drawing.Size(64, 13)
        Me.lbl_Name.TabIndex = 1
        Me.lbl_Name.Text = "Max Mustermann"
        '
        'lbl_Strasse
        '
        Me.lbl_Strasse.AutoSize = True
        Me.lbl_Strasse.Location = New System.Drawing.Point(16, 64)
        Me.lbl_Strasse.Name = "lbl_Strasse"
        Me.lbl_Strasse.Size = New System.Drawing.Size(73, 13)
        Me.lbl_Strasse.TabIndex = 2
        Me.lbl_Strasse.Text = "Musterstr. 1"
        '
        'lbl_Ort
        '
        Me.lbl_Ort.AutoSize = True
        Me.lbl_Ort.Location = New System.Drawing.Point(16, 88)
        Me.lbl_Ort.Name = "lbl_Ort"
        Me.lbl_Ort.Size = New System.Drawing.Size(95, 13)
        Me.lbl_Ort.TabIndex = 3
        Me.lbl_Ort.Text = "D - 12345 Musterstadt"
        '
        'lbl_Telefon
        '
        Me.lbl_Telefon.AutoSize = True
        Me.lbl_Telefon.Location = New System.Drawing.Point(16, 112)
        Me.lbl_Telefon.Name = "lbl_Telefon"
        Me.lbl_Telefon.Size = New System.Drawing.Size(144, 13)
        Me.lbl_Telefon.TabIndex = 4
        Me.lbl_Telefon.Text = "Telefon: +49 1234 / 567 890"
        '
        'lbl_Mail
        '
        Me.lbl_Mail.AutoSize = True
        Me.lbl_Mail.Location = New System.Drawing.Point(16, 136)
        Me.lbl_Mail.Name = "lbl_Mail"
        Me.lbl_Mail.Size = New System.Drawing.Size(39, 13)
        Me.lbl_Mail.TabIndex = 5
        Me.lbl_Mail.Text = "E-Mail:"
        '
        'lilbl_Mail
        '
        Me.lilbl_Mail.AutoSize = True
        Me.lilbl_Mail.Location = New System.Drawing.Point(72, 136)
        Me.lilbl_Mail.Name = "lilbl_Mail"
        Me.lilbl_Mail.Size = New System.Drawing.Size(127, 13)
        Me.lilbl_Mail.TabIndex = 6
        Me.lilbl_Mail.TabStop = True
        Me.lilbl_Mail.Text = "info@musterfirma.example"
        '
        'lbl_Homepage
        '
        Me.lbl_Homepage.AutoSize = True
        Me.lbl_Homepage.Location = New System.Drawing.Point(16, 160)
        Me.lbl_Homepage.Name = "lbl_Homepage"
        Me.lbl_Homepage.Size = New System.Drawing.Size(56, 13)
        Me.lbl_Homepage.TabIndex = 7
        Me.lbl_Homepage.Text = "Hompage:"
        '
        'lilbl_Homepage
        '
        Me.lilbl_Homepage.AutoSize = True
        Me.lilbl_Homepage.Location = New System.Drawing.Point(72, 160)
        Me.lilbl_Homepage.Name = "lilbl_Homepage"
        Me.lilbl_Homepage.Size = New System.Drawing.Size(126, 13)
        Me.lilbl_Homepage.TabIndex = 8
        Me.lilbl_Homepage.TabStop = True
        Me.lilbl_Homepage.Text = "www.musterfirma.example"
        '
        'cmd_OK
        '
        Me.cmd_OK.Location = New System.Drawing.Point(176, 192)
        Me.cmd_OK.Name = "cmd_OK"
        Me.cmd_OK.Size = New System.Drawing.Size(75, 23)
        Me.cmd_OK.TabIndex = 9
        Me.cmd_OK.Text = "OK"
        Me.cmd_OK.UseVisualStyleBackColor = True
        '
        'pic_Logo
        '
        Me.pic_Logo.BackColor = System.Drawing.Color.White
        Me.pic_Logo.BackgroundImage = CType(resources.GetObject("pic_Logo.BackgroundImage"), System.Drawing.Image)
        Me.pic_Logo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.pic_Logo.Image = CType(resources.GetObject("pic_Logo.Image"), System.Drawing.Image)
        Me.pic_Logo.Location = New System.Drawing.Point(168, 16)
        Me.pic_Logo.Name = "pic_Logo"
        Me.pic_Logo.Size = New System.Drawing.Size(84, 59)
        Me.pic_Logo.TabIndex = 10
        Me.pic_Logo.TabStop = False
        '
        'frm_Hilfe
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Silver
        Me.ClientSize = New System.Drawing.Size(272, 233)
        Me.Controls.Add(Me.pic_Logo)
        Me.Controls.Add(Me.cmd_OK)
        Me.Controls.Add(Me.lilbl_Homepage)
        Me.Controls.Add(Me.lbl_Homepage)
        Me.Controls.Add(Me.lilbl_Mail)
        Me.Controls.Add(Me.lbl_Mail)
        Me.Controls.Add(Me.lbl_Telefon)
        Me.Controls.Add(Me.lbl_Ort)
        Me.Controls.Add(Me.lbl_Strasse)
        Me.Controls.Add(Me.lbl_Name)
        Me.Controls.Add(Me.lbl_Firma)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_Hilfe"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Hilfe / Support"
        CType(Me.pic_Logo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lbl_Firma As System.Windows.Forms.Label
    Friend WithEvents lbl_Name As System.Windows.Forms.Label
    Friend WithEvents lbl_Strasse As System.Windows.Forms.Label
    Friend WithEvents lbl_Ort As System.Windows.Forms.Label
    Friend WithEvents lbl_Telefon As System.Windows.Forms.Label
    Friend WithEvents lbl_Mail As System.Windows.Forms.Label
    Friend WithEvents lilbl_Mail As System.Windows.Forms.LinkLabel
    Friend WithEvents lbl_Homepage As System.Windows.Forms.Label
    Friend WithEvents lilbl_Homepage As System.Windows.Forms.LinkLabel
    Friend WithEvents cmd_OK As System.Windows.Forms.Button
    Friend WithEvents pic_Logo As System.Windows.Forms.PictureBox
End Class
