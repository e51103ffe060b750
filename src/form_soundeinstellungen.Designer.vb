<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class form_soundeinstellungen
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(form_soundeinstellungen))
        Me.btn_OK = New System.Windows.Forms.Button()
        Me.btn_abbrechen = New System.Windows.Forms.Button()
        Me.grp_Ausgabeart = New System.Windows.Forms.GroupBox()
        Me.rdb_Soundsprache = New System.Windows.Forms.RadioButton()
        Me.rdb_Sprache = New System.Windows.Forms.RadioButton()
        Me.rdb_Sound = New System.Windows.Forms.RadioButton()
        Me.grp_Soundprofil = New System.Windows.Forms.GroupBox()
        Me.btn_duplizieren = New System.Windows.Forms.Button()
        Me.btn_Profil_löschen = New System.Windows.Forms.Button()
        Me.btn_Profil_neu = New System.Windows.Forms.Button()
        Me.btn_Soundprofil_verwenden = New System.Windows.Forms.Button()
        Me.chk_Soundprofil_verwenden = New System.Windows.Forms.CheckBox()
        Me.cbo_Soundprofil = New System.Windows.Forms.ComboBox()
        Me.grp_sounds_ändern = New System.Windows.Forms.GroupBox()
        Me.pan_Änderungen = New System.Windows.Forms.Panel()
        Me.btn_löschen = New System.Windows.Forms.Button()
        Me.btn_sub_hinzufügen = New System.Windows.Forms.Button()
        Me.btn_sub_neuzuordnen = New System.Windows.Forms.Button()
        Me.btn_sub_zuordnungaufheben = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lsv_Soundereignisse = New System.Windows.Forms.ListView()
        Me.Soundereignis = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Dateiname = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.btn_sub_anhören = New System.Windows.Forms.Button()
        Me.lst_Dateiliste = New System.Windows.Forms.ListBox()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.grp_Ausgabeart.SuspendLayout
        Me.grp_Soundprofil.SuspendLayout
        Me.grp_sounds_ändern.SuspendLayout
        Me.pan_Änderungen.SuspendLayout
        Me.SuspendLayout
        '
        'btn_OK
        '
        Me.btn_OK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btn_OK.Location = New System.Drawing.Point(1066, 104)
        Me.btn_OK.Margin = New System.Windows.Forms.Padding(2)
        Me.btn_OK.Name = "btn_OK"
        Me.btn_OK.Size = New System.Drawing.Size(164, 68)
        Me.btn_OK.TabIndex = 0
        Me.btn_OK.Text = "OK"
        Me.btn_OK.UseVisualStyleBackColor = true
        '
        'btn_abbrechen
        '
        Me.btn_abbrechen.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btn_abbrechen.Location = New System.Drawing.Point(1066, 16)
        Me.btn_abbrechen.Margin = New System.Windows.Forms.Padding(2)
        Me.btn_abbrechen.Name = "btn_abbrechen"
        Me.btn_abbrechen.Size = New System.Drawing.Size(164, 68)
        Me.btn_abbrechen.TabIndex = 1
        Me.btn_abbrechen.Text = "abbrechen"
        Me.btn_abbrechen.UseVisualStyleBackColor = true
        '
        'grp_Ausgabeart
        '
        Me.grp_Ausgabeart.Controls.Add(Me.rdb_Soundsprache)
        Me.grp_Ausgabeart.Controls.Add(Me.rdb_Sprache)
        Me.grp_Ausgabeart.Controls.Add(Me.rdb_Sound)
        Me.grp_Ausgabeart.Location = New System.Drawing.Point(12, 12)
        Me.grp_Ausgabeart.Name = "grp_Ausgabeart"
        Me.grp_Ausgabeart.Size = New System.Drawing.Size(330, 168)
        Me.grp_Ausgabeart.TabIndex = 5
        Me.grp_Ausgabeart.TabStop = false
        Me.grp_Ausgabeart.Text = "Ausgabeart wählen"
        '
        'rdb_Soundsprache
        '
        Me.rdb_Soundsprache.AutoSize = true
        Me.rdb_Soundsprache.Location = New System.Drawing.Point(24, 44)
        Me.rdb_Soundsprache.Name = "rdb_Soundsprache"
        Me.rdb_Soundsprache.Size = New System.Drawing.Size(203, 28)
        Me.rdb_Soundsprache.TabIndex = 7
        Me.rdb_Soundsprache.TabStop = true
        Me.rdb_Soundsprache.Text = "Mischung (Standard)"
        Me.rdb_Soundsprache.UseVisualStyleBackColor = true
        '
        'rdb_Sprache
        '
        Me.rdb_Sprache.AutoSize = true
        Me.rdb_Sprache.Location = New System.Drawing.Point(24, 78)
        Me.rdb_Sprache.Name = "rdb_Sprache"
        Me.rdb_Sprache.Size = New System.Drawing.Size(267, 28)
        Me.rdb_Sprache.TabIndex = 6
        Me.rdb_Sprache.TabStop = true
        Me.rdb_Sprache.Text = "Sprachausgabe bevorzugen"
        Me.rdb_Sprache.UseVisualStyleBackColor = true
        '
        'rdb_Sound
        '
        Me.rdb_Sound.AutoSize = true
        Me.rdb_Sound.Location = New System.Drawing.Point(24, 112)
        Me.rdb_Sound.Name = "rdb_Sound"
        Me.rdb_Sound.Size = New System.Drawing.Size(263, 28)
        Me.rdb_Sound.TabIndex = 5
        Me.rdb_Sound.TabStop = true
        Me.rdb_Sound.Text = "Soundausgabe bevorzugen"
        Me.rdb_Sound.UseVisualStyleBackColor = true
        '
        'grp_Soundprofil
        '
        Me.grp_Soundprofil.Controls.Add(Me.btn_duplizieren)
        Me.grp_Soundprofil.Controls.Add(Me.btn_Profil_löschen)
        Me.grp_Soundprofil.Controls.Add(Me.btn_Profil_neu)
        Me.grp_Soundprofil.Controls.Add(Me.btn_Soundprofil_verwenden)
        Me.grp_Soundprofil.Controls.Add(Me.chk_Soundprofil_verwenden)
        Me.grp_Soundprofil.Controls.Add(Me.cbo_Soundprofil)
        Me.grp_Soundprofil.Location = New System.Drawing.Point(384, 12)
        Me.grp_Soundprofil.Name = "grp_Soundprofil"
        Me.grp_Soundprofil.Size = New System.Drawing.Size(631, 168)
        Me.grp_Soundprofil.TabIndex = 6
        Me.grp_Soundprofil.TabStop = false
        Me.grp_Soundprofil.Text = "Soundprofil oder Sensorsounds auswählen"
        '
        'btn_duplizieren
        '
        Me.btn_duplizieren.Location = New System.Drawing.Point(441, 68)
        Me.btn_duplizieren.Name = "btn_duplizieren"
        Me.btn_duplizieren.Size = New System.Drawing.Size(161, 35)
        Me.btn_duplizieren.TabIndex = 8
        Me.btn_duplizieren.Text = "duplizieren"
        Me.btn_duplizieren.UseVisualStyleBackColor = true
        '
        'btn_Profil_löschen
        '
        Me.btn_Profil_löschen.Location = New System.Drawing.Point(441, 108)
        Me.btn_Profil_löschen.Name = "btn_Profil_löschen"
        Me.btn_Profil_löschen.Size = New System.Drawing.Size(161, 35)
        Me.btn_Profil_löschen.TabIndex = 7
        Me.btn_Profil_löschen.Text = "Profil löschen"
        Me.btn_Profil_löschen.UseVisualStyleBackColor = true
        '
        'btn_Profil_neu
        '
        Me.btn_Profil_neu.Location = New System.Drawing.Point(441, 28)
        Me.btn_Profil_neu.Name = "btn_Profil_neu"
        Me.btn_Profil_neu.Size = New System.Drawing.Size(161, 35)
        Me.btn_Profil_neu.TabIndex = 6
        Me.btn_Profil_neu.Text = "neues Profil"
        Me.btn_Profil_neu.UseVisualStyleBackColor = true
        '
        'btn_Soundprofil_verwenden
        '
        Me.btn_Soundprofil_verwenden.Location = New System.Drawing.Point(52, 99)
        Me.btn_Soundprofil_verwenden.Name = "btn_Soundprofil_verwenden"
        Me.btn_Soundprofil_verwenden.Size = New System.Drawing.Size(315, 41)
        Me.btn_Soundprofil_verwenden.TabIndex = 5
        Me.btn_Soundprofil_verwenden.Text = "dieses Soundprofil verwenden"
        Me.btn_Soundprofil_verwenden.UseVisualStyleBackColor = true
        '
        'chk_Soundprofil_verwenden
        '
        Me.chk_Soundprofil_verwenden.AutoCheck = false
        Me.chk_Soundprofil_verwenden.AutoSize = true
        Me.chk_Soundprofil_verwenden.Location = New System.Drawing.Point(373, 110)
        Me.chk_Soundprofil_verwenden.Name = "chk_Soundprofil_verwenden"
        Me.chk_Soundprofil_verwenden.Size = New System.Drawing.Size(15, 14)
        Me.chk_Soundprofil_verwenden.TabIndex = 4
        Me.chk_Soundprofil_verwenden.UseVisualStyleBackColor = true
        '
        'cbo_Soundprofil
        '
        Me.cbo_Soundprofil.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_Soundprofil.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbo_Soundprofil.FormattingEnabled = true
        Me.cbo_Soundprofil.Location = New System.Drawing.Point(52, 44)
        Me.cbo_Soundprofil.Name = "cbo_Soundprofil"
        Me.cbo_Soundprofil.Size = New System.Drawing.Size(341, 32)
        Me.cbo_Soundprofil.TabIndex = 3
        '
        'grp_sounds_ändern
        '
        Me.grp_sounds_ändern.Controls.Add(Me.pan_Änderungen)
        Me.grp_sounds_ändern.Controls.Add(Me.Label2)
        Me.grp_sounds_ändern.Controls.Add(Me.lsv_Soundereignisse)
        Me.grp_sounds_ändern.Controls.Add(Me.btn_sub_anhören)
        Me.grp_sounds_ändern.Controls.Add(Me.lst_Dateiliste)
        Me.grp_sounds_ändern.Location = New System.Drawing.Point(14, 194)
        Me.grp_sounds_ändern.Name = "grp_sounds_ändern"
        Me.grp_sounds_ändern.Size = New System.Drawing.Size(1225, 614)
        Me.grp_sounds_ändern.TabIndex = 7
        Me.grp_sounds_ändern.TabStop = false
        Me.grp_sounds_ändern.Text = "aktueller Verzeichnispfad: XXX"
        '
        'pan_Änderungen
        '
        Me.pan_Änderungen.Controls.Add(Me.btn_löschen)
        Me.pan_Änderungen.Controls.Add(Me.btn_sub_hinzufügen)
        Me.pan_Änderungen.Controls.Add(Me.btn_sub_neuzuordnen)
        Me.pan_Änderungen.Controls.Add(Me.btn_sub_zuordnungaufheben)
        Me.pan_Änderungen.Location = New System.Drawing.Point(989, 214)
        Me.pan_Änderungen.Name = "pan_Änderungen"
        Me.pan_Änderungen.Size = New System.Drawing.Size(198, 394)
        Me.pan_Änderungen.TabIndex = 19
        '
        'btn_löschen
        '
        Me.btn_löschen.Location = New System.Drawing.Point(18, 77)
        Me.btn_löschen.Margin = New System.Windows.Forms.Padding(2)
        Me.btn_löschen.Name = "btn_löschen"
        Me.btn_löschen.Size = New System.Drawing.Size(164, 65)
        Me.btn_löschen.TabIndex = 19
        Me.btn_löschen.Text = "löschen"
        Me.btn_löschen.UseVisualStyleBackColor = true
        '
        'btn_sub_hinzufügen
        '
        Me.btn_sub_hinzufügen.Location = New System.Drawing.Point(18, 2)
        Me.btn_sub_hinzufügen.Margin = New System.Windows.Forms.Padding(2)
        Me.btn_sub_hinzufügen.Name = "btn_sub_hinzufügen"
        Me.btn_sub_hinzufügen.Size = New System.Drawing.Size(164, 65)
        Me.btn_sub_hinzufügen.TabIndex = 17
        Me.btn_sub_hinzufügen.Text = "hinzufügen"
        Me.btn_sub_hinzufügen.UseVisualStyleBackColor = true
        '
        'btn_sub_neuzuordnen
        '
        Me.btn_sub_neuzuordnen.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_sub_neuzuordnen.Location = New System.Drawing.Point(18, 227)
        Me.btn_sub_neuzuordnen.Margin = New System.Windows.Forms.Padding(2)
        Me.btn_sub_neuzuordnen.Name = "btn_sub_neuzuordnen"
        Me.btn_sub_neuzuordnen.Size = New System.Drawing.Size(164, 65)
        Me.btn_sub_neuzuordnen.TabIndex = 14
        Me.btn_sub_neuzuordnen.Text = "neu zuordnen"
        Me.btn_sub_neuzuordnen.UseVisualStyleBackColor = true
        '
        'btn_sub_zuordnungaufheben
        '
        Me.btn_sub_zuordnungaufheben.Location = New System.Drawing.Point(18, 152)
        Me.btn_sub_zuordnungaufheben.Margin = New System.Windows.Forms.Padding(2)
        Me.btn_sub_zuordnungaufheben.Name = "btn_sub_zuordnungaufheben"
        Me.btn_sub_zuordnungaufheben.Size = New System.Drawing.Size(164, 65)
        Me.btn_sub_zuordnungaufheben.TabIndex = 13
        Me.btn_sub_zuordnungaufheben.Text = "Zuordnung aufheben"
        Me.btn_sub_zuordnungaufheben.UseVisualStyleBackColor = true
        '
        'Label2
        '
        Me.Label2.AutoSize = true
        Me.Label2.Location = New System.Drawing.Point(675, 42)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(245, 24)
        Me.Label2.TabIndex = 16
        Me.Label2.Text = "Sounds im Verzeichnispfad:"
        '
        'lsv_Soundereignisse
        '
        Me.lsv_Soundereignisse.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.Soundereignis, Me.Dateiname})
        Me.lsv_Soundereignisse.FullRowSelect = true
        Me.lsv_Soundereignisse.GridLines = true
        Me.lsv_Soundereignisse.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lsv_Soundereignisse.HideSelection = false
        Me.lsv_Soundereignisse.Location = New System.Drawing.Point(22, 42)
        Me.lsv_Soundereignisse.MultiSelect = false
        Me.lsv_Soundereignisse.Name = "lsv_Soundereignisse"
        Me.lsv_Soundereignisse.Size = New System.Drawing.Size(625, 551)
        Me.lsv_Soundereignisse.TabIndex = 12
        Me.lsv_Soundereignisse.UseCompatibleStateImageBehavior = false
        Me.lsv_Soundereignisse.View = System.Windows.Forms.View.Details
        '
        'Soundereignis
        '
        Me.Soundereignis.Text = "Soundereignis"
        Me.Soundereignis.Width = 300
        '
        'Dateiname
        '
        Me.Dateiname.Text = "Sounddatei"
        Me.Dateiname.Width = 300
        '
        'btn_sub_anhören
        '
        Me.btn_sub_anhören.Location = New System.Drawing.Point(1007, 135)
        Me.btn_sub_anhören.Margin = New System.Windows.Forms.Padding(2)
        Me.btn_sub_anhören.Name = "btn_sub_anhören"
        Me.btn_sub_anhören.Size = New System.Drawing.Size(164, 65)
        Me.btn_sub_anhören.TabIndex = 7
        Me.btn_sub_anhören.Text = "anhören"
        Me.btn_sub_anhören.UseVisualStyleBackColor = true
        '
        'lst_Dateiliste
        '
        Me.lst_Dateiliste.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lst_Dateiliste.FormattingEnabled = true
        Me.lst_Dateiliste.ItemHeight = 24
        Me.lst_Dateiliste.Location = New System.Drawing.Point(679, 76)
        Me.lst_Dateiliste.Name = "lst_Dateiliste"
        Me.lst_Dateiliste.ScrollAlwaysVisible = true
        Me.lst_Dateiliste.Size = New System.Drawing.Size(283, 508)
        Me.lst_Dateiliste.Sorted = true
        Me.lst_Dateiliste.TabIndex = 3
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.Filter = "Sounddatei|*.wav"
        Me.OpenFileDialog1.Title = "Hinzufüpgen von weiteren Sounddateien"
        '
        'form_soundeinstellungen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(11!, 24!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = true
        Me.ClientSize = New System.Drawing.Size(1276, 845)
        Me.ControlBox = false
        Me.Controls.Add(Me.grp_sounds_ändern)
        Me.Controls.Add(Me.grp_Soundprofil)
        Me.Controls.Add(Me.grp_Ausgabeart)
        Me.Controls.Add(Me.btn_abbrechen)
        Me.Controls.Add(Me.btn_OK)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"),System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(6)
        Me.Name = "form_soundeinstellungen"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Soundeinstellungen"
        Me.TopMost = true
        Me.grp_Ausgabeart.ResumeLayout(false)
        Me.grp_Ausgabeart.PerformLayout
        Me.grp_Soundprofil.ResumeLayout(false)
        Me.grp_Soundprofil.PerformLayout
        Me.grp_sounds_ändern.ResumeLayout(false)
        Me.grp_sounds_ändern.PerformLayout
        Me.pan_Änderungen.ResumeLayout(false)
        Me.ResumeLayout(false)

End Sub

    Friend WithEvents btn_OK As Button
    Friend WithEvents btn_abbrechen As Button
    Friend WithEvents grp_Ausgabeart As GroupBox
    Friend WithEvents rdb_Soundsprache As RadioButton
    Friend WithEvents rdb_Sprache As RadioButton
    Friend WithEvents rdb_Sound As RadioButton
    Friend WithEvents grp_Soundprofil As GroupBox
    Friend WithEvents grp_sounds_ändern As GroupBox
    Friend WithEvents lst_Dateiliste As ListBox
    Friend WithEvents btn_sub_anhören As Button
    Friend WithEvents cbo_Soundprofil As ComboBox
    Friend WithEvents lsv_Soundereignisse As ListView
    Friend WithEvents Soundereignis As ColumnHeader
    Friend WithEvents Dateiname As ColumnHeader
    Friend WithEvents btn_sub_neuzuordnen As Button
    Friend WithEvents btn_sub_zuordnungaufheben As Button
    Friend WithEvents Label2 As Label
    Friend WithEvents chk_Soundprofil_verwenden As CheckBox
    Friend WithEvents btn_Soundprofil_verwenden As Button
    Friend WithEvents btn_sub_hinzufügen As Button
    Friend WithEvents pan_Änderungen As Panel
    Friend WithEvents OpenFileDialog1 As OpenFileDialog
    Friend WithEvents btn_Profil_löschen As Button
    Friend WithEvents btn_Profil_neu As Button
    Friend WithEvents btn_löschen As Button
    Friend WithEvents btn_duplizieren As Button
End Class
