' Benutzeroberflächengestaltung
Imports System.ComponentModel
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class form_spracheinstellungen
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(form_spracheinstellungen))
        Me.btn_abbrechen = New System.Windows.Forms.Button()
        Me.btn_OK = New System.Windows.Forms.Button()
        Me.grp_Ausgabeart = New System.Windows.Forms.GroupBox()
        Me.rdb_Soundsprache = New System.Windows.Forms.RadioButton()
        Me.rdb_Sprache = New System.Windows.Forms.RadioButton()
        Me.rdb_Sound = New System.Windows.Forms.RadioButton()
        Me.grp_Stimmeinstellungen = New System.Windows.Forms.GroupBox()
        Me.btn_Stimmen = New System.Windows.Forms.Button()
        Me.cbo_Stimmen = New System.Windows.Forms.ComboBox()
        Me.lbl_Stimmen3 = New System.Windows.Forms.Label()
        Me.lbl_Stimmen2 = New System.Windows.Forms.Label()
        Me.lbl_Stimmen = New System.Windows.Forms.Label()
        Me.trk_Lautstärke = New System.Windows.Forms.TrackBar()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cbo_ergebnisse_vorlesen = New System.Windows.Forms.ComboBox()
        Me.grp_Ausgabeart.SuspendLayout()
        Me.grp_Stimmeinstellungen.SuspendLayout()
        CType(Me.trk_Lautstärke, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btn_abbrechen
        '
        Me.btn_abbrechen.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btn_abbrechen.Location = New System.Drawing.Point(109, 538)
        Me.btn_abbrechen.Margin = New System.Windows.Forms.Padding(2)
        Me.btn_abbrechen.Name = "btn_abbrechen"
        Me.btn_abbrechen.Size = New System.Drawing.Size(164, 48)
        Me.btn_abbrechen.TabIndex = 3
        Me.btn_abbrechen.Text = "abbrechen"
        Me.btn_abbrechen.UseVisualStyleBackColor = True
        '
        'btn_OK
        '
        Me.btn_OK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btn_OK.Location = New System.Drawing.Point(287, 538)
        Me.btn_OK.Margin = New System.Windows.Forms.Padding(2)
        Me.btn_OK.Name = "btn_OK"
        Me.btn_OK.Size = New System.Drawing.Size(164, 48)
        Me.btn_OK.TabIndex = 2
        Me.btn_OK.Text = "OK"
        Me.btn_OK.UseVisualStyleBackColor = True
        '
        'grp_Ausgabeart
        '
        Me.grp_Ausgabeart.Controls.Add(Me.rdb_Soundsprache)
        Me.grp_Ausgabeart.Controls.Add(Me.rdb_Sprache)
        Me.grp_Ausgabeart.Controls.Add(Me.rdb_Sound)
        Me.grp_Ausgabeart.Location = New System.Drawing.Point(39, 24)
        Me.grp_Ausgabeart.Name = "grp_Ausgabeart"
        Me.grp_Ausgabeart.Size = New System.Drawing.Size(330, 168)
        Me.grp_Ausgabeart.TabIndex = 66
        Me.grp_Ausgabeart.TabStop = False
        Me.grp_Ausgabeart.Text = "Ausgabeart wählen"
        '
        'rdb_Soundsprache
        '
        Me.rdb_Soundsprache.AutoSize = True
        Me.rdb_Soundsprache.Location = New System.Drawing.Point(24, 44)
        Me.rdb_Soundsprache.Name = "rdb_Soundsprache"
        Me.rdb_Soundsprache.Size = New System.Drawing.Size(203, 28)
        Me.rdb_Soundsprache.TabIndex = 7
        Me.rdb_Soundsprache.TabStop = True
        Me.rdb_Soundsprache.Text = "Mischung (Standard)"
        Me.rdb_Soundsprache.UseVisualStyleBackColor = True
        '
        'rdb_Sprache
        '
        Me.rdb_Sprache.AutoSize = True
        Me.rdb_Sprache.Location = New System.Drawing.Point(24, 78)
        Me.rdb_Sprache.Name = "rdb_Sprache"
        Me.rdb_Sprache.Size = New System.Drawing.Size(267, 28)
        Me.rdb_Sprache.TabIndex = 6
        Me.rdb_Sprache.TabStop = True
        Me.rdb_Sprache.Text = "Sprachausgabe bevorzugen"
        Me.rdb_Sprache.UseVisualStyleBackColor = True
        '
        'rdb_Sound
        '
        Me.rdb_Sound.AutoSize = True
        Me.rdb_Sound.Location = New System.Drawing.Point(24, 112)
        Me.rdb_Sound.Name = "rdb_Sound"
        Me.rdb_Sound.Size = New System.Drawing.Size(263, 28)
        Me.rdb_Sound.TabIndex = 5
        Me.rdb_Sound.TabStop = True
        Me.rdb_Sound.Text = "Soundausgabe bevorzugen"
        Me.rdb_Sound.UseVisualStyleBackColor = True
        '
        'grp_Stimmeinstellungen
        '
        Me.grp_Stimmeinstellungen.Controls.Add(Me.btn_Stimmen)
        Me.grp_Stimmeinstellungen.Controls.Add(Me.cbo_Stimmen)
        Me.grp_Stimmeinstellungen.Controls.Add(Me.lbl_Stimmen3)
        Me.grp_Stimmeinstellungen.Controls.Add(Me.lbl_Stimmen2)
        Me.grp_Stimmeinstellungen.Controls.Add(Me.lbl_Stimmen)
        Me.grp_Stimmeinstellungen.Controls.Add(Me.trk_Lautstärke)
        Me.grp_Stimmeinstellungen.Location = New System.Drawing.Point(39, 268)
        Me.grp_Stimmeinstellungen.Name = "grp_Stimmeinstellungen"
        Me.grp_Stimmeinstellungen.Size = New System.Drawing.Size(487, 238)
        Me.grp_Stimmeinstellungen.TabIndex = 67
        Me.grp_Stimmeinstellungen.TabStop = False
        Me.grp_Stimmeinstellungen.Text = "Stimmeinstellungen"
        '
        'btn_Stimmen
        '
        Me.btn_Stimmen.Location = New System.Drawing.Point(52, 178)
        Me.btn_Stimmen.Name = "btn_Stimmen"
        Me.btn_Stimmen.Size = New System.Drawing.Size(377, 35)
        Me.btn_Stimmen.TabIndex = 67
        Me.btn_Stimmen.Text = "Stimme anhören"
        Me.btn_Stimmen.UseVisualStyleBackColor = True
        '
        'cbo_Stimmen
        '
        Me.cbo_Stimmen.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_Stimmen.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbo_Stimmen.FormattingEnabled = True
        Me.cbo_Stimmen.Location = New System.Drawing.Point(52, 68)
        Me.cbo_Stimmen.Name = "cbo_Stimmen"
        Me.cbo_Stimmen.Size = New System.Drawing.Size(379, 32)
        Me.cbo_Stimmen.TabIndex = 71
        '
        'lbl_Stimmen3
        '
        Me.lbl_Stimmen3.AutoSize = True
        Me.lbl_Stimmen3.Location = New System.Drawing.Point(392, 124)
        Me.lbl_Stimmen3.Name = "lbl_Stimmen3"
        Me.lbl_Stimmen3.Size = New System.Drawing.Size(20, 24)
        Me.lbl_Stimmen3.TabIndex = 70
        Me.lbl_Stimmen3.Text = "0"
        '
        'lbl_Stimmen2
        '
        Me.lbl_Stimmen2.AutoSize = True
        Me.lbl_Stimmen2.Location = New System.Drawing.Point(55, 124)
        Me.lbl_Stimmen2.Name = "lbl_Stimmen2"
        Me.lbl_Stimmen2.Size = New System.Drawing.Size(99, 24)
        Me.lbl_Stimmen2.TabIndex = 69
        Me.lbl_Stimmen2.Text = "Lautstärke:"
        '
        'lbl_Stimmen
        '
        Me.lbl_Stimmen.AutoSize = True
        Me.lbl_Stimmen.Location = New System.Drawing.Point(54, 38)
        Me.lbl_Stimmen.Name = "lbl_Stimmen"
        Me.lbl_Stimmen.Size = New System.Drawing.Size(236, 24)
        Me.lbl_Stimmen.TabIndex = 66
        Me.lbl_Stimmen.Text = "Ansagestimme auswählen:"
        '
        'trk_Lautstärke
        '
        Me.trk_Lautstärke.LargeChange = 1
        Me.trk_Lautstärke.Location = New System.Drawing.Point(148, 116)
        Me.trk_Lautstärke.Name = "trk_Lautstärke"
        Me.trk_Lautstärke.Size = New System.Drawing.Size(229, 45)
        Me.trk_Lautstärke.TabIndex = 68
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(47, 215)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(310, 24)
        Me.Label1.TabIndex = 68
        Me.Label1.Text = "Lauf und Rennergebnisse vorlesen:"
        '
        'cbo_ergebnisse_vorlesen
        '
        Me.cbo_ergebnisse_vorlesen.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_ergebnisse_vorlesen.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbo_ergebnisse_vorlesen.FormattingEnabled = True
        Me.cbo_ergebnisse_vorlesen.Items.AddRange(New Object() {"ja", "nein"})
        Me.cbo_ergebnisse_vorlesen.Location = New System.Drawing.Point(372, 212)
        Me.cbo_ergebnisse_vorlesen.Name = "cbo_ergebnisse_vorlesen"
        Me.cbo_ergebnisse_vorlesen.Size = New System.Drawing.Size(96, 32)
        Me.cbo_ergebnisse_vorlesen.TabIndex = 69
        '
        'form_spracheinstellungen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(11.0!, 24.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.CancelButton = Me.btn_abbrechen
        Me.ClientSize = New System.Drawing.Size(558, 620)
        Me.ControlBox = False
        Me.Controls.Add(Me.cbo_ergebnisse_vorlesen)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.grp_Stimmeinstellungen)
        Me.Controls.Add(Me.grp_Ausgabeart)
        Me.Controls.Add(Me.btn_abbrechen)
        Me.Controls.Add(Me.btn_OK)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(6)
        Me.Name = "form_spracheinstellungen"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Spracheinstellungen"
        Me.grp_Ausgabeart.ResumeLayout(False)
        Me.grp_Ausgabeart.PerformLayout()
        Me.grp_Stimmeinstellungen.ResumeLayout(False)
        Me.grp_Stimmeinstellungen.PerformLayout()
        CType(Me.trk_Lautstärke, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents btn_abbrechen As Button
    Friend WithEvents btn_OK As Button
    Friend WithEvents grp_Ausgabeart As GroupBox
    Friend WithEvents rdb_Soundsprache As RadioButton
    Friend WithEvents rdb_Sprache As RadioButton
    Friend WithEvents rdb_Sound As RadioButton
    Friend WithEvents grp_Stimmeinstellungen As GroupBox
    Friend WithEvents btn_Stimmen As Button
    Friend WithEvents cbo_Stimmen As ComboBox
    Friend WithEvents lbl_Stimmen3 As Label
    Friend WithEvents lbl_Stimmen2 As Label
    Friend WithEvents lbl_Stimmen As Label
    Friend WithEvents trk_Lautstärke As TrackBar
    Friend WithEvents Label1 As Label
    Friend WithEvents cbo_ergebnisse_vorlesen As ComboBox
End Class
