<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class form_erster_Programmstart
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lbl_Hinweis = New System.Windows.Forms.Label()
        Me.rdb_Simulation = New System.Windows.Forms.RadioButton()
        Me.rdb_AT2560 = New System.Windows.Forms.RadioButton()
        Me.rdb_CU = New System.Windows.Forms.RadioButton()
        Me.btn_Fertig = New System.Windows.Forms.Button()
        Me.btn_abbrechen = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lbl_Hinweis
        '
        Me.lbl_Hinweis.Location = New System.Drawing.Point(20, 15)
        Me.lbl_Hinweis.Name = "lbl_Hinweis"
        Me.lbl_Hinweis.Size = New System.Drawing.Size(460, 50)
        Me.lbl_Hinweis.Text = "Mit welcher Messhardware wird die Zeit genommen?"
        '
        'rdb_Simulation
        '
        Me.rdb_Simulation.Checked = True
        Me.rdb_Simulation.Location = New System.Drawing.Point(30, 70)
        Me.rdb_Simulation.Name = "rdb_Simulation"
        Me.rdb_Simulation.Size = New System.Drawing.Size(440, 30)
        Me.rdb_Simulation.Text = "Simulation (Tastatur)"
        '
        'rdb_AT2560
        '
        Me.rdb_AT2560.Location = New System.Drawing.Point(30, 105)
        Me.rdb_AT2560.Name = "rdb_AT2560"
        Me.rdb_AT2560.Size = New System.Drawing.Size(440, 30)
        Me.rdb_AT2560.Text = "Analogrennbahn mit AT2560"
        '
        'rdb_CU
        '
        Me.rdb_CU.Location = New System.Drawing.Point(30, 140)
        Me.rdb_CU.Name = "rdb_CU"
        Me.rdb_CU.Size = New System.Drawing.Size(440, 30)
        Me.rdb_CU.Text = "Digitalrennbahn mit CU"
        '
        'btn_Fertig
        '
        Me.btn_Fertig.Location = New System.Drawing.Point(240, 190)
        Me.btn_Fertig.Name = "btn_Fertig"
        Me.btn_Fertig.Size = New System.Drawing.Size(115, 35)
        Me.btn_Fertig.Text = "Fertig"
        '
        'btn_abbrechen
        '
        Me.btn_abbrechen.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btn_abbrechen.Location = New System.Drawing.Point(365, 190)
        Me.btn_abbrechen.Name = "btn_abbrechen"
        Me.btn_abbrechen.Size = New System.Drawing.Size(115, 35)
        Me.btn_abbrechen.Text = "abbrechen"
        '
        'form_erster_Programmstart
        '
        Me.AcceptButton = Me.btn_Fertig
        Me.CancelButton = Me.btn_abbrechen
        Me.ClientSize = New System.Drawing.Size(500, 240)
        Me.Controls.Add(Me.lbl_Hinweis)
        Me.Controls.Add(Me.rdb_Simulation)
        Me.Controls.Add(Me.rdb_AT2560)
        Me.Controls.Add(Me.rdb_CU)
        Me.Controls.Add(Me.btn_Fertig)
        Me.Controls.Add(Me.btn_abbrechen)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "form_erster_Programmstart"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Einrichtungsassistent"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents lbl_Hinweis As Label
    Friend WithEvents rdb_Simulation As RadioButton
    Friend WithEvents rdb_AT2560 As RadioButton
    Friend WithEvents rdb_CU As RadioButton
    Friend WithEvents btn_Fertig As Button
    Friend WithEvents btn_abbrechen As Button
End Class
