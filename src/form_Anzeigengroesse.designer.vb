<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class form_Anzeigengroesse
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(form_Anzeigengroesse))
        Me.btn_abbrechen = New System.Windows.Forms.Button()
        Me.btn_OK = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.chk_hohe_Anzeige2 = New System.Windows.Forms.CheckBox()
        Me.rdo_Anzeige2_1 = New System.Windows.Forms.RadioButton()
        Me.rdo_Anzeige2_0 = New System.Windows.Forms.RadioButton()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.chk_hohe_Anzeige1 = New System.Windows.Forms.CheckBox()
        Me.rdo_Anzeige1_1 = New System.Windows.Forms.RadioButton()
        Me.rdo_Anzeige1_0 = New System.Windows.Forms.RadioButton()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btn_abbrechen
        '
        Me.btn_abbrechen.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btn_abbrechen.Location = New System.Drawing.Point(397, 348)
        Me.btn_abbrechen.Margin = New System.Windows.Forms.Padding(7)
        Me.btn_abbrechen.Name = "btn_abbrechen"
        Me.btn_abbrechen.Size = New System.Drawing.Size(187, 53)
        Me.btn_abbrechen.TabIndex = 7
        Me.btn_abbrechen.Text = "abbrechen"
        Me.btn_abbrechen.UseVisualStyleBackColor = True
        '
        'btn_OK
        '
        Me.btn_OK.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.btn_OK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btn_OK.Location = New System.Drawing.Point(642, 348)
        Me.btn_OK.Margin = New System.Windows.Forms.Padding(7)
        Me.btn_OK.Name = "btn_OK"
        Me.btn_OK.Size = New System.Drawing.Size(187, 53)
        Me.btn_OK.TabIndex = 6
        Me.btn_OK.Text = "OK"
        Me.btn_OK.UseVisualStyleBackColor = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.chk_hohe_Anzeige2)
        Me.GroupBox2.Controls.Add(Me.rdo_Anzeige2_1)
        Me.GroupBox2.Controls.Add(Me.rdo_Anzeige2_0)
        Me.GroupBox2.Location = New System.Drawing.Point(468, 50)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(365, 246)
        Me.GroupBox2.TabIndex = 10
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "2 Spuren"
        '
        'chk_hohe_Anzeige2
        '
        Me.chk_hohe_Anzeige2.AutoSize = True
        Me.chk_hohe_Anzeige2.Location = New System.Drawing.Point(60, 168)
        Me.chk_hohe_Anzeige2.Name = "chk_hohe_Anzeige2"
        Me.chk_hohe_Anzeige2.Size = New System.Drawing.Size(148, 28)
        Me.chk_hohe_Anzeige2.TabIndex = 5
        Me.chk_hohe_Anzeige2.Text = "hohe Anzeige"
        Me.chk_hohe_Anzeige2.UseVisualStyleBackColor = True
        '
        'rdo_Anzeige2_1
        '
        Me.rdo_Anzeige2_1.AutoSize = True
        Me.rdo_Anzeige2_1.Location = New System.Drawing.Point(60, 106)
        Me.rdo_Anzeige2_1.Name = "rdo_Anzeige2_1"
        Me.rdo_Anzeige2_1.Size = New System.Drawing.Size(239, 28)
        Me.rdo_Anzeige2_1.TabIndex = 1
        Me.rdo_Anzeige2_1.TabStop = True
        Me.rdo_Anzeige2_1.Text = "Sonderanzeige 2 Spuren"
        Me.rdo_Anzeige2_1.UseVisualStyleBackColor = True
        '
        'rdo_Anzeige2_0
        '
        Me.rdo_Anzeige2_0.AutoSize = True
        Me.rdo_Anzeige2_0.Location = New System.Drawing.Point(60, 57)
        Me.rdo_Anzeige2_0.Name = "rdo_Anzeige2_0"
        Me.rdo_Anzeige2_0.Size = New System.Drawing.Size(170, 28)
        Me.rdo_Anzeige2_0.TabIndex = 0
        Me.rdo_Anzeige2_0.TabStop = True
        Me.rdo_Anzeige2_0.Text = "Standardanzeige"
        Me.rdo_Anzeige2_0.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.chk_hohe_Anzeige1)
        Me.GroupBox1.Controls.Add(Me.rdo_Anzeige1_1)
        Me.GroupBox1.Controls.Add(Me.rdo_Anzeige1_0)
        Me.GroupBox1.Location = New System.Drawing.Point(41, 50)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(365, 246)
        Me.GroupBox1.TabIndex = 11
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "1 Spur"
        '
        'chk_hohe_Anzeige1
        '
        Me.chk_hohe_Anzeige1.AutoSize = True
        Me.chk_hohe_Anzeige1.Location = New System.Drawing.Point(60, 168)
        Me.chk_hohe_Anzeige1.Name = "chk_hohe_Anzeige1"
        Me.chk_hohe_Anzeige1.Size = New System.Drawing.Size(148, 28)
        Me.chk_hohe_Anzeige1.TabIndex = 5
        Me.chk_hohe_Anzeige1.Text = "hohe Anzeige"
        Me.chk_hohe_Anzeige1.UseVisualStyleBackColor = True
        '
        'rdo_Anzeige1_1
        '
        Me.rdo_Anzeige1_1.AutoSize = True
        Me.rdo_Anzeige1_1.Location = New System.Drawing.Point(60, 106)
        Me.rdo_Anzeige1_1.Name = "rdo_Anzeige1_1"
        Me.rdo_Anzeige1_1.Size = New System.Drawing.Size(217, 28)
        Me.rdo_Anzeige1_1.TabIndex = 1
        Me.rdo_Anzeige1_1.TabStop = True
        Me.rdo_Anzeige1_1.Text = "Sonderanzeige 1 Spur"
        Me.rdo_Anzeige1_1.UseVisualStyleBackColor = True
        '
        'rdo_Anzeige1_0
        '
        Me.rdo_Anzeige1_0.AutoSize = True
        Me.rdo_Anzeige1_0.Location = New System.Drawing.Point(60, 57)
        Me.rdo_Anzeige1_0.Name = "rdo_Anzeige1_0"
        Me.rdo_Anzeige1_0.Size = New System.Drawing.Size(170, 28)
        Me.rdo_Anzeige1_0.TabIndex = 0
        Me.rdo_Anzeige1_0.TabStop = True
        Me.rdo_Anzeige1_0.Text = "Standardanzeige"
        Me.rdo_Anzeige1_0.UseVisualStyleBackColor = True
        '
        'form_Anzeigengroesse
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(11.0!, 24.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.CancelButton = Me.btn_abbrechen
        Me.ClientSize = New System.Drawing.Size(919, 480)
        Me.ControlBox = False
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.btn_abbrechen)
        Me.Controls.Add(Me.btn_OK)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(6)
        Me.MinimizeBox = False
        Me.Name = "form_Anzeigengroesse"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Anzeige für Rennen optimieren"
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents btn_abbrechen As Button
    Friend WithEvents btn_OK As Button
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents rdo_Anzeige2_0 As RadioButton
    Friend WithEvents rdo_Anzeige2_1 As RadioButton
    Friend WithEvents chk_hohe_Anzeige2 As CheckBox
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents chk_hohe_Anzeige1 As CheckBox
    Friend WithEvents rdo_Anzeige1_1 As RadioButton
    Friend WithEvents rdo_Anzeige1_0 As RadioButton
End Class
