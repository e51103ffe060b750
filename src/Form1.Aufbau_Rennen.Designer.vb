Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich. Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart4()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Label11.Text = "Rennauswertung nach:"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(24, 161)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(290, 24)
        Me.Label10.TabIndex = 2
        Me.Label10.Text = "Zeitmessung und Rennauswertung"
        '
        'MenuStripEinstellungen
        '
        Me.MenuStripEinstellungen.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuStripEinstellungen.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ProfildateiToolStripMenuItem, Me.BahntypToolStripMenuItem, Me.SoundmenüToolStripMenuItem, Me.FarbmenüToolStripMenuItem, Me.SprachenToolStripMenuItem, Me.HardwareeinstellungenToolStripMenuItem, Me.InfoToolStripMenuItem})
        Me.MenuStripEinstellungen.Location = New System.Drawing.Point(3, 25)
        Me.MenuStripEinstellungen.Name = "MenuStripEinstellungen"
        Me.MenuStripEinstellungen.Size = New System.Drawing.Size(1144, 33)
        Me.MenuStripEinstellungen.TabIndex = 231
        Me.MenuStripEinstellungen.TabStop = True
        Me.MenuStripEinstellungen.Text = "MenuStrip1"
        '
        'ProfildateiToolStripMenuItem
        '
        Me.ProfildateiToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ProfilLadenToolStripMenuItem, Me.ProfilSpeichernToolStripMenuItem, Me.ProfilLöschenToolStripMenuItem})
        Me.ProfildateiToolStripMenuItem.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProfildateiToolStripMenuItem.Name = "ProfildateiToolStripMenuItem"
        Me.ProfildateiToolStripMenuItem.Size = New System.Drawing.Size(117, 29)
        Me.ProfildateiToolStripMenuItem.Text = "Profildatei"
        '
        'ProfilLadenToolStripMenuItem
        '
        Me.ProfilLadenToolStripMenuItem.Name = "ProfilLadenToolStripMenuItem"
        Me.ProfilLadenToolStripMenuItem.Size = New System.Drawing.Size(229, 30)
        Me.ProfilLadenToolStripMenuItem.Text = "Profil laden"
        '
        'ProfilSpeichernToolStripMenuItem
        '
        Me.ProfilSpeichernToolStripMenuItem.Name = "ProfilSpeichernToolStripMenuItem"
        Me.ProfilSpeichernToolStripMenuItem.Size = New System.Drawing.Size(229, 30)
        Me.ProfilSpeichernToolStripMenuItem.Text = "Profil speichern"
        '
        'ProfilLöschenToolStripMenuItem
        '
        Me.ProfilLöschenToolStripMenuItem.Name = "ProfilLöschenToolStripMenuItem"
        Me.ProfilLöschenToolStripMenuItem.Size = New System.Drawing.Size(229, 30)
        Me.ProfilLöschenToolStripMenuItem.Text = "Profil löschen"
        '
        'BahntypToolStripMenuItem
        '
        Me.BahntypToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SimulationToolStripMenuItem, Me.AnalogrennbahnMitAT2560ToolStripMenuItem, Me.DigitalrennbahnMitCarreraCUToolStripMenuItem})
        Me.BahntypToolStripMenuItem.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BahntypToolStripMenuItem.Name = "BahntypToolStripMenuItem"
        Me.BahntypToolStripMenuItem.Size = New System.Drawing.Size(88, 29)
        Me.BahntypToolStripMenuItem.Text = "Bahntyp"
        '
        'SimulationToolStripMenuItem
        '
        Me.SimulationToolStripMenuItem.Checked = True
        Me.SimulationToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.SimulationToolStripMenuItem.Name = "SimulationToolStripMenuItem"
        Me.SimulationToolStripMenuItem.Size = New System.Drawing.Size(331, 30)
        Me.SimulationToolStripMenuItem.Text = "Simulation"
        '
        'AnalogrennbahnMitAT2560ToolStripMenuItem
        '
        Me.AnalogrennbahnMitAT2560ToolStripMenuItem.Name = "AnalogrennbahnMitAT2560ToolStripMenuItem"
        Me.AnalogrennbahnMitAT2560ToolStripMenuItem.Size = New System.Drawing.Size(331, 30)
        Me.AnalogrennbahnMitAT2560ToolStripMenuItem.Text = "Analogrennbahn mit AT2560"
        '
        'DigitalrennbahnMitCarreraCUToolStripMenuItem
        '
        Me.DigitalrennbahnMitCarreraCUToolStripMenuItem.Name = "DigitalrennbahnMitCarreraCUToolStripMenuItem"
        Me.DigitalrennbahnMitCarreraCUToolStripMenuItem.Size = New System.Drawing.Size(331, 30)
        Me.DigitalrennbahnMitCarreraCUToolStripMenuItem.Text = "Digitalrennbahn mit CU"
        '
        'SoundmenüToolStripMenuItem
        '
        Me.SoundmenüToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NochNichtVerfügbarToolStripMenuItem, Me.SoundeinstellungenToolStripMenuItem})
        Me.SoundmenüToolStripMenuItem.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SoundmenüToolStripMenuItem.Name = "SoundmenüToolStripMenuItem"
        Me.SoundmenüToolStripMenuItem.Size = New System.Drawing.Size(71, 29)
        Me.SoundmenüToolStripMenuItem.Text = "Sound"
        '
        'NochNichtVerfügbarToolStripMenuItem
        '
        Me.NochNichtVerfügbarToolStripMenuItem.Name = "NochNichtVerfügbarToolStripMenuItem"
        Me.NochNichtVerfügbarToolStripMenuItem.Size = New System.Drawing.Size(257, 30)
        Me.NochNichtVerfügbarToolStripMenuItem.Text = "Spracheinstellungen"
        '
        'SoundeinstellungenToolStripMenuItem
        '
        Me.SoundeinstellungenToolStripMenuItem.Name = "SoundeinstellungenToolStripMenuItem"
        Me.SoundeinstellungenToolStripMenuItem.Size = New System.Drawing.Size(257, 30)
        Me.SoundeinstellungenToolStripMenuItem.Text = "Soundeinstellungen"
        '
        'FarbmenüToolStripMenuItem
        '
        Me.FarbmenüToolStripMenuItem.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FarbmenüToolStripMenuItem.Name = "FarbmenüToolStripMenuItem"
        Me.FarbmenüToolStripMenuItem.Size = New System.Drawing.Size(77, 29)
        Me.FarbmenüToolStripMenuItem.Text = "Farben"
        '
        'SprachenToolStripMenuItem
        '
        Me.SprachenToolStripMenuItem.Enabled = False
        Me.SprachenToolStripMenuItem.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SprachenToolStripMenuItem.Name = "SprachenToolStripMenuItem"
        Me.SprachenToolStripMenuItem.Size = New System.Drawing.Size(96, 29)
        Me.SprachenToolStripMenuItem.Text = "Sprachen"
        '
        'HardwareeinstellungenToolStripMenuItem
        '
        Me.HardwareeinstellungenToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SimulationseinstellungenToolStripMenuItem, Me.AT2560USBEinstellungenToolStripMenuItem, Me.CarreraControlUnitEinstellungenToolStripMenuItem, Me.TreiberInstallierenToolStripMenuItem})
        Me.HardwareeinstellungenToolStripMenuItem.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HardwareeinstellungenToolStripMenuItem.Name = "HardwareeinstellungenToolStripMenuItem"
        Me.HardwareeinstellungenToolStripMenuItem.Size = New System.Drawing.Size(214, 29)
        Me.HardwareeinstellungenToolStripMenuItem.Text = "Hardwareeinstellungen"
        '
        'SimulationseinstellungenToolStripMenuItem
        '
        Me.SimulationseinstellungenToolStripMenuItem.Name = "SimulationseinstellungenToolStripMenuItem"
        Me.SimulationseinstellungenToolStripMenuItem.Size = New System.Drawing.Size(318, 30)
        Me.SimulationseinstellungenToolStripMenuItem.Text = "Simulationseinstellungen"
        '
        'AT2560USBEinstellungenToolStripMenuItem
        '
        Me.AT2560USBEinstellungenToolStripMenuItem.Name = "AT2560USBEinstellungenToolStripMenuItem"
        Me.AT2560USBEinstellungenToolStripMenuItem.Size = New System.Drawing.Size(318, 30)
        Me.AT2560USBEinstellungenToolStripMenuItem.Text = "AT2560-USB-Einstellungen"
        '
        'CarreraControlUnitEinstellungenToolStripMenuItem
        '
        Me.CarreraControlUnitEinstellungenToolStripMenuItem.Name = "CarreraControlUnitEinstellungenToolStripMenuItem"
        Me.CarreraControlUnitEinstellungenToolStripMenuItem.Size = New System.Drawing.Size(318, 30)
        Me.CarreraControlUnitEinstellungenToolStripMenuItem.Text = "CU-Einstellungen"
        '
        'TreiberInstallierenToolStripMenuItem
        '
        Me.TreiberInstallierenToolStripMenuItem.Name = "TreiberInstallierenToolStripMenuItem"
        Me.TreiberInstallierenToolStripMenuItem.Size = New System.Drawing.Size(318, 30)
        Me.TreiberInstallierenToolStripMenuItem.Text = "Treiber installieren"
        '
        'InfoToolStripMenuItem
        '
        Me.InfoToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ProgramminformationToolStripMenuItem, Me.UpdateinformationToolStripMenuItem, Me.ÄnderungsnachweisToolStripMenuItem, Me.SoftwarewartungToolStripMenuItem})
        Me.InfoToolStripMenuItem.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InfoToolStripMenuItem.Name = "InfoToolStripMenuItem"
        Me.InfoToolStripMenuItem.Size = New System.Drawing.Size(55, 29)
        Me.InfoToolStripMenuItem.Text = "Info"
        '
        'ProgramminformationToolStripMenuItem
        '
        Me.ProgramminformationToolStripMenuItem.Name = "ProgramminformationToolStripMenuItem"
        Me.ProgramminformationToolStripMenuItem.Size = New System.Drawing.Size(262, 30)
        Me.ProgramminformationToolStripMenuItem.Text = "Programminformation"
        '
        'UpdateinformationToolStripMenuItem
        '
        Me.UpdateinformationToolStripMenuItem.Name = "UpdateinformationToolStripMenuItem"
        Me.UpdateinformationToolStripMenuItem.Size = New System.Drawing.Size(262, 30)
        Me.UpdateinformationToolStripMenuItem.Text = "Updateinformation"
        '
        'ÄnderungsnachweisToolStripMenuItem
        '
        Me.ÄnderungsnachweisToolStripMenuItem.Name = "ÄnderungsnachweisToolStripMenuItem"
        Me.ÄnderungsnachweisToolStripMenuItem.Size = New System.Drawing.Size(262, 30)
        Me.ÄnderungsnachweisToolStripMenuItem.Text = "Änderungsnachweis"
        '
        'SoftwarewartungToolStripMenuItem
        '
        Me.SoftwarewartungToolStripMenuItem.Name = "SoftwarewartungToolStripMenuItem"
        Me.SoftwarewartungToolStripMenuItem.Size = New System.Drawing.Size(262, 30)
        Me.SoftwarewartungToolStripMenuItem.Text = "Softwarewartung"
        '
        'pan_Chaos_digital
        '
        Me.pan_Chaos_digital.Controls.Add(Me.Label46)
        Me.pan_Chaos_digital.Location = New System.Drawing.Point(660, 626)
        Me.pan_Chaos_digital.Name = "pan_Chaos_digital"
        Me.pan_Chaos_digital.Size = New System.Drawing.Size(443, 45)
        Me.pan_Chaos_digital.TabIndex = 222
        Me.pan_Chaos_digital.Visible = False
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(12, 9)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(384, 24)
        Me.Label46.TabIndex = 0
        Me.Label46.Text = "Strafart: Auswahl nur bei Analogbahnen"
        '
        'pan_Chaos_analog
        '
        Me.pan_Chaos_analog.Controls.Add(Me.Label22)
        Me.pan_Chaos_analog.Controls.Add(Me.cbo_Chaos_Strafe_analog)
        Me.pan_Chaos_analog.Location = New System.Drawing.Point(660, 626)
        Me.pan_Chaos_analog.Name = "pan_Chaos_analog"
        Me.pan_Chaos_analog.Size = New System.Drawing.Size(443, 45)
        Me.pan_Chaos_analog.TabIndex = 220
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(12, 9)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(133, 24)
        Me.Label22.TabIndex = 0
        Me.Label22.Text = "Art der Strafe:"
        '
        'cbo_Chaos_Strafe_analog
        '
        Me.cbo_Chaos_Strafe_analog.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_Chaos_Strafe_analog.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbo_Chaos_Strafe_analog.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo_Chaos_Strafe_analog.FormattingEnabled = True
        Me.cbo_Chaos_Strafe_analog.Items.AddRange(New Object() {"Stromunterbrechung", "Zeitstrafe"})
        Me.cbo_Chaos_Strafe_analog.Location = New System.Drawing.Point(215, 6)
        Me.cbo_Chaos_Strafe_analog.Name = "cbo_Chaos_Strafe_analog"
        Me.cbo_Chaos_Strafe_analog.Size = New System.Drawing.Size(224, 32)
        Me.cbo_Chaos_Strafe_analog.TabIndex = 1
        '
        'pan_Frühstart_digital
        '
        Me.pan_Frühstart_digital.Controls.Add(Me.Label48)
        Me.pan_Frühstart_digital.Location = New System.Drawing.Point(660, 491)
        Me.pan_Frühstart_digital.Name = "pan_Frühstart_digital"
        Me.pan_Frühstart_digital.Size = New System.Drawing.Size(443, 74)
        Me.pan_Frühstart_digital.TabIndex = 224
        Me.pan_Frühstart_digital.Visible = False
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(12, 7)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(322, 24)
        Me.Label48.TabIndex = 0
        Me.Label48.Text = "Frühstart: Erkennung durch die CU"
        '
        'ColorDialogSpur
        '
        Me.ColorDialogSpur.FullOpen = True
        '
        'box_Rennen
        '
        Me.box_Rennen.Controls.Add(Me.lbl_nächstes_Rennen)
        Me.box_Rennen.Controls.Add(Me.cbo_Rennart2)
        Me.box_Rennen.Controls.Add(Me.cbo_Rennart)
        Me.box_Rennen.Controls.Add(Me.grp_Dauer_festlegen)
        Me.box_Rennen.Controls.Add(Me.pic_Fahrzeug6)
        Me.box_Rennen.Controls.Add(Me.pic_Fahrzeug5)
        Me.box_Rennen.Controls.Add(Me.pic_Fahrzeug4)
        Me.box_Rennen.Controls.Add(Me.pic_Fahrzeug3)
        Me.box_Rennen.Controls.Add(Me.pic_Fahrzeug2)
        Me.box_Rennen.Controls.Add(Me.lbl_Fahrer6)
        Me.box_Rennen.Controls.Add(Me.lbl_Fahrer5)
        Me.box_Rennen.Controls.Add(Me.lbl_Fahrer4)
        Me.box_Rennen.Controls.Add(Me.lbl_Fahrer3)
        Me.box_Rennen.Controls.Add(Me.lbl_Fahrer2)
        Me.box_Rennen.Controls.Add(Me.lbl_Fahrer1)
        Me.box_Rennen.Controls.Add(Me.pic_Fahrzeug1)
        Me.box_Rennen.Controls.Add(Me.pic_Fahrer6)
        Me.box_Rennen.Controls.Add(Me.pic_Fahrer5)
        Me.box_Rennen.Controls.Add(Me.pic_Fahrer4)
        Me.box_Rennen.Controls.Add(Me.pic_Fahrer3)
        Me.box_Rennen.Controls.Add(Me.pic_Fahrer2)
        Me.box_Rennen.Controls.Add(Me.pic_Fahrer1)
        Me.box_Rennen.Controls.Add(Me.btn_Rennen_abbrechen)
        Me.box_Rennen.Controls.Add(Me.btn_Start)
        Me.box_Rennen.Controls.Add(Me.MenuStripRennen)
        Me.box_Rennen.Controls.Add(Me.lsv_Renneinteilung_Namen)
        Me.box_Rennen.Controls.Add(Me.lsv_Renneinteilung)
        Me.box_Rennen.Controls.Add(Me.lsv_Renneinteilung_Fahrzeuge)
        Me.box_Rennen.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.box_Rennen.Location = New System.Drawing.Point(220, 20)
        Me.box_Rennen.Name = "box_Rennen"
        Me.box_Rennen.Size = New System.Drawing.Size(1150, 780)
        Me.box_Rennen.TabIndex = 43
        Me.box_Rennen.TabStop = False
        Me.box_Rennen.Text = "Rennen"
        Me.box_Rennen.Visible = False
        '
        'lbl_nächstes_Rennen
        '
        Me.lbl_nächstes_Rennen.AutoSize = True
        Me.lbl_nächstes_Rennen.Location = New System.Drawing.Point(38, 495)
        Me.lbl_nächstes_Rennen.Name = "lbl_nächstes_Rennen"
        Me.lbl_nächstes_Rennen.Size = New System.Drawing.Size(271, 24)
        Me.lbl_nächstes_Rennen.TabIndex = 163
        Me.lbl_nächstes_Rennen.Text = "Fahrer im ausgewählten Lauf:"
        '
        'cbo_Rennart2
        '
        Me.cbo_Rennart2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_Rennart2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbo_Rennart2.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo_Rennart2.FormattingEnabled = True
        Me.cbo_Rennart2.Items.AddRange(New Object() {"Rennen", "Training", "Dauertraining", "Intervalltraining", "Qualifying"})
        Me.cbo_Rennart2.Location = New System.Drawing.Point(940, 87)
        Me.cbo_Rennart2.Name = "cbo_Rennart2"
        Me.cbo_Rennart2.Size = New System.Drawing.Size(190, 32)
        Me.cbo_Rennart2.TabIndex = 158
        Me.cbo_Rennart2.Text = "Rennen"
        '
        'cbo_Rennart
        '
        Me.cbo_Rennart.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_Rennart.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbo_Rennart.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo_Rennart.FormattingEnabled = True
        Me.cbo_Rennart.Items.AddRange(New Object() {"Zeit", "Runden"})
        Me.cbo_Rennart.Location = New System.Drawing.Point(940, 135)
        Me.cbo_Rennart.Name = "cbo_Rennart"
        Me.cbo_Rennart.Size = New System.Drawing.Size(190, 32)
        Me.cbo_Rennart.TabIndex = 159
        Me.ToolTip_Form1.SetToolTip(Me.cbo_Rennart, "Zeitrennen oder Rundenrennen")
        '
        'grp_Dauer_festlegen
        '
        Me.grp_Dauer_festlegen.Controls.Add(Me.txt_dauer_runden)
        Me.grp_Dauer_festlegen.Controls.Add(Me.txt_dauer_std)
        Me.grp_Dauer_festlegen.Controls.Add(Me.txt_dauer_min)
        Me.grp_Dauer_festlegen.Location = New System.Drawing.Point(940, 180)
        Me.grp_Dauer_festlegen.Name = "grp_Dauer_festlegen"
        Me.grp_Dauer_festlegen.Size = New System.Drawing.Size(190, 85)
        Me.grp_Dauer_festlegen.TabIndex = 160
        Me.grp_Dauer_festlegen.TabStop = False
        Me.grp_Dauer_festlegen.Text = "Runden"
        '
        'txt_dauer_runden
        '
        Me.txt_dauer_runden.Location = New System.Drawing.Point(20, 38)
        Me.txt_dauer_runden.MaxLength = 4
        Me.txt_dauer_runden.Name = "txt_dauer_runden"
        Me.txt_dauer_runden.Size = New System.Drawing.Size(80, 29)
        Me.txt_dauer_runden.TabIndex = 0
        Me.txt_dauer_runden.Text = "10"
        Me.txt_dauer_runden.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txt_dauer_std
        '
        Me.txt_dauer_std.Location = New System.Drawing.Point(20, 38)
        Me.txt_dauer_std.MaxLength = 2
        Me.txt_dauer_std.Name = "txt_dauer_std"
        Me.txt_dauer_std.Size = New System.Drawing.Size(55, 29)
        Me.txt_dauer_std.TabIndex = 1
        Me.txt_dauer_std.Text = "0"
        Me.txt_dauer_std.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txt_dauer_std.Visible = False
        '
        'txt_dauer_min
        '
        Me.txt_dauer_min.Location = New System.Drawing.Point(100, 38)
        Me.txt_dauer_min.MaxLength = 2
        Me.txt_dauer_min.Name = "txt_dauer_min"
        Me.txt_dauer_min.Size = New System.Drawing.Size(55, 29)
        Me.txt_dauer_min.TabIndex = 2
        Me.txt_dauer_min.Text = "3"
        Me.txt_dauer_min.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txt_dauer_min.Visible = False
        '
        'pic_Fahrzeug6
        '
        Me.pic_Fahrzeug6.Location = New System.Drawing.Point(938, 525)
        Me.pic_Fahrzeug6.Name = "pic_Fahrzeug6"
        Me.pic_Fahrzeug6.Size = New System.Drawing.Size(170, 75)
        Me.pic_Fahrzeug6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pic_Fahrzeug6.TabIndex = 176
        Me.pic_Fahrzeug6.TabStop = False
        Me.pic_Fahrzeug6.Visible = False
        '
        'pic_Fahrzeug5
        '
        Me.pic_Fahrzeug5.Location = New System.Drawing.Point(758, 525)
        Me.pic_Fahrzeug5.Name = "pic_Fahrzeug5"
        Me.pic_Fahrzeug5.Size = New System.Drawing.Size(170, 75)
        Me.pic_Fahrzeug5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pic_Fahrzeug5.TabIndex = 175
        Me.pic_Fahrzeug5.TabStop = False
        Me.pic_Fahrzeug5.Visible = False
        '
        'pic_Fahrzeug4
        '
        Me.pic_Fahrzeug4.Location = New System.Drawing.Point(578, 525)
        Me.pic_Fahrzeug4.Name = "pic_Fahrzeug4"
        Me.pic_Fahrzeug4.Size = New System.Drawing.Size(170, 75)
        Me.pic_Fahrzeug4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pic_Fahrzeug4.TabIndex = 174
        Me.pic_Fahrzeug4.TabStop = False
        Me.pic_Fahrzeug4.Visible = False
        '
        'pic_Fahrzeug3
        '
        Me.pic_Fahrzeug3.Location = New System.Drawing.Point(398, 525)
        Me.pic_Fahrzeug3.Name = "pic_Fahrzeug3"
        Me.pic_Fahrzeug3.Size = New System.Drawing.Size(170, 75)
        Me.pic_Fahrzeug3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pic_Fahrzeug3.TabIndex = 173
        Me.pic_Fahrzeug3.TabStop = False
        Me.pic_Fahrzeug3.Visible = False
        '
        'pic_Fahrzeug2
        '
        Me.pic_Fahrzeug2.Location = New System.Drawing.Point(218, 525)
        Me.pic_Fahrzeug2.Name = "pic_Fahrzeug2"
        Me.pic_Fahrzeug2.Size = New System.Drawing.Size(170, 75)
        Me.pic_Fahrzeug2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pic_Fahrzeug2.TabIndex = 172
        Me.pic_Fahrzeug2.TabStop = False
        Me.pic_Fahrzeug2.Visible = False
        '
        'lbl_Fahrer6
        '
        Me.lbl_Fahrer6.Location = New System.Drawing.Point(938, 605)
        Me.lbl_Fahrer6.Name = "lbl_Fahrer6"
        Me.lbl_Fahrer6.Size = New System.Drawing.Size(170, 24)
        Me.lbl_Fahrer6.TabIndex = 182
        Me.lbl_Fahrer6.Text = "Fahrer 6"
        Me.lbl_Fahrer6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_Fahrer6.Visible = False
        '
        'lbl_Fahrer5
        '
        Me.lbl_Fahrer5.Location = New System.Drawing.Point(758, 605)
        Me.lbl_Fahrer5.Name = "lbl_Fahrer5"
        Me.lbl_Fahrer5.Size = New System.Drawing.Size(170, 24)
        Me.lbl_Fahrer5.TabIndex = 181
        Me.lbl_Fahrer5.Text = "Fahrer 5"
        Me.lbl_Fahrer5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_Fahrer5.Visible = False
        '
        'lbl_Fahrer4
        '
        Me.lbl_Fahrer4.Location = New System.Drawing.Point(578, 605)
        Me.lbl_Fahrer4.Name = "lbl_Fahrer4"
        Me.lbl_Fahrer4.Size = New System.Drawing.Size(170, 24)
        Me.lbl_Fahrer4.TabIndex = 180
        Me.lbl_Fahrer4.Text = "Fahrer 4"
        Me.lbl_Fahrer4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_Fahrer4.Visible = False
        '
        'lbl_Fahrer3
        '
        Me.lbl_Fahrer3.Location = New System.Drawing.Point(398, 605)
        Me.lbl_Fahrer3.Name = "lbl_Fahrer3"
        Me.lbl_Fahrer3.Size = New System.Drawing.Size(170, 24)
        Me.lbl_Fahrer3.TabIndex = 179
        Me.lbl_Fahrer3.Text = "Fahrer 3"
        Me.lbl_Fahrer3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_Fahrer3.Visible = False
        '
        'lbl_Fahrer2
        '
        Me.lbl_Fahrer2.Location = New System.Drawing.Point(218, 605)
        Me.lbl_Fahrer2.Name = "lbl_Fahrer2"
        Me.lbl_Fahrer2.Size = New System.Drawing.Size(170, 24)
        Me.lbl_Fahrer2.TabIndex = 178
        Me.lbl_Fahrer2.Text = "Fahrer 2"
        Me.lbl_Fahrer2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_Fahrer2.Visible = False
        '
        'lbl_Fahrer1
        '
        Me.lbl_Fahrer1.Location = New System.Drawing.Point(38, 605)
        Me.lbl_Fahrer1.Name = "lbl_Fahrer1"
        Me.lbl_Fahrer1.Size = New System.Drawing.Size(170, 24)
        Me.lbl_Fahrer1.TabIndex = 177
        Me.lbl_Fahrer1.Text = "Fahrer 1"
        Me.lbl_Fahrer1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_Fahrer1.Visible = False
        '
        'pic_Fahrzeug1
        '
        Me.pic_Fahrzeug1.Location = New System.Drawing.Point(38, 525)
        Me.pic_Fahrzeug1.Name = "pic_Fahrzeug1"
        Me.pic_Fahrzeug1.Size = New System.Drawing.Size(170, 75)
        Me.pic_Fahrzeug1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pic_Fahrzeug1.TabIndex = 171
        Me.pic_Fahrzeug1.TabStop = False
        Me.pic_Fahrzeug1.Visible = False
        '
        'pic_Fahrer6
        '
        Me.pic_Fahrer6.Location = New System.Drawing.Point(938, 635)
        Me.pic_Fahrer6.Name = "pic_Fahrer6"
        Me.pic_Fahrer6.Size = New System.Drawing.Size(170, 130)
        Me.pic_Fahrer6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pic_Fahrer6.TabIndex = 188
        Me.pic_Fahrer6.TabStop = False
        Me.pic_Fahrer6.Visible = False
        '
        'pic_Fahrer5
        '
        Me.pic_Fahrer5.Location = New System.Drawing.Point(758, 635)
        Me.pic_Fahrer5.Name = "pic_Fahrer5"
        Me.pic_Fahrer5.Size = New System.Drawing.Size(170, 130)
        Me.pic_Fahrer5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pic_Fahrer5.TabIndex = 187
        Me.pic_Fahrer5.TabStop = False
        Me.pic_Fahrer5.Visible = False
        '
        'pic_Fahrer4
        '
        Me.pic_Fahrer4.Location = New System.Drawing.Point(578, 635)
        Me.pic_Fahrer4.Name = "pic_Fahrer4"
        Me.pic_Fahrer4.Size = New System.Drawing.Size(170, 130)
        Me.pic_Fahrer4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pic_Fahrer4.TabIndex = 186
        Me.pic_Fahrer4.TabStop = False
        Me.pic_Fahrer4.Visible = False
        '
        'pic_Fahrer3
        '
        Me.pic_Fahrer3.Location = New System.Drawing.Point(398, 635)
        Me.pic_Fahrer3.Name = "pic_Fahrer3"
        Me.pic_Fahrer3.Size = New System.Drawing.Size(170, 130)
        Me.pic_Fahrer3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pic_Fahrer3.TabIndex = 185
        Me.pic_Fahrer3.TabStop = False
        Me.pic_Fahrer3.Visible = False
        '
        'pic_Fahrer2
        '
        Me.pic_Fahrer2.Location = New System.Drawing.Point(218, 635)
        Me.pic_Fahrer2.Name = "pic_Fahrer2"
        Me.pic_Fahrer2.Size = New System.Drawing.Size(170, 130)
        Me.pic_Fahrer2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pic_Fahrer2.TabIndex = 184
        Me.pic_Fahrer2.TabStop = False
        Me.pic_Fahrer2.Visible = False
        '
        'pic_Fahrer1
        '
        Me.pic_Fahrer1.Location = New System.Drawing.Point(38, 635)
        Me.pic_Fahrer1.Name = "pic_Fahrer1"
        Me.pic_Fahrer1.Size = New System.Drawing.Size(170, 130)
        Me.pic_Fahrer1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pic_Fahrer1.TabIndex = 183
        Me.pic_Fahrer1.TabStop = False
        Me.pic_Fahrer1.Visible = False
        '
        'btn_Rennen_abbrechen
        '
        Me.btn_Rennen_abbrechen.Enabled = False
        Me.btn_Rennen_abbrechen.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Rennen_abbrechen.Location = New System.Drawing.Point(940, 400)
        Me.btn_Rennen_abbrechen.Name = "btn_Rennen_abbrechen"
        Me.btn_Rennen_abbrechen.Size = New System.Drawing.Size(190, 80)
        Me.btn_Rennen_abbrechen.TabIndex = 162
        Me.btn_Rennen_abbrechen.Text = "Rennen abbrechen"
        Me.ToolTip_Form1.SetToolTip(Me.btn_Rennen_abbrechen, "laufendes Rennen abbrechen und die Läufe zurücksetzen")
        Me.btn_Rennen_abbrechen.UseVisualStyleBackColor = True
        '
        'btn_Start
        '
        Me.btn_Start.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Start.Location = New System.Drawing.Point(940, 300)
        Me.btn_Start.Name = "btn_Start"
        Me.btn_Start.Size = New System.Drawing.Size(190, 80)
        Me.btn_Start.TabIndex = 161
        Me.btn_Start.Text = "Start"
        Me.ToolTip_Form1.SetToolTip(Me.btn_Start, "ausgewählten Lauf starten")
        Me.btn_Start.UseVisualStyleBackColor = True
        '
        'MenuStripRennen
        '
        Me.MenuStripRennen.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuStripRennen.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RennmodusToolStripMenuItem, Me.EinfahrenToolStripMenuItem, Me.RennserieToolStripMenuItem, Me.TagesrennenToolStripMenuItem, Me.BahnstromToolStripMenuItem})
        Me.MenuStripRennen.Location = New System.Drawing.Point(3, 25)
        Me.MenuStripRennen.Name = "MenuStripRennen"
        Me.MenuStripRennen.Size = New System.Drawing.Size(1144, 33)
        Me.MenuStripRennen.TabIndex = 150
        Me.MenuStripRennen.TabStop = True
        Me.MenuStripRennen.Text = "MenuStrip1"
        '
        'RennmodusToolStripMenuItem
        '
        Me.RennmodusToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EinzelrennenToolStripMenuItem, Me.VerteilungNachSchemaToolStripMenuItem, Me.VerteilungKlassischToolStripMenuItem, Me.VerteilungZufällig5ToolStripMenuItem, Me.VerteilungFesteGruppenToolStripMenuItem, Me.EinstellungenZumRennmodusToolStripMenuItem})
        Me.RennmodusToolStripMenuItem.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RennmodusToolStripMenuItem.Name = "RennmodusToolStripMenuItem"
        Me.RennmodusToolStripMenuItem.Size = New System.Drawing.Size(117, 29)
        Me.RennmodusToolStripMenuItem.Text = "Rennmodus"
        '
        'EinzelrennenToolStripMenuItem
        '
        Me.EinzelrennenToolStripMenuItem.Name = "EinzelrennenToolStripMenuItem"
        Me.EinzelrennenToolStripMenuItem.Size = New System.Drawing.Size(318, 30)
        Me.EinzelrennenToolStripMenuItem.Text = "Einzelrennen"
        '
        'VerteilungNachSchemaToolStripMenuItem
        '
        Me.VerteilungNachSchemaToolStripMenuItem.Name = "VerteilungNachSchemaToolStripMenuItem"
        Me.VerteilungNachSchemaToolStripMenuItem.Size = New System.Drawing.Size(318, 30)
        Me.VerteilungNachSchemaToolStripMenuItem.Text = "Verteilung nach Schema"
        '
        'VerteilungKlassischToolStripMenuItem
        '
        Me.VerteilungKlassischToolStripMenuItem.Name = "VerteilungKlassischToolStripMenuItem"
        Me.VerteilungKlassischToolStripMenuItem.Size = New System.Drawing.Size(318, 30)
        Me.VerteilungKlassischToolStripMenuItem.Text = "Verteilung klassisch"
        '
        'VerteilungZufällig5ToolStripMenuItem
        '
        Me.VerteilungZufällig5ToolStripMenuItem.Name = "VerteilungZufällig5ToolStripMenuItem"
        Me.VerteilungZufällig5ToolStripMenuItem.Size = New System.Drawing.Size(318, 30)
        Me.VerteilungZufällig5ToolStripMenuItem.Text = "Verteilung zufällig"
        '
        'VerteilungFesteGruppenToolStripMenuItem
        '
        Me.VerteilungFesteGruppenToolStripMenuItem.Name = "VerteilungFesteGruppenToolStripMenuItem"
        Me.VerteilungFesteGruppenToolStripMenuItem.Size = New System.Drawing.Size(318, 30)
        Me.VerteilungFesteGruppenToolStripMenuItem.Text = "feste Gruppen"
        '
        'EinstellungenZumRennmodusToolStripMenuItem
        '
        Me.EinstellungenZumRennmodusToolStripMenuItem.Name = "EinstellungenZumRennmodusToolStripMenuItem"
        Me.EinstellungenZumRennmodusToolStripMenuItem.Size = New System.Drawing.Size(318, 30)
        Me.EinstellungenZumRennmodusToolStripMenuItem.Text = "Einstellungen zum Rennmodus"
        '
        'EinfahrenToolStripMenuItem
        '
        Me.EinfahrenToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnu_Einfahren_aus, Me.mnu_Einfahren_Runden, Me.mnu_einfahren_rundendauer, Me.mnu_Einfahren_Minuten, Me.mnu_einfahren_minutendauer})
        Me.EinfahrenToolStripMenuItem.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EinfahrenToolStripMenuItem.Name = "EinfahrenToolStripMenuItem"
        Me.EinfahrenToolStripMenuItem.Size = New System.Drawing.Size(100, 29)
        Me.EinfahrenToolStripMenuItem.Text = "Einfahren"
        '
        'mnu_Einfahren_aus
        '
        Me.mnu_Einfahren_aus.Checked = True
        Me.mnu_Einfahren_aus.CheckState = System.Windows.Forms.CheckState.Checked
        Me.mnu_Einfahren_aus.Name = "mnu_Einfahren_aus"
        Me.mnu_Einfahren_aus.Size = New System.Drawing.Size(240, 30)
        Me.mnu_Einfahren_aus.Text = "aus"
        '
        'mnu_Einfahren_Runden
        '
        Me.mnu_Einfahren_Runden.Name = "mnu_Einfahren_Runden"
        Me.mnu_Einfahren_Runden.Size = New System.Drawing.Size(240, 30)
        Me.mnu_Einfahren_Runden.Text = "Runden"
        '
        'mnu_einfahren_rundendauer
        '
        Me.mnu_einfahren_rundendauer.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.mnu_einfahren_rundendauer.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnu_einfahren_rundendauer.Items.AddRange(New Object() {"0 Runden", "1 Runde", "2 Runden", "3 Runden", "4 Runden", "5 Runden", "6 Runden", "7 Runden", "8 Runden", "9 Runden", "10 Runden"})
        Me.mnu_einfahren_rundendauer.Name = "mnu_einfahren_rundendauer"
        Me.mnu_einfahren_rundendauer.Size = New System.Drawing.Size(160, 33)
        '
        'mnu_Einfahren_Minuten
        '
        Me.mnu_Einfahren_Minuten.Name = "mnu_Einfahren_Minuten"
        Me.mnu_Einfahren_Minuten.Size = New System.Drawing.Size(240, 30)
        Me.mnu_Einfahren_Minuten.Text = "Minuten"
        '
        'mnu_einfahren_minutendauer
        '
        Me.mnu_einfahren_minutendauer.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.mnu_einfahren_minutendauer.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnu_einfahren_minutendauer.Items.AddRange(New Object() {"0 Minuten", "1 Minute", "2 Minuten", "3 Minuten", "4 Minuten", "5 Minuten", "6 Minuten", "7 Minuten", "8 Minuten", "9 Minuten", "10 Minuten"})
        Me.mnu_einfahren_minutendauer.Name = "mnu_einfahren_minutendauer"
        Me.mnu_einfahren_minutendauer.Size = New System.Drawing.Size(160, 33)
        '
        'RennserieToolStripMenuItem
        '
        Me.RennserieToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NeueRennserieStartenToolStripMenuItem, Me.RennserieFortsetzenToolStripMenuItem})
        Me.RennserieToolStripMenuItem.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RennserieToolStripMenuItem.Name = "RennserieToolStripMenuItem"
        Me.RennserieToolStripMenuItem.Size = New System.Drawing.Size(104, 29)
        Me.RennserieToolStripMenuItem.Text = "Rennserie"
        '
        'NeueRennserieStartenToolStripMenuItem
        '
        Me.NeueRennserieStartenToolStripMenuItem.Enabled = False
        Me.NeueRennserieStartenToolStripMenuItem.Name = "NeueRennserieStartenToolStripMenuItem"
        Me.NeueRennserieStartenToolStripMenuItem.Size = New System.Drawing.Size(285, 30)
        Me.NeueRennserieStartenToolStripMenuItem.Text = "neue Rennserie starten"
        '
        'RennserieFortsetzenToolStripMenuItem
        '
        Me.RennserieFortsetzenToolStripMenuItem.Enabled = False
        Me.RennserieFortsetzenToolStripMenuItem.Name = "RennserieFortsetzenToolStripMenuItem"
        Me.RennserieFortsetzenToolStripMenuItem.Size = New System.Drawing.Size(285, 30)
        Me.RennserieFortsetzenToolStripMenuItem.Text = "Rennserie fortsetzen"
        '
        'TagesrennenToolStripMenuItem
        '
        Me.TagesrennenToolStripMenuItem.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TagesrennenToolStripMenuItem.Name = "TagesrennenToolStripMenuItem"
        Me.TagesrennenToolStripMenuItem.Size = New System.Drawing.Size(124, 29)
        Me.TagesrennenToolStripMenuItem.Text = "Tagesrennen"
        '
        'BahnstromToolStripMenuItem
        '
        Me.BahnstromToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EinToolStripMenuItem, Me.AusToolStripMenuItem})
        Me.BahnstromToolStripMenuItem.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BahnstromToolStripMenuItem.Name = "BahnstromToolStripMenuItem"
        Me.BahnstromToolStripMenuItem.Size = New System.Drawing.Size(111, 29)
        Me.BahnstromToolStripMenuItem.Text = "Bahnstrom"
        '
        'EinToolStripMenuItem
        '
        Me.EinToolStripMenuItem.Name = "EinToolStripMenuItem"
        Me.EinToolStripMenuItem.Size = New System.Drawing.Size(180, 30)
        Me.EinToolStripMenuItem.Text = "ein"
        '
        'AusToolStripMenuItem
        '
        Me.AusToolStripMenuItem.Name = "AusToolStripMenuItem"
        Me.AusToolStripMenuItem.Size = New System.Drawing.Size(180, 30)
        Me.AusToolStripMenuItem.Text = "aus"
        '
        'lsv_Renneinteilung
        '
        Me.lsv_Renneinteilung.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeaderSpur1, Me.ColumnHeaderSpur2, Me.ColumnHeaderSpur3, Me.ColumnHeaderSpur4, Me.ColumnHeaderSpur5, Me.ColumnHeaderSpur6})
        Me.lsv_Renneinteilung.FullRowSelect = True
        Me.lsv_Renneinteilung.GridLines = True
        Me.lsv_Renneinteilung.HideSelection = False
        Me.lsv_Renneinteilung.Location = New System.Drawing.Point(38, 87)
        Me.lsv_Renneinteilung.MultiSelect = False
        Me.lsv_Renneinteilung.Name = "lsv_Renneinteilung"
        Me.lsv_Renneinteilung.Size = New System.Drawing.Size(882, 398)
        Me.lsv_Renneinteilung.TabIndex = 164
        Me.lsv_Renneinteilung.TabStop = False
        Me.lsv_Renneinteilung.UseCompatibleStateImageBehavior = False
        Me.lsv_Renneinteilung.View = System.Windows.Forms.View.Details
        Me.lsv_Renneinteilung.Visible = False
        '
        'ColumnHeaderSpur1
        '
        Me.ColumnHeaderSpur1.Text = "Spur 1"
        Me.ColumnHeaderSpur1.Width = 140
        '
        'ColumnHeaderSpur2
        '
        Me.ColumnHeaderSpur2.Text = "Spur 2"
        Me.ColumnHeaderSpur2.Width = 140
        '
        'ColumnHeaderSpur3
        '
        Me.ColumnHeaderSpur3.Text = "Spur 3"
        Me.ColumnHeaderSpur3.Width = 140
        '
        'ColumnHeaderSpur4
        '
        Me.ColumnHeaderSpur4.Text = "Spur 4"
        Me.ColumnHeaderSpur4.Width = 140
        '
        'ColumnHeaderSpur5
        '
        Me.ColumnHeaderSpur5.Text = "Spur 5"
        Me.ColumnHeaderSpur5.Width = 140
        '
        'ColumnHeaderSpur6
        '
        Me.ColumnHeaderSpur6.Text = "Spur 6"
        Me.ColumnHeaderSpur6.Width = 140
        '
        'lsv_Renneinteilung_Fahrzeuge
        '
        Me.lsv_Renneinteilung_Fahrzeuge.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader7, Me.ColumnHeader8, Me.ColumnHeader9, Me.ColumnHeader10, Me.ColumnHeader11, Me.ColumnHeader14})
        Me.lsv_Renneinteilung_Fahrzeuge.FullRowSelect = True
        Me.lsv_Renneinteilung_Fahrzeuge.GridLines = True
        Me.lsv_Renneinteilung_Fahrzeuge.HideSelection = False
        Me.lsv_Renneinteilung_Fahrzeuge.Location = New System.Drawing.Point(38, 87)
        Me.lsv_Renneinteilung_Fahrzeuge.MultiSelect = False
        Me.lsv_Renneinteilung_Fahrzeuge.Name = "lsv_Renneinteilung_Fahrzeuge"
        Me.lsv_Renneinteilung_Fahrzeuge.Size = New System.Drawing.Size(882, 398)
        Me.lsv_Renneinteilung_Fahrzeuge.TabIndex = 165
        Me.lsv_Renneinteilung_Fahrzeuge.TabStop = False
        Me.lsv_Renneinteilung_Fahrzeuge.UseCompatibleStateImageBehavior = False
        Me.lsv_Renneinteilung_Fahrzeuge.View = System.Windows.Forms.View.Details
        Me.lsv_Renneinteilung_Fahrzeuge.Visible = False
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "Spur 1"
        Me.ColumnHeader7.Width = 140
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "Spur 2"
        Me.ColumnHeader8.Width = 140
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Text = "Spur 3"
        Me.ColumnHeader9.Width = 140
        '
        'ColumnHeader10
        '
        Me.ColumnHeader10.Text = "Spur 4"
        Me.ColumnHeader10.Width = 140
        '
        'ColumnHeader11
        '
        Me.ColumnHeader11.Text = "Spur 5"
        Me.ColumnHeader11.Width = 140
        '
        'ColumnHeader14
        '
        Me.ColumnHeader14.Text = "Spur 6"
        Me.ColumnHeader14.Width = 140
        '
        'btn_Auswertung
        '
        Me.btn_Auswertung.BackColor = System.Drawing.SystemColors.Control
        Me.btn_Auswertung.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Auswertung.Location = New System.Drawing.Point(17, 469)
        Me.btn_Auswertung.Name = "btn_Auswertung"
        Me.btn_Auswertung.Size = New System.Drawing.Size(184, 58)
        Me.btn_Auswertung.TabIndex = 4
        Me.btn_Auswertung.Text = "Auswertung"
        Me.btn_Auswertung.UseVisualStyleBackColor = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.SystemColors.Control
        Me.PictureBox1.Location = New System.Drawing.Point(17, 20)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(184, 120)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 7
        Me.PictureBox1.TabStop = False
        '
        'pan_Buttonleiste
        '
        Me.pan_Buttonleiste.BackColor = System.Drawing.Color.Black
        Me.pan_Buttonleiste.Controls.Add(Me.btn_Strecke)
        Me.pan_Buttonleiste.Controls.Add(Me.btn_Fahrer)
        Me.pan_Buttonleiste.Controls.Add(Me.btn_Fahrzeuge)
        Me.pan_Buttonleiste.Controls.Add(Me.btn_Rennen)
        Me.pan_Buttonleiste.Controls.Add(Me.btn_Auswertung)
        Me.pan_Buttonleiste.Controls.Add(Me.btn_Einstellungen)
        Me.pan_Buttonleiste.Controls.Add(Me.btn_Ende)
        Me.pan_Buttonleiste.Controls.Add(Me.PictureBox1)
        Me.pan_Buttonleiste.Location = New System.Drawing.Point(0, 0)
        Me.pan_Buttonleiste.Name = "pan_Buttonleiste"
        Me.pan_Buttonleiste.Size = New System.Drawing.Size(218, 820)
        Me.pan_Buttonleiste.TabIndex = 0
        '
        'box_Auswertung
        '
        Me.box_Auswertung.Controls.Add(Me.Label2)
        Me.box_Auswertung.Controls.Add(Me.MenuStripAuswertung)
        Me.box_Auswertung.Controls.Add(Me.dgv_Auswertung)
        Me.box_Auswertung.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.box_Auswertung.Location = New System.Drawing.Point(220, 20)
        Me.box_Auswertung.Name = "box_Auswertung"
        Me.box_Auswertung.Size = New System.Drawing.Size(1150, 780)
        Me.box_Auswertung.TabIndex = 44
        Me.box_Auswertung.TabStop = False
        Me.box_Auswertung.Text = "Auswertung"
        Me.box_Auswertung.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(38, 70)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(560, 24)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Doppelklick auf einen Lauf oder eine Spur zeigt die Details."
        '
        'MenuStripAuswertung
        '
        Me.MenuStripAuswertung.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuStripAuswertung.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AuswertungRennenToolStripMenuItem, Me.ErgebnisToolStripMenuItem})
        Me.MenuStripAuswertung.Location = New System.Drawing.Point(3, 25)
        Me.MenuStripAuswertung.Name = "MenuStripAuswertung"
        Me.MenuStripAuswertung.Size = New System.Drawing.Size(1144, 33)
        Me.MenuStripAuswertung.TabIndex = 1
        Me.MenuStripAuswertung.TabStop = True
        Me.MenuStripAuswertung.Text = "MenuStrip1"
        '
        'AuswertungRennenToolStripMenuItem
        '
        Me.AuswertungRennenToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AuswertungRennenLadenToolStripMenuItem, Me.AuswertungRennenSpeichernToolStripMenuItem, Me.AuswertungsdateiLöschenToolStripMenuItem})
        Me.AuswertungRennenToolStripMenuItem.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AuswertungRennenToolStripMenuItem.Name = "AuswertungRennenToolStripMenuItem"
        Me.AuswertungRennenToolStripMenuItem.Size = New System.Drawing.Size(117, 29)
        Me.AuswertungRennenToolStripMenuItem.Text = "Auswertung"
        '
        'AuswertungRennenLadenToolStripMenuItem
        '
        Me.AuswertungRennenLadenToolStripMenuItem.Name = "AuswertungRennenLadenToolStripMenuItem"
        Me.AuswertungRennenLadenToolStripMenuItem.Size = New System.Drawing.Size(291, 30)
        Me.AuswertungRennenLadenToolStripMenuItem.Text = "Auswertung laden"
        '
        'AuswertungRennenSpeichernToolStripMenuItem
        '
        Me.AuswertungRennenSpeichernToolStripMenuItem.Enabled = False
        Me.AuswertungRennenSpeichernToolStripMenuItem.Name = "AuswertungRennenSpeichernToolStripMenuItem"
        Me.AuswertungRennenSpeichernToolStripMenuItem.Size = New System.Drawing.Size(291, 30)
        Me.AuswertungRennenSpeichernToolStripMenuItem.Text = "Auswertung speichern"
        '
        'AuswertungsdateiLöschenToolStripMenuItem
        '
        Me.AuswertungsdateiLöschenToolStripMenuItem.Name = "AuswertungsdateiLöschenToolStripMenuItem"
        Me.AuswertungsdateiLöschenToolStripMenuItem.Size = New System.Drawing.Size(291, 30)
        Me.AuswertungsdateiLöschenToolStripMenuItem.Text = "Auswertungsdatei löschen"
        '
        'ErgebnisToolStripMenuItem
        '
        Me.ErgebnisToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ErgebnisanzeigenToolStripMenuItem, Me.ErgebnisladenToolStripMenuItem, Me.ErgebnisseZusammenfassenToolStripMenuItem, Me.ErgebnisdateiLöschenToolStripMenuItem})
        Me.ErgebnisToolStripMenuItem.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ErgebnisToolStripMenuItem.Name = "ErgebnisToolStripMenuItem"
        Me.ErgebnisToolStripMenuItem.Size = New System.Drawing.Size(96, 29)
        Me.ErgebnisToolStripMenuItem.Text = "Ergebnis"
        '
        'ErgebnisanzeigenToolStripMenuItem
        '
        Me.ErgebnisanzeigenToolStripMenuItem.Enabled = False
        Me.ErgebnisanzeigenToolStripMenuItem.Name = "ErgebnisanzeigenToolStripMenuItem"
        Me.ErgebnisanzeigenToolStripMenuItem.Size = New System.Drawing.Size(305, 30)
        Me.ErgebnisanzeigenToolStripMenuItem.Text = "Ergebnis anzeigen"
        '
        'ErgebnisladenToolStripMenuItem
        '
        Me.ErgebnisladenToolStripMenuItem.Name = "ErgebnisladenToolStripMenuItem"
        Me.ErgebnisladenToolStripMenuItem.Size = New System.Drawing.Size(305, 30)
        Me.ErgebnisladenToolStripMenuItem.Text = "Ergebnis laden"
        '
        'ErgebnisseZusammenfassenToolStripMenuItem
        '
        Me.ErgebnisseZusammenfassenToolStripMenuItem.Name = "ErgebnisseZusammenfassenToolStripMenuItem"
        Me.ErgebnisseZusammenfassenToolStripMenuItem.Size = New System.Drawing.Size(305, 30)
        Me.ErgebnisseZusammenfassenToolStripMenuItem.Text = "Ergebnisse zusammenfassen"
        '
        'ErgebnisdateiLöschenToolStripMenuItem
        '
        Me.ErgebnisdateiLöschenToolStripMenuItem.Name = "ErgebnisdateiLöschenToolStripMenuItem"
        Me.ErgebnisdateiLöschenToolStripMenuItem.Size = New System.Drawing.Size(305, 30)
        Me.ErgebnisdateiLöschenToolStripMenuItem.Text = "Ergebnisdatei löschen"
        '
        'dgv_Auswertung
        '
        Me.dgv_Auswertung.AllowUserToAddRows = False
        Me.dgv_Auswertung.AllowUserToDeleteRows = False
        Me.dgv_Auswertung.AllowUserToResizeRows = False
        Me.dgv_Auswertung.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.dgv_Auswertung.BackgroundColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgv_Auswertung.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgv_Auswertung.ColumnHeadersHeight = 34
        Me.dgv_Auswertung.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgv_Auswertung.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dgv_lauf, Me.dgv_spur1, Me.dgv_spur2, Me.dgv_spur3, Me.dgv_spur4, Me.dgv_spur5, Me.dgv_spur6})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgv_Auswertung.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgv_Auswertung.Location = New System.Drawing.Point(38, 105)
        Me.dgv_Auswertung.MultiSelect = False
        Me.dgv_Auswertung.Name = "dgv_Auswertung"
        Me.dgv_Auswertung.ReadOnly = True
        Me.dgv_Auswertung.RowHeadersVisible = False
        Me.dgv_Auswertung.RowTemplate.Height = 56
        Me.dgv_Auswertung.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgv_Auswertung.Size = New System.Drawing.Size(1075, 650)
        Me.dgv_Auswertung.TabIndex = 2
        Me.ToolTip_Form1.SetToolTip(Me.dgv_Auswertung, "Doppelklick auf eine Zelle zeigt die Details des Laufs")
        '
        'dgv_lauf
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.dgv_lauf.DefaultCellStyle = DataGridViewCellStyle3
        Me.dgv_lauf.HeaderText = "Lauf"
        Me.dgv_lauf.Name = "dgv_lauf"
        Me.dgv_lauf.ReadOnly = True
        Me.dgv_lauf.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgv_lauf.Width = 60
        '
        'dgv_spur1
        '
        Me.dgv_spur1.HeaderText = "Spur 1"
        Me.dgv_spur1.Name = "dgv_spur1"
        Me.dgv_spur1.ReadOnly = True
        Me.dgv_spur1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgv_spur1.Width = 165
        '
        'dgv_spur2
        '
        Me.dgv_spur2.HeaderText = "Spur 2"
        Me.dgv_spur2.Name = "dgv_spur2"
        Me.dgv_spur2.ReadOnly = True
        Me.dgv_spur2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgv_spur2.Width = 165
        '
        'dgv_spur3
        '
        Me.dgv_spur3.HeaderText = "Spur 3"
        Me.dgv_spur3.Name = "dgv_spur3"
        Me.dgv_spur3.ReadOnly = True
        Me.dgv_spur3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgv_spur3.Width = 165
        '
        'dgv_spur4
        '
        Me.dgv_spur4.HeaderText = "Spur 4"
        Me.dgv_spur4.Name = "dgv_spur4"
        Me.dgv_spur4.ReadOnly = True
        Me.dgv_spur4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgv_spur4.Width = 165
        '
        'dgv_spur5
        '
        Me.dgv_spur5.HeaderText = "Spur 5"
        Me.dgv_spur5.Name = "dgv_spur5"
        Me.dgv_spur5.ReadOnly = True
        Me.dgv_spur5.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgv_spur5.Width = 165
        '
        'dgv_spur6
        '
        Me.dgv_spur6.HeaderText = "Spur 6"
        Me.dgv_spur6.Name = "dgv_spur6"
        Me.dgv_spur6.ReadOnly = True
        Me.dgv_spur6.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgv_spur6.Width = 165
        '
        'lbl_dortatec_taldenor
        '
        Me.lbl_dortatec_taldenor.AutoSize = True
        Me.lbl_dortatec_taldenor.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_dortatec_taldenor.Font = New System.Drawing.Font("Microsoft Sans Serif", 21!, System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_dortatec_taldenor.Location = New System.Drawing.Point(40, 28)
        Me.lbl_dortatec_taldenor.Name = "lbl_dortatec_taldenor"
        Me.lbl_dortatec_taldenor.Size = New System.Drawing.Size(135, 33)
        Me.lbl_dortatec_taldenor.TabIndex = 46
        Me.lbl_dortatec_taldenor.Text = "taldeNor"
        '
        'lbl_Copyright
        '
        Me.lbl_Copyright.AutoSize = True
        Me.lbl_Copyright.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Copyright.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Copyright.Location = New System.Drawing.Point(30, 88)
        Me.lbl_Copyright.Name = "lbl_Copyright"
        Me.lbl_Copyright.Size = New System.Drawing.Size(76, 13)
        Me.lbl_Copyright.TabIndex = 47
        Me.lbl_Copyright.Text = "(c) taldeNor"
        '
        'tmr_Abfrage_analog
        '
        Me.tmr_Abfrage_analog.Interval = 20
        '
        'tmr_Abfrage_digital
        '
        Me.tmr_Abfrage_digital.Interval = 100
        '
        'tmr_Ampelstart_1
        '
        Me.tmr_Ampelstart_1.Interval = 1000
        '
        'tmr_Ampelstart_2
        '
        Me.tmr_Ampelstart_2.Interval = 1000
        '
        'tmr_Ampelstart_3
        '
        Me.tmr_Ampelstart_3.Interval = 1000
        '
        'tmr_AT2560_Dialog_starten
        '
        Me.tmr_AT2560_Dialog_starten.Interval = 100
        '
        'tmr_Einrichtungsassi_starten
        '
        Me.tmr_Einrichtungsassi_starten.Interval = 100
        '
        'tmr_wechsel_Intervalltraining
        '
        Me.tmr_wechsel_Intervalltraining.Interval = 100
        '
        'tmr_weitere_FZ_hinzufügen
        '
        Me.tmr_weitere_FZ_hinzufügen.Interval = 100
        '
        'lbl_Versionsinfo
        '
        Me.lbl_Versionsinfo.AutoSize = True
        Me.lbl_Versionsinfo.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Versionsinfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Versionsinfo.Location = New System.Drawing.Point(30, 70)
        Me.lbl_Versionsinfo.Name = "lbl_Versionsinfo"
        Me.lbl_Versionsinfo.Size = New System.Drawing.Size(70, 13)
        Me.lbl_Versionsinfo.TabIndex = 48
        Me.lbl_Versionsinfo.Text = "Version 1.0"
        '
        'lbl_Hardwareart
        '
        Me.lbl_Hardwareart.AutoSize = True
        Me.lbl_Hardwareart.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Hardwareart.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Hardwareart.Location = New System.Drawing.Point(30, 110)
        Me.lbl_Hardwareart.Name = "lbl_Hardwareart"
        Me.lbl_Hardwareart.Size = New System.Drawing.Size(124, 16)
        Me.lbl_Hardwareart.TabIndex = 49
        Me.lbl_Hardwareart.Text = "Simulationsmodus"
        '
        'tmr_AT_einschalten
        '
        Me.tmr_AT_einschalten.Interval = 200
        '
        'SerialPort_cu
        '
        Me.SerialPort_cu.BaudRate = 19200
        Me.SerialPort_cu.ReadTimeout = 10000
        '
        'tmr_CU_einschalten
        '
        Me.tmr_CU_einschalten.Interval = 200
        '
        'tmr_CU_Werte_zerlegen
        '
        Me.tmr_CU_Werte_zerlegen.Interval = 50
        '
        'tmr_CU_tank_prüfung
        '
        Me.tmr_CU_tank_prüfung.Interval = 2000
        '
        'lsv_FahrzeugZwischenliste
        '
        Me.lsv_FahrzeugZwischenliste.Visible = False
        '
        'lbl_aktuelleStreckendatei
        '
        Me.lbl_aktuelleStreckendatei.Location = New System.Drawing.Point(265, 744)
        '
        'txt_SpurBestzeit1 bis txt_SpurBestzeit6
        '
        Me.txt_SpurBestzeit1.Location = New System.Drawing.Point(405, 184)
        Me.txt_SpurBestzeit1.Size = New System.Drawing.Size(110, 29)
        Me.txt_SpurBestzeit2.Location = New System.Drawing.Point(405, 269)
        Me.txt_SpurBestzeit2.Size = New System.Drawing.Size(110, 29)
        Me.txt_SpurBestzeit3.Location = New System.Drawing.Point(405, 354)
        Me.txt_SpurBestzeit3.Size = New System.Drawing.Size(110, 29)
        Me.txt_SpurBestzeit4.Location = New System.Drawing.Point(405, 439)
        Me.txt_SpurBestzeit4.Size = New System.Drawing.Size(110, 29)
        Me.txt_SpurBestzeit5.Location = New System.Drawing.Point(405, 524)
        Me.txt_SpurBestzeit5.Size = New System.Drawing.Size(110, 29)
        Me.txt_SpurBestzeit6.Location = New System.Drawing.Point(405, 609)
        Me.txt_SpurBestzeit6.Size = New System.Drawing.Size(110, 29)
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(1390, 820)
        Me.Controls.Add(Me.lbl_Hardwareart)
        Me.Controls.Add(Me.lbl_Versionsinfo)
        Me.Controls.Add(Me.lbl_Copyright)
        Me.Controls.Add(Me.lbl_dortatec_taldenor)
        Me.Controls.Add(Me.box_Fahrer)
        Me.Controls.Add(Me.box_Strecke)
        Me.Controls.Add(Me.box_Fahrzeuge)
        Me.Controls.Add(Me.box_Einstellungen)
        Me.Controls.Add(Me.box_Rennen)
        Me.Controls.Add(Me.box_Auswertung)
        Me.Controls.Add(Me.pan_Buttonleiste)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "taldeNor"
        Me.box_Strecke.ResumeLayout(False)
        Me.box_Strecke.PerformLayout()
        Me.pan_Strecke_Ghostcar.ResumeLayout(False)
        Me.pan_Strecke_Ghostcar.PerformLayout()
        Me.grp_Sektoren.ResumeLayout(False)
        Me.grp_Sektoren.PerformLayout()
        Me.MenuStripStrecke.ResumeLayout(False)
        Me.MenuStripStrecke.PerformLayout()
        Me.box_Fahrzeuge.ResumeLayout(False)
        Me.box_Fahrzeuge.PerformLayout()
        CType(Me.pic_Fahrzeugbild, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStripFahrzeuge.ResumeLayout(False)
        Me.MenuStripFahrzeuge.PerformLayout()
        Me.box_Fahrer.ResumeLayout(False)
        Me.box_Fahrer.PerformLayout()
        CType(Me.pic_Fahrerbild, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStripFahrer.ResumeLayout(False)
        Me.MenuStripFahrer.PerformLayout()
        Me.box_Einstellungen.ResumeLayout(False)
        Me.box_Einstellungen.PerformLayout()
        Me.pan_Frühstart_analog.ResumeLayout(False)
        Me.pan_Frühstart_analog.PerformLayout()
        Me.pan_Tanken_analog.ResumeLayout(False)
        Me.pan_Tanken_analog.PerformLayout()
        Me.pan_Tanken_digital.ResumeLayout(False)
        Me.pan_Tanken_digital.PerformLayout()
        Me.MenuStripEinstellungen.ResumeLayout(False)
        Me.MenuStripEinstellungen.PerformLayout()
        Me.pan_Chaos_digital.ResumeLayout(False)
        Me.pan_Chaos_digital.PerformLayout()
        Me.pan_Chaos_analog.ResumeLayout(False)
        Me.pan_Chaos_analog.PerformLayout()
        Me.pan_Frühstart_digital.ResumeLayout(False)
        Me.pan_Frühstart_digital.PerformLayout()
        Me.box_Rennen.ResumeLayout(False)
        Me.box_Rennen.PerformLayout()
        Me.grp_Dauer_festlegen.ResumeLayout(False)
        Me.grp_Dauer_festlegen.PerformLayout()
        CType(Me.pic_Fahrzeug6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic_Fahrzeug5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic_Fahrzeug4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic_Fahrzeug3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic_Fahrzeug2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic_Fahrzeug1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic_Fahrer6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic_Fahrer5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic_Fahrer4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic_Fahrer3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic_Fahrer2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic_Fahrer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStripRennen.ResumeLayout(False)
        Me.MenuStripRennen.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pan_Buttonleiste.ResumeLayout(False)
        Me.box_Auswertung.ResumeLayout(False)
        Me.box_Auswertung.PerformLayout()
        Me.MenuStripAuswertung.ResumeLayout(False)
        Me.MenuStripAuswertung.PerformLayout()
        CType(Me.dgv_Auswertung, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
