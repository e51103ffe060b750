<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlg_Treiberinstallation_nicht_automatisch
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dlg_Treiberinstallation_nicht_automatisch))
        Me.txt_pfadangabe = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lbl_treibername = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lbl_hinweistext = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.btn_OK = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'txt_pfadangabe
        '
        Me.txt_pfadangabe.Location = New System.Drawing.Point(37, 324)
        Me.txt_pfadangabe.Name = "txt_pfadangabe"
        Me.txt_pfadangabe.Size = New System.Drawing.Size(594, 29)
        Me.txt_pfadangabe.TabIndex = 11
        Me.txt_pfadangabe.Text = "#Pfadangabe#"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(23, 284)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(234, 24)
        Me.Label3.TabIndex = 10
        Me.Label3.Text = "aktueller Pfad zum Treiber:"
        '
        'lbl_treibername
        '
        Me.lbl_treibername.AutoSize = True
        Me.lbl_treibername.Location = New System.Drawing.Point(231, 240)
        Me.lbl_treibername.Name = "lbl_treibername"
        Me.lbl_treibername.Size = New System.Drawing.Size(139, 24)
        Me.lbl_treibername.TabIndex = 9
        Me.lbl_treibername.Text = "#Treibername#"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(23, 240)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(193, 24)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "ausgewählter Treiber:"
        '
        'lbl_hinweistext
        '
        Me.lbl_hinweistext.AutoSize = True
        Me.lbl_hinweistext.Location = New System.Drawing.Point(27, 176)
        Me.lbl_hinweistext.Name = "lbl_hinweistext"
        Me.lbl_hinweistext.Size = New System.Drawing.Size(126, 24)
        Me.lbl_hinweistext.TabIndex = 7
        Me.lbl_hinweistext.Text = "#Hinweistext#"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(23, 83)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(608, 74)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Der Treiber muss manuell aus dem Gerätemanager heraus installiert werden."
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(23, 24)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(517, 24)
        Me.Label4.TabIndex = 12
        Me.Label4.Text = "Eine automatische Treiberinstallation ist nicht möglich."
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(33, 369)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(557, 24)
        Me.Label5.TabIndex = 13
        Me.Label5.Text = "Die Pfadangabe kann mit der Maus oder STRG-C kopiert werden."
        '
        'btn_OK
        '
        Me.btn_OK.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btn_OK.Location = New System.Drawing.Point(445, 447)
        Me.btn_OK.Name = "btn_OK"
        Me.btn_OK.Size = New System.Drawing.Size(145, 52)
        Me.btn_OK.TabIndex = 14
        Me.btn_OK.Text = "OK"
        Me.btn_OK.UseVisualStyleBackColor = True
        '
        'dlg_Treiberinstallation_nicht_automatisch
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(11.0!, 24.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btn_OK
        Me.ClientSize = New System.Drawing.Size(686, 535)
        Me.Controls.Add(Me.btn_OK)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txt_pfadangabe)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lbl_treibername)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lbl_hinweistext)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlg_Treiberinstallation_nicht_automatisch"
        Me.Text = "Installation des Treibers nicht automatisch möglich"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents txt_pfadangabe As Windows.Forms.TextBox
    Friend WithEvents Label3 As Windows.Forms.Label
    Friend WithEvents lbl_treibername As Windows.Forms.Label
    Friend WithEvents Label2 As Windows.Forms.Label
    Friend WithEvents lbl_hinweistext As Windows.Forms.Label
    Friend WithEvents Label1 As Windows.Forms.Label
    Friend WithEvents Label4 As Windows.Forms.Label
    Friend WithEvents Label5 As Windows.Forms.Label
    Friend WithEvents btn_OK As Windows.Forms.Button
End Class
