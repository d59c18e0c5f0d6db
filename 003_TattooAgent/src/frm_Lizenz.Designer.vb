<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Lizenz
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Lizenz))
        Me.lbl_Lizenznummer = New System.Windows.Forms.Label()
        Me.lbl_Lizenz = New System.Windows.Forms.Label()
        Me.lbl_Ort = New System.Windows.Forms.Label()
        Me.lbl_Strasse_Verein = New System.Windows.Forms.Label()
        Me.lbl_Firma = New System.Windows.Forms.Label()
        Me.cmd_OK = New System.Windows.Forms.Button()
        Me.lbl_Ansprechpartner = New System.Windows.Forms.Label()
        Me.lbl_Status = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lilbl_Obviro = New System.Windows.Forms.LinkLabel()
        Me.lilbl_Welbevio = New System.Windows.Forms.LinkLabel()
        Me.Version = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'lbl_Lizenznummer
        '
        Me.lbl_Lizenznummer.AutoSize = True
        Me.lbl_Lizenznummer.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lbl_Lizenznummer.Location = New System.Drawing.Point(112, 128)
        Me.lbl_Lizenznummer.Name = "lbl_Lizenznummer"
        Me.lbl_Lizenznummer.Size = New System.Drawing.Size(86, 13)
        Me.lbl_Lizenznummer.TabIndex = 29
        Me.lbl_Lizenznummer.Text = "Lizenznummer"
        '
        'lbl_Lizenz
        '
        Me.lbl_Lizenz.AutoSize = True
        Me.lbl_Lizenz.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lbl_Lizenz.Location = New System.Drawing.Point(16, 128)
        Me.lbl_Lizenz.Name = "lbl_Lizenz"
        Me.lbl_Lizenz.Size = New System.Drawing.Size(90, 13)
        Me.lbl_Lizenz.TabIndex = 28
        Me.lbl_Lizenz.Text = "Lizenznummer:"
        '
        'lbl_Ort
        '
        Me.lbl_Ort.AutoSize = True
        Me.lbl_Ort.Location = New System.Drawing.Point(16, 224)
        Me.lbl_Ort.Name = "lbl_Ort"
        Me.lbl_Ort.Size = New System.Drawing.Size(21, 13)
        Me.lbl_Ort.TabIndex = 23
        Me.lbl_Ort.Text = "Ort"
        '
        'lbl_Strasse_Verein
        '
        Me.lbl_Strasse_Verein.AutoSize = True
        Me.lbl_Strasse_Verein.Location = New System.Drawing.Point(16, 200)
        Me.lbl_Strasse_Verein.Name = "lbl_Strasse_Verein"
        Me.lbl_Strasse_Verein.Size = New System.Drawing.Size(42, 13)
        Me.lbl_Strasse_Verein.TabIndex = 22
        Me.lbl_Strasse_Verein.Text = "Strasse"
        '
        'lbl_Firma
        '
        Me.lbl_Firma.AutoSize = True
        Me.lbl_Firma.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lbl_Firma.Location = New System.Drawing.Point(16, 152)
        Me.lbl_Firma.Name = "lbl_Firma"
        Me.lbl_Firma.Size = New System.Drawing.Size(74, 13)
        Me.lbl_Firma.TabIndex = 30
        Me.lbl_Firma.Text = "Firmenname"
        '
        'cmd_OK
        '
        Me.cmd_OK.Location = New System.Drawing.Point(304, 240)
        Me.cmd_OK.Name = "cmd_OK"
        Me.cmd_OK.Size = New System.Drawing.Size(75, 23)
        Me.cmd_OK.TabIndex = 31
        Me.cmd_OK.Text = "OK"
        Me.cmd_OK.UseVisualStyleBackColor = True
        '
        'lbl_Ansprechpartner
        '
        Me.lbl_Ansprechpartner.AutoSize = True
        Me.lbl_Ansprechpartner.Location = New System.Drawing.Point(16, 176)
        Me.lbl_Ansprechpartner.Name = "lbl_Ansprechpartner"
        Me.lbl_Ansprechpartner.Size = New System.Drawing.Size(85, 13)
        Me.lbl_Ansprechpartner.TabIndex = 43
        Me.lbl_Ansprechpartner.Text = "Ansprechpartner"
        '
        'lbl_Status
        '
        Me.lbl_Status.AutoSize = True
        Me.lbl_Status.Location = New System.Drawing.Point(16, 248)
        Me.lbl_Status.Name = "lbl_Status"
        Me.lbl_Status.Size = New System.Drawing.Size(37, 13)
        Me.lbl_Status.TabIndex = 45
        Me.lbl_Status.Text = "Status"
        Me.lbl_Status.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label1.Location = New System.Drawing.Point(16, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(366, 13)
        Me.Label1.TabIndex = 46
        Me.Label1.Text = "Idee und Konzeption: Beispielstudio, Erika Beispiel"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label2.Location = New System.Drawing.Point(16, 56)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(314, 13)
        Me.Label2.TabIndex = 47
        Me.Label2.Text = "Technische Realisierung: Musterplan, Max Muster"
        '
        'lilbl_Obviro
        '
        Me.lilbl_Obviro.AutoSize = True
        Me.lilbl_Obviro.Location = New System.Drawing.Point(168, 80)
        Me.lilbl_Obviro.Name = "lilbl_Obviro"
        Me.lilbl_Obviro.Size = New System.Drawing.Size(157, 13)
        Me.lilbl_Obviro.TabIndex = 48
        Me.lilbl_Obviro.TabStop = True
        Me.lilbl_Obviro.Text = "http://www.musterplan.example"
        '
        'lilbl_Welbevio
        '
        Me.lilbl_Welbevio.AutoSize = True
        Me.lilbl_Welbevio.Location = New System.Drawing.Point(168, 32)
        Me.lilbl_Welbevio.Name = "lilbl_Welbevio"
        Me.lilbl_Welbevio.Size = New System.Drawing.Size(134, 13)
        Me.lilbl_Welbevio.TabIndex = 49
        Me.lilbl_Welbevio.TabStop = True
        Me.lilbl_Welbevio.Text = "http://www.beispielstudio.example"
        '
        'Version
        '
        Me.Version.AutoSize = True
        Me.Version.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Version.Location = New System.Drawing.Point(16, 104)
        Me.Version.Name = "Version"
        Me.Version.Size = New System.Drawing.Size(53, 13)
        Me.Version.TabIndex = 50
        Me.Version.Text = "Version:"
        '
        'frm_Lizenz
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Silver
        Me.ClientSize = New System.Drawing.Size(394, 272)
        Me.Controls.Add(Me.Version)
        Me.Controls.Add(Me.lilbl_Welbevio)
        Me.Controls.Add(Me.lilbl_Obviro)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lbl_Status)
        Me.Controls.Add(Me.lbl_Ansprechpartner)
        Me.Controls.Add(Me.cmd_OK)
        Me.Controls.Add(Me.lbl_Firma)
        Me.Controls.Add(Me.lbl_Lizenznummer)
        Me.Controls.Add(Me.lbl_Lizenz)
        Me.Controls.Add(Me.lbl_Ort)
        Me.Controls.Add(Me.lbl_Strasse_Verein)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_Lizenz"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Lizenzinformationen"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lbl_Lizenznummer As System.Windows.Forms.Label
    Friend WithEvents lbl_Lizenz As System.Windows.Forms.Label
    Friend WithEvents lbl_Ort As System.Windows.Forms.Label
    Friend WithEvents lbl_Strasse_Verein As System.Windows.Forms.Label
    Friend WithEvents lbl_Firma As System.Windows.Forms.Label
    Friend WithEvents cmd_OK As System.Windows.Forms.Button
    Friend WithEvents lbl_Ansprechpartner As System.Windows.Forms.Label
    Friend WithEvents lbl_Status As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lilbl_Obviro As System.Windows.Forms.LinkLabel
    Friend WithEvents lilbl_Welbevio As System.Windows.Forms.LinkLabel
    Friend WithEvents Version As System.Windows.Forms.Label
End Class
