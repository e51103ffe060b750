Option Compare Text

''' <summary>
''' Setup wizard of the first start: the measuring hardware is chosen through Form1's own menu
''' items, then the wizard is not shown at start again.
''' </summary>
Public Class form_erster_Programmstart

    Private Sub form_erster_Programmstart_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        rdb_Simulation.Checked = (Messhardware = 0)
        rdb_AT2560.Checked = (Messhardware = 1)
        rdb_CU.Checked = (Messhardware = 2)
    End Sub

    Private Sub btn_Fertig_Click(sender As Object, e As EventArgs) Handles btn_Fertig.Click
        Programmstart = False
        Me.Hide()
        If rdb_Simulation.Checked Then Form1.SimulationToolStripMenuItem.PerformClick()
        If rdb_AT2560.Checked Then Form1.AnalogrennbahnMitAT2560ToolStripMenuItem.PerformClick()
        If rdb_CU.Checked Then Form1.DigitalrennbahnMitCarreraCUToolStripMenuItem.PerformClick()
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub
End Class
