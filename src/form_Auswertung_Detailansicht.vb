' Declares the controls of a designer-generated Windows Forms window: labels and picture boxes for
' a set numbered 6, six list views each with its own column headers, six labels numbered 1 to 6,
' and one button. Every field is declared WithEvents, so handlers in this partial class can bind
' to a control's events through Handles clauses. The fields are Nothing until a control is
' assigned to them, so code that touches them must run after that assignment.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class form_Auswertung_Detailansicht
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Only the set numbered 6 of these labels and picture boxes is declared in this file. Friend
    ''' access lets other code in the same assembly use the controls directly.
    ''' </summary>
    Friend WithEvents lbl_Meter6 As System.Windows.Forms.Label
    Friend WithEvents lbl_schnellsteRunde6 As System.Windows.Forms.Label
    Friend WithEvents lbl_Gesamtzeit6 As System.Windows.Forms.Label
    Friend WithEvents lbl_Fahrzeug6 As System.Windows.Forms.Label
    Friend WithEvents pic_Fahrzeugbild6 As System.Windows.Forms.PictureBox
    Friend WithEvents pic_Fahrerbild6 As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' Each list view is followed by the round and time column headers that share its number
    ''' suffix. The speed header for each list is declared further down.
    ''' </summary>
    Friend WithEvents lsv_Runden1 As System.Windows.Forms.ListView
    Friend WithEvents col_Runde1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents col_Zeit1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents lsv_Runden2 As System.Windows.Forms.ListView
    Friend WithEvents col_Runde2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents col_Zeit2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents lsv_Runden3 As System.Windows.Forms.ListView
    Friend WithEvents col_Runde3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents col_Zeit3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents lsv_Runden4 As System.Windows.Forms.ListView
    Friend WithEvents col_Runde4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents col_Zeit4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents lsv_Runden5 As System.Windows.Forms.ListView
    Friend WithEvents col_Runde5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents col_Zeit5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents lsv_Runden6 As System.Windows.Forms.ListView
    Friend WithEvents col_Runde6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents col_Zeit6 As System.Windows.Forms.ColumnHeader
    ''' <summary>
    ''' These six labels follow the same 1 to 6 numbering as the list views.
    ''' </summary>
    Friend WithEvents lbl_Frühstart1 As System.Windows.Forms.Label
    Friend WithEvents lbl_Frühstart2 As System.Windows.Forms.Label
    Friend WithEvents lbl_Frühstart3 As System.Windows.Forms.Label
    Friend WithEvents lbl_Frühstart4 As System.Windows.Forms.Label
    Friend WithEvents lbl_Frühstart5 As System.Windows.Forms.Label
    Friend WithEvents lbl_Frühstart6 As System.Windows.Forms.Label
    Friend WithEvents btn_zwischenzeiten As System.Windows.Forms.Button
    ''' <summary>
    ''' The speed column for list 1 has no number suffix, unlike its siblings. A name built from the
    ''' base name plus a number therefore matches only for 2 to 6.
    ''' </summary>
    Friend WithEvents col_Geschwindigkeit As System.Windows.Forms.ColumnHeader
    Friend WithEvents col_Geschwindigkeit2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents col_Geschwindigkeit3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents col_Geschwindigkeit4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents col_Geschwindigkeit5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents col_Geschwindigkeit6 As System.Windows.Forms.ColumnHeader

    ''TYPE DECLARAtIONS

    ''GLOBAL VARIABLES


End Class
