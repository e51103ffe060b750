<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlg_Dateien_löschen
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dlg_Dateien_löschen))
        Me.btn_löschen = New System.Windows.Forms.Button()
        Me.btn_abbrechen = New System.Windows.Forms.Button()
        Me.lst_Dateinamen = New System.Windows.Forms.ListBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'btn_löschen
        '
        Me.btn_löschen.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_löschen.Location = New System.Drawing.Point(357, 669)
        Me.btn_löschen.Margin = New System.Windows.Forms.Padding(6)
        Me.btn_löschen.Name = "btn_löschen"
        Me.btn_löschen.Size = New System.Drawing.Size(204, 60)
        Me.btn_löschen.TabIndex = 1
        Me.btn_löschen.Text = "löschen"
        '
        'btn_abbrechen
        '
        Me.btn_abbrechen.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btn_abbrechen.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_abbrechen.Location = New System.Drawing.Point(114, 671)
        Me.btn_abbrechen.Margin = New System.Windows.Forms.Padding(6)
        Me.btn_abbrechen.Name = "btn_abbrechen"
        Me.btn_abbrechen.Size = New System.Drawing.Size(204, 58)
        Me.btn_abbrechen.TabIndex = 2
        Me.btn_abbrechen.Text = "abbrechen"
        '
        'lst_Dateinamen
        '
        Me.lst_Dateinamen.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lst_Dateinamen.FormattingEnabled = True
        Me.lst_Dateinamen.ItemHeight = 24
        Me.lst_Dateinamen.Location = New System.Drawing.Point(22, 89)
        Me.lst_Dateinamen.Margin = New System.Windows.Forms.Padding(6)
        Me.lst_Dateinamen.Name = "lst_Dateinamen"
        Me.lst_Dateinamen.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.lst_Dateinamen.Size = New System.Drawing.Size(565, 556)
        Me.lst_Dateinamen.TabIndex = 4
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(18, 31)
        Me.Label1.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(294, 24)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "zu löschende Dateien auswählen:"
        '
        'dlg_Dateien_löschen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(11.0!, 24.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(633, 767)
        Me.Controls.Add(Me.lst_Dateinamen)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btn_abbrechen)
        Me.Controls.Add(Me.btn_löschen)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(6)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlg_Dateien_löschen"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Dateien löschen"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btn_löschen As System.Windows.Forms.Button
    Friend WithEvents btn_abbrechen As System.Windows.Forms.Button
    Friend WithEvents lst_Dateinamen As System.Windows.Forms.ListBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
