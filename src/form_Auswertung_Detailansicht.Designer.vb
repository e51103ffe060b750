Partial Class form_Auswertung_Detailansicht
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(form_Auswertung_Detailansicht))
        Me.btn_schliessen = New System.Windows.Forms.Button()
        Me.grp_Ergebnisse1 = New System.Windows.Forms.GroupBox()
        Me.lbl_Frühstart1 = New System.Windows.Forms.Label()
        Me.btn_löschen1 = New System.Windows.Forms.Button()
        Me.btn_zufügen1 = New System.Windows.Forms.Button()
        Me.lbl_Tankinhalt1 = New System.Windows.Forms.Label()
        Me.lbl_Runden1 = New System.Windows.Forms.Label()
        Me.lbl_Platzierung1 = New System.Windows.Forms.Label()
        Me.lbl_Meter1 = New System.Windows.Forms.Label()
        Me.lbl_schnellsteRunde1 = New System.Windows.Forms.Label()
        Me.lbl_Gesamtzeit1 = New System.Windows.Forms.Label()
        Me.lbl_Fahrzeug1 = New System.Windows.Forms.Label()
        Me.pic_Fahrzeugbild1 = New System.Windows.Forms.PictureBox()
        Me.pic_Fahrerbild1 = New System.Windows.Forms.PictureBox()
        Me.lsv_Runden1 = New System.Windows.Forms.ListView()
        Me.col_Runde1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.col_Zeit1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.col_Geschwindigkeit = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.grp_Ergebnisse2 = New System.Windows.Forms.GroupBox()
        Me.lbl_Frühstart2 = New System.Windows.Forms.Label()
        Me.btn_zufügen2 = New System.Windows.Forms.Button()
        Me.btn_löschen2 = New System.Windows.Forms.Button()
        Me.lbl_Tankinhalt2 = New System.Windows.Forms.Label()
        Me.lbl_Runden2 = New System.Windows.Forms.Label()
        Me.lbl_Platzierung2 = New System.Windows.Forms.Label()
        Me.lbl_Meter2 = New System.Windows.Forms.Label()
        Me.lbl_schnellsteRunde2 = New System.Windows.Forms.Label()
        Me.lbl_Gesamtzeit2 = New System.Windows.Forms.Label()
        Me.lbl_Fahrzeug2 = New System.Windows.Forms.Label()
        Me.pic_Fahrzeugbild2 = New System.Windows.Forms.PictureBox()
        Me.pic_Fahrerbild2 = New System.Windows.Forms.PictureBox()
        Me.lsv_Runden2 = New System.Windows.Forms.ListView()
        Me.col_Runde2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.col_Zeit2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.col_Geschwindigkeit2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.grp_Ergebnisse3 = New System.Windows.Forms.GroupBox()
        Me.lbl_Frühstart3 = New System.Windows.Forms.Label()
        Me.btn_zufügen3 = New System.Windows.Forms.Button()
        Me.btn_löschen3 = New System.Windows.Forms.Button()
        Me.lbl_Tankinhalt3 = New System.Windows.Forms.Label()
        Me.lbl_Runden3 = New System.Windows.Forms.Label()
        Me.lbl_Platzierung3 = New System.Windows.Forms.Label()
        Me.lbl_Meter3 = New System.Windows.Forms.Label()
        Me.lbl_schnellsteRunde3 = New System.Windows.Forms.Label()
        Me.lbl_Gesamtzeit3 = New System.Windows.Forms.Label()
        Me.lbl_Fahrzeug3 = New System.Windows.Forms.Label()
        Me.pic_Fahrzeugbild3 = New System.Windows.Forms.PictureBox()
        Me.pic_Fahrerbild3 = New System.Windows.Forms.PictureBox()
        Me.lsv_Runden3 = New System.Windows.Forms.ListView()
        Me.col_Runde3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.col_Zeit3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.col_Geschwindigkeit3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.grp_Ergebnisse4 = New System.Windows.Forms.GroupBox()
        Me.lbl_Frühstart4 = New System.Windows.Forms.Label()
        Me.btn_zufügen4 = New System.Windows.Forms.Button()
        Me.btn_löschen4 = New System.Windows.Forms.Button()
        Me.lbl_Tankinhalt4 = New System.Windows.Forms.Label()
        Me.lbl_Runden4 = New System.Windows.Forms.Label()
        Me.lbl_Platzierung4 = New System.Windows.Forms.Label()
        Me.lbl_Meter4 = New System.Windows.Forms.Label()
        Me.lbl_schnellsteRunde4 = New System.Windows.Forms.Label()
        Me.lbl_Gesamtzeit4 = New System.Windows.Forms.Label()
        Me.lbl_Fahrzeug4 = New System.Windows.Forms.Label()
        Me.pic_Fahrzeugbild4 = New System.Windows.Forms.PictureBox()
        Me.pic_Fahrerbild4 = New System.Windows.Forms.PictureBox()
        Me.lsv_Runden4 = New System.Windows.Forms.ListView()
        Me.col_Runde4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.col_Zeit4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.col_Geschwindigkeit4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.grp_Ergebnisse5 = New System.Windows.Forms.GroupBox()
        Me.lbl_Frühstart5 = New System.Windows.Forms.Label()
        Me.btn_zufügen5 = New System.Windows.Forms.Button()
        Me.btn_löschen5 = New System.Windows.Forms.Button()
        Me.lbl_Tankinhalt5 = New System.Windows.Forms.Label()
        Me.lbl_Runden5 = New System.Windows.Forms.Label()
        Me.lbl_Platzierung5 = New System.Windows.Forms.Label()
        Me.lbl_Meter5 = New System.Windows.Forms.Label()
        Me.lbl_schnellsteRunde5 = New System.Windows.Forms.Label()
        Me.lbl_Gesamtzeit5 = New System.Windows.Forms.Label()
        Me.lbl_Fahrzeug5 = New System.Windows.Forms.Label()
        Me.pic_Fahrzeugbild5 = New System.Windows.Forms.PictureBox()
        Me.pic_Fahrerbild5 = New System.Windows.Forms.PictureBox()
        Me.lsv_Runden5 = New System.Windows.Forms.ListView()
        Me.col_Runde5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.col_Zeit5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.col_Geschwindigkeit5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.grp_Ergebnisse6 = New System.Windows.Forms.GroupBox()
        Me.lbl_Frühstart6 = New System.Windows.Forms.Label()
        Me.btn_zufügen6 = New System.Windows.Forms.Button()
        Me.btn_löschen6 = New System.Windows.Forms.Button()
        Me.lbl_Tankinhalt6 = New System.Windows.Forms.Label()
        Me.lbl_Runden6 = New System.Windows.Forms.Label()
        Me.lbl_Platzierung6 = New System.Windows.Forms.Label()
        Me.lbl_Meter6 = New System.Windows.Forms.Label()
        Me.lbl_schnellsteRunde6 = New System.Windows.Forms.Label()
        Me.lbl_Gesamtzeit6 = New System.Windows.Forms.Label()
        Me.lbl_Fahrzeug6 = New System.Windows.Forms.Label()
        Me.pic_Fahrzeugbild6 = New System.Windows.Forms.PictureBox()
        Me.pic_Fahrerbild6 = New System.Windows.Forms.PictureBox()
        Me.lsv_Runden6 = New System.Windows.Forms.ListView()
        Me.col_Runde6 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.col_Zeit6 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.col_Geschwindigkeit6 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.btn_zwischenzeiten = New System.Windows.Forms.Button()
        Me.grp_Ergebnisse1.SuspendLayout()
        CType(Me.pic_Fahrzeugbild1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic_Fahrerbild1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grp_Ergebnisse2.SuspendLayout()
        CType(Me.pic_Fahrzeugbild2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic_Fahrerbild2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grp_Ergebnisse3.SuspendLayout()
        CType(Me.pic_Fahrzeugbild3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic_Fahrerbild3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grp_Ergebnisse4.SuspendLayout()
        CType(Me.pic_Fahrzeugbild4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic_Fahrerbild4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grp_Ergebnisse5.SuspendLayout()
        CType(Me.pic_Fahrzeugbild5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic_Fahrerbild5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grp_Ergebnisse6.SuspendLayout()
        CType(Me.pic_Fahrzeugbild6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic_Fahrerbild6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btn_schliessen
        '
        Me.btn_schliessen.Location = New System.Drawing.Point(1555, 995)
        Me.btn_schliessen.Margin = New System.Windows.Forms.Padding(6)
        Me.btn_schliessen.Name = "btn_schliessen"
        Me.btn_schliessen.Size = New System.Drawing.Size(164, 51)
        Me.btn_schliessen.TabIndex = 1
        Me.btn_schliessen.Text = "schließen"
        Me.btn_schliessen.UseVisualStyleBackColor = True
        '
        'grp_Ergebnisse1
        '
        Me.grp_Ergebnisse1.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.grp_Ergebnisse1.BackColor = System.Drawing.SystemColors.Control
        Me.grp_Ergebnisse1.Controls.Add(Me.lbl_Frühstart1)
        Me.grp_Ergebnisse1.Controls.Add(Me.btn_löschen1)
        Me.grp_Ergebnisse1.Controls.Add(Me.btn_zufügen1)
        Me.grp_Ergebnisse1.Controls.Add(Me.lbl_Tankinhalt1)
        Me.grp_Ergebnisse1.Controls.Add(Me.lbl_Runden1)
        Me.grp_Ergebnisse1.Controls.Add(Me.lbl_Platzierung1)
        Me.grp_Ergebnisse1.Controls.Add(Me.lbl_Meter1)
        Me.grp_Ergebnisse1.Controls.Add(Me.lbl_schnellsteRunde1)
        Me.grp_Ergebnisse1.Controls.Add(Me.lbl_Gesamtzeit1)
        Me.grp_Ergebnisse1.Controls.Add(Me.lbl_Fahrzeug1)
        Me.grp_Ergebnisse1.Controls.Add(Me.pic_Fahrzeugbild1)
        Me.grp_Ergebnisse1.Controls.Add(Me.pic_Fahrerbild1)
        Me.grp_Ergebnisse1.Controls.Add(Me.lsv_Runden1)
        Me.grp_Ergebnisse1.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grp_Ergebnisse1.Location = New System.Drawing.Point(191, 15)
        Me.grp_Ergebnisse1.Margin = New System.Windows.Forms.Padding(6)
        Me.grp_Ergebnisse1.Name = "grp_Ergebnisse1"
        Me.grp_Ergebnisse1.Padding = New System.Windows.Forms.Padding(6)
        Me.grp_Ergebnisse1.Size = New System.Drawing.Size(308, 968)
        Me.grp_Ergebnisse1.TabIndex = 2
        Me.grp_Ergebnisse1.TabStop = False
        Me.grp_Ergebnisse1.Text = "grp_Ergebnisse1"
        '
        'lbl_Frühstart1
        '
        Me.lbl_Frühstart1.AutoSize = True
        Me.lbl_Frühstart1.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Frühstart1.Location = New System.Drawing.Point(15, 328)
        Me.lbl_Frühstart1.Name = "lbl_Frühstart1"
        Me.lbl_Frühstart1.Size = New System.Drawing.Size(290, 25)
        Me.lbl_Frühstart1.TabIndex = 14
        Me.lbl_Frühstart1.Text = "Frühstart / Disqualifikation"
        '
        'btn_löschen1
        '
        Me.btn_löschen1.Location = New System.Drawing.Point(17, 911)
        Me.btn_löschen1.Name = "btn_löschen1"
        Me.btn_löschen1.Size = New System.Drawing.Size(123, 37)
        Me.btn_löschen1.TabIndex = 10
        Me.btn_löschen1.Text = "Runde -"
        Me.btn_löschen1.UseVisualStyleBackColor = True
        '
        'btn_zufügen1
        '
        Me.btn_zufügen1.Location = New System.Drawing.Point(165, 911)
        Me.btn_zufügen1.Name = "btn_zufügen1"
        Me.btn_zufügen1.Size = New System.Drawing.Size(131, 37)
        Me.btn_zufügen1.TabIndex = 11
        Me.btn_zufügen1.Text = "Runde +"
        Me.btn_zufügen1.UseVisualStyleBackColor = True
        '
        'lbl_Tankinhalt1
        '
        Me.lbl_Tankinhalt1.AutoSize = True
        Me.lbl_Tankinhalt1.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Tankinhalt1.Location = New System.Drawing.Point(15, 295)
        Me.lbl_Tankinhalt1.Name = "lbl_Tankinhalt1"
        Me.lbl_Tankinhalt1.Size = New System.Drawing.Size(124, 29)
        Me.lbl_Tankinhalt1.TabIndex = 8
        Me.lbl_Tankinhalt1.Text = "Tankinhalt"
        '
        'lbl_Runden1
        '
        Me.lbl_Runden1.AutoSize = True
        Me.lbl_Runden1.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Runden1.Location = New System.Drawing.Point(15, 150)
        Me.lbl_Runden1.Name = "lbl_Runden1"
        Me.lbl_Runden1.Size = New System.Drawing.Size(97, 29)
        Me.lbl_Runden1.TabIndex = 7
        Me.lbl_Runden1.Text = "Runden"
        '
        'lbl_Platzierung1
        '
        Me.lbl_Platzierung1.AutoSize = True
        Me.lbl_Platzierung1.Font = New System.Drawing.Font("Microsoft Sans Serif", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Platzierung1.Location = New System.Drawing.Point(264, 45)
        Me.lbl_Platzierung1.Name = "lbl_Platzierung1"
        Me.lbl_Platzierung1.Size = New System.Drawing.Size(32, 33)
        Me.lbl_Platzierung1.TabIndex = 6
        Me.lbl_Platzierung1.Text = "#"
        '
        'lbl_Meter1
        '
        Me.lbl_Meter1.AutoSize = True
        Me.lbl_Meter1.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Meter1.Location = New System.Drawing.Point(15, 179)
        Me.lbl_Meter1.Name = "lbl_Meter1"
        Me.lbl_Meter1.Size = New System.Drawing.Size(160, 29)
        Me.lbl_Meter1.TabIndex = 5
        Me.lbl_Meter1.Text = "Meter gesamt"
        '
        'lbl_schnellsteRunde1
        '
        Me.lbl_schnellsteRunde1.AutoSize = True
        Me.lbl_schnellsteRunde1.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_schnellsteRunde1.Location = New System.Drawing.Point(15, 237)
        Me.lbl_schnellsteRunde1.Name = "lbl_schnellsteRunde1"
        Me.lbl_schnellsteRunde1.Size = New System.Drawing.Size(121, 29)
        Me.lbl_schnellsteRunde1.TabIndex = 4
        Me.lbl_schnellsteRunde1.Text = "schnellste"
        '
        'lbl_Gesamtzeit1
        '
        Me.lbl_Gesamtzeit1.AutoSize = True
        Me.lbl_Gesamtzeit1.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Gesamtzeit1.Location = New System.Drawing.Point(15, 208)
        Me.lbl_Gesamtzeit1.Name = "lbl_Gesamtzeit1"
        Me.lbl_Gesamtzeit1.Size = New System.Drawing.Size(133, 29)
        Me.lbl_Gesamtzeit1.TabIndex = 3
        Me.lbl_Gesamtzeit1.Text = "Gesamtzeit"
        '
        'lbl_Fahrzeug1
        '
        Me.lbl_Fahrzeug1.AutoSize = True
        Me.lbl_Fahrzeug1.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Fahrzeug1.Location = New System.Drawing.Point(15, 266)
        Me.lbl_Fahrzeug1.Name = "lbl_Fahrzeug1"
        Me.lbl_Fahrzeug1.Size = New System.Drawing.Size(174, 29)
        Me.lbl_Fahrzeug1.TabIndex = 2
        Me.lbl_Fahrzeug1.Text = "Fahrzeugname"
        '
        'pic_Fahrzeugbild1
        '
        Me.pic_Fahrzeugbild1.Location = New System.Drawing.Point(130, 45)
        Me.pic_Fahrzeugbild1.Name = "pic_Fahrzeugbild1"
        Me.pic_Fahrzeugbild1.Size = New System.Drawing.Size(115, 80)
        Me.pic_Fahrzeugbild1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pic_Fahrzeugbild1.TabIndex = 1
        Me.pic_Fahrzeugbild1.TabStop = False
        '
        'pic_Fahrerbild1
        '
        Me.pic_Fahrerbild1.Location = New System.Drawing.Point(19, 45)
        Me.pic_Fahrerbild1.Name = "pic_Fahrerbild1"
        Me.pic_Fahrerbild1.Size = New System.Drawing.Size(96, 88)
        Me.pic_Fahrerbild1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pic_Fahrerbild1.TabIndex = 0
        Me.pic_Fahrerbild1.TabStop = False
        '
        'lsv_Runden1
        '
        Me.lsv_Runden1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lsv_Runden1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.col_Runde1, Me.col_Zeit1, Me.col_Geschwindigkeit})
        Me.lsv_Runden1.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lsv_Runden1.FullRowSelect = True
        Me.lsv_Runden1.GridLines = True
        Me.lsv_Runden1.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lsv_Runden1.HideSelection = False
        Me.lsv_Runden1.Location = New System.Drawing.Point(17, 364)
        Me.lsv_Runden1.MultiSelect = False
        Me.lsv_Runden1.Name = "lsv_Runden1"
        Me.lsv_Runden1.Size = New System.Drawing.Size(279, 534)
        Me.lsv_Runden1.TabIndex = 13
        Me.lsv_Runden1.UseCompatibleStateImageBehavior = False
        Me.lsv_Runden1.View = System.Windows.Forms.View.Details
        '
        'col_Runde1
        '
        Me.col_Runde1.Text = "#"
        Me.col_Runde1.Width = 80
        '
        'col_Zeit1
        '
        Me.col_Zeit1.Text = "Zeit"
        Me.col_Zeit1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.col_Zeit1.Width = 160
        '
        'col_Geschwindigkeit
        '
        Me.col_Geschwindigkeit.Text = "km/h"
        Me.col_Geschwindigkeit.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.col_Geschwindigkeit.Width = 160
        '
        'grp_Ergebnisse2
        '
        Me.grp_Ergebnisse2.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.grp_Ergebnisse2.BackColor = System.Drawing.SystemColors.Control
        Me.grp_Ergebnisse2.Controls.Add(Me.lbl_Frühstart2)
        Me.grp_Ergebnisse2.Controls.Add(Me.btn_zufügen2)
        Me.grp_Ergebnisse2.Controls.Add(Me.btn_löschen2)
        Me.grp_Ergebnisse2.Controls.Add(Me.lbl_Tankinhalt2)
        Me.grp_Ergebnisse2.Controls.Add(Me.lbl_Runden2)
        Me.grp_Ergebnisse2.Controls.Add(Me.lbl_Platzierung2)
        Me.grp_Ergebnisse2.Controls.Add(Me.lbl_Meter2)
        Me.grp_Ergebnisse2.Controls.Add(Me.lbl_schnellsteRunde2)
        Me.grp_Ergebnisse2.Controls.Add(Me.lbl_Gesamtzeit2)
        Me.grp_Ergebnisse2.Controls.Add(Me.lbl_Fahrzeug2)
        Me.grp_Ergebnisse2.Controls.Add(Me.pic_Fahrzeugbild2)
        Me.grp_Ergebnisse2.Controls.Add(Me.pic_Fahrerbild2)
        Me.grp_Ergebnisse2.Controls.Add(Me.lsv_Runden2)
        Me.grp_Ergebnisse2.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grp_Ergebnisse2.Location = New System.Drawing.Point(511, 15)
        Me.grp_Ergebnisse2.Margin = New System.Windows.Forms.Padding(6)
        Me.grp_Ergebnisse2.Name = "grp_Ergebnisse2"
        Me.grp_Ergebnisse2.Padding = New System.Windows.Forms.Padding(6)
        Me.grp_Ergebnisse2.Size = New System.Drawing.Size(308, 968)
        Me.grp_Ergebnisse2.TabIndex = 3
        Me.grp_Ergebnisse2.TabStop = False
        Me.grp_Ergebnisse2.Text = "grp_Ergebnisse2"
        '
        'lbl_Frühstart2
        '
        Me.lbl_Frühstart2.AutoSize = True
        Me.lbl_Frühstart2.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Frühstart2.Location = New System.Drawing.Point(15, 328)
        Me.lbl_Frühstart2.Name = "lbl_Frühstart2"
        Me.lbl_Frühstart2.Size = New System.Drawing.Size(290, 25)
        Me.lbl_Frühstart2.TabIndex = 15
        Me.lbl_Frühstart2.Text = "Frühstart / Disqualifikation"
        '
        'btn_zufügen2
        '
        Me.btn_zufügen2.Location = New System.Drawing.Point(167, 911)
        Me.btn_zufügen2.Name = "btn_zufügen2"
        Me.btn_zufügen2.Size = New System.Drawing.Size(129, 37)
        Me.btn_zufügen2.TabIndex = 11
        Me.btn_zufügen2.Text = "Runde +"
        Me.btn_zufügen2.UseVisualStyleBackColor = True
        '
        'btn_löschen2
        '
        Me.btn_löschen2.Location = New System.Drawing.Point(17, 911)
        Me.btn_löschen2.Name = "btn_löschen2"
        Me.btn_löschen2.Size = New System.Drawing.Size(127, 37)
        Me.btn_löschen2.TabIndex = 10
        Me.btn_löschen2.Text = "Runde -"
        Me.btn_löschen2.UseVisualStyleBackColor = True
        '
        'lbl_Tankinhalt2
        '
        Me.lbl_Tankinhalt2.AutoSize = True
        Me.lbl_Tankinhalt2.Location = New System.Drawing.Point(15, 295)
        Me.lbl_Tankinhalt2.Name = "lbl_Tankinhalt2"
        Me.lbl_Tankinhalt2.Size = New System.Drawing.Size(124, 29)
        Me.lbl_Tankinhalt2.TabIndex = 8
        Me.lbl_Tankinhalt2.Text = "Tankinhalt"
        '
        'lbl_Runden2
        '
        Me.lbl_Runden2.AutoSize = True
        Me.lbl_Runden2.Location = New System.Drawing.Point(15, 150)
        Me.lbl_Runden2.Name = "lbl_Runden2"
        Me.lbl_Runden2.Size = New System.Drawing.Size(97, 29)
        Me.lbl_Runden2.TabIndex = 7
        Me.lbl_Runden2.Text = "Runden"
        '
        'lbl_Platzierung2
        '
        Me.lbl_Platzierung2.AutoSize = True
        Me.lbl_Platzierung2.Font = New System.Drawing.Font("Microsoft Sans Serif", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Platzierung2.Location = New System.Drawing.Point(264, 45)
        Me.lbl_Platzierung2.Name = "lbl_Platzierung2"
        Me.lbl_Platzierung2.Size = New System.Drawing.Size(32, 33)
        Me.lbl_Platzierung2.TabIndex = 6
        Me.lbl_Platzierung2.Text = "#"
        '
        'lbl_Meter2
        '
        Me.lbl_Meter2.AutoSize = True
        Me.lbl_Meter2.Location = New System.Drawing.Point(15, 179)
        Me.lbl_Meter2.Name = "lbl_Meter2"
        Me.lbl_Meter2.Size = New System.Drawing.Size(160, 29)
        Me.lbl_Meter2.TabIndex = 5
        Me.lbl_Meter2.Text = "Meter gesamt"
        '
        'lbl_schnellsteRunde2
        '
        Me.lbl_schnellsteRunde2.AutoSize = True
        Me.lbl_schnellsteRunde2.Location = New System.Drawing.Point(15, 237)
        Me.lbl_schnellsteRunde2.Name = "lbl_schnellsteRunde2"
        Me.lbl_schnellsteRunde2.Size = New System.Drawing.Size(121, 29)
        Me.lbl_schnellsteRunde2.TabIndex = 4
        Me.lbl_schnellsteRunde2.Text = "schnellste"
        '
        'lbl_Gesamtzeit2
        '
        Me.lbl_Gesamtzeit2.AutoSize = True
        Me.lbl_Gesamtzeit2.Location = New System.Drawing.Point(15, 208)
        Me.lbl_Gesamtzeit2.Name = "lbl_Gesamtzeit2"
        Me.lbl_Gesamtzeit2.Size = New System.Drawing.Size(133, 29)
        Me.lbl_Gesamtzeit2.TabIndex = 3
        Me.lbl_Gesamtzeit2.Text = "Gesamtzeit"
        '
        'lbl_Fahrzeug2
        '
        Me.lbl_Fahrzeug2.AutoSize = True
        Me.lbl_Fahrzeug2.Location = New System.Drawing.Point(15, 266)
        Me.lbl_Fahrzeug2.Name = "lbl_Fahrzeug2"
        Me.lbl_Fahrzeug2.Size = New System.Drawing.Size(174, 29)
        Me.lbl_Fahrzeug2.TabIndex = 2
        Me.lbl_Fahrzeug2.Text = "Fahrzeugname"
        '
        'pic_Fahrzeugbild2
        '
        Me.pic_Fahrzeugbild2.Location = New System.Drawing.Point(130, 45)
        Me.pic_Fahrzeugbild2.Name = "pic_Fahrzeugbild2"
        Me.pic_Fahrzeugbild2.Size = New System.Drawing.Size(115, 80)
        Me.pic_Fahrzeugbild2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pic_Fahrzeugbild2.TabIndex = 1
        Me.pic_Fahrzeugbild2.TabStop = False
        '
        'pic_Fahrerbild2
        '
        Me.pic_Fahrerbild2.Location = New System.Drawing.Point(19, 45)
        Me.pic_Fahrerbild2.Name = "pic_Fahrerbild2"
        Me.pic_Fahrerbild2.Size = New System.Drawing.Size(96, 88)
        Me.pic_Fahrerbild2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pic_Fahrerbild2.TabIndex = 0
        Me.pic_Fahrerbild2.TabStop = False
        '
        'lsv_Runden2
        '
        Me.lsv_Runden2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lsv_Runden2.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.col_Runde2, Me.col_Zeit2, Me.col_Geschwindigkeit2})
        Me.lsv_Runden2.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lsv_Runden2.FullRowSelect = True
        Me.lsv_Runden2.GridLines = True
        Me.lsv_Runden2.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lsv_Runden2.HideSelection = False
        Me.lsv_Runden2.Location = New System.Drawing.Point(17, 364)
        Me.lsv_Runden2.MultiSelect = False
        Me.lsv_Runden2.Name = "lsv_Runden2"
        Me.lsv_Runden2.Size = New System.Drawing.Size(279, 534)
        Me.lsv_Runden2.TabIndex = 14
        Me.lsv_Runden2.UseCompatibleStateImageBehavior = False
        Me.lsv_Runden2.View = System.Windows.Forms.View.Details
        '
        'col_Runde2
        '
        Me.col_Runde2.Text = "#"
        Me.col_Runde2.Width = 80
        '
        'col_Zeit2
        '
        Me.col_Zeit2.Text = "Zeit"
        Me.col_Zeit2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.col_Zeit2.Width = 160
        '
        'col_Geschwindigkeit2
        '
        Me.col_Geschwindigkeit2.Text = "km/h"
        Me.col_Geschwindigkeit2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.col_Geschwindigkeit2.Width = 160
        '
        'grp_Ergebnisse3
        '
        Me.grp_Ergebnisse3.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.grp_Ergebnisse3.BackColor = System.Drawing.SystemColors.Control
        Me.grp_Ergebnisse3.Controls.Add(Me.lbl_Frühstart3)
        Me.grp_Ergebnisse3.Controls.Add(Me.btn_zufügen3)
        Me.grp_Ergebnisse3.Controls.Add(Me.btn_löschen3)
        Me.grp_Ergebnisse3.Controls.Add(Me.lbl_Tankinhalt3)
        Me.grp_Ergebnisse3.Controls.Add(Me.lbl_Runden3)
        Me.grp_Ergebnisse3.Controls.Add(Me.lbl_Platzierung3)
        Me.grp_Ergebnisse3.Controls.Add(Me.lbl_Meter3)
        Me.grp_Ergebnisse3.Controls.Add(Me.lbl_schnellsteRunde3)
        Me.grp_Ergebnisse3.Controls.Add(Me.lbl_Gesamtzeit3)
        Me.grp_Ergebnisse3.Controls.Add(Me.lbl_Fahrzeug3)
        Me.grp_Ergebnisse3.Controls.Add(Me.pic_Fahrzeugbild3)
        Me.grp_Ergebnisse3.Controls.Add(Me.pic_Fahrerbild3)
        Me.grp_Ergebnisse3.Controls.Add(Me.lsv_Runden3)
        Me.grp_Ergebnisse3.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grp_Ergebnisse3.Location = New System.Drawing.Point(737, 15)
        Me.grp_Ergebnisse3.Margin = New System.Windows.Forms.Padding(6)
        Me.grp_Ergebnisse3.Name = "grp_Ergebnisse3"
        Me.grp_Ergebnisse3.Padding = New System.Windows.Forms.Padding(6)
        Me.grp_Ergebnisse3.Size = New System.Drawing.Size(308, 968)
        Me.grp_Ergebnisse3.TabIndex = 4
        Me.grp_Ergebnisse3.TabStop = False
        Me.grp_Ergebnisse3.Text = "grp_Ergebnisse3"
        '
        'lbl_Frühstart3
        '
        Me.lbl_Frühstart3.AutoSize = True
        Me.lbl_Frühstart3.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Frühstart3.Location = New System.Drawing.Point(15, 328)
        Me.lbl_Frühstart3.Name = "lbl_Frühstart3"
        Me.lbl_Frühstart3.Size = New System.Drawing.Size(290, 25)
        Me.lbl_Frühstart3.TabIndex = 15
        Me.lbl_Frühstart3.Text = "Frühstart / Disqualifikation"
        '
        'btn_zufügen3
        '
        Me.btn_zufügen3.Location = New System.Drawing.Point(164, 911)
        Me.btn_zufügen3.Name = "btn_zufügen3"
        Me.btn_zufügen3.Size = New System.Drawing.Size(128, 37)
        Me.btn_zufügen3.TabIndex = 11
        Me.btn_zufügen3.Text = "Runde +"
        Me.btn_zufügen3.UseVisualStyleBackColor = True
        '
        'btn_löschen3
        '
        Me.btn_löschen3.Location = New System.Drawing.Point(13, 911)
        Me.btn_löschen3.Name = "btn_löschen3"
        Me.btn_löschen3.Size = New System.Drawing.Size(128, 37)
        Me.btn_löschen3.TabIndex = 10
        Me.btn_löschen3.Text = "Runde -"
        Me.btn_löschen3.UseVisualStyleBackColor = True
        '
        'lbl_Tankinhalt3
        '
        Me.lbl_Tankinhalt3.AutoSize = True
        Me.lbl_Tankinhalt3.Location = New System.Drawing.Point(14, 295)
        Me.lbl_Tankinhalt3.Name = "lbl_Tankinhalt3"
        Me.lbl_Tankinhalt3.Size = New System.Drawing.Size(124, 29)
        Me.lbl_Tankinhalt3.TabIndex = 8
        Me.lbl_Tankinhalt3.Text = "Tankinhalt"
        '
        'lbl_Runden3
        '
        Me.lbl_Runden3.AutoSize = True
        Me.lbl_Runden3.Location = New System.Drawing.Point(15, 150)
        Me.lbl_Runden3.Name = "lbl_Runden3"
        Me.lbl_Runden3.Size = New System.Drawing.Size(97, 29)
        Me.lbl_Runden3.TabIndex = 7
        Me.lbl_Runden3.Text = "Runden"
        '
        'lbl_Platzierung3
        '
        Me.lbl_Platzierung3.AutoSize = True
        Me.lbl_Platzierung3.Font = New System.Drawing.Font("Microsoft Sans Serif", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Platzierung3.Location = New System.Drawing.Point(264, 45)
        Me.lbl_Platzierung3.Name = "lbl_Platzierung3"
        Me.lbl_Platzierung3.Size = New System.Drawing.Size(32, 33)
        Me.lbl_Platzierung3.TabIndex = 6
        Me.lbl_Platzierung3.Text = "#"
        '
        'lbl_Meter3
        '
        Me.lbl_Meter3.AutoSize = True
        Me.lbl_Meter3.Location = New System.Drawing.Point(15, 179)
        Me.lbl_Meter3.Name = "lbl_Meter3"
        Me.lbl_Meter3.Size = New System.Drawing.Size(160, 29)
        Me.lbl_Meter3.TabIndex = 5
        Me.lbl_Meter3.Text = "Meter gesamt"
        '
        'lbl_schnellsteRunde3
        '
        Me.lbl_schnellsteRunde3.AutoSize = True
        Me.lbl_schnellsteRunde3.Location = New System.Drawing.Point(15, 237)
        Me.lbl_schnellsteRunde3.Name = "lbl_schnellsteRunde3"
        Me.lbl_schnellsteRunde3.Size = New System.Drawing.Size(121, 29)
        Me.lbl_schnellsteRunde3.TabIndex = 4
        Me.lbl_schnellsteRunde3.Text = "schnellste"
        '
        'lbl_Gesamtzeit3
        '
        Me.lbl_Gesamtzeit3.AutoSize = True
        Me.lbl_Gesamtzeit3.Location = New System.Drawing.Point(15, 208)
        Me.lbl_Gesamtzeit3.Name = "lbl_Gesamtzeit3"
        Me.lbl_Gesamtzeit3.Size = New System.Drawing.Size(133, 29)
        Me.lbl_Gesamtzeit3.TabIndex = 3
        Me.lbl_Gesamtzeit3.Text = "Gesamtzeit"
        '
        'lbl_Fahrzeug3
        '
        Me.lbl_Fahrzeug3.AutoSize = True
        Me.lbl_Fahrzeug3.Location = New System.Drawing.Point(14, 266)
        Me.lbl_Fahrzeug3.Name = "lbl_Fahrzeug3"
        Me.lbl_Fahrzeug3.Size = New System.Drawing.Size(174, 29)
        Me.lbl_Fahrzeug3.TabIndex = 2
        Me.lbl_Fahrzeug3.Text = "Fahrzeugname"
        '
        'pic_Fahrzeugbild3
        '
        Me.pic_Fahrzeugbild3.Location = New System.Drawing.Point(130, 45)
        Me.pic_Fahrzeugbild3.Name = "pic_Fahrzeugbild3"
        Me.pic_Fahrzeugbild3.Size = New System.Drawing.Size(115, 80)
        Me.pic_Fahrzeugbild3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pic_Fahrzeugbild3.TabIndex = 1
        Me.pic_Fahrzeugbild3.TabStop = False
        '
        'pic_Fahrerbild3
        '
        Me.pic_Fahrerbild3.Location = New System.Drawing.Point(19, 45)
        Me.pic_Fahrerbild3.Name = "pic_Fahrerbild3"
        Me.pic_Fahrerbild3.Size = New System.Drawing.Size(96, 88)
        Me.pic_Fahrerbild3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pic_Fahrerbild3.TabIndex = 0
        Me.pic_Fahrerbild3.TabStop = False
        '
        'lsv_Runden3
        '
        Me.lsv_Runden3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lsv_Runden3.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.col_Runde3, Me.col_Zeit3, Me.col_Geschwindigkeit3})
        Me.lsv_Runden3.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lsv_Runden3.FullRowSelect = True
        Me.lsv_Runden3.GridLines = True
        Me.lsv_Runden3.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lsv_Runden3.HideSelection = False
        Me.lsv_Runden3.Location = New System.Drawing.Point(9, 364)
        Me.lsv_Runden3.MultiSelect = False
        Me.lsv_Runden3.Name = "lsv_Runden3"
        Me.lsv_Runden3.Size = New System.Drawing.Size(279, 534)
        Me.lsv_Runden3.TabIndex = 14
        Me.lsv_Runden3.UseCompatibleStateImageBehavior = False
        Me.lsv_Runden3.View = System.Windows.Forms.View.Details
        '
        'col_Runde3
        '
        Me.col_Runde3.Text = "#"
        Me.col_Runde3.Width = 80
        '
        'col_Zeit3
        '
        Me.col_Zeit3.Text = "Zeit"
        Me.col_Zeit3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.col_Zeit3.Width = 160
        '
        'col_Geschwindigkeit3
        '
        Me.col_Geschwindigkeit3.Text = "km/h"
        Me.col_Geschwindigkeit3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.col_Geschwindigkeit3.Width = 160
        '
        'grp_Ergebnisse4
        '
        Me.grp_Ergebnisse4.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.grp_Ergebnisse4.BackColor = System.Drawing.SystemColors.Control
        Me.grp_Ergebnisse4.Controls.Add(Me.lbl_Frühstart4)
        Me.grp_Ergebnisse4.Controls.Add(Me.btn_zufügen4)
        Me.grp_Ergebnisse4.Controls.Add(Me.btn_löschen4)
        Me.grp_Ergebnisse4.Controls.Add(Me.lbl_Tankinhalt4)
        Me.grp_Ergebnisse4.Controls.Add(Me.lbl_Runden4)
        Me.grp_Ergebnisse4.Controls.Add(Me.lbl_Platzierung4)
        Me.grp_Ergebnisse4.Controls.Add(Me.lbl_Meter4)
        Me.grp_Ergebnisse4.Controls.Add(Me.lbl_schnellsteRunde4)
        Me.grp_Ergebnisse4.Controls.Add(Me.lbl_Gesamtzeit4)
        Me.grp_Ergebnisse4.Controls.Add(Me.lbl_Fahrzeug4)
        Me.grp_Ergebnisse4.Controls.Add(Me.pic_Fahrzeugbild4)
        Me.grp_Ergebnisse4.Controls.Add(Me.pic_Fahrerbild4)
        Me.grp_Ergebnisse4.Controls.Add(Me.lsv_Runden4)
        Me.grp_Ergebnisse4.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grp_Ergebnisse4.Location = New System.Drawing.Point(917, 15)
        Me.grp_Ergebnisse4.Margin = New System.Windows.Forms.Padding(6)
        Me.grp_Ergebnisse4.Name = "grp_Ergebnisse4"
        Me.grp_Ergebnisse4.Padding = New System.Windows.Forms.Padding(6)
        Me.grp_Ergebnisse4.Size = New System.Drawing.Size(308, 968)
        Me.grp_Ergebnisse4.TabIndex = 5
        Me.grp_Ergebnisse4.TabStop = False
        Me.grp_Ergebnisse4.Text = "grp_Ergebnisse4"
        '
        'lbl_Frühstart4
        '
        Me.lbl_Frühstart4.AutoSize = True
        Me.lbl_Frühstart4.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Frühstart4.Location = New System.Drawing.Point(15, 328)
        Me.lbl_Frühstart4.Name = "lbl_Frühstart4"
        Me.lbl_Frühstart4.Size = New System.Drawing.Size(290, 25)
        Me.lbl_Frühstart4.TabIndex = 15
        Me.lbl_Frühstart4.Text = "Frühstart / Disqualifikation"
        '
        'btn_zufügen4
        '
        Me.btn_zufügen4.Location = New System.Drawing.Point(161, 911)
        Me.btn_zufügen4.Name = "btn_zufügen4"
        Me.btn_zufügen4.Size = New System.Drawing.Size(135, 37)
        Me.btn_zufügen4.TabIndex = 11
        Me.btn_zufügen4.Text = "Runde +"
        Me.btn_zufügen4.UseVisualStyleBackColor = True
        '
        'btn_löschen4
        '
        Me.btn_löschen4.Location = New System.Drawing.Point(15, 911)
        Me.btn_löschen4.Name = "btn_löschen4"
        Me.btn_löschen4.Size = New System.Drawing.Size(123, 37)
        Me.btn_löschen4.TabIndex = 10
        Me.btn_löschen4.Text = "Runde -"
        Me.btn_löschen4.UseVisualStyleBackColor = True
        '
        'lbl_Tankinhalt4
        '
        Me.lbl_Tankinhalt4.AutoSize = True
        Me.lbl_Tankinhalt4.Location = New System.Drawing.Point(14, 295)
        Me.lbl_Tankinhalt4.Name = "lbl_Tankinhalt4"
        Me.lbl_Tankinhalt4.Size = New System.Drawing.Size(124, 29)
        Me.lbl_Tankinhalt4.TabIndex = 8
        Me.lbl_Tankinhalt4.Text = "Tankinhalt"
        '
        'lbl_Runden4
        '
        Me.lbl_Runden4.AutoSize = True
        Me.lbl_Runden4.Location = New System.Drawing.Point(15, 150)
        Me.lbl_Runden4.Name = "lbl_Runden4"
        Me.lbl_Runden4.Size = New System.Drawing.Size(97, 29)
        Me.lbl_Runden4.TabIndex = 7
        Me.lbl_Runden4.Text = "Runden"
        '
        'lbl_Platzierung4
        '
        Me.lbl_Platzierung4.AutoSize = True
        Me.lbl_Platzierung4.Font = New System.Drawing.Font("Microsoft Sans Serif", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Platzierung4.Location = New System.Drawing.Point(264, 45)
        Me.lbl_Platzierung4.Name = "lbl_Platzierung4"
        Me.lbl_Platzierung4.Size = New System.Drawing.Size(32, 33)
        Me.lbl_Platzierung4.TabIndex = 6
        Me.lbl_Platzierung4.Text = "#"
        '
        'lbl_Meter4
        '
        Me.lbl_Meter4.AutoSize = True
        Me.lbl_Meter4.Location = New System.Drawing.Point(15, 179)
        Me.lbl_Meter4.Name = "lbl_Meter4"
        Me.lbl_Meter4.Size = New System.Drawing.Size(160, 29)
        Me.lbl_Meter4.TabIndex = 5
        Me.lbl_Meter4.Text = "Meter gesamt"
        '
        'lbl_schnellsteRunde4
        '
        Me.lbl_schnellsteRunde4.AutoSize = True
        Me.lbl_schnellsteRunde4.Location = New System.Drawing.Point(14, 237)
        Me.lbl_schnellsteRunde4.Name = "lbl_schnellsteRunde4"
        Me.lbl_schnellsteRunde4.Size = New System.Drawing.Size(121, 29)
        Me.lbl_schnellsteRunde4.TabIndex = 4
        Me.lbl_schnellsteRunde4.Text = "schnellste"
        '
        'lbl_Gesamtzeit4
        '
        Me.lbl_Gesamtzeit4.AutoSize = True
        Me.lbl_Gesamtzeit4.Location = New System.Drawing.Point(14, 208)
        Me.lbl_Gesamtzeit4.Name = "lbl_Gesamtzeit4"
        Me.lbl_Gesamtzeit4.Size = New System.Drawing.Size(133, 29)
        Me.lbl_Gesamtzeit4.TabIndex = 3
        Me.lbl_Gesamtzeit4.Text = "Gesamtzeit"
        '
        'lbl_Fahrzeug4
        '
        Me.lbl_Fahrzeug4.AutoSize = True
        Me.lbl_Fahrzeug4.Location = New System.Drawing.Point(14, 266)
        Me.lbl_Fahrzeug4.Name = "lbl_Fahrzeug4"
        Me.lbl_Fahrzeug4.Size = New System.Drawing.Size(174, 29)
        Me.lbl_Fahrzeug4.TabIndex = 2
        Me.lbl_Fahrzeug4.Text = "Fahrzeugname"
        '
        'pic_Fahrzeugbild4
        '
        Me.pic_Fahrzeugbild4.Location = New System.Drawing.Point(130, 45)
        Me.pic_Fahrzeugbild4.Name = "pic_Fahrzeugbild4"
        Me.pic_Fahrzeugbild4.Size = New System.Drawing.Size(115, 80)
        Me.pic_Fahrzeugbild4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pic_Fahrzeugbild4.TabIndex = 1
        Me.pic_Fahrzeugbild4.TabStop = False
        '
        'pic_Fahrerbild4
        '
        Me.pic_Fahrerbild4.Location = New System.Drawing.Point(19, 45)
        Me.pic_Fahrerbild4.Name = "pic_Fahrerbild4"
        Me.pic_Fahrerbild4.Size = New System.Drawing.Size(96, 88)
        Me.pic_Fahrerbild4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pic_Fahrerbild4.TabIndex = 0
        Me.pic_Fahrerbild4.TabStop = False
        '
        'lsv_Runden4
        '
        Me.lsv_Runden4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lsv_Runden4.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.col_Runde4, Me.col_Zeit4, Me.col_Geschwindigkeit4})
        Me.lsv_Runden4.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lsv_Runden4.FullRowSelect = True
        Me.lsv_Runden4.GridLines = True
        Me.lsv_Runden4.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lsv_Runden4.HideSelection = False
        Me.lsv_Runden4.Location = New System.Drawing.Point(15, 364)
        Me.lsv_Runden4.MultiSelect = False
        Me.lsv_Runden4.Name = "lsv_Runden4"
        Me.lsv_Runden4.Size = New System.Drawing.Size(279, 534)
        Me.lsv_Runden4.TabIndex = 14
        Me.lsv_Runden4.UseCompatibleStateImageBehavior = False
        Me.lsv_Runden4.View = System.Windows.Forms.View.Details
        '
        'col_Runde4
        '
        Me.col_Runde4.Text = "#"
        Me.col_Runde4.Width = 80
        '
        'col_Zeit4
        '
        Me.col_Zeit4.Text = "Zeit"
        Me.col_Zeit4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.col_Zeit4.Width = 160
        '
        'col_Geschwindigkeit4
        '
        Me.col_Geschwindigkeit4.Text = "km/h"
        Me.col_Geschwindigkeit4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.col_Geschwindigkeit4.Width = 160
        '
        'grp_Ergebnisse5
        '
        Me.grp_Ergebnisse5.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.grp_Ergebnisse5.BackColor = System.Drawing.SystemColors.Control
        Me.grp_Ergebnisse5.Controls.Add(Me.lbl_Frühstart5)
        Me.grp_Ergebnisse5.Controls.Add(Me.btn_zufügen5)
        Me.grp_Ergebnisse5.Controls.Add(Me.btn_löschen5)
        Me.grp_Ergebnisse5.Controls.Add(Me.lbl_Tankinhalt5)
        Me.grp_Ergebnisse5.Controls.Add(Me.lbl_Runden5)
        Me.grp_Ergebnisse5.Controls.Add(Me.lbl_Platzierung5)
        Me.grp_Ergebnisse5.Controls.Add(Me.lbl_Meter5)
        Me.grp_Ergebnisse5.Controls.Add(Me.lbl_schnellsteRunde5)
        Me.grp_Ergebnisse5.Controls.Add(Me.lbl_Gesamtzeit5)
        Me.grp_Ergebnisse5.Controls.Add(Me.lbl_Fahrzeug5)
        Me.grp_Ergebnisse5.Controls.Add(Me.pic_Fahrzeugbild5)
        Me.grp_Ergebnisse5.Controls.Add(Me.pic_Fahrerbild5)
        Me.grp_Ergebnisse5.Controls.Add(Me.lsv_Runden5)
        Me.grp_Ergebnisse5.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grp_Ergebnisse5.Location = New System.Drawing.Point(1185, 15)
        Me.grp_Ergebnisse5.Margin = New System.Windows.Forms.Padding(6)
        Me.grp_Ergebnisse5.Name = "grp_Ergebnisse5"
        Me.grp_Ergebnisse5.Padding = New System.Windows.Forms.Padding(6)
        Me.grp_Ergebnisse5.Size = New System.Drawing.Size(308, 968)
        Me.grp_Ergebnisse5.TabIndex = 6
        Me.grp_Ergebnisse5.TabStop = False
        Me.grp_Ergebnisse5.Text = "grp_Ergebnisse5"
        '
        'lbl_Frühstart5
        '
        Me.lbl_Frühstart5.AutoSize = True
        Me.lbl_Frühstart5.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Frühstart5.Location = New System.Drawing.Point(15, 328)
        Me.lbl_Frühstart5.Name = "lbl_Frühstart5"
        Me.lbl_Frühstart5.Size = New System.Drawing.Size(290, 25)
        Me.lbl_Frühstart5.TabIndex = 15
        Me.lbl_Frühstart5.Text = "Frühstart / Disqualifikation"
        '
        'btn_zufügen5
        '
        Me.btn_zufügen5.Location = New System.Drawing.Point(162, 911)
        Me.btn_zufügen5.Name = "btn_zufügen5"
        Me.btn_zufügen5.Size = New System.Drawing.Size(134, 37)
        Me.btn_zufügen5.TabIndex = 11
        Me.btn_zufügen5.Text = "Runde +"
        Me.btn_zufügen5.UseVisualStyleBackColor = True
        '
        'btn_löschen5
        '
        Me.btn_löschen5.Location = New System.Drawing.Point(17, 911)
        Me.btn_löschen5.Name = "btn_löschen5"
        Me.btn_löschen5.Size = New System.Drawing.Size(122, 37)
        Me.btn_löschen5.TabIndex = 10
        Me.btn_löschen5.Text = "Runde -"
        Me.btn_löschen5.UseVisualStyleBackColor = True
        '
        'lbl_Tankinhalt5
        '
        Me.lbl_Tankinhalt5.AutoSize = True
        Me.lbl_Tankinhalt5.Location = New System.Drawing.Point(15, 295)
        Me.lbl_Tankinhalt5.Name = "lbl_Tankinhalt5"
        Me.lbl_Tankinhalt5.Size = New System.Drawing.Size(124, 29)
        Me.lbl_Tankinhalt5.TabIndex = 8
        Me.lbl_Tankinhalt5.Text = "Tankinhalt"
        '
        'lbl_Runden5
        '
        Me.lbl_Runden5.AutoSize = True
        Me.lbl_Runden5.Location = New System.Drawing.Point(15, 150)
        Me.lbl_Runden5.Name = "lbl_Runden5"
        Me.lbl_Runden5.Size = New System.Drawing.Size(97, 29)
        Me.lbl_Runden5.TabIndex = 7
        Me.lbl_Runden5.Text = "Runden"
        '
        'lbl_Platzierung5
        '
        Me.lbl_Platzierung5.AutoSize = True
        Me.lbl_Platzierung5.Font = New System.Drawing.Font("Microsoft Sans Serif", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Platzierung5.Location = New System.Drawing.Point(264, 45)
        Me.lbl_Platzierung5.Name = "lbl_Platzierung5"
        Me.lbl_Platzierung5.Size = New System.Drawing.Size(32, 33)
        Me.lbl_Platzierung5.TabIndex = 6
        Me.lbl_Platzierung5.Text = "#"
        '
        'lbl_Meter5
        '
        Me.lbl_Meter5.AutoSize = True
        Me.lbl_Meter5.Location = New System.Drawing.Point(15, 179)
        Me.lbl_Meter5.Name = "lbl_Meter5"
        Me.lbl_Meter5.Size = New System.Drawing.Size(160, 29)
        Me.lbl_Meter5.TabIndex = 5
        Me.lbl_Meter5.Text = "Meter gesamt"
        '
        'lbl_schnellsteRunde5
        '
        Me.lbl_schnellsteRunde5.AutoSize = True
        Me.lbl_schnellsteRunde5.Location = New System.Drawing.Point(15, 237)
        Me.lbl_schnellsteRunde5.Name = "lbl_schnellsteRunde5"
        Me.lbl_schnellsteRunde5.Size = New System.Drawing.Size(121, 29)
        Me.lbl_schnellsteRunde5.TabIndex = 4
        Me.lbl_schnellsteRunde5.Text = "schnellste"
        '
        'lbl_Gesamtzeit5
        '
        Me.lbl_Gesamtzeit5.AutoSize = True
        Me.lbl_Gesamtzeit5.Location = New System.Drawing.Point(14, 208)
        Me.lbl_Gesamtzeit5.Name = "lbl_Gesamtzeit5"
        Me.lbl_Gesamtzeit5.Size = New System.Drawing.Size(133, 29)
        Me.lbl_Gesamtzeit5.TabIndex = 3
        Me.lbl_Gesamtzeit5.Text = "Gesamtzeit"
        '
        'lbl_Fahrzeug5
        '
        Me.lbl_Fahrzeug5.AutoSize = True
        Me.lbl_Fahrzeug5.Location = New System.Drawing.Point(15, 266)
        Me.lbl_Fahrzeug5.Name = "lbl_Fahrzeug5"
        Me.lbl_Fahrzeug5.Size = New System.Drawing.Size(174, 29)
        Me.lbl_Fahrzeug5.TabIndex = 2
        Me.lbl_Fahrzeug5.Text = "Fahrzeugname"
        '
        'pic_Fahrzeugbild5
        '
        Me.pic_Fahrzeugbild5.Location = New System.Drawing.Point(130, 45)
        Me.pic_Fahrzeugbild5.Name = "pic_Fahrzeugbild5"
        Me.pic_Fahrzeugbild5.Size = New System.Drawing.Size(115, 80)
        Me.pic_Fahrzeugbild5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pic_Fahrzeugbild5.TabIndex = 1
        Me.pic_Fahrzeugbild5.TabStop = False
        '
        'pic_Fahrerbild5
        '
        Me.pic_Fahrerbild5.Location = New System.Drawing.Point(19, 45)
        Me.pic_Fahrerbild5.Name = "pic_Fahrerbild5"
        Me.pic_Fahrerbild5.Size = New System.Drawing.Size(96, 88)
        Me.pic_Fahrerbild5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pic_Fahrerbild5.TabIndex = 0
        Me.pic_Fahrerbild5.TabStop = False
        '
        'lsv_Runden5
        '
        Me.lsv_Runden5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lsv_Runden5.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.col_Runde5, Me.col_Zeit5, Me.col_Geschwindigkeit5})
        Me.lsv_Runden5.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lsv_Runden5.FullRowSelect = True
        Me.lsv_Runden5.GridLines = True
        Me.lsv_Runden5.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lsv_Runden5.HideSelection = False
        Me.lsv_Runden5.Location = New System.Drawing.Point(17, 364)
        Me.lsv_Runden5.MultiSelect = False
        Me.lsv_Runden5.Name = "lsv_Runden5"
        Me.lsv_Runden5.Size = New System.Drawing.Size(279, 534)
        Me.lsv_Runden5.TabIndex = 14
        Me.lsv_Runden5.UseCompatibleStateImageBehavior = False
        Me.lsv_Runden5.View = System.Windows.Forms.View.Details
        '
        'col_Runde5
        '
        Me.col_Runde5.Text = "#"
        Me.col_Runde5.Width = 80
        '
        'col_Zeit5
        '
        Me.col_Zeit5.Text = "Zeit"
        Me.col_Zeit5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.col_Zeit5.Width = 160
        '
        'col_Geschwindigkeit5
        '
        Me.col_Geschwindigkeit5.Text = "km/h"
        Me.col_Geschwindigkeit5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.col_Geschwindigkeit5.Width = 160
        '
        'grp_Ergebnisse6
        '
        Me.grp_Ergebnisse6.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.grp_Ergebnisse6.BackColor = System.Drawing.SystemColors.Control
        Me.grp_Ergebnisse6.Controls.Add(Me.lbl_Frühstart6)
        Me.grp_Ergebnisse6.Controls.Add(Me.btn_zufügen6)
        Me.grp_Ergebnisse6.Controls.Add(Me.btn_löschen6)
        Me.grp_Ergebnisse6.Controls.Add(Me.lbl_Tankinhalt6)
        Me.grp_Ergebnisse6.Controls.Add(Me.lbl_Runden6)
        Me.grp_Ergebnisse6.Controls.Add(Me.lbl_Platzierung6)
        Me.grp_Ergebnisse6.Controls.Add(Me.lbl_Meter6)
        Me.grp_Ergebnisse6.Controls.Add(Me.lbl_schnellsteRunde6)
        Me.grp_Ergebnisse6.Controls.Add(Me.lbl_Gesamtzeit6)
        Me.grp_Ergebnisse6.Controls.Add(Me.lbl_Fahrzeug6)
        Me.grp_Ergebnisse6.Controls.Add(Me.pic_Fahrzeugbild6)
        Me.grp_Ergebnisse6.Controls.Add(Me.pic_Fahrerbild6)
        Me.grp_Ergebnisse6.Controls.Add(Me.lsv_Runden6)
        Me.grp_Ergebnisse6.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grp_Ergebnisse6.Location = New System.Drawing.Point(1411, 15)
        Me.grp_Ergebnisse6.Margin = New System.Windows.Forms.Padding(6)
        Me.grp_Ergebnisse6.Name = "grp_Ergebnisse6"
        Me.grp_Ergebnisse6.Padding = New System.Windows.Forms.Padding(6)
        Me.grp_Ergebnisse6.Size = New System.Drawing.Size(308, 968)
        Me.grp_Ergebnisse6.TabIndex = 7
        Me.grp_Ergebnisse6.TabStop = False
        Me.grp_Ergebnisse6.Text = "grp_Ergebnisse6"
        '
        'lbl_Frühstart6
        '
        Me.lbl_Frühstart6.AutoSize = True
        Me.lbl_Frühstart6.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Frühstart6.Location = New System.Drawing.Point(15, 328)
        Me.lbl_Frühstart6.Name = "lbl_Frühstart6"
        Me.lbl_Frühstart6.Size = New System.Drawing.Size(290, 25)
        Me.lbl_Frühstart6.TabIndex = 15
        Me.lbl_Frühstart6.Text = "Frühstart / Disqualifikation"
        '
        'btn_zufügen6
        '
        Me.btn_zufügen6.Location = New System.Drawing.Point(162, 911)
        Me.btn_zufügen6.Name = "btn_zufügen6"
        Me.btn_zufügen6.Size = New System.Drawing.Size(134, 37)
        Me.btn_zufügen6.TabIndex = 11
        Me.btn_zufügen6.Text = "Runde +"
        Me.btn_zufügen6.UseVisualStyleBackColor = True
        '
        'btn_löschen6
        '
        Me.btn_löschen6.Location = New System.Drawing.Point(17, 911)
        Me.btn_löschen6.Name = "btn_löschen6"
        Me.btn_löschen6.Size = New System.Drawing.Size(122, 37)
        Me.btn_löschen6.TabIndex = 10
        Me.btn_löschen6.Text = "Runde -"
        Me.btn_löschen6.UseVisualStyleBackColor = True
        '
        'lbl_Tankinhalt6
        '
        Me.lbl_Tankinhalt6.AutoSize = True
        Me.lbl_Tankinhalt6.Location = New System.Drawing.Point(15, 295)
        Me.lbl_Tankinhalt6.Name = "lbl_Tankinhalt6"
        Me.lbl_Tankinhalt6.Size = New System.Drawing.Size(124, 29)
        Me.lbl_Tankinhalt6.TabIndex = 8
        Me.lbl_Tankinhalt6.Text = "Tankinhalt"
        '
        'lbl_Runden6
        '
        Me.lbl_Runden6.AutoSize = True
        Me.lbl_Runden6.Location = New System.Drawing.Point(15, 150)
        Me.lbl_Runden6.Name = "lbl_Runden6"
        Me.lbl_Runden6.Size = New System.Drawing.Size(97, 29)
        Me.lbl_Runden6.TabIndex = 7
        Me.lbl_Runden6.Text = "Runden"
        '
        'lbl_Platzierung6
        '
        Me.lbl_Platzierung6.AutoSize = True
        Me.lbl_Platzierung6.Font = New System.Drawing.Font("Microsoft Sans Serif", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Platzierung6.Location = New System.Drawing.Point(264, 45)
        Me.lbl_Platzierung6.Name = "lbl_Platzierung6"
        Me.lbl_Platzierung6.Size = New System.Drawing.Size(32, 33)
        Me.lbl_Platzierung6.TabIndex = 6
        Me.lbl_Platzierung6.Text = "#"
        '
        'lbl_Meter6
        '
        Me.lbl_Meter6.AutoSize = True
        Me.lbl_Meter6.Location = New System.Drawing.Point(15, 179)
        Me.lbl_Meter6.Name = "lbl_Meter6"
        Me.lbl_Meter6.Size = New System.Drawing.Size(160, 29)
        Me.lbl_Meter6.TabIndex = 5
        Me.lbl_Meter6.Text = "Meter gesamt"
        '
        'lbl_schnellsteRunde6
        '
        Me.lbl_schnellsteRunde6.AutoSize = True
        Me.lbl_schnellsteRunde6.Location = New System.Drawing.Point(15, 237)
        Me.lbl_schnellsteRunde6.Name = "lbl_schnellsteRunde6"
        Me.lbl_schnellsteRunde6.Size = New System.Drawing.Size(121, 29)
        Me.lbl_schnellsteRunde6.TabIndex = 4
        Me.lbl_schnellsteRunde6.Text = "schnellste"
        '
        'lbl_Gesamtzeit6
        '
        Me.lbl_Gesamtzeit6.AutoSize = True
        Me.lbl_Gesamtzeit6.Location = New System.Drawing.Point(15, 208)
        Me.lbl_Gesamtzeit6.Name = "lbl_Gesamtzeit6"
        Me.lbl_Gesamtzeit6.Size = New System.Drawing.Size(133, 29)
        Me.lbl_Gesamtzeit6.TabIndex = 3
        Me.lbl_Gesamtzeit6.Text = "Gesamtzeit"
        '
        'lbl_Fahrzeug6
        '
        Me.lbl_Fahrzeug6.AutoSize = True
        Me.lbl_Fahrzeug6.Location = New System.Drawing.Point(15, 266)
        Me.lbl_Fahrzeug6.Name = "lbl_Fahrzeug6"
        Me.lbl_Fahrzeug6.Size = New System.Drawing.Size(174, 29)
        Me.lbl_Fahrzeug6.TabIndex = 2
        Me.lbl_Fahrzeug6.Text = "Fahrzeugname"
        '
        'pic_Fahrzeugbild6
        '
        Me.pic_Fahrzeugbild6.Location = New System.Drawing.Point(130, 45)
        Me.pic_Fahrzeugbild6.Name = "pic_Fahrzeugbild6"
        Me.pic_Fahrzeugbild6.Size = New System.Drawing.Size(115, 80)
        Me.pic_Fahrzeugbild6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pic_Fahrzeugbild6.TabIndex = 1
        Me.pic_Fahrzeugbild6.TabStop = False
        '
        'pic_Fahrerbild6
        '
        Me.pic_Fahrerbild6.Location = New System.Drawing.Point(19, 45)
        Me.pic_Fahrerbild6.Name = "pic_Fahrerbild6"
        Me.pic_Fahrerbild6.Size = New System.Drawing.Size(96, 88)
        Me.pic_Fahrerbild6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pic_Fahrerbild6.TabIndex = 0
        Me.pic_Fahrerbild6.TabStop = False
        '
        'lsv_Runden6
        '
        Me.lsv_Runden6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lsv_Runden6.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.col_Runde6, Me.col_Zeit6, Me.col_Geschwindigkeit6})
        Me.lsv_Runden6.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lsv_Runden6.FullRowSelect = True
        Me.lsv_Runden6.GridLines = True
        Me.lsv_Runden6.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lsv_Runden6.HideSelection = False
        Me.lsv_Runden6.Location = New System.Drawing.Point(17, 364)
        Me.lsv_Runden6.MultiSelect = False
        Me.lsv_Runden6.Name = "lsv_Runden6"
        Me.lsv_Runden6.Size = New System.Drawing.Size(279, 534)
        Me.lsv_Runden6.TabIndex = 14
        Me.lsv_Runden6.UseCompatibleStateImageBehavior = False
        Me.lsv_Runden6.View = System.Windows.Forms.View.Details
        '
        'col_Runde6
        '
        Me.col_Runde6.Text = "#"
        Me.col_Runde6.Width = 80
        '
        'col_Zeit6
        '
        Me.col_Zeit6.Text = "Zeit"
        Me.col_Zeit6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.col_Zeit6.Width = 160
        '
        'col_Geschwindigkeit6
        '
        Me.col_Geschwindigkeit6.Text = "km/h"
        Me.col_Geschwindigkeit6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.col_Geschwindigkeit6.Width = 160
        '
        'btn_zwischenzeiten
        '
        Me.btn_zwischenzeiten.Location = New System.Drawing.Point(1363, 996)
        Me.btn_zwischenzeiten.Margin = New System.Windows.Forms.Padding(6)
        Me.btn_zwischenzeiten.Name = "btn_zwischenzeiten"
        Me.btn_zwischenzeiten.Size = New System.Drawing.Size(164, 50)
        Me.btn_zwischenzeiten.TabIndex = 8
        Me.btn_zwischenzeiten.Text = "Sektorzeiten"
        Me.btn_zwischenzeiten.UseVisualStyleBackColor = True
        '
        'form_Auswertung_Detailansicht
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(11.0!, 24.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ControlDark
        Me.ClientSize = New System.Drawing.Size(1890, 1047)
        Me.Controls.Add(Me.grp_Ergebnisse6)
        Me.Controls.Add(Me.grp_Ergebnisse5)
        Me.Controls.Add(Me.grp_Ergebnisse4)
        Me.Controls.Add(Me.grp_Ergebnisse3)
        Me.Controls.Add(Me.grp_Ergebnisse2)
        Me.Controls.Add(Me.btn_schliessen)
        Me.Controls.Add(Me.btn_zwischenzeiten)
        Me.Controls.Add(Me.grp_Ergebnisse1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(6)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "form_Auswertung_Detailansicht"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Auswertung - Detailansicht"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.grp_Ergebnisse1.ResumeLayout(False)
        Me.grp_Ergebnisse1.PerformLayout()
        CType(Me.pic_Fahrzeugbild1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic_Fahrerbild1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grp_Ergebnisse2.ResumeLayout(False)
        Me.grp_Ergebnisse2.PerformLayout()
        CType(Me.pic_Fahrzeugbild2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic_Fahrerbild2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grp_Ergebnisse3.ResumeLayout(False)
        Me.grp_Ergebnisse3.PerformLayout()
        CType(Me.pic_Fahrzeugbild3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic_Fahrerbild3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grp_Ergebnisse4.ResumeLayout(False)
        Me.grp_Ergebnisse4.PerformLayout()
        CType(Me.pic_Fahrzeugbild4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic_Fahrerbild4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grp_Ergebnisse5.ResumeLayout(False)
        Me.grp_Ergebnisse5.PerformLayout()
        CType(Me.pic_Fahrzeugbild5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic_Fahrerbild5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grp_Ergebnisse6.ResumeLayout(False)
        Me.grp_Ergebnisse6.PerformLayout()
        CType(Me.pic_Fahrzeugbild6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic_Fahrerbild6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
