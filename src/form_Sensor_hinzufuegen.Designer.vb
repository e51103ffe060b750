<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class form_Sensor_hinzufuegen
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(form_Sensor_hinzufuegen))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cbo_Sensor_hinzufügen = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txt_Sensorpin = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btn_abbrechen = New System.Windows.Forms.Button()
        Me.btn_OK = New System.Windows.Forms.Button()
        Me.btn_uebernehmen = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(32, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(454, 24)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Bitte Sensor aus der nachfolgenden Liste auswählen:"
        '
        'cbo_Sensor_hinzufügen
        '
        Me.cbo_Sensor_hinzufügen.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_Sensor_hinzufügen.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbo_Sensor_hinzufügen.FormattingEnabled = True
        Me.cbo_Sensor_hinzufügen.Location = New System.Drawing.Point(36, 66)
        Me.cbo_Sensor_hinzufügen.Name = "cbo_Sensor_hinzufügen"
        Me.cbo_Sensor_hinzufügen.Size = New System.Drawing.Size(542, 32)
        Me.cbo_Sensor_hinzufügen.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(32, 146)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(546, 24)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "und Pinnummer des Anschlusses am Zeitmessboard eingeben:"
        '
        'txt_Sensorpin
        '
        Me.txt_Sensorpin.Location = New System.Drawing.Point(36, 216)
        Me.txt_Sensorpin.Name = "txt_Sensorpin"
        Me.txt_Sensorpin.Size = New System.Drawing.Size(100, 29)
        Me.txt_Sensorpin.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(32, 170)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(382, 24)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "(es sind nur Werte zwischen 2 und 53 gültig)"
        '
        'btn_abbrechen
        '
        Me.btn_abbrechen.Location = New System.Drawing.Point(23, 303)
        Me.btn_abbrechen.Name = "btn_abbrechen"
        Me.btn_abbrechen.Size = New System.Drawing.Size(175, 79)
        Me.btn_abbrechen.TabIndex = 5
        Me.btn_abbrechen.Text = "abbrechen"
        Me.btn_abbrechen.UseVisualStyleBackColor = True
        '
        'btn_OK
        '
        Me.btn_OK.Location = New System.Drawing.Point(403, 303)
        Me.btn_OK.Name = "btn_OK"
        Me.btn_OK.Size = New System.Drawing.Size(175, 79)
        Me.btn_OK.TabIndex = 4
        Me.btn_OK.Text = "OK"
        Me.btn_OK.UseVisualStyleBackColor = True
        '
        'btn_uebernehmen
        '
        Me.btn_uebernehmen.Location = New System.Drawing.Point(213, 303)
        Me.btn_uebernehmen.Name = "btn_uebernehmen"
        Me.btn_uebernehmen.Size = New System.Drawing.Size(175, 79)
        Me.btn_uebernehmen.TabIndex = 3
        Me.btn_uebernehmen.Text = "übernehmen"
        Me.btn_uebernehmen.UseVisualStyleBackColor = True
        '
        'form_Sensor_hinzufuegen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(11.0!, 24.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(627, 430)
        Me.ControlBox = False
        Me.Controls.Add(Me.btn_uebernehmen)
        Me.Controls.Add(Me.btn_OK)
        Me.Controls.Add(Me.btn_abbrechen)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txt_Sensorpin)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cbo_Sensor_hinzufügen)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(6)
        Me.Name = "form_Sensor_hinzufuegen"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Sensoren hinzufügen"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As Label
    Friend WithEvents cbo_Sensor_hinzufügen As ComboBox
    Friend WithEvents Label2 As Label
    Friend WithEvents txt_Sensorpin As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents btn_abbrechen As Button
    Friend WithEvents btn_OK As Button
    Friend WithEvents btn_uebernehmen As Button
End Class
