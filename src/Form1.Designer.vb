Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim ListViewItem1 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"1", "Fahrer 1", "kein Bild"}, -1)
        Dim ListViewItem2 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"2", "Fahrer 2", "kein Bild"}, -1)
        Dim ListViewItem3 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"3", "Fahrer 3", "kein Bild"}, -1)
        Dim ListViewItem4 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"4", "Fahrer 4", "kein Bild"}, -1)
        Dim ListViewItem5 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"5", "Fahrer 5", "kein Bild"}, -1)
        Dim ListViewItem6 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"6", "Fahrer 6", "kein Bild"}, -1)
        Me.SerialPort_arduino = New System.IO.Ports.SerialPort(Me.components)
        Me.btn_Fahrer = New System.Windows.Forms.Button()
        Me.btn_Fahrzeuge = New System.Windows.Forms.Button()
        Me.btn_Strecke = New System.Windows.Forms.Button()
        Me.btn_Einstellungen = New System.Windows.Forms.Button()
        Me.btn_Ende = New System.Windows.Forms.Button()
        Me.btn_Rennen = New System.Windows.Forms.Button()
        Me.ToolTip_Form1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btn_Fahrer_inAuswahlliste = New System.Windows.Forms.Button()
        Me.btn_Auswahl_löschen = New System.Windows.Forms.Button()
        Me.btn_Fahrer_tauschen = New System.Windows.Forms.Button()
        Me.lsV_FahrerGrundliste = New System.Windows.Forms.ListView()
        Me.col_FahrerGrundID = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.col_FahrerGrundName = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.col_FahrerGrundBild = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.btn_AuswahlRotierenRunter = New System.Windows.Forms.Button()
        Me.btn_AuswahlRotierenHoch = New System.Windows.Forms.Button()
        Me.btn_AuswahlRunter = New System.Windows.Forms.Button()
        Me.btn_AuswahlHoch = New System.Windows.Forms.Button()
        Me.btn_AuswahlMischen = New System.Windows.Forms.Button()
        Me.btn_Auswahl_Leeren = New System.Windows.Forms.Button()
        Me.btn_alle_Fahrer_auswählen = New System.Windows.Forms.Button()
        Me.txt_Fahrereingabe = New System.Windows.Forms.TextBox()
        Me.lsV_FahrerAuswahlliste = New System.Windows.Forms.ListView()
        Me.col_FahrerAuswahlID = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.col_FahrerAuswahlName = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.col_FahrerAuswahlBild = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.lsv_Renneinteilung_Namen = New System.Windows.Forms.ListView()
        Me.clm_spur1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.clm_spur2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.clm_spur3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.clm_spur4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.clm_spur5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.clm_spur6 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.clm_status = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.btn_SchriftfarbeSpur6 = New System.Windows.Forms.Button()
        Me.btn_SchriftfarbeSpur5 = New System.Windows.Forms.Button()
        Me.btn_SchriftfarbeSpur4 = New System.Windows.Forms.Button()
        Me.btn_SchriftfarbeSpur3 = New System.Windows.Forms.Button()
        Me.btn_SchriftfarbeSpur2 = New System.Windows.Forms.Button()
        Me.btn_SchriftfarbeSpur1 = New System.Windows.Forms.Button()
        Me.btn_SchriftfarbeSpur7 = New System.Windows.Forms.Button()
        Me.btn_Spurfarbe7 = New System.Windows.Forms.Button()
        Me.btn_Spurfarbe6 = New System.Windows.Forms.Button()
        Me.btn_Spurfarbe5 = New System.Windows.Forms.Button()
        Me.btn_Spurfarbe4 = New System.Windows.Forms.Button()
        Me.btn_Spurfarbe3 = New System.Windows.Forms.Button()
        Me.btn_Spurfarbe2 = New System.Windows.Forms.Button()
        Me.btn_Spurfarbe1 = New System.Windows.Forms.Button()
        Me.lsv_FahrzeugGrundliste = New System.Windows.Forms.ListView()
        Me.col_FzGrundID = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.col_FzGrundName = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.col_FzGrundTyp = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.col_FzGrundHersteller = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.col_FzGrundBild = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.col_FzGrundTankvolumen = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.col_FzGrundVerbrauch = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.col_FzGrundAnalog_Digital = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.col_FzGrundcu_Tankinhalt = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.col_FzGrundcu_Bremse = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.col_FzGrundcu_Geschwindigkeit = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.lsv_FahrzeugGrundliste2 = New System.Windows.Forms.ListView()
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader12 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader13 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader15 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader25 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader26 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader27 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader28 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog()
        Me.SaveFileDialog = New System.Windows.Forms.SaveFileDialog()
        Me.box_Strecke = New System.Windows.Forms.GroupBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.lbl_aktuelleStreckendatei = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.txt_Sektorhinweis = New System.Windows.Forms.Label()
        Me.txt_Streckenname = New System.Windows.Forms.TextBox()
        Me.lbl_Streckenname = New System.Windows.Forms.Label()
        Me.pan_Strecke_Ghostcar = New System.Windows.Forms.Panel()
        Me.btn_BestzeitInfo7 = New System.Windows.Forms.Button()
        Me.txt_SpurBestzeit7 = New System.Windows.Forms.TextBox()
        Me.txt_Spurlänge7 = New System.Windows.Forms.TextBox()
        Me.chk_Spur7 = New System.Windows.Forms.CheckBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.grp_Sektoren = New System.Windows.Forms.GroupBox()
        Me.txt_Sektor6_3 = New System.Windows.Forms.TextBox()
        Me.txt_Sektor5_3 = New System.Windows.Forms.TextBox()
        Me.txt_Sektor4_3 = New System.Windows.Forms.TextBox()
        Me.txt_Sektor3_3 = New System.Windows.Forms.TextBox()
        Me.txt_Sektor2_3 = New System.Windows.Forms.TextBox()
        Me.txt_Sektor1_3 = New System.Windows.Forms.TextBox()
        Me.txt_Sektor6_2 = New System.Windows.Forms.TextBox()
        Me.txt_Sektor5_2 = New System.Windows.Forms.TextBox()
        Me.txt_Sektor4_2 = New System.Windows.Forms.TextBox()
        Me.txt_Sektor3_2 = New System.Windows.Forms.TextBox()
        Me.txt_Sektor2_2 = New System.Windows.Forms.TextBox()
        Me.txt_Sektor1_2 = New System.Windows.Forms.TextBox()
        Me.txt_Sektor6_1 = New System.Windows.Forms.TextBox()
        Me.txt_Sektor5_1 = New System.Windows.Forms.TextBox()
        Me.txt_Sektor4_1 = New System.Windows.Forms.TextBox()
        Me.txt_Sektor3_1 = New System.Windows.Forms.TextBox()
        Me.txt_Sektor2_1 = New System.Windows.Forms.TextBox()
        Me.txt_Sektor1_1 = New System.Windows.Forms.TextBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.btn_BestzeitInfo6 = New System.Windows.Forms.Button()
        Me.btn_BestzeitInfo5 = New System.Windows.Forms.Button()
        Me.btn_BestzeitInfo4 = New System.Windows.Forms.Button()
        Me.btn_BestzeitInfo3 = New System.Windows.Forms.Button()
        Me.btn_BestzeitInfo2 = New System.Windows.Forms.Button()
        Me.btn_BestzeitInfo1 = New System.Windows.Forms.Button()
        Me.txt_SpurBestzeit6 = New System.Windows.Forms.TextBox()
        Me.txt_SpurBestzeit5 = New System.Windows.Forms.TextBox()
        Me.txt_SpurBestzeit4 = New System.Windows.Forms.TextBox()
        Me.txt_SpurBestzeit3 = New System.Windows.Forms.TextBox()
        Me.txt_SpurBestzeit2 = New System.Windows.Forms.TextBox()
        Me.txt_SpurBestzeit1 = New System.Windows.Forms.TextBox()
        Me.txt_Spurlänge6 = New System.Windows.Forms.TextBox()
        Me.txt_Spurlänge5 = New System.Windows.Forms.TextBox()
        Me.txt_Spurlänge4 = New System.Windows.Forms.TextBox()
        Me.txt_Spurlänge3 = New System.Windows.Forms.TextBox()
        Me.txt_Spurlänge2 = New System.Windows.Forms.TextBox()
        Me.txt_Spurlänge1 = New System.Windows.Forms.TextBox()
        Me.chk_Spur6 = New System.Windows.Forms.CheckBox()
        Me.chk_Spur5 = New System.Windows.Forms.CheckBox()
        Me.chk_Spur4 = New System.Windows.Forms.CheckBox()
        Me.chk_Spur3 = New System.Windows.Forms.CheckBox()
        Me.chk_Spur2 = New System.Windows.Forms.CheckBox()
        Me.chk_Spur1 = New System.Windows.Forms.CheckBox()
        Me.MenuStripStrecke = New System.Windows.Forms.MenuStrip()
        Me.StreckeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NeueStreckeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StreckeÖffnenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StreckeSpeichernToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StreckeLöschenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SektorenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AusToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SektorenToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SektorenToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.HilfeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BestzeitenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.box_Fahrzeuge = New System.Windows.Forms.GroupBox()
        Me.btn_filter_löschen = New System.Windows.Forms.Button()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.btn_fz_filtern = New System.Windows.Forms.Button()
        Me.txt_Filter = New System.Windows.Forms.TextBox()
        Me.pic_Fahrzeugbild = New System.Windows.Forms.PictureBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.lbl_aktuelle_Fahrzeugliste = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.lsv_FahrzeugAuswahl = New System.Windows.Forms.ListView()
        Me.col_FzAuswahlBasis_ID = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.col_FzAuswahlZuordnung = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.col_FzAuswahlID = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.col_FzAuswahlName = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.col_FzAuswahlTyp = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.col_FzAuswahlHersteller = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.col_FzAuswahlBild = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.col_FzAuswahlTankvolumen = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.col_FzAuswahlVerbrauch = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.col_FzAuswahlAnalog_Digital = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.col_FzAuswahlcu_Tankinhalt = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.col_FzAuswahlcu_Bremse = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.col_FzAuswahlcu_Geschwindigkeit = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.btn_Fz_mischen = New System.Windows.Forms.Button()
        Me.btn_Fz_auswählen = New System.Windows.Forms.Button()
        Me.btn_Fz_auswahlentfernen = New System.Windows.Forms.Button()
        Me.btn_Fz_rotieren_hoch = New System.Windows.Forms.Button()
        Me.btn_Fz_rotieren_runter = New System.Windows.Forms.Button()
        Me.btn_Fz_Auswahlleeren = New System.Windows.Forms.Button()
        Me.lsv_FahrzeugZwischenliste = New System.Windows.Forms.ListView()
        Me.ColumnHeader18 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader19 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader20 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader21 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader22 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader23 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader24 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader16 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader17 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.MenuStripFahrzeuge = New System.Windows.Forms.MenuStrip()
        Me.FahrzeuglisteBearbeitenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NeueListeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListeÖffnenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListeSpeichernToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListeLöschenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AlphabetischSortierenToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AlphabetischToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TypToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HerstellerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.IDToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AnalogfahrzeugeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DigitalfahrzeugeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AlleFahrzeugeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FahrzeugToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FahrzeugHinzufügenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FahrzeugBearbeitenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FahrzeugDuplizierenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FahrzeugEntfernenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DetailansichtToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.DetailansichtToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AuswahlMischenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AlphabetischSortierenToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AuswahllisteLeerenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FahrzeugEntfernenToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ZuordnungToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SpurToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FahrerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FahrzeugbildToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImRennenAnzeigenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BestzeitenFZToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.box_Fahrer = New System.Windows.Forms.GroupBox()
        Me.btn_Fahrer_löschen = New System.Windows.Forms.Button()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.lbl_aktuelle_Fahrerliste = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.lbl_anzahl_Fahrer = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.pic_Fahrerbild = New System.Windows.Forms.PictureBox()
        Me.MenuStripFahrer = New System.Windows.Forms.MenuStrip()
        Me.FahrergrundlisteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NeueListeAnlegenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VorhandeneListeÖffnenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AktuelleListeSpeichernToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListeLöschenToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AktuelleListeLeerenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FahrerLöschenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AlphabetischSortierenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AuswahllisteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AuswahllisteMischenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AlphabetischSortierenToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AuswahlLeerenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AuswahllisteNeueGrundlisteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FahrerEntfernenToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.FahrerbildZuordnenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FahrerbildZuordnenToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.FahrerbildEntfernenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FahrerbildLöschenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.lsV_FahrerZwischenliste = New System.Windows.Forms.ListView()
        Me.ZwischenID = New System.Windows.Forms.ColumnHeader()
        Me.ZwischenName = New System.Windows.Forms.ColumnHeader()
        Me.ZwischenBild = New System.Windows.Forms.ColumnHeader()
        Me.box_Einstellungen = New System.Windows.Forms.GroupBox()
        Me.lbl_CU_Tanken_ein_aus = New System.Windows.Forms.Label()
        Me.pan_Frühstart_analog = New System.Windows.Forms.Panel()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.txt_Frühstart_Strafdauer = New System.Windows.Forms.TextBox()
        Me.cbo_Frühstart_Strafe = New System.Windows.Forms.ComboBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.pan_Tanken_analog = New System.Windows.Forms.Panel()
        Me.txt_Tanken_Warnung_CU = New System.Windows.Forms.TextBox()
        Me.pan_Tanken_digital = New System.Windows.Forms.Panel()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.cbo_Tanken_Strafe_digital = New System.Windows.Forms.ComboBox()
        Me.chk_Tankverbrauch_auf_TankEIN = New System.Windows.Forms.CheckBox()
        Me.txt_Tanken_Warnung = New System.Windows.Forms.TextBox()
        Me.lbl_Tankwarnung_Einheiten = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txt_Tanken_Füllrate = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txt_Tanken_Strafdauer = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.cbo_Tanken_Strafe = New System.Windows.Forms.ComboBox()
        Me.txt_Tanken_durchschnitt_Rundenzeit = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txt_wechseldauer = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txt_einstellungsdatei = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cbo_Programmstart = New System.Windows.Forms.ComboBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.chk_Start_an_Ampel = New System.Windows.Forms.CheckBox()
        Me.chk_Rundenzählung_neu_beginnen = New System.Windows.Forms.CheckBox()
        Me.chk_Tank_für_jeden_Lauf_füllen = New System.Windows.Forms.CheckBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txt_Chaosstrafzeit = New System.Windows.Forms.TextBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.chk_Tanken_ein_aus = New System.Windows.Forms.CheckBox()
        Me.lbl_Verhalten_nächster_Lauf = New System.Windows.Forms.Label()
        Me.cbo_Laufende_Rundenrennen = New System.Windows.Forms.ComboBox()
        Me.cbo_Laufende_Zeitrennen = New System.Windows.Forms.ComboBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.cbo_Rennauswertung_nach = New System.Windows.Forms.ComboBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.txt_Sensornachlauf = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.txt_Timeout = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.MenuStripEinstellungen = New System.Windows.Forms.MenuStrip()
        Me.ProfildateiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProfilLadenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProfilSpeichernToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProfilLöschenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BahntypToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SimulationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AnalogrennbahnMitAT2560ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DigitalrennbahnMitCarreraCUToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SoundmenüToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NochNichtVerfügbarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SoundeinstellungenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FarbmenüToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SprachenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HardwareeinstellungenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SimulationseinstellungenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AT2560USBEinstellungenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CarreraControlUnitEinstellungenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TreiberInstallierenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InfoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProgramminformationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UpdateinformationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ÄnderungsnachweisToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SoftwarewartungToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.pan_Chaos_digital = New System.Windows.Forms.Panel()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.pan_Chaos_analog = New System.Windows.Forms.Panel()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.cbo_Chaos_Strafe_analog = New System.Windows.Forms.ComboBox()
        Me.pan_Frühstart_digital = New System.Windows.Forms.Panel()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.ColorDialogSpur = New System.Windows.Forms.ColorDialog()
        Me.box_Rennen = New System.Windows.Forms.GroupBox()
        Me.lbl_nächstes_Rennen = New System.Windows.Forms.Label()
        Me.cbo_Rennart2 = New System.Windows.Forms.ComboBox()
        Me.cbo_Rennart = New System.Windows.Forms.ComboBox()
        Me.grp_Dauer_festlegen = New System.Windows.Forms.GroupBox()
        Me.txt_dauer_runden = New System.Windows.Forms.TextBox()
        Me.txt_dauer_std = New System.Windows.Forms.TextBox()
        Me.txt_dauer_min = New System.Windows.Forms.TextBox()
        Me.pic_Fahrzeug6 = New System.Windows.Forms.PictureBox()
        Me.pic_Fahrzeug5 = New System.Windows.Forms.PictureBox()
        Me.pic_Fahrzeug4 = New System.Windows.Forms.PictureBox()
        Me.pic_Fahrzeug3 = New System.Windows.Forms.PictureBox()
        Me.pic_Fahrzeug2 = New System.Windows.Forms.PictureBox()
        Me.lbl_Fahrer6 = New System.Windows.Forms.Label()
        Me.lbl_Fahrer5 = New System.Windows.Forms.Label()
        Me.lbl_Fahrer4 = New System.Windows.Forms.Label()
        Me.lbl_Fahrer3 = New System.Windows.Forms.Label()
        Me.lbl_Fahrer2 = New System.Windows.Forms.Label()
        Me.lbl_Fahrer1 = New System.Windows.Forms.Label()
        Me.pic_Fahrzeug1 = New System.Windows.Forms.PictureBox()
        Me.pic_Fahrer6 = New System.Windows.Forms.PictureBox()
        Me.pic_Fahrer5 = New System.Windows.Forms.PictureBox()
        Me.pic_Fahrer4 = New System.Windows.Forms.PictureBox()
        Me.pic_Fahrer3 = New System.Windows.Forms.PictureBox()
        Me.pic_Fahrer2 = New System.Windows.Forms.PictureBox()
        Me.pic_Fahrer1 = New System.Windows.Forms.PictureBox()
        Me.btn_Rennen_abbrechen = New System.Windows.Forms.Button()
        Me.btn_Start = New System.Windows.Forms.Button()
        Me.MenuStripRennen = New System.Windows.Forms.MenuStrip()
        Me.RennmodusToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EinzelrennenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VerteilungNachSchemaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VerteilungKlassischToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VerteilungZufällig5ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VerteilungFesteGruppenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EinstellungenZumRennmodusToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EinfahrenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_Einfahren_aus = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_Einfahren_Runden = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_einfahren_rundendauer = New System.Windows.Forms.ToolStripComboBox()
        Me.mnu_Einfahren_Minuten = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_einfahren_minutendauer = New System.Windows.Forms.ToolStripComboBox()
        Me.RennserieToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NeueRennserieStartenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RennserieFortsetzenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TagesrennenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BahnstromToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EinToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AusToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.lsv_Renneinteilung = New System.Windows.Forms.ListView()
        Me.ColumnHeaderSpur1 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeaderSpur2 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeaderSpur3 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeaderSpur4 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeaderSpur5 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeaderSpur6 = New System.Windows.Forms.ColumnHeader()
        Me.lsv_Renneinteilung_Fahrzeuge = New System.Windows.Forms.ListView()
        Me.ColumnHeader7 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader8 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader9 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader10 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader11 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader14 = New System.Windows.Forms.ColumnHeader()
        Me.btn_Auswertung = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.pan_Buttonleiste = New System.Windows.Forms.Panel()
        Me.box_Auswertung = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.MenuStripAuswertung = New System.Windows.Forms.MenuStrip()
        Me.AuswertungRennenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AuswertungRennenLadenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AuswertungRennenSpeichernToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AuswertungsdateiLöschenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ErgebnisToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ErgebnisanzeigenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ErgebnisladenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ErgebnisseZusammenfassenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ErgebnisdateiLöschenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.dgv_Auswertung = New System.Windows.Forms.DataGridView()
        Me.dgv_lauf = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgv_spur1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgv_spur2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgv_spur3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgv_spur4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgv_spur5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgv_spur6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lbl_dortatec_taldenor = New System.Windows.Forms.Label()
        Me.lbl_Copyright = New System.Windows.Forms.Label()
        Me.tmr_Abfrage_analog = New System.Windows.Forms.Timer(Me.components)
        Me.tmr_Abfrage_digital = New System.Windows.Forms.Timer(Me.components)
        Me.tmr_Ampelstart_1 = New System.Windows.Forms.Timer(Me.components)
        Me.tmr_Ampelstart_2 = New System.Windows.Forms.Timer(Me.components)
        Me.tmr_Ampelstart_3 = New System.Windows.Forms.Timer(Me.components)
        Me.tmr_AT2560_Dialog_starten = New System.Windows.Forms.Timer(Me.components)
        Me.tmr_Einrichtungsassi_starten = New System.Windows.Forms.Timer(Me.components)
        Me.tmr_wechsel_Intervalltraining = New System.Windows.Forms.Timer(Me.components)
        Me.tmr_weitere_FZ_hinzufügen = New System.Windows.Forms.Timer(Me.components)
        Me.lbl_Versionsinfo = New System.Windows.Forms.Label()
        Me.lbl_Hardwareart = New System.Windows.Forms.Label()
        Me.tmr_AT_einschalten = New System.Windows.Forms.Timer(Me.components)
        Me.SerialPort_cu = New System.IO.Ports.SerialPort(Me.components)
        Me.tmr_CU_einschalten = New System.Windows.Forms.Timer(Me.components)
        Me.tmr_CU_Werte_zerlegen = New System.Windows.Forms.Timer(Me.components)
        Me.tmr_CU_tank_prüfung = New System.Windows.Forms.Timer(Me.components)
        Me.box_Strecke.SuspendLayout()
        Me.pan_Strecke_Ghostcar.SuspendLayout()
        Me.grp_Sektoren.SuspendLayout()
        Me.MenuStripStrecke.SuspendLayout()
        Me.box_Fahrzeuge.SuspendLayout()
        CType(Me.pic_Fahrzeugbild, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStripFahrzeuge.SuspendLayout()
        Me.box_Fahrer.SuspendLayout()
        CType(Me.pic_Fahrerbild, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStripFahrer.SuspendLayout()
        Me.box_Einstellungen.SuspendLayout()
        Me.pan_Frühstart_analog.SuspendLayout()
        Me.pan_Tanken_analog.SuspendLayout()
        Me.pan_Tanken_digital.SuspendLayout()
        Me.MenuStripEinstellungen.SuspendLayout()
        Me.pan_Chaos_digital.SuspendLayout()
        Me.pan_Chaos_analog.SuspendLayout()
        Me.pan_Frühstart_digital.SuspendLayout()
        Me.box_Rennen.SuspendLayout()
        Me.grp_Dauer_festlegen.SuspendLayout()
        CType(Me.pic_Fahrzeug6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic_Fahrzeug5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic_Fahrzeug4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic_Fahrzeug3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic_Fahrzeug2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic_Fahrzeug1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic_Fahrer6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic_Fahrer5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic_Fahrer4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic_Fahrer3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic_Fahrer2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic_Fahrer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStripRennen.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pan_Buttonleiste.SuspendLayout()
        Me.box_Auswertung.SuspendLayout()
        Me.MenuStripAuswertung.SuspendLayout()
        CType(Me.dgv_Auswertung, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btn_Fahrer
        '
        Me.btn_Fahrer.BackColor = System.Drawing.SystemColors.Control
        Me.btn_Fahrer.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Fahrer.Location = New System.Drawing.Point(17, 233)
        Me.btn_Fahrer.Name = "btn_Fahrer"
        Me.btn_Fahrer.Size = New System.Drawing.Size(184, 58)
        Me.btn_Fahrer.TabIndex = 1
        Me.btn_Fahrer.Text = "Fahrer"
        Me.btn_Fahrer.UseVisualStyleBackColor = False
        '
        'btn_Fahrzeuge
        '
        Me.btn_Fahrzeuge.BackColor = System.Drawing.SystemColors.Control
        Me.btn_Fahrzeuge.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Fahrzeuge.Location = New System.Drawing.Point(17, 311)
        Me.btn_Fahrzeuge.Name = "btn_Fahrzeuge"
        Me.btn_Fahrzeuge.Size = New System.Drawing.Size(184, 58)
        Me.btn_Fahrzeuge.TabIndex = 2
        Me.btn_Fahrzeuge.Text = "Fahrzeuge"
        Me.btn_Fahrzeuge.UseVisualStyleBackColor = False
        '
        'btn_Strecke
        '
        Me.btn_Strecke.BackColor = System.Drawing.SystemColors.Control
        Me.btn_Strecke.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Strecke.Location = New System.Drawing.Point(17, 156)
        Me.btn_Strecke.Name = "btn_Strecke"
        Me.btn_Strecke.Size = New System.Drawing.Size(184, 58)
        Me.btn_Strecke.TabIndex = 0
        Me.btn_Strecke.Text = "Strecke"
        Me.btn_Strecke.UseVisualStyleBackColor = False
        '
        'btn_Einstellungen
        '
        Me.btn_Einstellungen.BackColor = System.Drawing.SystemColors.Control
        Me.btn_Einstellungen.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Einstellungen.Location = New System.Drawing.Point(17, 599)
        Me.btn_Einstellungen.Name = "btn_Einstellungen"
        Me.btn_Einstellungen.Size = New System.Drawing.Size(184, 58)
        Me.btn_Einstellungen.TabIndex = 5
        Me.btn_Einstellungen.Text = "Einstellungen"
        Me.btn_Einstellungen.UseVisualStyleBackColor = False
        '
        'btn_Ende
        '
        Me.btn_Ende.BackColor = System.Drawing.SystemColors.Control
        Me.btn_Ende.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Ende.Location = New System.Drawing.Point(17, 735)
        Me.btn_Ende.Name = "btn_Ende"
        Me.btn_Ende.Size = New System.Drawing.Size(184, 58)
        Me.btn_Ende.TabIndex = 6
        Me.btn_Ende.Text = "Ende"
        Me.btn_Ende.UseVisualStyleBackColor = False
        '
        'btn_Rennen
        '
        Me.btn_Rennen.BackColor = System.Drawing.SystemColors.Control
        Me.btn_Rennen.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Rennen.Location = New System.Drawing.Point(17, 390)
        Me.btn_Rennen.Name = "btn_Rennen"
        Me.btn_Rennen.Size = New System.Drawing.Size(184, 58)
        Me.btn_Rennen.TabIndex = 3
        Me.btn_Rennen.Text = "Rennen"
        Me.btn_Rennen.UseVisualStyleBackColor = False
        '
        'btn_Fahrer_inAuswahlliste
        '
        Me.btn_Fahrer_inAuswahlliste.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Fahrer_inAuswahlliste.Location = New System.Drawing.Point(429, 231)
        Me.btn_Fahrer_inAuswahlliste.Name = "btn_Fahrer_inAuswahlliste"
        Me.btn_Fahrer_inAuswahlliste.Size = New System.Drawing.Size(131, 76)
        Me.btn_Fahrer_inAuswahlliste.TabIndex = 103
        Me.btn_Fahrer_inAuswahlliste.Text = "˃"
        Me.ToolTip_Form1.SetToolTip(Me.btn_Fahrer_inAuswahlliste, "ausgewählten Fahrer der Auswahlliste hinzufügen")
        Me.btn_Fahrer_inAuswahlliste.UseVisualStyleBackColor = True
        '
        'btn_Auswahl_löschen
        '
        Me.btn_Auswahl_löschen.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Auswahl_löschen.Location = New System.Drawing.Point(429, 520)
        Me.btn_Auswahl_löschen.Name = "btn_Auswahl_löschen"
        Me.btn_Auswahl_löschen.Size = New System.Drawing.Size(131, 76)
        Me.btn_Auswahl_löschen.TabIndex = 106
        Me.btn_Auswahl_löschen.Text = "Fahrer entfernen"
        Me.ToolTip_Form1.SetToolTip(Me.btn_Auswahl_löschen, "ausgewählten Fahrer von der Auswahlliste entfernen")
        Me.btn_Auswahl_löschen.UseVisualStyleBackColor = True
        '
        'btn_Fahrer_tauschen
        '
        Me.btn_Fahrer_tauschen.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Fahrer_tauschen.Location = New System.Drawing.Point(429, 424)
        Me.btn_Fahrer_tauschen.Name = "btn_Fahrer_tauschen"
        Me.btn_Fahrer_tauschen.Size = New System.Drawing.Size(131, 75)
        Me.btn_Fahrer_tauschen.TabIndex = 105
        Me.btn_Fahrer_tauschen.Text = "˂˂˃˃"
        Me.ToolTip_Form1.SetToolTip(Me.btn_Fahrer_tauschen, "Auswahlliste umkehren - es werden die Fahrer ausgewählt, die nicht ausgewählt sin" &
        "d")
        Me.btn_Fahrer_tauschen.UseVisualStyleBackColor = True
        '
        'lsV_FahrerGrundliste
        '
        Me.lsV_FahrerGrundliste.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.col_FahrerGrundID, Me.col_FahrerGrundName, Me.col_FahrerGrundBild})
        Me.lsV_FahrerGrundliste.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lsV_FahrerGrundliste.FullRowSelect = True
        Me.lsV_FahrerGrundliste.GridLines = True
        Me.lsV_FahrerGrundliste.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lsV_FahrerGrundliste.HideSelection = False
        Me.lsV_FahrerGrundliste.Items.AddRange(New System.Windows.Forms.ListViewItem() {ListViewItem1, ListViewItem2, ListViewItem3, ListViewItem4, ListViewItem5, ListViewItem6})
        Me.lsV_FahrerGrundliste.Location = New System.Drawing.Point(35, 120)
        Me.lsV_FahrerGrundliste.MultiSelect = False
        Me.lsV_FahrerGrundliste.Name = "lsV_FahrerGrundliste"
        Me.lsV_FahrerGrundliste.Size = New System.Drawing.Size(375, 614)
        Me.lsV_FahrerGrundliste.TabIndex = 102
        Me.ToolTip_Form1.SetToolTip(Me.lsV_FahrerGrundliste, "Fahrer-Grundliste" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Einfachklick - Fahrer zum Löschen oder Bearbeite" &
        "n markieren" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Doppelklick - Fahrer in die Auswahlliste übertragen")
        Me.lsV_FahrerGrundliste.UseCompatibleStateImageBehavior = False
        Me.lsV_FahrerGrundliste.View = System.Windows.Forms.View.Details
        '
        'col_FahrerGrundID
        '
        Me.col_FahrerGrundID.DisplayIndex = 1
        Me.col_FahrerGrundID.Text = "ID"
        Me.col_FahrerGrundID.Width = 56
        '
        'col_FahrerGrundName
        '
        Me.col_FahrerGrundName.DisplayIndex = 0
        Me.col_FahrerGrundName.Text = "Name"
        Me.col_FahrerGrundName.Width = 288
        '
        'col_FahrerGrundBild
        '
        Me.col_FahrerGrundBild.Text = "Bild"
        Me.col_FahrerGrundBild.Width = 0
        '
        'btn_AuswahlRotierenRunter
        '
        Me.btn_AuswahlRotierenRunter.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_AuswahlRotierenRunter.Location = New System.Drawing.Point(970, 613)
        Me.btn_AuswahlRotierenRunter.Name = "btn_AuswahlRotierenRunter"
        Me.btn_AuswahlRotierenRunter.Size = New System.Drawing.Size(109, 43)
        Me.btn_AuswahlRotierenRunter.TabIndex = 114
        Me.btn_AuswahlRotierenRunter.Text = "rotieren ˅"
        Me.ToolTip_Form1.SetToolTip(Me.btn_AuswahlRotierenRunter, "Auswahlliste um eine Position nach unten verschieben")
        Me.btn_AuswahlRotierenRunter.UseVisualStyleBackColor = True
        '
        'btn_AuswahlRotierenHoch
        '
        Me.btn_AuswahlRotierenHoch.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_AuswahlRotierenHoch.Location = New System.Drawing.Point(970, 552)
        Me.btn_AuswahlRotierenHoch.Name = "btn_AuswahlRotierenHoch"
        Me.btn_AuswahlRotierenHoch.Size = New System.Drawing.Size(109, 43)
        Me.btn_AuswahlRotierenHoch.TabIndex = 113
        Me.btn_AuswahlRotierenHoch.Text = "rotieren ˄"
        Me.ToolTip_Form1.SetToolTip(Me.btn_AuswahlRotierenHoch, "Auswahlliste um eine Position nach oben verschieben")
        Me.btn_AuswahlRotierenHoch.UseVisualStyleBackColor = True
        '
        'btn_AuswahlRunter
        '
        Me.btn_AuswahlRunter.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_AuswahlRunter.Location = New System.Drawing.Point(969, 439)
        Me.btn_AuswahlRunter.Name = "btn_AuswahlRunter"
        Me.btn_AuswahlRunter.Size = New System.Drawing.Size(110, 36)
        Me.btn_AuswahlRunter.TabIndex = 111
        Me.btn_AuswahlRunter.Text = "runter ˅"
        Me.ToolTip_Form1.SetToolTip(Me.btn_AuswahlRunter, "ausgewählten Fahrer um eine Position nach unten verschieben")
        Me.btn_AuswahlRunter.UseVisualStyleBackColor = True
        '
        'btn_AuswahlHoch
        '
        Me.btn_AuswahlHoch.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_AuswahlHoch.Location = New System.Drawing.Point(969, 387)
        Me.btn_AuswahlHoch.Name = "btn_AuswahlHoch"
        Me.btn_AuswahlHoch.Size = New System.Drawing.Size(110, 36)
        Me.btn_AuswahlHoch.TabIndex = 110
        Me.btn_AuswahlHoch.Text = "hoch ˄"
        Me.ToolTip_Form1.SetToolTip(Me.btn_AuswahlHoch, "ausgewählten Fahrer um eine Position nach oben verschieben")
        Me.btn_AuswahlHoch.UseVisualStyleBackColor = True
        '
        'btn_AuswahlMischen
        '
        Me.btn_AuswahlMischen.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_AuswahlMischen.Location = New System.Drawing.Point(970, 491)
        Me.btn_AuswahlMischen.Name = "btn_AuswahlMischen"
        Me.btn_AuswahlMischen.Size = New System.Drawing.Size(109, 43)
        Me.btn_AuswahlMischen.TabIndex = 112
        Me.btn_AuswahlMischen.Text = "mischen"
        Me.ToolTip_Form1.SetToolTip(Me.btn_AuswahlMischen, "Auswahlliste mischen")
        Me.btn_AuswahlMischen.UseVisualStyleBackColor = True
        '
        'btn_Auswahl_Leeren
        '
        Me.btn_Auswahl_Leeren.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Auswahl_Leeren.Location = New System.Drawing.Point(429, 616)
        Me.btn_Auswahl_Leeren.Name = "btn_Auswahl_Leeren"
        Me.btn_Auswahl_Leeren.Size = New System.Drawing.Size(131, 75)
        Me.btn_Auswahl_Leeren.TabIndex = 107
        Me.btn_Auswahl_Leeren.Text = "Auswahl leeren"
        Me.ToolTip_Form1.SetToolTip(Me.btn_Auswahl_Leeren, "Auswahlliste leeren")
        Me.btn_Auswahl_Leeren.UseVisualStyleBackColor = True
        '
        'btn_alle_Fahrer_auswählen
        '
        Me.btn_alle_Fahrer_auswählen.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_alle_Fahrer_auswählen.Location = New System.Drawing.Point(429, 329)
        Me.btn_alle_Fahrer_auswählen.Name = "btn_alle_Fahrer_auswählen"
        Me.btn_alle_Fahrer_auswählen.Size = New System.Drawing.Size(131, 75)
        Me.btn_alle_Fahrer_auswählen.TabIndex = 104
        Me.btn_alle_Fahrer_auswählen.Text = "˃˃˃"
        Me.ToolTip_Form1.SetToolTip(Me.btn_alle_Fahrer_auswählen, "alle Fahrer der Auswahlliste hinzufügen")
        Me.btn_alle_Fahrer_auswählen.UseVisualStyleBackColor = True
        '
        'txt_Fahrereingabe
        '
        Me.txt_Fahrereingabe.Location = New System.Drawing.Point(151, 75)
        Me.txt_Fahrereingabe.Name = "txt_Fahrereingabe"
        Me.txt_Fahrereingabe.Size = New System.Drawing.Size(259, 29)
        Me.txt_Fahrereingabe.TabIndex = 101
        Me.ToolTip_Form1.SetToolTip(Me.txt_Fahrereingabe, "Eingabefeld für neue Fahrer")
        '
        'lsV_FahrerAuswahlliste
        '
        Me.lsV_FahrerAuswahlliste.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.col_FahrerAuswahlID, Me.col_FahrerAuswahlName, Me.col_FahrerAuswahlBild})
        Me.lsV_FahrerAuswahlliste.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lsV_FahrerAuswahlliste.FullRowSelect = True
        Me.lsV_FahrerAuswahlliste.GridLines = True
        Me.lsV_FahrerAuswahlliste.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lsV_FahrerAuswahlliste.HideSelection = False
        Me.lsV_FahrerAuswahlliste.Location = New System.Drawing.Point(575, 120)
        Me.lsV_FahrerAuswahlliste.MultiSelect = False
        Me.lsV_FahrerAuswahlliste.Name = "lsV_FahrerAuswahlliste"
        Me.lsV_FahrerAuswahlliste.Size = New System.Drawing.Size(375, 614)
        Me.lsV_FahrerAuswahlliste.TabIndex = 109
        Me.ToolTip_Form1.SetToolTip(Me.lsV_FahrerAuswahlliste, "Fahrer-Auswahlliste" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Die Liste enthält die Fahrer, die im nächsten Renn" &
        "en antreten." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Einfachklick - Fahrer zum Löschen oder Verschieben markieren" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Doppelklick - F" &
        "ahrer aus der Auswahlliste entfernen" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        Me.lsV_FahrerAuswahlliste.UseCompatibleStateImageBehavior = False
        Me.lsV_FahrerAuswahlliste.View = System.Windows.Forms.View.Details
        '
        'col_FahrerAuswahlID
        '
        Me.col_FahrerAuswahlID.DisplayIndex = 1
        Me.col_FahrerAuswahlID.Text = "ID"
        Me.col_FahrerAuswahlID.Width = 53
        '
        'col_FahrerAuswahlName
        '
        Me.col_FahrerAuswahlName.DisplayIndex = 0
        Me.col_FahrerAuswahlName.Text = "Name"
        Me.col_FahrerAuswahlName.Width = 290
        '
        'col_FahrerAuswahlBild
        '
        Me.col_FahrerAuswahlBild.Text = "Bild"
        Me.col_FahrerAuswahlBild.Width = 0
        '
        'lsv_Renneinteilung_Namen
        '
        Me.lsv_Renneinteilung_Namen.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.clm_spur1, Me.clm_spur2, Me.clm_spur3, Me.clm_spur4, Me.clm_spur5, Me.clm_spur6, Me.clm_status})
        Me.lsv_Renneinteilung_Namen.FullRowSelect = True
        Me.lsv_Renneinteilung_Namen.GridLines = True
        Me.lsv_Renneinteilung_Namen.HideSelection = False
        Me.lsv_Renneinteilung_Namen.Location = New System.Drawing.Point(38, 87)
        Me.lsv_Renneinteilung_Namen.MultiSelect = False
        Me.lsv_Renneinteilung_Namen.Name = "lsv_Renneinteilung_Namen"
        Me.lsv_Renneinteilung_Namen.Size = New System.Drawing.Size(882, 398)
        Me.lsv_Renneinteilung_Namen.TabIndex = 157
        Me.ToolTip_Form1.SetToolTip(Me.lsv_Renneinteilung_Namen, "Einfach-Klick zum Auswählen eines Rennlaufs," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Doppel-Klick zur Anzeige der Auswertung" &
        " des Laufs." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        Me.lsv_Renneinteilung_Namen.UseCompatibleStateImageBehavior = False
        Me.lsv_Renneinteilung_Namen.View = System.Windows.Forms.View.Details
        '
        'clm_spur1
        '
        Me.clm_spur1.DisplayIndex = 1
        Me.clm_spur1.Text = "Spur 1"
        Me.clm_spur1.Width = 120
        '
        'clm_spur2
        '
        Me.clm_spur2.DisplayIndex = 2
        Me.clm_spur2.Text = "Spur 2"
        Me.clm_spur2.Width = 120
        '
        'clm_spur3
        '
        Me.clm_spur3.DisplayIndex = 3
        Me.clm_spur3.Text = "Spur 3"
        Me.clm_spur3.Width = 120
        '
        'clm_spur4
        '
        Me.clm_spur4.DisplayIndex = 4
        Me.clm_spur4.Text = "Spur 4"
        Me.clm_spur4.Width = 120
        '
        'clm_spur5
        '
        Me.clm_spur5.DisplayIndex = 5
        Me.clm_spur5.Text = "Spur 5"
        Me.clm_spur5.Width = 120
        '
        'clm_spur6
        '
        Me.clm_spur6.DisplayIndex = 6
        Me.clm_spur6.Text = "Spur6"
        Me.clm_spur6.Width = 120
        '
        'clm_status
        '
        Me.clm_status.DisplayIndex = 0
        Me.clm_status.Text = "X"
        Me.clm_status.Width = 30
        '
        'btn_SchriftfarbeSpur6
        '
        Me.btn_SchriftfarbeSpur6.BackColor = System.Drawing.Color.Fuchsia
        Me.btn_SchriftfarbeSpur6.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_SchriftfarbeSpur6.Location = New System.Drawing.Point(215, 599)
        Me.btn_SchriftfarbeSpur6.Name = "btn_SchriftfarbeSpur6"
        Me.btn_SchriftfarbeSpur6.Size = New System.Drawing.Size(44, 42)
        Me.btn_SchriftfarbeSpur6.TabIndex = 68
        Me.btn_SchriftfarbeSpur6.Text = "S"
        Me.ToolTip_Form1.SetToolTip(Me.btn_SchriftfarbeSpur6, "Schriftfarbe Spur 6")
        Me.btn_SchriftfarbeSpur6.UseVisualStyleBackColor = False
        '
        'btn_SchriftfarbeSpur5
        '
        Me.btn_SchriftfarbeSpur5.BackColor = System.Drawing.Color.White
        Me.btn_SchriftfarbeSpur5.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_SchriftfarbeSpur5.Location = New System.Drawing.Point(215, 514)
        Me.btn_SchriftfarbeSpur5.Name = "btn_SchriftfarbeSpur5"
        Me.btn_SchriftfarbeSpur5.Size = New System.Drawing.Size(44, 42)
        Me.btn_SchriftfarbeSpur5.TabIndex = 59
        Me.btn_SchriftfarbeSpur5.Text = "S"
        Me.ToolTip_Form1.SetToolTip(Me.btn_SchriftfarbeSpur5, "Schriftfarbe Spur 5")
        Me.btn_SchriftfarbeSpur5.UseVisualStyleBackColor = False
        '
        'btn_SchriftfarbeSpur4
        '
        Me.btn_SchriftfarbeSpur4.BackColor = System.Drawing.Color.Yellow
        Me.btn_SchriftfarbeSpur4.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_SchriftfarbeSpur4.Location = New System.Drawing.Point(215, 429)
        Me.btn_SchriftfarbeSpur4.Name = "btn_SchriftfarbeSpur4"
        Me.btn_SchriftfarbeSpur4.Size = New System.Drawing.Size(44, 42)
        Me.btn_SchriftfarbeSpur4.TabIndex = 50
        Me.btn_SchriftfarbeSpur4.Text = "S"
        Me.ToolTip_Form1.SetToolTip(Me.btn_SchriftfarbeSpur4, "Schriftfarbe Spur 4")
        Me.btn_SchriftfarbeSpur4.UseVisualStyleBackColor = False
        '
        'btn_SchriftfarbeSpur3
        '
        Me.btn_SchriftfarbeSpur3.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btn_SchriftfarbeSpur3.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_SchriftfarbeSpur3.Location = New System.Drawing.Point(215, 344)
        Me.btn_SchriftfarbeSpur3.Name = "btn_SchriftfarbeSpur3"
        Me.btn_SchriftfarbeSpur3.Size = New System.Drawing.Size(44, 42)
        Me.btn_SchriftfarbeSpur3.TabIndex = 41
        Me.btn_SchriftfarbeSpur3.Text = "S"
        Me.ToolTip_Form1.SetToolTip(Me.btn_SchriftfarbeSpur3, "Schriftfarbe Spur 3")
        Me.btn_SchriftfarbeSpur3.UseVisualStyleBackColor = False
        '
        'btn_SchriftfarbeSpur2
        '
        Me.btn_SchriftfarbeSpur2.BackColor = System.Drawing.Color.Lime
        Me.btn_SchriftfarbeSpur2.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_SchriftfarbeSpur2.Location = New System.Drawing.Point(215, 259)
        Me.btn_SchriftfarbeSpur2.Name = "btn_SchriftfarbeSpur2"
        Me.btn_SchriftfarbeSpur2.Size = New System.Drawing.Size(44, 42)
        Me.btn_SchriftfarbeSpur2.TabIndex = 32
        Me.btn_SchriftfarbeSpur2.Text = "S"
        Me.ToolTip_Form1.SetToolTip(Me.btn_SchriftfarbeSpur2, "Schriftfarbe Spur 2")
        Me.btn_SchriftfarbeSpur2.UseVisualStyleBackColor = False
        '
        'btn_SchriftfarbeSpur1
        '
        Me.btn_SchriftfarbeSpur1.BackColor = System.Drawing.Color.Red
        Me.btn_SchriftfarbeSpur1.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_SchriftfarbeSpur1.Location = New System.Drawing.Point(215, 174)
        Me.btn_SchriftfarbeSpur1.Name = "btn_SchriftfarbeSpur1"
        Me.btn_SchriftfarbeSpur1.Size = New System.Drawing.Size(44, 42)
        Me.btn_SchriftfarbeSpur1.TabIndex = 23
        Me.btn_SchriftfarbeSpur1.Text = "S"
        Me.ToolTip_Form1.SetToolTip(Me.btn_SchriftfarbeSpur1, "Schriftfarbe Spur 1")
        Me.btn_SchriftfarbeSpur1.UseVisualStyleBackColor = False
        '
        'btn_SchriftfarbeSpur7
        '
        Me.btn_SchriftfarbeSpur7.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btn_SchriftfarbeSpur7.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_SchriftfarbeSpur7.Location = New System.Drawing.Point(180, 6)
        Me.btn_SchriftfarbeSpur7.Name = "btn_SchriftfarbeSpur7"
        Me.btn_SchriftfarbeSpur7.Size = New System.Drawing.Size(44, 42)
        Me.btn_SchriftfarbeSpur7.TabIndex = 77
        Me.btn_SchriftfarbeSpur7.Text = "S"
        Me.ToolTip_Form1.SetToolTip(Me.btn_SchriftfarbeSpur7, "Schriftfarbe Ghostcar")
        Me.btn_SchriftfarbeSpur7.UseVisualStyleBackColor = False
        '
        'btn_Spurfarbe7
        '
        Me.btn_Spurfarbe7.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btn_Spurfarbe7.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Spurfarbe7.Location = New System.Drawing.Point(130, 6)
        Me.btn_Spurfarbe7.Name = "btn_Spurfarbe7"
        Me.btn_Spurfarbe7.Size = New System.Drawing.Size(44, 42)
        Me.btn_Spurfarbe7.TabIndex = 76
        Me.btn_Spurfarbe7.Text = "H"
        Me.ToolTip_Form1.SetToolTip(Me.btn_Spurfarbe7, "Spurfarbe Ghostcar")
        Me.btn_Spurfarbe7.UseVisualStyleBackColor = False
        '
        'btn_Spurfarbe6
        '
        Me.btn_Spurfarbe6.BackColor = System.Drawing.Color.Fuchsia
        Me.btn_Spurfarbe6.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Spurfarbe6.Location = New System.Drawing.Point(165, 599)
        Me.btn_Spurfarbe6.Name = "btn_Spurfarbe6"
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
    End Sub

End Class
