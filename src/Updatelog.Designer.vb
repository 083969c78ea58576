<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Updatelog
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.txtUpdates = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'txtUpdates
        '
        Me.txtUpdates.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(73, Byte), Integer))
        Me.txtUpdates.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtUpdates.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtUpdates.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtUpdates.ForeColor = System.Drawing.Color.White
        Me.txtUpdates.Multiline = True
        Me.txtUpdates.Name = "txtUpdates"
        Me.txtUpdates.ReadOnly = True
        Me.txtUpdates.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtUpdates.Text = "Logbuch V2" & vbCrLf & vbCrLf &
            "- Anmeldung mit dem FTP-Passwort; Einträge, log.dat und Data.zip kommen vom Server" & vbCrLf &
            "- 1-Personen-Kontrolle: nur eine Instanz arbeitet zur Zeit am Logbuch (get.dll)" & vbCrLf &
            "- Einträge hinzufügen (Wichtig, Defekt, WD), öffnen, speichern und löschen" & vbCrLf &
            "- Automatisches Speichern alle 5 Sekunden, ein- und ausschaltbar" & vbCrLf &
            "- Server Sync: Data-Ordner und log.dat auf den FTP-Server hochladen" & vbCrLf &
            "- Einstellungen: FTP-Server und -Benutzer, Schriftgröße" & vbCrLf &
            "- Fehlerbehebung: Personenkontrolle zurücksetzen, automatische Fehlerbehebung, manueller Download" & vbCrLf &
            "- Entwicklerkonsole mit jedem Schritt des Programms"
        '
        'Updatelog
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(560, 300)
        Me.Controls.Add(Me.txtUpdates)
        Me.Name = "Updatelog"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Updatelog"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents txtUpdates As System.Windows.Forms.TextBox
End Class
