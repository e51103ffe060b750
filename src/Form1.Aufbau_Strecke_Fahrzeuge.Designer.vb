Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart2()
        Dim ListViewItem1 As ListViewItem = New ListViewItem(New String() {"1", "Standardfahrzeug 1", "System", "Hersteller", "kein Bild", "100", "12"}, -1)
        Dim ListViewItem2 As ListViewItem = New ListViewItem(New String() {"2", "Standardfahrzeug 2", "System", "Hersteller", "kein Bild", "100", "12"}, -1)
        Dim ListViewItem3 As ListViewItem = New ListViewItem(New String() {"3", "Standardfahrzeug 3", "System", "Hersteller", "kein Bild", "100", "12"}, -1)
        Dim ListViewItem4 As ListViewItem = New ListViewItem(New String() {"4", "Standardfahrzeug 4", "System", "Hersteller", "kein Bild", "100", "12"}, -1)
        Dim ListViewItem5 As ListViewItem = New ListViewItem(New String() {"5", "Standardfahrzeug 5", "System", "Hersteller", "kein Bild", "100", "12"}, -1)
        Dim ListViewItem6 As ListViewItem = New ListViewItem(New String() {"6", "Standardfahrzeug 6", "System", "Hersteller", "kein Bild", "100", "12"}, -1)
        Dim ListViewItem7 As ListViewItem = New ListViewItem(New String() {"1", "Standardfahrzeug 1", "System", "Hersteller", "kein Bild", "100", "12"}, -1)
        Dim ListViewItem8 As ListViewItem = New ListViewItem(New String() {"2", "Standardfahrzeug 2", "System", "Hersteller", "kein Bild", "100", "12"}, -1)
        Dim ListViewItem9 As ListViewItem = New ListViewItem(New String() {"3", "Standardfahrzeug 3", "System", "Hersteller", "kein Bild", "100", "12"}, -1)
        Dim ListViewItem10 As ListViewItem = New ListViewItem(New String() {"4", "Standardfahrzeug 4", "System", "Hersteller", "kein Bild", "100", "12"}, -1)
        Dim ListViewItem11 As ListViewItem = New ListViewItem(New String() {"5", "Standardfahrzeug 5", "System", "Hersteller", "kein Bild", "100", "12"}, -1)
        Dim ListViewItem12 As ListViewItem = New ListViewItem(New String() {"6", "Standardfahrzeug 6", "System", "Hersteller", "kein Bild", "100", "12"}, -1)
        btn_Spurfarbe6.Size = New Size(44, 42)
        btn_Spurfarbe6.TabIndex = 67
        btn_Spurfarbe6.Text = "H"
        ToolTip_Form1.SetToolTip(btn_Spurfarbe6, "Spurfarbe Spur 6")
        btn_Spurfarbe6.UseVisualStyleBackColor = False
        btn_Spurfarbe5.BackColor = Color.White
        btn_Spurfarbe5.Font = New Font("Microsoft Sans Serif", 14.25!, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        btn_Spurfarbe5.Location = New Point(165, 514)
        btn_Spurfarbe5.Name = "btn_Spurfarbe5"
        btn_Spurfarbe5.Size = New Size(44, 42)
        btn_Spurfarbe5.TabIndex = 58
        btn_Spurfarbe5.Text = "H"
        ToolTip_Form1.SetToolTip(btn_Spurfarbe5, "Spurfarbe Spur 5")
        btn_Spurfarbe5.UseVisualStyleBackColor = False
        btn_Spurfarbe4.BackColor = Color.Yellow
        btn_Spurfarbe4.Font = New Font("Microsoft Sans Serif", 14.25!, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        btn_Spurfarbe4.Location = New Point(165, 429)
        btn_Spurfarbe4.Name = "btn_Spurfarbe4"
        btn_Spurfarbe4.Size = New Size(44, 42)
        btn_Spurfarbe4.TabIndex = 49
        btn_Spurfarbe4.Text = "H"
        ToolTip_Form1.SetToolTip(btn_Spurfarbe4, "Spurfarbe Spur 4")
        btn_Spurfarbe4.UseVisualStyleBackColor = False
        btn_Spurfarbe3.BackColor = Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        btn_Spurfarbe3.Font = New Font("Microsoft Sans Serif", 14.25!, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        btn_Spurfarbe3.Location = New Point(165, 344)
        btn_Spurfarbe3.Name = "btn_Spurfarbe3"
        btn_Spurfarbe3.Size = New Size(44, 42)
        btn_Spurfarbe3.TabIndex = 40
        btn_Spurfarbe3.Text = "H"
        ToolTip_Form1.SetToolTip(btn_Spurfarbe3, "Spurfarbe Spur 3")
        btn_Spurfarbe3.UseVisualStyleBackColor = False
        btn_Spurfarbe2.BackColor = Color.Lime
        btn_Spurfarbe2.Font = New Font("Microsoft Sans Serif", 14.25!, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        btn_Spurfarbe2.Location = New Point(165, 259)
        btn_Spurfarbe2.Name = "btn_Spurfarbe2"
        btn_Spurfarbe2.Size = New Size(44, 42)
        btn_Spurfarbe2.TabIndex = 31
        btn_Spurfarbe2.Text = "H"
        ToolTip_Form1.SetToolTip(btn_Spurfarbe2, "Spurfarbe Spur 2")
        btn_Spurfarbe2.UseVisualStyleBackColor = False
        btn_Spurfarbe1.BackColor = Color.Red
        btn_Spurfarbe1.Font = New Font("Microsoft Sans Serif", 14.25!, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        btn_Spurfarbe1.Location = New Point(165, 174)
        btn_Spurfarbe1.Name = "btn_Spurfarbe1"
        btn_Spurfarbe1.Size = New Size(44, 42)
        btn_Spurfarbe1.TabIndex = 22
        btn_Spurfarbe1.Text = "H"
        ToolTip_Form1.SetToolTip(btn_Spurfarbe1, "Spurfarbe Spur 1")
        btn_Spurfarbe1.UseVisualStyleBackColor = False
        lsv_FahrzeugGrundliste.Columns.AddRange(New ColumnHeader() {col_FzGrundID, col_FzGrundName, col_FzGrundTyp, col_FzGrundHersteller, col_FzGrundBild, col_FzGrundTankvolumen, col_FzGrundVerbrauch, col_FzGrundAnalog_Digital, col_FzGrundcu_Tankinhalt, col_FzGrundcu_Bremse, col_FzGrundcu_Geschwindigkeit})
        lsv_FahrzeugGrundliste.FullRowSelect = True
        lsv_FahrzeugGrundliste.GridLines = True
        lsv_FahrzeugGrundliste.HideSelection = False
        lsv_FahrzeugGrundliste.Items.AddRange(New ListViewItem() {ListViewItem1, ListViewItem2, ListViewItem3, ListViewItem4, ListViewItem5, ListViewItem6})
        lsv_FahrzeugGrundliste.Location = New Point(35, 130)
        lsv_FahrzeugGrundliste.MultiSelect = False
        lsv_FahrzeugGrundliste.Name = "lsv_FahrzeugGrundliste"
        lsv_FahrzeugGrundliste.Size = New Size(556, 600)
        lsv_FahrzeugGrundliste.TabIndex = 134
        ToolTip_Form1.SetToolTip(lsv_FahrzeugGrundliste, "Die Fahrzeugliste kann durch Klick in die Spaltenüberschriften sortiert werden.")
        lsv_FahrzeugGrundliste.UseCompatibleStateImageBehavior = False
        lsv_FahrzeugGrundliste.View = View.Details
        col_FzGrundID.DisplayIndex = 3
        col_FzGrundID.Text = "ID"
        col_FzGrundID.Width = 50
        col_FzGrundName.DisplayIndex = 0
        col_FzGrundName.Text = "Fahrzeugname"
        col_FzGrundName.Width = 254
        col_FzGrundTyp.DisplayIndex = 1
        col_FzGrundTyp.Text = "Typ"
        col_FzGrundTyp.Width = 138
        col_FzGrundHersteller.DisplayIndex = 2
        col_FzGrundHersteller.Text = "Hersteller"
        col_FzGrundHersteller.Width = 158
        col_FzGrundBild.Text = "Bild"
        col_FzGrundBild.Width = 0
        col_FzGrundTankvolumen.Text = "Tankvolumen"
        col_FzGrundTankvolumen.Width = 0
        col_FzGrundVerbrauch.Text = "Verbrauch"
        col_FzGrundVerbrauch.Width = 0
        col_FzGrundAnalog_Digital.Text = "A/D"
        col_FzGrundcu_Tankinhalt.Text = "Tankinhalt"
        col_FzGrundcu_Tankinhalt.Width = 0
        col_FzGrundcu_Bremse.Text = "Bremswert"
        col_FzGrundcu_Bremse.Width = 0
        col_FzGrundcu_Geschwindigkeit.Text = "Geschwindigkeitswert"
        col_FzGrundcu_Geschwindigkeit.Width = 0
        lsv_FahrzeugGrundliste2.Columns.AddRange(New ColumnHeader() {ColumnHeader3, ColumnHeader4, ColumnHeader5, ColumnHeader6, ColumnHeader12, ColumnHeader13, ColumnHeader15, ColumnHeader25, ColumnHeader26, ColumnHeader27, ColumnHeader28})
        lsv_FahrzeugGrundliste2.FullRowSelect = True
        lsv_FahrzeugGrundliste2.GridLines = True
        lsv_FahrzeugGrundliste2.HideSelection = False
        lsv_FahrzeugGrundliste2.Items.AddRange(New ListViewItem() {ListViewItem7, ListViewItem8, ListViewItem9, ListViewItem10, ListViewItem11, ListViewItem12})
        lsv_FahrzeugGrundliste2.Location = New Point(151, 383)
        lsv_FahrzeugGrundliste2.MultiSelect = False
        lsv_FahrzeugGrundliste2.Name = "lsv_FahrzeugGrundliste2"
        lsv_FahrzeugGrundliste2.Size = New Size(502, 352)
        lsv_FahrzeugGrundliste2.Sorting = SortOrder.Ascending
        lsv_FahrzeugGrundliste2.TabIndex = 54
        lsv_FahrzeugGrundliste2.TabStop = False
        ToolTip_Form1.SetToolTip(lsv_FahrzeugGrundliste2, "Die Fahrzeugliste kann durch Klick in die Spaltenüberschriften sortiert werden.")
        lsv_FahrzeugGrundliste2.UseCompatibleStateImageBehavior = False
        lsv_FahrzeugGrundliste2.View = View.Details
        lsv_FahrzeugGrundliste2.Visible = False
        ColumnHeader3.DisplayIndex = 3
        ColumnHeader3.Text = "ID"
        ColumnHeader3.Width = 50
        ColumnHeader4.DisplayIndex = 0
        ColumnHeader4.Text = "Fahrzeugname"
        ColumnHeader4.Width = 365
        ColumnHeader5.DisplayIndex = 1
        ColumnHeader5.Text = "Typ"
        ColumnHeader5.Width = 138
        ColumnHeader6.DisplayIndex = 2
        ColumnHeader6.Text = "Hersteller"
        ColumnHeader6.Width = 158
        ColumnHeader12.Text = "Bild"
        ColumnHeader12.Width = 0
        ColumnHeader13.Text = "Tankvolumen"
        ColumnHeader13.Width = 0
        ColumnHeader15.Text = "Verbrauch"
        ColumnHeader15.Width = 0
        OpenFileDialog.Filter = "jpg-Dateien|*.jpg|gif-Dateien|*.gif"
        OpenFileDialog.RestoreDirectory = True
        OpenFileDialog.Title = "Fahrerbild auswählen"
        SaveFileDialog.Filter = "Fahrerlisten|*.lst"
        SaveFileDialog.OverwritePrompt = False
        SaveFileDialog.RestoreDirectory = True
        SaveFileDialog.Title = "Fahrerliste speichern"
        '
        'box_Strecke
        '
        box_Strecke.Controls.Add(Label42)
        box_Strecke.Controls.Add(btn_SchriftfarbeSpur6)
        box_Strecke.Controls.Add(btn_SchriftfarbeSpur5)
        box_Strecke.Controls.Add(btn_SchriftfarbeSpur4)
        box_Strecke.Controls.Add(btn_SchriftfarbeSpur3)
        box_Strecke.Controls.Add(btn_SchriftfarbeSpur2)
        box_Strecke.Controls.Add(btn_SchriftfarbeSpur1)
        box_Strecke.Controls.Add(lbl_aktuelleStreckendatei)
        box_Strecke.Controls.Add(Label43)
        box_Strecke.Controls.Add(txt_Sektorhinweis)
        box_Strecke.Controls.Add(txt_Streckenname)
        box_Strecke.Controls.Add(lbl_Streckenname)
        box_Strecke.Controls.Add(pan_Strecke_Ghostcar)
        box_Strecke.Controls.Add(Label6)
        box_Strecke.Controls.Add(Label4)
        box_Strecke.Controls.Add(grp_Sektoren)
        box_Strecke.Controls.Add(btn_BestzeitInfo6)
        box_Strecke.Controls.Add(btn_BestzeitInfo5)
        box_Strecke.Controls.Add(btn_BestzeitInfo4)
        box_Strecke.Controls.Add(btn_BestzeitInfo3)
        box_Strecke.Controls.Add(btn_BestzeitInfo2)
        box_Strecke.Controls.Add(btn_BestzeitInfo1)
        box_Strecke.Controls.Add(txt_SpurBestzeit6)
        box_Strecke.Controls.Add(txt_SpurBestzeit5)
        box_Strecke.Controls.Add(txt_SpurBestzeit4)
        box_Strecke.Controls.Add(txt_SpurBestzeit3)
        box_Strecke.Controls.Add(txt_SpurBestzeit2)
        box_Strecke.Controls.Add(txt_SpurBestzeit1)
        box_Strecke.Controls.Add(txt_Spurlänge6)
        box_Strecke.Controls.Add(txt_Spurlänge5)
        box_Strecke.Controls.Add(txt_Spurlänge4)
        box_Strecke.Controls.Add(txt_Spurlänge3)
        box_Strecke.Controls.Add(txt_Spurlänge2)
        box_Strecke.Controls.Add(txt_Spurlänge1)
        box_Strecke.Controls.Add(btn_Spurfarbe6)
        box_Strecke.Controls.Add(btn_Spurfarbe5)
        box_Strecke.Controls.Add(btn_Spurfarbe4)
        box_Strecke.Controls.Add(btn_Spurfarbe3)
        box_Strecke.Controls.Add(btn_Spurfarbe2)
        box_Strecke.Controls.Add(btn_Spurfarbe1)
        box_Strecke.Controls.Add(chk_Spur6)
        box_Strecke.Controls.Add(chk_Spur5)
        box_Strecke.Controls.Add(chk_Spur4)
        box_Strecke.Controls.Add(chk_Spur3)
        box_Strecke.Controls.Add(chk_Spur2)
        box_Strecke.Controls.Add(chk_Spur1)
        box_Strecke.Controls.Add(MenuStripStrecke)
        box_Strecke.Font = New Font("Microsoft Sans Serif", 14.25!, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        box_Strecke.Location = New Point(220, 20)
        box_Strecke.Name = "box_Strecke"
        box_Strecke.Size = New Size(1150, 780)
        box_Strecke.TabIndex = 39
        box_Strecke.TabStop = False
        box_Strecke.Text = "Strecke"
        box_Strecke.Visible = False
        '
        'Label42
        '
        Label42.AutoSize = True
        Label42.Location = New Point(177, 144)
        Label42.Name = "Label42"
        Label42.Size = New Size(60, 24)
        Label42.TabIndex = 85
        Label42.Text = "Farbe"
        '
        'lbl_aktuelleStreckendatei
        '
        lbl_aktuelleStreckendatei.AutoSize = True
        lbl_aktuelleStreckendatei.Location = New Point(233, 744)
        lbl_aktuelleStreckendatei.Name = "lbl_aktuelleStreckendatei"
        lbl_aktuelleStreckendatei.Size = New Size(100, 24)
        lbl_aktuelleStreckendatei.TabIndex = 83
        lbl_aktuelleStreckendatei.Text = "Dateiname"
        '
        'Label43
        '
        Label43.AutoSize = True
        Label43.Location = New Point(31, 744)
        Label43.Name = "Label43"
        Label43.Size = New Size(198, 24)
        Label43.TabIndex = 82
        Label43.Text = "aktuelle Streckendatei:"
        '
        'txt_Sektorhinweis
        '
        txt_Sektorhinweis.Location = New Point(643, 685)
        txt_Sektorhinweis.Name = "txt_Sektorhinweis"
        txt_Sektorhinweis.Size = New Size(476, 84)
        txt_Sektorhinweis.TabIndex = 84
        txt_Sektorhinweis.Text = "Damit die Sektoren gemessen werden können müssen Sektorsensoren/Checklanes vorhand" & "en und einsgestellt sein."
        '
        'txt_Streckenname
        '
        txt_Streckenname.Location = New Point(165, 80)
        txt_Streckenname.Name = "txt_Streckenname"
        txt_Streckenname.Size = New Size(410, 29)
        txt_Streckenname.TabIndex = 20
        txt_Streckenname.Text = "Standardstrecke"
        '
        'lbl_Streckenname
        '
        lbl_Streckenname.AutoSize = True
        lbl_Streckenname.Location = New Point(26, 83)
        lbl_Streckenname.Name = "lbl_Streckenname"
        lbl_Streckenname.Size = New Size(137, 24)
        lbl_Streckenname.TabIndex = 42
        lbl_Streckenname.Text = "Streckenname:"
        '
        'pan_Strecke_Ghostcar
        '
        pan_Strecke_Ghostcar.Controls.Add(btn_SchriftfarbeSpur7)
        pan_Strecke_Ghostcar.Controls.Add(btn_BestzeitInfo7)
        pan_Strecke_Ghostcar.Controls.Add(txt_SpurBestzeit7)
        pan_Strecke_Ghostcar.Controls.Add(txt_Spurlänge7)
        pan_Strecke_Ghostcar.Controls.Add(btn_Spurfarbe7)
        pan_Strecke_Ghostcar.Controls.Add(chk_Spur7)
        pan_Strecke_Ghostcar.Location = New Point(35, 668)
        pan_Strecke_Ghostcar.Name = "pan_Strecke_Ghostcar"
        pan_Strecke_Ghostcar.Size = New Size(548, 52)
        pan_Strecke_Ghostcar.TabIndex = 81
        pan_Strecke_Ghostcar.Visible = False
        '
        'btn_BestzeitInfo7
        '
        btn_BestzeitInfo7.Font = New Font("Microsoft Sans Serif", 14.25!, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        btn_BestzeitInfo7.Location = New Point(486, 12)
        btn_BestzeitInfo7.Name = "btn_BestzeitInfo7"
        btn_BestzeitInfo7.Size = New Size(27, 30)
        btn_BestzeitInfo7.TabIndex = 80
        btn_BestzeitInfo7.Text = "i"
        btn_BestzeitInfo7.UseVisualStyleBackColor = True
        '
        'txt_SpurBestzeit7
        '
        txt_SpurBestzeit7.Font = New Font("Microsoft Sans Serif", 14.25!, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        txt_SpurBestzeit7.Location = New Point(388, 12)
        txt_SpurBestzeit7.Name = "txt_SpurBestzeit7"
        txt_SpurBestzeit7.ReadOnly = True
        txt_SpurBestzeit7.Size = New Size(92, 29)
        txt_SpurBestzeit7.TabIndex = 79
        txt_SpurBestzeit7.Text = "00:00,000"
        txt_SpurBestzeit7.TextAlign = HorizontalAlignment.Right
        '
        'txt_Spurlänge7
        '
        txt_Spurlänge7.Font = New Font("Microsoft Sans Serif", 14.25!, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        txt_Spurlänge7.Location = New Point(275, 12)
        txt_Spurlänge7.Name = "txt_Spurlänge7"
        txt_Spurlänge7.Size = New Size(66, 29)
        txt_Spurlänge7.TabIndex = 78
        txt_Spurlänge7.Text = "25"
        txt_Spurlänge7.TextAlign = HorizontalAlignment.Right
        '
        'chk_Spur7
        '
        chk_Spur7.AutoSize = True
        chk_Spur7.Font = New Font("Microsoft Sans Serif", 14.25!, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        chk_Spur7.Location = New Point(16, 14)
        chk_Spur7.Name = "chk_Spur7"
        chk_Spur7.Size = New Size(78, 28)
        chk_Spur7.TabIndex = 75
        chk_Spur7.Text = "Ghost"
        chk_Spur7.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Label6.AutoSize = True
        Label6.Location = New Point(419, 144)
        Label6.Name = "Label6"
        Label6.Size = New Size(149, 24)
        Label6.TabIndex = 34
        Label6.Text = "Streckenrekorde"
        '
        'Label4
        '
        Label4.AutoSize = True
        Label4.Location = New Point(309, 144)
        Label4.Name = "Label4"
        Label4.Size = New Size(63, 24)
        Label4.TabIndex = 33
        Label4.Text = "Länge"
        '
        'grp_Sektoren
        '
        grp_Sektoren.Controls.Add(txt_Sektor6_3)
        grp_Sektoren.Controls.Add(txt_Sektor5_3)
        grp_Sektoren.Controls.Add(txt_Sektor4_3)
        grp_Sektoren.Controls.Add(txt_Sektor3_3)
        grp_Sektoren.Controls.Add(txt_Sektor2_3)
        grp_Sektoren.Controls.Add(txt_Sektor1_3)
        grp_Sektoren.Controls.Add(txt_Sektor6_2)
        grp_Sektoren.Controls.Add(txt_Sektor5_2)
        grp_Sektoren.Controls.Add(txt_Sektor4_2)
        grp_Sektoren.Controls.Add(txt_Sektor3_2)
        grp_Sektoren.Controls.Add(txt_Sektor2_2)
        grp_Sektoren.Controls.Add(txt_Sektor1_2)
        grp_Sektoren.Controls.Add(txt_Sektor6_1)
        grp_Sektoren.Controls.Add(txt_Sektor5_1)
        grp_Sektoren.Controls.Add(txt_Sektor4_1)
        grp_Sektoren.Controls.Add(txt_Sektor3_1)
        grp_Sektoren.Controls.Add(txt_Sektor2_1)
        grp_Sektoren.Controls.Add(txt_Sektor1_1)
        grp_Sektoren.Controls.Add(Label41)
        grp_Sektoren.Controls.Add(Label40)
        grp_Sektoren.Controls.Add(Label39)
        grp_Sektoren.Location = New Point(641, 83)
        grp_Sektoren.Name = "grp_Sektoren"
        grp_Sektoren.Size = New Size(462, 586)
        grp_Sektoren.TabIndex = 31
        grp_Sektoren.TabStop = False
        grp_Sektoren.Text = "Sektorlängen"
        '
        'txt_Sektor6_3
        '
        txt_Sektor6_3.Font = New Font("Microsoft Sans Serif", 14.25!, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        txt_Sektor6_3.Location = New Point(348, 526)
        txt_Sektor6_3.Name = "txt_Sektor6_3"
        txt_Sektor6_3.Size = New Size(66, 29)
        txt_Sektor6_3.TabIndex = 74
        txt_Sektor6_3.Text = "0"
        txt_Sektor6_3.TextAlign = HorizontalAlignment.Right
        '
        'txt_Sektor5_3
        '
        txt_Sektor5_3.Font = New Font("Microsoft Sans Serif", 14.25!, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        txt_Sektor5_3.Location = New Point(348, 441)
        txt_Sektor5_3.Name = "txt_Sektor5_3"
        txt_Sektor5_3.Size = New Size(66, 29)
        txt_Sektor5_3.TabIndex = 65
        txt_Sektor5_3.Text = "0"
        txt_Sektor5_3.TextAlign = HorizontalAlignment.Right
        '
        'txt_Sektor4_3
        '
        txt_Sektor4_3.Font = New Font("Microsoft Sans Serif", 14.25!, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        txt_Sektor4_3.Location = New Point(348, 356)
        txt_Sektor4_3.Name = "txt_Sektor4_3"
        txt_Sektor4_3.Size = New Size(66, 29)
        txt_Sektor4_3.TabIndex = 56
        txt_Sektor4_3.Text = "0"
        txt_Sektor4_3.TextAlign = HorizontalAlignment.Right
        '
        'txt_Sektor3_3
        '
        txt_Sektor3_3.Font = New Font("Microsoft Sans Serif", 14.25!, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        txt_Sektor3_3.Location = New Point(348, 271)
        txt_Sektor3_3.Name = "txt_Sektor3_3"
        txt_Sektor3_3.Size = New Size(66, 29)
        txt_Sektor3_3.TabIndex = 47
        txt_Sektor3_3.Text = "0"
        txt_Sektor3_3.TextAlign = HorizontalAlignment.Right
        '
        'txt_Sektor2_3
        '
        txt_Sektor2_3.Font = New Font("Microsoft Sans Serif", 14.25!, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        txt_Sektor2_3.Location = New Point(348, 186)
        txt_Sektor2_3.Name = "txt_Sektor2_3"
        txt_Sektor2_3.Size = New Size(66, 29)
        txt_Sektor2_3.TabIndex = 38
        txt_Sektor2_3.Text = "0"
        txt_Sektor2_3.TextAlign = HorizontalAlignment.Right
        '
        'txt_Sektor1_3
        '
        txt_Sektor1_3.Font = New Font("Microsoft Sans Serif", 14.25!, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        txt_Sektor1_3.Location = New Point(348, 100)
        txt_Sektor1_3.Name = "txt_Sektor1_3"
        txt_Sektor1_3.Size = New Size(66, 29)
        txt_Sektor1_3.TabIndex = 29
        txt_Sektor1_3.Text = "0"
        txt_Sektor1_3.TextAlign = HorizontalAlignment.Right
        '
        'txt_Sektor6_2
        '
        txt_Sektor6_2.Font = New Font("Microsoft Sans Serif", 14.25!, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        txt_Sektor6_2.Location = New Point(188, 526)
        txt_Sektor6_2.Name = "txt_Sektor6_2"
        txt_Sektor6_2.Size = New Size(66, 29)
        txt_Sektor6_2.TabIndex = 73
        txt_Sektor6_2.Text = "0"
        txt_Sektor6_2.TextAlign = HorizontalAlignment.Right
        '
        'txt_Sektor5_2
        '
        txt_Sektor5_2.Font = New Font("Microsoft Sans Serif", 14.25!, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        txt_Sektor5_2.Location = New Point(188, 441)
        txt_Sektor5_2.Name = "txt_Sektor5_2"
        txt_Sektor5_2.Size = New Size(66, 29)
        txt_Sektor5_2.TabIndex = 64
        txt_Sektor5_2.Text = "0"
        txt_Sektor5_2.TextAlign = HorizontalAlignment.Right
        '
        'txt_Sektor4_2
        '
        txt_Sektor4_2.Font = New Font("Microsoft Sans Serif", 14.25!, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        txt_Sektor4_2.Location = New Point(188, 356)
        txt_Sektor4_2.Name = "txt_Sektor4_2"
        txt_Sektor4_2.Size = New Size(66, 29)
        txt_Sektor4_2.TabIndex = 55
        txt_Sektor4_2.Text = "0"
        txt_Sektor4_2.TextAlign = HorizontalAlignment.Right
        '
        'txt_Sektor3_2
        '
        txt_Sektor3_2.Font = New Font("Microsoft Sans Serif", 14.25!, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        txt_Sektor3_2.Location = New Point(188, 271)
        txt_Sektor3_2.Name = "txt_Sektor3_2"
        txt_Sektor3_2.Size = New Size(66, 29)
        txt_Sektor3_2.TabIndex = 46
        txt_Sektor3_2.Text = "0"
        txt_Sektor3_2.TextAlign = HorizontalAlignment.Right
        '
        'txt_Sektor2_2
        '
        txt_Sektor2_2.Font = New Font("Microsoft Sans Serif", 14.25!, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        txt_Sektor2_2.Location = New Point(188, 186)
        txt_Sektor2_2.Name = "txt_Sektor2_2"
        txt_Sektor2_2.Size = New Size(66, 29)
        txt_Sektor2_2.TabIndex = 37
        txt_Sektor2_2.Text = "0"
        txt_Sektor2_2.TextAlign = HorizontalAlignment.Right
        '
        'txt_Sektor1_2
        '
        txt_Sektor1_2.Font = New Font("Microsoft Sans Serif", 14.25!, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        txt_Sektor1_2.Location = New Point(188, 101)
        txt_Sektor1_2.Name = "txt_Sektor1_2"
        txt_Sektor1_2.Size = New Size(66, 29)
        txt_Sektor1_2.TabIndex = 28
        txt_Sektor1_2.Text = "0"
        txt_Sektor1_2.TextAlign = HorizontalAlignment.Right
        '
        'txt_Sektor6_1
        '
        txt_Sektor6_1.Font = New Font("Microsoft Sans Serif", 14.25!, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        txt_Sektor6_1.Location = New Point(28, 526)
        txt_Sektor6_1.Name = "txt_Sektor6_1"
        txt_Sektor6_1.Size = New Size(66, 29)
        txt_Sektor6_1.TabIndex = 72
        txt_Sektor6_1.Text = "0"
        txt_Sektor6_1.TextAlign = HorizontalAlignment.Right
        '
        'txt_Sektor5_1
        '
        txt_Sektor5_1.Font = New Font("Microsoft Sans Serif", 14.25!, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        txt_Sektor5_1.Location = New Point(28, 441)
        txt_Sektor5_1.Name = "txt_Sektor5_1"
        txt_Sektor5_1.Size = New Size(66, 29)
        txt_Sektor5_1.TabIndex = 63
        txt_Sektor5_1.Text = "0"
        txt_Sektor5_1.TextAlign = HorizontalAlignment.Right
        '
        'txt_Sektor4_1
        '
        txt_Sektor4_1.Font = New Font("Microsoft Sans Serif", 14.25!, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        txt_Sektor4_1.Location = New Point(28, 356)
        txt_Sektor4_1.Name = "txt_Sektor4_1"
        txt_Sektor4_1.Size = New Size(66, 29)
        txt_Sektor4_1.TabIndex = 54
        txt_Sektor4_1.Text = "0"
        txt_Sektor4_1.TextAlign = HorizontalAlignment.Right
        '
        'txt_Sektor3_1
        '
        txt_Sektor3_1.Font = New Font("Microsoft Sans Serif", 14.25!, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        txt_Sektor3_1.Location = New Point(28, 271)
        txt_Sektor3_1.Name = "txt_Sektor3_1"
        txt_Sektor3_1.Size = New Size(66, 29)
        txt_Sektor3_1.TabIndex = 45
        txt_Sektor3_1.Text = "0"
        txt_Sektor3_1.TextAlign = HorizontalAlignment.Right
        '
        'txt_Sektor2_1
        '
        txt_Sektor2_1.Font = New Font("Microsoft Sans Serif", 14.25!, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        txt_Sektor2_1.Location = New Point(28, 186)
        txt_Sektor2_1.Name = "txt_Sektor2_1"
        txt_Sektor2_1.Size = New Size(66, 29)
        txt_Sektor2_1.TabIndex = 36
        txt_Sektor2_1.Text = "0"
        txt_Sektor2_1.TextAlign = HorizontalAlignment.Right
        '
        'txt_Sektor1_1
        '
        txt_Sektor1_1.Font = New Font("Microsoft Sans Serif", 14.25!, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        txt_Sektor1_1.Location = New Point(28, 101)
        txt_Sektor1_1.Name = "txt_Sektor1_1"
        txt_Sektor1_1.Size = New Size(66, 29)
        txt_Sektor1_1.TabIndex = 27
        txt_Sektor1_1.Text = "0"
        txt_Sektor1_1.TextAlign = HorizontalAlignment.Right
        '
        'Label41
        '
        Label41.AutoSize = True
        Label41.Location = New Point(348, 60)
        Label41.Name = "Label41"
        Label41.Size = New Size(78, 24)
        Label41.TabIndex = 2
        Label41.Text = "Sektor 3"
        '
        'Label40
        '
        Label40.AutoSize = True
        Label40.Location = New Point(188, 60)
        Label40.Name = "Label40"
        Label40.Size = New Size(78, 24)
        Label40.TabIndex = 1
        Label40.Text = "Sektor 2"
        '
        'Label39
        '
        Label39.AutoSize = True
        Label39.Location = New Point(28, 60)
        Label39.Name = "Label39"
        Label39.Size = New Size(78, 24)
        Label39.TabIndex = 0
        Label39.Text = "Sektor 1"
        '
        'btn_BestzeitInfo6
        '
        btn_BestzeitInfo6.Font = New Font("Microsoft Sans Serif", 14.25!, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        btn_BestzeitInfo6.Location = New Point(521, 609)
        btn_BestzeitInfo6.Name = "btn_BestzeitInfo6"
        btn_BestzeitInfo6.Size = New Size(27, 30)
        btn_BestzeitInfo6.TabIndex = 71
        btn_BestzeitInfo6.Text = "i"
        btn_BestzeitInfo6.UseVisualStyleBackColor = True
        '
        'btn_BestzeitInfo5
        '
        btn_BestzeitInfo5.Font = New Font("Microsoft Sans Serif", 14.25!, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        btn_BestzeitInfo5.Location = New Point(521, 524)
        btn_BestzeitInfo5.Name = "btn_BestzeitInfo5"
        btn_BestzeitInfo5.Size = New Size(27, 30)
        btn_BestzeitInfo5.TabIndex = 62
        btn_BestzeitInfo5.Text = "i"
        btn_BestzeitInfo5.UseVisualStyleBackColor = True
        '
        'btn_BestzeitInfo4
        '
        btn_BestzeitInfo4.Font = New Font("Microsoft Sans Serif", 14.25!, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        btn_BestzeitInfo4.Location = New Point(521, 439)
        btn_BestzeitInfo4.Name = "btn_BestzeitInfo4"
        btn_BestzeitInfo4.Size = New Size(27, 30)
        btn_BestzeitInfo4.TabIndex = 53
        btn_BestzeitInfo4.Text = "i"
        btn_BestzeitInfo4.UseVisualStyleBackColor = True
        '
        'btn_BestzeitInfo3
        '
        btn_BestzeitInfo3.Font = New Font("Microsoft Sans Serif", 14.25!, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        btn_BestzeitInfo3.Location = New Point(521, 354)
        btn_BestzeitInfo3.Name = "btn_BestzeitInfo3"
        btn_BestzeitInfo3.Size = New Size(27, 30)
        btn_BestzeitInfo3.TabIndex = 44
        btn_BestzeitInfo3.Text = "i"
        btn_BestzeitInfo3.UseVisualStyleBackColor = True
        '
        'btn_BestzeitInfo2
        '
        btn_BestzeitInfo2.Font = New Font("Microsoft Sans Serif", 14.25!, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        btn_BestzeitInfo2.Location = New Point(521, 269)
        btn_BestzeitInfo2.Name = "btn_BestzeitInfo2"
        btn_BestzeitInfo2.Size = New Size(27, 30)
        btn_BestzeitInfo2.TabIndex = 35
        btn_BestzeitInfo2.Text = "i"
        btn_BestzeitInfo2.UseVisualStyleBackColor = True
        '
        'btn_BestzeitInfo1
        '
        btn_BestzeitInfo1.Font = New Font("Microsoft Sans Serif", 14.25!, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        btn_BestzeitInfo1.Location = New Point(521, 184)
        btn_BestzeitInfo1.Name = "btn_BestzeitInfo1"
        btn_BestzeitInfo1.Size = New Size(27, 30)
        btn_BestzeitInfo1.TabIndex = 26
        btn_BestzeitInfo1.Text = "i"
        btn_BestzeitInfo1.UseVisualStyleBackColor = True
        '
        'txt_SpurBestzeit6
        '
        txt_SpurBestzeit6.Font = New Font("Microsoft Sans Serif", 14.25!, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        txt_SpurBestzeit6.Location = New Point(423, 609)
        txt_SpurBestzeit6.Name = "txt_SpurBestzeit6"
        txt_SpurBestzeit6.ReadOnly = True
        txt_SpurBestzeit6.Size = New Size(92, 29)
        txt_SpurBestzeit6.TabIndex = 70
        txt_SpurBestzeit6.Text = "00:00,000"
        txt_SpurBestzeit6.TextAlign = HorizontalAlignment.Right
        '
        'txt_SpurBestzeit5
        '
        txt_SpurBestzeit5.Font = New Font("Microsoft Sans Serif", 14.25!, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        txt_SpurBestzeit5.Location = New Point(423, 524)
        txt_SpurBestzeit5.Name = "txt_SpurBestzeit5"
        txt_SpurBestzeit5.ReadOnly = True
        txt_SpurBestzeit5.Size = New Size(92, 29)
        txt_SpurBestzeit5.TabIndex = 61
        txt_SpurBestzeit5.Text = "00:00,000"
        txt_SpurBestzeit5.TextAlign = HorizontalAlignment.Right
        '
        'txt_SpurBestzeit4
        '
        txt_SpurBestzeit4.Font = New Font("Microsoft Sans Serif", 14.25!, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        txt_SpurBestzeit4.Location = New Point(423, 439)
        txt_SpurBestzeit4.Name = "txt_SpurBestzeit4"
        txt_SpurBestzeit4.ReadOnly = True
        txt_SpurBestzeit4.Size = New Size(92, 29)
        txt_SpurBestzeit4.TabIndex = 52
        txt_SpurBestzeit4.Text = "00:00,000"
        txt_SpurBestzeit4.TextAlign = HorizontalAlignment.Right
        '
        'txt_SpurBestzeit3
        '
        txt_SpurBestzeit3.Font = New Font("Microsoft Sans Serif", 14.25!, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        txt_SpurBestzeit3.Location = New Point(423, 354)
        txt_SpurBestzeit3.Name = "txt_SpurBestzeit3"
        txt_SpurBestzeit3.ReadOnly = True
        txt_SpurBestzeit3.Size = New Size(92, 29)
        txt_SpurBestzeit3.TabIndex = 43
        txt_SpurBestzeit3.Text = "00:00,000"
        txt_SpurBestzeit3.TextAlign = HorizontalAlignment.Right
        '
        'txt_SpurBestzeit2
        '
        txt_SpurBestzeit2.Font = New Font("Microsoft Sans Serif", 14.25!, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        txt_SpurBestzeit2.Location = New Point(423, 269)
        txt_SpurBestzeit2.Name = "txt_SpurBestzeit2"
        txt_SpurBestzeit2.ReadOnly = True
        txt_SpurBestzeit2.Size = New Size(92, 29)
        txt_SpurBestzeit2.TabIndex = 34
        txt_SpurBestzeit2.Text = "00:00,000"
        txt_SpurBestzeit2.TextAlign = HorizontalAlignment.Right
        '
        'txt_SpurBestzeit1
        '
        txt_SpurBestzeit1.Font = New Font("Microsoft Sans Serif", 14.25!, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        txt_SpurBestzeit1.Location = New Point(423, 184)
        txt_SpurBestzeit1.Name = "txt_SpurBestzeit1"
        txt_SpurBestzeit1.ReadOnly = True
        txt_SpurBestzeit1.Size = New Size(92, 29)
        txt_SpurBestzeit1.TabIndex = 25
        txt_SpurBestzeit1.Text = "00:00,000"
        txt_SpurBestzeit1.TextAlign = HorizontalAlignment.Right
        '
        'txt_Spurlänge6
        '
        txt_Spurlänge6.Font = New Font("Microsoft Sans Serif", 14.25!, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        txt_Spurlänge6.Location = New Point(310, 609)
        txt_Spurlänge6.Name = "txt_Spurlänge6"
        txt_Spurlänge6.Size = New Size(66, 29)
        txt_Spurlänge6.TabIndex = 69
        txt_Spurlänge6.Text = "25"
        txt_Spurlänge6.TextAlign = HorizontalAlignment.Right
        '
        'txt_Spurlänge5
        '
        txt_Spurlänge5.Font = New Font("Microsoft Sans Serif", 14.25!, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        txt_Spurlänge5.Location = New Point(310, 524)
        txt_Spurlänge5.Name = "txt_Spurlänge5"
        txt_Spurlänge5.Size = New Size(66, 29)
        txt_Spurlänge5.TabIndex = 60
        txt_Spurlänge5.Text = "25"
        txt_Spurlänge5.TextAlign = HorizontalAlignment.Right
        '
        'txt_Spurlänge4
        '
        txt_Spurlänge4.Font = New Font("Microsoft Sans Serif", 14.25!, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        txt_Spurlänge4.Location = New Point(310, 439)
        txt_Spurlänge4.Name = "txt_Spurlänge4"
        txt_Spurlänge4.Size = New Size(66, 29)
        txt_Spurlänge4.TabIndex = 51
        txt_Spurlänge4.Text = "25"
        txt_Spurlänge4.TextAlign = HorizontalAlignment.Right
        '
        'txt_Spurlänge3
        '
        txt_Spurlänge3.Font = New Font("Microsoft Sans Serif", 14.25!, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        txt_Spurlänge3.Location = New Point(310, 354)
        txt_Spurlänge3.Name = "txt_Spurlänge3"
        txt_Spurlänge3.Size = New Size(66, 29)
        txt_Spurlänge3.TabIndex = 42
        txt_Spurlänge3.Text = "25"
        txt_Spurlänge3.TextAlign = HorizontalAlignment.Right
        '
        'txt_Spurlänge2
        '
        txt_Spurlänge2.Font = New Font("Microsoft Sans Serif", 14.25!, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        txt_Spurlänge2.Location = New Point(310, 269)
        txt_Spurlänge2.Name = "txt_Spurlänge2"
        txt_Spurlänge2.Size = New Size(66, 29)
        txt_Spurlänge2.TabIndex = 33
        txt_Spurlänge2.Text = "25"
        txt_Spurlänge2.TextAlign = HorizontalAlignment.Right
        '
        'txt_Spurlänge1
        '
        txt_Spurlänge1.Font = New Font("Microsoft Sans Serif", 14.25!, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        txt_Spurlänge1.Location = New Point(310, 184)
        txt_Spurlänge1.Name = "txt_Spurlänge1"
        txt_Spurlänge1.Size = New Size(66, 29)
        txt_Spurlänge1.TabIndex = 24
        txt_Spurlänge1.Text = "25"
        txt_Spurlänge1.TextAlign = HorizontalAlignment.Right
        '
        'chk_Spur6
        '
        chk_Spur6.AutoSize = True
        chk_Spur6.Font = New Font("Microsoft Sans Serif", 14.25!, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        chk_Spur6.Location = New Point(50, 609)
        chk_Spur6.Name = "chk_Spur6"
        chk_Spur6.Size = New Size(84, 28)
        chk_Spur6.TabIndex = 66
        chk_Spur6.Text = "Spur 6"
        chk_Spur6.UseVisualStyleBackColor = True
        '
        'chk_Spur5
        '
        chk_Spur5.AutoSize = True
        chk_Spur5.Font = New Font("Microsoft Sans Serif", 14.25!, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        chk_Spur5.Location = New Point(50, 524)
        chk_Spur5.Name = "chk_Spur5"
        chk_Spur5.Size = New Size(84, 28)
        chk_Spur5.TabIndex = 57
        chk_Spur5.Text = "Spur 5"
        chk_Spur5.UseVisualStyleBackColor = True
        '
        'chk_Spur4
        '
        chk_Spur4.AutoSize = True
        chk_Spur4.Font = New Font("Microsoft Sans Serif", 14.25!, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        chk_Spur4.Location = New Point(50, 439)
        chk_Spur4.Name = "chk_Spur4"
        chk_Spur4.Size = New Size(84, 28)
        chk_Spur4.TabIndex = 48
        chk_Spur4.Text = "Spur 4"
        chk_Spur4.UseVisualStyleBackColor = True
        '
        'chk_Spur3
        '
        chk_Spur3.AutoSize = True
        chk_Spur3.Font = New Font("Microsoft Sans Serif", 14.25!, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        chk_Spur3.Location = New Point(50, 354)
        chk_Spur3.Name = "chk_Spur3"
        chk_Spur3.Size = New Size(84, 28)
        chk_Spur3.TabIndex = 39
        chk_Spur3.Text = "Spur 3"
        chk_Spur3.UseVisualStyleBackColor = True
        '
        'chk_Spur2
        '
        chk_Spur2.AutoSize = True
        chk_Spur2.Font = New Font("Microsoft Sans Serif", 14.25!, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        chk_Spur2.Location = New Point(50, 269)
        chk_Spur2.Name = "chk_Spur2"
        chk_Spur2.Size = New Size(84, 28)
        chk_Spur2.TabIndex = 30
        chk_Spur2.Text = "Spur 2"
        chk_Spur2.UseVisualStyleBackColor = True
        '
        'chk_Spur1
        '
        chk_Spur1.AutoSize = True
        chk_Spur1.Font = New Font("Microsoft Sans Serif", 14.25!, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        chk_Spur1.Location = New Point(50, 184)
        chk_Spur1.Name = "chk_Spur1"
        chk_Spur1.Size = New Size(84, 28)
        chk_Spur1.TabIndex = 21
        chk_Spur1.Text = "Spur 1"
        chk_Spur1.UseVisualStyleBackColor = True
        '
        'MenuStripStrecke
        '
        MenuStripStrecke.Font = New Font("Segoe UI", 14.25!, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        MenuStripStrecke.Items.AddRange(New ToolStripItem() {StreckeToolStripMenuItem, SektorenToolStripMenuItem, BestzeitenToolStripMenuItem})
        MenuStripStrecke.Location = New Point(3, 25)
        MenuStripStrecke.Name = "MenuStripStrecke"
        MenuStripStrecke.Size = New Size(1144, 33)
        MenuStripStrecke.TabIndex = 81
        MenuStripStrecke.TabStop = True
        MenuStripStrecke.Text = "MenuStrip1"
        '
        'StreckeToolStripMenuItem
        '
        StreckeToolStripMenuItem.DropDownItems.AddRange(New ToolStripItem() {NeueStreckeToolStripMenuItem, StreckeÖffnenToolStripMenuItem, StreckeSpeichernToolStripMenuItem, StreckeLöschenToolStripMenuItem})
        StreckeToolStripMenuItem.Name = "StreckeToolStripMenuItem"
        StreckeToolStripMenuItem.Size = New Size(84, 29)
        StreckeToolStripMenuItem.Text = "Strecke"
        '
        'NeueStreckeToolStripMenuItem
        '
        NeueStreckeToolStripMenuItem.Name = "NeueStreckeToolStripMenuItem"
        NeueStreckeToolStripMenuItem.Size = New Size(231, 30)
        NeueStreckeToolStripMenuItem.Text = "neue Strecke"
        '
        'StreckeÖffnenToolStripMenuItem
        '
        StreckeÖffnenToolStripMenuItem.Name = "StreckeÖffnenToolStripMenuItem"
        StreckeÖffnenToolStripMenuItem.Size = New Size(231, 30)
        StreckeÖffnenToolStripMenuItem.Text = "Strecke öffnen"
        '
        'StreckeSpeichernToolStripMenuItem
        '
        StreckeSpeichernToolStripMenuItem.Name = "StreckeSpeichernToolStripMenuItem"
        StreckeSpeichernToolStripMenuItem.Size = New Size(231, 30)
        StreckeSpeichernToolStripMenuItem.Text = "Strecke speichern"
        '
        'StreckeLöschenToolStripMenuItem
        '
        StreckeLöschenToolStripMenuItem.Name = "StreckeLöschenToolStripMenuItem"
        StreckeLöschenToolStripMenuItem.Size = New Size(231, 30)
        StreckeLöschenToolStripMenuItem.Text = "Strecke löschen"
        '
        'SektorenToolStripMenuItem
        '
        SektorenToolStripMenuItem.DropDownItems.AddRange(New ToolStripItem() {AusToolStripMenuItem1, SektorenToolStripMenuItem1, SektorenToolStripMenuItem2, HilfeToolStripMenuItem})
        SektorenToolStripMenuItem.Name = "SektorenToolStripMenuItem"
        SektorenToolStripMenuItem.Size = New Size(98, 29)
        SektorenToolStripMenuItem.Text = "Sektoren"
        '
        'AusToolStripMenuItem1
        '
        AusToolStripMenuItem1.Name = "AusToolStripMenuItem1"
        AusToolStripMenuItem1.Size = New Size(180, 30)
        AusToolStripMenuItem1.Text = "aus"
        '
        'SektorenToolStripMenuItem1
        '
        SektorenToolStripMenuItem1.Name = "SektorenToolStripMenuItem1"
        SektorenToolStripMenuItem1.Size = New Size(180, 30)
        SektorenToolStripMenuItem1.Text = "2 Sektoren"
        '
        'SektorenToolStripMenuItem2
        '
        SektorenToolStripMenuItem2.Name = "SektorenToolStripMenuItem2"
        SektorenToolStripMenuItem2.Size = New Size(180, 30)
        SektorenToolStripMenuItem2.Text = "3 Sektoren"
        '
        'HilfeToolStripMenuItem
        '
        HilfeToolStripMenuItem.Name = "HilfeToolStripMenuItem"
        HilfeToolStripMenuItem.Size = New Size(180, 30)
        HilfeToolStripMenuItem.Text = "Hilfe"
        '
        'BestzeitenToolStripMenuItem
        '
        BestzeitenToolStripMenuItem.Name = "BestzeitenToolStripMenuItem"
        BestzeitenToolStripMenuItem.Size = New Size(160, 29)
        BestzeitenToolStripMenuItem.Text = "Streckenrekorde"
        '
        'box_Fahrzeuge
        '
        box_Fahrzeuge.Controls.Add(btn_filter_löschen)
        box_Fahrzeuge.Controls.Add(Label13)
        box_Fahrzeuge.Controls.Add(btn_fz_filtern)
        box_Fahrzeuge.Controls.Add(txt_Filter)
        box_Fahrzeuge.Controls.Add(lsv_FahrzeugGrundliste2)
        box_Fahrzeuge.Controls.Add(pic_Fahrzeugbild)
        box_Fahrzeuge.Controls.Add(Label9)
        box_Fahrzeuge.Controls.Add(lbl_aktuelle_Fahrzeugliste)
        box_Fahrzeuge.Controls.Add(Label37)
        box_Fahrzeuge.Controls.Add(lsv_FahrzeugAuswahl)
        box_Fahrzeuge.Controls.Add(btn_Fz_mischen)
        box_Fahrzeuge.Controls.Add(btn_Fz_auswählen)
        box_Fahrzeuge.Controls.Add(btn_Fz_auswahlentfernen)
        box_Fahrzeuge.Controls.Add(btn_Fz_rotieren_hoch)
        box_Fahrzeuge.Controls.Add(btn_Fz_rotieren_runter)
        box_Fahrzeuge.Controls.Add(btn_Fz_Auswahlleeren)
        box_Fahrzeuge.Controls.Add(lsv_FahrzeugGrundliste)
        box_Fahrzeuge.Controls.Add(lsv_FahrzeugZwischenliste)
        box_Fahrzeuge.Controls.Add(MenuStripFahrzeuge)
        box_Fahrzeuge.Font = New Font("Microsoft Sans Serif", 14.25!, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        box_Fahrzeuge.Location = New Point(220, 20)
        box_Fahrzeuge.Name = "box_Fahrzeuge"
        box_Fahrzeuge.RightToLeft = RightToLeft.No
        box_Fahrzeuge.Size = New Size(1150, 780)
        box_Fahrzeuge.TabIndex = 40
        box_Fahrzeuge.TabStop = False
        box_Fahrzeuge.Text = "Fahrzeuge"
        box_Fahrzeuge.Visible = False

        btn_filter_löschen.Location = New Point(550, 86)
        btn_filter_löschen.Name = "btn_filter_löschen"
        btn_filter_löschen.Size = New Size(40, 37)
        btn_filter_löschen.TabIndex = 133
        btn_filter_löschen.Text = "L"
        btn_filter_löschen.UseVisualStyleBackColor = True

        Label13.AutoSize = True
        Label13.Location = New Point(764, 110)
        Label13.Name = "Label13"
        Label13.Size = New Size(114, 24)
        Label13.TabIndex = 57
        Label13.Text = "Auswahlliste"

        btn_fz_filtern.Location = New Point(454, 85)
        btn_fz_filtern.Name = "btn_fz_filtern"
        btn_fz_filtern.Size = New Size(90, 39)
        btn_fz_filtern.TabIndex = 132
        btn_fz_filtern.Text = "filtern"
        btn_fz_filtern.UseVisualStyleBackColor = True

        txt_Filter.Location = New Point(251, 89)
        txt_Filter.Name = "txt_Filter"
        txt_Filter.Size = New Size(197, 29)
        txt_Filter.TabIndex = 131

        pic_Fahrzeugbild.Location = New Point(940, 33)
        pic_Fahrzeugbild.Name = "pic_Fahrzeugbild"
        pic_Fahrzeugbild.Size = New Size(160, 100)
        pic_Fahrzeugbild.SizeMode = PictureBoxSizeMode.Zoom
        pic_Fahrzeugbild.TabIndex = 28
        pic_Fahrzeugbild.TabStop = False
        pic_Fahrzeugbild.Visible = False

        Label9.AutoSize = True
        Label9.Location = New Point(34, 88)
        Label9.Name = "Label9"
        Label9.Size = New Size(95, 24)
        Label9.TabIndex = 51
        Label9.Text = "Grundliste"

        lbl_aktuelle_Fahrzeugliste.AutoSize = True
        lbl_aktuelle_Fahrzeugliste.Location = New Point(223, 745)
        lbl_aktuelle_Fahrzeugliste.Name = "lbl_aktuelle_Fahrzeugliste"
        lbl_aktuelle_Fahrzeugliste.Size = New Size(196, 24)
        lbl_aktuelle_Fahrzeugliste.TabIndex = 49
        lbl_aktuelle_Fahrzeugliste.Text = "aktuelle Fz-Datenbank"

        Label37.AutoSize = True
        Label37.Location = New Point(31, 745)
        Label37.Name = "Label37"
        Label37.Size = New Size(184, 24)
        Label37.TabIndex = 48
        Label37.Text = "Fahrzeugdatenbank:"

        lsv_FahrzeugAuswahl.Columns.AddRange(New ColumnHeader() {col_FzAuswahlBasis_ID, col_FzAuswahlZuordnung, col_FzAuswahlID, col_FzAuswahlName, col_FzAuswahlTyp, col_FzAuswahlHersteller, col_FzAuswahlBild, col_FzAuswahlTankvolumen, col_FzAuswahlVerbrauch, col_FzAuswahlAnalog_Digital, col_FzAuswahlcu_Tankinhalt, col_FzAuswahlcu_Bremse, col_FzAuswahlcu_Geschwindigkeit})
        lsv_FahrzeugAuswahl.FullRowSelect = True
        lsv_FahrzeugAuswahl.GridLines = True
        lsv_FahrzeugAuswahl.HideSelection = False
        lsv_FahrzeugAuswahl.Location = New Point(753, 156)
        lsv_FahrzeugAuswahl.MultiSelect = False
        lsv_FahrzeugAuswahl.Name = "lsv_FahrzeugAuswahl"
        lsv_FahrzeugAuswahl.Size = New Size(384, 574)
        lsv_FahrzeugAuswahl.TabIndex = 141
        lsv_FahrzeugAuswahl.UseCompatibleStateImageBehavior = False
        lsv_FahrzeugAuswahl.View = View.Details
        col_FzAuswahlBasis_ID.Text = "B_ID"
        col_FzAuswahlBasis_ID.Width = 0
        col_FzAuswahlZuordnung.Text = "Zuordnung"
        col_FzAuswahlZuordnung.Width = 160
        col_FzAuswahlID.Text = "ID"
        col_FzAuswahlID.Width = 0
        col_FzAuswahlName.Text = "Fahrzeugname"
        col_FzAuswahlName.Width = 200
        col_FzAuswahlTyp.Text = "Typ"
        col_FzAuswahlTyp.Width = 0
        col_FzAuswahlHersteller.Text = "Hersteller"
        col_FzAuswahlHersteller.Width = 0
        col_FzAuswahlBild.Text = "Bild"
        col_FzAuswahlBild.Width = 0
        col_FzAuswahlTankvolumen.Text = "Tankvolumen"
        col_FzAuswahlTankvolumen.Width = 0
        col_FzAuswahlVerbrauch.Text = "Verbrauch"
        col_FzAuswahlVerbrauch.Width = 0
        col_FzAuswahlAnalog_Digital.Text = "Analog_Digital"
        col_FzAuswahlAnalog_Digital.Width = 0
        col_FzAuswahlcu_Tankinhalt.Text = "Tankinhalt"
        col_FzAuswahlcu_Tankinhalt.Width = 0
        col_FzAuswahlcu_Bremse.Text = "Bremswert"
        col_FzAuswahlcu_Bremse.Width = 0
        col_FzAuswahlcu_Geschwindigkeit.Text = "Geschwindigkeitswert"
        col_FzAuswahlcu_Geschwindigkeit.Width = 0

        btn_Fz_mischen.Location = New Point(612, 469)
        btn_Fz_mischen.Name = "btn_Fz_mischen"
        btn_Fz_mischen.Size = New Size(123, 46)
        btn_Fz_mischen.TabIndex = 138
        btn_Fz_mischen.Text = "mischen"
        btn_Fz_mischen.UseVisualStyleBackColor = True

        btn_Fz_auswählen.Location = New Point(612, 190)
        btn_Fz_auswählen.Name = "btn_Fz_auswählen"
        btn_Fz_auswählen.Size = New Size(123, 46)
        btn_Fz_auswählen.TabIndex = 135
        btn_Fz_auswählen.Text = "˃"
        btn_Fz_auswählen.UseVisualStyleBackColor = True

        btn_Fz_auswahlentfernen.Location = New Point(612, 267)
        btn_Fz_auswahlentfernen.Name = "btn_Fz_auswahlentfernen"
        btn_Fz_auswahlentfernen.Size = New Size(123, 46)
        btn_Fz_auswahlentfernen.TabIndex = 136
        btn_Fz_auswahlentfernen.Text = "entfernen"
        btn_Fz_auswahlentfernen.UseVisualStyleBackColor = True

        btn_Fz_rotieren_hoch.Location = New Point(612, 539)
        btn_Fz_rotieren_hoch.Name = "btn_Fz_rotieren_hoch"
        btn_Fz_rotieren_hoch.Size = New Size(123, 46)
        btn_Fz_rotieren_hoch.TabIndex = 139
        btn_Fz_rotieren_hoch.Text = "rotieren ˄"
        btn_Fz_rotieren_hoch.UseVisualStyleBackColor = True

    End Sub

End Class
