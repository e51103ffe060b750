<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class form_Wechselschema
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(form_Wechselschema))
        Me.btn_abbrechen = New System.Windows.Forms.Button()
        Me.btn_OK = New System.Windows.Forms.Button()
        Me.chk_GruppeRennenHintereinander = New System.Windows.Forms.CheckBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.btn_Standardschema = New System.Windows.Forms.Button()
        Me.btn_Hilfe_Schema = New System.Windows.Forms.Button()
        Me.txt_alt_1 = New System.Windows.Forms.TextBox()
        Me.txt_alt_2 = New System.Windows.Forms.TextBox()
        Me.txt_alt_3 = New System.Windows.Forms.TextBox()
        Me.txt_alt_4 = New System.Windows.Forms.TextBox()
        Me.txt_alt_5 = New System.Windows.Forms.TextBox()
        Me.txt_alt_6 = New System.Windows.Forms.TextBox()
        Me.txt_alt_7 = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txt_neu_7 = New System.Windows.Forms.TextBox()
        Me.txt_neu_6 = New System.Windows.Forms.TextBox()
        Me.txt_neu_5 = New System.Windows.Forms.TextBox()
        Me.txt_neu_4 = New System.Windows.Forms.TextBox()
        Me.txt_neu_3 = New System.Windows.Forms.TextBox()
        Me.txt_neu_2 = New System.Windows.Forms.TextBox()
        Me.txt_neu_1 = New System.Windows.Forms.TextBox()
        Me.grp_Rennverteilung = New System.Windows.Forms.GroupBox()
        Me.btn_Eingaben_löschen = New System.Windows.Forms.Button()
        Me.grp_Gruppen = New System.Windows.Forms.GroupBox()
        Me.btn_Hilfe_Gruppen = New System.Windows.Forms.Button()
        Me.chk_Plätze_verteilen = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.grp_Rennverteilung.SuspendLayout()
        Me.grp_Gruppen.SuspendLayout()
        Me.SuspendLayout()
        '
        'btn_abbrechen
        '
        Me.btn_abbrechen.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btn_abbrechen.Location = New System.Drawing.Point(476, 615)
        Me.btn_abbrechen.Margin = New System.Windows.Forms.Padding(4)
        Me.btn_abbrechen.Name = "btn_abbrechen"
        Me.btn_abbrechen.Size = New System.Drawing.Size(187, 53)
        Me.btn_abbrechen.TabIndex = 7
        Me.btn_abbrechen.Text = "abbrechen"
        Me.btn_abbrechen.UseVisualStyleBackColor = True
        '
        'btn_OK
        '
        Me.btn_OK.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.btn_OK.Location = New System.Drawing.Point(683, 615)
        Me.btn_OK.Margin = New System.Windows.Forms.Padding(4)
        Me.btn_OK.Name = "btn_OK"
        Me.btn_OK.Size = New System.Drawing.Size(187, 53)
        Me.btn_OK.TabIndex = 6
        Me.btn_OK.Text = "OK"
        Me.btn_OK.UseVisualStyleBackColor = False
        '
        'chk_GruppeRennenHintereinander
        '
        Me.chk_GruppeRennenHintereinander.AutoSize = True
        Me.chk_GruppeRennenHintereinander.Location = New System.Drawing.Point(114, 57)
        Me.chk_GruppeRennenHintereinander.Name = "chk_GruppeRennenHintereinander"
        Me.chk_GruppeRennenHintereinander.Size = New System.Drawing.Size(333, 28)
        Me.chk_GruppeRennenHintereinander.TabIndex = 10
        Me.chk_GruppeRennenHintereinander.Text = "Gruppe fährt Rennen hintereinander"
        Me.chk_GruppeRennenHintereinander.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(56, 99)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(234, 24)
        Me.Label4.TabIndex = 11
        Me.Label4.Text = "aktuelles Wechselschema:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(56, 150)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(95, 24)
        Me.Label5.TabIndex = 12
        Me.Label5.Text = "ändern in:"
        '
        'btn_Standardschema
        '
        Me.btn_Standardschema.Location = New System.Drawing.Point(287, 208)
        Me.btn_Standardschema.Margin = New System.Windows.Forms.Padding(4)
        Me.btn_Standardschema.Name = "btn_Standardschema"
        Me.btn_Standardschema.Size = New System.Drawing.Size(355, 47)
        Me.btn_Standardschema.TabIndex = 13
        Me.btn_Standardschema.Text = "Standardschema wiederherstellen"
        Me.btn_Standardschema.UseVisualStyleBackColor = True
        '
        'btn_Hilfe_Schema
        '
        Me.btn_Hilfe_Schema.Location = New System.Drawing.Point(658, 209)
        Me.btn_Hilfe_Schema.Name = "btn_Hilfe_Schema"
        Me.btn_Hilfe_Schema.Size = New System.Drawing.Size(114, 46)
        Me.btn_Hilfe_Schema.TabIndex = 14
        Me.btn_Hilfe_Schema.Text = "Hilfe"
        Me.btn_Hilfe_Schema.UseVisualStyleBackColor = True
        '
        'txt_alt_1
        '
        Me.txt_alt_1.Location = New System.Drawing.Point(321, 94)
        Me.txt_alt_1.Name = "txt_alt_1"
        Me.txt_alt_1.ReadOnly = True
        Me.txt_alt_1.Size = New System.Drawing.Size(44, 29)
        Me.txt_alt_1.TabIndex = 15
        Me.txt_alt_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txt_alt_2
        '
        Me.txt_alt_2.Location = New System.Drawing.Point(391, 94)
        Me.txt_alt_2.Name = "txt_alt_2"
        Me.txt_alt_2.ReadOnly = True
        Me.txt_alt_2.Size = New System.Drawing.Size(44, 29)
        Me.txt_alt_2.TabIndex = 16
        Me.txt_alt_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txt_alt_3
        '
        Me.txt_alt_3.Location = New System.Drawing.Point(461, 94)
        Me.txt_alt_3.Name = "txt_alt_3"
        Me.txt_alt_3.ReadOnly = True
        Me.txt_alt_3.Size = New System.Drawing.Size(44, 29)
        Me.txt_alt_3.TabIndex = 17
        Me.txt_alt_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txt_alt_4
        '
        Me.txt_alt_4.Location = New System.Drawing.Point(531, 94)
        Me.txt_alt_4.Name = "txt_alt_4"
        Me.txt_alt_4.ReadOnly = True
        Me.txt_alt_4.Size = New System.Drawing.Size(44, 29)
        Me.txt_alt_4.TabIndex = 18
        Me.txt_alt_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txt_alt_5
        '
        Me.txt_alt_5.Location = New System.Drawing.Point(601, 94)
        Me.txt_alt_5.Name = "txt_alt_5"
        Me.txt_alt_5.ReadOnly = True
        Me.txt_alt_5.Size = New System.Drawing.Size(44, 29)
        Me.txt_alt_5.TabIndex = 19
        Me.txt_alt_5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txt_alt_6
        '
        Me.txt_alt_6.Location = New System.Drawing.Point(671, 94)
        Me.txt_alt_6.Name = "txt_alt_6"
        Me.txt_alt_6.ReadOnly = True
        Me.txt_alt_6.Size = New System.Drawing.Size(44, 29)
        Me.txt_alt_6.TabIndex = 20
        Me.txt_alt_6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txt_alt_7
        '
        Me.txt_alt_7.Location = New System.Drawing.Point(741, 94)
        Me.txt_alt_7.Name = "txt_alt_7"
        Me.txt_alt_7.ReadOnly = True
        Me.txt_alt_7.Size = New System.Drawing.Size(44, 29)
        Me.txt_alt_7.TabIndex = 21
        Me.txt_alt_7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(339, 58)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(433, 24)
        Me.Label6.TabIndex = 22
        Me.Label6.Text = ">>>  Wechselrichtung  >>>  Wechselrichtung  >>>"
        '
        'txt_neu_7
        '
        Me.txt_neu_7.Location = New System.Drawing.Point(741, 147)
        Me.txt_neu_7.Name = "txt_neu_7"
        Me.txt_neu_7.Size = New System.Drawing.Size(44, 29)
        Me.txt_neu_7.TabIndex = 29
        Me.txt_neu_7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txt_neu_6
        '
        Me.txt_neu_6.Location = New System.Drawing.Point(671, 147)
        Me.txt_neu_6.Name = "txt_neu_6"
        Me.txt_neu_6.Size = New System.Drawing.Size(44, 29)
        Me.txt_neu_6.TabIndex = 28
        Me.txt_neu_6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txt_neu_5
        '
        Me.txt_neu_5.Location = New System.Drawing.Point(601, 147)
        Me.txt_neu_5.Name = "txt_neu_5"
        Me.txt_neu_5.Size = New System.Drawing.Size(44, 29)
        Me.txt_neu_5.TabIndex = 27
        Me.txt_neu_5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txt_neu_4
        '
        Me.txt_neu_4.Location = New System.Drawing.Point(531, 147)
        Me.txt_neu_4.Name = "txt_neu_4"
        Me.txt_neu_4.Size = New System.Drawing.Size(44, 29)
        Me.txt_neu_4.TabIndex = 26
        Me.txt_neu_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txt_neu_3
        '
        Me.txt_neu_3.Location = New System.Drawing.Point(461, 147)
        Me.txt_neu_3.Name = "txt_neu_3"
        Me.txt_neu_3.Size = New System.Drawing.Size(44, 29)
        Me.txt_neu_3.TabIndex = 25
        Me.txt_neu_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txt_neu_2
        '
        Me.txt_neu_2.Location = New System.Drawing.Point(391, 147)
        Me.txt_neu_2.Name = "txt_neu_2"
        Me.txt_neu_2.Size = New System.Drawing.Size(44, 29)
        Me.txt_neu_2.TabIndex = 24
        Me.txt_neu_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txt_neu_1
        '
        Me.txt_neu_1.Location = New System.Drawing.Point(321, 147)
        Me.txt_neu_1.Name = "txt_neu_1"
        Me.txt_neu_1.Size = New System.Drawing.Size(44, 29)
        Me.txt_neu_1.TabIndex = 23
        Me.txt_neu_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'grp_Rennverteilung
        '
        Me.grp_Rennverteilung.Controls.Add(Me.btn_Eingaben_löschen)
        Me.grp_Rennverteilung.Controls.Add(Me.txt_neu_7)
        Me.grp_Rennverteilung.Controls.Add(Me.txt_neu_6)
        Me.grp_Rennverteilung.Controls.Add(Me.txt_neu_5)
        Me.grp_Rennverteilung.Controls.Add(Me.txt_neu_4)
        Me.grp_Rennverteilung.Controls.Add(Me.txt_neu_3)
        Me.grp_Rennverteilung.Controls.Add(Me.txt_neu_2)
        Me.grp_Rennverteilung.Controls.Add(Me.txt_neu_1)
        Me.grp_Rennverteilung.Controls.Add(Me.Label6)
        Me.grp_Rennverteilung.Controls.Add(Me.txt_alt_7)
        Me.grp_Rennverteilung.Controls.Add(Me.txt_alt_6)
        Me.grp_Rennverteilung.Controls.Add(Me.txt_alt_5)
        Me.grp_Rennverteilung.Controls.Add(Me.txt_alt_4)
        Me.grp_Rennverteilung.Controls.Add(Me.txt_alt_3)
        Me.grp_Rennverteilung.Controls.Add(Me.txt_alt_2)
        Me.grp_Rennverteilung.Controls.Add(Me.txt_alt_1)
        Me.grp_Rennverteilung.Controls.Add(Me.btn_Hilfe_Schema)
        Me.grp_Rennverteilung.Controls.Add(Me.btn_Standardschema)
        Me.grp_Rennverteilung.Controls.Add(Me.Label5)
        Me.grp_Rennverteilung.Controls.Add(Me.Label4)
        Me.grp_Rennverteilung.Location = New System.Drawing.Point(85, 88)
        Me.grp_Rennverteilung.Name = "grp_Rennverteilung"
        Me.grp_Rennverteilung.Size = New System.Drawing.Size(819, 277)
        Me.grp_Rennverteilung.TabIndex = 30
        Me.grp_Rennverteilung.TabStop = False
        Me.grp_Rennverteilung.Text = "'Verteilung nach Schema' - Wechselschema ändern"
        '
        'btn_Eingaben_löschen
        '
        Me.btn_Eingaben_löschen.Location = New System.Drawing.Point(53, 209)
        Me.btn_Eingaben_löschen.Name = "btn_Eingaben_löschen"
        Me.btn_Eingaben_löschen.Size = New System.Drawing.Size(218, 46)
        Me.btn_Eingaben_löschen.TabIndex = 30
        Me.btn_Eingaben_löschen.Text = "Eingaben löschen"
        Me.btn_Eingaben_löschen.UseVisualStyleBackColor = True
        '
        'grp_Gruppen
        '
        Me.grp_Gruppen.Controls.Add(Me.btn_Hilfe_Gruppen)
        Me.grp_Gruppen.Controls.Add(Me.chk_Plätze_verteilen)
        Me.grp_Gruppen.Controls.Add(Me.chk_GruppeRennenHintereinander)
        Me.grp_Gruppen.Location = New System.Drawing.Point(77, 409)
        Me.grp_Gruppen.Name = "grp_Gruppen"
        Me.grp_Gruppen.Size = New System.Drawing.Size(815, 174)
        Me.grp_Gruppen.TabIndex = 31
        Me.grp_Gruppen.TabStop = False
        Me.grp_Gruppen.Text = "'Verteilung feste Gruppen' - Gruppenreihenfolge"
        '
        'btn_Hilfe_Gruppen
        '
        Me.btn_Hilfe_Gruppen.Location = New System.Drawing.Point(666, 111)
        Me.btn_Hilfe_Gruppen.Name = "btn_Hilfe_Gruppen"
        Me.btn_Hilfe_Gruppen.Size = New System.Drawing.Size(114, 47)
        Me.btn_Hilfe_Gruppen.TabIndex = 15
        Me.btn_Hilfe_Gruppen.Text = "Hilfe"
        Me.btn_Hilfe_Gruppen.UseVisualStyleBackColor = True
        '
        'chk_Plätze_verteilen
        '
        Me.chk_Plätze_verteilen.AutoSize = True
        Me.chk_Plätze_verteilen.Location = New System.Drawing.Point(114, 111)
        Me.chk_Plätze_verteilen.Name = "chk_Plätze_verteilen"
        Me.chk_Plätze_verteilen.Size = New System.Drawing.Size(337, 28)
        Me.chk_Plätze_verteilen.TabIndex = 11
        Me.chk_Plätze_verteilen.Text = "freie Plätze auf die Gruppen verteilen"
        Me.chk_Plätze_verteilen.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(31, 23)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(289, 24)
        Me.Label1.TabIndex = 32
        Me.Label1.Text = "Einstellungen zur Rennverteilung"
        '
        'form_Wechselschema
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(11.0!, 24.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.CancelButton = Me.btn_abbrechen
        Me.ClientSize = New System.Drawing.Size(975, 712)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.grp_Gruppen)
        Me.Controls.Add(Me.grp_Rennverteilung)
        Me.Controls.Add(Me.btn_abbrechen)
        Me.Controls.Add(Me.btn_OK)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(6)
        Me.Name = "form_Wechselschema"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Einstellungen zur Rennverteilung"
        Me.grp_Rennverteilung.ResumeLayout(False)
        Me.grp_Rennverteilung.PerformLayout()
        Me.grp_Gruppen.ResumeLayout(False)
        Me.grp_Gruppen.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents btn_abbrechen As Button
    Friend WithEvents btn_OK As Button
    Friend WithEvents chk_GruppeRennenHintereinander As CheckBox
    Friend WithEvents Label4 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents btn_Standardschema As Button
    Friend WithEvents btn_Hilfe_Schema As Button
    Friend WithEvents txt_alt_1 As TextBox
    Friend WithEvents txt_alt_2 As TextBox
    Friend WithEvents txt_alt_3 As TextBox
    Friend WithEvents txt_alt_4 As TextBox
    Friend WithEvents txt_alt_5 As TextBox
    Friend WithEvents txt_alt_6 As TextBox
    Friend WithEvents txt_alt_7 As TextBox
    Friend WithEvents Label6 As Label
    Friend WithEvents txt_neu_7 As TextBox
    Friend WithEvents txt_neu_6 As TextBox
    Friend WithEvents txt_neu_5 As TextBox
    Friend WithEvents txt_neu_4 As TextBox
    Friend WithEvents txt_neu_3 As TextBox
    Friend WithEvents txt_neu_2 As TextBox
    Friend WithEvents txt_neu_1 As TextBox
    Friend WithEvents grp_Rennverteilung As GroupBox
    Friend WithEvents grp_Gruppen As GroupBox
    Friend WithEvents Label1 As Label
    Friend WithEvents btn_Eingaben_löschen As Button
    Friend WithEvents chk_Plätze_verteilen As CheckBox
    Friend WithEvents btn_Hilfe_Gruppen As Button
End Class
