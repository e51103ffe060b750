<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class form_Updateinformation
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(form_Updateinformation))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lbl_version = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btn_prüfen = New System.Windows.Forms.Button()
        Me.btn_ok = New System.Windows.Forms.Button()
        Me.lbl_version_neu = New System.Windows.Forms.Label()
        Me.lbl_version_vortext = New System.Windows.Forms.Label()
        Me.lbl_Versionshinweis = New System.Windows.Forms.Label()
        Me.btn_internet = New System.Windows.Forms.Button()
        Me.chk_autoprüfen = New System.Windows.Forms.CheckBox()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(52, 159)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(253, 24)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "installierte LapTimer-Version:"
        '
        'lbl_version
        '
        Me.lbl_version.AutoSize = True
        Me.lbl_version.Location = New System.Drawing.Point(375, 159)
        Me.lbl_version.Name = "lbl_version"
        Me.lbl_version.Size = New System.Drawing.Size(99, 24)
        Me.lbl_version.TabIndex = 1
        Me.lbl_version.Text = "version_alt"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(47, 28)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(661, 61)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Zur Prüfung, ob eine neue LapTimer-Version verfügbar ist muss eine Internetverbin" &
    "dung zu diesem Rechner bestehen."
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(47, 89)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(340, 24)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Die Installation erfolgt nicht automatisch."
        '
        'btn_prüfen
        '
        Me.btn_prüfen.Location = New System.Drawing.Point(53, 224)
        Me.btn_prüfen.Name = "btn_prüfen"
        Me.btn_prüfen.Size = New System.Drawing.Size(644, 54)
        Me.btn_prüfen.TabIndex = 4
        Me.btn_prüfen.Text = "auf neue Version prüfen"
        Me.btn_prüfen.UseVisualStyleBackColor = True
        '
        'btn_ok
        '
        Me.btn_ok.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btn_ok.Location = New System.Drawing.Point(563, 494)
        Me.btn_ok.Name = "btn_ok"
        Me.btn_ok.Size = New System.Drawing.Size(134, 72)
        Me.btn_ok.TabIndex = 5
        Me.btn_ok.Text = "OK"
        Me.btn_ok.UseVisualStyleBackColor = True
        '
        'lbl_version_neu
        '
        Me.lbl_version_neu.AutoSize = True
        Me.lbl_version_neu.Location = New System.Drawing.Point(375, 363)
        Me.lbl_version_neu.Name = "lbl_version_neu"
        Me.lbl_version_neu.Size = New System.Drawing.Size(114, 24)
        Me.lbl_version_neu.TabIndex = 7
        Me.lbl_version_neu.Text = "version_neu"
        '
        'lbl_version_vortext
        '
        Me.lbl_version_vortext.AutoSize = True
        Me.lbl_version_vortext.Location = New System.Drawing.Point(52, 363)
        Me.lbl_version_vortext.Name = "lbl_version_vortext"
        Me.lbl_version_vortext.Size = New System.Drawing.Size(235, 24)
        Me.lbl_version_vortext.TabIndex = 6
        Me.lbl_version_vortext.Text = "aktuelle LapTimer-Version:"
        '
        'lbl_Versionshinweis
        '
        Me.lbl_Versionshinweis.AutoSize = True
        Me.lbl_Versionshinweis.Location = New System.Drawing.Point(52, 317)
        Me.lbl_Versionshinweis.Name = "lbl_Versionshinweis"
        Me.lbl_Versionshinweis.Size = New System.Drawing.Size(390, 24)
        Me.lbl_Versionshinweis.TabIndex = 8
        Me.lbl_Versionshinweis.Text = "Es liegt eine neue Version zur Installation vor:"
        '
        'btn_internet
        '
        Me.btn_internet.Location = New System.Drawing.Point(261, 494)
        Me.btn_internet.Name = "btn_internet"
        Me.btn_internet.Size = New System.Drawing.Size(248, 72)
        Me.btn_internet.TabIndex = 10
        Me.btn_internet.Text = "Downloadseite aufrufen (externer Internetlink)"
        Me.btn_internet.UseVisualStyleBackColor = True
        '
        'chk_autoprüfen
        '
        Me.chk_autoprüfen.AutoSize = True
        Me.chk_autoprüfen.Location = New System.Drawing.Point(56, 430)
        Me.chk_autoprüfen.Name = "chk_autoprüfen"
        Me.chk_autoprüfen.Size = New System.Drawing.Size(500, 28)
        Me.chk_autoprüfen.TabIndex = 11
        Me.chk_autoprüfen.Text = "Bei Programmstart automatisch auf neue Version prüfen."
        Me.chk_autoprüfen.UseVisualStyleBackColor = True
        '
        'form_Updateinformation
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(11.0!, 24.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btn_ok
        Me.ClientSize = New System.Drawing.Size(746, 620)
        Me.Controls.Add(Me.chk_autoprüfen)
        Me.Controls.Add(Me.btn_internet)
        Me.Controls.Add(Me.lbl_Versionshinweis)
        Me.Controls.Add(Me.lbl_version_neu)
        Me.Controls.Add(Me.lbl_version_vortext)
        Me.Controls.Add(Me.btn_ok)
        Me.Controls.Add(Me.btn_prüfen)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lbl_version)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(6)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "form_Updateinformation"
        Me.Text = "LapTimer Update"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As Label
    Friend WithEvents lbl_version As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents btn_prüfen As Button
    Friend WithEvents btn_ok As Button
    Friend WithEvents lbl_version_neu As Label
    Friend WithEvents lbl_version_vortext As Label
    Friend WithEvents lbl_Versionshinweis As Label
    Friend WithEvents btn_internet As Button
    Friend WithEvents chk_autoprüfen As CheckBox
End Class
