<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class form_Rennende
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(form_Rennende))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btn_Weiter = New System.Windows.Forms.Button()
        Me.btn_Auswertung = New System.Windows.Forms.Button()
        Me.btn_Meter_eingeben = New System.Windows.Forms.Button()
        Me.lsv_Laufende = New System.Windows.Forms.ListView()
        Me.col_Platz = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.col_Fahrername = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.col_Fahrzeug = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.col_Runden = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.col_Meter = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.col_besteRunde = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.col_Zeitstrafen = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.col_Zeit = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.col_Merker = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Label5 = New System.Windows.Forms.Label()
        Me.tmr_Bahnstrom_einschalten = New System.Windows.Forms.Timer(Me.components)
        Me.lbl_wechseldauer = New System.Windows.Forms.Label()
        Me.tmr_wechseldauer = New System.Windows.Forms.Timer(Me.components)
        Me.lbl_schnellste = New System.Windows.Forms.Label()
        Me.tmr_Sprachausgabe_Verzögerung = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(33, 29)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(181, 24)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "Ende des Rennlaufs"
        '
        'btn_Weiter
        '
        Me.btn_Weiter.Location = New System.Drawing.Point(584, 671)
        Me.btn_Weiter.Name = "btn_Weiter"
        Me.btn_Weiter.Size = New System.Drawing.Size(203, 79)
        Me.btn_Weiter.TabIndex = 0
        Me.btn_Weiter.Tag = ""
        Me.btn_Weiter.Text = "weiter"
        Me.btn_Weiter.UseVisualStyleBackColor = True
        '
        'btn_Auswertung
        '
        Me.btn_Auswertung.Location = New System.Drawing.Point(70, 671)
        Me.btn_Auswertung.Name = "btn_Auswertung"
        Me.btn_Auswertung.Size = New System.Drawing.Size(203, 79)
        Me.btn_Auswertung.TabIndex = 2
        Me.btn_Auswertung.Tag = ""
        Me.btn_Auswertung.Text = "Runden +/- und Detailsauswertung"
        Me.btn_Auswertung.UseVisualStyleBackColor = True
        '
        'btn_Meter_eingeben
        '
        Me.btn_Meter_eingeben.Location = New System.Drawing.Point(328, 671)
        Me.btn_Meter_eingeben.Name = "btn_Meter_eingeben"
        Me.btn_Meter_eingeben.Size = New System.Drawing.Size(203, 79)
        Me.btn_Meter_eingeben.TabIndex = 1
        Me.btn_Meter_eingeben.Tag = ""
        Me.btn_Meter_eingeben.Text = "Meter eingeben"
        Me.btn_Meter_eingeben.UseVisualStyleBackColor = True
        '
        'lsv_Laufende
        '
        Me.lsv_Laufende.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.col_Platz, Me.col_Fahrername, Me.col_Fahrzeug, Me.col_Runden, Me.col_Meter, Me.col_besteRunde, Me.col_Zeitstrafen, Me.col_Zeit, Me.col_Merker})
        Me.lsv_Laufende.HideSelection = False
        Me.lsv_Laufende.Location = New System.Drawing.Point(15, 77)
        Me.lsv_Laufende.Name = "lsv_Laufende"
        Me.lsv_Laufende.ShowItemToolTips = True
        Me.lsv_Laufende.Size = New System.Drawing.Size(1312, 470)
        Me.lsv_Laufende.TabIndex = 5
        Me.lsv_Laufende.UseCompatibleStateImageBehavior = False
        Me.lsv_Laufende.View = System.Windows.Forms.View.Details
        '
        'col_Platz
        '
        Me.col_Platz.Text = "Platz"
        '
        'col_Fahrername
        '
        Me.col_Fahrername.Text = "Fahrername"
        Me.col_Fahrername.Width = 200
        '
        'col_Fahrzeug
        '
        Me.col_Fahrzeug.Text = "Fahrzeug"
        Me.col_Fahrzeug.Width = 200
        '
        'col_Runden
        '
        Me.col_Runden.Text = "Runden"
        Me.col_Runden.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.col_Runden.Width = 120
        '
        'col_Meter
        '
        Me.col_Meter.Text = "Meter"
        Me.col_Meter.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.col_Meter.Width = 120
        '
        'col_besteRunde
        '
        Me.col_besteRunde.Text = "schnellste R."
        Me.col_besteRunde.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.col_besteRunde.Width = 150
        '
        'col_Zeitstrafen
        '
        Me.col_Zeitstrafen.Text = "Strafsekunden"
        Me.col_Zeitstrafen.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.col_Zeitstrafen.Width = 150
        '
        'col_Zeit
        '
        Me.col_Zeit.Text = "Zeit"
        Me.col_Zeit.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.col_Zeit.Width = 150
        '
        'col_Merker
        '
        Me.col_Merker.Text = "Anmerkung"
        Me.col_Merker.Width = 130
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(572, 549)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(752, 24)
        Me.Label5.TabIndex = 13
        Me.Label5.Text = "Anmerkung: Dis = Disqualifikation; Früh = Frühstart; Ziel = Zieldurchfahrt nach R" &
    "ennende"
        '
        'tmr_Bahnstrom_einschalten
        '
        Me.tmr_Bahnstrom_einschalten.Interval = 5000
        '
        'lbl_wechseldauer
        '
        Me.lbl_wechseldauer.AutoSize = True
        Me.lbl_wechseldauer.Font = New System.Drawing.Font("Microsoft Sans Serif", 72.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_wechseldauer.Location = New System.Drawing.Point(940, 659)
        Me.lbl_wechseldauer.Name = "lbl_wechseldauer"
        Me.lbl_wechseldauer.Size = New System.Drawing.Size(207, 108)
        Me.lbl_wechseldauer.TabIndex = 14
        Me.lbl_wechseldauer.Text = "999"
        Me.lbl_wechseldauer.Visible = False
        '
        'tmr_wechseldauer
        '
        Me.tmr_wechseldauer.Interval = 1000
        '
        'lbl_schnellste
        '
        Me.lbl_schnellste.AutoSize = True
        Me.lbl_schnellste.Location = New System.Drawing.Point(33, 601)
        Me.lbl_schnellste.Name = "lbl_schnellste"
        Me.lbl_schnellste.Size = New System.Drawing.Size(156, 24)
        Me.lbl_schnellste.TabIndex = 15
        Me.lbl_schnellste.Text = "schnellste Runde"
        '
        'tmr_Sprachausgabe_Verzögerung
        '
        Me.tmr_Sprachausgabe_Verzögerung.Interval = 3000
        '
        'form_Rennende
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(11.0!, 24.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1346, 814)
        Me.Controls.Add(Me.lbl_schnellste)
        Me.Controls.Add(Me.lbl_wechseldauer)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btn_Weiter)
        Me.Controls.Add(Me.btn_Auswertung)
        Me.Controls.Add(Me.btn_Meter_eingeben)
        Me.Controls.Add(Me.lsv_Laufende)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(6)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "form_Rennende"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Ende des Laufs"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As Label
    Friend WithEvents btn_Weiter As Button
    Friend WithEvents btn_Auswertung As Button
    Friend WithEvents btn_Meter_eingeben As Button
    Friend WithEvents lsv_Laufende As ListView
    Friend WithEvents col_Platz As ColumnHeader
    Friend WithEvents col_Fahrername As ColumnHeader
    Friend WithEvents col_Fahrzeug As ColumnHeader
    Friend WithEvents col_Runden As ColumnHeader
    Friend WithEvents col_Meter As ColumnHeader
    Friend WithEvents col_besteRunde As ColumnHeader
    Friend WithEvents col_Zeit As ColumnHeader
    Friend WithEvents col_Zeitstrafen As ColumnHeader
    Friend WithEvents col_Merker As ColumnHeader
    Friend WithEvents Label5 As Label
    Friend WithEvents tmr_Bahnstrom_einschalten As Timer
    Friend WithEvents lbl_wechseldauer As Label
    Friend WithEvents tmr_wechseldauer As Timer
    Friend WithEvents lbl_schnellste As Label
    Friend WithEvents tmr_Sprachausgabe_Verzögerung As Timer
End Class
