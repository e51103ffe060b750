<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class form_Hardwareeinstellungen_CU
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(form_Hardwareeinstellungen_CU))
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btn_Startsignal = New System.Windows.Forms.Button()
        Me.btn_Reset = New System.Windows.Forms.Button()
        Me.btn_Version = New System.Windows.Forms.Button()
        Me.lsb_CU_Status = New System.Windows.Forms.ListBox()
        Me.btn_abbrechen = New System.Windows.Forms.Button()
        Me.btn_ok = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.pic_ampel1 = New System.Windows.Forms.PictureBox()
        Me.pic_ampel2 = New System.Windows.Forms.PictureBox()
        Me.pic_ampel3 = New System.Windows.Forms.PictureBox()
        Me.pic_ampel4 = New System.Windows.Forms.PictureBox()
        Me.pic_ampel5 = New System.Windows.Forms.PictureBox()
        Me.lbl_Zähler1 = New System.Windows.Forms.Label()
        Me.lbl_Überschrift_Zähler = New System.Windows.Forms.Label()
        Me.lbl_Zähler2 = New System.Windows.Forms.Label()
        Me.lbl_Zähler3 = New System.Windows.Forms.Label()
        Me.lbl_Zähler4 = New System.Windows.Forms.Label()
        Me.lbl_Zähler5 = New System.Windows.Forms.Label()
        Me.lbl_Zähler6 = New System.Windows.Forms.Label()
        Me.lbl_Zähler7 = New System.Windows.Forms.Label()
        Me.lbl_Überschrift_Zeitstempel = New System.Windows.Forms.Label()
        Me.lbl_Zeitstempel1 = New System.Windows.Forms.Label()
        Me.lbl_Zeitstempel2 = New System.Windows.Forms.Label()
        Me.lbl_Zeitstempel3 = New System.Windows.Forms.Label()
        Me.lbl_Zeitstempel4 = New System.Windows.Forms.Label()
        Me.lbl_Zeitstempel5 = New System.Windows.Forms.Label()
        Me.lbl_Zeitstempel6 = New System.Windows.Forms.Label()
        Me.lbl_Zeitstempel7 = New System.Windows.Forms.Label()
        Me.lbl_Überschrift_Regler = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.lbl_Firmware = New System.Windows.Forms.Label()
        Me.btn_Abfrage_Start = New System.Windows.Forms.Button()
        Me.lsb_CU_Antwort = New System.Windows.Forms.ListBox()
        Me.tmr_CU_Einstellungen = New System.Windows.Forms.Timer(Me.components)
        Me.btn_Abfrage_Stop = New System.Windows.Forms.Button()
        Me.tmr_Abfrage_Zieldurchfahrt = New System.Windows.Forms.Timer(Me.components)
        Me.MenuStrip_CU = New System.Windows.Forms.MenuStrip()
        Me.LizenzschlüsselToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CUBefehleSendenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EinrichtungsassistentToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.COM_PortsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListeNeuErstellenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.COMPortWählenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripComboBox2 = New System.Windows.Forms.ToolStripComboBox()
        Me.txt_COMPORT = New System.Windows.Forms.TextBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lbl_Tankwert7 = New System.Windows.Forms.Label()
        Me.lbl_Tankwert6 = New System.Windows.Forms.Label()
        Me.lbl_Tankwert5 = New System.Windows.Forms.Label()
        Me.lbl_Tankwert4 = New System.Windows.Forms.Label()
        Me.lbl_Tankwert3 = New System.Windows.Forms.Label()
        Me.lbl_Tankwert2 = New System.Windows.Forms.Label()
        Me.lbl_Tankwert1 = New System.Windows.Forms.Label()
        Me.lbl_Tankwert = New System.Windows.Forms.Label()
        Me.grp_CU_Befehl_erstellen = New System.Windows.Forms.GroupBox()
        Me.btn_Runden_senden = New System.Windows.Forms.Button()
        Me.lbl_Runden = New System.Windows.Forms.Label()
        Me.txt_Runden = New System.Windows.Forms.TextBox()
        Me.btn_ausblenden = New System.Windows.Forms.Button()
        Me.btn_Befehl_erstellen = New System.Windows.Forms.Button()
        Me.btn_senden = New System.Windows.Forms.Button()
        Me.btn_löschen = New System.Windows.Forms.Button()
        Me.lbl_J_Befehl = New System.Windows.Forms.Label()
        Me.txt_J_Befehl = New System.Windows.Forms.TextBox()
        Me.lbl_Wiederholung = New System.Windows.Forms.Label()
        Me.txt_Wiederholung = New System.Windows.Forms.TextBox()
        Me.lbl_Daten = New System.Windows.Forms.Label()
        Me.txt_Daten = New System.Windows.Forms.TextBox()
        Me.lbl_Wert = New System.Windows.Forms.Label()
        Me.txt_Wert = New System.Windows.Forms.TextBox()
        Me.lbl_Befehl = New System.Windows.Forms.Label()
        Me.txt_Befehl = New System.Windows.Forms.TextBox()
        CType(Me.pic_ampel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic_ampel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic_ampel3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic_ampel4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic_ampel5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip_CU.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.grp_CU_Befehl_erstellen.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(692, 45)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(121, 24)
        Me.Label2.TabIndex = 47
        Me.Label2.Text = "Statusfenster:"
        '
        'btn_Startsignal
        '
        Me.btn_Startsignal.Location = New System.Drawing.Point(696, 540)
        Me.btn_Startsignal.Name = "btn_Startsignal"
        Me.btn_Startsignal.Size = New System.Drawing.Size(314, 44)
        Me.btn_Startsignal.TabIndex = 46
        Me.btn_Startsignal.Text = "Starttaste"
        Me.btn_Startsignal.UseVisualStyleBackColor = True
        '
        'btn_Reset
        '
        Me.btn_Reset.Location = New System.Drawing.Point(856, 485)
        Me.btn_Reset.Name = "btn_Reset"
        Me.btn_Reset.Size = New System.Drawing.Size(154, 45)
        Me.btn_Reset.TabIndex = 44
        Me.btn_Reset.Text = "Reset"
        Me.btn_Reset.UseVisualStyleBackColor = True
        '
        'btn_Version
        '
        Me.btn_Version.Location = New System.Drawing.Point(696, 485)
        Me.btn_Version.Name = "btn_Version"
        Me.btn_Version.Size = New System.Drawing.Size(154, 45)
        Me.btn_Version.TabIndex = 43
        Me.btn_Version.Text = "Version"
        Me.btn_Version.UseVisualStyleBackColor = True
        '
        'lsb_CU_Status
        '
        Me.lsb_CU_Status.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lsb_CU_Status.ItemHeight = 20
        Me.lsb_CU_Status.Location = New System.Drawing.Point(680, 74)
        Me.lsb_CU_Status.Name = "lsb_CU_Status"
        Me.lsb_CU_Status.Size = New System.Drawing.Size(348, 164)
        Me.lsb_CU_Status.TabIndex = 42
        '
        'btn_abbrechen
        '
        Me.btn_abbrechen.Location = New System.Drawing.Point(697, 656)
        Me.btn_abbrechen.Name = "btn_abbrechen"
        Me.btn_abbrechen.Size = New System.Drawing.Size(156, 69)
        Me.btn_abbrechen.TabIndex = 41
        Me.btn_abbrechen.Text = "abbrechen"
        Me.btn_abbrechen.UseVisualStyleBackColor = True
        '
        'btn_ok
        '
        Me.btn_ok.Location = New System.Drawing.Point(872, 656)
        Me.btn_ok.Name = "btn_ok"
        Me.btn_ok.Size = New System.Drawing.Size(156, 69)
        Me.btn_ok.TabIndex = 40
        Me.btn_ok.Text = "OK"
        Me.btn_ok.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(47, 50)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(98, 24)
        Me.Label1.TabIndex = 38
        Me.Label1.Text = "COM-Port:"
        '
        'pic_ampel1
        '
        Me.pic_ampel1.Image = CType(resources.GetObject("pic_ampel1.Image"), System.Drawing.Image)
        Me.pic_ampel1.Location = New System.Drawing.Point(53, 147)
        Me.pic_ampel1.Name = "pic_ampel1"
        Me.pic_ampel1.Size = New System.Drawing.Size(70, 70)
        Me.pic_ampel1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pic_ampel1.TabIndex = 49
        Me.pic_ampel1.TabStop = False
        '
        'pic_ampel2
        '
        Me.pic_ampel2.Image = CType(resources.GetObject("pic_ampel2.Image"), System.Drawing.Image)
        Me.pic_ampel2.Location = New System.Drawing.Point(168, 147)
        Me.pic_ampel2.Name = "pic_ampel2"
        Me.pic_ampel2.Size = New System.Drawing.Size(70, 70)
        Me.pic_ampel2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pic_ampel2.TabIndex = 50
        Me.pic_ampel2.TabStop = False
        '
        'pic_ampel3
        '
        Me.pic_ampel3.Image = CType(resources.GetObject("pic_ampel3.Image"), System.Drawing.Image)
        Me.pic_ampel3.Location = New System.Drawing.Point(283, 147)
        Me.pic_ampel3.Name = "pic_ampel3"
        Me.pic_ampel3.Size = New System.Drawing.Size(70, 70)
        Me.pic_ampel3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pic_ampel3.TabIndex = 51
        Me.pic_ampel3.TabStop = False
        '
        'pic_ampel4
        '
        Me.pic_ampel4.Image = CType(resources.GetObject("pic_ampel4.Image"), System.Drawing.Image)
        Me.pic_ampel4.Location = New System.Drawing.Point(398, 147)
        Me.pic_ampel4.Name = "pic_ampel4"
        Me.pic_ampel4.Size = New System.Drawing.Size(70, 70)
        Me.pic_ampel4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pic_ampel4.TabIndex = 52
        Me.pic_ampel4.TabStop = False
        '
        'pic_ampel5
        '
        Me.pic_ampel5.Image = CType(resources.GetObject("pic_ampel5.Image"), System.Drawing.Image)
        Me.pic_ampel5.Location = New System.Drawing.Point(513, 147)
        Me.pic_ampel5.Name = "pic_ampel5"
        Me.pic_ampel5.Size = New System.Drawing.Size(70, 70)
        Me.pic_ampel5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pic_ampel5.TabIndex = 53
        Me.pic_ampel5.TabStop = False
        '
        'lbl_Zähler1
        '
        Me.lbl_Zähler1.AutoSize = True
        Me.lbl_Zähler1.Font = New System.Drawing.Font("Microsoft Sans Serif", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Zähler1.Location = New System.Drawing.Point(144, 80)
        Me.lbl_Zähler1.Name = "lbl_Zähler1"
        Me.lbl_Zähler1.Size = New System.Drawing.Size(40, 42)
        Me.lbl_Zähler1.TabIndex = 54
        Me.lbl_Zähler1.Text = "0"
        '
        'lbl_Überschrift_Zähler
        '
        Me.lbl_Überschrift_Zähler.AutoSize = True
        Me.lbl_Überschrift_Zähler.Location = New System.Drawing.Point(132, 28)
        Me.lbl_Überschrift_Zähler.Name = "lbl_Überschrift_Zähler"
        Me.lbl_Überschrift_Zähler.Size = New System.Drawing.Size(64, 24)
        Me.lbl_Überschrift_Zähler.TabIndex = 55
        Me.lbl_Überschrift_Zähler.Text = "Zähler"
        '
        'lbl_Zähler2
        '
        Me.lbl_Zähler2.AutoSize = True
        Me.lbl_Zähler2.Font = New System.Drawing.Font("Microsoft Sans Serif", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Zähler2.Location = New System.Drawing.Point(144, 141)
        Me.lbl_Zähler2.Name = "lbl_Zähler2"
        Me.lbl_Zähler2.Size = New System.Drawing.Size(40, 42)
        Me.lbl_Zähler2.TabIndex = 56
        Me.lbl_Zähler2.Text = "0"
        '
        'lbl_Zähler3
        '
        Me.lbl_Zähler3.AutoSize = True
        Me.lbl_Zähler3.Font = New System.Drawing.Font("Microsoft Sans Serif", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Zähler3.Location = New System.Drawing.Point(144, 202)
        Me.lbl_Zähler3.Name = "lbl_Zähler3"
        Me.lbl_Zähler3.Size = New System.Drawing.Size(40, 42)
        Me.lbl_Zähler3.TabIndex = 57
        Me.lbl_Zähler3.Text = "0"
        '
        'lbl_Zähler4
        '
        Me.lbl_Zähler4.AutoSize = True
        Me.lbl_Zähler4.Font = New System.Drawing.Font("Microsoft Sans Serif", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Zähler4.Location = New System.Drawing.Point(144, 263)
        Me.lbl_Zähler4.Name = "lbl_Zähler4"
        Me.lbl_Zähler4.Size = New System.Drawing.Size(40, 42)
        Me.lbl_Zähler4.TabIndex = 58
        Me.lbl_Zähler4.Text = "0"
        '
        'lbl_Zähler5
        '
        Me.lbl_Zähler5.AutoSize = True
        Me.lbl_Zähler5.Font = New System.Drawing.Font("Microsoft Sans Serif", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Zähler5.Location = New System.Drawing.Point(144, 324)
        Me.lbl_Zähler5.Name = "lbl_Zähler5"
        Me.lbl_Zähler5.Size = New System.Drawing.Size(40, 42)
        Me.lbl_Zähler5.TabIndex = 59
        Me.lbl_Zähler5.Text = "0"
        '
        'lbl_Zähler6
        '
        Me.lbl_Zähler6.AutoSize = True
        Me.lbl_Zähler6.Font = New System.Drawing.Font("Microsoft Sans Serif", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Zähler6.Location = New System.Drawing.Point(144, 385)
        Me.lbl_Zähler6.Name = "lbl_Zähler6"
        Me.lbl_Zähler6.Size = New System.Drawing.Size(40, 42)
        Me.lbl_Zähler6.TabIndex = 60
        Me.lbl_Zähler6.Text = "0"
        '
        'lbl_Zähler7
        '
        Me.lbl_Zähler7.AutoSize = True
        Me.lbl_Zähler7.Font = New System.Drawing.Font("Microsoft Sans Serif", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Zähler7.Location = New System.Drawing.Point(144, 446)
        Me.lbl_Zähler7.Name = "lbl_Zähler7"
        Me.lbl_Zähler7.Size = New System.Drawing.Size(40, 42)
        Me.lbl_Zähler7.TabIndex = 61
        Me.lbl_Zähler7.Text = "0"
        Me.lbl_Zähler7.Visible = False
        '
        'lbl_Überschrift_Zeitstempel
        '
        Me.lbl_Überschrift_Zeitstempel.AutoSize = True
        Me.lbl_Überschrift_Zeitstempel.Location = New System.Drawing.Point(280, 28)
        Me.lbl_Überschrift_Zeitstempel.Name = "lbl_Überschrift_Zeitstempel"
        Me.lbl_Überschrift_Zeitstempel.Size = New System.Drawing.Size(107, 24)
        Me.lbl_Überschrift_Zeitstempel.TabIndex = 62
        Me.lbl_Überschrift_Zeitstempel.Text = "Zeitstempel"
        '
        'lbl_Zeitstempel1
        '
        Me.lbl_Zeitstempel1.AutoSize = True
        Me.lbl_Zeitstempel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Zeitstempel1.Location = New System.Drawing.Point(230, 80)
        Me.lbl_Zeitstempel1.Name = "lbl_Zeitstempel1"
        Me.lbl_Zeitstempel1.Size = New System.Drawing.Size(194, 42)
        Me.lbl_Zeitstempel1.TabIndex = 63
        Me.lbl_Zeitstempel1.Text = "00:00,000"
        '
        'lbl_Zeitstempel2
        '
        Me.lbl_Zeitstempel2.AutoSize = True
        Me.lbl_Zeitstempel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Zeitstempel2.Location = New System.Drawing.Point(230, 141)
        Me.lbl_Zeitstempel2.Name = "lbl_Zeitstempel2"
        Me.lbl_Zeitstempel2.Size = New System.Drawing.Size(194, 42)
        Me.lbl_Zeitstempel2.TabIndex = 64
        Me.lbl_Zeitstempel2.Text = "00:00,000"
        '
        'lbl_Zeitstempel3
        '
        Me.lbl_Zeitstempel3.AutoSize = True
        Me.lbl_Zeitstempel3.Font = New System.Drawing.Font("Microsoft Sans Serif", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Zeitstempel3.Location = New System.Drawing.Point(230, 202)
        Me.lbl_Zeitstempel3.Name = "lbl_Zeitstempel3"
        Me.lbl_Zeitstempel3.Size = New System.Drawing.Size(194, 42)
        Me.lbl_Zeitstempel3.TabIndex = 65
        Me.lbl_Zeitstempel3.Text = "00:00,000"
        '
        'lbl_Zeitstempel4
        '
        Me.lbl_Zeitstempel4.AutoSize = True
        Me.lbl_Zeitstempel4.Font = New System.Drawing.Font("Microsoft Sans Serif", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Zeitstempel4.Location = New System.Drawing.Point(230, 263)
        Me.lbl_Zeitstempel4.Name = "lbl_Zeitstempel4"
        Me.lbl_Zeitstempel4.Size = New System.Drawing.Size(194, 42)
        Me.lbl_Zeitstempel4.TabIndex = 66
        Me.lbl_Zeitstempel4.Text = "00:00,000"
        '
        'lbl_Zeitstempel5
        '
        Me.lbl_Zeitstempel5.AutoSize = True
        Me.lbl_Zeitstempel5.Font = New System.Drawing.Font("Microsoft Sans Serif", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Zeitstempel5.Location = New System.Drawing.Point(230, 324)
        Me.lbl_Zeitstempel5.Name = "lbl_Zeitstempel5"
        Me.lbl_Zeitstempel5.Size = New System.Drawing.Size(194, 42)
        Me.lbl_Zeitstempel5.TabIndex = 67
        Me.lbl_Zeitstempel5.Text = "00:00,000"
        '
        'lbl_Zeitstempel6
        '
        Me.lbl_Zeitstempel6.AutoSize = True
        Me.lbl_Zeitstempel6.Font = New System.Drawing.Font("Microsoft Sans Serif", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Zeitstempel6.Location = New System.Drawing.Point(230, 385)
        Me.lbl_Zeitstempel6.Name = "lbl_Zeitstempel6"
        Me.lbl_Zeitstempel6.Size = New System.Drawing.Size(194, 42)
        Me.lbl_Zeitstempel6.TabIndex = 68
        Me.lbl_Zeitstempel6.Text = "00:00,000"
        '
        'lbl_Zeitstempel7
        '
        Me.lbl_Zeitstempel7.AutoSize = True
        Me.lbl_Zeitstempel7.Font = New System.Drawing.Font("Microsoft Sans Serif", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Zeitstempel7.Location = New System.Drawing.Point(230, 446)
        Me.lbl_Zeitstempel7.Name = "lbl_Zeitstempel7"
        Me.lbl_Zeitstempel7.Size = New System.Drawing.Size(194, 42)
        Me.lbl_Zeitstempel7.TabIndex = 69
        Me.lbl_Zeitstempel7.Text = "00:00,000"
        Me.lbl_Zeitstempel7.Visible = False
        '
        'lbl_Überschrift_Regler
        '
        Me.lbl_Überschrift_Regler.AutoSize = True
        Me.lbl_Überschrift_Regler.Location = New System.Drawing.Point(34, 28)
        Me.lbl_Überschrift_Regler.Name = "lbl_Überschrift_Regler"
        Me.lbl_Überschrift_Regler.Size = New System.Drawing.Size(66, 24)
        Me.lbl_Überschrift_Regler.TabIndex = 70
        Me.lbl_Überschrift_Regler.Text = "Regler"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(45, 88)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(32, 33)
        Me.Label16.TabIndex = 71
        Me.Label16.Text = "1"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(45, 149)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(32, 33)
        Me.Label17.TabIndex = 72
        Me.Label17.Text = "2"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(45, 210)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(32, 33)
        Me.Label18.TabIndex = 73
        Me.Label18.Text = "3"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(45, 271)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(32, 33)
        Me.Label19.TabIndex = 74
        Me.Label19.Text = "4"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(45, 332)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(32, 33)
        Me.Label20.TabIndex = 75
        Me.Label20.Text = "5"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(45, 393)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(32, 33)
        Me.Label21.TabIndex = 76
        Me.Label21.Text = "6"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(45, 454)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(57, 33)
        Me.Label22.TabIndex = 77
        Me.Label22.Text = "SC"
        Me.Label22.Visible = False
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(693, 428)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(125, 24)
        Me.Label23.TabIndex = 78
        Me.Label23.Text = "Firmware CU:"
        '
        'lbl_Firmware
        '
        Me.lbl_Firmware.AutoSize = True
        Me.lbl_Firmware.Location = New System.Drawing.Point(824, 428)
        Me.lbl_Firmware.Name = "lbl_Firmware"
        Me.lbl_Firmware.Size = New System.Drawing.Size(99, 24)
        Me.lbl_Firmware.TabIndex = 79
        Me.lbl_Firmware.Text = "unbekannt"
        '
        'btn_Abfrage_Start
        '
        Me.btn_Abfrage_Start.Location = New System.Drawing.Point(697, 594)
        Me.btn_Abfrage_Start.Name = "btn_Abfrage_Start"
        Me.btn_Abfrage_Start.Size = New System.Drawing.Size(153, 34)
        Me.btn_Abfrage_Start.TabIndex = 80
        Me.btn_Abfrage_Start.Text = "Abfrage Start"
        Me.btn_Abfrage_Start.UseVisualStyleBackColor = True
        '
        'lsb_CU_Antwort
        '
        Me.lsb_CU_Antwort.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lsb_CU_Antwort.ItemHeight = 20
        Me.lsb_CU_Antwort.Location = New System.Drawing.Point(680, 244)
        Me.lsb_CU_Antwort.Name = "lsb_CU_Antwort"
        Me.lsb_CU_Antwort.Size = New System.Drawing.Size(348, 164)
        Me.lsb_CU_Antwort.TabIndex = 81
        '
        'tmr_CU_Einstellungen
        '
        Me.tmr_CU_Einstellungen.Interval = 50
        '
        'btn_Abfrage_Stop
        '
        Me.btn_Abfrage_Stop.Location = New System.Drawing.Point(857, 594)
        Me.btn_Abfrage_Stop.Name = "btn_Abfrage_Stop"
        Me.btn_Abfrage_Stop.Size = New System.Drawing.Size(153, 34)
        Me.btn_Abfrage_Stop.TabIndex = 82
        Me.btn_Abfrage_Stop.Text = "Abfrage Stop"
        Me.btn_Abfrage_Stop.UseVisualStyleBackColor = True
        '
        'tmr_Abfrage_Zieldurchfahrt
        '
        '
        'MenuStrip_CU
        '
        Me.MenuStrip_CU.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuStrip_CU.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LizenzschlüsselToolStripMenuItem, Me.CUBefehleSendenToolStripMenuItem, Me.EinrichtungsassistentToolStripMenuItem, Me.COM_PortsToolStripMenuItem})
        Me.MenuStrip_CU.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip_CU.Name = "MenuStrip_CU"
        Me.MenuStrip_CU.Size = New System.Drawing.Size(1075, 33)
        Me.MenuStrip_CU.TabIndex = 84
        Me.MenuStrip_CU.Text = "MenuStrip1"
        '
        'LizenzschlüsselToolStripMenuItem
        '
        Me.LizenzschlüsselToolStripMenuItem.Name = "LizenzschlüsselToolStripMenuItem"
        Me.LizenzschlüsselToolStripMenuItem.Size = New System.Drawing.Size(152, 29)
        Me.LizenzschlüsselToolStripMenuItem.Text = "Lizenzschlüssel"
        '
        'CUBefehleSendenToolStripMenuItem
        '
        Me.CUBefehleSendenToolStripMenuItem.Name = "CUBefehleSendenToolStripMenuItem"
        Me.CUBefehleSendenToolStripMenuItem.Size = New System.Drawing.Size(186, 29)
        Me.CUBefehleSendenToolStripMenuItem.Text = "CU-Befehle senden"
        '
        'EinrichtungsassistentToolStripMenuItem
        '
        Me.EinrichtungsassistentToolStripMenuItem.Name = "EinrichtungsassistentToolStripMenuItem"
        Me.EinrichtungsassistentToolStripMenuItem.Size = New System.Drawing.Size(201, 29)
        Me.EinrichtungsassistentToolStripMenuItem.Text = "Einrichtungsassistent"
        '
        'COM_PortsToolStripMenuItem
        '
        Me.COM_PortsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ListeNeuErstellenToolStripMenuItem, Me.COMPortWählenToolStripMenuItem})
        Me.COM_PortsToolStripMenuItem.Name = "COM_PortsToolStripMenuItem"
        Me.COM_PortsToolStripMenuItem.Size = New System.Drawing.Size(116, 29)
        Me.COM_PortsToolStripMenuItem.Text = "COM-Ports"
        '
        'ListeNeuErstellenToolStripMenuItem
        '
        Me.ListeNeuErstellenToolStripMenuItem.Name = "ListeNeuErstellenToolStripMenuItem"
        Me.ListeNeuErstellenToolStripMenuItem.Size = New System.Drawing.Size(236, 30)
        Me.ListeNeuErstellenToolStripMenuItem.Text = "Liste neu erstellen"
        '
        'COMPortWählenToolStripMenuItem
        '
        Me.COMPortWählenToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripComboBox2})
        Me.COMPortWählenToolStripMenuItem.Name = "COMPortWählenToolStripMenuItem"
        Me.COMPortWählenToolStripMenuItem.Size = New System.Drawing.Size(236, 30)
        Me.COMPortWählenToolStripMenuItem.Text = "COM-Port wählen"
        '
        'ToolStripComboBox2
        '
        Me.ToolStripComboBox2.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripComboBox2.Name = "ToolStripComboBox2"
        Me.ToolStripComboBox2.Size = New System.Drawing.Size(121, 33)
        '
        'txt_COMPORT
        '
        Me.txt_COMPORT.Location = New System.Drawing.Point(151, 47)
        Me.txt_COMPORT.Name = "txt_COMPORT"
        Me.txt_COMPORT.ReadOnly = True
        Me.txt_COMPORT.Size = New System.Drawing.Size(125, 29)
        Me.txt_COMPORT.TabIndex = 85
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.lbl_Tankwert7)
        Me.Panel1.Controls.Add(Me.lbl_Tankwert6)
        Me.Panel1.Controls.Add(Me.lbl_Tankwert5)
        Me.Panel1.Controls.Add(Me.lbl_Tankwert4)
        Me.Panel1.Controls.Add(Me.lbl_Tankwert3)
        Me.Panel1.Controls.Add(Me.lbl_Tankwert2)
        Me.Panel1.Controls.Add(Me.lbl_Tankwert1)
        Me.Panel1.Controls.Add(Me.lbl_Tankwert)
        Me.Panel1.Controls.Add(Me.Label22)
        Me.Panel1.Controls.Add(Me.Label21)
        Me.Panel1.Controls.Add(Me.Label20)
        Me.Panel1.Controls.Add(Me.Label19)
        Me.Panel1.Controls.Add(Me.Label18)
        Me.Panel1.Controls.Add(Me.Label17)
        Me.Panel1.Controls.Add(Me.Label16)
        Me.Panel1.Controls.Add(Me.lbl_Überschrift_Regler)
        Me.Panel1.Controls.Add(Me.lbl_Zeitstempel7)
        Me.Panel1.Controls.Add(Me.lbl_Zeitstempel6)
        Me.Panel1.Controls.Add(Me.lbl_Zeitstempel5)
        Me.Panel1.Controls.Add(Me.lbl_Zeitstempel4)
        Me.Panel1.Controls.Add(Me.lbl_Zeitstempel3)
        Me.Panel1.Controls.Add(Me.lbl_Zeitstempel2)
        Me.Panel1.Controls.Add(Me.lbl_Zeitstempel1)
        Me.Panel1.Controls.Add(Me.lbl_Überschrift_Zeitstempel)
        Me.Panel1.Controls.Add(Me.lbl_Zähler7)
        Me.Panel1.Controls.Add(Me.lbl_Zähler6)
        Me.Panel1.Controls.Add(Me.lbl_Zähler5)
        Me.Panel1.Controls.Add(Me.lbl_Zähler4)
        Me.Panel1.Controls.Add(Me.lbl_Zähler3)
        Me.Panel1.Controls.Add(Me.lbl_Zähler2)
        Me.Panel1.Controls.Add(Me.lbl_Überschrift_Zähler)
        Me.Panel1.Controls.Add(Me.lbl_Zähler1)
        Me.Panel1.Location = New System.Drawing.Point(19, 255)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(590, 502)
        Me.Panel1.TabIndex = 86
        '
        'lbl_Tankwert7
        '
        Me.lbl_Tankwert7.AutoSize = True
        Me.lbl_Tankwert7.Font = New System.Drawing.Font("Microsoft Sans Serif", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Tankwert7.Location = New System.Drawing.Point(471, 445)
        Me.lbl_Tankwert7.Name = "lbl_Tankwert7"
        Me.lbl_Tankwert7.Size = New System.Drawing.Size(44, 42)
        Me.lbl_Tankwert7.TabIndex = 102
        Me.lbl_Tankwert7.Text = "--"
        Me.lbl_Tankwert7.Visible = False
        '
        'lbl_Tankwert6
        '
        Me.lbl_Tankwert6.AutoSize = True
        Me.lbl_Tankwert6.Font = New System.Drawing.Font("Microsoft Sans Serif", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Tankwert6.Location = New System.Drawing.Point(471, 384)
        Me.lbl_Tankwert6.Name = "lbl_Tankwert6"
        Me.lbl_Tankwert6.Size = New System.Drawing.Size(44, 42)
        Me.lbl_Tankwert6.TabIndex = 101
        Me.lbl_Tankwert6.Text = "--"
        '
        'lbl_Tankwert5
        '
        Me.lbl_Tankwert5.AutoSize = True
        Me.lbl_Tankwert5.Font = New System.Drawing.Font("Microsoft Sans Serif", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Tankwert5.Location = New System.Drawing.Point(471, 324)
        Me.lbl_Tankwert5.Name = "lbl_Tankwert5"
        Me.lbl_Tankwert5.Size = New System.Drawing.Size(44, 42)
        Me.lbl_Tankwert5.TabIndex = 100
        Me.lbl_Tankwert5.Text = "--"
        '
        'lbl_Tankwert4
        '
        Me.lbl_Tankwert4.AutoSize = True
        Me.lbl_Tankwert4.Font = New System.Drawing.Font("Microsoft Sans Serif", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Tankwert4.Location = New System.Drawing.Point(471, 263)
        Me.lbl_Tankwert4.Name = "lbl_Tankwert4"
        Me.lbl_Tankwert4.Size = New System.Drawing.Size(44, 42)
        Me.lbl_Tankwert4.TabIndex = 99
        Me.lbl_Tankwert4.Text = "--"
        '
        'lbl_Tankwert3
        '
        Me.lbl_Tankwert3.AutoSize = True
        Me.lbl_Tankwert3.Font = New System.Drawing.Font("Microsoft Sans Serif", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Tankwert3.Location = New System.Drawing.Point(471, 202)
        Me.lbl_Tankwert3.Name = "lbl_Tankwert3"
        Me.lbl_Tankwert3.Size = New System.Drawing.Size(44, 42)
        Me.lbl_Tankwert3.TabIndex = 98
        Me.lbl_Tankwert3.Text = "--"
        '
        'lbl_Tankwert2
        '
        Me.lbl_Tankwert2.AutoSize = True
        Me.lbl_Tankwert2.Font = New System.Drawing.Font("Microsoft Sans Serif", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Tankwert2.Location = New System.Drawing.Point(471, 140)
        Me.lbl_Tankwert2.Name = "lbl_Tankwert2"
        Me.lbl_Tankwert2.Size = New System.Drawing.Size(44, 42)
        Me.lbl_Tankwert2.TabIndex = 97
        Me.lbl_Tankwert2.Text = "--"
        '
        'lbl_Tankwert1
        '
        Me.lbl_Tankwert1.AutoSize = True
        Me.lbl_Tankwert1.Font = New System.Drawing.Font("Microsoft Sans Serif", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Tankwert1.Location = New System.Drawing.Point(471, 80)
        Me.lbl_Tankwert1.Name = "lbl_Tankwert1"
        Me.lbl_Tankwert1.Size = New System.Drawing.Size(44, 42)
        Me.lbl_Tankwert1.TabIndex = 96
        Me.lbl_Tankwert1.Text = "--"
        '
        'lbl_Tankwert
        '
        Me.lbl_Tankwert.AutoSize = True
        Me.lbl_Tankwert.Location = New System.Drawing.Point(460, 28)
        Me.lbl_Tankwert.Name = "lbl_Tankwert"
        Me.lbl_Tankwert.Size = New System.Drawing.Size(87, 24)
        Me.lbl_Tankwert.TabIndex = 95
        Me.lbl_Tankwert.Text = "Tankwert"
        '
        'grp_CU_Befehl_erstellen
        '
        Me.grp_CU_Befehl_erstellen.Controls.Add(Me.btn_Runden_senden)
        Me.grp_CU_Befehl_erstellen.Controls.Add(Me.lbl_Runden)
        Me.grp_CU_Befehl_erstellen.Controls.Add(Me.txt_Runden)
        Me.grp_CU_Befehl_erstellen.Controls.Add(Me.btn_ausblenden)
        Me.grp_CU_Befehl_erstellen.Controls.Add(Me.btn_Befehl_erstellen)
        Me.grp_CU_Befehl_erstellen.Controls.Add(Me.btn_senden)
        Me.grp_CU_Befehl_erstellen.Controls.Add(Me.btn_löschen)
        Me.grp_CU_Befehl_erstellen.Controls.Add(Me.lbl_J_Befehl)
        Me.grp_CU_Befehl_erstellen.Controls.Add(Me.txt_J_Befehl)
        Me.grp_CU_Befehl_erstellen.Controls.Add(Me.lbl_Wiederholung)
        Me.grp_CU_Befehl_erstellen.Controls.Add(Me.txt_Wiederholung)
        Me.grp_CU_Befehl_erstellen.Controls.Add(Me.lbl_Daten)
        Me.grp_CU_Befehl_erstellen.Controls.Add(Me.txt_Daten)
        Me.grp_CU_Befehl_erstellen.Controls.Add(Me.lbl_Wert)
        Me.grp_CU_Befehl_erstellen.Controls.Add(Me.txt_Wert)
        Me.grp_CU_Befehl_erstellen.Controls.Add(Me.lbl_Befehl)
        Me.grp_CU_Befehl_erstellen.Controls.Add(Me.txt_Befehl)
        Me.grp_CU_Befehl_erstellen.Location = New System.Drawing.Point(25, 268)
        Me.grp_CU_Befehl_erstellen.Name = "grp_CU_Befehl_erstellen"
        Me.grp_CU_Befehl_erstellen.Size = New System.Drawing.Size(584, 470)
        Me.grp_CU_Befehl_erstellen.TabIndex = 87
        Me.grp_CU_Befehl_erstellen.TabStop = False
        Me.grp_CU_Befehl_erstellen.Text = "Befehle für die Control Unit erstellen und senden:"
        Me.grp_CU_Befehl_erstellen.Visible = False
        '
        'btn_Runden_senden
        '
        Me.btn_Runden_senden.Location = New System.Drawing.Point(394, 160)
        Me.btn_Runden_senden.Name = "btn_Runden_senden"
        Me.btn_Runden_senden.Size = New System.Drawing.Size(164, 53)
        Me.btn_Runden_senden.TabIndex = 16
        Me.btn_Runden_senden.Text = "Runden senden"
        Me.btn_Runden_senden.UseVisualStyleBackColor = True
        '
        'lbl_Runden
        '
        Me.lbl_Runden.AutoSize = True
        Me.lbl_Runden.Location = New System.Drawing.Point(284, 155)
        Me.lbl_Runden.Name = "lbl_Runden"
        Me.lbl_Runden.Size = New System.Drawing.Size(78, 24)
        Me.lbl_Runden.TabIndex = 22
        Me.lbl_Runden.Text = "Runden"
        '
        'txt_Runden
        '
        Me.txt_Runden.Location = New System.Drawing.Point(278, 184)
        Me.txt_Runden.Name = "txt_Runden"
        Me.txt_Runden.Size = New System.Drawing.Size(95, 29)
        Me.txt_Runden.TabIndex = 15
        '
        'btn_ausblenden
        '
        Me.btn_ausblenden.Location = New System.Drawing.Point(394, 270)
        Me.btn_ausblenden.Margin = New System.Windows.Forms.Padding(6)
        Me.btn_ausblenden.Name = "btn_ausblenden"
        Me.btn_ausblenden.Size = New System.Drawing.Size(164, 76)
        Me.btn_ausblenden.TabIndex = 19
        Me.btn_ausblenden.Text = "ausblenden"
        Me.btn_ausblenden.UseVisualStyleBackColor = True
        '
        'btn_Befehl_erstellen
        '
        Me.btn_Befehl_erstellen.Location = New System.Drawing.Point(209, 270)
        Me.btn_Befehl_erstellen.Margin = New System.Windows.Forms.Padding(6)
        Me.btn_Befehl_erstellen.Name = "btn_Befehl_erstellen"
        Me.btn_Befehl_erstellen.Size = New System.Drawing.Size(164, 76)
        Me.btn_Befehl_erstellen.TabIndex = 18
        Me.btn_Befehl_erstellen.Text = "Befehl erstellen"
        Me.btn_Befehl_erstellen.UseVisualStyleBackColor = True
        '
        'btn_senden
        '
        Me.btn_senden.Location = New System.Drawing.Point(25, 270)
        Me.btn_senden.Margin = New System.Windows.Forms.Padding(6)
        Me.btn_senden.Name = "btn_senden"
        Me.btn_senden.Size = New System.Drawing.Size(164, 76)
        Me.btn_senden.TabIndex = 17
        Me.btn_senden.Text = "Befehl erstellen und senden"
        Me.btn_senden.UseVisualStyleBackColor = True
        '
        'btn_löschen
        '
        Me.btn_löschen.Location = New System.Drawing.Point(25, 377)
        Me.btn_löschen.Name = "btn_löschen"
        Me.btn_löschen.Size = New System.Drawing.Size(533, 37)
        Me.btn_löschen.TabIndex = 20
        Me.btn_löschen.Text = "Eingaben löschen"
        Me.btn_löschen.UseVisualStyleBackColor = True
        '
        'lbl_J_Befehl
        '
        Me.lbl_J_Befehl.AutoSize = True
        Me.lbl_J_Befehl.Location = New System.Drawing.Point(54, 155)
        Me.lbl_J_Befehl.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lbl_J_Befehl.Name = "lbl_J_Befehl"
        Me.lbl_J_Befehl.Size = New System.Drawing.Size(78, 24)
        Me.lbl_J_Befehl.TabIndex = 15
        Me.lbl_J_Befehl.Text = "J-Befehl"
        '
        'txt_J_Befehl
        '
        Me.txt_J_Befehl.Location = New System.Drawing.Point(59, 184)
        Me.txt_J_Befehl.Margin = New System.Windows.Forms.Padding(6)
        Me.txt_J_Befehl.Name = "txt_J_Befehl"
        Me.txt_J_Befehl.Size = New System.Drawing.Size(130, 29)
        Me.txt_J_Befehl.TabIndex = 14
        Me.txt_J_Befehl.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbl_Wiederholung
        '
        Me.lbl_Wiederholung.AutoSize = True
        Me.lbl_Wiederholung.Location = New System.Drawing.Point(369, 62)
        Me.lbl_Wiederholung.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lbl_Wiederholung.Name = "lbl_Wiederholung"
        Me.lbl_Wiederholung.Size = New System.Drawing.Size(130, 24)
        Me.lbl_Wiederholung.TabIndex = 13
        Me.lbl_Wiederholung.Text = "Wiederholung"
        '
        'txt_Wiederholung
        '
        Me.txt_Wiederholung.Location = New System.Drawing.Point(373, 91)
        Me.txt_Wiederholung.Margin = New System.Windows.Forms.Padding(6)
        Me.txt_Wiederholung.Name = "txt_Wiederholung"
        Me.txt_Wiederholung.Size = New System.Drawing.Size(57, 29)
        Me.txt_Wiederholung.TabIndex = 12
        Me.txt_Wiederholung.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbl_Daten
        '
        Me.lbl_Daten.AutoSize = True
        Me.lbl_Daten.Location = New System.Drawing.Point(221, 61)
        Me.lbl_Daten.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lbl_Daten.Name = "lbl_Daten"
        Me.lbl_Daten.Size = New System.Drawing.Size(120, 24)
        Me.lbl_Daten.TabIndex = 11
        Me.lbl_Daten.Text = "Daten/Regler"
        '
        'txt_Daten
        '
        Me.txt_Daten.Location = New System.Drawing.Point(225, 91)
        Me.txt_Daten.Margin = New System.Windows.Forms.Padding(6)
        Me.txt_Daten.Name = "txt_Daten"
        Me.txt_Daten.Size = New System.Drawing.Size(57, 29)
        Me.txt_Daten.TabIndex = 10
        Me.txt_Daten.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbl_Wert
        '
        Me.lbl_Wert.AutoSize = True
        Me.lbl_Wert.Location = New System.Drawing.Point(118, 62)
        Me.lbl_Wert.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lbl_Wert.Name = "lbl_Wert"
        Me.lbl_Wert.Size = New System.Drawing.Size(49, 24)
        Me.lbl_Wert.TabIndex = 9
        Me.lbl_Wert.Text = "Wert"
        '
        'txt_Wert
        '
        Me.txt_Wert.Location = New System.Drawing.Point(122, 91)
        Me.txt_Wert.Margin = New System.Windows.Forms.Padding(6)
        Me.txt_Wert.Name = "txt_Wert"
        Me.txt_Wert.Size = New System.Drawing.Size(57, 29)
        Me.txt_Wert.TabIndex = 8
        Me.txt_Wert.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbl_Befehl
        '
        Me.lbl_Befehl.AutoSize = True
        Me.lbl_Befehl.Location = New System.Drawing.Point(21, 62)
        Me.lbl_Befehl.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lbl_Befehl.Name = "lbl_Befehl"
        Me.lbl_Befehl.Size = New System.Drawing.Size(63, 24)
        Me.lbl_Befehl.TabIndex = 7
        Me.lbl_Befehl.Text = "Befehl"
        '
        'txt_Befehl
        '
        Me.txt_Befehl.Location = New System.Drawing.Point(27, 91)
        Me.txt_Befehl.Margin = New System.Windows.Forms.Padding(6)
        Me.txt_Befehl.Name = "txt_Befehl"
        Me.txt_Befehl.Size = New System.Drawing.Size(57, 29)
        Me.txt_Befehl.TabIndex = 6
        Me.txt_Befehl.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'form_Hardwareeinstellungen_CU
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(11.0!, 24.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ClientSize = New System.Drawing.Size(1075, 769)
        Me.ControlBox = False
        Me.Controls.Add(Me.grp_CU_Befehl_erstellen)
        Me.Controls.Add(Me.txt_COMPORT)
        Me.Controls.Add(Me.btn_Abfrage_Stop)
        Me.Controls.Add(Me.lsb_CU_Antwort)
        Me.Controls.Add(Me.btn_Abfrage_Start)
        Me.Controls.Add(Me.lbl_Firmware)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.pic_ampel5)
        Me.Controls.Add(Me.pic_ampel4)
        Me.Controls.Add(Me.pic_ampel3)
        Me.Controls.Add(Me.pic_ampel2)
        Me.Controls.Add(Me.pic_ampel1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.btn_Startsignal)
        Me.Controls.Add(Me.btn_Reset)
        Me.Controls.Add(Me.btn_Version)
        Me.Controls.Add(Me.lsb_CU_Status)
        Me.Controls.Add(Me.btn_abbrechen)
        Me.Controls.Add(Me.btn_ok)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.MenuStrip_CU)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip_CU
        Me.Margin = New System.Windows.Forms.Padding(6)
        Me.Name = "form_Hardwareeinstellungen_CU"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Carrera Control Unit Hardwareeinstellungen"
        CType(Me.pic_ampel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic_ampel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic_ampel3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic_ampel4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic_ampel5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip_CU.ResumeLayout(False)
        Me.MenuStrip_CU.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.grp_CU_Befehl_erstellen.ResumeLayout(False)
        Me.grp_CU_Befehl_erstellen.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btn_Startsignal As System.Windows.Forms.Button
    Friend WithEvents btn_Reset As System.Windows.Forms.Button
    Friend WithEvents btn_Version As System.Windows.Forms.Button
    Friend WithEvents lsb_CU_Status As System.Windows.Forms.ListBox
    Friend WithEvents btn_abbrechen As System.Windows.Forms.Button
    Friend WithEvents btn_ok As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents pic_ampel1 As System.Windows.Forms.PictureBox
    Friend WithEvents pic_ampel2 As System.Windows.Forms.PictureBox
    Friend WithEvents pic_ampel3 As System.Windows.Forms.PictureBox
    Friend WithEvents pic_ampel4 As System.Windows.Forms.PictureBox
    Friend WithEvents pic_ampel5 As System.Windows.Forms.PictureBox
    Friend WithEvents lbl_Zähler1 As System.Windows.Forms.Label
    Friend WithEvents lbl_Überschrift_Zähler As System.Windows.Forms.Label
    Friend WithEvents lbl_Zähler2 As System.Windows.Forms.Label
    Friend WithEvents lbl_Zähler3 As System.Windows.Forms.Label
    Friend WithEvents lbl_Zähler4 As System.Windows.Forms.Label
    Friend WithEvents lbl_Zähler5 As System.Windows.Forms.Label
    Friend WithEvents lbl_Zähler6 As System.Windows.Forms.Label
    Friend WithEvents lbl_Zähler7 As System.Windows.Forms.Label
    Friend WithEvents lbl_Überschrift_Zeitstempel As System.Windows.Forms.Label
    Friend WithEvents lbl_Zeitstempel1 As System.Windows.Forms.Label
    Friend WithEvents lbl_Zeitstempel2 As System.Windows.Forms.Label
    Friend WithEvents lbl_Zeitstempel3 As System.Windows.Forms.Label
    Friend WithEvents lbl_Zeitstempel4 As System.Windows.Forms.Label
    Friend WithEvents lbl_Zeitstempel5 As System.Windows.Forms.Label
    Friend WithEvents lbl_Zeitstempel6 As System.Windows.Forms.Label
    Friend WithEvents lbl_Zeitstempel7 As System.Windows.Forms.Label
    Friend WithEvents lbl_Überschrift_Regler As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents lbl_Firmware As System.Windows.Forms.Label
    Friend WithEvents btn_Abfrage_Start As System.Windows.Forms.Button
    Friend WithEvents lsb_CU_Antwort As System.Windows.Forms.ListBox
    Friend WithEvents tmr_CU_Einstellungen As System.Windows.Forms.Timer
    Friend WithEvents btn_Abfrage_Stop As System.Windows.Forms.Button
    Friend WithEvents tmr_Abfrage_Zieldurchfahrt As System.Windows.Forms.Timer
    Friend WithEvents MenuStrip_CU As System.Windows.Forms.MenuStrip
    Friend WithEvents EinrichtungsassistentToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LizenzschlüsselToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents COM_PortsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ListeNeuErstellenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents COMPortWählenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripComboBox2 As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents txt_COMPORT As System.Windows.Forms.TextBox
    Friend WithEvents CUBefehleSendenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents grp_CU_Befehl_erstellen As System.Windows.Forms.GroupBox
    Friend WithEvents lbl_Daten As System.Windows.Forms.Label
    Friend WithEvents txt_Daten As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Wert As System.Windows.Forms.Label
    Friend WithEvents txt_Wert As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Befehl As System.Windows.Forms.Label
    Friend WithEvents txt_Befehl As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Wiederholung As System.Windows.Forms.Label
    Friend WithEvents txt_Wiederholung As System.Windows.Forms.TextBox
    Friend WithEvents lbl_J_Befehl As System.Windows.Forms.Label
    Friend WithEvents txt_J_Befehl As System.Windows.Forms.TextBox
    Friend WithEvents btn_löschen As System.Windows.Forms.Button
    Friend WithEvents btn_Befehl_erstellen As System.Windows.Forms.Button
    Friend WithEvents btn_senden As System.Windows.Forms.Button
    Friend WithEvents btn_ausblenden As System.Windows.Forms.Button
    Friend WithEvents btn_Runden_senden As System.Windows.Forms.Button
    Friend WithEvents lbl_Runden As System.Windows.Forms.Label
    Friend WithEvents txt_Runden As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Tankwert7 As System.Windows.Forms.Label
    Friend WithEvents lbl_Tankwert6 As System.Windows.Forms.Label
    Friend WithEvents lbl_Tankwert5 As System.Windows.Forms.Label
    Friend WithEvents lbl_Tankwert4 As System.Windows.Forms.Label
    Friend WithEvents lbl_Tankwert3 As System.Windows.Forms.Label
    Friend WithEvents lbl_Tankwert2 As System.Windows.Forms.Label
    Friend WithEvents lbl_Tankwert1 As System.Windows.Forms.Label
    Friend WithEvents lbl_Tankwert As System.Windows.Forms.Label
End Class
