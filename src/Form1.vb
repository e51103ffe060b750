' Holds the form-level state of Form1 as plain fields: text paths and names, whole-number and
' decimal settings, TimeSpan durations, Boolean flags, and arrays of lane controls. No logic runs
' here and nothing is assigned, so each field starts at its type's default until other code sets
' it: Nothing for strings and arrays, 0 for numbers, False for flags, and TimeSpan.Zero for
' durations.
Imports System.IO.Ports
Imports System.Threading
Imports System.Media
Imports System.Drawing.Drawing2D
Imports System.ComponentModel


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Dim ProgramData As Boolean


    Dim Rennart As String
    Dim Renndauer_Stunden As Integer
    Dim Renndauer_Minuten As Decimal
    Dim Renndauer_Runden As Integer
    Dim strFahrerbilderPfad As String
    Dim strFahrerlistenPfad As String
    Dim strFahrerlistenName As String
    Dim strEinstellungsdatei_Name As String
    Dim strEinstellungsdatei_Pfad As String
    ''' <summary>
    ''' Both TimeSpan fields start as TimeSpan.Zero, so any comparison made before they are set
    ''' treats the duration as zero.
    ''' </summary>
    Dim timeoutdauer As TimeSpan
    Dim sensornachlauf As TimeSpan
    Dim renneinteilung As Integer
    Dim rennauswertung_nach As Integer
    Dim rennergebnis_liegt_vor As Boolean
    Dim lauf As Integer
    Dim anzeigeanzahl As Integer
    Dim doppelklick As Boolean
    Dim Tanken As Boolean
    Dim Tankverbrauch_TankEIN As Boolean
    Dim Tank_DurchschnittZeit As Decimal
    Dim Tank_Strafe As Integer
    Dim Tank_Strafe_digital As Integer
    Dim Tank_Strafdauer As Integer
    Dim Frühstart_Strafe As Integer
    Dim Frühstart_Strafdauer As Integer
    Dim Tank_Füllrate As Integer
    Dim Chaosstrafzeit As Integer
    Dim Chaos_Strafe As Integer
    Dim letzter_Lauf As Integer
    ''' <summary>
    ''' This array is declared without a size, so it is Nothing until assigned, and reading its
    ''' Length or an element before then throws a NullReferenceException.
    ''' </summary>
    Dim Rennfortsetzung_letzter_lauf_fahrer() As String
    Dim Tank_Warnung As Integer
    Dim Tank_Warnung_CU As Integer

    Dim hoehe_lbl_nächstes_Rennen_mitFzB As Integer
    Dim hoehe_lbl_nächstes_Rennen_ohneFzB As Integer
    Dim hoehe_lbl_Fahrer_mitFzB As Integer
    Dim hoehe_lbl_Fahrer_ohneFzB As Integer
    Dim hoehe_pic_Fahrer_mitFzB As Integer
    Dim hoehe_pic_Fahrer_ohneFzB As Integer
    Dim Programmstartfenster As Integer
    Dim Programmstart_abfangen As Boolean
    Dim Anzahl_Sektoren As Integer
    Dim bildfehler As Boolean
    Dim CU_pitlane_Hinweis As Boolean
    Dim CU_kein_Kontakt_Hinweis As Boolean
    Dim boolFahrerauswahlart As Boolean
    Dim Tankverbrauch As Integer
    Dim strFahrzeugbild_Eingabe As String

    Dim boolfz_auswahl As Boolean

    ' Lane controls by lane - 1; index 6 is the ghost-car lane. Filled in Form1_Load.
    Dim chk_Spur() As CheckBox
    ''' <summary>
    ''' Like chk_Spur, these control arrays are Nothing until assigned, so indexing them before that
    ''' point throws a NullReferenceException.
    ''' </summary>
    Dim btn_Spurfarbe() As Button
    Dim btn_SchriftfarbeSpur() As Button
    Dim txt_Spurlänge() As TextBox
    Dim txt_SpurBestzeit() As TextBox

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

End Class
