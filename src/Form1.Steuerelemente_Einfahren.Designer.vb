Partial Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents tmr_CU_tank_prüfung As System.Windows.Forms.Timer
    Friend WithEvents lbl_CU_Tanken_ein_aus As System.Windows.Forms.Label
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader16 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader17 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader25 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader26 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader27 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader28 As System.Windows.Forms.ColumnHeader
    Friend WithEvents col_FzAuswahlAnalog_Digital As System.Windows.Forms.ColumnHeader
    Friend WithEvents col_FzAuswahlcu_Tankinhalt As System.Windows.Forms.ColumnHeader
    Friend WithEvents col_FzAuswahlcu_Bremse As System.Windows.Forms.ColumnHeader
    Friend WithEvents col_FzAuswahlcu_Geschwindigkeit As System.Windows.Forms.ColumnHeader
    Friend WithEvents col_FzGrundAnalog_Digital As System.Windows.Forms.ColumnHeader
    Friend WithEvents col_FzGrundcu_Tankinhalt As System.Windows.Forms.ColumnHeader
    Friend WithEvents col_FzGrundcu_Bremse As System.Windows.Forms.ColumnHeader
    Friend WithEvents col_FzGrundcu_Geschwindigkeit As System.Windows.Forms.ColumnHeader
    Friend WithEvents AnalogfahrzeugeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DigitalfahrzeugeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AlleFahrzeugeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FahrzeugDuplizierenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txt_Tanken_Warnung_CU As System.Windows.Forms.TextBox
    Friend WithEvents InfoToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ProgramminformationToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ÄnderungsnachweisToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Label2 As Label
    Friend WithEvents UpdateinformationToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents TreiberInstallierenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents RennserieToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents NeueRennserieStartenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents RennserieFortsetzenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents mnu_Einfahren_Runden As ToolStripMenuItem
    Friend WithEvents mnu_Einfahren_Minuten As ToolStripMenuItem
    Friend WithEvents mnu_Einfahren_aus As ToolStripMenuItem
    Friend WithEvents mnu_einfahren_minutendauer As ToolStripComboBox
    Friend WithEvents mnu_einfahren_rundendauer As ToolStripComboBox
    Friend WithEvents SoftwarewartungToolStripMenuItem As ToolStripMenuItem
End Class
