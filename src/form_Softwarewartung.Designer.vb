<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class form_Softwarewartung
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(form_Softwarewartung))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.chk_Einstellungen = New System.Windows.Forms.CheckBox()
        Me.chk_Ergebnisse = New System.Windows.Forms.CheckBox()
        Me.chk_Fahrer = New System.Windows.Forms.CheckBox()
        Me.chk_Fahrzeuge = New System.Windows.Forms.CheckBox()
        Me.chk_Hardware = New System.Windows.Forms.CheckBox()
        Me.chk_Sound = New System.Windows.Forms.CheckBox()
        Me.chk_Strecken = New System.Windows.Forms.CheckBox()
        Me.btn_abbrechen = New System.Windows.Forms.Button()
        Me.btn_ok = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.chk_alle = New System.Windows.Forms.CheckBox()
        Me.chk_einzelneVerzeichnisse = New System.Windows.Forms.CheckBox()
        Me.btn_hilfe = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(36, 26)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(603, 24)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "LapTimer Speicherverzeichnisse auf Werkseinstellungen zurücksetzen"
        '
        'chk_Einstellungen
        '
        Me.chk_Einstellungen.AutoSize = True
        Me.chk_Einstellungen.Location = New System.Drawing.Point(156, 189)
        Me.chk_Einstellungen.Name = "chk_Einstellungen"
        Me.chk_Einstellungen.Size = New System.Drawing.Size(363, 28)
        Me.chk_Einstellungen.TabIndex = 3
        Me.chk_Einstellungen.Text = "Verzeichnis mit Programmeinstellungen"
        Me.chk_Einstellungen.UseVisualStyleBackColor = True
        '
        'chk_Ergebnisse
        '
        Me.chk_Ergebnisse.AutoSize = True
        Me.chk_Ergebnisse.Location = New System.Drawing.Point(156, 223)
        Me.chk_Ergebnisse.Name = "chk_Ergebnisse"
        Me.chk_Ergebnisse.Size = New System.Drawing.Size(313, 28)
        Me.chk_Ergebnisse.TabIndex = 4
        Me.chk_Ergebnisse.Text = "Verzeichnis mit Rennergebnissen"
        Me.chk_Ergebnisse.UseVisualStyleBackColor = True
        '
        'chk_Fahrer
        '
        Me.chk_Fahrer.AutoSize = True
        Me.chk_Fahrer.Location = New System.Drawing.Point(156, 291)
        Me.chk_Fahrer.Name = "chk_Fahrer"
        Me.chk_Fahrer.Size = New System.Drawing.Size(261, 28)
        Me.chk_Fahrer.TabIndex = 5
        Me.chk_Fahrer.Text = "Verzeichnis mit Fahrerlisten"
        Me.chk_Fahrer.UseVisualStyleBackColor = True
        '
        'chk_Fahrzeuge
        '
        Me.chk_Fahrzeuge.AutoSize = True
        Me.chk_Fahrzeuge.Location = New System.Drawing.Point(156, 325)
        Me.chk_Fahrzeuge.Name = "chk_Fahrzeuge"
        Me.chk_Fahrzeuge.Size = New System.Drawing.Size(353, 28)
        Me.chk_Fahrzeuge.TabIndex = 6
        Me.chk_Fahrzeuge.Text = "Verzeichnis mit Fahrzeugdatenbanken"
        Me.chk_Fahrzeuge.UseVisualStyleBackColor = True
        '
        'chk_Hardware
        '
        Me.chk_Hardware.AutoSize = True
        Me.chk_Hardware.Location = New System.Drawing.Point(156, 359)
        Me.chk_Hardware.Name = "chk_Hardware"
        Me.chk_Hardware.Size = New System.Drawing.Size(357, 28)
        Me.chk_Hardware.TabIndex = 7
        Me.chk_Hardware.Text = "Verzeichnis mit Hardwareeinstellungen"
        Me.chk_Hardware.UseVisualStyleBackColor = True
        '
        'chk_Sound
        '
        Me.chk_Sound.AutoSize = True
        Me.chk_Sound.Location = New System.Drawing.Point(156, 393)
        Me.chk_Sound.Name = "chk_Sound"
        Me.chk_Sound.Size = New System.Drawing.Size(200, 28)
        Me.chk_Sound.TabIndex = 8
        Me.chk_Sound.Text = "Soundverzeichnisse"
        Me.chk_Sound.UseVisualStyleBackColor = True
        '
        'chk_Strecken
        '
        Me.chk_Strecken.AutoSize = True
        Me.chk_Strecken.Location = New System.Drawing.Point(156, 257)
        Me.chk_Strecken.Name = "chk_Strecken"
        Me.chk_Strecken.Size = New System.Drawing.Size(350, 28)
        Me.chk_Strecken.TabIndex = 9
        Me.chk_Strecken.Text = "Verzeichnis mit Streckeninformationen"
        Me.chk_Strecken.UseVisualStyleBackColor = True
        '
        'btn_abbrechen
        '
        Me.btn_abbrechen.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btn_abbrechen.Location = New System.Drawing.Point(230, 578)
        Me.btn_abbrechen.Name = "btn_abbrechen"
        Me.btn_abbrechen.Size = New System.Drawing.Size(173, 61)
        Me.btn_abbrechen.TabIndex = 10
        Me.btn_abbrechen.Text = "abbrechen"
        Me.btn_abbrechen.UseVisualStyleBackColor = True
        '
        'btn_ok
        '
        Me.btn_ok.Location = New System.Drawing.Point(420, 578)
        Me.btn_ok.Name = "btn_ok"
        Me.btn_ok.Size = New System.Drawing.Size(173, 61)
        Me.btn_ok.TabIndex = 11
        Me.btn_ok.Text = "OK"
        Me.btn_ok.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(36, 455)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(567, 113)
        Me.Label2.TabIndex = 12
        Me.Label2.Text = resources.GetString("Label2.Text")
        '
        'chk_alle
        '
        Me.chk_alle.AutoSize = True
        Me.chk_alle.Location = New System.Drawing.Point(92, 90)
        Me.chk_alle.Name = "chk_alle"
        Me.chk_alle.Size = New System.Drawing.Size(523, 28)
        Me.chk_alle.TabIndex = 14
        Me.chk_alle.Text = "alle Verzeichnisse zurücksetzen / Deinstallation vorbereiten"
        Me.chk_alle.UseVisualStyleBackColor = True
        '
        'chk_einzelneVerzeichnisse
        '
        Me.chk_einzelneVerzeichnisse.AutoSize = True
        Me.chk_einzelneVerzeichnisse.Location = New System.Drawing.Point(92, 140)
        Me.chk_einzelneVerzeichnisse.Name = "chk_einzelneVerzeichnisse"
        Me.chk_einzelneVerzeichnisse.Size = New System.Drawing.Size(341, 28)
        Me.chk_einzelneVerzeichnisse.TabIndex = 15
        Me.chk_einzelneVerzeichnisse.Text = "einzelne Verzeichnisse zurücksetzen"
        Me.chk_einzelneVerzeichnisse.UseVisualStyleBackColor = True
        '
        'btn_hilfe
        '
        Me.btn_hilfe.Location = New System.Drawing.Point(40, 578)
        Me.btn_hilfe.Name = "btn_hilfe"
        Me.btn_hilfe.Size = New System.Drawing.Size(173, 61)
        Me.btn_hilfe.TabIndex = 16
        Me.btn_hilfe.Text = "Hilfe"
        Me.btn_hilfe.UseVisualStyleBackColor = True
        '
        'form_Softwarewartung
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(11.0!, 24.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btn_abbrechen
        Me.ClientSize = New System.Drawing.Size(663, 700)
        Me.Controls.Add(Me.btn_hilfe)
        Me.Controls.Add(Me.chk_einzelneVerzeichnisse)
        Me.Controls.Add(Me.chk_alle)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.btn_ok)
        Me.Controls.Add(Me.btn_abbrechen)
        Me.Controls.Add(Me.chk_Strecken)
        Me.Controls.Add(Me.chk_Sound)
        Me.Controls.Add(Me.chk_Hardware)
        Me.Controls.Add(Me.chk_Fahrzeuge)
        Me.Controls.Add(Me.chk_Fahrer)
        Me.Controls.Add(Me.chk_Ergebnisse)
        Me.Controls.Add(Me.chk_Einstellungen)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(6)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "form_Softwarewartung"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Softwarewartung - Speicherverzeichnisse erneuern"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As Label
    Friend WithEvents chk_Einstellungen As CheckBox
    Friend WithEvents chk_Ergebnisse As CheckBox
    Friend WithEvents chk_Fahrer As CheckBox
    Friend WithEvents chk_Fahrzeuge As CheckBox
    Friend WithEvents chk_Hardware As CheckBox
    Friend WithEvents chk_Sound As CheckBox
    Friend WithEvents chk_Strecken As CheckBox
    Friend WithEvents btn_abbrechen As Button
    Friend WithEvents btn_ok As Button
    Friend WithEvents Label2 As Label
    Friend WithEvents chk_alle As CheckBox
    Friend WithEvents chk_einzelneVerzeichnisse As CheckBox
    Friend WithEvents btn_hilfe As Button
End Class
