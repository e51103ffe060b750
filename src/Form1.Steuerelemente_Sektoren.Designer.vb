Partial Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents tmr_Ampelstart_2 As System.Windows.Forms.Timer
    Friend WithEvents tmr_Ampelstart_3 As System.Windows.Forms.Timer
    Friend WithEvents tmr_AT2560_Dialog_starten As System.Windows.Forms.Timer
    Friend WithEvents BestzeitenFZToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents cbo_Chaos_Strafe_analog As System.Windows.Forms.ComboBox
    Friend WithEvents tmr_Einrichtungsassi_starten As System.Windows.Forms.Timer
    Friend WithEvents chk_Tankverbrauch_auf_TankEIN As System.Windows.Forms.CheckBox
    Friend WithEvents txt_Sektor6_3 As System.Windows.Forms.TextBox
    Friend WithEvents txt_Sektor5_3 As System.Windows.Forms.TextBox
    Friend WithEvents txt_Sektor4_3 As System.Windows.Forms.TextBox
    Friend WithEvents txt_Sektor3_3 As System.Windows.Forms.TextBox
    Friend WithEvents txt_Sektor2_3 As System.Windows.Forms.TextBox
    Friend WithEvents txt_Sektor1_3 As System.Windows.Forms.TextBox
    Friend WithEvents txt_Sektor6_2 As System.Windows.Forms.TextBox
    Friend WithEvents txt_Sektor5_2 As System.Windows.Forms.TextBox
    Friend WithEvents txt_Sektor4_2 As System.Windows.Forms.TextBox
    Friend WithEvents txt_Sektor3_2 As System.Windows.Forms.TextBox
    Friend WithEvents txt_Sektor2_2 As System.Windows.Forms.TextBox
    Friend WithEvents txt_Sektor1_2 As System.Windows.Forms.TextBox
    Friend WithEvents txt_Sektor6_1 As System.Windows.Forms.TextBox
    Friend WithEvents txt_Sektor5_1 As System.Windows.Forms.TextBox
    Friend WithEvents txt_Sektor4_1 As System.Windows.Forms.TextBox
    Friend WithEvents txt_Sektor3_1 As System.Windows.Forms.TextBox
    Friend WithEvents txt_Sektor2_1 As System.Windows.Forms.TextBox
    Friend WithEvents txt_Sektor1_1 As System.Windows.Forms.TextBox
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents MenuStripStrecke As System.Windows.Forms.MenuStrip
    Friend WithEvents BestzeitenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SektorenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AusToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SektorenToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SektorenToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HilfeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txt_Sektorhinweis As System.Windows.Forms.Label

    Friend WithEvents txt_Streckenname As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Streckenname As System.Windows.Forms.Label
    Friend WithEvents StreckeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NeueStreckeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
