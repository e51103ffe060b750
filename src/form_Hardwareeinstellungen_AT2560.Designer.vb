<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class form_Hardwareeinstellungen_AT2560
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(form_Hardwareeinstellungen_AT2560))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btn_ok = New System.Windows.Forms.Button()
        Me.btn_abbrechen = New System.Windows.Forms.Button()
        Me.lsv_Sensoren = New System.Windows.Forms.ListView()
        Me.col_Sensorart = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.col_Pin = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.lsb_Arduino_Status = New System.Windows.Forms.ListBox()
        Me.tmr_Arduino_Einstellungen = New System.Windows.Forms.Timer(Me.components)
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.tmr_Farben_Sensoranzeige_zurücksetzen = New System.Windows.Forms.Timer(Me.components)
        Me.Label2 = New System.Windows.Forms.Label()
        Me.grp_Signalausgabe = New System.Windows.Forms.GroupBox()
        Me.chk_Ampel_alle = New System.Windows.Forms.CheckBox()
        Me.chk_Signal_Rennende = New System.Windows.Forms.CheckBox()
        Me.chk_Ampel_Chaos = New System.Windows.Forms.CheckBox()
        Me.chk_Ampel_grün = New System.Windows.Forms.CheckBox()
        Me.chk_Ampel5 = New System.Windows.Forms.CheckBox()
        Me.chk_Ampel4 = New System.Windows.Forms.CheckBox()
        Me.chk_Ampel3 = New System.Windows.Forms.CheckBox()
        Me.chk_Ampel2 = New System.Windows.Forms.CheckBox()
        Me.chk_Ampel1 = New System.Windows.Forms.CheckBox()
        Me.grp_Bahnstrom = New System.Windows.Forms.GroupBox()
        Me.chk_Bahnstrom_alle = New System.Windows.Forms.CheckBox()
        Me.chk_bahnstrom6 = New System.Windows.Forms.CheckBox()
        Me.chk_bahnstrom5 = New System.Windows.Forms.CheckBox()
        Me.chk_bahnstrom4 = New System.Windows.Forms.CheckBox()
        Me.chk_bahnstrom3 = New System.Windows.Forms.CheckBox()
        Me.chk_bahnstrom2 = New System.Windows.Forms.CheckBox()
        Me.chk_bahnstrom1 = New System.Windows.Forms.CheckBox()
        Me.lsv_Sensoren_kopie = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.txt_AT2560Datei = New System.Windows.Forms.TextBox()
        Me.MenuStrip_AT2560 = New System.Windows.Forms.MenuStrip()
        Me.EinstellungsdateiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DateiLadenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DateiSpeichernToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DateiLöschenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AmpelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LinksNachRechtsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RechtsNachLinksToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SensorenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SensorenHinzufügenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SensorenEntfernenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StandardeinstellungenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SpurigToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SpurigToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SpurigToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ChaostasterZufügenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.EinrichtungsassitentStartenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.COM_PortsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LisToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.COMPortWählenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripComboBox1 = New System.Windows.Forms.ToolStripComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cbo_Bahnstromumkehrung = New System.Windows.Forms.ComboBox()
        Me.btn_testbetrieb = New System.Windows.Forms.Button()
        Me.txt_COMPORT = New System.Windows.Forms.TextBox()
        Me.tmr_Sensoren_nach_Reset_neu_einstellen = New System.Windows.Forms.Timer(Me.components)
        Me.grp_Signalausgabe.SuspendLayout()
        Me.grp_Bahnstrom.SuspendLayout()
        Me.MenuStrip_AT2560.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = true
        Me.Label1.Location = New System.Drawing.Point(42, 50)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(98, 24)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "COM-Port:"
        '
        'btn_ok
        '
        Me.btn_ok.Location = New System.Drawing.Point(867, 656)
        Me.btn_ok.Name = "btn_ok"
        Me.btn_ok.Size = New System.Drawing.Size(156, 69)
        Me.btn_ok.TabIndex = 2
        Me.btn_ok.Text = "OK"
        Me.btn_ok.UseVisualStyleBackColor = true
        '
        'btn_abbrechen
        '
        Me.btn_abbrechen.Location = New System.Drawing.Point(692, 656)
        Me.btn_abbrechen.Name = "btn_abbrechen"
        Me.btn_abbrechen.Size = New System.Drawing.Size(156, 69)
        Me.btn_abbrechen.TabIndex = 3
        Me.btn_abbrechen.Text = "abbrechen"
        Me.btn_abbrechen.UseVisualStyleBackColor = true
        '
        'lsv_Sensoren
        '
        Me.lsv_Sensoren.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.col_Sensorart, Me.col_Pin})
        Me.lsv_Sensoren.FullRowSelect = true
        Me.lsv_Sensoren.GridLines = true
        Me.lsv_Sensoren.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lsv_Sensoren.HideSelection = false
        Me.lsv_Sensoren.Location = New System.Drawing.Point(21, 103)
        Me.lsv_Sensoren.MultiSelect = false
        Me.lsv_Sensoren.Name = "lsv_Sensoren"
        Me.lsv_Sensoren.Size = New System.Drawing.Size(330, 568)
        Me.lsv_Sensoren.TabIndex = 8
        Me.lsv_Sensoren.UseCompatibleStateImageBehavior = false
        Me.lsv_Sensoren.View = System.Windows.Forms.View.Details
        '
        'col_Sensorart
        '
        Me.col_Sensorart.Text = "Sensorart"
        Me.col_Sensorart.Width = 250
        '
        'col_Pin
        '
        Me.col_Pin.Text = "Pin"
        '
        'lsb_Arduino_Status
        '
        Me.lsb_Arduino_Status.Font = New System.Drawing.Font("Microsoft Sans Serif", 12!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lsb_Arduino_Status.ItemHeight = 20
        Me.lsb_Arduino_Status.Location = New System.Drawing.Point(675, 74)
        Me.lsb_Arduino_Status.Name = "lsb_Arduino_Status"
        Me.lsb_Arduino_Status.Size = New System.Drawing.Size(348, 344)
        Me.lsb_Arduino_Status.TabIndex = 12
        '
        'tmr_Arduino_Einstellungen
        '
        Me.tmr_Arduino_Einstellungen.Interval = 50
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(691, 431)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(154, 45)
        Me.Button3.TabIndex = 14
        Me.Button3.Text = "Version :V;"
        Me.Button3.UseVisualStyleBackColor = true
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(851, 431)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(154, 45)
        Me.Button4.TabIndex = 15
        Me.Button4.Text = "Reset :R;"
        Me.Button4.UseVisualStyleBackColor = true
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(691, 486)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(154, 45)
        Me.Button5.TabIndex = 16
        Me.Button5.Text = "Timestamp :T;"
        Me.Button5.UseVisualStyleBackColor = true
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(851, 486)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(154, 44)
        Me.Button6.TabIndex = 17
        Me.Button6.Text = "Startsignal :S;"
        Me.Button6.UseVisualStyleBackColor = true
        '
        'tmr_Farben_Sensoranzeige_zurücksetzen
        '
        Me.tmr_Farben_Sensoranzeige_zurücksetzen.Interval = 300
        '
        'Label2
        '
        Me.Label2.AutoSize = true
        Me.Label2.Location = New System.Drawing.Point(687, 45)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(121, 24)
        Me.Label2.TabIndex = 18
        Me.Label2.Text = "Statusfenster:"
        '
        'grp_Signalausgabe
        '
        Me.grp_Signalausgabe.Controls.Add(Me.chk_Ampel_alle)
        Me.grp_Signalausgabe.Controls.Add(Me.chk_Signal_Rennende)
        Me.grp_Signalausgabe.Controls.Add(Me.chk_Ampel_Chaos)
        Me.grp_Signalausgabe.Controls.Add(Me.chk_Ampel_grün)
        Me.grp_Signalausgabe.Controls.Add(Me.chk_Ampel5)
        Me.grp_Signalausgabe.Controls.Add(Me.chk_Ampel4)
        Me.grp_Signalausgabe.Controls.Add(Me.chk_Ampel3)
        Me.grp_Signalausgabe.Controls.Add(Me.chk_Ampel2)
        Me.grp_Signalausgabe.Controls.Add(Me.chk_Ampel1)
        Me.grp_Signalausgabe.Location = New System.Drawing.Point(396, 47)
        Me.grp_Signalausgabe.Name = "grp_Signalausgabe"
        Me.grp_Signalausgabe.Size = New System.Drawing.Size(233, 346)
        Me.grp_Signalausgabe.TabIndex = 29
        Me.grp_Signalausgabe.TabStop = false
        Me.grp_Signalausgabe.Text = "Signalausgabe"
        '
        'chk_Ampel_alle
        '
        Me.chk_Ampel_alle.AutoSize = true
        Me.chk_Ampel_alle.Location = New System.Drawing.Point(24, 308)
        Me.chk_Ampel_alle.Name = "chk_Ampel_alle"
        Me.chk_Ampel_alle.Size = New System.Drawing.Size(178, 28)
        Me.chk_Ampel_alle.TabIndex = 37
        Me.chk_Ampel_alle.Text = "alle Ampelsignale"
        Me.chk_Ampel_alle.UseVisualStyleBackColor = true
        '
        'chk_Signal_Rennende
        '
        Me.chk_Signal_Rennende.AutoSize = true
        Me.chk_Signal_Rennende.Location = New System.Drawing.Point(24, 274)
        Me.chk_Signal_Rennende.Name = "chk_Signal_Rennende"
        Me.chk_Signal_Rennende.Size = New System.Drawing.Size(176, 28)
        Me.chk_Signal_Rennende.TabIndex = 36
        Me.chk_Signal_Rennende.Text = "Signal Rennende"
        Me.chk_Signal_Rennende.UseVisualStyleBackColor = true
        '
        'chk_Ampel_Chaos
        '
        Me.chk_Ampel_Chaos.AutoSize = true
        Me.chk_Ampel_Chaos.Location = New System.Drawing.Point(24, 240)
        Me.chk_Ampel_Chaos.Name = "chk_Ampel_Chaos"
        Me.chk_Ampel_Chaos.Size = New System.Drawing.Size(132, 28)
        Me.chk_Ampel_Chaos.TabIndex = 35
        Me.chk_Ampel_Chaos.Text = "Chaossignal"
        Me.chk_Ampel_Chaos.UseVisualStyleBackColor = true
        '
        'chk_Ampel_grün
        '
        Me.chk_Ampel_grün.AutoSize = true
        Me.chk_Ampel_grün.Location = New System.Drawing.Point(24, 206)
        Me.chk_Ampel_grün.Name = "chk_Ampel_grün"
        Me.chk_Ampel_grün.Size = New System.Drawing.Size(128, 28)
        Me.chk_Ampel_grün.TabIndex = 34
        Me.chk_Ampel_grün.Text = "Ampel grün"
        Me.chk_Ampel_grün.UseVisualStyleBackColor = true
        '
        'chk_Ampel5
        '
        Me.chk_Ampel5.AutoSize = true
        Me.chk_Ampel5.Location = New System.Drawing.Point(24, 172)
        Me.chk_Ampel5.Name = "chk_Ampel5"
        Me.chk_Ampel5.Size = New System.Drawing.Size(125, 28)
        Me.chk_Ampel5.TabIndex = 33
        Me.chk_Ampel5.Text = "Ampel rot 5"
        Me.chk_Ampel5.UseVisualStyleBackColor = true
        '
        'chk_Ampel4
        '
        Me.chk_Ampel4.AutoSize = true
        Me.chk_Ampel4.Location = New System.Drawing.Point(22, 138)
        Me.chk_Ampel4.Name = "chk_Ampel4"
        Me.chk_Ampel4.Size = New System.Drawing.Size(125, 28)
        Me.chk_Ampel4.TabIndex = 32
        Me.chk_Ampel4.Text = "Ampel rot 4"
        Me.chk_Ampel4.UseVisualStyleBackColor = true
        '
        'chk_Ampel3
        '
        Me.chk_Ampel3.AutoSize = true
        Me.chk_Ampel3.Location = New System.Drawing.Point(22, 104)
        Me.chk_Ampel3.Name = "chk_Ampel3"
        Me.chk_Ampel3.Size = New System.Drawing.Size(125, 28)
        Me.chk_Ampel3.TabIndex = 31
        Me.chk_Ampel3.Text = "Ampel rot 3"
        Me.chk_Ampel3.UseVisualStyleBackColor = true
        '
        'chk_Ampel2
        '
        Me.chk_Ampel2.AutoSize = true
        Me.chk_Ampel2.Location = New System.Drawing.Point(22, 70)
        Me.chk_Ampel2.Name = "chk_Ampel2"
        Me.chk_Ampel2.Size = New System.Drawing.Size(125, 28)
        Me.chk_Ampel2.TabIndex = 30
        Me.chk_Ampel2.Text = "Ampel rot 2"
        Me.chk_Ampel2.UseVisualStyleBackColor = true
        '
        'chk_Ampel1
        '
        Me.chk_Ampel1.AutoSize = true
        Me.chk_Ampel1.Location = New System.Drawing.Point(22, 36)
        Me.chk_Ampel1.Name = "chk_Ampel1"
        Me.chk_Ampel1.Size = New System.Drawing.Size(125, 28)
        Me.chk_Ampel1.TabIndex = 29
        Me.chk_Ampel1.Text = "Ampel rot 1"
        Me.chk_Ampel1.UseVisualStyleBackColor = true
        '
        'grp_Bahnstrom
        '
        Me.grp_Bahnstrom.Controls.Add(Me.chk_Bahnstrom_alle)
        Me.grp_Bahnstrom.Controls.Add(Me.chk_bahnstrom6)
        Me.grp_Bahnstrom.Controls.Add(Me.chk_bahnstrom5)
        Me.grp_Bahnstrom.Controls.Add(Me.chk_bahnstrom4)
        Me.grp_Bahnstrom.Controls.Add(Me.chk_bahnstrom3)
        Me.grp_Bahnstrom.Controls.Add(Me.chk_bahnstrom2)
        Me.grp_Bahnstrom.Controls.Add(Me.chk_bahnstrom1)
        Me.grp_Bahnstrom.Location = New System.Drawing.Point(396, 399)
        Me.grp_Bahnstrom.Name = "grp_Bahnstrom"
        Me.grp_Bahnstrom.Size = New System.Drawing.Size(233, 285)
        Me.grp_Bahnstrom.TabIndex = 30
        Me.grp_Bahnstrom.TabStop = false
        Me.grp_Bahnstrom.Text = "Bahnstrom"
        '
        'chk_Bahnstrom_alle
        '
        Me.chk_Bahnstrom_alle.AutoSize = true
        Me.chk_Bahnstrom_alle.Location = New System.Drawing.Point(24, 244)
        Me.chk_Bahnstrom_alle.Name = "chk_Bahnstrom_alle"
        Me.chk_Bahnstrom_alle.Size = New System.Drawing.Size(153, 28)
        Me.chk_Bahnstrom_alle.TabIndex = 36
        Me.chk_Bahnstrom_alle.Text = "Bahnstrom alle"
        Me.chk_Bahnstrom_alle.UseVisualStyleBackColor = true
        '
        'chk_bahnstrom6
        '
        Me.chk_bahnstrom6.AutoSize = true
        Me.chk_bahnstrom6.Location = New System.Drawing.Point(24, 210)
        Me.chk_bahnstrom6.Name = "chk_bahnstrom6"
        Me.chk_bahnstrom6.Size = New System.Drawing.Size(179, 28)
        Me.chk_bahnstrom6.TabIndex = 35
        Me.chk_bahnstrom6.Text = "Bahnstrom Spur 6"
        Me.chk_bahnstrom6.UseVisualStyleBackColor = true
        '
        'chk_bahnstrom5
        '
        Me.chk_bahnstrom5.AutoSize = true
        Me.chk_bahnstrom5.Location = New System.Drawing.Point(24, 176)
        Me.chk_bahnstrom5.Name = "chk_bahnstrom5"
        Me.chk_bahnstrom5.Size = New System.Drawing.Size(179, 28)
        Me.chk_bahnstrom5.TabIndex = 34
        Me.chk_bahnstrom5.Text = "Bahnstrom Spur 5"
        Me.chk_bahnstrom5.UseVisualStyleBackColor = true
        '
        'chk_bahnstrom4
        '
        Me.chk_bahnstrom4.AutoSize = true
        Me.chk_bahnstrom4.Location = New System.Drawing.Point(24, 142)
        Me.chk_bahnstrom4.Name = "chk_bahnstrom4"
        Me.chk_bahnstrom4.Size = New System.Drawing.Size(179, 28)
        Me.chk_bahnstrom4.TabIndex = 33
        Me.chk_bahnstrom4.Text = "Bahnstrom Spur 4"
        Me.chk_bahnstrom4.UseVisualStyleBackColor = true
        '
        'chk_bahnstrom3
        '
        Me.chk_bahnstrom3.AutoSize = true
        Me.chk_bahnstrom3.Location = New System.Drawing.Point(24, 108)
        Me.chk_bahnstrom3.Name = "chk_bahnstrom3"
        Me.chk_bahnstrom3.Size = New System.Drawing.Size(179, 28)
        Me.chk_bahnstrom3.TabIndex = 32
        Me.chk_bahnstrom3.Text = "Bahnstrom Spur 3"
        Me.chk_bahnstrom3.UseVisualStyleBackColor = true
        '
        'chk_bahnstrom2
        '
        Me.chk_bahnstrom2.AutoSize = true
        Me.chk_bahnstrom2.Location = New System.Drawing.Point(24, 74)
        Me.chk_bahnstrom2.Name = "chk_bahnstrom2"
        Me.chk_bahnstrom2.Size = New System.Drawing.Size(179, 28)
        Me.chk_bahnstrom2.TabIndex = 31
        Me.chk_bahnstrom2.Text = "Bahnstrom Spur 2"
        Me.chk_bahnstrom2.UseVisualStyleBackColor = true
        '
        'chk_bahnstrom1
        '
        Me.chk_bahnstrom1.AutoSize = true
        Me.chk_bahnstrom1.Location = New System.Drawing.Point(24, 40)
        Me.chk_bahnstrom1.Name = "chk_bahnstrom1"
        Me.chk_bahnstrom1.Size = New System.Drawing.Size(179, 28)
        Me.chk_bahnstrom1.TabIndex = 30
        Me.chk_bahnstrom1.Text = "Bahnstrom Spur 1"
        Me.chk_bahnstrom1.UseVisualStyleBackColor = true
        '
        'lsv_Sensoren_kopie
        '
        Me.lsv_Sensoren_kopie.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2})
        Me.lsv_Sensoren_kopie.FullRowSelect = true
        Me.lsv_Sensoren_kopie.GridLines = true
        Me.lsv_Sensoren_kopie.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lsv_Sensoren_kopie.HideSelection = false
        Me.lsv_Sensoren_kopie.Location = New System.Drawing.Point(42, 112)
        Me.lsv_Sensoren_kopie.MultiSelect = false
        Me.lsv_Sensoren_kopie.Name = "lsv_Sensoren_kopie"
        Me.lsv_Sensoren_kopie.Size = New System.Drawing.Size(326, 407)
        Me.lsv_Sensoren_kopie.TabIndex = 31
        Me.lsv_Sensoren_kopie.UseCompatibleStateImageBehavior = false
        Me.lsv_Sensoren_kopie.View = System.Windows.Forms.View.Details
        Me.lsv_Sensoren_kopie.Visible = false
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Sensorart"
        Me.ColumnHeader1.Width = 250
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Pin"
        '
        'txt_AT2560Datei
        '
        Me.txt_AT2560Datei.Location = New System.Drawing.Point(272, 701)
        Me.txt_AT2560Datei.Name = "txt_AT2560Datei"
        Me.txt_AT2560Datei.ReadOnly = true
        Me.txt_AT2560Datei.Size = New System.Drawing.Size(357, 29)
        Me.txt_AT2560Datei.TabIndex = 32
        '
        'MenuStrip_AT2560
        '
        Me.MenuStrip_AT2560.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.MenuStrip_AT2560.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EinstellungsdateiToolStripMenuItem, Me.AmpelToolStripMenuItem, Me.SensorenToolStripMenuItem, Me.StandardeinstellungenToolStripMenuItem, Me.EinrichtungsassitentStartenToolStripMenuItem, Me.COM_PortsToolStripMenuItem})
        Me.MenuStrip_AT2560.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip_AT2560.Name = "MenuStrip_AT2560"
        Me.MenuStrip_AT2560.Size = New System.Drawing.Size(1075, 33)
        Me.MenuStrip_AT2560.TabIndex = 33
        Me.MenuStrip_AT2560.Text = "MenuStrip1"
        '
        'EinstellungsdateiToolStripMenuItem
        '
        Me.EinstellungsdateiToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DateiLadenToolStripMenuItem, Me.DateiSpeichernToolStripMenuItem, Me.DateiLöschenToolStripMenuItem})
        Me.EinstellungsdateiToolStripMenuItem.Name = "EinstellungsdateiToolStripMenuItem"
        Me.EinstellungsdateiToolStripMenuItem.Size = New System.Drawing.Size(167, 29)
        Me.EinstellungsdateiToolStripMenuItem.Text = "Einstellungsdatei"
        '
        'DateiLadenToolStripMenuItem
        '
        Me.DateiLadenToolStripMenuItem.Name = "DateiLadenToolStripMenuItem"
        Me.DateiLadenToolStripMenuItem.Size = New System.Drawing.Size(215, 30)
        Me.DateiLadenToolStripMenuItem.Text = "Datei laden"
        '
        'DateiSpeichernToolStripMenuItem
        '
        Me.DateiSpeichernToolStripMenuItem.Name = "DateiSpeichernToolStripMenuItem"
        Me.DateiSpeichernToolStripMenuItem.Size = New System.Drawing.Size(215, 30)
        Me.DateiSpeichernToolStripMenuItem.Text = "Datei speichern"
        '
        'DateiLöschenToolStripMenuItem
        '
        Me.DateiLöschenToolStripMenuItem.Name = "DateiLöschenToolStripMenuItem"
        Me.DateiLöschenToolStripMenuItem.Size = New System.Drawing.Size(215, 30)
        Me.DateiLöschenToolStripMenuItem.Text = "Datei löschen"
        '
        'AmpelToolStripMenuItem
        '
        Me.AmpelToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LinksNachRechtsToolStripMenuItem, Me.RechtsNachLinksToolStripMenuItem})
        Me.AmpelToolStripMenuItem.Name = "AmpelToolStripMenuItem"
        Me.AmpelToolStripMenuItem.Size = New System.Drawing.Size(78, 29)
        Me.AmpelToolStripMenuItem.Text = "Ampel"
        '
        'LinksNachRechtsToolStripMenuItem
        '
        Me.LinksNachRechtsToolStripMenuItem.Name = "LinksNachRechtsToolStripMenuItem"
        Me.LinksNachRechtsToolStripMenuItem.Size = New System.Drawing.Size(224, 30)
        Me.LinksNachRechtsToolStripMenuItem.Text = "links nach rechts"
        '
        'RechtsNachLinksToolStripMenuItem
        '
        Me.RechtsNachLinksToolStripMenuItem.Name = "RechtsNachLinksToolStripMenuItem"
        Me.RechtsNachLinksToolStripMenuItem.Size = New System.Drawing.Size(224, 30)
        Me.RechtsNachLinksToolStripMenuItem.Text = "rechts nach links"
        '
        'SensorenToolStripMenuItem
        '
        Me.SensorenToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SensorenHinzufügenToolStripMenuItem, Me.SensorenEntfernenToolStripMenuItem})
        Me.SensorenToolStripMenuItem.Name = "SensorenToolStripMenuItem"
        Me.SensorenToolStripMenuItem.Size = New System.Drawing.Size(176, 29)
        Me.SensorenToolStripMenuItem.Text = "Sensoren u. Taster"
        '
        'SensorenHinzufügenToolStripMenuItem
        '
        Me.SensorenHinzufügenToolStripMenuItem.Name = "SensorenHinzufügenToolStripMenuItem"
        Me.SensorenHinzufügenToolStripMenuItem.Size = New System.Drawing.Size(180, 30)
        Me.SensorenHinzufügenToolStripMenuItem.Text = "hinzufügen"
        '
        'SensorenEntfernenToolStripMenuItem
        '
        Me.SensorenEntfernenToolStripMenuItem.Name = "SensorenEntfernenToolStripMenuItem"
        Me.SensorenEntfernenToolStripMenuItem.Size = New System.Drawing.Size(180, 30)
        Me.SensorenEntfernenToolStripMenuItem.Text = "entfernen"
        '
        'StandardeinstellungenToolStripMenuItem
        '
        Me.StandardeinstellungenToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SpurigToolStripMenuItem, Me.SpurigToolStripMenuItem1, Me.SpurigToolStripMenuItem2, Me.ChaostasterZufügenToolStripMenuItem})
        Me.StandardeinstellungenToolStripMenuItem.Name = "StandardeinstellungenToolStripMenuItem"
        Me.StandardeinstellungenToolStripMenuItem.Size = New System.Drawing.Size(213, 29)
        Me.StandardeinstellungenToolStripMenuItem.Text = "Standardeinstellungen"
        '
        'SpurigToolStripMenuItem
        '
        Me.SpurigToolStripMenuItem.Name = "SpurigToolStripMenuItem"
        Me.SpurigToolStripMenuItem.Size = New System.Drawing.Size(257, 30)
        Me.SpurigToolStripMenuItem.Text = "2spurig"
        '
        'SpurigToolStripMenuItem1
        '
        Me.SpurigToolStripMenuItem1.Name = "SpurigToolStripMenuItem1"
        Me.SpurigToolStripMenuItem1.Size = New System.Drawing.Size(257, 30)
        Me.SpurigToolStripMenuItem1.Text = "4spurig"
        '
        'SpurigToolStripMenuItem2
        '
        Me.SpurigToolStripMenuItem2.Name = "SpurigToolStripMenuItem2"
        Me.SpurigToolStripMenuItem2.Size = New System.Drawing.Size(257, 30)
        Me.SpurigToolStripMenuItem2.Text = "6spurig"
        '
        'ChaostasterZufügenToolStripMenuItem
        '
        Me.ChaostasterZufügenToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem2, Me.ToolStripMenuItem3, Me.ToolStripMenuItem4, Me.ToolStripMenuItem5})
        Me.ChaostasterZufügenToolStripMenuItem.Name = "ChaostasterZufügenToolStripMenuItem"
        Me.ChaostasterZufügenToolStripMenuItem.Size = New System.Drawing.Size(257, 30)
        Me.ChaostasterZufügenToolStripMenuItem.Text = "Chaostaster zufügen"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(148, 30)
        Me.ToolStripMenuItem2.Text = "1 Taster"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(148, 30)
        Me.ToolStripMenuItem3.Text = "2 Taster"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(148, 30)
        Me.ToolStripMenuItem4.Text = "3 Taster"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(148, 30)
        Me.ToolStripMenuItem5.Text = "4 Taster"
        '
        'EinrichtungsassitentStartenToolStripMenuItem
        '
        Me.EinrichtungsassitentStartenToolStripMenuItem.Name = "EinrichtungsassitentStartenToolStripMenuItem"
        Me.EinrichtungsassitentStartenToolStripMenuItem.Size = New System.Drawing.Size(201, 29)
        Me.EinrichtungsassitentStartenToolStripMenuItem.Text = "Einrichtungsassistent"
        '
        'COM_PortsToolStripMenuItem
        '
        Me.COM_PortsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LisToolStripMenuItem, Me.COMPortWählenToolStripMenuItem})
        Me.COM_PortsToolStripMenuItem.Name = "COM_PortsToolStripMenuItem"
        Me.COM_PortsToolStripMenuItem.Size = New System.Drawing.Size(116, 29)
        Me.COM_PortsToolStripMenuItem.Text = "COM-Ports"
        '
        'LisToolStripMenuItem
        '
        Me.LisToolStripMenuItem.Name = "LisToolStripMenuItem"
        Me.LisToolStripMenuItem.Size = New System.Drawing.Size(236, 30)
        Me.LisToolStripMenuItem.Text = "Liste neu erstellen"
        '
        'COMPortWählenToolStripMenuItem
        '
        Me.COMPortWählenToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripComboBox1})
        Me.COMPortWählenToolStripMenuItem.Name = "COMPortWählenToolStripMenuItem"
        Me.COMPortWählenToolStripMenuItem.Size = New System.Drawing.Size(236, 30)
        Me.COMPortWählenToolStripMenuItem.Text = "COM-Port wählen"
        '
        'ToolStripComboBox1
        '
        Me.ToolStripComboBox1.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.ToolStripComboBox1.Name = "ToolStripComboBox1"
        Me.ToolStripComboBox1.Size = New System.Drawing.Size(121, 33)
        '
        'Label3
        '
        Me.Label3.AutoSize = true
        Me.Label3.Location = New System.Drawing.Point(17, 704)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(233, 24)
        Me.Label3.TabIndex = 34
        Me.Label3.Text = "AT-2560 Einstellungsdatei:"
        '
        'cbo_Bahnstromumkehrung
        '
        Me.cbo_Bahnstromumkehrung.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_Bahnstromumkehrung.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbo_Bahnstromumkehrung.FormattingEnabled = true
        Me.cbo_Bahnstromumkehrung.Items.AddRange(New Object() {"Abschaltung normal", "Abschaltung umkehren"})
        Me.cbo_Bahnstromumkehrung.Location = New System.Drawing.Point(691, 605)
        Me.cbo_Bahnstromumkehrung.Name = "cbo_Bahnstromumkehrung"
        Me.cbo_Bahnstromumkehrung.Size = New System.Drawing.Size(314, 32)
        Me.cbo_Bahnstromumkehrung.TabIndex = 35
        '
        'btn_testbetrieb
        '
        Me.btn_testbetrieb.Location = New System.Drawing.Point(691, 541)
        Me.btn_testbetrieb.Name = "btn_testbetrieb"
        Me.btn_testbetrieb.Size = New System.Drawing.Size(313, 45)
        Me.btn_testbetrieb.TabIndex = 36
        Me.btn_testbetrieb.Text = "IR-Sensoren Testmodus"
        Me.btn_testbetrieb.UseVisualStyleBackColor = true
        '
        'txt_COMPORT
        '
        Me.txt_COMPORT.Location = New System.Drawing.Point(148, 47)
        Me.txt_COMPORT.Name = "txt_COMPORT"
        Me.txt_COMPORT.ReadOnly = true
        Me.txt_COMPORT.Size = New System.Drawing.Size(102, 29)
        Me.txt_COMPORT.TabIndex = 37
        '
        'tmr_Sensoren_nach_Reset_neu_einstellen
        '
        Me.tmr_Sensoren_nach_Reset_neu_einstellen.Interval = 2000
        '
        'form_Hardwareeinstellungen_AT2560
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(11!, 24!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ClientSize = New System.Drawing.Size(1075, 769)
        Me.ControlBox = false
        Me.Controls.Add(Me.txt_COMPORT)
        Me.Controls.Add(Me.btn_testbetrieb)
        Me.Controls.Add(Me.grp_Bahnstrom)
        Me.Controls.Add(Me.cbo_Bahnstromumkehrung)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txt_AT2560Datei)
        Me.Controls.Add(Me.grp_Signalausgabe)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.lsb_Arduino_Status)
        Me.Controls.Add(Me.lsv_Sensoren)
        Me.Controls.Add(Me.btn_abbrechen)
        Me.Controls.Add(Me.btn_ok)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lsv_Sensoren_kopie)
        Me.Controls.Add(Me.MenuStrip_AT2560)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"),System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip_AT2560
        Me.Margin = New System.Windows.Forms.Padding(6)
        Me.Name = "form_Hardwareeinstellungen_AT2560"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "AT2560 USB Hardwareeinstellungen"
        Me.grp_Signalausgabe.ResumeLayout(false)
        Me.grp_Signalausgabe.PerformLayout
        Me.grp_Bahnstrom.ResumeLayout(false)
        Me.grp_Bahnstrom.PerformLayout
        Me.MenuStrip_AT2560.ResumeLayout(false)
        Me.MenuStrip_AT2560.PerformLayout
        Me.ResumeLayout(false)
        Me.PerformLayout

End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btn_ok As System.Windows.Forms.Button
    Friend WithEvents btn_abbrechen As System.Windows.Forms.Button
    Friend WithEvents lsv_Sensoren As System.Windows.Forms.ListView
    Friend WithEvents col_Sensorart As System.Windows.Forms.ColumnHeader
    Friend WithEvents col_Pin As System.Windows.Forms.ColumnHeader
    Friend WithEvents lsb_Arduino_Status As System.Windows.Forms.ListBox
    Friend WithEvents tmr_Arduino_Einstellungen As System.Windows.Forms.Timer
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents tmr_Farben_Sensoranzeige_zurücksetzen As System.Windows.Forms.Timer
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents grp_Signalausgabe As System.Windows.Forms.GroupBox
    Friend WithEvents chk_Signal_Rennende As System.Windows.Forms.CheckBox
    Friend WithEvents chk_Ampel_Chaos As System.Windows.Forms.CheckBox
    Friend WithEvents chk_Ampel_grün As System.Windows.Forms.CheckBox
    Friend WithEvents chk_Ampel5 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_Ampel4 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_Ampel3 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_Ampel2 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_Ampel1 As System.Windows.Forms.CheckBox
    Friend WithEvents grp_Bahnstrom As System.Windows.Forms.GroupBox
    Friend WithEvents chk_Bahnstrom_alle As System.Windows.Forms.CheckBox
    Friend WithEvents chk_bahnstrom6 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_bahnstrom5 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_bahnstrom4 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_bahnstrom3 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_bahnstrom2 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_bahnstrom1 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_Ampel_alle As System.Windows.Forms.CheckBox
    Friend WithEvents lsv_Sensoren_kopie As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents txt_AT2560Datei As System.Windows.Forms.TextBox
    Friend WithEvents MenuStrip_AT2560 As System.Windows.Forms.MenuStrip
    Friend WithEvents SensorenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SensorenHinzufügenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SensorenEntfernenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EinstellungsdateiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DateiLadenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DateiSpeichernToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DateiLöschenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EinrichtungsassitentStartenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cbo_Bahnstromumkehrung As System.Windows.Forms.ComboBox
    Friend WithEvents btn_testbetrieb As System.Windows.Forms.Button
    Friend WithEvents StandardeinstellungenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SpurigToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SpurigToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SpurigToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ChaostasterZufügenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AmpelToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LinksNachRechtsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RechtsNachLinksToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents COM_PortsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LisToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents COMPortWählenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripComboBox1 As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents txt_COMPORT As System.Windows.Forms.TextBox
    Friend WithEvents tmr_Sensoren_nach_Reset_neu_einstellen As System.Windows.Forms.Timer
End Class
