Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich. Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart3()
        Dim ListViewItem1 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"1", "Standardfahrzeug 1", "System", "Hersteller", "kein Bild", "100", "12"}, -1)
        Dim ListViewItem2 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"2", "Standardfahrzeug 2", "System", "Hersteller", "kein Bild", "100", "12"}, -1)
        Dim ListViewItem3 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"3", "Standardfahrzeug 3", "System", "Hersteller", "kein Bild", "100", "12"}, -1)
        Dim ListViewItem4 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"4", "Standardfahrzeug 4", "System", "Hersteller", "kein Bild", "100", "12"}, -1)
        Dim ListViewItem5 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"5", "Standardfahrzeug 5", "System", "Hersteller", "kein Bild", "100", "12"}, -1)
        Dim ListViewItem6 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"6", "Standardfahrzeug 6", "System", "Hersteller", "kein Bild", "100", "12"}, -1)
        Me.btn_Fz_rotieren_runter.Location = New System.Drawing.Point(612, 611)
        Me.btn_Fz_rotieren_runter.Name = "btn_Fz_rotieren_runter"
        Me.btn_Fz_rotieren_runter.Size = New System.Drawing.Size(123, 46)
        Me.btn_Fz_rotieren_runter.TabIndex = 140
        Me.btn_Fz_rotieren_runter.Text = "rotieren ˅"
        Me.btn_Fz_rotieren_runter.UseVisualStyleBackColor = True
        '
        'btn_Fz_Auswahlleeren
        '
        Me.btn_Fz_Auswahlleeren.Location = New System.Drawing.Point(612, 341)
        Me.btn_Fz_Auswahlleeren.Name = "btn_Fz_Auswahlleeren"
        Me.btn_Fz_Auswahlleeren.Size = New System.Drawing.Size(123, 78)
        Me.btn_Fz_Auswahlleeren.TabIndex = 137
        Me.btn_Fz_Auswahlleeren.Text = "Auswahl leeren"
        Me.btn_Fz_Auswahlleeren.UseVisualStyleBackColor = True
        '
        'lsv_FahrzeugZwischenliste
        '
        Me.lsv_FahrzeugZwischenliste.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader18, Me.ColumnHeader19, Me.ColumnHeader20, Me.ColumnHeader21, Me.ColumnHeader22, Me.ColumnHeader23, Me.ColumnHeader24, Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader16, Me.ColumnHeader17})
        Me.lsv_FahrzeugZwischenliste.FullRowSelect = True
        Me.lsv_FahrzeugZwischenliste.GridLines = True
        Me.lsv_FahrzeugZwischenliste.HideSelection = False
        Me.lsv_FahrzeugZwischenliste.Items.AddRange(New System.Windows.Forms.ListViewItem() {ListViewItem1, ListViewItem2, ListViewItem3, ListViewItem4, ListViewItem5, ListViewItem6})
        Me.lsv_FahrzeugZwischenliste.Location = New System.Drawing.Point(612, 174)
        Me.lsv_FahrzeugZwischenliste.MultiSelect = False
        Me.lsv_FahrzeugZwischenliste.Name = "lsv_FahrzeugZwischenliste"
        Me.lsv_FahrzeugZwischenliste.Size = New System.Drawing.Size(641, 368)
        Me.lsv_FahrzeugZwischenliste.TabIndex = 38
        Me.lsv_FahrzeugZwischenliste.TabStop = False
        Me.lsv_FahrzeugZwischenliste.UseCompatibleStateImageBehavior = False
        Me.lsv_FahrzeugZwischenliste.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader18
        '
        Me.ColumnHeader18.DisplayIndex = 3
        Me.ColumnHeader18.Text = "ID"
        Me.ColumnHeader18.Width = 94
        '
        'ColumnHeader19
        '
        Me.ColumnHeader19.DisplayIndex = 0
        Me.ColumnHeader19.Text = "Fahrzeugname"
        Me.ColumnHeader19.Width = 254
        '
        'ColumnHeader20
        '
        Me.ColumnHeader20.DisplayIndex = 1
        Me.ColumnHeader20.Text = "Typ"
        Me.ColumnHeader20.Width = 138
        '
        'ColumnHeader21
        '
        Me.ColumnHeader21.DisplayIndex = 2
        Me.ColumnHeader21.Text = "Hersteller"
        Me.ColumnHeader21.Width = 158
        '
        'ColumnHeader22
        '
        Me.ColumnHeader22.Text = "Bild"
        Me.ColumnHeader22.Width = 30
        '
        'ColumnHeader23
        '
        Me.ColumnHeader23.Text = "Tankvolumen"
        '
        'ColumnHeader24
        '
        Me.ColumnHeader24.Text = "Verbrauch"
        '
        'MenuStripFahrzeuge
        '
        Me.MenuStripFahrzeuge.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuStripFahrzeuge.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FahrzeuglisteBearbeitenToolStripMenuItem, Me.FahrzeugToolStripMenuItem, Me.DetailansichtToolStripMenuItem, Me.ZuordnungToolStripMenuItem, Me.FahrzeugbildToolStripMenuItem, Me.BestzeitenFZToolStripMenuItem})
        Me.MenuStripFahrzeuge.Location = New System.Drawing.Point(3, 25)
        Me.MenuStripFahrzeuge.Name = "MenuStripFahrzeuge"
        Me.MenuStripFahrzeuge.Size = New System.Drawing.Size(1144, 33)
        Me.MenuStripFahrzeuge.TabIndex = 142
        Me.MenuStripFahrzeuge.TabStop = True
        Me.MenuStripFahrzeuge.Text = "MenuStrip1"
        '
        'FahrzeuglisteBearbeitenToolStripMenuItem
        '
        Me.FahrzeuglisteBearbeitenToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NeueListeToolStripMenuItem, Me.ListeÖffnenToolStripMenuItem, Me.ListeSpeichernToolStripMenuItem, Me.ListeLöschenToolStripMenuItem, Me.AlphabetischSortierenToolStripMenuItem3})
        Me.FahrzeuglisteBearbeitenToolStripMenuItem.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FahrzeuglisteBearbeitenToolStripMenuItem.Name = "FahrzeuglisteBearbeitenToolStripMenuItem"
        Me.FahrzeuglisteBearbeitenToolStripMenuItem.Size = New System.Drawing.Size(115, 29)
        Me.FahrzeuglisteBearbeitenToolStripMenuItem.Text = "Datenbank"
        '
        'NeueListeToolStripMenuItem
        '
        Me.NeueListeToolStripMenuItem.Name = "NeueListeToolStripMenuItem"
        Me.NeueListeToolStripMenuItem.Size = New System.Drawing.Size(295, 30)
        Me.NeueListeToolStripMenuItem.Text = "neue Datenbank anlegen"
        '
        'ListeÖffnenToolStripMenuItem
        '
        Me.ListeÖffnenToolStripMenuItem.Name = "ListeÖffnenToolStripMenuItem"
        Me.ListeÖffnenToolStripMenuItem.Size = New System.Drawing.Size(295, 30)
        Me.ListeÖffnenToolStripMenuItem.Text = "Datenbank wechseln"
        '
        'ListeSpeichernToolStripMenuItem
        '
        Me.ListeSpeichernToolStripMenuItem.Name = "ListeSpeichernToolStripMenuItem"
        Me.ListeSpeichernToolStripMenuItem.Size = New System.Drawing.Size(295, 30)
        Me.ListeSpeichernToolStripMenuItem.Text = "Datenbank speichern"
        '
        'ListeLöschenToolStripMenuItem
        '
        Me.ListeLöschenToolStripMenuItem.Name = "ListeLöschenToolStripMenuItem"
        Me.ListeLöschenToolStripMenuItem.Size = New System.Drawing.Size(295, 30)
        Me.ListeLöschenToolStripMenuItem.Text = "Datenbank löschen"
        '
        'AlphabetischSortierenToolStripMenuItem3
        '
        Me.AlphabetischSortierenToolStripMenuItem3.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AlphabetischToolStripMenuItem, Me.TypToolStripMenuItem, Me.HerstellerToolStripMenuItem, Me.IDToolStripMenuItem, Me.AnalogfahrzeugeToolStripMenuItem, Me.DigitalfahrzeugeToolStripMenuItem, Me.AlleFahrzeugeToolStripMenuItem})
        Me.AlphabetischSortierenToolStripMenuItem3.Name = "AlphabetischSortierenToolStripMenuItem3"
        Me.AlphabetischSortierenToolStripMenuItem3.Size = New System.Drawing.Size(295, 30)
        Me.AlphabetischSortierenToolStripMenuItem3.Text = "Anzeige sortieren"
        '
        'AlphabetischToolStripMenuItem
        '
        Me.AlphabetischToolStripMenuItem.Name = "AlphabetischToolStripMenuItem"
        Me.AlphabetischToolStripMenuItem.Size = New System.Drawing.Size(229, 30)
        Me.AlphabetischToolStripMenuItem.Text = "alphabetisch"
        '
        'TypToolStripMenuItem
        '
        Me.TypToolStripMenuItem.Name = "TypToolStripMenuItem"
        Me.TypToolStripMenuItem.Size = New System.Drawing.Size(229, 30)
        Me.TypToolStripMenuItem.Text = "Typ"
        '
        'HerstellerToolStripMenuItem
        '
        Me.HerstellerToolStripMenuItem.Name = "HerstellerToolStripMenuItem"
        Me.HerstellerToolStripMenuItem.Size = New System.Drawing.Size(229, 30)
        Me.HerstellerToolStripMenuItem.Text = "Hersteller"
        '
        'IDToolStripMenuItem
        '
        Me.IDToolStripMenuItem.Name = "IDToolStripMenuItem"
        Me.IDToolStripMenuItem.Size = New System.Drawing.Size(229, 30)
        Me.IDToolStripMenuItem.Text = "ID"
        '
        'AnalogfahrzeugeToolStripMenuItem
        '
        Me.AnalogfahrzeugeToolStripMenuItem.Name = "AnalogfahrzeugeToolStripMenuItem"
        Me.AnalogfahrzeugeToolStripMenuItem.Size = New System.Drawing.Size(229, 30)
        Me.AnalogfahrzeugeToolStripMenuItem.Text = "Analogfahrzeuge"
        '
        'DigitalfahrzeugeToolStripMenuItem
        '
        Me.DigitalfahrzeugeToolStripMenuItem.Name = "DigitalfahrzeugeToolStripMenuItem"
        Me.DigitalfahrzeugeToolStripMenuItem.Size = New System.Drawing.Size(229, 30)
        Me.DigitalfahrzeugeToolStripMenuItem.Text = "Digitalfahrzeuge"
        '
        'AlleFahrzeugeToolStripMenuItem
        '
        Me.AlleFahrzeugeToolStripMenuItem.Name = "AlleFahrzeugeToolStripMenuItem"
        Me.AlleFahrzeugeToolStripMenuItem.Size = New System.Drawing.Size(229, 30)
        Me.AlleFahrzeugeToolStripMenuItem.Text = "alle Fahrzeuge"
        '
        'FahrzeugToolStripMenuItem
        '
        Me.FahrzeugToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FahrzeugHinzufügenToolStripMenuItem, Me.FahrzeugBearbeitenToolStripMenuItem, Me.FahrzeugDuplizierenToolStripMenuItem, Me.FahrzeugEntfernenToolStripMenuItem, Me.DetailansichtToolStripMenuItem1})
        Me.FahrzeugToolStripMenuItem.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FahrzeugToolStripMenuItem.Name = "FahrzeugToolStripMenuItem"
        Me.FahrzeugToolStripMenuItem.Size = New System.Drawing.Size(101, 29)
        Me.FahrzeugToolStripMenuItem.Text = "Fahrzeug"
        '
        'FahrzeugHinzufügenToolStripMenuItem
        '
        Me.FahrzeugHinzufügenToolStripMenuItem.Name = "FahrzeugHinzufügenToolStripMenuItem"
        Me.FahrzeugHinzufügenToolStripMenuItem.Size = New System.Drawing.Size(262, 30)
        Me.FahrzeugHinzufügenToolStripMenuItem.Text = "Fahrzeug hinzufügen"
        '
        'FahrzeugBearbeitenToolStripMenuItem
        '
        Me.FahrzeugBearbeitenToolStripMenuItem.Name = "FahrzeugBearbeitenToolStripMenuItem"
        Me.FahrzeugBearbeitenToolStripMenuItem.Size = New System.Drawing.Size(262, 30)
        Me.FahrzeugBearbeitenToolStripMenuItem.Text = "Fahrzeug bearbeiten"
        '
        'FahrzeugDuplizierenToolStripMenuItem
        '
        Me.FahrzeugDuplizierenToolStripMenuItem.Name = "FahrzeugDuplizierenToolStripMenuItem"
        Me.FahrzeugDuplizierenToolStripMenuItem.Size = New System.Drawing.Size(262, 30)
        Me.FahrzeugDuplizierenToolStripMenuItem.Text = "Fahrzeug duplizieren"
        '
        'FahrzeugEntfernenToolStripMenuItem
        '
        Me.FahrzeugEntfernenToolStripMenuItem.Name = "FahrzeugEntfernenToolStripMenuItem"
        Me.FahrzeugEntfernenToolStripMenuItem.Size = New System.Drawing.Size(262, 30)
        Me.FahrzeugEntfernenToolStripMenuItem.Text = "Fahrzeug löschen"
        '
        'DetailansichtToolStripMenuItem1
        '
        Me.DetailansichtToolStripMenuItem1.Name = "DetailansichtToolStripMenuItem1"
        Me.DetailansichtToolStripMenuItem1.Size = New System.Drawing.Size(262, 30)
        Me.DetailansichtToolStripMenuItem1.Text = "Detailansicht"
        '
        'DetailansichtToolStripMenuItem
        '
        Me.DetailansichtToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AuswahlMischenToolStripMenuItem, Me.AlphabetischSortierenToolStripMenuItem2, Me.AuswahllisteLeerenToolStripMenuItem, Me.FahrzeugEntfernenToolStripMenuItem1})
        Me.DetailansichtToolStripMenuItem.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DetailansichtToolStripMenuItem.Name = "DetailansichtToolStripMenuItem"
        Me.DetailansichtToolStripMenuItem.Size = New System.Drawing.Size(129, 29)
        Me.DetailansichtToolStripMenuItem.Text = "Auswahlliste"
        '
        'AuswahlMischenToolStripMenuItem
        '
        Me.AuswahlMischenToolStripMenuItem.Name = "AuswahlMischenToolStripMenuItem"
        Me.AuswahlMischenToolStripMenuItem.Size = New System.Drawing.Size(271, 30)
        Me.AuswahlMischenToolStripMenuItem.Text = "Auswahlliste mischen"
        '
        'AlphabetischSortierenToolStripMenuItem2
        '
        Me.AlphabetischSortierenToolStripMenuItem2.Name = "AlphabetischSortierenToolStripMenuItem2"
        Me.AlphabetischSortierenToolStripMenuItem2.Size = New System.Drawing.Size(271, 30)
        Me.AlphabetischSortierenToolStripMenuItem2.Text = "alphabetisch sortieren"
        '
        'AuswahllisteLeerenToolStripMenuItem
        '
        Me.AuswahllisteLeerenToolStripMenuItem.Name = "AuswahllisteLeerenToolStripMenuItem"
        Me.AuswahllisteLeerenToolStripMenuItem.Size = New System.Drawing.Size(271, 30)
        Me.AuswahllisteLeerenToolStripMenuItem.Text = "Auswahlliste leeren"
        '
        'FahrzeugEntfernenToolStripMenuItem1
        '
        Me.FahrzeugEntfernenToolStripMenuItem1.Name = "FahrzeugEntfernenToolStripMenuItem1"
        Me.FahrzeugEntfernenToolStripMenuItem1.Size = New System.Drawing.Size(271, 30)
        Me.FahrzeugEntfernenToolStripMenuItem1.Text = "Fahrzeug entfernen"
        '
        'ZuordnungToolStripMenuItem
        '
        Me.ZuordnungToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SpurToolStripMenuItem, Me.FahrerToolStripMenuItem})
        Me.ZuordnungToolStripMenuItem.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ZuordnungToolStripMenuItem.Name = "ZuordnungToolStripMenuItem"
        Me.ZuordnungToolStripMenuItem.Size = New System.Drawing.Size(119, 29)
        Me.ZuordnungToolStripMenuItem.Text = "Zuordnung"
        '
        'SpurToolStripMenuItem
        '
        Me.SpurToolStripMenuItem.Checked = True
        Me.SpurToolStripMenuItem.CheckOnClick = True
        Me.SpurToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.SpurToolStripMenuItem.Name = "SpurToolStripMenuItem"
        Me.SpurToolStripMenuItem.Size = New System.Drawing.Size(137, 30)
        Me.SpurToolStripMenuItem.Text = "Spur"
        '
        'FahrerToolStripMenuItem
        '
        Me.FahrerToolStripMenuItem.CheckOnClick = True
        Me.FahrerToolStripMenuItem.Name = "FahrerToolStripMenuItem"
        Me.FahrerToolStripMenuItem.Size = New System.Drawing.Size(137, 30)
        Me.FahrerToolStripMenuItem.Text = "Fahrer"
        '
        'FahrzeugbildToolStripMenuItem
        '
        Me.FahrzeugbildToolStripMenuItem.Checked = True
        Me.FahrzeugbildToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.FahrzeugbildToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ImRennenAnzeigenToolStripMenuItem})
        Me.FahrzeugbildToolStripMenuItem.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FahrzeugbildToolStripMenuItem.Name = "FahrzeugbildToolStripMenuItem"
        Me.FahrzeugbildToolStripMenuItem.Size = New System.Drawing.Size(150, 29)
        Me.FahrzeugbildToolStripMenuItem.Text = "Fahrzeugbilder"
        '
        'ImRennenAnzeigenToolStripMenuItem
        '
        Me.ImRennenAnzeigenToolStripMenuItem.Checked = True
        Me.ImRennenAnzeigenToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ImRennenAnzeigenToolStripMenuItem.Name = "ImRennenAnzeigenToolStripMenuItem"
        Me.ImRennenAnzeigenToolStripMenuItem.Size = New System.Drawing.Size(255, 30)
        Me.ImRennenAnzeigenToolStripMenuItem.Text = "im Rennen anzeigen"
        '
        'BestzeitenFZToolStripMenuItem
        '
        Me.BestzeitenFZToolStripMenuItem.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BestzeitenFZToolStripMenuItem.Name = "BestzeitenFZToolStripMenuItem"
        Me.BestzeitenFZToolStripMenuItem.Size = New System.Drawing.Size(110, 29)
        Me.BestzeitenFZToolStripMenuItem.Text = "Bestzeiten"
        '
        'box_Fahrer
        '
        Me.box_Fahrer.Controls.Add(Me.btn_Fahrer_löschen)
        Me.box_Fahrer.Controls.Add(Me.Label38)
        Me.box_Fahrer.Controls.Add(Me.lbl_aktuelle_Fahrerliste)
        Me.box_Fahrer.Controls.Add(Me.Label23)
        Me.box_Fahrer.Controls.Add(Me.lbl_anzahl_Fahrer)
        Me.box_Fahrer.Controls.Add(Me.Label24)
        Me.box_Fahrer.Controls.Add(Me.pic_Fahrerbild)
        Me.box_Fahrer.Controls.Add(Me.btn_Fahrer_inAuswahlliste)
        Me.box_Fahrer.Controls.Add(Me.btn_Auswahl_löschen)
        Me.box_Fahrer.Controls.Add(Me.btn_Fahrer_tauschen)
        Me.box_Fahrer.Controls.Add(Me.lsV_FahrerGrundliste)
        Me.box_Fahrer.Controls.Add(Me.btn_AuswahlRotierenRunter)
        Me.box_Fahrer.Controls.Add(Me.btn_AuswahlRotierenHoch)
        Me.box_Fahrer.Controls.Add(Me.btn_AuswahlRunter)
        Me.box_Fahrer.Controls.Add(Me.btn_AuswahlHoch)
        Me.box_Fahrer.Controls.Add(Me.btn_AuswahlMischen)
        Me.box_Fahrer.Controls.Add(Me.btn_Auswahl_Leeren)
        Me.box_Fahrer.Controls.Add(Me.btn_alle_Fahrer_auswählen)
        Me.box_Fahrer.Controls.Add(Me.txt_Fahrereingabe)
        Me.box_Fahrer.Controls.Add(Me.MenuStripFahrer)
        Me.box_Fahrer.Controls.Add(Me.lsV_FahrerAuswahlliste)
        Me.box_Fahrer.Controls.Add(Me.lsV_FahrerZwischenliste)
        Me.box_Fahrer.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.box_Fahrer.Location = New System.Drawing.Point(220, 16)
        Me.box_Fahrer.Name = "box_Fahrer"
        Me.box_Fahrer.Size = New System.Drawing.Size(1150, 780)
        Me.box_Fahrer.TabIndex = 41
        Me.box_Fahrer.TabStop = False
        Me.box_Fahrer.Text = "Fahrer"
        '
        'btn_Fahrer_löschen
        '
        Me.btn_Fahrer_löschen.Location = New System.Drawing.Point(429, 706)
        Me.btn_Fahrer_löschen.Name = "btn_Fahrer_löschen"
        Me.btn_Fahrer_löschen.Size = New System.Drawing.Size(131, 43)
        Me.btn_Fahrer_löschen.TabIndex = 108
        Me.btn_Fahrer_löschen.Text = "löschen"
        Me.btn_Fahrer_löschen.UseVisualStyleBackColor = True
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(24, 77)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(126, 24)
        Me.Label38.TabIndex = 32
        Me.Label38.Text = "neuer Fahrer:"
        '
        'lbl_aktuelle_Fahrerliste
        '
        Me.lbl_aktuelle_Fahrerliste.AutoSize = True
        Me.lbl_aktuelle_Fahrerliste.Location = New System.Drawing.Point(214, 744)
        Me.lbl_aktuelle_Fahrerliste.Name = "lbl_aktuelle_Fahrerliste"
        Me.lbl_aktuelle_Fahrerliste.Size = New System.Drawing.Size(107, 24)
        Me.lbl_aktuelle_Fahrerliste.TabIndex = 31
        Me.lbl_aktuelle_Fahrerliste.Text = "Listenname"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(31, 744)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(172, 24)
        Me.Label23.TabIndex = 30
        Me.Label23.Text = "aktuelle Fahrerliste:"
        '
        'lbl_anzahl_Fahrer
        '
        Me.lbl_anzahl_Fahrer.AutoSize = True
        Me.lbl_anzahl_Fahrer.Location = New System.Drawing.Point(872, 83)
        Me.lbl_anzahl_Fahrer.Name = "lbl_anzahl_Fahrer"
        Me.lbl_anzahl_Fahrer.Size = New System.Drawing.Size(20, 24)
        Me.lbl_anzahl_Fahrer.TabIndex = 29
        Me.lbl_anzahl_Fahrer.Text = "0"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(749, 83)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(110, 24)
        Me.Label24.TabIndex = 28
        Me.Label24.Text = "ausgewählt:"
        '
        'pic_Fahrerbild
        '
        Me.pic_Fahrerbild.Location = New System.Drawing.Point(970, 70)
        Me.pic_Fahrerbild.Name = "pic_Fahrerbild"
        Me.pic_Fahrerbild.Size = New System.Drawing.Size(165, 165)
        Me.pic_Fahrerbild.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pic_Fahrerbild.TabIndex = 27
        Me.pic_Fahrerbild.TabStop = False
        '
        'MenuStripFahrer
        '
        Me.MenuStripFahrer.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuStripFahrer.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FahrergrundlisteToolStripMenuItem, Me.AuswahllisteToolStripMenuItem, Me.FahrerbildZuordnenToolStripMenuItem})
        Me.MenuStripFahrer.Location = New System.Drawing.Point(3, 25)
        Me.MenuStripFahrer.Name = "MenuStripFahrer"
        Me.MenuStripFahrer.Size = New System.Drawing.Size(1144, 33)
        Me.MenuStripFahrer.TabIndex = 115
        Me.MenuStripFahrer.TabStop = True
        Me.MenuStripFahrer.Text = "MenuStrip2"
        '
        'FahrergrundlisteToolStripMenuItem
        '
        Me.FahrergrundlisteToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NeueListeAnlegenToolStripMenuItem, Me.VorhandeneListeÖffnenToolStripMenuItem, Me.AktuelleListeSpeichernToolStripMenuItem, Me.ListeLöschenToolStripMenuItem1, Me.AktuelleListeLeerenToolStripMenuItem, Me.FahrerLöschenToolStripMenuItem, Me.AlphabetischSortierenToolStripMenuItem})
        Me.FahrergrundlisteToolStripMenuItem.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FahrergrundlisteToolStripMenuItem.Name = "FahrergrundlisteToolStripMenuItem"
        Me.FahrergrundlisteToolStripMenuItem.Size = New System.Drawing.Size(111, 29)
        Me.FahrergrundlisteToolStripMenuItem.Text = "Fahrerliste"
        '
        'NeueListeAnlegenToolStripMenuItem
        '
        Me.NeueListeAnlegenToolStripMenuItem.Name = "NeueListeAnlegenToolStripMenuItem"
        Me.NeueListeAnlegenToolStripMenuItem.Size = New System.Drawing.Size(271, 30)
        Me.NeueListeAnlegenToolStripMenuItem.Text = "neue Liste"
        '
        'VorhandeneListeÖffnenToolStripMenuItem
        '
        Me.VorhandeneListeÖffnenToolStripMenuItem.Name = "VorhandeneListeÖffnenToolStripMenuItem"
        Me.VorhandeneListeÖffnenToolStripMenuItem.Size = New System.Drawing.Size(271, 30)
        Me.VorhandeneListeÖffnenToolStripMenuItem.Text = "Liste öffnen"
        '
        'AktuelleListeSpeichernToolStripMenuItem
        '
        Me.AktuelleListeSpeichernToolStripMenuItem.Name = "AktuelleListeSpeichernToolStripMenuItem"
        Me.AktuelleListeSpeichernToolStripMenuItem.Size = New System.Drawing.Size(271, 30)
        Me.AktuelleListeSpeichernToolStripMenuItem.Text = "Liste speichern"
        '
        'ListeLöschenToolStripMenuItem1
        '
        Me.ListeLöschenToolStripMenuItem1.Name = "ListeLöschenToolStripMenuItem1"
        Me.ListeLöschenToolStripMenuItem1.Size = New System.Drawing.Size(271, 30)
        Me.ListeLöschenToolStripMenuItem1.Text = "Liste löschen"
        '
        'AktuelleListeLeerenToolStripMenuItem
        '
        Me.AktuelleListeLeerenToolStripMenuItem.Name = "AktuelleListeLeerenToolStripMenuItem"
        Me.AktuelleListeLeerenToolStripMenuItem.Size = New System.Drawing.Size(271, 30)
        Me.AktuelleListeLeerenToolStripMenuItem.Text = "Liste leeren"
        '
        'FahrerLöschenToolStripMenuItem
        '
        Me.FahrerLöschenToolStripMenuItem.Name = "FahrerLöschenToolStripMenuItem"
        Me.FahrerLöschenToolStripMenuItem.Size = New System.Drawing.Size(271, 30)
        Me.FahrerLöschenToolStripMenuItem.Text = "Fahrer löschen"
        '
        'AlphabetischSortierenToolStripMenuItem
        '
        Me.AlphabetischSortierenToolStripMenuItem.Name = "AlphabetischSortierenToolStripMenuItem"
        Me.AlphabetischSortierenToolStripMenuItem.ShortcutKeyDisplayString = ""
        Me.AlphabetischSortierenToolStripMenuItem.Size = New System.Drawing.Size(271, 30)
        Me.AlphabetischSortierenToolStripMenuItem.Text = "alphabetisch sortieren"
        '
        'AuswahllisteToolStripMenuItem
        '
        Me.AuswahllisteToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AuswahllisteMischenToolStripMenuItem, Me.AlphabetischSortierenToolStripMenuItem1, Me.AuswahlLeerenToolStripMenuItem, Me.AuswahllisteNeueGrundlisteToolStripMenuItem, Me.FahrerEntfernenToolStripMenuItem1})
        Me.AuswahllisteToolStripMenuItem.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AuswahllisteToolStripMenuItem.Name = "AuswahllisteToolStripMenuItem"
        Me.AuswahllisteToolStripMenuItem.Size = New System.Drawing.Size(146, 29)
        Me.AuswahllisteToolStripMenuItem.Text = "Fahrerauswahl"
        '
        'AuswahllisteMischenToolStripMenuItem
        '
        Me.AuswahllisteMischenToolStripMenuItem.Name = "AuswahllisteMischenToolStripMenuItem"
        Me.AuswahllisteMischenToolStripMenuItem.Size = New System.Drawing.Size(322, 30)
        Me.AuswahllisteMischenToolStripMenuItem.Text = "Auswahl mischen"
        '
        'AlphabetischSortierenToolStripMenuItem1
        '
        Me.AlphabetischSortierenToolStripMenuItem1.Name = "AlphabetischSortierenToolStripMenuItem1"
        Me.AlphabetischSortierenToolStripMenuItem1.Size = New System.Drawing.Size(322, 30)
        Me.AlphabetischSortierenToolStripMenuItem1.Text = "alphabetisch sortieren"
        '
        'AuswahlLeerenToolStripMenuItem
        '
        Me.AuswahlLeerenToolStripMenuItem.Name = "AuswahlLeerenToolStripMenuItem"
        Me.AuswahlLeerenToolStripMenuItem.Size = New System.Drawing.Size(322, 30)
        Me.AuswahlLeerenToolStripMenuItem.Text = "Auswahl leeren"
        '
        'AuswahllisteNeueGrundlisteToolStripMenuItem
        '
        Me.AuswahllisteNeueGrundlisteToolStripMenuItem.Name = "AuswahllisteNeueGrundlisteToolStripMenuItem"
        Me.AuswahllisteNeueGrundlisteToolStripMenuItem.Size = New System.Drawing.Size(322, 30)
        Me.AuswahllisteNeueGrundlisteToolStripMenuItem.Text = "Auswahl als neue Grundliste"
        '
        'FahrerEntfernenToolStripMenuItem1
        '
        Me.FahrerEntfernenToolStripMenuItem1.Name = "FahrerEntfernenToolStripMenuItem1"
        Me.FahrerEntfernenToolStripMenuItem1.Size = New System.Drawing.Size(322, 30)
        Me.FahrerEntfernenToolStripMenuItem1.Text = "Fahrer entfernen"
        '
        'FahrerbildZuordnenToolStripMenuItem
        '
        Me.FahrerbildZuordnenToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FahrerbildZuordnenToolStripMenuItem1, Me.FahrerbildEntfernenToolStripMenuItem, Me.FahrerbildLöschenToolStripMenuItem})
        Me.FahrerbildZuordnenToolStripMenuItem.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FahrerbildZuordnenToolStripMenuItem.Name = "FahrerbildZuordnenToolStripMenuItem"
        Me.FahrerbildZuordnenToolStripMenuItem.Size = New System.Drawing.Size(126, 29)
        Me.FahrerbildZuordnenToolStripMenuItem.Text = "Fahrerbilder"
        '
        'FahrerbildZuordnenToolStripMenuItem1
        '
        Me.FahrerbildZuordnenToolStripMenuItem1.Name = "FahrerbildZuordnenToolStripMenuItem1"
        Me.FahrerbildZuordnenToolStripMenuItem1.Size = New System.Drawing.Size(256, 30)
        Me.FahrerbildZuordnenToolStripMenuItem1.Text = "Fahrerbild zuordnen"
        '
        'FahrerbildEntfernenToolStripMenuItem
        '
        Me.FahrerbildEntfernenToolStripMenuItem.Name = "FahrerbildEntfernenToolStripMenuItem"
        Me.FahrerbildEntfernenToolStripMenuItem.Size = New System.Drawing.Size(256, 30)
        Me.FahrerbildEntfernenToolStripMenuItem.Text = "Fahrerbild entfernen"
        '
        'FahrerbildLöschenToolStripMenuItem
        '
        Me.FahrerbildLöschenToolStripMenuItem.Name = "FahrerbildLöschenToolStripMenuItem"
        Me.FahrerbildLöschenToolStripMenuItem.Size = New System.Drawing.Size(256, 30)
        Me.FahrerbildLöschenToolStripMenuItem.Text = "Fahrerbild löschen"
        '
        'lsV_FahrerZwischenliste
        '
        Me.lsV_FahrerZwischenliste.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ZwischenID, Me.ZwischenName, Me.ZwischenBild})
        Me.lsV_FahrerZwischenliste.FullRowSelect = True
        Me.lsV_FahrerZwischenliste.GridLines = True
        Me.lsV_FahrerZwischenliste.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lsV_FahrerZwischenliste.HideSelection = False
        Me.lsV_FahrerZwischenliste.Location = New System.Drawing.Point(555, 109)
        Me.lsV_FahrerZwischenliste.MultiSelect = False
        Me.lsV_FahrerZwischenliste.Name = "lsV_FahrerZwischenliste"
        Me.lsV_FahrerZwischenliste.Size = New System.Drawing.Size(271, 415)
        Me.lsV_FahrerZwischenliste.TabIndex = 24
        Me.lsV_FahrerZwischenliste.UseCompatibleStateImageBehavior = False
        Me.lsV_FahrerZwischenliste.View = System.Windows.Forms.View.Details
        Me.lsV_FahrerZwischenliste.Visible = False
        '
        'ZwischenID
        '
        Me.ZwischenID.DisplayIndex = 1
        Me.ZwischenID.Text = "ID"
        Me.ZwischenID.Width = 86
        '
        'ZwischenName
        '
        Me.ZwischenName.DisplayIndex = 0
        Me.ZwischenName.Text = "Name"
        Me.ZwischenName.Width = 53
        '
        'ZwischenBild
        '
        Me.ZwischenBild.Text = "Bild"
        '
        'box_Einstellungen
        '
        Me.box_Einstellungen.Controls.Add(Me.lbl_CU_Tanken_ein_aus)
        Me.box_Einstellungen.Controls.Add(Me.pan_Frühstart_analog)
        Me.box_Einstellungen.Controls.Add(Me.pan_Tanken_analog)
        Me.box_Einstellungen.Controls.Add(Me.Label17)
        Me.box_Einstellungen.Controls.Add(Me.txt_wechseldauer)
        Me.box_Einstellungen.Controls.Add(Me.Label3)
        Me.box_Einstellungen.Controls.Add(Me.txt_einstellungsdatei)
        Me.box_Einstellungen.Controls.Add(Me.Label5)
        Me.box_Einstellungen.Controls.Add(Me.cbo_Programmstart)
        Me.box_Einstellungen.Controls.Add(Me.Label32)
        Me.box_Einstellungen.Controls.Add(Me.chk_Start_an_Ampel)
        Me.box_Einstellungen.Controls.Add(Me.chk_Rundenzählung_neu_beginnen)
        Me.box_Einstellungen.Controls.Add(Me.chk_Tank_für_jeden_Lauf_füllen)
        Me.box_Einstellungen.Controls.Add(Me.Label12)
        Me.box_Einstellungen.Controls.Add(Me.txt_Chaosstrafzeit)
        Me.box_Einstellungen.Controls.Add(Me.Label35)
        Me.box_Einstellungen.Controls.Add(Me.chk_Tanken_ein_aus)
        Me.box_Einstellungen.Controls.Add(Me.lbl_Verhalten_nächster_Lauf)
        Me.box_Einstellungen.Controls.Add(Me.cbo_Laufende_Rundenrennen)
        Me.box_Einstellungen.Controls.Add(Me.cbo_Laufende_Zeitrennen)
        Me.box_Einstellungen.Controls.Add(Me.Label28)
        Me.box_Einstellungen.Controls.Add(Me.cbo_Rennauswertung_nach)
        Me.box_Einstellungen.Controls.Add(Me.Label27)
        Me.box_Einstellungen.Controls.Add(Me.Label26)
        Me.box_Einstellungen.Controls.Add(Me.txt_Sensornachlauf)
        Me.box_Einstellungen.Controls.Add(Me.Label25)
        Me.box_Einstellungen.Controls.Add(Me.txt_Timeout)
        Me.box_Einstellungen.Controls.Add(Me.Label8)
        Me.box_Einstellungen.Controls.Add(Me.Label21)
        Me.box_Einstellungen.Controls.Add(Me.Label16)
        Me.box_Einstellungen.Controls.Add(Me.Label11)
        Me.box_Einstellungen.Controls.Add(Me.Label10)
        Me.box_Einstellungen.Controls.Add(Me.MenuStripEinstellungen)
        Me.box_Einstellungen.Controls.Add(Me.pan_Chaos_digital)
        Me.box_Einstellungen.Controls.Add(Me.pan_Chaos_analog)
        Me.box_Einstellungen.Controls.Add(Me.pan_Frühstart_digital)
        Me.box_Einstellungen.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.box_Einstellungen.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.box_Einstellungen.Location = New System.Drawing.Point(220, 20)
        Me.box_Einstellungen.Name = "box_Einstellungen"
        Me.box_Einstellungen.Size = New System.Drawing.Size(1150, 780)
        Me.box_Einstellungen.TabIndex = 42
        Me.box_Einstellungen.TabStop = False
        Me.box_Einstellungen.Text = "Einstellungen"
        Me.box_Einstellungen.Visible = False
        '
        'lbl_CU_Tanken_ein_aus
        '
        Me.lbl_CU_Tanken_ein_aus.AutoSize = True
        Me.lbl_CU_Tanken_ein_aus.Location = New System.Drawing.Point(24, 457)
        Me.lbl_CU_Tanken_ein_aus.Name = "lbl_CU_Tanken_ein_aus"
        Me.lbl_CU_Tanken_ein_aus.Size = New System.Drawing.Size(477, 24)
        Me.lbl_CU_Tanken_ein_aus.TabIndex = 230
        Me.lbl_CU_Tanken_ein_aus.Text = "Tanksteuerung erfolgt über Fuel-Schalter an ControlUnit"
        '
        'pan_Frühstart_analog
        '
        Me.pan_Frühstart_analog.Controls.Add(Me.Label36)
        Me.pan_Frühstart_analog.Controls.Add(Me.Label31)
        Me.pan_Frühstart_analog.Controls.Add(Me.txt_Frühstart_Strafdauer)
        Me.pan_Frühstart_analog.Controls.Add(Me.cbo_Frühstart_Strafe)
        Me.pan_Frühstart_analog.Controls.Add(Me.Label33)
        Me.pan_Frühstart_analog.Location = New System.Drawing.Point(660, 491)
        Me.pan_Frühstart_analog.Name = "pan_Frühstart_analog"
        Me.pan_Frühstart_analog.Size = New System.Drawing.Size(443, 74)
        Me.pan_Frühstart_analog.TabIndex = 225
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(12, 42)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(100, 24)
        Me.Label36.TabIndex = 67
        Me.Label36.Text = "Strafdauer:"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(173, 42)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(97, 24)
        Me.Label31.TabIndex = 51
        Me.Label31.Text = "Sekunden"
        '
        'txt_Frühstart_Strafdauer
        '
        Me.txt_Frühstart_Strafdauer.Location = New System.Drawing.Point(119, 39)
        Me.txt_Frühstart_Strafdauer.Name = "txt_Frühstart_Strafdauer"
        Me.txt_Frühstart_Strafdauer.Size = New System.Drawing.Size(49, 29)
        Me.txt_Frühstart_Strafdauer.TabIndex = 218
        Me.txt_Frühstart_Strafdauer.Text = "2"
        Me.txt_Frühstart_Strafdauer.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cbo_Frühstart_Strafe
        '
        Me.cbo_Frühstart_Strafe.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_Frühstart_Strafe.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbo_Frühstart_Strafe.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo_Frühstart_Strafe.FormattingEnabled = True
        Me.cbo_Frühstart_Strafe.Items.AddRange(New Object() {"keine Strafe", "Disqualifikation", "Stromunterbrechung", "Zeitstrafe", "Rundenabzug"})
        Me.cbo_Frühstart_Strafe.Location = New System.Drawing.Point(215, 2)
        Me.cbo_Frühstart_Strafe.Name = "cbo_Frühstart_Strafe"
        Me.cbo_Frühstart_Strafe.Size = New System.Drawing.Size(224, 32)
        Me.cbo_Frühstart_Strafe.TabIndex = 217
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(12, 7)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(176, 24)
        Me.Label33.TabIndex = 46
        Me.Label33.Text = "Aktion bei Frühstart:"
        '
        'pan_Tanken_analog
        '
        Me.pan_Tanken_analog.Controls.Add(Me.txt_Tanken_Warnung_CU)
        Me.pan_Tanken_analog.Controls.Add(Me.pan_Tanken_digital)
        Me.pan_Tanken_analog.Controls.Add(Me.chk_Tankverbrauch_auf_TankEIN)
        Me.pan_Tanken_analog.Controls.Add(Me.txt_Tanken_Warnung)
        Me.pan_Tanken_analog.Controls.Add(Me.lbl_Tankwarnung_Einheiten)
        Me.pan_Tanken_analog.Controls.Add(Me.Label1)
        Me.pan_Tanken_analog.Controls.Add(Me.txt_Tanken_Füllrate)
        Me.pan_Tanken_analog.Controls.Add(Me.Label34)
        Me.pan_Tanken_analog.Controls.Add(Me.Label30)
        Me.pan_Tanken_analog.Controls.Add(Me.Label29)
        Me.pan_Tanken_analog.Controls.Add(Me.Label18)
        Me.pan_Tanken_analog.Controls.Add(Me.txt_Tanken_Strafdauer)
        Me.pan_Tanken_analog.Controls.Add(Me.Label15)
        Me.pan_Tanken_analog.Controls.Add(Me.cbo_Tanken_Strafe)
        Me.pan_Tanken_analog.Controls.Add(Me.txt_Tanken_durchschnitt_Rundenzeit)
        Me.pan_Tanken_analog.Controls.Add(Me.Label20)
        Me.pan_Tanken_analog.Controls.Add(Me.Label19)
        Me.pan_Tanken_analog.Location = New System.Drawing.Point(61, 486)
        Me.pan_Tanken_analog.Name = "pan_Tanken_analog"
        Me.pan_Tanken_analog.Size = New System.Drawing.Size(513, 188)
        Me.pan_Tanken_analog.TabIndex = 223
        '
        'txt_Tanken_Warnung_CU
        '
        Me.txt_Tanken_Warnung_CU.Location = New System.Drawing.Point(182, 138)
        Me.txt_Tanken_Warnung_CU.Name = "txt_Tanken_Warnung_CU"
        Me.txt_Tanken_Warnung_CU.Size = New System.Drawing.Size(49, 29)
        Me.txt_Tanken_Warnung_CU.TabIndex = 226
        Me.txt_Tanken_Warnung_CU.Text = "4"
        Me.txt_Tanken_Warnung_CU.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'pan_Tanken_digital
        '
        Me.pan_Tanken_digital.Controls.Add(Me.Label45)
        Me.pan_Tanken_digital.Controls.Add(Me.Label44)
        Me.pan_Tanken_digital.Controls.Add(Me.cbo_Tanken_Strafe_digital)
        Me.pan_Tanken_digital.Location = New System.Drawing.Point(0, 1)
        Me.pan_Tanken_digital.Name = "pan_Tanken_digital"
        Me.pan_Tanken_digital.Size = New System.Drawing.Size(513, 96)
        Me.pan_Tanken_digital.TabIndex = 225
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.Location = New System.Drawing.Point(16, 19)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(316, 24)
        Me.Label45.TabIndex = 215
        Me.Label45.Text = "Tankeinstellungen für Digitalbahnen:"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.Location = New System.Drawing.Point(16, 59)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(209, 24)
        Me.Label44.TabIndex = 214
        Me.Label44.Text = "Aktion bei leerem Tank:"
        '
        'cbo_Tanken_Strafe_digital
        '
        Me.cbo_Tanken_Strafe_digital.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_Tanken_Strafe_digital.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbo_Tanken_Strafe_digital.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo_Tanken_Strafe_digital.FormattingEnabled = True
        Me.cbo_Tanken_Strafe_digital.Items.AddRange(New Object() {"keine Strafe", "Disqualifikation", "Zeitstrafe", "Rundenabzug"})
        Me.cbo_Tanken_Strafe_digital.Location = New System.Drawing.Point(252, 56)
        Me.cbo_Tanken_Strafe_digital.Name = "cbo_Tanken_Strafe_digital"
        Me.cbo_Tanken_Strafe_digital.Size = New System.Drawing.Size(224, 32)
        Me.cbo_Tanken_Strafe_digital.TabIndex = 213
        '
        'chk_Tankverbrauch_auf_TankEIN
        '
        Me.chk_Tankverbrauch_auf_TankEIN.AutoSize = True
        Me.chk_Tankverbrauch_auf_TankEIN.Location = New System.Drawing.Point(19, 3)
        Me.chk_Tankverbrauch_auf_TankEIN.Name = "chk_Tankverbrauch_auf_TankEIN"
        Me.chk_Tankverbrauch_auf_TankEIN.Size = New System.Drawing.Size(447, 28)
        Me.chk_Tankverbrauch_auf_TankEIN.TabIndex = 211
        Me.chk_Tankverbrauch_auf_TankEIN.Text = "Verbrauch auch auf 'Tanksensor - ein' berechnen"
        Me.chk_Tankverbrauch_auf_TankEIN.UseVisualStyleBackColor = True
        '
        'txt_Tanken_Warnung
        '
        Me.txt_Tanken_Warnung.Location = New System.Drawing.Point(182, 138)
        Me.txt_Tanken_Warnung.Name = "txt_Tanken_Warnung"
        Me.txt_Tanken_Warnung.Size = New System.Drawing.Size(49, 29)
        Me.txt_Tanken_Warnung.TabIndex = 216
        Me.txt_Tanken_Warnung.Text = "20"
        Me.txt_Tanken_Warnung.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbl_Tankwarnung_Einheiten
        '
        Me.lbl_Tankwarnung_Einheiten.AutoSize = True
        Me.lbl_Tankwarnung_Einheiten.Location = New System.Drawing.Point(235, 141)
        Me.lbl_Tankwarnung_Einheiten.Name = "lbl_Tankwarnung_Einheiten"
        Me.lbl_Tankwarnung_Einheiten.Size = New System.Drawing.Size(45, 24)
        Me.lbl_Tankwarnung_Einheiten.TabIndex = 64
        Me.lbl_Tankwarnung_Einheiten.Text = "Liter"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(14, 141)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(162, 24)
        Me.Label1.TabIndex = 63
        Me.Label1.Text = "Tankwarnung bei:"
        '
        'txt_Tanken_Füllrate
        '
        Me.txt_Tanken_Füllrate.Location = New System.Drawing.Point(365, 102)
        Me.txt_Tanken_Füllrate.Name = "txt_Tanken_Füllrate"
        Me.txt_Tanken_Füllrate.Size = New System.Drawing.Size(49, 29)
        Me.txt_Tanken_Füllrate.TabIndex = 215
        Me.txt_Tanken_Füllrate.Text = "2"
        Me.txt_Tanken_Füllrate.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(420, 105)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(45, 24)
        Me.Label34.TabIndex = 54
        Me.Label34.Text = "Liter"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(290, 105)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(77, 24)
        Me.Label30.TabIndex = 53
        Me.Label30.Text = "Füllrate:"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(324, 38)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(97, 24)
        Me.Label29.TabIndex = 43
        Me.Label29.Text = "Sekunden"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(170, 105)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(97, 24)
        Me.Label18.TabIndex = 42
        Me.Label18.Text = "Sekunden"
        '
        'txt_Tanken_Strafdauer
        '
        Me.txt_Tanken_Strafdauer.Location = New System.Drawing.Point(116, 102)
        Me.txt_Tanken_Strafdauer.Name = "txt_Tanken_Strafdauer"
        Me.txt_Tanken_Strafdauer.Size = New System.Drawing.Size(49, 29)
        Me.txt_Tanken_Strafdauer.TabIndex = 214
        Me.txt_Tanken_Strafdauer.Text = "2"
        Me.txt_Tanken_Strafdauer.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(15, 105)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(100, 24)
        Me.Label15.TabIndex = 40
        Me.Label15.Text = "Strafdauer:"
        '
        'cbo_Tanken_Strafe
        '
        Me.cbo_Tanken_Strafe.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_Tanken_Strafe.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbo_Tanken_Strafe.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo_Tanken_Strafe.FormattingEnabled = True
        Me.cbo_Tanken_Strafe.Items.AddRange(New Object() {"keine Strafe", "Disqualifikation", "Stromunterbrechung", "Zeitstrafe", "Rundenabzug"})
        Me.cbo_Tanken_Strafe.Location = New System.Drawing.Point(252, 65)
        Me.cbo_Tanken_Strafe.Name = "cbo_Tanken_Strafe"
        Me.cbo_Tanken_Strafe.Size = New System.Drawing.Size(224, 32)
        Me.cbo_Tanken_Strafe.TabIndex = 213
        '
        'txt_Tanken_durchschnitt_Rundenzeit
        '
        Me.txt_Tanken_durchschnitt_Rundenzeit.Location = New System.Drawing.Point(252, 35)
        Me.txt_Tanken_durchschnitt_Rundenzeit.Name = "txt_Tanken_durchschnitt_Rundenzeit"
        Me.txt_Tanken_durchschnitt_Rundenzeit.Size = New System.Drawing.Size(63, 29)
        Me.txt_Tanken_durchschnitt_Rundenzeit.TabIndex = 212
        Me.txt_Tanken_durchschnitt_Rundenzeit.Text = "22.22"
        Me.txt_Tanken_durchschnitt_Rundenzeit.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(15, 70)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(209, 24)
        Me.Label20.TabIndex = 12
        Me.Label20.Text = "Aktion bei leerem Tank:"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(15, 38)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(222, 24)
        Me.Label19.TabIndex = 11
        Me.Label19.Text = "durchschnittl. Rundenzeit"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(1024, 711)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(97, 24)
        Me.Label17.TabIndex = 78
        Me.Label17.Text = "Sekunden"
        '
        'txt_wechseldauer
        '
        Me.txt_wechseldauer.Location = New System.Drawing.Point(944, 708)
        Me.txt_wechseldauer.Name = "txt_wechseldauer"
        Me.txt_wechseldauer.Size = New System.Drawing.Size(75, 29)
        Me.txt_wechseldauer.TabIndex = 221
        Me.txt_wechseldauer.Text = "30"
        Me.txt_wechseldauer.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(637, 711)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(298, 24)
        Me.Label3.TabIndex = 76
        Me.Label3.Text = "Wechseldauer bei Intervalltraining:"
        '
        'txt_einstellungsdatei
        '
        Me.txt_einstellungsdatei.Location = New System.Drawing.Point(759, 78)
        Me.txt_einstellungsdatei.Name = "txt_einstellungsdatei"
        Me.txt_einstellungsdatei.ReadOnly = True
        Me.txt_einstellungsdatei.Size = New System.Drawing.Size(284, 29)
        Me.txt_einstellungsdatei.TabIndex = 72
        Me.txt_einstellungsdatei.TabStop = False
        Me.txt_einstellungsdatei.Text = "einstellungen.ini"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(595, 83)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(157, 24)
        Me.Label5.TabIndex = 71
        Me.Label5.Text = "Einstellungsdatei:"
        '
        'cbo_Programmstart
        '
        Me.cbo_Programmstart.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_Programmstart.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbo_Programmstart.FormattingEnabled = True
        Me.cbo_Programmstart.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cbo_Programmstart.Items.AddRange(New Object() {"Strecke", "Fahrer", "Fahrzeuge", "Rennen", "Auswertung", "Einstellungen"})
        Me.cbo_Programmstart.Location = New System.Drawing.Point(278, 80)
        Me.cbo_Programmstart.Name = "cbo_Programmstart"
        Me.cbo_Programmstart.Size = New System.Drawing.Size(164, 32)
        Me.cbo_Programmstart.TabIndex = 200
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(24, 83)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(234, 24)
        Me.Label32.TabIndex = 68
        Me.Label32.Text = "Programmstart mit Fenster:"
        '
        'chk_Start_an_Ampel
        '
        Me.chk_Start_an_Ampel.AutoSize = True
        Me.chk_Start_an_Ampel.Location = New System.Drawing.Point(767, 195)
        Me.chk_Start_an_Ampel.Name = "chk_Start_an_Ampel"
        Me.chk_Start_an_Ampel.Size = New System.Drawing.Size(151, 28)
        Me.chk_Start_an_Ampel.TabIndex = 207
        Me.chk_Start_an_Ampel.Text = "Start an Ampel"
        Me.chk_Start_an_Ampel.UseVisualStyleBackColor = True
        '
        'chk_Rundenzählung_neu_beginnen
        '
        Me.chk_Rundenzählung_neu_beginnen.AutoSize = True
        Me.chk_Rundenzählung_neu_beginnen.Location = New System.Drawing.Point(767, 263)
        Me.chk_Rundenzählung_neu_beginnen.Name = "chk_Rundenzählung_neu_beginnen"
        Me.chk_Rundenzählung_neu_beginnen.Size = New System.Drawing.Size(288, 28)
        Me.chk_Rundenzählung_neu_beginnen.TabIndex = 209
        Me.chk_Rundenzählung_neu_beginnen.Text = "Rundenzählung neu beginnen"
        Me.chk_Rundenzählung_neu_beginnen.UseVisualStyleBackColor = True
        '
        'chk_Tank_für_jeden_Lauf_füllen
        '
        Me.chk_Tank_für_jeden_Lauf_füllen.AutoSize = True
        Me.chk_Tank_für_jeden_Lauf_füllen.Location = New System.Drawing.Point(767, 229)
        Me.chk_Tank_für_jeden_Lauf_füllen.Name = "chk_Tank_für_jeden_Lauf_füllen"
        Me.chk_Tank_für_jeden_Lauf_füllen.Size = New System.Drawing.Size(240, 28)
        Me.chk_Tank_für_jeden_Lauf_füllen.TabIndex = 208
        Me.chk_Tank_für_jeden_Lauf_füllen.Text = "Tank für jeden Lauf füllen"
        Me.chk_Tank_für_jeden_Lauf_füllen.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(989, 594)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(97, 24)
        Me.Label12.TabIndex = 57
        Me.Label12.Text = "Sekunden"
        '
        'txt_Chaosstrafzeit
        '
        Me.txt_Chaosstrafzeit.Location = New System.Drawing.Point(935, 591)
        Me.txt_Chaosstrafzeit.Name = "txt_Chaosstrafzeit"
        Me.txt_Chaosstrafzeit.Size = New System.Drawing.Size(49, 29)
        Me.txt_Chaosstrafzeit.TabIndex = 219
        Me.txt_Chaosstrafzeit.Text = "5"
        Me.txt_Chaosstrafzeit.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(637, 458)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(196, 24)
        Me.Label35.TabIndex = 44
        Me.Label35.Text = "Frühstarteinstellungen"
        '
        'chk_Tanken_ein_aus
        '
        Me.chk_Tanken_ein_aus.AutoSize = True
        Me.chk_Tanken_ein_aus.Location = New System.Drawing.Point(37, 457)
        Me.chk_Tanken_ein_aus.Name = "chk_Tanken_ein_aus"
        Me.chk_Tanken_ein_aus.Size = New System.Drawing.Size(380, 28)
        Me.chk_Tanken_ein_aus.TabIndex = 210
        Me.chk_Tanken_ein_aus.Text = "Tanken eingeschaltet - Tankeinstellungen"
        Me.chk_Tanken_ein_aus.UseVisualStyleBackColor = True
        '
        'lbl_Verhalten_nächster_Lauf
        '
        Me.lbl_Verhalten_nächster_Lauf.AutoSize = True
        Me.lbl_Verhalten_nächster_Lauf.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Verhalten_nächster_Lauf.Location = New System.Drawing.Point(721, 161)
        Me.lbl_Verhalten_nächster_Lauf.Name = "lbl_Verhalten_nächster_Lauf"
        Me.lbl_Verhalten_nächster_Lauf.Size = New System.Drawing.Size(382, 24)
        Me.lbl_Verhalten_nächster_Lauf.TabIndex = 35
        Me.lbl_Verhalten_nächster_Lauf.Text = "Verhalten bei nächstem Lauf eines Rennens"
        '
        'cbo_Laufende_Rundenrennen
        '
        Me.cbo_Laufende_Rundenrennen.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_Laufende_Rundenrennen.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbo_Laufende_Rundenrennen.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo_Laufende_Rundenrennen.FormattingEnabled = True
        Me.cbo_Laufende_Rundenrennen.Items.AddRange(New Object() {"erster im Ziel", "erster im Ziel, Runden beenden", "letzter im Ziel"})
        Me.cbo_Laufende_Rundenrennen.Location = New System.Drawing.Point(330, 335)
        Me.cbo_Laufende_Rundenrennen.Name = "cbo_Laufende_Rundenrennen"
        Me.cbo_Laufende_Rundenrennen.Size = New System.Drawing.Size(302, 32)
        Me.cbo_Laufende_Rundenrennen.TabIndex = 206
        '
        'cbo_Laufende_Zeitrennen
        '
        Me.cbo_Laufende_Zeitrennen.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_Laufende_Zeitrennen.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbo_Laufende_Zeitrennen.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo_Laufende_Zeitrennen.FormattingEnabled = True
        Me.cbo_Laufende_Zeitrennen.Items.AddRange(New Object() {"nach Zeitablauf sofort beenden", "aktuelle Runde beenden"})
        Me.cbo_Laufende_Zeitrennen.Location = New System.Drawing.Point(330, 297)
        Me.cbo_Laufende_Zeitrennen.Name = "cbo_Laufende_Zeitrennen"
        Me.cbo_Laufende_Zeitrennen.Size = New System.Drawing.Size(302, 32)
        Me.cbo_Laufende_Zeitrennen.TabIndex = 205
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(65, 337)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(259, 24)
        Me.Label28.TabIndex = 32
        Me.Label28.Text = "Laufende bei Rundenrennen:"
        '
        'cbo_Rennauswertung_nach
        '
        Me.cbo_Rennauswertung_nach.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_Rennauswertung_nach.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbo_Rennauswertung_nach.FormattingEnabled = True
        Me.cbo_Rennauswertung_nach.Items.AddRange(New Object() {"Runden", "Meter", "schnellste Runde"})
        Me.cbo_Rennauswertung_nach.Location = New System.Drawing.Point(275, 258)
        Me.cbo_Rennauswertung_nach.Name = "cbo_Rennauswertung_nach"
        Me.cbo_Rennauswertung_nach.Size = New System.Drawing.Size(177, 32)
        Me.cbo_Rennauswertung_nach.TabIndex = 204
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(65, 300)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(222, 24)
        Me.Label27.TabIndex = 30
        Me.Label27.Text = "Laufende bei Zeitrennen:"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(330, 225)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(97, 24)
        Me.Label26.TabIndex = 29
        Me.Label26.Text = "Sekunden"
        '
        'txt_Sensornachlauf
        '
        Me.txt_Sensornachlauf.Location = New System.Drawing.Point(275, 222)
        Me.txt_Sensornachlauf.Name = "txt_Sensornachlauf"
        Me.txt_Sensornachlauf.Size = New System.Drawing.Size(49, 29)
        Me.txt_Sensornachlauf.TabIndex = 203
        Me.txt_Sensornachlauf.Text = "2"
        Me.txt_Sensornachlauf.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(65, 225)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(141, 24)
        Me.Label25.TabIndex = 27
        Me.Label25.Text = "Sensornachlauf"
        '
        'txt_Timeout
        '
        Me.txt_Timeout.Location = New System.Drawing.Point(275, 191)
        Me.txt_Timeout.Margin = New System.Windows.Forms.Padding(10)
        Me.txt_Timeout.Name = "txt_Timeout"
        Me.txt_Timeout.Size = New System.Drawing.Size(49, 29)
        Me.txt_Timeout.TabIndex = 201
        Me.txt_Timeout.Text = "3"
        Me.txt_Timeout.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(330, 194)
        Me.Label8.Margin = New System.Windows.Forms.Padding(10)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(185, 24)
        Me.Label8.TabIndex = 15
        Me.Label8.Text = "Sekunden verwerfen"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(637, 594)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(283, 24)
        Me.Label21.TabIndex = 13
        Me.Label21.Text = "Chaoseinstellungen - Strafdauer:"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(65, 194)
        Me.Label16.Margin = New System.Windows.Forms.Padding(10)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(189, 24)
        Me.Label16.TabIndex = 8
        Me.Label16.Text = "Rundenzeiten kleiner"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(65, 261)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(206, 24)
        Me.Label11.TabIndex = 3
    End Sub

End Class
