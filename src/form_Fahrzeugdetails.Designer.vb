<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class form_Fahrzeugdetails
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(form_Fahrzeugdetails))
        Me.txt_D_fz_besteDatum = New System.Windows.Forms.TextBox()
        Me.txt_D_fz_besteFahrer = New System.Windows.Forms.TextBox()
        Me.txt_D_fz_besteZeit = New System.Windows.Forms.TextBox()
        Me.txt_D_fz_Verbrauch = New System.Windows.Forms.TextBox()
        Me.txt_D_fz_Volumen = New System.Windows.Forms.TextBox()
        Me.txt_D_fz_Hersteller = New System.Windows.Forms.TextBox()
        Me.txt_D_fz_Typ = New System.Windows.Forms.TextBox()
        Me.txt_D_fz_Name = New System.Windows.Forms.TextBox()
        Me.txt_D_fz_ID = New System.Windows.Forms.TextBox()
        Me.lbl_D_fz_besteDatum = New System.Windows.Forms.Label()
        Me.lbl_D_fz_besteFahrer = New System.Windows.Forms.Label()
        Me.lbl_D_fz_besteZeit = New System.Windows.Forms.Label()
        Me.lbl_D_fz_Verbrauch = New System.Windows.Forms.Label()
        Me.lbl_D_fz_Volumen = New System.Windows.Forms.Label()
        Me.pic_Fahrzeugbild = New System.Windows.Forms.PictureBox()
        Me.lbl_D_fz_Hersteller = New System.Windows.Forms.Label()
        Me.lbl_D_fz_Typ = New System.Windows.Forms.Label()
        Me.lbl_D_fz_Name = New System.Windows.Forms.Label()
        Me.lbl_D_fz_ID = New System.Windows.Forms.Label()
        Me.btn_OK = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lbl_keinBild = New System.Windows.Forms.Label()
        Me.btn_Bildauswählen = New System.Windows.Forms.Button()
        Me.btn_weiteresFz = New System.Windows.Forms.Button()
        Me.btn_abbrechen = New System.Windows.Forms.Button()
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog()
        Me.btn_Hilfe = New System.Windows.Forms.Button()
        Me.lbl_D_fz_besteSpur = New System.Windows.Forms.Label()
        Me.txt_D_fz_besteSpur = New System.Windows.Forms.TextBox()
        Me.pan_analog_digital = New System.Windows.Forms.Panel()
        Me.rdo_digital = New System.Windows.Forms.RadioButton()
        Me.rdo_analog = New System.Windows.Forms.RadioButton()
        Me.lbl_cutankinhalt = New System.Windows.Forms.Label()
        Me.txt_cutankinhalt = New System.Windows.Forms.TextBox()
        Me.lbl_cubremse = New System.Windows.Forms.Label()
        Me.txt_cubremse = New System.Windows.Forms.TextBox()
        Me.txt_cugeschwindigkeit = New System.Windows.Forms.TextBox()
        Me.lbl_cugeschwindigkeit = New System.Windows.Forms.Label()
        Me.lbl_CU_Tankhinweis = New System.Windows.Forms.Label()
        CType(Me.pic_Fahrzeugbild, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pan_analog_digital.SuspendLayout()
        Me.SuspendLayout()
        '
        'txt_D_fz_besteDatum
        '
        Me.txt_D_fz_besteDatum.Location = New System.Drawing.Point(209, 533)
        Me.txt_D_fz_besteDatum.Name = "txt_D_fz_besteDatum"
        Me.txt_D_fz_besteDatum.ReadOnly = True
        Me.txt_D_fz_besteDatum.Size = New System.Drawing.Size(121, 29)
        Me.txt_D_fz_besteDatum.TabIndex = 43
        Me.txt_D_fz_besteDatum.Text = "01.01.2000"
        '
        'txt_D_fz_besteFahrer
        '
        Me.txt_D_fz_besteFahrer.Location = New System.Drawing.Point(209, 478)
        Me.txt_D_fz_besteFahrer.Name = "txt_D_fz_besteFahrer"
        Me.txt_D_fz_besteFahrer.ReadOnly = True
        Me.txt_D_fz_besteFahrer.Size = New System.Drawing.Size(270, 29)
        Me.txt_D_fz_besteFahrer.TabIndex = 42
        Me.txt_D_fz_besteFahrer.Text = "Fahrername"
        '
        'txt_D_fz_besteZeit
        '
        Me.txt_D_fz_besteZeit.Location = New System.Drawing.Point(209, 422)
        Me.txt_D_fz_besteZeit.Name = "txt_D_fz_besteZeit"
        Me.txt_D_fz_besteZeit.ReadOnly = True
        Me.txt_D_fz_besteZeit.Size = New System.Drawing.Size(270, 29)
        Me.txt_D_fz_besteZeit.TabIndex = 41
        Me.txt_D_fz_besteZeit.Text = "00:00.000"
        '
        'txt_D_fz_Verbrauch
        '
        Me.txt_D_fz_Verbrauch.Location = New System.Drawing.Point(620, 308)
        Me.txt_D_fz_Verbrauch.Name = "txt_D_fz_Verbrauch"
        Me.txt_D_fz_Verbrauch.ReadOnly = True
        Me.txt_D_fz_Verbrauch.Size = New System.Drawing.Size(120, 29)
        Me.txt_D_fz_Verbrauch.TabIndex = 36
        '
        'txt_D_fz_Volumen
        '
        Me.txt_D_fz_Volumen.Location = New System.Drawing.Point(256, 310)
        Me.txt_D_fz_Volumen.Name = "txt_D_fz_Volumen"
        Me.txt_D_fz_Volumen.ReadOnly = True
        Me.txt_D_fz_Volumen.Size = New System.Drawing.Size(101, 29)
        Me.txt_D_fz_Volumen.TabIndex = 35
        '
        'txt_D_fz_Hersteller
        '
        Me.txt_D_fz_Hersteller.Location = New System.Drawing.Point(256, 254)
        Me.txt_D_fz_Hersteller.Name = "txt_D_fz_Hersteller"
        Me.txt_D_fz_Hersteller.ReadOnly = True
        Me.txt_D_fz_Hersteller.Size = New System.Drawing.Size(484, 29)
        Me.txt_D_fz_Hersteller.TabIndex = 34
        '
        'txt_D_fz_Typ
        '
        Me.txt_D_fz_Typ.Location = New System.Drawing.Point(256, 198)
        Me.txt_D_fz_Typ.Name = "txt_D_fz_Typ"
        Me.txt_D_fz_Typ.ReadOnly = True
        Me.txt_D_fz_Typ.Size = New System.Drawing.Size(484, 29)
        Me.txt_D_fz_Typ.TabIndex = 33
        '
        'txt_D_fz_Name
        '
        Me.txt_D_fz_Name.Location = New System.Drawing.Point(256, 142)
        Me.txt_D_fz_Name.Name = "txt_D_fz_Name"
        Me.txt_D_fz_Name.ReadOnly = True
        Me.txt_D_fz_Name.Size = New System.Drawing.Size(484, 29)
        Me.txt_D_fz_Name.TabIndex = 32
        '
        'txt_D_fz_ID
        '
        Me.txt_D_fz_ID.Location = New System.Drawing.Point(256, 83)
        Me.txt_D_fz_ID.Name = "txt_D_fz_ID"
        Me.txt_D_fz_ID.ReadOnly = True
        Me.txt_D_fz_ID.Size = New System.Drawing.Size(101, 29)
        Me.txt_D_fz_ID.TabIndex = 31
        '
        'lbl_D_fz_besteDatum
        '
        Me.lbl_D_fz_besteDatum.AutoSize = True
        Me.lbl_D_fz_besteDatum.Location = New System.Drawing.Point(96, 537)
        Me.lbl_D_fz_besteDatum.Name = "lbl_D_fz_besteDatum"
        Me.lbl_D_fz_besteDatum.Size = New System.Drawing.Size(74, 24)
        Me.lbl_D_fz_besteDatum.TabIndex = 30
        Me.lbl_D_fz_besteDatum.Text = "Datum: "
        Me.lbl_D_fz_besteDatum.Visible = False
        '
        'lbl_D_fz_besteFahrer
        '
        Me.lbl_D_fz_besteFahrer.AutoSize = True
        Me.lbl_D_fz_besteFahrer.Location = New System.Drawing.Point(96, 481)
        Me.lbl_D_fz_besteFahrer.Name = "lbl_D_fz_besteFahrer"
        Me.lbl_D_fz_besteFahrer.Size = New System.Drawing.Size(76, 24)
        Me.lbl_D_fz_besteFahrer.TabIndex = 29
        Me.lbl_D_fz_besteFahrer.Text = "Fahrer: "
        Me.lbl_D_fz_besteFahrer.Visible = False
        '
        'lbl_D_fz_besteZeit
        '
        Me.lbl_D_fz_besteZeit.AutoSize = True
        Me.lbl_D_fz_besteZeit.Location = New System.Drawing.Point(96, 425)
        Me.lbl_D_fz_besteZeit.Name = "lbl_D_fz_besteZeit"
        Me.lbl_D_fz_besteZeit.Size = New System.Drawing.Size(102, 24)
        Me.lbl_D_fz_besteZeit.TabIndex = 28
        Me.lbl_D_fz_besteZeit.Text = "beste Zeit: "
        Me.lbl_D_fz_besteZeit.Visible = False
        '
        'lbl_D_fz_Verbrauch
        '
        Me.lbl_D_fz_Verbrauch.AutoSize = True
        Me.lbl_D_fz_Verbrauch.Location = New System.Drawing.Point(396, 313)
        Me.lbl_D_fz_Verbrauch.Name = "lbl_D_fz_Verbrauch"
        Me.lbl_D_fz_Verbrauch.Size = New System.Drawing.Size(218, 24)
        Me.lbl_D_fz_Verbrauch.TabIndex = 27
        Me.lbl_D_fz_Verbrauch.Text = "Durchschnittsverbrauch: "
        '
        'lbl_D_fz_Volumen
        '
        Me.lbl_D_fz_Volumen.AutoSize = True
        Me.lbl_D_fz_Volumen.Location = New System.Drawing.Point(96, 313)
        Me.lbl_D_fz_Volumen.Name = "lbl_D_fz_Volumen"
        Me.lbl_D_fz_Volumen.Size = New System.Drawing.Size(135, 24)
        Me.lbl_D_fz_Volumen.TabIndex = 26
        Me.lbl_D_fz_Volumen.Text = "Tankvolumen: "
        '
        'pic_Fahrzeugbild
        '
        Me.pic_Fahrzeugbild.Location = New System.Drawing.Point(525, 439)
        Me.pic_Fahrzeugbild.Name = "pic_Fahrzeugbild"
        Me.pic_Fahrzeugbild.Size = New System.Drawing.Size(258, 178)
        Me.pic_Fahrzeugbild.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pic_Fahrzeugbild.TabIndex = 25
        Me.pic_Fahrzeugbild.TabStop = False
        '
        'lbl_D_fz_Hersteller
        '
        Me.lbl_D_fz_Hersteller.AutoSize = True
        Me.lbl_D_fz_Hersteller.Location = New System.Drawing.Point(96, 257)
        Me.lbl_D_fz_Hersteller.Name = "lbl_D_fz_Hersteller"
        Me.lbl_D_fz_Hersteller.Size = New System.Drawing.Size(100, 24)
        Me.lbl_D_fz_Hersteller.TabIndex = 24
        Me.lbl_D_fz_Hersteller.Text = "Hersteller: "
        '
        'lbl_D_fz_Typ
        '
        Me.lbl_D_fz_Typ.AutoSize = True
        Me.lbl_D_fz_Typ.Location = New System.Drawing.Point(96, 201)
        Me.lbl_D_fz_Typ.Name = "lbl_D_fz_Typ"
        Me.lbl_D_fz_Typ.Size = New System.Drawing.Size(139, 24)
        Me.lbl_D_fz_Typ.TabIndex = 23
        Me.lbl_D_fz_Typ.Text = "Fahrzeug-Typ: "
        '
        'lbl_D_fz_Name
        '
        Me.lbl_D_fz_Name.AutoSize = True
        Me.lbl_D_fz_Name.Location = New System.Drawing.Point(96, 145)
        Me.lbl_D_fz_Name.Name = "lbl_D_fz_Name"
        Me.lbl_D_fz_Name.Size = New System.Drawing.Size(149, 24)
        Me.lbl_D_fz_Name.TabIndex = 22
        Me.lbl_D_fz_Name.Text = "Fahrzeugname: "
        '
        'lbl_D_fz_ID
        '
        Me.lbl_D_fz_ID.AutoSize = True
        Me.lbl_D_fz_ID.Location = New System.Drawing.Point(96, 89)
        Me.lbl_D_fz_ID.Name = "lbl_D_fz_ID"
        Me.lbl_D_fz_ID.Size = New System.Drawing.Size(124, 24)
        Me.lbl_D_fz_ID.TabIndex = 21
        Me.lbl_D_fz_ID.Text = "Fahrzeug-ID: "
        '
        'btn_OK
        '
        Me.btn_OK.Location = New System.Drawing.Point(693, 645)
        Me.btn_OK.Name = "btn_OK"
        Me.btn_OK.Size = New System.Drawing.Size(155, 58)
        Me.btn_OK.TabIndex = 51
        Me.btn_OK.Text = "OK"
        Me.btn_OK.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(44, 30)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(144, 24)
        Me.Label1.TabIndex = 40
        Me.Label1.Text = "Fahrzeugdetails"
        '
        'lbl_keinBild
        '
        Me.lbl_keinBild.AutoSize = True
        Me.lbl_keinBild.Location = New System.Drawing.Point(592, 493)
        Me.lbl_keinBild.Name = "lbl_keinBild"
        Me.lbl_keinBild.Size = New System.Drawing.Size(81, 24)
        Me.lbl_keinBild.TabIndex = 41
        Me.lbl_keinBild.Text = "kein Bild"
        '
        'btn_Bildauswählen
        '
        Me.btn_Bildauswählen.Location = New System.Drawing.Point(21, 645)
        Me.btn_Bildauswählen.Name = "btn_Bildauswählen"
        Me.btn_Bildauswählen.Size = New System.Drawing.Size(155, 58)
        Me.btn_Bildauswählen.TabIndex = 50
        Me.btn_Bildauswählen.Text = "Bild auswählen"
        Me.btn_Bildauswählen.UseVisualStyleBackColor = True
        '
        'btn_weiteresFz
        '
        Me.btn_weiteresFz.Location = New System.Drawing.Point(525, 645)
        Me.btn_weiteresFz.Name = "btn_weiteresFz"
        Me.btn_weiteresFz.Size = New System.Drawing.Size(155, 58)
        Me.btn_weiteresFz.TabIndex = 52
        Me.btn_weiteresFz.Text = "weiteres Fz"
        Me.btn_weiteresFz.UseVisualStyleBackColor = True
        '
        'btn_abbrechen
        '
        Me.btn_abbrechen.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btn_abbrechen.Location = New System.Drawing.Point(357, 645)
        Me.btn_abbrechen.Name = "btn_abbrechen"
        Me.btn_abbrechen.Size = New System.Drawing.Size(155, 58)
        Me.btn_abbrechen.TabIndex = 53
        Me.btn_abbrechen.Text = "abbrechen"
        Me.btn_abbrechen.UseVisualStyleBackColor = True
        '
        'OpenFileDialog
        '
        Me.OpenFileDialog.FileName = "OpenFileDialog1"
        '
        'btn_Hilfe
        '
        Me.btn_Hilfe.Location = New System.Drawing.Point(189, 645)
        Me.btn_Hilfe.Name = "btn_Hilfe"
        Me.btn_Hilfe.Size = New System.Drawing.Size(155, 58)
        Me.btn_Hilfe.TabIndex = 54
        Me.btn_Hilfe.Text = "Hilfe"
        Me.btn_Hilfe.UseVisualStyleBackColor = True
        '
        'lbl_D_fz_besteSpur
        '
        Me.lbl_D_fz_besteSpur.AutoSize = True
        Me.lbl_D_fz_besteSpur.Location = New System.Drawing.Point(96, 591)
        Me.lbl_D_fz_besteSpur.Name = "lbl_D_fz_besteSpur"
        Me.lbl_D_fz_besteSpur.Size = New System.Drawing.Size(55, 24)
        Me.lbl_D_fz_besteSpur.TabIndex = 45
        Me.lbl_D_fz_besteSpur.Text = "Spur:"
        Me.lbl_D_fz_besteSpur.Visible = False
        '
        'txt_D_fz_besteSpur
        '
        Me.txt_D_fz_besteSpur.Location = New System.Drawing.Point(209, 588)
        Me.txt_D_fz_besteSpur.Name = "txt_D_fz_besteSpur"
        Me.txt_D_fz_besteSpur.ReadOnly = True
        Me.txt_D_fz_besteSpur.Size = New System.Drawing.Size(36, 29)
        Me.txt_D_fz_besteSpur.TabIndex = 44
        Me.txt_D_fz_besteSpur.Text = "0"
        '
        'pan_analog_digital
        '
        Me.pan_analog_digital.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pan_analog_digital.Controls.Add(Me.rdo_digital)
        Me.pan_analog_digital.Controls.Add(Me.rdo_analog)
        Me.pan_analog_digital.Location = New System.Drawing.Point(589, 30)
        Me.pan_analog_digital.Name = "pan_analog_digital"
        Me.pan_analog_digital.Size = New System.Drawing.Size(151, 82)
        Me.pan_analog_digital.TabIndex = 48
        '
        'rdo_digital
        '
        Me.rdo_digital.AutoSize = True
        Me.rdo_digital.Location = New System.Drawing.Point(28, 40)
        Me.rdo_digital.Name = "rdo_digital"
        Me.rdo_digital.Size = New System.Drawing.Size(76, 28)
        Me.rdo_digital.TabIndex = 1
        Me.rdo_digital.TabStop = True
        Me.rdo_digital.Text = "digital"
        Me.rdo_digital.UseVisualStyleBackColor = True
        '
        'rdo_analog
        '
        Me.rdo_analog.AutoSize = True
        Me.rdo_analog.Location = New System.Drawing.Point(28, 6)
        Me.rdo_analog.Name = "rdo_analog"
        Me.rdo_analog.Size = New System.Drawing.Size(85, 28)
        Me.rdo_analog.TabIndex = 0
        Me.rdo_analog.TabStop = True
        Me.rdo_analog.Text = "analog"
        Me.rdo_analog.UseVisualStyleBackColor = True
        '
        'lbl_cutankinhalt
        '
        Me.lbl_cutankinhalt.AutoSize = True
        Me.lbl_cutankinhalt.Location = New System.Drawing.Point(501, 313)
        Me.lbl_cutankinhalt.Name = "lbl_cutankinhalt"
        Me.lbl_cutankinhalt.Size = New System.Drawing.Size(144, 24)
        Me.lbl_cutankinhalt.TabIndex = 49
        Me.lbl_cutankinhalt.Text = "Tankinhalt (0-7):"
        '
        'txt_cutankinhalt
        '
        Me.txt_cutankinhalt.Location = New System.Drawing.Point(657, 308)
        Me.txt_cutankinhalt.Name = "txt_cutankinhalt"
        Me.txt_cutankinhalt.ReadOnly = True
        Me.txt_cutankinhalt.Size = New System.Drawing.Size(83, 29)
        Me.txt_cutankinhalt.TabIndex = 37
        '
        'lbl_cubremse
        '
        Me.lbl_cubremse.AutoSize = True
        Me.lbl_cubremse.Location = New System.Drawing.Point(96, 369)
        Me.lbl_cubremse.Name = "lbl_cubremse"
        Me.lbl_cubremse.Size = New System.Drawing.Size(162, 24)
        Me.lbl_cubremse.TabIndex = 51
        Me.lbl_cubremse.Text = "Bremswert (0-15): "
        '
        'txt_cubremse
        '
        Me.txt_cubremse.Location = New System.Drawing.Point(256, 366)
        Me.txt_cubremse.Name = "txt_cubremse"
        Me.txt_cubremse.ReadOnly = True
        Me.txt_cubremse.Size = New System.Drawing.Size(101, 29)
        Me.txt_cubremse.TabIndex = 38
        '
        'txt_cugeschwindigkeit
        '
        Me.txt_cugeschwindigkeit.Location = New System.Drawing.Point(657, 366)
        Me.txt_cugeschwindigkeit.Name = "txt_cugeschwindigkeit"
        Me.txt_cugeschwindigkeit.ReadOnly = True
        Me.txt_cugeschwindigkeit.Size = New System.Drawing.Size(83, 29)
        Me.txt_cugeschwindigkeit.TabIndex = 39
        '
        'lbl_cugeschwindigkeit
        '
        Me.lbl_cugeschwindigkeit.AutoSize = True
        Me.lbl_cugeschwindigkeit.Location = New System.Drawing.Point(396, 366)
        Me.lbl_cugeschwindigkeit.Name = "lbl_cugeschwindigkeit"
        Me.lbl_cugeschwindigkeit.Size = New System.Drawing.Size(255, 24)
        Me.lbl_cugeschwindigkeit.TabIndex = 53
        Me.lbl_cugeschwindigkeit.Text = "Geschwindigkeitswert (0-15): "
        '
        'lbl_CU_Tankhinweis
        '
        Me.lbl_CU_Tankhinweis.AutoSize = True
        Me.lbl_CU_Tankhinweis.Location = New System.Drawing.Point(96, 371)
        Me.lbl_CU_Tankhinweis.Name = "lbl_CU_Tankhinweis"
        Me.lbl_CU_Tankhinweis.Size = New System.Drawing.Size(760, 24)
        Me.lbl_CU_Tankhinweis.TabIndex = 55
        Me.lbl_CU_Tankhinweis.Text = "Die Tankfunktion wird von der CU gesteuert, individuelle Einstellungen sind nicht" &
    " möglich."
        '
        'form_Fahrzeugdetails
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(11.0!, 24.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btn_abbrechen
        Me.ClientSize = New System.Drawing.Size(883, 775)
        Me.ControlBox = False
        Me.Controls.Add(Me.lbl_CU_Tankhinweis)
        Me.Controls.Add(Me.txt_cugeschwindigkeit)
        Me.Controls.Add(Me.lbl_cugeschwindigkeit)
        Me.Controls.Add(Me.txt_cubremse)
        Me.Controls.Add(Me.lbl_cubremse)
        Me.Controls.Add(Me.txt_cutankinhalt)
        Me.Controls.Add(Me.lbl_cutankinhalt)
        Me.Controls.Add(Me.pan_analog_digital)
        Me.Controls.Add(Me.txt_D_fz_besteSpur)
        Me.Controls.Add(Me.lbl_D_fz_besteSpur)
        Me.Controls.Add(Me.btn_Hilfe)
        Me.Controls.Add(Me.btn_Bildauswählen)
        Me.Controls.Add(Me.btn_weiteresFz)
        Me.Controls.Add(Me.btn_abbrechen)
        Me.Controls.Add(Me.lbl_keinBild)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txt_D_fz_besteDatum)
        Me.Controls.Add(Me.txt_D_fz_besteFahrer)
        Me.Controls.Add(Me.txt_D_fz_besteZeit)
        Me.Controls.Add(Me.txt_D_fz_Verbrauch)
        Me.Controls.Add(Me.txt_D_fz_Volumen)
        Me.Controls.Add(Me.txt_D_fz_Hersteller)
        Me.Controls.Add(Me.txt_D_fz_Typ)
        Me.Controls.Add(Me.txt_D_fz_Name)
        Me.Controls.Add(Me.txt_D_fz_ID)
        Me.Controls.Add(Me.lbl_D_fz_besteDatum)
        Me.Controls.Add(Me.lbl_D_fz_besteFahrer)
        Me.Controls.Add(Me.lbl_D_fz_besteZeit)
        Me.Controls.Add(Me.lbl_D_fz_Verbrauch)
        Me.Controls.Add(Me.lbl_D_fz_Volumen)
        Me.Controls.Add(Me.pic_Fahrzeugbild)
        Me.Controls.Add(Me.lbl_D_fz_Hersteller)
        Me.Controls.Add(Me.lbl_D_fz_Typ)
        Me.Controls.Add(Me.lbl_D_fz_Name)
        Me.Controls.Add(Me.lbl_D_fz_ID)
        Me.Controls.Add(Me.btn_OK)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(6)
        Me.Name = "form_Fahrzeugdetails"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Fahrzeugdetails"
        CType(Me.pic_Fahrzeugbild, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pan_analog_digital.ResumeLayout(False)
        Me.pan_analog_digital.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txt_D_fz_besteDatum As TextBox
    Friend WithEvents txt_D_fz_besteFahrer As TextBox
    Friend WithEvents txt_D_fz_besteZeit As TextBox
    Friend WithEvents txt_D_fz_Verbrauch As TextBox
    Friend WithEvents txt_D_fz_Volumen As TextBox
    Friend WithEvents txt_D_fz_Hersteller As TextBox
    Friend WithEvents txt_D_fz_Typ As TextBox
    Friend WithEvents txt_D_fz_Name As TextBox
    Friend WithEvents txt_D_fz_ID As TextBox
    Friend WithEvents lbl_D_fz_besteDatum As Label
    Friend WithEvents lbl_D_fz_besteFahrer As Label
    Friend WithEvents lbl_D_fz_besteZeit As Label
    Friend WithEvents lbl_D_fz_Verbrauch As Label
    Friend WithEvents lbl_D_fz_Volumen As Label
    Friend WithEvents pic_Fahrzeugbild As PictureBox
    Friend WithEvents lbl_D_fz_Hersteller As Label
    Friend WithEvents lbl_D_fz_Typ As Label
    Friend WithEvents lbl_D_fz_Name As Label
    Friend WithEvents lbl_D_fz_ID As Label
    Friend WithEvents btn_OK As Button
    Friend WithEvents Label1 As Label
    Friend WithEvents lbl_keinBild As Label
    Friend WithEvents btn_Bildauswählen As Button
    Friend WithEvents btn_weiteresFz As Button
    Friend WithEvents btn_abbrechen As Button
    Friend WithEvents OpenFileDialog As OpenFileDialog
    Friend WithEvents btn_Hilfe As Button
    Friend WithEvents lbl_D_fz_besteSpur As Label
    Friend WithEvents txt_D_fz_besteSpur As TextBox
    Friend WithEvents pan_analog_digital As Panel
    Friend WithEvents rdo_digital As RadioButton
    Friend WithEvents rdo_analog As RadioButton
    Friend WithEvents lbl_cutankinhalt As Label
    Friend WithEvents txt_cutankinhalt As TextBox
    Friend WithEvents lbl_cubremse As Label
    Friend WithEvents txt_cubremse As TextBox
    Friend WithEvents txt_cugeschwindigkeit As TextBox
    Friend WithEvents lbl_cugeschwindigkeit As Label
    Friend WithEvents lbl_CU_Tankhinweis As Label
End Class
