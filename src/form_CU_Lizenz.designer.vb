<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class form_CU_Lizenz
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(form_CU_Lizenz))
        Me.lbl_lizenz_top1 = New System.Windows.Forms.Label()
        Me.lbl_lizenz_top2 = New System.Windows.Forms.Label()
        Me.txt_LizenzTeil1 = New System.Windows.Forms.TextBox()
        Me.txt_LizenzTeil2 = New System.Windows.Forms.TextBox()
        Me.txt_LizenzTeil3 = New System.Windows.Forms.TextBox()
        Me.txt_LizenzTeil4 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.btn_OK = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.btn_löschen = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lbl_lizenz_top1
        '
        Me.lbl_lizenz_top1.AutoSize = True
        Me.lbl_lizenz_top1.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_lizenz_top1.Location = New System.Drawing.Point(82, 44)
        Me.lbl_lizenz_top1.Name = "lbl_lizenz_top1"
        Me.lbl_lizenz_top1.Size = New System.Drawing.Size(587, 31)
        Me.lbl_lizenz_top1.TabIndex = 0
        Me.lbl_lizenz_top1.Text = "Der Lizenzschlüssel fehlt oder ist fehlerhaft!"
        '
        'lbl_lizenz_top2
        '
        Me.lbl_lizenz_top2.AutoSize = True
        Me.lbl_lizenz_top2.Location = New System.Drawing.Point(82, 100)
        Me.lbl_lizenz_top2.Name = "lbl_lizenz_top2"
        Me.lbl_lizenz_top2.Size = New System.Drawing.Size(398, 24)
        Me.lbl_lizenz_top2.TabIndex = 1
        Me.lbl_lizenz_top2.Text = "Bitte einen gültigen Lizenzschlüssel eingeben:"
        '
        'txt_LizenzTeil1
        '
        Me.txt_LizenzTeil1.Location = New System.Drawing.Point(87, 159)
        Me.txt_LizenzTeil1.Name = "txt_LizenzTeil1"
        Me.txt_LizenzTeil1.Size = New System.Drawing.Size(120, 29)
        Me.txt_LizenzTeil1.TabIndex = 2
        '
        'txt_LizenzTeil2
        '
        Me.txt_LizenzTeil2.Location = New System.Drawing.Point(235, 159)
        Me.txt_LizenzTeil2.Name = "txt_LizenzTeil2"
        Me.txt_LizenzTeil2.Size = New System.Drawing.Size(120, 29)
        Me.txt_LizenzTeil2.TabIndex = 3
        '
        'txt_LizenzTeil3
        '
        Me.txt_LizenzTeil3.Location = New System.Drawing.Point(383, 159)
        Me.txt_LizenzTeil3.Name = "txt_LizenzTeil3"
        Me.txt_LizenzTeil3.Size = New System.Drawing.Size(120, 29)
        Me.txt_LizenzTeil3.TabIndex = 4
        '
        'txt_LizenzTeil4
        '
        Me.txt_LizenzTeil4.Location = New System.Drawing.Point(531, 159)
        Me.txt_LizenzTeil4.Name = "txt_LizenzTeil4"
        Me.txt_LizenzTeil4.Size = New System.Drawing.Size(120, 29)
        Me.txt_LizenzTeil4.TabIndex = 5
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(213, 162)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(16, 24)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "-"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(361, 162)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(16, 24)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "-"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(509, 162)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(16, 24)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "-"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(84, 221)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(563, 63)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "Ohne Lizenz kann der LapTimer nur im Simulationsmodus oder mit einer analogen Zei" &
    "tmessung genutzt werden."
        '
        'btn_OK
        '
        Me.btn_OK.Location = New System.Drawing.Point(517, 333)
        Me.btn_OK.Name = "btn_OK"
        Me.btn_OK.Size = New System.Drawing.Size(152, 56)
        Me.btn_OK.TabIndex = 10
        Me.btn_OK.Text = "OK"
        Me.btn_OK.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(331, 333)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(152, 56)
        Me.Button1.TabIndex = 11
        Me.Button1.Text = "abbrechen"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'btn_löschen
        '
        Me.btn_löschen.Location = New System.Drawing.Point(145, 333)
        Me.btn_löschen.Name = "btn_löschen"
        Me.btn_löschen.Size = New System.Drawing.Size(152, 56)
        Me.btn_löschen.TabIndex = 12
        Me.btn_löschen.Text = "löschen"
        Me.btn_löschen.UseVisualStyleBackColor = True
        '
        'form_CU_Lizenz
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(11.0!, 24.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Yellow
        Me.ClientSize = New System.Drawing.Size(754, 473)
        Me.Controls.Add(Me.btn_löschen)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.btn_OK)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txt_LizenzTeil4)
        Me.Controls.Add(Me.txt_LizenzTeil3)
        Me.Controls.Add(Me.txt_LizenzTeil2)
        Me.Controls.Add(Me.txt_LizenzTeil1)
        Me.Controls.Add(Me.lbl_lizenz_top2)
        Me.Controls.Add(Me.lbl_lizenz_top1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(6)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "form_CU_Lizenz"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Lizenzschlüssel für Carrera Control Unit"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lbl_lizenz_top1 As Label
    Friend WithEvents lbl_lizenz_top2 As Label
    Friend WithEvents txt_LizenzTeil1 As TextBox
    Friend WithEvents txt_LizenzTeil2 As TextBox
    Friend WithEvents txt_LizenzTeil3 As TextBox
    Friend WithEvents txt_LizenzTeil4 As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents btn_OK As Button
    Friend WithEvents Button1 As Button
    Friend WithEvents btn_löschen As Button
End Class
