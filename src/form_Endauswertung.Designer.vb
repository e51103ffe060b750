<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class form_Endauswertung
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
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(form_Endauswertung))
    Me.lbl_Überschrift = New System.Windows.Forms.Label()
    Me.lsv_Rennende = New System.Windows.Forms.ListView()
    Me.Platz = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
    Me.Fahrername = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
    Me.Fahrzeug = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
    Me.Runden = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
    Me.Meter = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
    Me.besteRunde = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
    Me.Zeitstrafen = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
    Me.Zeit = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
    Me.Fahrer_ID = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
    Me.btn_schließen = New System.Windows.Forms.Button()
    Me.btn_Ergebnis_speichern = New System.Windows.Forms.Button()
    Me.btn_Auswertunng_speichern = New System.Windows.Forms.Button()
    Me.btn_Auswertung_anzeigen = New System.Windows.Forms.Button()
    Me.SaveFileDialog_Rennergebnisse = New System.Windows.Forms.SaveFileDialog()
    Me.txt_Rennname = New System.Windows.Forms.TextBox()
    Me.Label2 = New System.Windows.Forms.Label()
    Me.OpenFileDialog_Rennergebnisse = New System.Windows.Forms.OpenFileDialog()
    Me.lbl_DatumUhrzeit = New System.Windows.Forms.Label()
    Me.btn_addieren = New System.Windows.Forms.Button()
    Me.lbl_schnellste_Runde = New System.Windows.Forms.Label()
    Me.SuspendLayout()
    '
    'lbl_Überschrift
    '
    Me.lbl_Überschrift.AutoSize = true
    Me.lbl_Überschrift.Location = New System.Drawing.Point(33, 29)
    Me.lbl_Überschrift.Name = "lbl_Überschrift"
    Me.lbl_Überschrift.Size = New System.Drawing.Size(174, 24)
    Me.lbl_Überschrift.TabIndex = 10
    Me.lbl_Überschrift.Text = "Ende des Rennens"
    '
    'lsv_Rennende
    '
    Me.lsv_Rennende.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.Platz, Me.Fahrername, Me.Fahrzeug, Me.Runden, Me.Meter, Me.besteRunde, Me.Zeitstrafen, Me.Zeit, Me.Fahrer_ID})
    Me.lsv_Rennende.HideSelection = false
    Me.lsv_Rennende.Location = New System.Drawing.Point(15, 77)
    Me.lsv_Rennende.Name = "lsv_Rennende"
    Me.lsv_Rennende.ShowItemToolTips = true
    Me.lsv_Rennende.Size = New System.Drawing.Size(1180, 470)
    Me.lsv_Rennende.TabIndex = 11
    Me.lsv_Rennende.UseCompatibleStateImageBehavior = false
    Me.lsv_Rennende.View = System.Windows.Forms.View.Details
    '
    'Platz
    '
    Me.Platz.Text = "Platz"
    '
    'Fahrername
    '
    Me.Fahrername.Text = "Fahrername"
    Me.Fahrername.Width = 200
    '
    'Fahrzeug
    '
    Me.Fahrzeug.Text = "Fahrzeug"
    Me.Fahrzeug.Width = 200
    '
    'Runden
    '
    Me.Runden.Text = "Runden"
    Me.Runden.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
    Me.Runden.Width = 120
    '
    'Meter
    '
    Me.Meter.Text = "Meter"
    Me.Meter.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
    Me.Meter.Width = 120
    '
    'besteRunde
    '
    Me.besteRunde.Text = "schnellste R."
    Me.besteRunde.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
    Me.besteRunde.Width = 150
    '
    'Zeitstrafen
    '
    Me.Zeitstrafen.Text = "Strafsekunden"
    Me.Zeitstrafen.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
    Me.Zeitstrafen.Width = 150
    '
    'Zeit
    '
    Me.Zeit.Text = "Zeit"
    Me.Zeit.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
    Me.Zeit.Width = 150
    '
    'Fahrer_ID
    '
    Me.Fahrer_ID.Text = "F_ID"
    Me.Fahrer_ID.Width = 0
    '
    'btn_schließen
    '
    Me.btn_schließen.Location = New System.Drawing.Point(935, 623)
    Me.btn_schließen.Name = "btn_schließen"
    Me.btn_schließen.Size = New System.Drawing.Size(184, 60)
    Me.btn_schließen.TabIndex = 0
    Me.btn_schließen.Text = "schließen"
    Me.btn_schließen.UseVisualStyleBackColor = true
    '
    'btn_Ergebnis_speichern
    '
    Me.btn_Ergebnis_speichern.Location = New System.Drawing.Point(676, 623)
    Me.btn_Ergebnis_speichern.Name = "btn_Ergebnis_speichern"
    Me.btn_Ergebnis_speichern.Size = New System.Drawing.Size(184, 60)
    Me.btn_Ergebnis_speichern.TabIndex = 1
    Me.btn_Ergebnis_speichern.Text = "Ergebnisse speichern (csv)"
    Me.btn_Ergebnis_speichern.UseVisualStyleBackColor = true
    '
    'btn_Auswertunng_speichern
    '
    Me.btn_Auswertunng_speichern.Location = New System.Drawing.Point(450, 623)
    Me.btn_Auswertunng_speichern.Name = "btn_Auswertunng_speichern"
    Me.btn_Auswertunng_speichern.Size = New System.Drawing.Size(184, 60)
    Me.btn_Auswertunng_speichern.TabIndex = 2
    Me.btn_Auswertunng_speichern.Text = "Auswertung speichern"
    Me.btn_Auswertunng_speichern.UseVisualStyleBackColor = true
    '
    'btn_Auswertung_anzeigen
    '
    Me.btn_Auswertung_anzeigen.Location = New System.Drawing.Point(201, 623)
    Me.btn_Auswertung_anzeigen.Name = "btn_Auswertung_anzeigen"
    Me.btn_Auswertung_anzeigen.Size = New System.Drawing.Size(184, 60)
    Me.btn_Auswertung_anzeigen.TabIndex = 3
    Me.btn_Auswertung_anzeigen.Text = "Auswertung anzeigen"
    Me.btn_Auswertung_anzeigen.UseVisualStyleBackColor = true
    '
    'txt_Rennname
    '
    Me.txt_Rennname.Location = New System.Drawing.Point(572, 29)
    Me.txt_Rennname.Name = "txt_Rennname"
    Me.txt_Rennname.Size = New System.Drawing.Size(622, 29)
    Me.txt_Rennname.TabIndex = 16
    Me.txt_Rennname.Text = "Name des Rennens"
    '
    'Label2
    '
    Me.Label2.AutoSize = true
    Me.Label2.Location = New System.Drawing.Point(457, 29)
    Me.Label2.Name = "Label2"
    Me.Label2.Size = New System.Drawing.Size(109, 24)
    Me.Label2.TabIndex = 17
    Me.Label2.Text = "Rennname:"
    '
    'OpenFileDialog_Rennergebnisse
    '
    Me.OpenFileDialog_Rennergebnisse.FileName = "OpenFileDialog1"
    '
    'lbl_DatumUhrzeit
    '
    Me.lbl_DatumUhrzeit.AutoSize = true
    Me.lbl_DatumUhrzeit.Location = New System.Drawing.Point(12, 641)
    Me.lbl_DatumUhrzeit.Name = "lbl_DatumUhrzeit"
    Me.lbl_DatumUhrzeit.Size = New System.Drawing.Size(122, 24)
    Me.lbl_DatumUhrzeit.TabIndex = 18
    Me.lbl_DatumUhrzeit.Text = "DatumUhrzeit"
    Me.lbl_DatumUhrzeit.Visible = false
    '
    'btn_addieren
    '
    Me.btn_addieren.Location = New System.Drawing.Point(450, 623)
    Me.btn_addieren.Name = "btn_addieren"
    Me.btn_addieren.Size = New System.Drawing.Size(184, 60)
    Me.btn_addieren.TabIndex = 19
    Me.btn_addieren.Text = "gleiche Fahrer addieren"
    Me.btn_addieren.UseVisualStyleBackColor = true
    Me.btn_addieren.Visible = false
    '
    'lbl_schnellste_Runde
    '
    Me.lbl_schnellste_Runde.AutoSize = true
    Me.lbl_schnellste_Runde.Location = New System.Drawing.Point(12, 574)
    Me.lbl_schnellste_Runde.Name = "lbl_schnellste_Runde"
    Me.lbl_schnellste_Runde.Size = New System.Drawing.Size(156, 24)
    Me.lbl_schnellste_Runde.TabIndex = 20
    Me.lbl_schnellste_Runde.Text = "schnellste Runde"
    '
    'form_Endauswertung
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(96!, 96!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
    Me.ClientSize = New System.Drawing.Size(1209, 737)
    Me.Controls.Add(Me.lbl_schnellste_Runde)
    Me.Controls.Add(Me.btn_addieren)
    Me.Controls.Add(Me.lbl_DatumUhrzeit)
    Me.Controls.Add(Me.Label2)
    Me.Controls.Add(Me.txt_Rennname)
    Me.Controls.Add(Me.btn_Auswertung_anzeigen)
    Me.Controls.Add(Me.btn_Auswertunng_speichern)
    Me.Controls.Add(Me.btn_Ergebnis_speichern)
    Me.Controls.Add(Me.btn_schließen)
    Me.Controls.Add(Me.lsv_Rennende)
    Me.Controls.Add(Me.lbl_Überschrift)
    Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Icon = CType(resources.GetObject("$this.Icon"),System.Drawing.Icon)
    Me.Margin = New System.Windows.Forms.Padding(6, 5, 6, 5)
    Me.MaximizeBox = false
    Me.MinimizeBox = false
    Me.Name = "form_Endauswertung"
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
    Me.Text = "Rennergebnis"
    Me.ResumeLayout(false)
    Me.PerformLayout

End Sub
    Friend WithEvents lbl_Überschrift As Label
    Friend WithEvents lsv_Rennende As ListView
    Friend WithEvents Platz As ColumnHeader
    Friend WithEvents Fahrername As ColumnHeader
    Friend WithEvents Fahrzeug As ColumnHeader
    Friend WithEvents Runden As ColumnHeader
    Friend WithEvents Meter As ColumnHeader
    Friend WithEvents besteRunde As ColumnHeader
    Friend WithEvents Zeitstrafen As ColumnHeader
    Friend WithEvents Zeit As ColumnHeader
    Friend WithEvents btn_schließen As Button
    Friend WithEvents btn_Ergebnis_speichern As Button
    Friend WithEvents btn_Auswertunng_speichern As Button
    Friend WithEvents btn_Auswertung_anzeigen As Button
    Friend WithEvents SaveFileDialog_Rennergebnisse As SaveFileDialog
    Friend WithEvents txt_Rennname As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents OpenFileDialog_Rennergebnisse As OpenFileDialog
    Friend WithEvents lbl_DatumUhrzeit As Label
    Friend WithEvents Fahrer_ID As ColumnHeader
    Friend WithEvents btn_addieren As Button
    Friend WithEvents lbl_schnellste_Runde As Label
End Class
