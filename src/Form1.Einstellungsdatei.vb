' Reads a saved settings file line by line, where each line holds a bracketed tag and a value
' separated by "#|#", and hands each value to the matching helper that fills the form's controls
' and fields. The helpers report failures by writing their own code into a shared error string,
' which the loader checks once at the end to decide whether to show a single error message. After
' all lines are read, the loader validates the measurement hardware choice, loads both hardware
' settings, checks the license for the digital hardware and opens the selected device. The start
' menu handlers rename lane labels and prepare lists, then call one switch routine that hides
' every panel and shows only the requested one, asking first whether to discard a running race.
Option Compare Text

Imports System.IO.Ports
Imports System.Threading
Imports System.Runtime.Remoting.Messaging
Imports System.Reflection.Emit
Imports System.Security.Cryptography


Partial Public Class Form1
    Inherits System.Windows.Forms.Form


#Region " Variablendeklaration "
    ' Bei Auswahl Rundenrennen rennauswertung_nach=0 ; Zeitrennen rennauswertung_nach=1, bei Rundenrennen aber Auswertung nach Zeit Auswahl rennauswertung_nach=2

#End Region

#Region " Programmstart "
    ''' <summary>
    ''' Any runtime error, including one raised by a line that has no "#|#" separator and so no
    ''' second part, jumps to fehler1, which closes the file and reports the error code collected so
    ''' far.
    ''' </summary>
    Private Sub Einstellungsdatei_laden(ByVal dateipfad_und_name As String)
        On Error GoTo fehler1
        Dim dateiinhalt As String
        Dim aufgeteilter_string() As String
        ' Stays "#0000" only if no helper wrote its own error code; each helper receives it ByRef.
        Dim errorcode As String = "#0000"

        FileOpen(1, dateipfad_und_name, OpenMode.Input)
        ' The first line is read and discarded before the loop, so settings are taken only from
        ' the second line onward.
        dateiinhalt = LineInput(1)

        ' indivuelle lokale Einstellungen laden 
        Do While Not EOF(1) 'dateiende nicht erreicht
            dateiinhalt = LineInput(1)
            aufgeteilter_string = Split(dateiinhalt, "#|#")

            ' Option Compare Text makes these tag comparisons case-insensitive, so "[fahrzeug]"
            ' also matches.
            If (aufgeteilter_string(0) = "[Fahrzeug]") And (aufgeteilter_string(1) <> "") Then
                fahrzeug_einstellungen_übernehmen(aufgeteilter_string(1), errorcode)
            End If

            If (aufgeteilter_string(0) = "[aktive Fahrer]") And (aufgeteilter_string(1) <> "") Then
                auswahl_Fahrer_aus_einstellungen_übernehmen(lsV_FahrerAuswahlliste, lsV_FahrerGrundliste, aufgeteilter_string(1), errorcode)
            End If

            If (aufgeteilter_string(0) = "[aktive Fahrzeuge]") And (aufgeteilter_string(1) <> "") Then
                auswahl_Fz_aus_einstellungen_übernehmen(lsv_FahrzeugAuswahl, lsv_FahrzeugGrundliste, aufgeteilter_string(1), errorcode)
            End If

            If (aufgeteilter_string(0) = "[Renneinteilung]") And (aufgeteilter_string(1) <> "") Then
                renneinteilung_aus_einstellungen_übernehmen(aufgeteilter_string(1), errorcode)
            End If

            If (aufgeteilter_string(0) = "[Renndauer]") And (aufgeteilter_string(1) <> "") Then
                renndauer_aus_einstellungen_übernehmen(aufgeteilter_string(1), errorcode)
            End If

            If (aufgeteilter_string(0) = "[Timeout]") And (aufgeteilter_string(1) <> "") Then
                Timeout_aus_einstellungen_übernehmen(aufgeteilter_string(1), errorcode)
            End If

            If (aufgeteilter_string(0) = "[Stimme]") And (aufgeteilter_string(1) <> "") Then
                Stimme_aus_einstellungen_übernehmen(aufgeteilter_string(1), errorcode)
            End If

            If (aufgeteilter_string(0) = "[Soundpfad]") And (aufgeteilter_string(1) <> "") Then
                Soundpfad_aus_einstellungen_übernehmen(aufgeteilter_string(1), errorcode)
            End If

            If (aufgeteilter_string(0) = "[Sensornachlauf]") And (aufgeteilter_string(1) <> "") Then
                Sensornachlauf_aus_einstellungen_übernehmen(aufgeteilter_string(1), errorcode)
            End If

            If (aufgeteilter_string(0) = "[Auswertung nach]") And (aufgeteilter_string(1) <> "") Then
                ' Values past the last combo entry fall back to 0 (lap race) so that SelectedIndex
                ' is always given an existing index.
                rennauswertung_nach = Val(aufgeteilter_string(1))

                If rennauswertung_nach > (cbo_Rennauswertung_nach.Items.Count - 1) Then
                    rennauswertung_nach = 0
                End If
                cbo_Rennauswertung_nach.SelectedIndex = rennauswertung_nach
            End If

            If (aufgeteilter_string(0) = "[Rennende Zeitrennen]") And (aufgeteilter_string(1) <> "") Then
                Ende_Zeitrennen_einstellungen_übernehmen(aufgeteilter_string(1), errorcode)
            End If

            If (aufgeteilter_string(0) = "[Rennende Rundenrennen]") And (aufgeteilter_string(1) <> "") Then
                Ende_Rundenrennen_einstellungen_übernehmen(aufgeteilter_string(1), errorcode)
            End If

            If (aufgeteilter_string(0) = "[Tanken]") And (aufgeteilter_string(1) <> "") Then
                Tankeinstellungen_aus_einstellungen_übernehmen(aufgeteilter_string(1), errorcode)
            End If

            If (aufgeteilter_string(0) = "[Tanken_digital]") And (aufgeteilter_string(1) <> "") Then
                Tankeinstellungen_digital_aus_einstellungen_übernehmen(aufgeteilter_string(1), errorcode)
            End If

            If (aufgeteilter_string(0) = "[Frühstart]") And (aufgeteilter_string(1) <> "") Then
                Frühstarteinstellungen_aus_einstellungen_übernehmen(aufgeteilter_string(1), errorcode)
            End If

            If (aufgeteilter_string(0) = "[Chaos]") And (aufgeteilter_string(1) <> "") Then
                Chaoseinstellungen_aus_Einstellungen_übernehmen(aufgeteilter_string(1), errorcode)
            End If

            If (aufgeteilter_string(0) = "[Rennfortsetzung]") And (aufgeteilter_string(1) <> "") Then
                Rennfortsetzung_aus_einstellungen_übernehmen(aufgeteilter_string(1), errorcode)
            End If

            If (aufgeteilter_string(0) = "[Fenster Programmstart]") And (aufgeteilter_string(1) <> "") Then
                Programmstartfenster = Val(aufgeteilter_string(1))
                cbo_Programmstart.SelectedIndex = Programmstartfenster
            End If

            If (aufgeteilter_string(0) = "[Messhardware]") And (aufgeteilter_string(1) <> "") Then
                Messhardware = Val(aufgeteilter_string(1))
            End If
            ' The two flags are recomputed after every line, so after the loop they reflect the
            ' last Messhardware value read: 1 sets analog, 2 sets digital, any other value leaves
            ' both False.
            analog = False
            digital = False

            If Messhardware = 1 Then
                analog = True
            End If
            If Messhardware = 2 Then
                digital = True
            End If


            If (aufgeteilter_string(0) = "[AT2560_Name]") And (aufgeteilter_string(1) <> "") Then
                ' The length minus two is passed to strLeft, so values of two characters or fewer
                ' leave the stored name unchanged.
                If aufgeteilter_string(1).Length > 2 Then
                    strAT2560_Name = strLeft(aufgeteilter_string(1), aufgeteilter_string(1).Length - 2)
                End If
            End If

            If (aufgeteilter_string(0) = "[CU_Name]") And (aufgeteilter_string(1) <> "") Then
                If aufgeteilter_string(1).Length > 2 Then
                    strCU_Name = strLeft(aufgeteilter_string(1), aufgeteilter_string(1).Length - 2)
                End If
            End If

            ' Unlike most tags, this one and the sound sensor tag call their helper even when the
            ' value is empty.
            If (aufgeteilter_string(0) = "[Wechseldauer Intervalltraining]") Then
                Wechseldauer_aus_einstellungen_übernehmen(aufgeteilter_string(1), errorcode)
            End If

            If (aufgeteilter_string(0) = "[Soundsensor]") Then
                soundsensor_aus_einstellungen_übernehmen(aufgeteilter_string(1), errorcode)
            End If

            If (aufgeteilter_string(0) = "[Farben]") And (aufgeteilter_string(1) <> "") Then
                Farbein_aus_Einstellungen_übernehmen(aufgeteilter_string(1), errorcode)
            End If
            If (aufgeteilter_string(0) = "[Einfahren]") And (aufgeteilter_string(1) <> "") Then
                Einfahreinstellungen_übernehmen(aufgeteilter_string(1), errorcode)
            End If

        Loop
        FileClose(1)

        ' Clamps the hardware choice to 0, 1 or 2 after all lines are read, so the menu tick and
        ' the saved value use a known option.
        If (Messhardware < 0) Or (Messhardware > 2) Then
            Messhardware = 0
        End If
        Auswahl_Messhardware_anhaken()
        messhardware_schreiben(Messhardware)

        'Lizenz lesen
        AT2560_Einstellungen_laden()
        ' Both hardware settings are loaded regardless of the choice, but the license dialog only
        ' appears when the digital hardware is selected and its license is not valid.
        CU_Einstellungen_laden()
        If (CU_Lizenz_gültig = False) And (Messhardware = 2) Then
            lbl_Hardwareart.Text = "Lizenz ungültig!"
            form_CU_Lizenz.ShowDialog()
        End If

        'Hardware ansteuern
        If Messhardware = 1 Then
            arduino_Messhardware_ansteuern()
        End If
        If Messhardware = 2 Then
            cu_öffnen()
        End If
        ' The settings panels of the loaded hardware, as its menu entry shows them.
        If digital Then Einstellungen_Digital() Else Einstellungen_Analog()

        ' A clean load leaves here; if any helper changed the code, control runs on into fehler1
        ' and the same message is shown with that helper's code.
        If errorcode = "#0000" Then
            Exit Sub
        End If

fehler1:
        ' Reached either through On Error or by falling through after a helper failure, so the
        ' file may already have been closed by the line after the loop.
        FileClose(1)
        Pfad_und_Namen_für_Grunddateien_setzen(1)
        msgAusgabe("Es ist ein Fehler beim Laden der L&T Einstellungen aufgetreten:  " + dateipfad_und_name, "OKError", "Fehler " + errorcode)
    End Sub


    ''' <summary>
    ''' Builds the text that the loaders below parse back: each list item contributes one entry
    ''' followed by "##". For vehicles it uses the third column, writing "0" when that column is
    ''' empty; for drivers it uses the item text. Two drivers "A" and "B" give "A##B##".
    ''' </summary>
    Private Sub auswahlliste_für_einstellungen_aufbereiten(ByVal lsv_Auswahl As ListView, ByRef speicherwert As String, ByVal fz_auswahl As Boolean)
        speicherwert = ""
        Dim anzahl_laenge As Integer

        anzahl_laenge = lsv_Auswahl.Items.Count - 1
        For i = 0 To anzahl_laenge
            If fz_auswahl = True Then
                If lsv_Auswahl.Items(i).SubItems(2).Text <> "" Then
                    speicherwert = speicherwert + lsv_Auswahl.Items(i).SubItems(2).Text + "##"
                Else
                    speicherwert = speicherwert + "0##"
                End If
            Else
                speicherwert = speicherwert + lsv_Auswahl.Items(i).Text + "##"
            End If

        Next i
    End Sub

    ''' <summary>
    ''' Rebuilds the driver selection from a "##"-joined list of names by copying matching entries
    ''' from the base list, so names that no longer exist in the base list are dropped silently.
    ''' </summary>
    Private Sub auswahl_Fahrer_aus_einstellungen_übernehmen(ByRef lsv_Auswahl As ListView, ByVal lsv_Grund As ListView, ByVal speicherwert As String, ByRef errorcode As String)
        On Error GoTo ende
        Dim aufgeteilter_string() As String
        Dim max_von_aufgeteiltem_string_loop As Integer
        Dim max_von_grundliste As Integer

        ' The selection is cleared first, so the loaded list replaces the current one rather than
        ' being added to it.
        lsv_Auswahl.Items.Clear()

        ' Prepending "##" makes the first value land at index 1: "A##B##" becomes "##A##B##",
        ' which splits into "", "A", "B", "", four parts, so the loop runs over indices 1 to 2 and
        ' skips the trailing empty part.
        speicherwert = "##" + speicherwert
        aufgeteilter_string = Split(speicherwert, "##")

        max_von_aufgeteiltem_string_loop = aufgeteilter_string.Count - 2 'die zehn Auswahllisten nummerisch ablaufen

        For I = 1 To max_von_aufgeteiltem_string_loop
            If aufgeteilter_string(I) <> "" Then
                'den Listensatz suchen in der überlegenden ListView Grundliste
                max_von_grundliste = lsv_Grund.Items.Count - 1
                For j = 0 To max_von_grundliste
                    Dim grundliste_mit_Wortraum_links_und_rechts As String = "#" + lsv_Grund.Items(j).Text + "#"
                    Dim location As Integer = InStr(speicherwert, grundliste_mit_Wortraum_links_und_rechts)

                    ' Every base entry whose text equals the name is cloned, so duplicate names in
                    ' the base list each produce one selected entry.
                    If aufgeteilter_string(I) = lsv_Grund.Items(j).Text Then
                        lsv_Auswahl.Items.Add(lsv_Grund.Items(j).Clone)
                    End If
                Next
            End If
        Next

        lbl_anzahl_Fahrer.Text = lsV_FahrerAuswahlliste.Items.Count
        Exit Sub

' On failure the drivers added so far stay in the list and the count label still matches them.
ende:
        errorcode = "#0020"
        lbl_anzahl_Fahrer.Text = lsV_FahrerAuswahlliste.Items.Count
    End Sub

    ''' <summary>
    ''' Adds vehicles by the values saved per position, without clearing the current selection
    ''' first; "0" entries, written by the builder for empty positions, and empty entries are
    ''' skipped.
    ''' </summary>
    Private Sub auswahl_Fz_aus_einstellungen_übernehmen(ByRef lsv_Auswahl As ListView, ByVal lsv_Grund As ListView, ByVal speicherwert As String, ByRef errorcode As String)
        On Error GoTo ende
        Dim aufgeteilter_string() As String
        Dim max_von_aufgeteiltem_string_loop As Integer
        Dim laufnummer As Integer

        speicherwert = "##" + speicherwert
        aufgeteilter_string = Split(speicherwert, "##")

        max_von_aufgeteiltem_string_loop = aufgeteilter_string.Count - 2 'die zehn Auswahllisten nummerisch ablaufen

        For I = 1 To max_von_aufgeteiltem_string_loop
            If I <= lsv_Auswahl.Items.Count Then
                laufnummer = I - 1
            End If

            If (aufgeteilter_string(I) <> "0") And (aufgeteilter_string(I) <> "") Then
                Fahrzeug_zur_Auswahlliste_hinzufügen(aufgeteilter_string(I), laufnummer)
            End If
            laufnummer = -1
        Next
        Exit Sub

ende:
        errorcode = "#0022"

    End Sub

    ''' <summary>
    ''' Expects "type##hours##minutes##laps##" and applies each part only if it is in range, keeping
    ''' the default otherwise. For example "Zeit##1##30##20##" splits into five parts and gives 1 h
    ''' 30 min, 20 laps and the time race entry.
    ''' </summary>
    Private Sub renndauer_aus_einstellungen_übernehmen(ByVal speicherwert As String, ByRef errorcode As String)
        On Error GoTo ende
        Dim aufgeteilter_string() As String

        ' Defaults are set before parsing, so a malformed value still leaves a lap race of 3
        ' minutes and 10 laps in place when the error code is set.
        Rennart = "Runden"
        cbo_Rennart.Text = cbo_Rennart.Items(1)
        Renndauer_Stunden = 0
        Renndauer_Minuten = 3 'bedeutet 3 Minuten und 0 Sekunden
        Renndauer_Runden = 10

        aufgeteilter_string = Split(speicherwert, "##")

        ' Only exactly five parts are accepted; any other count skips the block and falls into
        ' ende with code "#0028". The fifth part is not read.
        If aufgeteilter_string.Count = 5 Then
            If (Val(aufgeteilter_string(1)) >= 0) And (Val(aufgeteilter_string(1)) <= 24) Then
                Renndauer_Stunden = Val(aufgeteilter_string(1))
            End If

            If (Val(aufgeteilter_string(2)) >= 0) And (Val(aufgeteilter_string(2)) <= 59) Then
                Renndauer_Minuten = Val(aufgeteilter_string(2))
            End If

            If (Val(aufgeteilter_string(3)) >= 1) And (Val(aufgeteilter_string(3)) <= 1000) Then
                Renndauer_Runden = Val(aufgeteilter_string(3))
            End If
            ' A duration of 0 h 0 min is replaced by 3 minutes so that a time race never has zero
            ' length.
            If (Renndauer_Stunden = 0) And (Renndauer_Minuten = 0) Then
                Renndauer_Minuten = 3 'bedeutet 3 Minuten und 0 Sekunden
            End If
            txt_dauer_std.Text = Renndauer_Stunden.ToString
            ' Str puts a leading space before non-negative numbers, which Trim removes.
            txt_dauer_min.Text = Trim(Str(Renndauer_Minuten))
            txt_dauer_runden.Text = Renndauer_Runden.ToString

            ' Combo entry 0 is the time race and entry 1 the lap race; any other type text leaves
            ' the lap race chosen by the defaults.
            If aufgeteilter_string(0) = "Zeit" Then
                cbo_Rennart.Text = cbo_Rennart.Items(0)
            Else
                If aufgeteilter_string(0) = "Runden" Then
                    cbo_Rennart.Text = cbo_Rennart.Items(1)
                End If
            End If
            Exit Sub
        End If
ende:
        errorcode = "#0028"

    End Sub

  
    ''' <summary>
    ''' Only the first character of the value is used as the combo index, so "2" and "27" both
    ''' select entry 2; an empty value makes Substring fail and sets "#0033".
    ''' </summary>
    Private Sub Ende_Zeitrennen_einstellungen_übernehmen(ByVal speicherwert As String, ByRef errorcode As String)
        On Error GoTo fehler
        cbo_Laufende_Zeitrennen.SelectedIndex = Val(speicherwert.Substring(0, 1))

        Exit Sub
fehler:
        errorcode = "#0033"
    End Sub

    ''' <summary>
    ''' Same one-character rule as the time race end setting, and it reports the same error code
    ''' "#0033".
    ''' </summary>
    Private Sub Ende_Rundenrennen_einstellungen_übernehmen(ByVal speicherwert As String, ByRef errorcode As String)
        On Error GoTo fehler
        cbo_Laufende_Rundenrennen.SelectedIndex = Val(speicherwert.Substring(0, 1))

        Exit Sub
fehler:
        errorcode = "#0033"
    End Sub

    Private Sub btn_Ende_Click(sender As Object, e As EventArgs) Handles btn_Ende.Click
        Dim antwort As String
        ' The program closes only when the user answers "OK" to the confirmation.
        antwort = msgAusgabe("Das Programm wird beendet!", "OKCancelEOHint", "Hinweis")
        If antwort = "OK" Then
            Close()
        End If
    End Sub
#End Region

#Region " Startmenü"
    ''' <summary>
    ''' Hides every panel and shows only the one numbered box_nr: 1 drivers, 2 vehicles, 3 track, 4
    ''' settings, 5 race, 6 evaluation. Any other number leaves all panels hidden.
    ''' </summary>
    Private Sub box_umschalten(ByVal box_nr As Integer)
        Dim box_umschalten_enabled As Boolean = True
        Dim antwort_meldung As String

        ' Any race status other than these four counts as a race in progress, and switching then
        ' needs the user's confirmation; Cancel leaves the current panel and status unchanged.
        If (rennstatus <> "kein") And (rennstatus <> "neu") And (rennstatus <> "rennende") And (rennstatus <> "rennabbruch") Then
            antwort_meldung = msgAusgabe("Ein Rennen wurde begonnen, die bisherigen Ergebnisse werden verworfen!", "OKCancelHint", "Hinweis")
            If antwort_meldung = "Cancel" Then
                box_umschalten_enabled = False
            End If
        End If
        If box_umschalten_enabled = True Then
            ' Resets the lane count of the current race and disables the abort button on every
            ' confirmed switch, before the target panel is known.
            aktuelles_Rennen.Anzahl_Spuren = 0
            btn_Rennen_abbrechen.Enabled = False

            '###############################################################################################################################################################################################
            box_Fahrer.Visible = False
            box_Fahrzeuge.Visible = False
            box_Strecke.Visible = False
            box_Einstellungen.Visible = False
            box_Rennen.Visible = False
            box_Auswertung.Visible = False
            ErgebnisanzeigenToolStripMenuItem.Enabled = False
            AuswertungRennenSpeichernToolStripMenuItem.Enabled = False
            '###############################################################################################################################################################################################

            Select Case box_nr
                ' Panels 1 to 5 discard any race state by setting the status to "kein" and
                ' clearing the end-of-race evaluation flag.
                Case 1
                    '###############################################################################################################################################################################################
                    auswertung_bei_Rennende = False
                    rennstatus = "kein"
                    '###############################################################################################################################################################################################
                    box_Fahrer.Visible = True
                Case 2
                    '###############################################################################################################################################################################################
                    auswertung_bei_Rennende = False
                    rennstatus = "kein"
                    '###############################################################################################################################################################################################
                    box_Fahrzeuge.Visible = True
                Case 3
                    '###############################################################################################################################################################################################
                    auswertung_bei_Rennende = False
                    rennstatus = "kein"
                    '###############################################################################################################################################################################################
                    box_Strecke.Visible = True
                Case 4
                    '###############################################################################################################################################################################################
                    auswertung_bei_Rennende = False
                    rennstatus = "kein"
                    '###############################################################################################################################################################################################
                    box_Einstellungen.Visible = True
                Case 5
                    '###############################################################################################################################################################################################
                    auswertung_bei_Rennende = False
                    rennstatus = "kein"
                    '###############################################################################################################################################################################################
                    box_Rennen.Visible = True
                Case 6
                    '###############################################################################################################################################################################################
                    box_Auswertung.Visible = True
                    ' Only after a finished race does the evaluation panel offer showing and
                    ' saving results; in every other state it resets the status to "kein".
                    If rennstatus = "rennende" Then
                        ErgebnisanzeigenToolStripMenuItem.Enabled = True
                        AuswertungRennenSpeichernToolStripMenuItem.Enabled = True
                    Else
                        rennstatus = "kein"
                    End If
                    '###############################################################################################################################################################################################
            End Select
        End If
    End Sub

    Private Sub btn_Fahrer_Click(sender As Object, e As EventArgs) Handles btn_Fahrer.Click
        box_umschalten(1)
        ' The count is refreshed after switching so the label matches the driver selection on
        ' display.
        lbl_anzahl_Fahrer.Text = lsV_FahrerAuswahlliste.Items.Count
    End Sub

    Private Sub btn_Fahrzeuge_Click(sender As Object, e As EventArgs) Handles btn_Fahrzeuge.Click
        SpurToolStripMenuItem.Text = Basis_Name
        ' The second column heading and the menu ticks follow the binding mode, and the matching
        ' check of the selection runs before the panel is shown.
        If fahrzeug_an_fahrer = True Then
            lsv_FahrzeugAuswahl.Columns(1).Text = "Fahrerbindung"
            FahrerToolStripMenuItem.Checked = True
            SpurToolStripMenuItem.Checked = False
            Fahrzeuge_an_Fahrer_Auswahlliste_prüfen()
        Else
            lsv_FahrzeugAuswahl.Columns(1).Text = Basis_Name & "bindung"
            FahrerToolStripMenuItem.Checked = False
            SpurToolStripMenuItem.Checked = True
            Fahrzeuge_an_Spur_Auswahlliste_prüfen()
        End If

        ' With neither hardware flag set, the "all vehicles" menu item's click handler is
        ' triggered to choose the view.
        If analog = True Then
            Analog_anzeigen()
        Else
            If digital = True Then
                Digital_anzeigen()
            Else
                AlleFahrzeugeToolStripMenuItem.PerformClick()
            End If
        End If
        ' The switch comes last, so the column and list changes above are already made even if the
        ' user cancels the switch.
        box_umschalten(2)
    End Sub

    Private Sub btn_Strecke_Click(sender As Object, e As EventArgs) Handles btn_Strecke.Click
        Dim loopindex As Integer

        ' Lanes are numbered 1 to 6 in Strecke but the best-time boxes are indexed 0 to 5, hence
        ' the offset of one.
        For loopindex = 1 To 6
            ' A best time equal to nullzeit_59 is shown as the formatted Nullzeit instead of its
            ' stored value.
            If Strecke(loopindex).Bestzeit(0).Zeit = nullzeit_59 Then
                txt_SpurBestzeit(loopindex - 1).Text = zeitausgabe_aufbereiten(Nullzeit)
            Else
                txt_SpurBestzeit(loopindex - 1).Text = zeitausgabe_aufbereiten(Strecke(loopindex).Bestzeit(0).Zeit)
            End If

        Next loopindex

        ' Lane checkboxes take their label from Basis_Name followed by the lane number, as the
        ' vehicle and evaluation views do.
        chk_Spur1.Text = Basis_Name & " 1"
        chk_Spur2.Text = Basis_Name & " 2"
        chk_Spur3.Text = Basis_Name & " 3"
        chk_Spur4.Text = Basis_Name & " 4"
        chk_Spur5.Text = Basis_Name & " 5"
        chk_Spur6.Text = Basis_Name & " 6"
        
        box_umschalten(3)
    End Sub

    Private Sub btn_Einstellungen_Click(sender As Object, e As EventArgs) Handles btn_Einstellungen.Click
        box_umschalten(4)
    End Sub

    Private Sub btn_Auswertung_Click(sender As Object, e As EventArgs) Handles btn_Auswertung.Click
        ' Column headings are set before switching so the evaluation grid shows the current lane
        ' naming.
        dgv_spur1.HeaderText = Basis_Name & " 1"
        dgv_spur2.HeaderText = Basis_Name & " 2"
        dgv_spur3.HeaderText = Basis_Name & " 3"
        dgv_spur4.HeaderText = Basis_Name & " 4"
        dgv_spur5.HeaderText = Basis_Name & " 5"
        dgv_spur6.HeaderText = Basis_Name & " 6"
        box_umschalten(6)
        ' Runs after the switch call even when the user cancelled it, using the current lane
        ' count.
        Auswertung_Ausgabe_1(Spuranzahl)
    End Sub

#End Region


End Class
