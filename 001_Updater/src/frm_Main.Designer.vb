<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Main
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Main))
        Me.cmd_Update = New System.Windows.Forms.Button()
        Me.prg_Fortschritt = New System.Windows.Forms.ProgressBar()
        Me.lbl_Progress = New System.Windows.Forms.Label()
        Me.lbl_Verbindung = New System.Windows.Forms.Label()
        Me.pic_Verbindung = New System.Windows.Forms.PictureBox()
        Me.cmd_Zip = New System.Windows.Forms.Button()
        Me.tmr_Pause = New System.Windows.Forms.Timer(Me.components)
        Me.tmr_Start = New System.Windows.Forms.Timer(Me.components)
        CType(Me.pic_Verbindung, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmd_Update
        '
        Me.cmd_Update.Location = New System.Drawing.Point(104, 120)
        Me.cmd_Update.Name = "cmd_Update"
        Me.cmd_Update.Size = New System.Drawing.Size(75, 40)
        Me.cmd_Update.TabIndex = 1
        Me.cmd_Update.Text = "Update starten"
        Me.cmd_Update.UseVisualStyleBackColor = True
        '
        'prg_Fortschritt
        '
        Me.prg_Fortschritt.Location = New System.Drawing.Point(8, 80)
        Me.prg_Fortschritt.Name = "prg_Fortschritt"
        Me.prg_Fortschritt.Size = New System.Drawing.Size(280, 23)
        Me.prg_Fortschritt.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.prg_Fortschritt.TabIndex = 0
        '
        'lbl_Progress
        '
        Me.lbl_Progress.AutoSize = True
        Me.lbl_Progress.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Progress.Location = New System.Drawing.Point(88, 56)
        Me.lbl_Progress.Name = "lbl_Progress"
        Me.lbl_Progress.Size = New System.Drawing.Size(104, 13)
        Me.lbl_Progress.TabIndex = 0
        Me.lbl_Progress.Text = "41 KB von 41 KB"
        '
        'lbl_Verbindung
        '
        Me.lbl_Verbindung.AutoSize = True
        Me.lbl_Verbindung.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Verbindung.Location = New System.Drawing.Point(56, 16)
        Me.lbl_Verbindung.Name = "lbl_Verbindung"
        Me.lbl_Verbindung.Size = New System.Drawing.Size(117, 13)
        Me.lbl_Verbindung.TabIndex = 0
        Me.lbl_Verbindung.Text = "Verbindungs-Status"
        '
        'pic_Verbindung
        '
        Me.pic_Verbindung.BackColor = System.Drawing.Color.Red
        Me.pic_Verbindung.Location = New System.Drawing.Point(8, 16)
        Me.pic_Verbindung.Name = "pic_Verbindung"
        Me.pic_Verbindung.Size = New System.Drawing.Size(32, 16)
        Me.pic_Verbindung.TabIndex = 4
        Me.pic_Verbindung.TabStop = False
        '
        'cmd_Zip
        '
        Me.cmd_Zip.Location = New System.Drawing.Point(8, 120)
        Me.cmd_Zip.Name = "cmd_Zip"
        Me.cmd_Zip.Size = New System.Drawing.Size(75, 39)
        Me.cmd_Zip.TabIndex = 2
        Me.cmd_Zip.Text = "Zippen"
        Me.cmd_Zip.UseVisualStyleBackColor = True
        Me.cmd_Zip.Visible = False
        '
        'tmr_Pause
        '
        Me.tmr_Pause.Interval = 1000
        '
        'tmr_Start
        '
        Me.tmr_Start.Interval = 1000
        '
        'frm_Main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(292, 173)
        Me.Controls.Add(Me.cmd_Update)
        Me.Controls.Add(Me.cmd_Zip)
        Me.Controls.Add(Me.pic_Verbindung)
        Me.Controls.Add(Me.lbl_Verbindung)
        Me.Controls.Add(Me.lbl_Progress)
        Me.Controls.Add(Me.prg_Fortschritt)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_Main"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Obviro Updater"
        CType(Me.pic_Verbindung, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmd_Update As System.Windows.Forms.Button
    Friend WithEvents prg_Fortschritt As System.Windows.Forms.ProgressBar
    Friend WithEvents lbl_Progress As System.Windows.Forms.Label
    Friend WithEvents lbl_Verbindung As System.Windows.Forms.Label
    Friend WithEvents pic_Verbindung As System.Windows.Forms.PictureBox
    Friend WithEvents cmd_Zip As System.Windows.Forms.Button
    Friend WithEvents tmr_Pause As System.Windows.Forms.Timer
    Friend WithEvents tmr_Start As System.Windows.Forms.Timer

End Class
