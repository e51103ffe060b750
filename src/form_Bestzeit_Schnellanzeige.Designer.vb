<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class form_Bestzeit_Schnellanzeige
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(form_Bestzeit_Schnellanzeige))
        Me.btn_OK = New System.Windows.Forms.Button()
        Me.lbl_Überschrift = New System.Windows.Forms.Label()
        Me.txt_Zeit = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txt_Fahrer = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txt_Datum = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txt_Fahrzeug = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txt_Spur = New System.Windows.Forms.TextBox()
        Me.lbl_std = New System.Windows.Forms.Label()
        Me.btn_abbrechen = New System.Windows.Forms.Button()
        Me.txt_std = New System.Windows.Forms.TextBox()
        Me.txt_min = New System.Windows.Forms.TextBox()
        Me.txt_sec = New System.Windows.Forms.TextBox()
        Me.lbl_min = New System.Windows.Forms.Label()
        Me.lbl_sec = New System.Windows.Forms.Label()
        Me.txt_milli = New System.Windows.Forms.TextBox()
        Me.lbl_milli = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'btn_OK
        '
        Me.btn_OK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btn_OK.Location = New System.Drawing.Point(728, 229)
        Me.btn_OK.Name = "btn_OK"
        Me.btn_OK.Size = New System.Drawing.Size(167, 47)
        Me.btn_OK.TabIndex = 0
        Me.btn_OK.Text = "OK"
        Me.btn_OK.UseVisualStyleBackColor = True
        '
        'lbl_Überschrift
        '
        Me.lbl_Überschrift.AutoSize = True
        Me.lbl_Überschrift.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Überschrift.Location = New System.Drawing.Point(32, 32)
        Me.lbl_Überschrift.Name = "lbl_Überschrift"
        Me.lbl_Überschrift.Size = New System.Drawing.Size(152, 24)
        Me.lbl_Überschrift.TabIndex = 1
        Me.lbl_Überschrift.Text = "Streckenrekord"
        '
        'txt_Zeit
        '
        Me.txt_Zeit.Location = New System.Drawing.Point(84, 109)
        Me.txt_Zeit.Name = "txt_Zeit"
        Me.txt_Zeit.ReadOnly = True
        Me.txt_Zeit.Size = New System.Drawing.Size(200, 29)
        Me.txt_Zeit.TabIndex = 5
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(32, 112)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(46, 24)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Zeit:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(441, 110)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(71, 24)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Fahrer:"
        '
        'txt_Fahrer
        '
        Me.txt_Fahrer.Location = New System.Drawing.Point(518, 107)
        Me.txt_Fahrer.Name = "txt_Fahrer"
        Me.txt_Fahrer.ReadOnly = True
        Me.txt_Fahrer.Size = New System.Drawing.Size(377, 29)
        Me.txt_Fahrer.TabIndex = 6
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(32, 166)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(69, 24)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Datum:"
        '
        'txt_Datum
        '
        Me.txt_Datum.Location = New System.Drawing.Point(121, 163)
        Me.txt_Datum.Name = "txt_Datum"
        Me.txt_Datum.ReadOnly = True
        Me.txt_Datum.Size = New System.Drawing.Size(177, 29)
        Me.txt_Datum.TabIndex = 7
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(441, 164)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(96, 24)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Fahrzeug:"
        '
        'txt_Fahrzeug
        '
        Me.txt_Fahrzeug.Location = New System.Drawing.Point(543, 161)
        Me.txt_Fahrzeug.Name = "txt_Fahrzeug"
        Me.txt_Fahrzeug.ReadOnly = True
        Me.txt_Fahrzeug.Size = New System.Drawing.Size(352, 29)
        Me.txt_Fahrzeug.TabIndex = 8
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(32, 220)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(55, 24)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "Spur:"
        '
        'txt_Spur
        '
        Me.txt_Spur.Location = New System.Drawing.Point(121, 217)
        Me.txt_Spur.Name = "txt_Spur"
        Me.txt_Spur.ReadOnly = True
        Me.txt_Spur.Size = New System.Drawing.Size(46, 29)
        Me.txt_Spur.TabIndex = 9
        '
        'lbl_std
        '
        Me.lbl_std.AutoSize = True
        Me.lbl_std.Location = New System.Drawing.Point(92, 82)
        Me.lbl_std.Name = "lbl_std"
        Me.lbl_std.Size = New System.Drawing.Size(37, 24)
        Me.lbl_std.TabIndex = 12
        Me.lbl_std.Text = "Std"
        '
        'btn_abbrechen
        '
        Me.btn_abbrechen.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btn_abbrechen.Location = New System.Drawing.Point(528, 229)
        Me.btn_abbrechen.Name = "btn_abbrechen"
        Me.btn_abbrechen.Size = New System.Drawing.Size(167, 47)
        Me.btn_abbrechen.TabIndex = 10
        Me.btn_abbrechen.Text = "abbrechen"
        Me.btn_abbrechen.UseVisualStyleBackColor = True
        Me.btn_abbrechen.Visible = False
        '
        'txt_std
        '
        Me.txt_std.Location = New System.Drawing.Point(83, 109)
        Me.txt_std.MaxLength = 2
        Me.txt_std.Name = "txt_std"
        Me.txt_std.Size = New System.Drawing.Size(70, 29)
        Me.txt_std.TabIndex = 1
        '
        'txt_min
        '
        Me.txt_min.Location = New System.Drawing.Point(159, 109)
        Me.txt_min.MaxLength = 2
        Me.txt_min.Name = "txt_min"
        Me.txt_min.Size = New System.Drawing.Size(70, 29)
        Me.txt_min.TabIndex = 2
        '
        'txt_sec
        '
        Me.txt_sec.Location = New System.Drawing.Point(235, 109)
        Me.txt_sec.MaxLength = 2
        Me.txt_sec.Name = "txt_sec"
        Me.txt_sec.Size = New System.Drawing.Size(70, 29)
        Me.txt_sec.TabIndex = 3
        '
        'lbl_min
        '
        Me.lbl_min.AutoSize = True
        Me.lbl_min.Location = New System.Drawing.Point(165, 82)
        Me.lbl_min.Name = "lbl_min"
        Me.lbl_min.Size = New System.Drawing.Size(41, 24)
        Me.lbl_min.TabIndex = 17
        Me.lbl_min.Text = "Min"
        '
        'lbl_sec
        '
        Me.lbl_sec.AutoSize = True
        Me.lbl_sec.Location = New System.Drawing.Point(242, 82)
        Me.lbl_sec.Name = "lbl_sec"
        Me.lbl_sec.Size = New System.Drawing.Size(42, 24)
        Me.lbl_sec.TabIndex = 18
        Me.lbl_sec.Text = "Sek"
        '
        'txt_milli
        '
        Me.txt_milli.Location = New System.Drawing.Point(311, 109)
        Me.txt_milli.MaxLength = 3
        Me.txt_milli.Name = "txt_milli"
        Me.txt_milli.Size = New System.Drawing.Size(70, 29)
        Me.txt_milli.TabIndex = 4
        '
        'lbl_milli
        '
        Me.lbl_milli.AutoSize = True
        Me.lbl_milli.Location = New System.Drawing.Point(307, 82)
        Me.lbl_milli.Name = "lbl_milli"
        Me.lbl_milli.Size = New System.Drawing.Size(74, 24)
        Me.lbl_milli.TabIndex = 20
        Me.lbl_milli.Text = "MilliSek"
        '
        'form_Bestzeit_Schnellanzeige
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(11.0!, 24.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btn_abbrechen
        Me.ClientSize = New System.Drawing.Size(949, 328)
        Me.Controls.Add(Me.lbl_milli)
        Me.Controls.Add(Me.txt_milli)
        Me.Controls.Add(Me.lbl_sec)
        Me.Controls.Add(Me.lbl_min)
        Me.Controls.Add(Me.txt_sec)
        Me.Controls.Add(Me.txt_min)
        Me.Controls.Add(Me.txt_std)
        Me.Controls.Add(Me.btn_abbrechen)
        Me.Controls.Add(Me.lbl_std)
        Me.Controls.Add(Me.txt_Spur)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txt_Fahrzeug)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txt_Datum)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txt_Fahrer)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txt_Zeit)
        Me.Controls.Add(Me.lbl_Überschrift)
        Me.Controls.Add(Me.btn_OK)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(6)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "form_Bestzeit_Schnellanzeige"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Bestzeiten und Rekorde - Kurzansicht"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents btn_OK As Button
    Friend WithEvents lbl_Überschrift As Label
    Friend WithEvents txt_Zeit As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents txt_Fahrer As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents txt_Datum As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents txt_Fahrzeug As TextBox
    Friend WithEvents Label6 As Label
    Friend WithEvents txt_Spur As TextBox
    Friend WithEvents lbl_std As Label
    Friend WithEvents btn_abbrechen As Button
    Friend WithEvents txt_std As TextBox
    Friend WithEvents txt_min As TextBox
    Friend WithEvents txt_sec As TextBox
    Friend WithEvents lbl_min As Label
    Friend WithEvents lbl_sec As Label
    Friend WithEvents txt_milli As TextBox
    Friend WithEvents lbl_milli As Label
End Class
