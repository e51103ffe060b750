Partial Class form_Rennbildschirm
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(form_Rennbildschirm))
        Me.btn_Lauf_abbrechen = New System.Windows.Forms.Button()
        Me.pan_Spur1 = New System.Windows.Forms.Panel()
        Me.lbl_zähler1 = New System.Windows.Forms.Label()
        Me.lbl_Fahrername1 = New System.Windows.Forms.Label()
        Me.pan_spurbilder1 = New System.Windows.Forms.Panel()
        Me.pic_Fahrer1 = New System.Windows.Forms.PictureBox()
        Me.lbl_besteRunde1 = New System.Windows.Forms.Label()
        Me.pic_Fahrzeug1 = New System.Windows.Forms.PictureBox()
        Me.pan_spuranzeige1 = New System.Windows.Forms.Panel()
        Me.lbl_letzteRunde1 = New System.Windows.Forms.Label()
        Me.lbl_tank1 = New System.Windows.Forms.Label()
        Me.lbl_pos1 = New System.Windows.Forms.Label()
        Me.pan_Uhr = New System.Windows.Forms.Panel()
        Me.lbl_Rennart = New System.Windows.Forms.Label()
        Me.lbl_uhr = New System.Windows.Forms.Label()
        Me.lbl_uhr2 = New System.Windows.Forms.Label()
        Me.Hauptrenntimer = New System.Windows.Forms.Timer(Me.components)
        Me.btn_Lauf_starten = New System.Windows.Forms.Button()
        Me.pan_Spur2 = New System.Windows.Forms.Panel()
        Me.lbl_zähler2 = New System.Windows.Forms.Label()
        Me.lbl_Fahrername2 = New System.Windows.Forms.Label()
        Me.pic_Fahrzeug2 = New System.Windows.Forms.PictureBox()
        Me.pan_spurbilder2 = New System.Windows.Forms.Panel()
        Me.pic_Fahrer2 = New System.Windows.Forms.PictureBox()
        Me.lbl_pos2 = New System.Windows.Forms.Label()
        Me.pan_spuranzeige2 = New System.Windows.Forms.Panel()
        Me.lbl_letzteRunde2 = New System.Windows.Forms.Label()
        Me.lbl_tank2 = New System.Windows.Forms.Label()
        Me.lbl_besteRunde2 = New System.Windows.Forms.Label()
        Me.pan_Spur3 = New System.Windows.Forms.Panel()
        Me.pic_Fahrzeug3 = New System.Windows.Forms.PictureBox()
        Me.lbl_zähler3 = New System.Windows.Forms.Label()
        Me.pan_spurbilder3 = New System.Windows.Forms.Panel()
        Me.pic_Fahrer3 = New System.Windows.Forms.PictureBox()
        Me.lbl_pos3 = New System.Windows.Forms.Label()
        Me.pan_spuranzeige3 = New System.Windows.Forms.Panel()
        Me.lbl_besteRunde3 = New System.Windows.Forms.Label()
        Me.lbl_letzteRunde3 = New System.Windows.Forms.Label()
        Me.lbl_tank3 = New System.Windows.Forms.Label()
        Me.lbl_Fahrername3 = New System.Windows.Forms.Label()
        Me.pan_Spur4 = New System.Windows.Forms.Panel()
        Me.pic_Fahrzeug4 = New System.Windows.Forms.PictureBox()
        Me.lbl_zähler4 = New System.Windows.Forms.Label()
        Me.pan_spurbilder4 = New System.Windows.Forms.Panel()
        Me.pic_Fahrer4 = New System.Windows.Forms.PictureBox()
        Me.lbl_pos4 = New System.Windows.Forms.Label()
        Me.pan_spuranzeige4 = New System.Windows.Forms.Panel()
        Me.lbl_besteRunde4 = New System.Windows.Forms.Label()
        Me.lbl_letzteRunde4 = New System.Windows.Forms.Label()
        Me.lbl_tank4 = New System.Windows.Forms.Label()
        Me.lbl_Fahrername4 = New System.Windows.Forms.Label()
        Me.pan_Spur5 = New System.Windows.Forms.Panel()
        Me.pic_Fahrzeug5 = New System.Windows.Forms.PictureBox()
        Me.lbl_zähler5 = New System.Windows.Forms.Label()
        Me.pan_spurbilder5 = New System.Windows.Forms.Panel()
        Me.pic_Fahrer5 = New System.Windows.Forms.PictureBox()
        Me.lbl_pos5 = New System.Windows.Forms.Label()
        Me.pan_spuranzeige5 = New System.Windows.Forms.Panel()
        Me.lbl_besteRunde5 = New System.Windows.Forms.Label()
        Me.lbl_letzteRunde5 = New System.Windows.Forms.Label()
        Me.lbl_tank5 = New System.Windows.Forms.Label()
        Me.lbl_Fahrername5 = New System.Windows.Forms.Label()
        Me.pan_Spur6 = New System.Windows.Forms.Panel()
        Me.pic_Fahrzeug6 = New System.Windows.Forms.PictureBox()
        Me.lbl_zähler6 = New System.Windows.Forms.Label()
        Me.pan_spurbilder6 = New System.Windows.Forms.Panel()
        Me.pic_Fahrer6 = New System.Windows.Forms.PictureBox()
        Me.lbl_pos6 = New System.Windows.Forms.Label()
        Me.pan_spuranzeige6 = New System.Windows.Forms.Panel()
        Me.lbl_besteRunde6 = New System.Windows.Forms.Label()
        Me.lbl_letzteRunde6 = New System.Windows.Forms.Label()
        Me.lbl_tank6 = New System.Windows.Forms.Label()
        Me.lbl_Fahrername6 = New System.Windows.Forms.Label()
        Me.pan_Buttonleiste = New System.Windows.Forms.Panel()
        Me.btn_einfahren_starten = New System.Windows.Forms.Button()
        Me.btn_Strafzeiten = New System.Windows.Forms.Button()
        Me.btn_Lauf_beenden = New System.Windows.Forms.Button()
        Me.btn_Chaos_Pause = New System.Windows.Forms.Button()
        Me.pan_Ampel = New System.Windows.Forms.Panel()
        Me.pic_ampel5 = New System.Windows.Forms.PictureBox()
        Me.pic_ampel4 = New System.Windows.Forms.PictureBox()
        Me.pic_ampel3 = New System.Windows.Forms.PictureBox()
        Me.pic_ampel2 = New System.Windows.Forms.PictureBox()
        Me.pic_ampel1 = New System.Windows.Forms.PictureBox()
        Me.tmr_Ampel_R1 = New System.Windows.Forms.Timer(Me.components)
        Me.tmr_Ampel_R2 = New System.Windows.Forms.Timer(Me.components)
        Me.tmr_Ampel_R3 = New System.Windows.Forms.Timer(Me.components)
        Me.tmr_Ampel_R4 = New System.Windows.Forms.Timer(Me.components)
        Me.tmr_Ampel_R5 = New System.Windows.Forms.Timer(Me.components)
        Me.tmr_Ampel_Grün = New System.Windows.Forms.Timer(Me.components)
        Me.tmr_Ampel_aus = New System.Windows.Forms.Timer(Me.components)
        Me.tmr_Chaospuffer = New System.Windows.Forms.Timer(Me.components)
        Me.tmr_Hardwareabfrage = New System.Windows.Forms.Timer(Me.components)
        Me.tmr_Chaosampel = New System.Windows.Forms.Timer(Me.components)
        Me.tmr_Frühstarterkennung = New System.Windows.Forms.Timer(Me.components)
        Me.tmr_Tankfüllen1 = New System.Windows.Forms.Timer(Me.components)
        Me.tmr_Tankfüllen2 = New System.Windows.Forms.Timer(Me.components)
        Me.tmr_Tankfüllen3 = New System.Windows.Forms.Timer(Me.components)
        Me.tmr_Tankfüllen4 = New System.Windows.Forms.Timer(Me.components)
        Me.tmr_Tankfüllen5 = New System.Windows.Forms.Timer(Me.components)
        Me.tmr_Tankfüllen6 = New System.Windows.Forms.Timer(Me.components)
        Me.tmr_Tankwarten1 = New System.Windows.Forms.Timer(Me.components)
        Me.tmr_Tankwarten2 = New System.Windows.Forms.Timer(Me.components)
        Me.tmr_Tankwarten3 = New System.Windows.Forms.Timer(Me.components)
        Me.tmr_Tankwarten4 = New System.Windows.Forms.Timer(Me.components)
        Me.tmr_Tankwarten5 = New System.Windows.Forms.Timer(Me.components)
        Me.tmr_Tankwarten6 = New System.Windows.Forms.Timer(Me.components)
        Me.tmr_Nachlaufzeit = New System.Windows.Forms.Timer(Me.components)
        Me.tmr_Ampelblinken_1 = New System.Windows.Forms.Timer(Me.components)
        Me.tmr_Ampelblinken_2 = New System.Windows.Forms.Timer(Me.components)
        Me.tmr_StromStrafe1 = New System.Windows.Forms.Timer(Me.components)
        Me.tmr_StromStrafe2 = New System.Windows.Forms.Timer(Me.components)
        Me.tmr_StromStrafe3 = New System.Windows.Forms.Timer(Me.components)
        Me.tmr_StromStrafe4 = New System.Windows.Forms.Timer(Me.components)
        Me.tmr_StromStrafe5 = New System.Windows.Forms.Timer(Me.components)
        Me.tmr_StromStrafe6 = New System.Windows.Forms.Timer(Me.components)
        Me.tmr_autostart_intervalltraining = New System.Windows.Forms.Timer(Me.components)
        Me.tmr_Tanksound_abspielen = New System.Windows.Forms.Timer(Me.components)
        Me.tmr_Abfrage_Zieldurchfahrt_CU = New System.Windows.Forms.Timer(Me.components)
        Me.tmr_CU_Auswertung = New System.Windows.Forms.Timer(Me.components)
        Me.tmr_CU_Starttaste_2 = New System.Windows.Forms.Timer(Me.components)
        Me.lbl_Frühstart = New System.Windows.Forms.Label()
        Me.tmr_einfahrtimer = New System.Windows.Forms.Timer(Me.components)
        Me.pan_Spur1.SuspendLayout()
        Me.pan_spurbilder1.SuspendLayout()
        CType(Me.pic_Fahrer1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic_Fahrzeug1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pan_Uhr.SuspendLayout()
        Me.pan_Spur2.SuspendLayout()
        CType(Me.pic_Fahrzeug2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pan_spurbilder2.SuspendLayout()
        CType(Me.pic_Fahrer2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pan_Spur3.SuspendLayout()
        CType(Me.pic_Fahrzeug3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pan_spurbilder3.SuspendLayout()
        CType(Me.pic_Fahrer3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pan_Spur4.SuspendLayout()
        CType(Me.pic_Fahrzeug4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pan_spurbilder4.SuspendLayout()
        CType(Me.pic_Fahrer4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pan_Spur5.SuspendLayout()
        CType(Me.pic_Fahrzeug5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pan_spurbilder5.SuspendLayout()
        CType(Me.pic_Fahrer5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pan_Spur6.SuspendLayout()
        CType(Me.pic_Fahrzeug6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pan_spurbilder6.SuspendLayout()
        CType(Me.pic_Fahrer6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pan_Buttonleiste.SuspendLayout()
        Me.pan_Ampel.SuspendLayout()
        CType(Me.pic_ampel5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic_ampel4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic_ampel3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic_ampel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic_ampel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        'btn_Lauf_abbrechen
        Me.btn_Lauf_abbrechen.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Lauf_abbrechen.Location = New System.Drawing.Point(288, 15)
        Me.btn_Lauf_abbrechen.Name = "btn_Lauf_abbrechen"
        Me.btn_Lauf_abbrechen.Size = New System.Drawing.Size(171, 48)
        Me.btn_Lauf_abbrechen.TabIndex = 1
        Me.btn_Lauf_abbrechen.Text = "Lauf abbrechen"
        Me.btn_Lauf_abbrechen.UseVisualStyleBackColor = True
        'pan_Spur1
        Me.pan_Spur1.BackColor = System.Drawing.SystemColors.Control
        Me.pan_Spur1.Controls.Add(Me.lbl_zähler1)
        Me.pan_Spur1.Controls.Add(Me.lbl_Fahrername1)
        Me.pan_Spur1.Controls.Add(Me.pan_spurbilder1)
        Me.pan_Spur1.Controls.Add(Me.lbl_besteRunde1)
        Me.pan_Spur1.Controls.Add(Me.pic_Fahrzeug1)
        Me.pan_Spur1.Controls.Add(Me.pan_spuranzeige1)
        Me.pan_Spur1.Controls.Add(Me.lbl_letzteRunde1)
        Me.pan_Spur1.Controls.Add(Me.lbl_tank1)
        Me.pan_Spur1.Controls.Add(Me.lbl_pos1)
        Me.pan_Spur1.Location = New System.Drawing.Point(12, 119)
        Me.pan_Spur1.Name = "pan_Spur1"
        Me.pan_Spur1.Size = New System.Drawing.Size(1896, 131)
        Me.pan_Spur1.TabIndex = 1
        'lbl_zähler1
        Me.lbl_zähler1.Font = New System.Drawing.Font("Microsoft Sans Serif", 90.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_zähler1.Location = New System.Drawing.Point(808, 0)
        Me.lbl_zähler1.Name = "lbl_zähler1"
        Me.lbl_zähler1.Size = New System.Drawing.Size(262, 131)
        Me.lbl_zähler1.TabIndex = 8
        Me.lbl_zähler1.Text = "000" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.lbl_zähler1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'lbl_Fahrername1
        Me.lbl_Fahrername1.Font = New System.Drawing.Font("Microsoft Sans Serif", 36.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Fahrername1.Location = New System.Drawing.Point(476, 3)
        Me.lbl_Fahrername1.Name = "lbl_Fahrername1"
        Me.lbl_Fahrername1.Size = New System.Drawing.Size(342, 59)
        Me.lbl_Fahrername1.TabIndex = 0
        Me.lbl_Fahrername1.Text = "Fahrername 1"
        'pan_spurbilder1
        Me.pan_spurbilder1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.pan_spurbilder1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.pan_spurbilder1.Controls.Add(Me.pic_Fahrer1)
        Me.pan_spurbilder1.Location = New System.Drawing.Point(109, 0)
        Me.pan_spurbilder1.Name = "pan_spurbilder1"
        Me.pan_spurbilder1.Size = New System.Drawing.Size(145, 131)
        Me.pan_spurbilder1.TabIndex = 7
        'pic_Fahrer1
        Me.pic_Fahrer1.Location = New System.Drawing.Point(10, 5)
        Me.pic_Fahrer1.Name = "pic_Fahrer1"
        Me.pic_Fahrer1.Size = New System.Drawing.Size(122, 120)
        Me.pic_Fahrer1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pic_Fahrer1.TabIndex = 1
        Me.pic_Fahrer1.TabStop = False
        'lbl_besteRunde1
        Me.lbl_besteRunde1.Font = New System.Drawing.Font("Microsoft Sans Serif", 36.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_besteRunde1.Location = New System.Drawing.Point(529, 63)
        Me.lbl_besteRunde1.Name = "lbl_besteRunde1"
        Me.lbl_besteRunde1.Size = New System.Drawing.Size(248, 55)
        Me.lbl_besteRunde1.TabIndex = 5
        Me.lbl_besteRunde1.Text = "00:00.000"
        Me.lbl_besteRunde1.TextAlign = System.Drawing.ContentAlignment.TopRight
        'pic_Fahrzeug1
        Me.pic_Fahrzeug1.Location = New System.Drawing.Point(310, 24)
        Me.pic_Fahrzeug1.Name = "pic_Fahrzeug1"
        Me.pic_Fahrzeug1.Size = New System.Drawing.Size(149, 94)
        Me.pic_Fahrzeug1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pic_Fahrzeug1.TabIndex = 9
        Me.pic_Fahrzeug1.TabStop = False
        'pan_spuranzeige1
        Me.pan_spuranzeige1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.pan_spuranzeige1.Location = New System.Drawing.Point(1833, 0)
        Me.pan_spuranzeige1.Name = "pan_spuranzeige1"
        Me.pan_spuranzeige1.Size = New System.Drawing.Size(60, 131)
        Me.pan_spuranzeige1.TabIndex = 6
        'lbl_letzteRunde1
        Me.lbl_letzteRunde1.Font = New System.Drawing.Font("Microsoft Sans Serif", 72.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_letzteRunde1.Location = New System.Drawing.Point(1322, 0)
        Me.lbl_letzteRunde1.Name = "lbl_letzteRunde1"
        Me.lbl_letzteRunde1.Size = New System.Drawing.Size(515, 131)
        Me.lbl_letzteRunde1.TabIndex = 4
        Me.lbl_letzteRunde1.Text = "00:00.000"
        Me.lbl_letzteRunde1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'lbl_tank1
        Me.lbl_tank1.Font = New System.Drawing.Font("Microsoft Sans Serif", 72.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_tank1.Location = New System.Drawing.Point(1064, 0)
        Me.lbl_tank1.Name = "lbl_tank1"
        Me.lbl_tank1.Size = New System.Drawing.Size(207, 131)
        Me.lbl_tank1.TabIndex = 3
        Me.lbl_tank1.Text = "100"
        Me.lbl_tank1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'lbl_pos1
        Me.lbl_pos1.Font = New System.Drawing.Font("Microsoft Sans Serif", 72.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_pos1.Location = New System.Drawing.Point(18, 0)
        Me.lbl_pos1.Name = "lbl_pos1"
        Me.lbl_pos1.Size = New System.Drawing.Size(99, 131)
        Me.lbl_pos1.TabIndex = 7
        Me.lbl_pos1.Text = "1"
        Me.lbl_pos1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'pan_Uhr
        Me.pan_Uhr.BackColor = System.Drawing.SystemColors.Control
        Me.pan_Uhr.Controls.Add(Me.lbl_Rennart)
        Me.pan_Uhr.Controls.Add(Me.lbl_uhr)
        Me.pan_Uhr.Controls.Add(Me.lbl_uhr2)
        Me.pan_Uhr.Location = New System.Drawing.Point(12, 14)
        Me.pan_Uhr.Name = "pan_Uhr"
        Me.pan_Uhr.Size = New System.Drawing.Size(1896, 90)
        Me.pan_Uhr.TabIndex = 2
        'lbl_Rennart
        Me.lbl_Rennart.AutoSize = True
        Me.lbl_Rennart.Font = New System.Drawing.Font("Microsoft Sans Serif", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Rennart.Location = New System.Drawing.Point(1041, 32)
        Me.lbl_Rennart.Name = "lbl_Rennart"
        Me.lbl_Rennart.Size = New System.Drawing.Size(158, 42)
        Me.lbl_Rennart.TabIndex = 2
        Me.lbl_Rennart.Text = "Rennart"
        Me.lbl_Rennart.TextAlign = System.Drawing.ContentAlignment.TopCenter
        'lbl_uhr
        Me.lbl_uhr.Font = New System.Drawing.Font("Microsoft Sans Serif", 48.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_uhr.Location = New System.Drawing.Point(1449, 8)
        Me.lbl_uhr.Name = "lbl_uhr"
        Me.lbl_uhr.Size = New System.Drawing.Size(422, 73)
        Me.lbl_uhr.TabIndex = 1
        Me.lbl_uhr.Text = "00:00:00.000"
        Me.lbl_uhr.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'lbl_uhr2
        Me.lbl_uhr2.AutoSize = True
        Me.lbl_uhr2.Font = New System.Drawing.Font("Microsoft Sans Serif", 48.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_uhr2.Location = New System.Drawing.Point(37, 8)
        Me.lbl_uhr2.Name = "lbl_uhr2"
        Me.lbl_uhr2.Size = New System.Drawing.Size(329, 73)
        Me.lbl_uhr2.TabIndex = 0
        Me.lbl_uhr2.Text = "00:00.000"
        'Hauptrenntimer
        Me.Hauptrenntimer.Interval = 10
        'btn_Lauf_starten
        Me.btn_Lauf_starten.Location = New System.Drawing.Point(109, 15)
        Me.btn_Lauf_starten.Name = "btn_Lauf_starten"
        Me.btn_Lauf_starten.Size = New System.Drawing.Size(173, 48)
        Me.btn_Lauf_starten.TabIndex = 0
        Me.btn_Lauf_starten.Text = "Lauf starten"
        Me.btn_Lauf_starten.UseVisualStyleBackColor = True
        'pan_Spur2
        Me.pan_Spur2.BackColor = System.Drawing.SystemColors.Control
        Me.pan_Spur2.Controls.Add(Me.lbl_zähler2)
        Me.pan_Spur2.Controls.Add(Me.lbl_Fahrername2)
        Me.pan_Spur2.Controls.Add(Me.pic_Fahrzeug2)
        Me.pan_Spur2.Controls.Add(Me.pan_spurbilder2)
        Me.pan_Spur2.Controls.Add(Me.lbl_pos2)
        Me.pan_Spur2.Controls.Add(Me.pan_spuranzeige2)
        Me.pan_Spur2.Controls.Add(Me.lbl_letzteRunde2)
        Me.pan_Spur2.Controls.Add(Me.lbl_tank2)
        Me.pan_Spur2.Controls.Add(Me.lbl_besteRunde2)
        Me.pan_Spur2.Location = New System.Drawing.Point(12, 268)
        Me.pan_Spur2.Name = "pan_Spur2"
        Me.pan_Spur2.Size = New System.Drawing.Size(1896, 131)
        Me.pan_Spur2.TabIndex = 8
        'lbl_zähler2
        Me.lbl_zähler2.Font = New System.Drawing.Font("Microsoft Sans Serif", 90.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_zähler2.Location = New System.Drawing.Point(808, 0)
        Me.lbl_zähler2.Name = "lbl_zähler2"
        Me.lbl_zähler2.Size = New System.Drawing.Size(262, 131)
        Me.lbl_zähler2.TabIndex = 9
        Me.lbl_zähler2.Text = "000" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.lbl_zähler2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'lbl_Fahrername2
        Me.lbl_Fahrername2.Font = New System.Drawing.Font("Microsoft Sans Serif", 36.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Fahrername2.Location = New System.Drawing.Point(476, 4)
        Me.lbl_Fahrername2.Name = "lbl_Fahrername2"
        Me.lbl_Fahrername2.Size = New System.Drawing.Size(342, 59)
        Me.lbl_Fahrername2.TabIndex = 0
        Me.lbl_Fahrername2.Text = "Fahrername 2"
        'pic_Fahrzeug2
        Me.pic_Fahrzeug2.Location = New System.Drawing.Point(310, 24)
        Me.pic_Fahrzeug2.Name = "pic_Fahrzeug2"
        Me.pic_Fahrzeug2.Size = New System.Drawing.Size(149, 94)
        Me.pic_Fahrzeug2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pic_Fahrzeug2.TabIndex = 10
        Me.pic_Fahrzeug2.TabStop = False
        'pan_spurbilder2
        Me.pan_spurbilder2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.pan_spurbilder2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.pan_spurbilder2.Controls.Add(Me.pic_Fahrer2)
        Me.pan_spurbilder2.Location = New System.Drawing.Point(109, 0)
        Me.pan_spurbilder2.Name = "pan_spurbilder2"
        Me.pan_spurbilder2.Size = New System.Drawing.Size(145, 131)
        Me.pan_spurbilder2.TabIndex = 7
        'pic_Fahrer2
        Me.pic_Fahrer2.Location = New System.Drawing.Point(10, 5)
        Me.pic_Fahrer2.Name = "pic_Fahrer2"
        Me.pic_Fahrer2.Size = New System.Drawing.Size(122, 120)
        Me.pic_Fahrer2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pic_Fahrer2.TabIndex = 1
        Me.pic_Fahrer2.TabStop = False
        'lbl_pos2
        Me.lbl_pos2.Font = New System.Drawing.Font("Microsoft Sans Serif", 72.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_pos2.Location = New System.Drawing.Point(18, 0)
        Me.lbl_pos2.Name = "lbl_pos2"
        Me.lbl_pos2.Size = New System.Drawing.Size(99, 131)
        Me.lbl_pos2.TabIndex = 7
        Me.lbl_pos2.Text = "2"
        Me.lbl_pos2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'pan_spuranzeige2
        Me.pan_spuranzeige2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.pan_spuranzeige2.Location = New System.Drawing.Point(1833, 0)
        Me.pan_spuranzeige2.Name = "pan_spuranzeige2"
        Me.pan_spuranzeige2.Size = New System.Drawing.Size(60, 131)
        Me.pan_spuranzeige2.TabIndex = 6
        'lbl_letzteRunde2
        Me.lbl_letzteRunde2.Font = New System.Drawing.Font("Microsoft Sans Serif", 72.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_letzteRunde2.Location = New System.Drawing.Point(1322, 0)
        Me.lbl_letzteRunde2.Name = "lbl_letzteRunde2"
        Me.lbl_letzteRunde2.Size = New System.Drawing.Size(515, 131)
        Me.lbl_letzteRunde2.TabIndex = 4
        Me.lbl_letzteRunde2.Text = "00:00.000"
        Me.lbl_letzteRunde2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'lbl_tank2
        Me.lbl_tank2.Font = New System.Drawing.Font("Microsoft Sans Serif", 72.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_tank2.Location = New System.Drawing.Point(1064, 0)
        Me.lbl_tank2.Name = "lbl_tank2"
        Me.lbl_tank2.Size = New System.Drawing.Size(207, 131)
        Me.lbl_tank2.TabIndex = 3
        Me.lbl_tank2.Text = "100"
        Me.lbl_tank2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'lbl_besteRunde2
        Me.lbl_besteRunde2.Font = New System.Drawing.Font("Microsoft Sans Serif", 36.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_besteRunde2.Location = New System.Drawing.Point(529, 63)
        Me.lbl_besteRunde2.Name = "lbl_besteRunde2"
        Me.lbl_besteRunde2.Size = New System.Drawing.Size(248, 55)
        Me.lbl_besteRunde2.TabIndex = 5
        Me.lbl_besteRunde2.Text = "00:00.000"
        Me.lbl_besteRunde2.TextAlign = System.Drawing.ContentAlignment.TopRight
        'pan_Spur3
        Me.pan_Spur3.BackColor = System.Drawing.SystemColors.Control
        Me.pan_Spur3.Controls.Add(Me.pic_Fahrzeug3)
        Me.pan_Spur3.Controls.Add(Me.lbl_zähler3)
        Me.pan_Spur3.Controls.Add(Me.pan_spurbilder3)
        Me.pan_Spur3.Controls.Add(Me.lbl_pos3)
        Me.pan_Spur3.Controls.Add(Me.pan_spuranzeige3)
        Me.pan_Spur3.Controls.Add(Me.lbl_besteRunde3)
        Me.pan_Spur3.Controls.Add(Me.lbl_letzteRunde3)
        Me.pan_Spur3.Controls.Add(Me.lbl_tank3)
        Me.pan_Spur3.Controls.Add(Me.lbl_Fahrername3)
        Me.pan_Spur3.Location = New System.Drawing.Point(12, 414)
        Me.pan_Spur3.Name = "pan_Spur3"
        Me.pan_Spur3.Size = New System.Drawing.Size(1896, 131)
        Me.pan_Spur3.TabIndex = 8
        'pic_Fahrzeug3
        Me.pic_Fahrzeug3.Location = New System.Drawing.Point(310, 24)
        Me.pic_Fahrzeug3.Name = "pic_Fahrzeug3"
        Me.pic_Fahrzeug3.Size = New System.Drawing.Size(149, 94)
        Me.pic_Fahrzeug3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pic_Fahrzeug3.TabIndex = 10
        Me.pic_Fahrzeug3.TabStop = False
        'lbl_zähler3
        Me.lbl_zähler3.Font = New System.Drawing.Font("Microsoft Sans Serif", 90.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_zähler3.Location = New System.Drawing.Point(808, 0)
        Me.lbl_zähler3.Name = "lbl_zähler3"
        Me.lbl_zähler3.Size = New System.Drawing.Size(262, 131)
        Me.lbl_zähler3.TabIndex = 9
        Me.lbl_zähler3.Text = "000" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.lbl_zähler3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'pan_spurbilder3
        Me.pan_spurbilder3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.pan_spurbilder3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.pan_spurbilder3.Controls.Add(Me.pic_Fahrer3)
        Me.pan_spurbilder3.Location = New System.Drawing.Point(109, 0)
        Me.pan_spurbilder3.Name = "pan_spurbilder3"
        Me.pan_spurbilder3.Size = New System.Drawing.Size(145, 131)
        Me.pan_spurbilder3.TabIndex = 7
        'pic_Fahrer3
        Me.pic_Fahrer3.Location = New System.Drawing.Point(10, 5)
        Me.pic_Fahrer3.Name = "pic_Fahrer3"
        Me.pic_Fahrer3.Size = New System.Drawing.Size(122, 120)
        Me.pic_Fahrer3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pic_Fahrer3.TabIndex = 1
        Me.pic_Fahrer3.TabStop = False
        'lbl_pos3
        Me.lbl_pos3.Font = New System.Drawing.Font("Microsoft Sans Serif", 72.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_pos3.Location = New System.Drawing.Point(18, 0)
        Me.lbl_pos3.Name = "lbl_pos3"
        Me.lbl_pos3.Size = New System.Drawing.Size(99, 131)
        Me.lbl_pos3.TabIndex = 7
        Me.lbl_pos3.Text = "3"
        Me.lbl_pos3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'pan_spuranzeige3
        Me.pan_spuranzeige3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.pan_spuranzeige3.Location = New System.Drawing.Point(1833, 0)
        Me.pan_spuranzeige3.Name = "pan_spuranzeige3"
        Me.pan_spuranzeige3.Size = New System.Drawing.Size(60, 131)
        Me.pan_spuranzeige3.TabIndex = 6
        'lbl_besteRunde3
        Me.lbl_besteRunde3.Font = New System.Drawing.Font("Microsoft Sans Serif", 36.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_besteRunde3.Location = New System.Drawing.Point(529, 63)
        Me.lbl_besteRunde3.Name = "lbl_besteRunde3"
        Me.lbl_besteRunde3.Size = New System.Drawing.Size(248, 55)
        Me.lbl_besteRunde3.TabIndex = 5
        Me.lbl_besteRunde3.Text = "00:00.000"
        Me.lbl_besteRunde3.TextAlign = System.Drawing.ContentAlignment.TopRight
        'lbl_letzteRunde3
        Me.lbl_letzteRunde3.Font = New System.Drawing.Font("Microsoft Sans Serif", 72.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_letzteRunde3.Location = New System.Drawing.Point(1322, 0)
        Me.lbl_letzteRunde3.Name = "lbl_letzteRunde3"
        Me.lbl_letzteRunde3.Size = New System.Drawing.Size(515, 131)
        Me.lbl_letzteRunde3.TabIndex = 4
        Me.lbl_letzteRunde3.Text = "00:00.000"
        Me.lbl_letzteRunde3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'lbl_tank3
        Me.lbl_tank3.Font = New System.Drawing.Font("Microsoft Sans Serif", 72.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_tank3.Location = New System.Drawing.Point(1064, 0)
        Me.lbl_tank3.Name = "lbl_tank3"
        Me.lbl_tank3.Size = New System.Drawing.Size(207, 131)
        Me.lbl_tank3.TabIndex = 3
        Me.lbl_tank3.Text = "100"
        Me.lbl_tank3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'lbl_Fahrername3
        Me.lbl_Fahrername3.Font = New System.Drawing.Font("Microsoft Sans Serif", 36.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Fahrername3.Location = New System.Drawing.Point(476, 4)
        Me.lbl_Fahrername3.Name = "lbl_Fahrername3"
        Me.lbl_Fahrername3.Size = New System.Drawing.Size(342, 59)
        Me.lbl_Fahrername3.TabIndex = 0
        Me.lbl_Fahrername3.Text = "Fahrername 3"
        'pan_Spur4
        Me.pan_Spur4.BackColor = System.Drawing.SystemColors.Control
        Me.pan_Spur4.Controls.Add(Me.pic_Fahrzeug4)
        Me.pan_Spur4.Controls.Add(Me.lbl_zähler4)
        Me.pan_Spur4.Controls.Add(Me.pan_spurbilder4)
        Me.pan_Spur4.Controls.Add(Me.lbl_pos4)
        Me.pan_Spur4.Controls.Add(Me.pan_spuranzeige4)
        Me.pan_Spur4.Controls.Add(Me.lbl_besteRunde4)
        Me.pan_Spur4.Controls.Add(Me.lbl_letzteRunde4)
        Me.pan_Spur4.Controls.Add(Me.lbl_tank4)
        Me.pan_Spur4.Controls.Add(Me.lbl_Fahrername4)
        Me.pan_Spur4.Location = New System.Drawing.Point(12, 560)
        Me.pan_Spur4.Name = "pan_Spur4"
        Me.pan_Spur4.Size = New System.Drawing.Size(1896, 131)
        Me.pan_Spur4.TabIndex = 9
        'pic_Fahrzeug4
        Me.pic_Fahrzeug4.Location = New System.Drawing.Point(310, 24)
        Me.pic_Fahrzeug4.Name = "pic_Fahrzeug4"
        Me.pic_Fahrzeug4.Size = New System.Drawing.Size(149, 94)
        Me.pic_Fahrzeug4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pic_Fahrzeug4.TabIndex = 10
        Me.pic_Fahrzeug4.TabStop = False
        'lbl_zähler4
        Me.lbl_zähler4.Font = New System.Drawing.Font("Microsoft Sans Serif", 90.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_zähler4.Location = New System.Drawing.Point(808, 0)
        Me.lbl_zähler4.Name = "lbl_zähler4"
        Me.lbl_zähler4.Size = New System.Drawing.Size(262, 131)
        Me.lbl_zähler4.TabIndex = 9
        Me.lbl_zähler4.Text = "000" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.lbl_zähler4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'pan_spurbilder4
        Me.pan_spurbilder4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.pan_spurbilder4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.pan_spurbilder4.Controls.Add(Me.pic_Fahrer4)
        Me.pan_spurbilder4.Location = New System.Drawing.Point(109, 0)
        Me.pan_spurbilder4.Name = "pan_spurbilder4"
        Me.pan_spurbilder4.Size = New System.Drawing.Size(145, 131)
        Me.pan_spurbilder4.TabIndex = 7
        'pic_Fahrer4
        Me.pic_Fahrer4.Location = New System.Drawing.Point(10, 5)
        Me.pic_Fahrer4.Name = "pic_Fahrer4"
        Me.pic_Fahrer4.Size = New System.Drawing.Size(122, 120)
        Me.pic_Fahrer4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pic_Fahrer4.TabIndex = 1
        Me.pic_Fahrer4.TabStop = False
        'lbl_pos4
        Me.lbl_pos4.Font = New System.Drawing.Font("Microsoft Sans Serif", 72.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_pos4.Location = New System.Drawing.Point(18, 0)
        Me.lbl_pos4.Name = "lbl_pos4"
        Me.lbl_pos4.Size = New System.Drawing.Size(99, 131)
        Me.lbl_pos4.TabIndex = 7
        Me.lbl_pos4.Text = "4"
        Me.lbl_pos4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'pan_spuranzeige4
        Me.pan_spuranzeige4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.pan_spuranzeige4.Location = New System.Drawing.Point(1833, 0)
        Me.pan_spuranzeige4.Name = "pan_spuranzeige4"
        Me.pan_spuranzeige4.Size = New System.Drawing.Size(60, 131)
        Me.pan_spuranzeige4.TabIndex = 6
        'lbl_besteRunde4
        Me.lbl_besteRunde4.Font = New System.Drawing.Font("Microsoft Sans Serif", 36.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_besteRunde4.Location = New System.Drawing.Point(529, 63)
        Me.lbl_besteRunde4.Name = "lbl_besteRunde4"
        Me.lbl_besteRunde4.Size = New System.Drawing.Size(248, 55)
        Me.lbl_besteRunde4.TabIndex = 5
        Me.lbl_besteRunde4.Text = "00:00.000"
        Me.lbl_besteRunde4.TextAlign = System.Drawing.ContentAlignment.TopRight
        'lbl_letzteRunde4
        Me.lbl_letzteRunde4.Font = New System.Drawing.Font("Microsoft Sans Serif", 72.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_letzteRunde4.Location = New System.Drawing.Point(1321, 0)
        Me.lbl_letzteRunde4.Name = "lbl_letzteRunde4"
        Me.lbl_letzteRunde4.Size = New System.Drawing.Size(515, 131)
        Me.lbl_letzteRunde4.TabIndex = 4
        Me.lbl_letzteRunde4.Text = "00:00.000"
        Me.lbl_letzteRunde4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'lbl_tank4
        Me.lbl_tank4.Font = New System.Drawing.Font("Microsoft Sans Serif", 72.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_tank4.Location = New System.Drawing.Point(1064, 0)
        Me.lbl_tank4.Name = "lbl_tank4"
        Me.lbl_tank4.Size = New System.Drawing.Size(207, 131)
        Me.lbl_tank4.TabIndex = 3
        Me.lbl_tank4.Text = "100"
        Me.lbl_tank4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'lbl_Fahrername4
        Me.lbl_Fahrername4.Font = New System.Drawing.Font("Microsoft Sans Serif", 36.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Fahrername4.Location = New System.Drawing.Point(476, 4)
        Me.lbl_Fahrername4.Name = "lbl_Fahrername4"
        Me.lbl_Fahrername4.Size = New System.Drawing.Size(342, 59)
        Me.lbl_Fahrername4.TabIndex = 0
        Me.lbl_Fahrername4.Text = "Fahrername 4"
        'pan_Spur5
        Me.pan_Spur5.BackColor = System.Drawing.SystemColors.Control
        Me.pan_Spur5.Controls.Add(Me.pic_Fahrzeug5)
        Me.pan_Spur5.Controls.Add(Me.lbl_zähler5)
        Me.pan_Spur5.Controls.Add(Me.pan_spurbilder5)
        Me.pan_Spur5.Controls.Add(Me.lbl_pos5)
        Me.pan_Spur5.Controls.Add(Me.pan_spuranzeige5)
        Me.pan_Spur5.Controls.Add(Me.lbl_besteRunde5)
        Me.pan_Spur5.Controls.Add(Me.lbl_letzteRunde5)
        Me.pan_Spur5.Controls.Add(Me.lbl_tank5)
        Me.pan_Spur5.Controls.Add(Me.lbl_Fahrername5)
        Me.pan_Spur5.Location = New System.Drawing.Point(12, 707)
        Me.pan_Spur5.Name = "pan_Spur5"
        Me.pan_Spur5.Size = New System.Drawing.Size(1896, 131)
        Me.pan_Spur5.TabIndex = 10
        'pic_Fahrzeug5
        Me.pic_Fahrzeug5.Location = New System.Drawing.Point(310, 24)
        Me.pic_Fahrzeug5.Name = "pic_Fahrzeug5"
        Me.pic_Fahrzeug5.Size = New System.Drawing.Size(149, 94)
        Me.pic_Fahrzeug5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pic_Fahrzeug5.TabIndex = 10
        Me.pic_Fahrzeug5.TabStop = False
        'lbl_zähler5
        Me.lbl_zähler5.Font = New System.Drawing.Font("Microsoft Sans Serif", 90.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_zähler5.Location = New System.Drawing.Point(808, 0)
        Me.lbl_zähler5.Name = "lbl_zähler5"
        Me.lbl_zähler5.Size = New System.Drawing.Size(262, 131)
        Me.lbl_zähler5.TabIndex = 9
        Me.lbl_zähler5.Text = "000" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.lbl_zähler5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'pan_spurbilder5
        Me.pan_spurbilder5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.pan_spurbilder5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.pan_spurbilder5.Controls.Add(Me.pic_Fahrer5)
        Me.pan_spurbilder5.Location = New System.Drawing.Point(109, 0)
        Me.pan_spurbilder5.Name = "pan_spurbilder5"
        Me.pan_spurbilder5.Size = New System.Drawing.Size(145, 131)
        Me.pan_spurbilder5.TabIndex = 7
        'pic_Fahrer5
        Me.pic_Fahrer5.Location = New System.Drawing.Point(10, 5)
        Me.pic_Fahrer5.Name = "pic_Fahrer5"
        Me.pic_Fahrer5.Size = New System.Drawing.Size(122, 120)
        Me.pic_Fahrer5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pic_Fahrer5.TabIndex = 1
        Me.pic_Fahrer5.TabStop = False
        'lbl_pos5
        Me.lbl_pos5.Font = New System.Drawing.Font("Microsoft Sans Serif", 72.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_pos5.Location = New System.Drawing.Point(18, 0)
        Me.lbl_pos5.Name = "lbl_pos5"
        Me.lbl_pos5.Size = New System.Drawing.Size(99, 131)
        Me.lbl_pos5.TabIndex = 7
        Me.lbl_pos5.Text = "5"
        Me.lbl_pos5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'pan_spuranzeige5
        Me.pan_spuranzeige5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.pan_spuranzeige5.Location = New System.Drawing.Point(1833, 0)
        Me.pan_spuranzeige5.Name = "pan_spuranzeige5"
        Me.pan_spuranzeige5.Size = New System.Drawing.Size(60, 131)
        Me.pan_spuranzeige5.TabIndex = 6
        'lbl_besteRunde5
        Me.lbl_besteRunde5.Font = New System.Drawing.Font("Microsoft Sans Serif", 36.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_besteRunde5.Location = New System.Drawing.Point(529, 63)
        Me.lbl_besteRunde5.Name = "lbl_besteRunde5"
        Me.lbl_besteRunde5.Size = New System.Drawing.Size(248, 55)
        Me.lbl_besteRunde5.TabIndex = 5
        Me.lbl_besteRunde5.Text = "00:00.000"
        Me.lbl_besteRunde5.TextAlign = System.Drawing.ContentAlignment.TopRight
        'lbl_letzteRunde5
        Me.lbl_letzteRunde5.Font = New System.Drawing.Font("Microsoft Sans Serif", 72.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_letzteRunde5.Location = New System.Drawing.Point(1321, 1)
        Me.lbl_letzteRunde5.Name = "lbl_letzteRunde5"
        Me.lbl_letzteRunde5.Size = New System.Drawing.Size(515, 130)
        Me.lbl_letzteRunde5.TabIndex = 4
        Me.lbl_letzteRunde5.Text = "00:00.000"
        Me.lbl_letzteRunde5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'lbl_tank5
        Me.lbl_tank5.Font = New System.Drawing.Font("Microsoft Sans Serif", 72.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_tank5.Location = New System.Drawing.Point(1064, 0)
        Me.lbl_tank5.Name = "lbl_tank5"
        Me.lbl_tank5.Size = New System.Drawing.Size(207, 131)
        Me.lbl_tank5.TabIndex = 3
        Me.lbl_tank5.Text = "100"
        Me.lbl_tank5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'lbl_Fahrername5
        Me.lbl_Fahrername5.Font = New System.Drawing.Font("Microsoft Sans Serif", 36.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Fahrername5.Location = New System.Drawing.Point(476, 4)
        Me.lbl_Fahrername5.Name = "lbl_Fahrername5"
        Me.lbl_Fahrername5.Size = New System.Drawing.Size(342, 59)
        Me.lbl_Fahrername5.TabIndex = 0
        Me.lbl_Fahrername5.Text = "Fahrername 5"
        'pan_Spur6
        Me.pan_Spur6.BackColor = System.Drawing.SystemColors.Control
        Me.pan_Spur6.Controls.Add(Me.pic_Fahrzeug6)
        Me.pan_Spur6.Controls.Add(Me.lbl_zähler6)
        Me.pan_Spur6.Controls.Add(Me.pan_spurbilder6)
        Me.pan_Spur6.Controls.Add(Me.lbl_pos6)
        Me.pan_Spur6.Controls.Add(Me.pan_spuranzeige6)
        Me.pan_Spur6.Controls.Add(Me.lbl_besteRunde6)
        Me.pan_Spur6.Controls.Add(Me.lbl_letzteRunde6)
        Me.pan_Spur6.Controls.Add(Me.lbl_tank6)
        Me.pan_Spur6.Controls.Add(Me.lbl_Fahrername6)
        Me.pan_Spur6.Location = New System.Drawing.Point(12, 853)
        Me.pan_Spur6.Name = "pan_Spur6"
        Me.pan_Spur6.Size = New System.Drawing.Size(1896, 131)
        Me.pan_Spur6.TabIndex = 11
        'pic_Fahrzeug6
        Me.pic_Fahrzeug6.Location = New System.Drawing.Point(310, 24)
        Me.pic_Fahrzeug6.Name = "pic_Fahrzeug6"
        Me.pic_Fahrzeug6.Size = New System.Drawing.Size(149, 94)
        Me.pic_Fahrzeug6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pic_Fahrzeug6.TabIndex = 10
        Me.pic_Fahrzeug6.TabStop = False
        'lbl_zähler6
        Me.lbl_zähler6.Font = New System.Drawing.Font("Microsoft Sans Serif", 90.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_zähler6.Location = New System.Drawing.Point(808, 0)
        Me.lbl_zähler6.Name = "lbl_zähler6"
        Me.lbl_zähler6.Size = New System.Drawing.Size(262, 134)
        Me.lbl_zähler6.TabIndex = 9
        Me.lbl_zähler6.Text = "000" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.lbl_zähler6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'pan_spurbilder6
        Me.pan_spurbilder6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.pan_spurbilder6.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.pan_spurbilder6.Controls.Add(Me.pic_Fahrer6)
        Me.pan_spurbilder6.Location = New System.Drawing.Point(109, 0)
        Me.pan_spurbilder6.Name = "pan_spurbilder6"
        Me.pan_spurbilder6.Size = New System.Drawing.Size(145, 131)
        Me.pan_spurbilder6.TabIndex = 7
        'pic_Fahrer6
        Me.pic_Fahrer6.Location = New System.Drawing.Point(10, 5)
        Me.pic_Fahrer6.Name = "pic_Fahrer6"
        Me.pic_Fahrer6.Size = New System.Drawing.Size(122, 120)
        Me.pic_Fahrer6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pic_Fahrer6.TabIndex = 1
        Me.pic_Fahrer6.TabStop = False
        'lbl_pos6
        Me.lbl_pos6.Font = New System.Drawing.Font("Microsoft Sans Serif", 72.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_pos6.Location = New System.Drawing.Point(18, 0)
        Me.lbl_pos6.Name = "lbl_pos6"
        Me.lbl_pos6.Size = New System.Drawing.Size(99, 131)
        Me.lbl_pos6.TabIndex = 7
        Me.lbl_pos6.Text = "6"
        Me.lbl_pos6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'pan_spuranzeige6
        Me.pan_spuranzeige6.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.pan_spuranzeige6.Location = New System.Drawing.Point(1833, 0)
        Me.pan_spuranzeige6.Name = "pan_spuranzeige6"
        Me.pan_spuranzeige6.Size = New System.Drawing.Size(60, 131)
        Me.pan_spuranzeige6.TabIndex = 6
        'lbl_besteRunde6
        Me.lbl_besteRunde6.Font = New System.Drawing.Font("Microsoft Sans Serif", 36.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_besteRunde6.Location = New System.Drawing.Point(529, 63)
        Me.lbl_besteRunde6.Name = "lbl_besteRunde6"
        Me.lbl_besteRunde6.Size = New System.Drawing.Size(248, 55)
        Me.lbl_besteRunde6.TabIndex = 5
        Me.lbl_besteRunde6.Text = "00:00.000"
        Me.lbl_besteRunde6.TextAlign = System.Drawing.ContentAlignment.TopRight
        'lbl_letzteRunde6
        Me.lbl_letzteRunde6.Font = New System.Drawing.Font("Microsoft Sans Serif", 72.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_letzteRunde6.Location = New System.Drawing.Point(1322, 0)
        Me.lbl_letzteRunde6.Name = "lbl_letzteRunde6"
        Me.lbl_letzteRunde6.Size = New System.Drawing.Size(515, 131)
        Me.lbl_letzteRunde6.TabIndex = 4
        Me.lbl_letzteRunde6.Text = "00:00.000"
        Me.lbl_letzteRunde6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'lbl_tank6
        Me.lbl_tank6.Font = New System.Drawing.Font("Microsoft Sans Serif", 72.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_tank6.Location = New System.Drawing.Point(1064, 0)
        Me.lbl_tank6.Name = "lbl_tank6"
        Me.lbl_tank6.Size = New System.Drawing.Size(207, 131)
        Me.lbl_tank6.TabIndex = 3
        Me.lbl_tank6.Text = "100"
        Me.lbl_tank6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'lbl_Fahrername6
        Me.lbl_Fahrername6.Font = New System.Drawing.Font("Microsoft Sans Serif", 36.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Fahrername6.Location = New System.Drawing.Point(476, 3)
        Me.lbl_Fahrername6.Name = "lbl_Fahrername6"
        Me.lbl_Fahrername6.Size = New System.Drawing.Size(342, 59)
        Me.lbl_Fahrername6.TabIndex = 0
        Me.lbl_Fahrername6.Text = "Fahrername 6"
        'pan_Buttonleiste
        Me.pan_Buttonleiste.BackColor = System.Drawing.SystemColors.Control
        Me.pan_Buttonleiste.Controls.Add(Me.btn_einfahren_starten)
        Me.pan_Buttonleiste.Controls.Add(Me.btn_Strafzeiten)
        Me.pan_Buttonleiste.Controls.Add(Me.btn_Lauf_beenden)
        Me.pan_Buttonleiste.Controls.Add(Me.btn_Chaos_Pause)
        Me.pan_Buttonleiste.Controls.Add(Me.btn_Lauf_abbrechen)
        Me.pan_Buttonleiste.Controls.Add(Me.btn_Lauf_starten)
        Me.pan_Buttonleiste.Location = New System.Drawing.Point(12, 999)
        Me.pan_Buttonleiste.Name = "pan_Buttonleiste"
        Me.pan_Buttonleiste.Size = New System.Drawing.Size(1896, 68)
        Me.pan_Buttonleiste.TabIndex = 12
        'btn_einfahren_starten
        Me.btn_einfahren_starten.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_einfahren_starten.Location = New System.Drawing.Point(996, 15)
        Me.btn_einfahren_starten.Name = "btn_einfahren_starten"
        Me.btn_einfahren_starten.Size = New System.Drawing.Size(171, 48)
        Me.btn_einfahren_starten.TabIndex = 11
        Me.btn_einfahren_starten.Text = "Einfahren START"
        Me.btn_einfahren_starten.UseVisualStyleBackColor = True
        Me.btn_einfahren_starten.Visible = False
        'btn_Strafzeiten
        Me.btn_Strafzeiten.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Strafzeiten.Location = New System.Drawing.Point(819, 15)
        Me.btn_Strafzeiten.Name = "btn_Strafzeiten"
        Me.btn_Strafzeiten.Size = New System.Drawing.Size(171, 48)
        Me.btn_Strafzeiten.TabIndex = 10
        Me.btn_Strafzeiten.Text = "Strafzeiten"
        Me.btn_Strafzeiten.UseVisualStyleBackColor = True
        Me.btn_Strafzeiten.Visible = False
        'btn_Lauf_beenden
        Me.btn_Lauf_beenden.Enabled = False
        Me.btn_Lauf_beenden.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Lauf_beenden.Location = New System.Drawing.Point(642, 15)
        Me.btn_Lauf_beenden.Name = "btn_Lauf_beenden"
        Me.btn_Lauf_beenden.Size = New System.Drawing.Size(171, 48)
        Me.btn_Lauf_beenden.TabIndex = 9
        Me.btn_Lauf_beenden.Text = "Lauf beenden"
        Me.btn_Lauf_beenden.UseVisualStyleBackColor = True
        'btn_Chaos_Pause
        Me.btn_Chaos_Pause.Enabled = False
        Me.btn_Chaos_Pause.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Chaos_Pause.Location = New System.Drawing.Point(465, 15)
        Me.btn_Chaos_Pause.Name = "btn_Chaos_Pause"
        Me.btn_Chaos_Pause.Size = New System.Drawing.Size(171, 48)
        Me.btn_Chaos_Pause.TabIndex = 2
        Me.btn_Chaos_Pause.Text = "Pause / Chaos"
        Me.btn_Chaos_Pause.UseVisualStyleBackColor = True
        'pan_Ampel
        Me.pan_Ampel.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.pan_Ampel.Controls.Add(Me.pic_ampel5)
        Me.pan_Ampel.Controls.Add(Me.pic_ampel4)
        Me.pan_Ampel.Controls.Add(Me.pic_ampel3)
        Me.pan_Ampel.Controls.Add(Me.pic_ampel2)
        Me.pan_Ampel.Controls.Add(Me.pic_ampel1)
        Me.pan_Ampel.Location = New System.Drawing.Point(62, 261)
        Me.pan_Ampel.Name = "pan_Ampel"
        Me.pan_Ampel.Size = New System.Drawing.Size(1757, 373)
        Me.pan_Ampel.TabIndex = 13
        Me.pan_Ampel.Visible = False
        'pic_ampel5
        Me.pic_ampel5.Image = CType(resources.GetObject("pic_ampel5.Image"), System.Drawing.Image)
        Me.pic_ampel5.Location = New System.Drawing.Point(1412, 35)
        Me.pic_ampel5.Name = "pic_ampel5"
        Me.pic_ampel5.Size = New System.Drawing.Size(300, 300)
        Me.pic_ampel5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pic_ampel5.TabIndex = 4
        Me.pic_ampel5.TabStop = False
        'pic_ampel4
        Me.pic_ampel4.Image = CType(resources.GetObject("pic_ampel4.Image"), System.Drawing.Image)
        Me.pic_ampel4.Location = New System.Drawing.Point(1069, 35)
        Me.pic_ampel4.Name = "pic_ampel4"
        Me.pic_ampel4.Size = New System.Drawing.Size(300, 300)
        Me.pic_ampel4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pic_ampel4.TabIndex = 3
        Me.pic_ampel4.TabStop = False
        'pic_ampel3
        Me.pic_ampel3.Image = CType(resources.GetObject("pic_ampel3.Image"), System.Drawing.Image)
        Me.pic_ampel3.Location = New System.Drawing.Point(726, 35)
        Me.pic_ampel3.Name = "pic_ampel3"
        Me.pic_ampel3.Size = New System.Drawing.Size(300, 300)
        Me.pic_ampel3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pic_ampel3.TabIndex = 2
        Me.pic_ampel3.TabStop = False
        'pic_ampel2
        Me.pic_ampel2.Image = CType(resources.GetObject("pic_ampel2.Image"), System.Drawing.Image)
        Me.pic_ampel2.Location = New System.Drawing.Point(383, 35)
        Me.pic_ampel2.Name = "pic_ampel2"
        Me.pic_ampel2.Size = New System.Drawing.Size(300, 300)
        Me.pic_ampel2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pic_ampel2.TabIndex = 1
        Me.pic_ampel2.TabStop = False
        'pic_ampel1
        Me.pic_ampel1.Image = CType(resources.GetObject("pic_ampel1.Image"), System.Drawing.Image)
        Me.pic_ampel1.Location = New System.Drawing.Point(40, 35)
        Me.pic_ampel1.Name = "pic_ampel1"
        Me.pic_ampel1.Size = New System.Drawing.Size(300, 300)
        Me.pic_ampel1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pic_ampel1.TabIndex = 0
        Me.pic_ampel1.TabStop = False
        'tmr_Ampel_R1
        Me.tmr_Ampel_R1.Interval = 2000
        'tmr_Ampel_R2
        Me.tmr_Ampel_R2.Interval = 1000
        'tmr_Ampel_R3
        Me.tmr_Ampel_R3.Interval = 1000
        'tmr_Ampel_R4
        Me.tmr_Ampel_R4.Interval = 1000
        'tmr_Ampel_R5
        Me.tmr_Ampel_R5.Interval = 1000
        'tmr_Ampel_Grün
        Me.tmr_Ampel_Grün.Interval = 2000
        'tmr_Ampel_aus
        Me.tmr_Ampel_aus.Interval = 2000
        'tmr_Chaospuffer
        Me.tmr_Chaospuffer.Interval = 5000
        'tmr_Chaosampel
        Me.tmr_Chaosampel.Interval = 1500
        'tmr_Frühstarterkennung
        Me.tmr_Frühstarterkennung.Interval = 10
        'tmr_Tankfüllen1
        Me.tmr_Tankfüllen1.Interval = 200
        'tmr_Tankfüllen2
        Me.tmr_Tankfüllen2.Interval = 200
        'tmr_Tankfüllen3
        Me.tmr_Tankfüllen3.Interval = 200
        'tmr_Tankfüllen4
        Me.tmr_Tankfüllen4.Interval = 200
        'tmr_Tankfüllen5
        Me.tmr_Tankfüllen5.Interval = 200
        'tmr_Tankfüllen6
        Me.tmr_Tankfüllen6.Interval = 200
        'tmr_Tankwarten1
        Me.tmr_Tankwarten1.Interval = 1000
        'tmr_Tankwarten2
        Me.tmr_Tankwarten2.Interval = 1000
        'tmr_Tankwarten3
        Me.tmr_Tankwarten3.Interval = 1000
        'tmr_Tankwarten4
        Me.tmr_Tankwarten4.Interval = 1000
        'tmr_Tankwarten5
        Me.tmr_Tankwarten5.Interval = 1000
        'tmr_Tankwarten6
        Me.tmr_Tankwarten6.Interval = 1000
        'tmr_Ampelblinken_1
        Me.tmr_Ampelblinken_1.Interval = 500
        'tmr_Ampelblinken_2
        Me.tmr_Ampelblinken_2.Interval = 500
        'tmr_StromStrafe1
        Me.tmr_StromStrafe1.Interval = 1000
        'tmr_StromStrafe2
        Me.tmr_StromStrafe2.Interval = 1000
        'tmr_StromStrafe3
        Me.tmr_StromStrafe3.Interval = 1000
        'tmr_StromStrafe4
        Me.tmr_StromStrafe4.Interval = 1000
        'tmr_StromStrafe5
        Me.tmr_StromStrafe5.Interval = 1000
        'tmr_StromStrafe6
        Me.tmr_StromStrafe6.Interval = 1000
        'tmr_autostart_intervalltraining
        Me.tmr_autostart_intervalltraining.Interval = 500
        'tmr_Tanksound_abspielen
        Me.tmr_Tanksound_abspielen.Interval = 400
        'tmr_CU_Auswertung
        Me.tmr_CU_Auswertung.Interval = 50
        'tmr_CU_Starttaste_2
        Me.tmr_CU_Starttaste_2.Interval = 3000
        'lbl_Frühstart
        Me.lbl_Frühstart.AutoSize = True
        Me.lbl_Frühstart.Font = New System.Drawing.Font("Microsoft Sans Serif", 200.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Frühstart.Location = New System.Drawing.Point(361, 381)
        Me.lbl_Frühstart.Name = "lbl_Frühstart"
        Me.lbl_Frühstart.Size = New System.Drawing.Size(1203, 302)
        Me.lbl_Frühstart.TabIndex = 17
        Me.lbl_Frühstart.Text = "Frühstart"
        'tmr_einfahrtimer
        Me.tmr_einfahrtimer.Interval = 10
        'form_Rennbildschirm
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.SystemColors.ControlDark
        Me.ClientSize = New System.Drawing.Size(1924, 1065)
        Me.Controls.Add(Me.lbl_Frühstart)
        Me.Controls.Add(Me.pan_Ampel)
        Me.Controls.Add(Me.pan_Spur6)
        Me.Controls.Add(Me.pan_Spur5)
        Me.Controls.Add(Me.pan_Spur4)
        Me.Controls.Add(Me.pan_Spur3)
        Me.Controls.Add(Me.pan_Spur2)
        Me.Controls.Add(Me.pan_Uhr)
        Me.Controls.Add(Me.pan_Buttonleiste)
        Me.Controls.Add(Me.pan_Spur1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "form_Rennbildschirm"
        Me.Text = "Rennbildschirm"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.pan_Spur1.ResumeLayout(False)
        Me.pan_spurbilder1.ResumeLayout(False)
        CType(Me.pic_Fahrer1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic_Fahrzeug1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pan_Uhr.ResumeLayout(False)
        Me.pan_Uhr.PerformLayout()
        Me.pan_Spur2.ResumeLayout(False)
        CType(Me.pic_Fahrzeug2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pan_spurbilder2.ResumeLayout(False)
        CType(Me.pic_Fahrer2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pan_Spur3.ResumeLayout(False)
        CType(Me.pic_Fahrzeug3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pan_spurbilder3.ResumeLayout(False)
        CType(Me.pic_Fahrer3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pan_Spur4.ResumeLayout(False)
        CType(Me.pic_Fahrzeug4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pan_spurbilder4.ResumeLayout(False)
        CType(Me.pic_Fahrer4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pan_Spur5.ResumeLayout(False)
        CType(Me.pic_Fahrzeug5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pan_spurbilder5.ResumeLayout(False)
        CType(Me.pic_Fahrer5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pan_Spur6.ResumeLayout(False)
        CType(Me.pic_Fahrzeug6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pan_spurbilder6.ResumeLayout(False)
        CType(Me.pic_Fahrer6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pan_Buttonleiste.ResumeLayout(False)
        Me.pan_Ampel.ResumeLayout(False)
        CType(Me.pic_ampel5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic_ampel4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic_ampel3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic_ampel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic_ampel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
