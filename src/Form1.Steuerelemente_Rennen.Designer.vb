Partial Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents RennmodusToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

    Friend WithEvents EinfahrenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

    Friend WithEvents TagesrennenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

    Friend WithEvents BahnstromToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

    Friend WithEvents EinToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

    Friend WithEvents AusToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

    Friend WithEvents btn_Rennen_abbrechen As System.Windows.Forms.Button

    Friend WithEvents btn_Start As System.Windows.Forms.Button

    Friend WithEvents ColumnHeaderSpur1 As System.Windows.Forms.ColumnHeader

    Friend WithEvents ColumnHeaderSpur2 As System.Windows.Forms.ColumnHeader

    Friend WithEvents ColumnHeaderSpur3 As System.Windows.Forms.ColumnHeader

    Friend WithEvents ColumnHeaderSpur4 As System.Windows.Forms.ColumnHeader

    Friend WithEvents ColumnHeaderSpur5 As System.Windows.Forms.ColumnHeader

    Friend WithEvents ColumnHeaderSpur6 As System.Windows.Forms.ColumnHeader

    Friend WithEvents EinzelrennenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

    Friend WithEvents VerteilungNachSchemaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

    Friend WithEvents VerteilungKlassischToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

    Friend WithEvents EinstellungenZumRennmodusToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

    Friend WithEvents VerteilungZufällig5ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

    Friend WithEvents clm_spur1 As System.Windows.Forms.ColumnHeader

    Friend WithEvents clm_spur2 As System.Windows.Forms.ColumnHeader

    Friend WithEvents clm_spur3 As System.Windows.Forms.ColumnHeader

    Friend WithEvents clm_spur4 As System.Windows.Forms.ColumnHeader

    Friend WithEvents clm_spur5 As System.Windows.Forms.ColumnHeader

    Friend WithEvents clm_spur6 As System.Windows.Forms.ColumnHeader

    Friend WithEvents clm_status As System.Windows.Forms.ColumnHeader
    Friend WithEvents pic_Fahrer6 As System.Windows.Forms.PictureBox
    Friend WithEvents pic_Fahrer5 As System.Windows.Forms.PictureBox
    Friend WithEvents pic_Fahrer4 As System.Windows.Forms.PictureBox
    Friend WithEvents pic_Fahrer3 As System.Windows.Forms.PictureBox
    Friend WithEvents pic_Fahrer2 As System.Windows.Forms.PictureBox
    Friend WithEvents pic_Fahrer1 As System.Windows.Forms.PictureBox
    Friend WithEvents btn_Fz_rotieren_hoch As System.Windows.Forms.Button
    Friend WithEvents btn_Fz_rotieren_runter As System.Windows.Forms.Button
    Friend WithEvents lsv_FahrzeugAuswahl As System.Windows.Forms.ListView
    Friend WithEvents col_FzAuswahlID As System.Windows.Forms.ColumnHeader
    Friend WithEvents col_FzAuswahlName As System.Windows.Forms.ColumnHeader
    Friend WithEvents col_FzAuswahlTyp As System.Windows.Forms.ColumnHeader
    Friend WithEvents col_FzAuswahlHersteller As System.Windows.Forms.ColumnHeader
    Friend WithEvents col_FzAuswahlBild As System.Windows.Forms.ColumnHeader
    Friend WithEvents col_FzAuswahlTankvolumen As System.Windows.Forms.ColumnHeader
    Friend WithEvents col_FzAuswahlVerbrauch As System.Windows.Forms.ColumnHeader
    Friend WithEvents col_FzAuswahlBasis_ID As System.Windows.Forms.ColumnHeader
    Friend WithEvents col_FzAuswahlZuordnung As System.Windows.Forms.ColumnHeader
    Friend WithEvents ListeLöschenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ListeLöschenToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lbl_anzahl_Fahrer As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents FahrerbildLöschenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents pic_Fahrzeug6 As System.Windows.Forms.PictureBox
    Friend WithEvents pic_Fahrzeug5 As System.Windows.Forms.PictureBox
    Friend WithEvents pic_Fahrzeug4 As System.Windows.Forms.PictureBox
    Friend WithEvents pic_Fahrzeug3 As System.Windows.Forms.PictureBox
    Friend WithEvents pic_Fahrzeug2 As System.Windows.Forms.PictureBox
    Friend WithEvents lbl_Fahrer6 As System.Windows.Forms.Label
    Friend WithEvents lbl_Fahrer5 As System.Windows.Forms.Label
    Friend WithEvents lbl_Fahrer4 As System.Windows.Forms.Label
    Friend WithEvents lbl_Fahrer3 As System.Windows.Forms.Label
    Friend WithEvents lbl_Fahrer2 As System.Windows.Forms.Label
End Class
