<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Mail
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Mail))
        Me.cmd_Laden = New System.Windows.Forms.Button
        Me.txt_Pfad = New System.Windows.Forms.TextBox
        Me.txt_Empfänger = New System.Windows.Forms.TextBox
        Me.cmd_Mail = New System.Windows.Forms.Button
        Me.txt_Schreiben = New System.Windows.Forms.TextBox
        Me.dtp_Mail = New System.Windows.Forms.DateTimePicker
        Me.lbl_Datum = New System.Windows.Forms.Label
        Me.lbl_Empfänger = New System.Windows.Forms.Label
        Me.lbl_Absender = New System.Windows.Forms.Label
        Me.lbl_Anhang = New System.Windows.Forms.Label
        Me.txt_Absender = New System.Windows.Forms.TextBox
        Me.cmd_Einstellungen = New System.Windows.Forms.Button
        Me.cmd_Oeffnen = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'cmd_Laden
        '
        Me.cmd_Laden.Location = New System.Drawing.Point(352, 16)
        Me.cmd_Laden.Name = "cmd_Laden"
        Me.cmd_Laden.Size = New System.Drawing.Size(88, 23)
        Me.cmd_Laden.TabIndex = 8
        Me.cmd_Laden.Text = "Anhang Laden"
        Me.cmd_Laden.UseVisualStyleBackColor = True
        '
        'txt_Pfad
        '
        Me.txt_Pfad.Location = New System.Drawing.Point(80, 112)
        Me.txt_Pfad.Name = "txt_Pfad"
        Me.txt_Pfad.Size = New System.Drawing.Size(456, 20)
        Me.txt_Pfad.TabIndex = 4
        '
        'txt_Empfänger
        '
        Me.txt_Empfänger.Location = New System.Drawing.Point(80, 80)
        Me.txt_Empfänger.Name = "txt_Empfänger"
        Me.txt_Empfänger.Size = New System.Drawing.Size(456, 20)
        Me.txt_Empfänger.TabIndex = 3
        '
        'cmd_Mail
        '
        Me.cmd_Mail.Location = New System.Drawing.Point(448, 16)
        Me.cmd_Mail.Name = "cmd_Mail"
        Me.cmd_Mail.Size = New System.Drawing.Size(88, 23)
        Me.cmd_Mail.TabIndex = 9
        Me.cmd_Mail.Text = "E-Mail senden"
        Me.cmd_Mail.UseVisualStyleBackColor = True
        '
        'txt_Schreiben
        '
        Me.txt_Schreiben.Location = New System.Drawing.Point(80, 144)
        Me.txt_Schreiben.Multiline = True
        Me.txt_Schreiben.Name = "txt_Schreiben"
        Me.txt_Schreiben.Size = New System.Drawing.Size(456, 296)
        Me.txt_Schreiben.TabIndex = 5
        Me.txt_Schreiben.Text = "Hallo liebes Tattoo-Team," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "im Anhang dieser Mail befindet sich meine Anfrage für Euch. " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Bitte m"& _
            "eldet Euch schnellstmöglich bei mir." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Vielen Dank im Voraus und viele Grüße " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'dtp_Mail
        '
        Me.dtp_Mail.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtp_Mail.Location = New System.Drawing.Point(80, 16)
        Me.dtp_Mail.Name = "dtp_Mail"
        Me.dtp_Mail.Size = New System.Drawing.Size(80, 20)
        Me.dtp_Mail.TabIndex = 1
        '
        'lbl_Datum
        '
        Me.lbl_Datum.AutoSize = True
        Me.lbl_Datum.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Datum.Location = New System.Drawing.Point(8, 24)
        Me.lbl_Datum.Name = "lbl_Datum"
        Me.lbl_Datum.Size = New System.Drawing.Size(47, 13)
        Me.lbl_Datum.TabIndex = 9
        Me.lbl_Datum.Text = "Datum:"
        '
        'lbl_Empfänger
        '
        Me.lbl_Empfänger.AutoSize = True
        Me.lbl_Empfänger.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Empfänger.Location = New System.Drawing.Point(8, 88)
        Me.lbl_Empfänger.Name = "lbl_Empfänger"
        Me.lbl_Empfänger.Size = New System.Drawing.Size(71, 13)
        Me.lbl_Empfänger.TabIndex = 11
        Me.lbl_Empfänger.Text = "Empfänger:"
        '
        'lbl_Absender
        '
        Me.lbl_Absender.AutoSize = True
        Me.lbl_Absender.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Absender.Location = New System.Drawing.Point(8, 56)
        Me.lbl_Absender.Name = "lbl_Absender"
        Me.lbl_Absender.Size = New System.Drawing.Size(64, 13)
        Me.lbl_Absender.TabIndex = 13
        Me.lbl_Absender.Text = "Absender:"
        '
        'lbl_Anhang
        '
        Me.lbl_Anhang.AutoSize = True
        Me.lbl_Anhang.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Anhang.Location = New System.Drawing.Point(8, 120)
        Me.lbl_Anhang.Name = "lbl_Anhang"
        Me.lbl_Anhang.Size = New System.Drawing.Size(54, 13)
        Me.lbl_Anhang.TabIndex = 14
        Me.lbl_Anhang.Text = "Anhang:"
        '
        'txt_Absender
        '
        Me.txt_Absender.Enabled = False
        Me.txt_Absender.Location = New System.Drawing.Point(80, 48)
        Me.txt_Absender.Name = "txt_Absender"
        Me.txt_Absender.Size = New System.Drawing.Size(456, 20)
        Me.txt_Absender.TabIndex = 2
        '
        'cmd_Einstellungen
        '
        Me.cmd_Einstellungen.Location = New System.Drawing.Point(264, 16)
        Me.cmd_Einstellungen.Name = "cmd_Einstellungen"
        Me.cmd_Einstellungen.Size = New System.Drawing.Size(80, 23)
        Me.cmd_Einstellungen.TabIndex = 7
        Me.cmd_Einstellungen.Text = "Einstellungen"
        Me.cmd_Einstellungen.UseVisualStyleBackColor = True
        '
        'cmd_Oeffnen
        '
        Me.cmd_Oeffnen.Location = New System.Drawing.Point(168, 16)
        Me.cmd_Oeffnen.Name = "cmd_Oeffnen"
        Me.cmd_Oeffnen.Size = New System.Drawing.Size(88, 23)
        Me.cmd_Oeffnen.TabIndex = 6
        Me.cmd_Oeffnen.Text = "E-Mail öffnen"
        Me.cmd_Oeffnen.UseVisualStyleBackColor = True
        Me.cmd_Oeffnen.Visible = False
        '
        'frm_Mail
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Silver
        Me.ClientSize = New System.Drawing.Size(554, 462)
        Me.Controls.Add(Me.cmd_Oeffnen)
        Me.Controls.Add(Me.cmd_Einstellungen)
        Me.Controls.Add(Me.txt_Absender)
        Me.Controls.Add(Me.lbl_Anhang)
        Me.Controls.Add(Me.lbl_Absender)
        Me.Controls.Add(Me.lbl_Empfänger)
        Me.Controls.Add(Me.lbl_Datum)
        Me.Controls.Add(Me.dtp_Mail)
        Me.Controls.Add(Me.txt_Schreiben)
        Me.Controls.Add(Me.cmd_Mail)
        Me.Controls.Add(Me.txt_Empfänger)
        Me.Controls.Add(Me.txt_Pfad)
        Me.Controls.Add(Me.cmd_Laden)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_Mail"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "E-Mail versenden"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmd_Laden As System.Windows.Forms.Button
    Friend WithEvents txt_Pfad As System.Windows.Forms.TextBox
    Friend WithEvents txt_Empfänger As System.Windows.Forms.TextBox
    Friend WithEvents cmd_Mail As System.Windows.Forms.Button
    Friend WithEvents txt_Schreiben As System.Windows.Forms.TextBox
    Friend WithEvents dtp_Mail As System.Windows.Forms.DateTimePicker
    Friend WithEvents lbl_Datum As System.Windows.Forms.Label
    Friend WithEvents lbl_Empfänger As System.Windows.Forms.Label
    Friend WithEvents lbl_Absender As System.Windows.Forms.Label
    Friend WithEvents lbl_Anhang As System.Windows.Forms.Label
    Friend WithEvents txt_Absender As System.Windows.Forms.TextBox
    Friend WithEvents cmd_Einstellungen As System.Windows.Forms.Button
    Friend WithEvents cmd_Oeffnen As System.Windows.Forms.Button

End Class
