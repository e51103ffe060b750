<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlg_Dateien_IO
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dlg_Dateien_IO))
        Me.lst_Dateinamen = New System.Windows.Forms.ListBox()
        Me.txt_Dateiname = New System.Windows.Forms.TextBox()
        Me.lbl_Titel = New System.Windows.Forms.Label()
        Me.btn_IO_ausführen = New System.Windows.Forms.Button()
        Me.btn_abbrechen = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txt_Dateityp = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'lst_Dateinamen
        '
        Me.lst_Dateinamen.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lst_Dateinamen.FormattingEnabled = True
        Me.lst_Dateinamen.ItemHeight = 24
        Me.lst_Dateinamen.Location = New System.Drawing.Point(25, 67)
        Me.lst_Dateinamen.Name = "lst_Dateinamen"
        Me.lst_Dateinamen.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.lst_Dateinamen.Size = New System.Drawing.Size(626, 412)
        Me.lst_Dateinamen.TabIndex = 2
        '
        'txt_Dateiname
        '
        Me.txt_Dateiname.Location = New System.Drawing.Point(108, 499)
        Me.txt_Dateiname.Name = "txt_Dateiname"
        Me.txt_Dateiname.Size = New System.Drawing.Size(543, 29)
        Me.txt_Dateiname.TabIndex = 1
        Me.txt_Dateiname.Text = "Dateiname"
        '
        'lbl_Titel
        '
        Me.lbl_Titel.AutoSize = True
        Me.lbl_Titel.Location = New System.Drawing.Point(21, 19)
        Me.lbl_Titel.Name = "lbl_Titel"
        Me.lbl_Titel.Size = New System.Drawing.Size(189, 24)
        Me.lbl_Titel.TabIndex = 7
        Me.lbl_Titel.Text = "Liste laden/speichern"
        '
        'btn_IO_ausführen
        '
        Me.btn_IO_ausführen.Location = New System.Drawing.Point(478, 591)
        Me.btn_IO_ausführen.Name = "btn_IO_ausführen"
        Me.btn_IO_ausführen.Size = New System.Drawing.Size(150, 47)
        Me.btn_IO_ausführen.TabIndex = 3
        Me.btn_IO_ausführen.Text = "laden"
        Me.btn_IO_ausführen.UseVisualStyleBackColor = True
        '
        'btn_abbrechen
        '
        Me.btn_abbrechen.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btn_abbrechen.Location = New System.Drawing.Point(285, 591)
        Me.btn_abbrechen.Name = "btn_abbrechen"
        Me.btn_abbrechen.Size = New System.Drawing.Size(150, 47)
        Me.btn_abbrechen.TabIndex = 4
        Me.btn_abbrechen.Text = "abbrechen"
        Me.btn_abbrechen.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(21, 545)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(81, 24)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "Dateityp:"
        '
        'txt_Dateityp
        '
        Me.txt_Dateityp.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Dateityp.Location = New System.Drawing.Point(108, 545)
        Me.txt_Dateityp.Name = "txt_Dateityp"
        Me.txt_Dateityp.ReadOnly = True
        Me.txt_Dateityp.Size = New System.Drawing.Size(543, 29)
        Me.txt_Dateityp.TabIndex = 11
        Me.txt_Dateityp.Text = "L&T Liste"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(21, 502)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(66, 24)
        Me.Label2.TabIndex = 12
        Me.Label2.Text = "Name:"
        '
        'dlg_Dateien_IO
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(11.0!, 24.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.CancelButton = Me.btn_abbrechen
        Me.ClientSize = New System.Drawing.Size(699, 676)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txt_Dateityp)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btn_abbrechen)
        Me.Controls.Add(Me.btn_IO_ausführen)
        Me.Controls.Add(Me.lbl_Titel)
        Me.Controls.Add(Me.txt_Dateiname)
        Me.Controls.Add(Me.lst_Dateinamen)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(6)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlg_Dateien_IO"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "dlg_Dateien_IO"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lst_Dateinamen As ListBox
    Friend WithEvents txt_Dateiname As TextBox
    Friend WithEvents lbl_Titel As Label
    Friend WithEvents btn_IO_ausführen As Button
    Friend WithEvents btn_abbrechen As Button
    Friend WithEvents Label1 As Label
    Friend WithEvents txt_Dateityp As TextBox
    Friend WithEvents Label2 As Label
End Class
