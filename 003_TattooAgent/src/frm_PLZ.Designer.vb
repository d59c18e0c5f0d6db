<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_PLZ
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_PLZ))
        Me.cmd_Suchen = New System.Windows.Forms.Button
        Me.txt_Suchfeld = New System.Windows.Forms.TextBox
        Me.lbl_Suche = New System.Windows.Forms.Label
        Me.lbl_Treffer = New System.Windows.Forms.Label
        Me.lbl_Ergebnisse = New System.Windows.Forms.Label
        Me.lvw_PLZ = New System.Windows.Forms.ListView
        Me.col_PLZ = New System.Windows.Forms.ColumnHeader
        Me.col_Ort = New System.Windows.Forms.ColumnHeader
        Me.col_Kreisschlüssel = New System.Windows.Forms.ColumnHeader
        Me.col_Kreis = New System.Windows.Forms.ColumnHeader
        Me.col_Länderschlüssel = New System.Windows.Forms.ColumnHeader
        Me.col_Bundesland = New System.Windows.Forms.ColumnHeader
        Me.cmd_OK = New System.Windows.Forms.Button
        Me.cmd_Abbrechen = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'cmd_Suchen
        '
        Me.cmd_Suchen.Location = New System.Drawing.Point(8, 64)
        Me.cmd_Suchen.Name = "cmd_Suchen"
        Me.cmd_Suchen.Size = New System.Drawing.Size(75, 23)
        Me.cmd_Suchen.TabIndex = 2
        Me.cmd_Suchen.Text = "Suchen"
        Me.cmd_Suchen.UseVisualStyleBackColor = True
        '
        'txt_Suchfeld
        '
        Me.txt_Suchfeld.Location = New System.Drawing.Point(8, 32)
        Me.txt_Suchfeld.Name = "txt_Suchfeld"
        Me.txt_Suchfeld.Size = New System.Drawing.Size(288, 20)
        Me.txt_Suchfeld.TabIndex = 1
        '
        'lbl_Suche
        '
        Me.lbl_Suche.AutoSize = True
        Me.lbl_Suche.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Suche.Location = New System.Drawing.Point(8, 8)
        Me.lbl_Suche.Name = "lbl_Suche"
        Me.lbl_Suche.Size = New System.Drawing.Size(61, 13)
        Me.lbl_Suche.TabIndex = 0
        Me.lbl_Suche.Text = "Suchfeld:"
        '
        'lbl_Treffer
        '
        Me.lbl_Treffer.AutoSize = True
        Me.lbl_Treffer.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Treffer.Location = New System.Drawing.Point(8, 104)
        Me.lbl_Treffer.Name = "lbl_Treffer"
        Me.lbl_Treffer.Size = New System.Drawing.Size(121, 13)
        Me.lbl_Treffer.TabIndex = 0
        Me.lbl_Treffer.Text = "Übereinstimmungen:"
        '
        'lbl_Ergebnisse
        '
        Me.lbl_Ergebnisse.AutoSize = True
        Me.lbl_Ergebnisse.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Ergebnisse.Location = New System.Drawing.Point(88, 72)
        Me.lbl_Ergebnisse.Name = "lbl_Ergebnisse"
        Me.lbl_Ergebnisse.Size = New System.Drawing.Size(94, 13)
        Me.lbl_Ergebnisse.TabIndex = 0
        Me.lbl_Ergebnisse.Text = "Suchergenisse:"
        '
        'lvw_PLZ
        '
        Me.lvw_PLZ.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.col_PLZ, Me.col_Ort, Me.col_Kreisschlüssel, Me.col_Kreis, Me.col_Länderschlüssel, Me.col_Bundesland})
        Me.lvw_PLZ.FullRowSelect = True
        Me.lvw_PLZ.GridLines = True
        Me.lvw_PLZ.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lvw_PLZ.Location = New System.Drawing.Point(8, 128)
        Me.lvw_PLZ.MultiSelect = False
        Me.lvw_PLZ.Name = "lvw_PLZ"
        Me.lvw_PLZ.Size = New System.Drawing.Size(664, 192)
        Me.lvw_PLZ.TabIndex = 3
        Me.lvw_PLZ.UseCompatibleStateImageBehavior = False
        Me.lvw_PLZ.View = System.Windows.Forms.View.Details
        '
        'col_PLZ
        '
        Me.col_PLZ.Text = "Postleitzahl"
        Me.col_PLZ.Width = 90
        '
        'col_Ort
        '
        Me.col_Ort.Text = "Ort"
        Me.col_Ort.Width = 130
        '
        'col_Kreisschlüssel
        '
        Me.col_Kreisschlüssel.Text = "Kreisschlüssel"
        Me.col_Kreisschlüssel.Width = 90
        '
        'col_Kreis
        '
        Me.col_Kreis.Text = "Kreis"
        Me.col_Kreis.Width = 130
        '
        'col_Länderschlüssel
        '
        Me.col_Länderschlüssel.Text = "Länderschlüssel"
        Me.col_Länderschlüssel.Width = 90
        '
        'col_Bundesland
        '
        Me.col_Bundesland.Text = "Bundesland"
        Me.col_Bundesland.Width = 130
        '
        'cmd_OK
        '
        Me.cmd_OK.Enabled = False
        Me.cmd_OK.Location = New System.Drawing.Point(600, 328)
        Me.cmd_OK.Name = "cmd_OK"
        Me.cmd_OK.Size = New System.Drawing.Size(75, 23)
        Me.cmd_OK.TabIndex = 5
        Me.cmd_OK.Text = "OK"
        Me.cmd_OK.UseVisualStyleBackColor = True
        '
        'cmd_Abbrechen
        '
        Me.cmd_Abbrechen.Location = New System.Drawing.Point(520, 328)
        Me.cmd_Abbrechen.Name = "cmd_Abbrechen"
        Me.cmd_Abbrechen.Size = New System.Drawing.Size(75, 23)
        Me.cmd_Abbrechen.TabIndex = 4
        Me.cmd_Abbrechen.Text = "Abbrechen"
        Me.cmd_Abbrechen.UseVisualStyleBackColor = True
        '
        'frm_PLZ
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Silver
        Me.ClientSize = New System.Drawing.Size(684, 362)
        Me.Controls.Add(Me.cmd_Abbrechen)
        Me.Controls.Add(Me.cmd_OK)
        Me.Controls.Add(Me.lvw_PLZ)
        Me.Controls.Add(Me.lbl_Ergebnisse)
        Me.Controls.Add(Me.lbl_Treffer)
        Me.Controls.Add(Me.lbl_Suche)
        Me.Controls.Add(Me.txt_Suchfeld)
        Me.Controls.Add(Me.cmd_Suchen)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_PLZ"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "PLZ Verzeichnis Deutschland"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmd_Suchen As System.Windows.Forms.Button
    Friend WithEvents txt_Suchfeld As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Suche As System.Windows.Forms.Label
    Friend WithEvents lbl_Treffer As System.Windows.Forms.Label
    Friend WithEvents lbl_Ergebnisse As System.Windows.Forms.Label
    Friend WithEvents col_PLZ As System.Windows.Forms.ColumnHeader
    Friend WithEvents col_Ort As System.Windows.Forms.ColumnHeader
    Friend WithEvents col_Kreisschlüssel As System.Windows.Forms.ColumnHeader
    Friend WithEvents col_Kreis As System.Windows.Forms.ColumnHeader
    Friend WithEvents col_Länderschlüssel As System.Windows.Forms.ColumnHeader
    Friend WithEvents col_Bundesland As System.Windows.Forms.ColumnHeader
    Friend WithEvents cmd_OK As System.Windows.Forms.Button
    Friend WithEvents cmd_Abbrechen As System.Windows.Forms.Button
    Friend WithEvents lvw_PLZ As System.Windows.Forms.ListView
End Class
