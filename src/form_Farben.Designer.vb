<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class form_Farben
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(form_Farben))
        Me.btn_abbrechen = New System.Windows.Forms.Button()
        Me.btn_OK = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btn_dunkel = New System.Windows.Forms.Button()
        Me.btn_hell = New System.Windows.Forms.Button()
        Me.btn_classic = New System.Windows.Forms.Button()
        Me.Farbauswahl = New System.Windows.Forms.ColorDialog()
        Me.grp_Farbschema = New System.Windows.Forms.GroupBox()
        Me.btn_Standardfarben = New System.Windows.Forms.Button()
        Me.cbo_Auswahl = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.pan_Rennbildschirm = New System.Windows.Forms.Panel()
        Me.pan_Ampel = New System.Windows.Forms.Panel()
        Me.pic_Ampel5 = New System.Windows.Forms.PictureBox()
        Me.pic_Ampel4 = New System.Windows.Forms.PictureBox()
        Me.pic_Ampel3 = New System.Windows.Forms.PictureBox()
        Me.pic_Ampel2 = New System.Windows.Forms.PictureBox()
        Me.pic_ampel1 = New System.Windows.Forms.PictureBox()
        Me.pan_Spur4 = New System.Windows.Forms.Panel()
        Me.btn_Chaos_Pause = New System.Windows.Forms.Button()
        Me.btn_Lauf_abbrechen = New System.Windows.Forms.Button()
        Me.btn_Lauf_starten = New System.Windows.Forms.Button()
        Me.pan_Spur3 = New System.Windows.Forms.Panel()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lbl_Platz3 = New System.Windows.Forms.Label()
        Me.lbl_Spur3 = New System.Windows.Forms.Label()
        Me.pan_Spur2 = New System.Windows.Forms.Panel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lbl_Platz2 = New System.Windows.Forms.Label()
        Me.lbl_Spur2 = New System.Windows.Forms.Label()
        Me.pan_Spur1 = New System.Windows.Forms.Panel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lbl_Platz1 = New System.Windows.Forms.Label()
        Me.lbl_Spur1 = New System.Windows.Forms.Label()
        Me.txt_Beispiel = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.grp_Farbschema.SuspendLayout()
        Me.pan_Rennbildschirm.SuspendLayout()
        Me.pan_Ampel.SuspendLayout()
        CType(Me.pic_Ampel5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic_Ampel4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic_Ampel3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic_Ampel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic_ampel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pan_Spur4.SuspendLayout()
        Me.pan_Spur3.SuspendLayout()
        Me.pan_Spur2.SuspendLayout()
        Me.pan_Spur1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btn_abbrechen
        '
        Me.btn_abbrechen.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btn_abbrechen.Location = New System.Drawing.Point(611, 497)
        Me.btn_abbrechen.Margin = New System.Windows.Forms.Padding(4)
        Me.btn_abbrechen.Name = "btn_abbrechen"
        Me.btn_abbrechen.Size = New System.Drawing.Size(187, 53)
        Me.btn_abbrechen.TabIndex = 5
        Me.btn_abbrechen.Text = "abbrechen"
        Me.btn_abbrechen.UseVisualStyleBackColor = True
        '
        'btn_OK
        '
        Me.btn_OK.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.btn_OK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btn_OK.Location = New System.Drawing.Point(818, 497)
        Me.btn_OK.Margin = New System.Windows.Forms.Padding(4)
        Me.btn_OK.Name = "btn_OK"
        Me.btn_OK.Size = New System.Drawing.Size(187, 53)
        Me.btn_OK.TabIndex = 4
        Me.btn_OK.Text = "OK"
        Me.btn_OK.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(48, 511)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(517, 24)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Die Spurfarben können im Streckenmenü einstellen werden."
        '
        'btn_dunkel
        '
        Me.btn_dunkel.Location = New System.Drawing.Point(55, 46)
        Me.btn_dunkel.Name = "btn_dunkel"
        Me.btn_dunkel.Size = New System.Drawing.Size(187, 53)
        Me.btn_dunkel.TabIndex = 7
        Me.btn_dunkel.Text = "dunkle Farben"
        Me.btn_dunkel.UseVisualStyleBackColor = True
        '
        'btn_hell
        '
        Me.btn_hell.Location = New System.Drawing.Point(55, 105)
        Me.btn_hell.Name = "btn_hell"
        Me.btn_hell.Size = New System.Drawing.Size(187, 53)
        Me.btn_hell.TabIndex = 8
        Me.btn_hell.Text = "helle Farben"
        Me.btn_hell.UseVisualStyleBackColor = True
        '
        'btn_classic
        '
        Me.btn_classic.Location = New System.Drawing.Point(55, 164)
        Me.btn_classic.Name = "btn_classic"
        Me.btn_classic.Size = New System.Drawing.Size(187, 53)
        Me.btn_classic.TabIndex = 9
        Me.btn_classic.Text = "blaue Farben"
        Me.btn_classic.UseVisualStyleBackColor = True
        '
        'grp_Farbschema
        '
        Me.grp_Farbschema.Controls.Add(Me.btn_Standardfarben)
        Me.grp_Farbschema.Controls.Add(Me.btn_classic)
        Me.grp_Farbschema.Controls.Add(Me.btn_hell)
        Me.grp_Farbschema.Controls.Add(Me.btn_dunkel)
        Me.grp_Farbschema.Location = New System.Drawing.Point(719, 32)
        Me.grp_Farbschema.Name = "grp_Farbschema"
        Me.grp_Farbschema.Size = New System.Drawing.Size(309, 291)
        Me.grp_Farbschema.TabIndex = 11
        Me.grp_Farbschema.TabStop = False
        Me.grp_Farbschema.Text = "vordefiniertes Farbschema"
        '
        'btn_Standardfarben
        '
        Me.btn_Standardfarben.Location = New System.Drawing.Point(55, 223)
        Me.btn_Standardfarben.Name = "btn_Standardfarben"
        Me.btn_Standardfarben.Size = New System.Drawing.Size(187, 53)
        Me.btn_Standardfarben.TabIndex = 10
        Me.btn_Standardfarben.Text = "Standardfarben"
        Me.btn_Standardfarben.UseVisualStyleBackColor = True
        '
        'cbo_Auswahl
        '
        Me.cbo_Auswahl.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_Auswahl.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbo_Auswahl.FormattingEnabled = True
        Me.cbo_Auswahl.Items.AddRange(New Object() {"Hintergrund Fenster", "Hintergrund Ampel", "Hintergrund Rennbildschirm", "Hintergrund Schaltflächen", "Schriftfarbe", "Schriftfarbe Schaltflächen", "Texteingabefelder", "Schrift Texteingabefelder"})
        Me.cbo_Auswahl.Location = New System.Drawing.Point(720, 393)
        Me.cbo_Auswahl.Name = "cbo_Auswahl"
        Me.cbo_Auswahl.Size = New System.Drawing.Size(308, 32)
        Me.cbo_Auswahl.TabIndex = 16
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(48, 32)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(256, 24)
        Me.Label2.TabIndex = 18
        Me.Label2.Text = "Farbbeispiel Rennbildschirm:"
        '
        'pan_Rennbildschirm
        '
        Me.pan_Rennbildschirm.BackColor = System.Drawing.SystemColors.ControlDark
        Me.pan_Rennbildschirm.Controls.Add(Me.pan_Ampel)
        Me.pan_Rennbildschirm.Controls.Add(Me.pan_Spur4)
        Me.pan_Rennbildschirm.Controls.Add(Me.pan_Spur3)
        Me.pan_Rennbildschirm.Controls.Add(Me.pan_Spur2)
        Me.pan_Rennbildschirm.Controls.Add(Me.pan_Spur1)
        Me.pan_Rennbildschirm.Location = New System.Drawing.Point(52, 59)
        Me.pan_Rennbildschirm.Name = "pan_Rennbildschirm"
        Me.pan_Rennbildschirm.Size = New System.Drawing.Size(619, 366)
        Me.pan_Rennbildschirm.TabIndex = 19
        '
        'pan_Ampel
        '
        Me.pan_Ampel.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.pan_Ampel.Controls.Add(Me.pic_Ampel5)
        Me.pan_Ampel.Controls.Add(Me.pic_Ampel4)
        Me.pan_Ampel.Controls.Add(Me.pic_Ampel3)
        Me.pan_Ampel.Controls.Add(Me.pic_Ampel2)
        Me.pan_Ampel.Controls.Add(Me.pic_ampel1)
        Me.pan_Ampel.Location = New System.Drawing.Point(80, 146)
        Me.pan_Ampel.Name = "pan_Ampel"
        Me.pan_Ampel.Size = New System.Drawing.Size(472, 89)
        Me.pan_Ampel.TabIndex = 8
        '
        'pic_Ampel5
        '
        Me.pic_Ampel5.Image = CType(resources.GetObject("pic_Ampel5.Image"), System.Drawing.Image)
        Me.pic_Ampel5.Location = New System.Drawing.Point(351, 10)
        Me.pic_Ampel5.Name = "pic_Ampel5"
        Me.pic_Ampel5.Size = New System.Drawing.Size(65, 65)
        Me.pic_Ampel5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pic_Ampel5.TabIndex = 5
        Me.pic_Ampel5.TabStop = False
        '
        'pic_Ampel4
        '
        Me.pic_Ampel4.Image = CType(resources.GetObject("pic_Ampel4.Image"), System.Drawing.Image)
        Me.pic_Ampel4.Location = New System.Drawing.Point(275, 10)
        Me.pic_Ampel4.Name = "pic_Ampel4"
        Me.pic_Ampel4.Size = New System.Drawing.Size(65, 65)
        Me.pic_Ampel4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pic_Ampel4.TabIndex = 4
        Me.pic_Ampel4.TabStop = False
        '
        'pic_Ampel3
        '
        Me.pic_Ampel3.Image = CType(resources.GetObject("pic_Ampel3.Image"), System.Drawing.Image)
        Me.pic_Ampel3.Location = New System.Drawing.Point(199, 10)
        Me.pic_Ampel3.Name = "pic_Ampel3"
        Me.pic_Ampel3.Size = New System.Drawing.Size(65, 65)
        Me.pic_Ampel3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pic_Ampel3.TabIndex = 3
        Me.pic_Ampel3.TabStop = False
        '
        'pic_Ampel2
        '
        Me.pic_Ampel2.Image = CType(resources.GetObject("pic_Ampel2.Image"), System.Drawing.Image)
        Me.pic_Ampel2.Location = New System.Drawing.Point(123, 10)
        Me.pic_Ampel2.Name = "pic_Ampel2"
        Me.pic_Ampel2.Size = New System.Drawing.Size(65, 65)
        Me.pic_Ampel2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pic_Ampel2.TabIndex = 2
        Me.pic_Ampel2.TabStop = False
        '
        'pic_ampel1
        '
        Me.pic_ampel1.Image = CType(resources.GetObject("pic_ampel1.Image"), System.Drawing.Image)
        Me.pic_ampel1.Location = New System.Drawing.Point(47, 10)
        Me.pic_ampel1.Name = "pic_ampel1"
        Me.pic_ampel1.Size = New System.Drawing.Size(65, 65)
        Me.pic_ampel1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pic_ampel1.TabIndex = 1
        Me.pic_ampel1.TabStop = False
        '
        'pan_Spur4
        '
        Me.pan_Spur4.BackColor = System.Drawing.SystemColors.Control
        Me.pan_Spur4.Controls.Add(Me.btn_Chaos_Pause)
        Me.pan_Spur4.Controls.Add(Me.btn_Lauf_abbrechen)
        Me.pan_Spur4.Controls.Add(Me.btn_Lauf_starten)
        Me.pan_Spur4.Location = New System.Drawing.Point(18, 281)
        Me.pan_Spur4.Name = "pan_Spur4"
        Me.pan_Spur4.Size = New System.Drawing.Size(582, 69)
        Me.pan_Spur4.TabIndex = 7
        '
        'btn_Chaos_Pause
        '
        Me.btn_Chaos_Pause.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Chaos_Pause.Location = New System.Drawing.Point(372, 16)
        Me.btn_Chaos_Pause.Name = "btn_Chaos_Pause"
        Me.btn_Chaos_Pause.Size = New System.Drawing.Size(142, 37)
        Me.btn_Chaos_Pause.TabIndex = 12
        Me.btn_Chaos_Pause.Text = "Pause / Chaos"
        Me.btn_Chaos_Pause.UseVisualStyleBackColor = True
        '
        'btn_Lauf_abbrechen
        '
        Me.btn_Lauf_abbrechen.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Lauf_abbrechen.Location = New System.Drawing.Point(195, 16)
        Me.btn_Lauf_abbrechen.Name = "btn_Lauf_abbrechen"
        Me.btn_Lauf_abbrechen.Size = New System.Drawing.Size(142, 37)
        Me.btn_Lauf_abbrechen.TabIndex = 11
        Me.btn_Lauf_abbrechen.Text = "Lauf abbrechen"
        Me.btn_Lauf_abbrechen.UseVisualStyleBackColor = True
        '
        'btn_Lauf_starten
        '
        Me.btn_Lauf_starten.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Lauf_starten.Location = New System.Drawing.Point(16, 16)
        Me.btn_Lauf_starten.Name = "btn_Lauf_starten"
        Me.btn_Lauf_starten.Size = New System.Drawing.Size(144, 37)
        Me.btn_Lauf_starten.TabIndex = 10
        Me.btn_Lauf_starten.Text = "Lauf starten"
        Me.btn_Lauf_starten.UseVisualStyleBackColor = True
        '
        'pan_Spur3
        '
        Me.pan_Spur3.BackColor = System.Drawing.SystemColors.Control
        Me.pan_Spur3.Controls.Add(Me.Label6)
        Me.pan_Spur3.Controls.Add(Me.lbl_Platz3)
        Me.pan_Spur3.Controls.Add(Me.lbl_Spur3)
        Me.pan_Spur3.Location = New System.Drawing.Point(18, 193)
        Me.pan_Spur3.Name = "pan_Spur3"
        Me.pan_Spur3.Size = New System.Drawing.Size(582, 69)
        Me.pan_Spur3.TabIndex = 5
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(273, 22)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(144, 31)
        Me.Label6.TabIndex = 4
        Me.Label6.Text = "00:10:116"
        '
        'lbl_Platz3
        '
        Me.lbl_Platz3.AutoSize = True
        Me.lbl_Platz3.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Platz3.Location = New System.Drawing.Point(24, 22)
        Me.lbl_Platz3.Name = "lbl_Platz3"
        Me.lbl_Platz3.Size = New System.Drawing.Size(30, 31)
        Me.lbl_Platz3.TabIndex = 3
        Me.lbl_Platz3.Text = "3"
        '
        'lbl_Spur3
        '
        Me.lbl_Spur3.AutoSize = True
        Me.lbl_Spur3.Location = New System.Drawing.Point(110, 29)
        Me.lbl_Spur3.Name = "lbl_Spur3"
        Me.lbl_Spur3.Size = New System.Drawing.Size(81, 24)
        Me.lbl_Spur3.TabIndex = 1
        Me.lbl_Spur3.Text = "Fahrer 3"
        '
        'pan_Spur2
        '
        Me.pan_Spur2.BackColor = System.Drawing.SystemColors.Control
        Me.pan_Spur2.Controls.Add(Me.Label5)
        Me.pan_Spur2.Controls.Add(Me.lbl_Platz2)
        Me.pan_Spur2.Controls.Add(Me.lbl_Spur2)
        Me.pan_Spur2.Location = New System.Drawing.Point(18, 105)
        Me.pan_Spur2.Name = "pan_Spur2"
        Me.pan_Spur2.Size = New System.Drawing.Size(582, 69)
        Me.pan_Spur2.TabIndex = 6
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(273, 17)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(144, 31)
        Me.Label5.TabIndex = 3
        Me.Label5.Text = "00:07:043"
        '
        'lbl_Platz2
        '
        Me.lbl_Platz2.AutoSize = True
        Me.lbl_Platz2.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Platz2.Location = New System.Drawing.Point(24, 17)
        Me.lbl_Platz2.Name = "lbl_Platz2"
        Me.lbl_Platz2.Size = New System.Drawing.Size(30, 31)
        Me.lbl_Platz2.TabIndex = 2
        Me.lbl_Platz2.Text = "2"
        '
        'lbl_Spur2
        '
        Me.lbl_Spur2.AutoSize = True
        Me.lbl_Spur2.Location = New System.Drawing.Point(110, 24)
        Me.lbl_Spur2.Name = "lbl_Spur2"
        Me.lbl_Spur2.Size = New System.Drawing.Size(81, 24)
        Me.lbl_Spur2.TabIndex = 1
        Me.lbl_Spur2.Text = "Fahrer 2"
        '
        'pan_Spur1
        '
        Me.pan_Spur1.BackColor = System.Drawing.SystemColors.Control
        Me.pan_Spur1.Controls.Add(Me.Label4)
        Me.pan_Spur1.Controls.Add(Me.lbl_Platz1)
        Me.pan_Spur1.Controls.Add(Me.lbl_Spur1)
        Me.pan_Spur1.Location = New System.Drawing.Point(18, 17)
        Me.pan_Spur1.Name = "pan_Spur1"
        Me.pan_Spur1.Size = New System.Drawing.Size(582, 69)
        Me.pan_Spur1.TabIndex = 4
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(276, 19)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(144, 31)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "00:08:178"
        '
        'lbl_Platz1
        '
        Me.lbl_Platz1.AutoSize = True
        Me.lbl_Platz1.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Platz1.Location = New System.Drawing.Point(27, 16)
        Me.lbl_Platz1.Name = "lbl_Platz1"
        Me.lbl_Platz1.Size = New System.Drawing.Size(30, 31)
        Me.lbl_Platz1.TabIndex = 1
        Me.lbl_Platz1.Text = "1"
        '
        'lbl_Spur1
        '
        Me.lbl_Spur1.AutoSize = True
        Me.lbl_Spur1.Location = New System.Drawing.Point(113, 23)
        Me.lbl_Spur1.Name = "lbl_Spur1"
        Me.lbl_Spur1.Size = New System.Drawing.Size(81, 24)
        Me.lbl_Spur1.TabIndex = 0
        Me.lbl_Spur1.Text = "Fahrer 1"
        '
        'txt_Beispiel
        '
        Me.txt_Beispiel.Location = New System.Drawing.Point(52, 444)
        Me.txt_Beispiel.Name = "txt_Beispiel"
        Me.txt_Beispiel.Size = New System.Drawing.Size(384, 29)
        Me.txt_Beispiel.TabIndex = 20
        Me.txt_Beispiel.Text = "Beispieltext für Farbe in Texteingabefeldern"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(716, 361)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(251, 24)
        Me.Label3.TabIndex = 21
        Me.Label3.Text = "eigene Farbe auswählen für:"
        '
        'form_Farben
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(11.0!, 24.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me.btn_abbrechen
        Me.ClientSize = New System.Drawing.Size(1088, 605)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txt_Beispiel)
        Me.Controls.Add(Me.pan_Rennbildschirm)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cbo_Auswahl)
        Me.Controls.Add(Me.grp_Farbschema)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btn_abbrechen)
        Me.Controls.Add(Me.btn_OK)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(6)
        Me.Name = "form_Farben"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Farbeinstellungen"
        Me.grp_Farbschema.ResumeLayout(False)
        Me.pan_Rennbildschirm.ResumeLayout(False)
        Me.pan_Ampel.ResumeLayout(False)
        CType(Me.pic_Ampel5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic_Ampel4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic_Ampel3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic_Ampel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic_ampel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pan_Spur4.ResumeLayout(False)
        Me.pan_Spur3.ResumeLayout(False)
        Me.pan_Spur3.PerformLayout()
        Me.pan_Spur2.ResumeLayout(False)
        Me.pan_Spur2.PerformLayout()
        Me.pan_Spur1.ResumeLayout(False)
        Me.pan_Spur1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btn_abbrechen As Button
    Friend WithEvents btn_OK As Button
    Friend WithEvents Label1 As Label
    Friend WithEvents btn_dunkel As Button
    Friend WithEvents btn_hell As Button
    Friend WithEvents btn_classic As Button
    Friend WithEvents Farbauswahl As ColorDialog
    Friend WithEvents grp_Farbschema As GroupBox
    Friend WithEvents cbo_Auswahl As ComboBox
    Friend WithEvents Label2 As Label
    Friend WithEvents pan_Rennbildschirm As Panel
    Friend WithEvents pan_Ampel As Panel
    Friend WithEvents pic_Ampel5 As PictureBox
    Friend WithEvents pic_Ampel4 As PictureBox
    Friend WithEvents pic_Ampel3 As PictureBox
    Friend WithEvents pic_Ampel2 As PictureBox
    Friend WithEvents pic_ampel1 As PictureBox
    Friend WithEvents pan_Spur4 As Panel
    Friend WithEvents btn_Chaos_Pause As Button
    Friend WithEvents btn_Lauf_abbrechen As Button
    Friend WithEvents btn_Lauf_starten As Button
    Friend WithEvents pan_Spur3 As Panel
    Friend WithEvents Label6 As Label
    Friend WithEvents lbl_Platz3 As Label
    Friend WithEvents lbl_Spur3 As Label
    Friend WithEvents pan_Spur2 As Panel
    Friend WithEvents Label5 As Label
    Friend WithEvents lbl_Platz2 As Label
    Friend WithEvents lbl_Spur2 As Label
    Friend WithEvents pan_Spur1 As Panel
    Friend WithEvents Label4 As Label
    Friend WithEvents lbl_Platz1 As Label
    Friend WithEvents lbl_Spur1 As Label
    Friend WithEvents btn_Standardfarben As Button
    Friend WithEvents txt_Beispiel As TextBox
    Friend WithEvents Label3 As Label
End Class
