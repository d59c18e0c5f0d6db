<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Register
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lbl_Name As System.Windows.Forms.Label
    Friend WithEvents txt_Name As System.Windows.Forms.TextBox
    Friend WithEvents txt_Firma As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Firma As System.Windows.Forms.Label
    Friend WithEvents txt_Strasse As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Stasse As System.Windows.Forms.Label
    Friend WithEvents txt_PLZ As System.Windows.Forms.TextBox
    Friend WithEvents lbl_PLZ As System.Windows.Forms.Label
    Friend WithEvents txt_Ort As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Ort As System.Windows.Forms.Label
    Friend WithEvents txt_Lizenz As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Lizenz As System.Windows.Forms.Label
    Friend WithEvents cmd_OK As System.Windows.Forms.Button
    Friend WithEvents txt_Sontiges As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Sonstiges As System.Windows.Forms.Label
    Friend WithEvents OpenFileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents cmd_Cancel As System.Windows.Forms.Button

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Register))
        Me.lbl_Name = New System.Windows.Forms.Label
        Me.txt_Name = New System.Windows.Forms.TextBox
        Me.txt_Firma = New System.Windows.Forms.TextBox
        Me.lbl_Firma = New System.Windows.Forms.Label
        Me.txt_Strasse = New System.Windows.Forms.TextBox
        Me.lbl_Stasse = New System.Windows.Forms.Label
        Me.txt_PLZ = New System.Windows.Forms.TextBox
        Me.lbl_PLZ = New System.Windows.Forms.Label
        Me.txt_Ort = New System.Windows.Forms.TextBox
        Me.lbl_Ort = New System.Windows.Forms.Label
        Me.txt_Lizenz = New System.Windows.Forms.TextBox
        Me.lbl_Lizenz = New System.Windows.Forms.Label
        Me.cmd_OK = New System.Windows.Forms.Button
        Me.cmd_Cancel = New System.Windows.Forms.Button
        Me.txt_Sontiges = New System.Windows.Forms.TextBox
        Me.lbl_Sonstiges = New System.Windows.Forms.Label
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog
        Me.SuspendLayout()
        '
        'lbl_Name
        '
        Me.lbl_Name.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lbl_Name.Location = New System.Drawing.Point(16, 14)
        Me.lbl_Name.Name = "lbl_Name"
        Me.lbl_Name.Size = New System.Drawing.Size(78, 15)
        Me.lbl_Name.TabIndex = 0
        Me.lbl_Name.Text = "Name:"
        '
        'txt_Name
        '
        Me.txt_Name.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.txt_Name.Location = New System.Drawing.Point(160, 16)
        Me.txt_Name.Name = "txt_Name"
        Me.txt_Name.Size = New System.Drawing.Size(232, 20)
        Me.txt_Name.TabIndex = 1
        '
        'txt_Firma
        '
        Me.txt_Firma.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.txt_Firma.Location = New System.Drawing.Point(159, 50)
        Me.txt_Firma.Name = "txt_Firma"
        Me.txt_Firma.Size = New System.Drawing.Size(232, 20)
        Me.txt_Firma.TabIndex = 2
        '
        'lbl_Firma
        '
        Me.lbl_Firma.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lbl_Firma.Location = New System.Drawing.Point(16, 48)
        Me.lbl_Firma.Name = "lbl_Firma"
        Me.lbl_Firma.Size = New System.Drawing.Size(78, 15)
        Me.lbl_Firma.TabIndex = 0
        Me.lbl_Firma.Text = "Firma:"
        '
        'txt_Strasse
        '
        Me.txt_Strasse.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.txt_Strasse.Location = New System.Drawing.Point(159, 82)
        Me.txt_Strasse.Name = "txt_Strasse"
        Me.txt_Strasse.Size = New System.Drawing.Size(232, 20)
        Me.txt_Strasse.TabIndex = 3
        '
        'lbl_Stasse
        '
        Me.lbl_Stasse.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lbl_Stasse.Location = New System.Drawing.Point(16, 80)
        Me.lbl_Stasse.Name = "lbl_Stasse"
        Me.lbl_Stasse.Size = New System.Drawing.Size(78, 15)
        Me.lbl_Stasse.TabIndex = 0
        Me.lbl_Stasse.Text = "Strasse:"
        '
        'txt_PLZ
        '
        Me.txt_PLZ.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.txt_PLZ.Location = New System.Drawing.Point(159, 114)
        Me.txt_PLZ.Name = "txt_PLZ"
        Me.txt_PLZ.Size = New System.Drawing.Size(79, 20)
        Me.txt_PLZ.TabIndex = 4
        '
        'lbl_PLZ
        '
        Me.lbl_PLZ.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lbl_PLZ.Location = New System.Drawing.Point(16, 112)
        Me.lbl_PLZ.Name = "lbl_PLZ"
        Me.lbl_PLZ.Size = New System.Drawing.Size(78, 15)
        Me.lbl_PLZ.TabIndex = 0
        Me.lbl_PLZ.Text = "PLZ:"
        '
        'txt_Ort
        '
        Me.txt_Ort.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.txt_Ort.Location = New System.Drawing.Point(159, 146)
        Me.txt_Ort.Name = "txt_Ort"
        Me.txt_Ort.Size = New System.Drawing.Size(232, 20)
        Me.txt_Ort.TabIndex = 5
        '
        'lbl_Ort
        '
        Me.lbl_Ort.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lbl_Ort.Location = New System.Drawing.Point(16, 144)
        Me.lbl_Ort.Name = "lbl_Ort"
        Me.lbl_Ort.Size = New System.Drawing.Size(78, 15)
        Me.lbl_Ort.TabIndex = 0
        Me.lbl_Ort.Text = "Ort:"
        '
        'txt_Lizenz
        '
        Me.txt_Lizenz.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.txt_Lizenz.Location = New System.Drawing.Point(159, 210)
        Me.txt_Lizenz.Name = "txt_Lizenz"
        Me.txt_Lizenz.Size = New System.Drawing.Size(232, 20)
        Me.txt_Lizenz.TabIndex = 7
        '
        'lbl_Lizenz
        '
        Me.lbl_Lizenz.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lbl_Lizenz.Location = New System.Drawing.Point(14, 215)
        Me.lbl_Lizenz.Name = "lbl_Lizenz"
        Me.lbl_Lizenz.Size = New System.Drawing.Size(82, 15)
        Me.lbl_Lizenz.TabIndex = 0
        Me.lbl_Lizenz.Text = "Lizenz-Key:"
        '
        'cmd_OK
        '
        Me.cmd_OK.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_OK.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.cmd_OK.Location = New System.Drawing.Point(183, 250)
        Me.cmd_OK.Name = "cmd_OK"
        Me.cmd_OK.Size = New System.Drawing.Size(104, 24)
        Me.cmd_OK.TabIndex = 8
        Me.cmd_OK.Text = "OK"
        Me.cmd_OK.UseVisualStyleBackColor = False
        '
        'cmd_Cancel
        '
        Me.cmd_Cancel.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_Cancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmd_Cancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.cmd_Cancel.Location = New System.Drawing.Point(293, 250)
        Me.cmd_Cancel.Name = "cmd_Cancel"
        Me.cmd_Cancel.Size = New System.Drawing.Size(104, 24)
        Me.cmd_Cancel.TabIndex = 9
        Me.cmd_Cancel.Text = "Abbrechen"
        Me.cmd_Cancel.UseVisualStyleBackColor = False
        '
        'txt_Sontiges
        '
        Me.txt_Sontiges.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.txt_Sontiges.Location = New System.Drawing.Point(159, 178)
        Me.txt_Sontiges.Name = "txt_Sontiges"
        Me.txt_Sontiges.Size = New System.Drawing.Size(232, 20)
        Me.txt_Sontiges.TabIndex = 6
        '
        'lbl_Sonstiges
        '
        Me.lbl_Sonstiges.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lbl_Sonstiges.Location = New System.Drawing.Point(13, 178)
        Me.lbl_Sonstiges.Name = "lbl_Sonstiges"
        Me.lbl_Sonstiges.Size = New System.Drawing.Size(147, 15)
        Me.lbl_Sonstiges.TabIndex = 0
        Me.lbl_Sonstiges.Text = "Sontiges:"
        '
        'OpenFileDialog
        '
        Me.OpenFileDialog.FileName = "OpenFileDialog1"
        '
        'frm_Register
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.BackColor = System.Drawing.Color.Silver
        Me.ClientSize = New System.Drawing.Size(415, 285)
        Me.Controls.Add(Me.txt_Sontiges)
        Me.Controls.Add(Me.lbl_Sonstiges)
        Me.Controls.Add(Me.cmd_Cancel)
        Me.Controls.Add(Me.cmd_OK)
        Me.Controls.Add(Me.txt_Lizenz)
        Me.Controls.Add(Me.lbl_Lizenz)
        Me.Controls.Add(Me.txt_Ort)
        Me.Controls.Add(Me.lbl_Ort)
        Me.Controls.Add(Me.txt_PLZ)
        Me.Controls.Add(Me.lbl_PLZ)
        Me.Controls.Add(Me.txt_Strasse)
        Me.Controls.Add(Me.lbl_Stasse)
        Me.Controls.Add(Me.txt_Firma)
        Me.Controls.Add(Me.lbl_Firma)
        Me.Controls.Add(Me.txt_Name)
        Me.Controls.Add(Me.lbl_Name)
        Me.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_Register"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Programm freischalten"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
