<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class form_Hardwareeinstellungen_Simulation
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(form_Hardwareeinstellungen_Simulation))
        Me.lsv_Sensoren = New System.Windows.Forms.ListView()
        Me.col_dummy = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.col_Sensorart = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.col_Taste = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txt_verstecktes_Eingabefeld = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'lsv_Sensoren
        '
        Me.lsv_Sensoren.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.col_dummy, Me.col_Sensorart, Me.col_Taste})
        Me.lsv_Sensoren.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lsv_Sensoren.FullRowSelect = True
        Me.lsv_Sensoren.GridLines = True
        Me.lsv_Sensoren.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lsv_Sensoren.HideSelection = False
        Me.lsv_Sensoren.Location = New System.Drawing.Point(54, 48)
        Me.lsv_Sensoren.Margin = New System.Windows.Forms.Padding(6)
        Me.lsv_Sensoren.MultiSelect = False
        Me.lsv_Sensoren.Name = "lsv_Sensoren"
        Me.lsv_Sensoren.Size = New System.Drawing.Size(355, 687)
        Me.lsv_Sensoren.TabIndex = 9
        Me.lsv_Sensoren.UseCompatibleStateImageBehavior = False
        Me.lsv_Sensoren.View = System.Windows.Forms.View.Details
        '
        'col_dummy
        '
        Me.col_dummy.DisplayIndex = 2
        Me.col_dummy.Width = 0
        '
        'col_Sensorart
        '
        Me.col_Sensorart.DisplayIndex = 0
        Me.col_Sensorart.Text = "Sensorart"
        Me.col_Sensorart.Width = 250
        '
        'col_Taste
        '
        Me.col_Taste.DisplayIndex = 1
        Me.col_Taste.Text = "Taste"
        Me.col_Taste.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(444, 669)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(156, 69)
        Me.Button1.TabIndex = 10
        Me.Button1.Text = "abbrechen"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(632, 669)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(156, 69)
        Me.Button2.TabIndex = 11
        Me.Button2.Text = "OK"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(456, 48)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(332, 145)
        Me.Label1.TabIndex = 12
        Me.Label1.Text = "Markiere den zu bearbeitenden Eintrag und drücke die gewünschte Taste. Mit der Ma" &
    "us oder den Cursor-Tasten (oben/unten) kannst du dich durch die Liste bewegen."
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(456, 205)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(332, 60)
        Me.Label2.TabIndex = 13
        Me.Label2.Text = "Die Rundenzähl-Tasten (1-6) können nicht geändert werden."
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(456, 279)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(332, 60)
        Me.Label3.TabIndex = 14
        Me.Label3.Text = "Eingaben sind zulässig von 0-9 und A-Z."
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(456, 351)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(332, 84)
        Me.Label4.TabIndex = 15
        Me.Label4.Text = "Eine Löschung kann über die Leertaste, Entf oder Backspace erfolgen."
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(456, 452)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(332, 37)
        Me.Label5.TabIndex = 16
        Me.Label5.Text = "Spurrücksetzung beim Dauertraining"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(456, 505)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(332, 110)
        Me.Label6.TabIndex = 17
        Me.Label6.Text = "Über die Funktionstasten F1-F6 können bei einem Dauertraining die einzelnen Spure" &
    "n zurück gesetzt werden."
        '
        'txt_verstecktes_Eingabefeld
        '
        Me.txt_verstecktes_Eingabefeld.Location = New System.Drawing.Point(71, 586)
        Me.txt_verstecktes_Eingabefeld.Name = "txt_verstecktes_Eingabefeld"
        Me.txt_verstecktes_Eingabefeld.Size = New System.Drawing.Size(198, 29)
        Me.txt_verstecktes_Eingabefeld.TabIndex = 18
        '
        'form_Hardwareeinstellungen_Simulation
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(11.0!, 24.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ClientSize = New System.Drawing.Size(848, 787)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.lsv_Sensoren)
        Me.Controls.Add(Me.txt_verstecktes_Eingabefeld)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(6)
        Me.Name = "form_Hardwareeinstellungen_Simulation"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Simulationsmodus - Tastatureinstellungen"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lsv_Sensoren As ListView
    Friend WithEvents col_Sensorart As ColumnHeader
    Friend WithEvents col_Taste As ColumnHeader
    Friend WithEvents Button1 As Button
    Friend WithEvents Button2 As Button
    Friend WithEvents Label1 As Label
    Friend WithEvents col_dummy As ColumnHeader
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents txt_verstecktes_Eingabefeld As TextBox
End Class
