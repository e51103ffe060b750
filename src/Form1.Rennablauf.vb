' Builds and runs the heats of a race: rennen_starten checks the selected heat and copies the race
' settings into aktuelles_Rennen, and rennen_starten_Teil2 loads the heat's lanes from
' Rennergebnis into the list Rennen and opens the race screen. When a heat ends,
' Rennen_ist_zu_Ende writes Rennen back into Rennergebnis and marks the heat, and
' Rennen_ist_zu_Ende_2 either selects the next unmarked heat or builds the final result. Both
' sides rely on the same dense numbering, in which Rennen(1..k) holds the active lanes in lane
' order. The remaining routines build the driver and vehicle lists, the lane rotation of the heat
' schedule and the input checks.
Option Compare Text
Imports System.Threading
Imports System.IO.Ports
Imports System.Math
Imports System.Drawing.Configuration
Imports System.Drawing.Drawing2D
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs the checks for the selected heat and copies the race settings into aktuelles_Rennen. It
    ''' continues into rennen_starten_Teil2 directly only when Messhardware is below 2.
    ''' </summary>
    Private Sub rennen_starten()
        'Vorbedingungen für Rennbeginn testen
        Dim einzel_Training As Boolean
        einzel_Training = False
        ' Dauertraining is later run as a lap race with 10000 laps, so it has no practical end.
        If aktuelles_Rennen.Rennart2 = "Dauertraining" Then
            einzel_Training = True

        End If
        btn_Rennen_abbrechen.Text = "Rennen abbrechen"
        If aktuelles_Rennen.Rennart2 = "Intervalltraining" Then
            btn_Rennen_abbrechen.Text = "Training beenden"
        End If
        If aktuelles_Rennen.Rennart2 = "Training" Then
            btn_Rennen_abbrechen.Text = "Training abbrechen"
        End If
        If aktuelles_Rennen.Rennart2 = "Qualifying" Then
            btn_Rennen_abbrechen.Text = "Qualifying abbrechen"
        End If
        ' Leaves before anything is changed when no heat is selected.
        If lsv_Renneinteilung_Namen.SelectedItems.Count = 0 Then
            msgAusgabe("Es wurde kein Lauf ausgewählt!", "OKHint", "Hinweis")
            Exit Sub
        End If

        lauf = lsv_Renneinteilung_Namen.SelectedIndices(0)
        Lauf_wiederholen = False
        ' Column 6 holds "X" for a heat that has already been driven. Rennen_ist_zu_Ende sets it.
        If lsv_Renneinteilung_Namen.Items(lauf).SubItems(6).Text = "X" Then
            Dim vorgang As Integer
            vorgang = 0
            Lauf_wiederholen = True
            'Soll dieser oder zuletzt gefahrener Lauf erneut gestartet werden?
            If Tank_für_jeden_Lauf_füllen = True And Rundenzählung_neu_beginnen = True Then vorgang = 1
            If (Tank_für_jeden_Lauf_füllen = False Or Rundenzählung_neu_beginnen = False) And (letzter_Lauf = lauf) Then vorgang = 1

            If (Tank_für_jeden_Lauf_füllen = False Or Rundenzählung_neu_beginnen = False) And (letzter_Lauf <> lauf) Then vorgang = 2

            If vorgang = 1 Then
                Dim antwort1 As String
                antwort1 = msgAusgabe("Soll der Lauf wiederholt werden?", "YesNoQuest", "Frage")
                If antwort1 = "No" Then Exit Sub
            End If
            If vorgang = 2 Then
                msgAusgabe("Dieser Lauf kann nicht wiederholt werden, es kann nur der zuletzt gefahrene Lauf erneut gestartet werden.", "OKHint", "Hinweis")
                Exit Sub
            End If
        End If

        'Erläuterungen in Änderungstagebuch 0.5.8 von 05/2015
        If einzel_Training = True Then
            ' Rennart2 names the kind of event, while Rennart decides whether it ends by laps or
            ' by time. Dauertraining is forced to "Runden".
            aktuelles_Rennen.Rennart = "Runden"
        Else
            aktuelles_Rennen.Rennart = Rennart
        End If

        aktuelles_Rennen.Dauer = 0
        'Renndauer in Zahlenwert umsetzen für Endezeit berechnen, Dauer in Ticks angeben
        If aktuelles_Rennen.Rennart = "Runden" Then
            If einzel_Training = True Then
                aktuelles_Rennen.Dauer = 10000
            Else
                aktuelles_Rennen.Dauer = Renndauer_Runden
            End If
            aktuelles_Rennen.Ende_Runden = cbo_Laufende_Rundenrennen.SelectedIndex 'hier Variablen setzen Abfrage = 0->runden∞, =1->Respektieren
            aktuelles_Rennen.Endezeit = True
        Else
            If Renndauer_Stunden > 0 Then
                ' For example, 1 h 30 min gives 36000000000 + 30 * 600000000 = 54000000000 ticks.
                ' With zero hours, Dauer stays 0 and only the minutes count.
                aktuelles_Rennen.Dauer = Renndauer_Stunden * 36000000000
            End If
            aktuelles_Rennen.Dauer = aktuelles_Rennen.Dauer + Renndauer_Minuten * 600000000
            aktuelles_Rennen.Ende_Zeit = cbo_Laufende_Zeitrennen.SelectedIndex 'für Rundenrennen und Zeitrennen gemeinsame USB2501-Bausteine, wird eigener Wert übergeben
            If aktuelles_Rennen.Ende_Zeit = 0 Then
                aktuelles_Rennen.Endezeit = False 'für Zeit "laufende Runde beenden"
            Else
                aktuelles_Rennen.Endezeit = True
            End If
        End If
        ' Both training kinds leave the ribbon usable while they run.
        If aktuelles_Rennen.Rennart2 <> "Intervalltraining" And aktuelles_Rennen.Rennart2 <> "Dauertraining" Then Menüband_deaktivieren()

        aktuelles_Rennen.Timeout = timeoutdauer
        aktuelles_Rennen.Sensornachlauf = sensornachlauf
        aktuelles_Rennen.Anzahl_Sektoren = Anzahl_Sektoren
        aktuelles_Rennen.Rennauswertung_nach = rennauswertung_nach
        'Tankparameter ins Rennen übergeben
        If Tanken = True Or Messhardware = 2 Then
            aktuelles_Rennen.Tank_DurchschnittZeit = Tank_DurchschnittZeit
            If Messhardware = 2 Then
                aktuelles_Rennen.Tank_Strafe = Tank_Strafe_digital
                ' Digital penalty indices of 2 or more are shifted up by one: 0 and 1 pass through
                ' unchanged, and 2 becomes 3.
                If aktuelles_Rennen.Tank_Strafe >= 2 Then aktuelles_Rennen.Tank_Strafe += 1
                tanken_digital_prüfen()
                aktuelles_Rennen.Füllstandswarnung = Tank_Warnung_CU
            Else
                aktuelles_Rennen.Tank_Strafe = Tank_Strafe
                aktuelles_Rennen.Füllstandswarnung = Tank_Warnung
            End If

            aktuelles_Rennen.Tank_Strafdauer = Tank_Strafdauer
        Else
            aktuelles_Rennen.Tank_DurchschnittZeit = 0
        End If
        ' Fill rate and consumption are passed whether or not fuelling is on.
        aktuelles_Rennen.Tank_Füllrate = Tank_Füllrate
        aktuelles_Rennen.Tankverbrauch_TankEIN = Tankverbrauch_TankEIN

        If Messhardware < 2 Then
            rennen_starten_Teil2()
        End If

    End Sub
    ''' <summary>
    ''' Sets up heat lauf from Rennergebnis and opens the race screen.
    ''' </summary>
    Private Sub rennen_starten_Teil2()
        ' k counts the active lanes and becomes the dense index into Rennen.
        Dim k As Integer = 0
        ' A repeated heat starts from the state before its first run, an aborted one from the
        ' state its abort left.
        Dim vorher As List(Of kl_laufendes_Rennen) = Nothing
        ' If both conditions hold, the abort snapshot wins because it is assigned second.
        If Lauf_wiederholen Then vorher = Rennen_letzter_Lauf2
        If rennstatus = "laufabbruch" Then vorher = Rennen_letzter_Lauf
        ' Indexed by the numeric driver ID. Each entry holds "heat||lane" of that driver's last
        ' finished heat.
        If Rennfortsetzung_letzter_lauf_fahrer Is Nothing Then ReDim Rennfortsetzung_letzter_lauf_fahrer(intMaxFahrerAnzahl)
        ' The penalty settings reach the race screen only through aktuelles_Rennen.
        aktuelles_Rennen.Frühstart_Strafe = Frühstart_Strafe
        aktuelles_Rennen.Frühstart_Strafdauer = Frühstart_Strafdauer
        aktuelles_Rennen.Chaosstrafzeit = Chaosstrafzeit
        aktuelles_Rennen.Chaos_Strafe = Chaos_Strafe

        ' Rennen(0) copies column 0 of the heat's Rennergebnis row. Rennergebnis rows are 1-based,
        ' hence lauf + 1.
        Rennen.Clear()
        Rennen.Add(Nothing)
        Instanz_Rennklasse_duplizieren(Rennen(0), Rennergebnis(lauf + 1, 0))
        For i = 0 To 6
            ' Lane 0 never counts as a racing lane. Lane i takes part only when its track is
            ' active and its driver ID is nonzero.
            Spur_im_Lauf(i) = i > 0 AndAlso Rennergebnis(lauf + 1, i).Spur.Aktiv And Val(Rennergebnis(lauf + 1, i).Fahrer.ID) <> 0
            zähler(i) = 0
            If Spur_im_Lauf(i) Then
                ' Active lanes are packed densely. For example, with lanes 2 and 5 active,
                ' Rennen(1) is lane 2 and Rennen(2) is lane 5, and Rennen_ist_zu_Ende relies on
                ' this same order.
                k = k + 1
                Dim quelle As kl_laufendes_Rennen = Rennergebnis(lauf + 1, i)
                Dim alt As kl_laufendes_Rennen = Nothing
                If vorher IsNot Nothing Then
                    ' The earlier record must match both the lane and the driver. If several
                    ' match, the last one wins.
                    For Each r As kl_laufendes_Rennen In vorher
                        If r IsNot Nothing AndAlso r.Spur.ID = i AndAlso r.Fahrer.ID = quelle.Fahrer.ID Then alt = r
                    Next
                End If
                Rennen.Add(Nothing)
                If alt IsNot Nothing Then
                    Instanz_Rennklasse_duplizieren(Rennen(k), alt)
                    ' Restores fuel and laps to the values recorded at the start of that earlier
                    ' run, so the repeat does not inherit the consumption of the aborted attempt.
                    Rennen(k).Fahrzeug.Füllstand = alt.Füllstand_Beginn
                    Rennen(k).Fahrer.Runden = alt.Runden_Beginn
                Else
                    Instanz_Rennklasse_duplizieren(Rennen(k), quelle)
                    With Rennen(k)
                        ' A fresh heat starts with empty timing lists and zeroed times, distances
                        ' and penalties.
                        .Sensor = False
                        .Timestamp.Clear()
                        .Rundenzeit.Clear()
                        .Korrekturzeit.Clear()
                        .Sektorzeit1.Clear()
                        .Sektorzeit2.Clear()
                        .schnellste_Index = 0
                        .schnellste_Zeit = Nullzeit
                        .startzeit = Nullzeit
                        .endezeit = Nullzeit
                        .laufendezeit = Nullzeit
                        .meter = 0
                        .metereingabe = 0
                        .Disqualifikation = False
                        .Frühstart = False
                        .Zeitstrafe = Nullzeit
                        .Stromunterbrechung = Nullzeit
                    End With
                    ' Without a start at the lights a driver's laps go on from his last heat.
                    Dim letzter As String = Rennfortsetzung_letzter_lauf_fahrer(Val(quelle.Fahrer.ID))
                    If Start_an_Ampel = False And letzter <> "" Then
                        ' Split gives the 1-based heat number and the lane. For example, "3||2"
                        ' copies the timestamps from Rennergebnis(3, 2).
                        Dim stelle() As String = Split(letzter, "||")
                        Rennergebnisse_für_Rennfortsetzung_duplizieren(Rennen(k), Rennergebnis(Val(stelle(0)), Val(stelle(1))))
                    End If
                End If
                Rennen(k).Sensor_ID = k
                ' Refilling happens after any restore, so it overrides a restored fill level.
                If Tank_für_jeden_Lauf_füllen Then Rennen(k).Fahrzeug.Füllstand = Rennen(k).Fahrzeug.Tankvolumen
                ' These start values are what a later repeat restores.
                Rennen(k).Füllstand_Beginn = Rennen(k).Fahrzeug.Füllstand
                Rennen(k).Runden_Beginn = Rennen(k).Fahrer.Runden
                ' zähler uses the dense index k, the same as Rennen, and not the lane number.
                ' Without restarted counting, it resumes at the driver's carried lap count.
                If Rundenzählung_neu_beginnen = False Then zähler(k) = Rennen(k).Fahrer.Runden
            End If
        Next
        aktuelles_Rennen.Anzahl_Spuren = k

        ' Snapshot of the heat before it runs, for a repeat or an abort.
        Rennen_letzter_Lauf2.Clear()
        ' The snapshot includes Rennen(0) and is a copy, so running the heat does not change it.
        For i = 0 To Rennen.Count - 1
            Rennen_letzter_Lauf2.Add(Nothing)
            Instanz_Rennklasse_duplizieren(Rennen_letzter_Lauf2(i), Rennen(i))
        Next

        form_Rennbildschirm.Show()
    End Sub

    ''' <summary>
    ''' Carries the timestamps, lap times and corrections of an earlier heat into Rennen2. Sector
    ''' times are not copied. All three lists of Vorlauf are indexed by its Timestamp count, so the
    ''' other two must be at least as long.
    ''' </summary>
    Public Sub Rennergebnisse_für_Rennfortsetzung_duplizieren(ByVal Rennen2 As kl_laufendes_Rennen, ByRef Vorlauf As kl_laufendes_Rennen)

        Rennen2.Timestamp.Clear()
        Rennen2.Rundenzeit.Clear()
        Rennen2.Korrekturzeit.Clear()
        For i = 0 To Vorlauf.Timestamp.Count - 1
            Rennen2.Timestamp.Add(Vorlauf.Timestamp(i))
            Rennen2.Rundenzeit.Add(Vorlauf.Rundenzeit(i))
            Rennen2.Korrekturzeit.Add(Vorlauf.Korrekturzeit(i))
        Next

    End Sub
    ''' <summary>
    ''' Closes the race screen, marks the heat and, for races, writes the dense Rennen entries back
    ''' into their Rennergebnis lanes before handing over to the next step.
    ''' </summary>
    Public Sub Rennen_ist_zu_Ende()
        Dim anzahl_sp_lauf As Integer
        Lauf_wiederholen = False
        form_Rennbildschirm.Close()
        'Lief Dauertraining oder Lauf mit Laufende Runde beenden
        lsv_Renneinteilung_Namen.Items(lauf).SubItems(6).Text = "X"
        ' Training heats are unmarked again so they can be started repeatedly.
        If aktuelles_Rennen.Rennart2 = "Dauertraining" Or aktuelles_Rennen.Rennart2 = "Intervalltraining" Then
            lsv_Renneinteilung_Namen.Items(lauf).SubItems(6).Text = ""
        End If
        lsv_Renneinteilung.Items(lauf).Selected = False
        If aktuelles_Rennen.Rennart2 <> "Dauertraining" And aktuelles_Rennen.Rennart2 <> "Intervalltraining" Then

            'Daten vom Rennen in Rennklasse übernehmen 
            anzahl_sp_lauf = 1
            For i = 1 To 6
                If Spur_im_Lauf(i) = True Then
                    ' The lap count kept in zähler during the heat becomes the driver's stored
                    ' total.
                    Rennen(anzahl_sp_lauf).Fahrer.Runden = zähler(anzahl_sp_lauf)
                    Rennen(anzahl_sp_lauf).Füllstand_Ende = Rennen(anzahl_sp_lauf).Fahrzeug.Füllstand
                    ' Records where this driver's latest heat result lies, for continuing without
                    ' a start at the lights.
                    Rennfortsetzung_letzter_lauf_fahrer(Val(Rennen(anzahl_sp_lauf).Fahrer.ID)) = (lauf + 1).ToString & "||" & i.ToString
                    Instanz_Rennklasse_duplizieren(Rennergebnis(lauf + 1, i), Rennen(anzahl_sp_lauf))
                    anzahl_sp_lauf = anzahl_sp_lauf + 1
                End If
            Next
            ' The repeat rule in rennen_starten compares against this value.
            letzter_Lauf = lauf
        End If
        If rennstatus = "details" Then
            ' In the "details" state the heat is reopened through the double-click handler, with
            ' lauf as sender, instead of moving on.
            lsv_Renneinteilung_Namen_DoubleClick(lauf, Nothing)
        Else
            Rennen_ist_zu_Ende_2()
        End If
    End Sub
    ''' <summary>
    ''' Turns the end of a heat into the next state: the next heat, the end of the race, or a reset
    ''' for the training modes.
    ''' </summary>
    Public Sub Rennen_ist_zu_Ende_2()
        Dim m As Integer 'dient als Zähler
        If aktuelles_Rennen.Rennart2 = "Dauertraining" Then
            rennstatus = "dauertraining"
        End If
        ' An aborted interval training keeps the "rennabbruch" state and is not restarted.
        If aktuelles_Rennen.Rennart2 = "Intervalltraining" And rennstatus <> "rennabbruch" Then
            rennstatus = "Intervalltraining"
        End If
        'das Rennen lief ganz durch, nächsten Lauf starten
        If rennstatus = "laufende" Then
            ' Selects the first heat not marked "X". Setting m to 1000 ends the loop, and the Next
            ' step raises it to 1001. For example, with four heats all marked, m ends at 4, which
            ' is below 1000 and so means the race is over.
            For m = 0 To lsv_Renneinteilung_Namen.Items.Count - 1
                If lsv_Renneinteilung_Namen.Items(m).SubItems(6).Text = "" Then
                    lauf = m
                    lsv_Renneinteilung_Namen.Items(lauf).Selected = True
                    m = 1000
                End If
            Next
            If m < 1000 Then 'alle Läufe waren X 
                rennstatus = "rennende"
                Endergebnis_erstellen()
                Menüband_aktivieren()
                btn_Rennen_abbrechen.Enabled = False
                ' The result is spoken only when the race had more than one heat.
                If laufanzahl > 1 Then
                    form_Endauswertung.Sprachausgabe_Ergebnis = True
                Else
                    form_Endauswertung.Sprachausgabe_Ergebnis = False
                End If
                form_Endauswertung.funktion_Form = "ergebnis_speichern"
                form_Endauswertung.Rennname = ""
                form_Endauswertung.Datum_Zeit = ""
                form_Endauswertung.anzahl_Spuren = Spuranzahl
                form_Endauswertung.Rennauswertung_nach = aktuelles_Rennen.Rennauswertung_nach
                form_Endauswertung.ShowDialog()
                ' After the final-result dialog, either the evaluation opens or the race is closed
                ' down through the abort button handler.
                If auswertung_bei_Rennende = True Then
                    btn_Auswertung_Click(Nothing, Nothing)
                Else
                    btn_Rennen_abbrechen_Click(Nothing, Nothing)
                End If
            End If
        End If

        If rennstatus = "dauertraining" Then
            Laufwerte_zurücksetzen()
        End If
        If rennstatus = "Intervalltraining" Then
            Laufwerte_zurücksetzen()
            ' Interval training resets the heat values and starts the timer that switches to the
            ' next interval.
            tmr_wechsel_Intervalltraining.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Merges all heats into one entry per driver in Endergebnis. Entry 0 is a placeholder.
    ''' </summary>
    Private Sub Endergebnis_erstellen()

        Dim integer4 As Integer
        Dim z1 As Integer, n1 As Integer, t_Zeit As TimeSpan
        integer4 = 0
        Endergebnis.Clear()
        ' The placeholder carries driver ID "0", so an index of 0 after the search means "not
        ' found yet". Drivers with ID "0" are skipped below.
        Endergebnis.Add(New kl_Endergebnis_Rennen("0", "", "0", "", 0, 0, Nullzeit, Nullzeit, Nullzeit))
        For n1 = 1 To laufanzahl
            For z1 = 1 To 6
                integer4 = 0
                ' Finds the driver's existing entry. If none is found, integer4 stays 0 and a new
                ' entry is appended.
                For i = 0 To Endergebnis.Count - 1
                    If Rennergebnis(n1, z1).Fahrer.ID = Endergebnis(i).FahrerID Then
                        integer4 = i
                    End If
                Next
                If Rennergebnis(n1, z1).Fahrer.ID <> "0" Then
                    If integer4 = 0 Then
                        Endergebnis.Add(New kl_Endergebnis_Rennen("0", "", "0", "", 0, 0, Nullzeit, Nullzeit, Nullzeit))
                        integer4 = Endergebnis.Count - 1
                    End If


                    Endergebnis(integer4).FahrerID = Rennergebnis(n1, z1).Fahrer.ID
                    Endergebnis(integer4).FahrerName = Rennergebnis(n1, z1).Fahrer.Name
                    If fahrzeug_an_fahrer = True Then
                        Endergebnis(integer4).FahrzeugID = Rennergebnis(n1, z1).Fahrzeug.ID
                        Endergebnis(integer4).FahrzeugName = Rennergebnis(n1, z1).Fahrzeug.Name
                    Else
                        Endergebnis(integer4).FahrzeugID = "0"
                        Endergebnis(integer4).FahrzeugName = "Fahrzeugwechsel"
                    End If
                    ' With a start at the lights, each heat counts on its own, so the values are
                    ' added up over all heats. Otherwise each later heat already carries the
                    ' timestamps copied from the earlier one, so the last heat's values overwrite
                    ' the entry.
                    If Start_an_Ampel = True Then
                        If Rennergebnis(n1, z1).Timestamp.Count >= 1 Then
                            '-1 weil bei stromunterbrechung evtl. 1zu viel, muss aber sein, sonst zählens nicht richtig
                            Endergebnis(integer4).Runden = Endergebnis(integer4).Runden + Rennergebnis(n1, z1).Timestamp.Count - 1
                        End If
                        ' Measured and manually entered distance are both counted.
                        Endergebnis(integer4).Meter = Endergebnis(integer4).Meter + Rennergebnis(n1, z1).meter + Rennergebnis(n1, z1).metereingabe
                        ' Nullzeit marks "no fastest lap yet"; after that the smaller time is
                        ' kept.
                        If Endergebnis(integer4).schnellsteZeit = Nullzeit Then
                            Endergebnis(integer4).schnellsteZeit = Rennergebnis(n1, z1).schnellste_Zeit
                        Else
                            If Endergebnis(integer4).schnellsteZeit > Rennergebnis(n1, z1).schnellste_Zeit Then
                                Endergebnis(integer4).schnellsteZeit = Rennergebnis(n1, z1).schnellste_Zeit
                            End If
                        End If
                        ' The total time is the sum of the lap times plus the time penalty. Power
                        ' interruptions count toward Zeitstrafen but not toward Gesamtzeit.
                        For z2 = 0 To Rennergebnis(n1, z1).Rundenzeit.Count - 1
                            Endergebnis(integer4).Gesamtzeit = Endergebnis(integer4).Gesamtzeit + Rennergebnis(n1, z1).Rundenzeit(z2)
                        Next
                        Endergebnis(integer4).Gesamtzeit = Endergebnis(integer4).Gesamtzeit + Rennergebnis(n1, z1).Zeitstrafe
                        Endergebnis(integer4).Zeitstrafen = Endergebnis(integer4).Zeitstrafen + Rennergebnis(n1, z1).Zeitstrafe + Rennergebnis(n1, z1).Stromunterbrechung
                    Else
                        If Rennergebnis(n1, z1).Timestamp.Count >= 1 Then
                            ' For example, 11 timestamps give 10 laps, because the first timestamp
                            ' only opens the first lap.
                            Endergebnis(integer4).Runden = Rennergebnis(n1, z1).Timestamp.Count - 1
                        End If
                        Endergebnis(integer4).Meter = Rennergebnis(n1, z1).meter + Rennergebnis(n1, z1).metereingabe
                        Endergebnis(integer4).schnellsteZeit = Rennergebnis(n1, z1).schnellste_Zeit
                        ' Here the total is the span from start to end of the heat plus the
                        ' penalty, not a sum of laps.
                        Endergebnis(integer4).Gesamtzeit = Rennergebnis(n1, z1).endezeit - Rennergebnis(n1, z1).startzeit + Rennergebnis(n1, z1).Zeitstrafe
                        Endergebnis(integer4).Zeitstrafen = Rennergebnis(n1, z1).Zeitstrafe
                    End If

                End If
            Next
        Next
    End Sub
    ''' <summary>
    ''' Builds a vehicle from columns 2 to 8 of the selection row. When column 2 is empty,
    ''' Listeneintrag is left as it was. As a ByRef list element, the new object is written back
    ''' into the list.
    ''' </summary>
    Private Sub Fz_zur_Liste_hinzufügen(ByVal index As Integer, ByRef Listeneintrag As kl_Fahrzeug)
        If lsv_FahrzeugAuswahl.Items(index).SubItems(2).Text <> "" Then
            'Objekte in Listen oder Arrays müssen mit "New" neu angelegt werden, sonst sind alle mit den gleichen Werten belegt, in diesem Fall ist immer der letzte Wert gleich
            Listeneintrag = New kl_Fahrzeug(lsv_FahrzeugAuswahl.Items(index).SubItems(2).Text, lsv_FahrzeugAuswahl.Items(index).SubItems(3).Text, lsv_FahrzeugAuswahl.Items(index).SubItems(4).Text, lsv_FahrzeugAuswahl.Items(index).SubItems(5).Text, lsv_FahrzeugAuswahl.Items(index).SubItems(6).Text, lsv_FahrzeugAuswahl.Items(index).SubItems(7).Text, lsv_FahrzeugAuswahl.Items(index).SubItems(8).Text, 100, "", 0, 0, 0)
        End If

    End Sub
    Private Sub Fahrzeugliste_erstellen()
        ' Index 0 stays empty, so vehicle n is list row n - 1. The driver list below uses the same
        ' layout.
        Fahrzeugliste.Clear()
        Fahrzeugliste.Add(Nothing)
        For n2 = 0 To lsv_FahrzeugAuswahl.Items.Count - 1
            Fahrzeugliste.Add(Nothing)
            Fz_zur_Liste_hinzufügen(n2, Fahrzeugliste(n2 + 1))
        Next
    End Sub
    Private Sub fahrerliste_erstellen()
        Fahrerliste.Clear()
        Fahrerliste.Add(Nothing)
        For n2 = 0 To lsV_FahrerAuswahlliste.Items.Count - 1
            Fahrerliste.Add(Nothing)
            Fahrerliste(n2 + 1) = New kl_Fahrer(lsV_FahrerAuswahlliste.Items(n2).SubItems(0).Text, lsV_FahrerAuswahlliste.Items(n2).SubItems(1).Text, lsV_FahrerAuswahlliste.Items(n2).SubItems(2).Text, 0)
        Next
    End Sub
    ''' <summary>
    ''' Fills in the vehicle for every lane of every heat and shows its name in the vehicle view of
    ''' the schedule.
    ''' </summary>
    Private Sub Fahrzeugwerte_für_Rennen()
        Dim n3, lauf As Integer
        lsv_Renneinteilung_Fahrzeuge.Items.Clear()
        ' Each row first gets placeholder texts "1" to "6", which are overwritten below.
        For lauf = 0 To lsv_Renneinteilung.Items.Count - 1
            lsv_Renneinteilung_Fahrzeuge.Items.Add("1")
            For n3 = 2 To 6
                lsv_Renneinteilung_Fahrzeuge.Items(lauf).SubItems.Add(n3.ToString)
            Next
        Next

        If fahrzeug_an_fahrer = True Then
            For n3 = 0 To 5
                For lauf = 0 To lsv_Renneinteilung.Items.Count - 1
                    ' Assumes that row n4 of the driver list and row n4 of the vehicle list belong
                    ' together, because the vehicle is taken at the same index as the matching
                    ' driver.
                    For n4 = 1 To lsV_FahrerAuswahlliste.Items.Count
                        'Fahrzeug in Renneinteilung nach Fahrer-ID suchen
                        If lsv_Renneinteilung.Items(lauf).SubItems(n3).Text = Fahrerliste(n4).ID Then
                            Rennergebnis(lauf + 1, n3 + 1).Fahrzeug = Fahrzeugliste(n4) 'Fahrzeug, das dem Fahrer gehört in die Rennergebnisse eintragen
                            lsv_Renneinteilung_Fahrzeuge.Items(lauf).SubItems(n3).Text = Rennergebnis(lauf + 1, n3 + 1).Fahrzeug.Name
                        End If
                    Next
                Next
            Next
        Else 'Fahrzeugwechsel
            Dim i As Integer
            ' With vehicle changes, the occupied lanes of each heat get vehicles 1, 2 and so on in
            ' lane order, starting again for every heat. For example, if lanes 1 and 3 are
            ' occupied, lane 1 gets vehicle 1 and lane 3 gets vehicle 2. A lane showing "0" is
            ' empty.
            For lauf = 0 To lsv_Renneinteilung.Items.Count - 1
                i = 1
                For n3 = 0 To 5
                    If lsv_Renneinteilung.Items(lauf).SubItems(n3).Text <> "0" Then
                        Rennergebnis(lauf + 1, n3 + 1).Fahrzeug = Fahrzeugliste(i)
                        lsv_Renneinteilung_Fahrzeuge.Items(lauf).SubItems(n3).Text = Rennergebnis(lauf + 1, n3 + 1).Fahrzeug.Name
                        i = i + 1
                    Else
                        lsv_Renneinteilung_Fahrzeuge.Items(lauf).SubItems(n3).Text = "kein Fahrzeug"
                    End If
                Next
            Next
        End If
    End Sub
    ''' <summary>
    ''' Index 0 selects a time race and shows the hour and minute fields. Index 1 selects a lap race
    ''' and shows the lap field.
    ''' </summary>
    Private Sub cbo_Rennart_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo_Rennart.SelectedIndexChanged
        Dim index1 As Integer
        index1 = cbo_Rennart.SelectedIndex
        If index1 = 0 Then
            Rennart = "Zeit"
            txt_dauer_std.Text = Renndauer_Stunden.ToString
            txt_dauer_min.Text = Trim(Str(Renndauer_Minuten))
            txt_dauer_runden.Text = Renndauer_Runden.ToString
            grp_Dauer_festlegen.Text = "Stunden/Minuten"
            txt_dauer_runden.Visible = False
            txt_dauer_std.Visible = True
            txt_dauer_min.Visible = True
        End If
        If index1 = 1 Then
            Rennart = "Runden"
            txt_dauer_std.Text = Renndauer_Stunden
            txt_dauer_min.Text = Renndauer_Minuten
            txt_dauer_runden.Text = Renndauer_Runden
            grp_Dauer_festlegen.Text = "Runden"
            txt_dauer_runden.Visible = True
            txt_dauer_std.Visible = False
            txt_dauer_min.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Lets only digits, backspace and a decimal separator through. A comma is turned into a point,
    ''' and the hours field accepts neither separator, so hours stay whole.
    ''' </summary>
    Private Sub zahleneingabe_Keypress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_dauer_std.KeyPress, txt_dauer_min.KeyPress, txt_dauer_runden.KeyPress, txt_Timeout.KeyPress, txt_Spurlänge1.KeyPress, txt_Spurlänge2.KeyPress, txt_Spurlänge3.KeyPress, txt_Spurlänge4.KeyPress, txt_Spurlänge5.KeyPress, txt_Spurlänge6.KeyPress, txt_Spurlänge7.KeyPress, txt_Sensornachlauf.KeyPress, txt_Tanken_durchschnitt_Rundenzeit.KeyPress, txt_Tanken_Strafdauer.KeyPress, txt_Frühstart_Strafdauer.KeyPress, txt_Tanken_Füllrate.KeyPress, txt_Chaosstrafzeit.KeyPress, txt_Tanken_Warnung.KeyPress, txt_Sektor1_1.KeyPress, txt_Sektor2_1.KeyPress, txt_Sektor3_1.KeyPress, txt_Sektor4_1.KeyPress, txt_Sektor5_1.KeyPress, txt_Sektor6_1.KeyPress, txt_Sektor1_2.KeyPress, txt_Sektor2_2.KeyPress, txt_Sektor3_2.KeyPress, txt_Sektor4_2.KeyPress, txt_Sektor5_2.KeyPress, txt_Sektor6_2.KeyPress, txt_Sektor1_3.KeyPress, txt_Sektor2_3.KeyPress, txt_Sektor3_3.KeyPress, txt_Sektor4_3.KeyPress, txt_Sektor5_3.KeyPress, txt_Sektor6_3.KeyPress, txt_Tanken_Warnung_CU.KeyPress
        Dim Eingabe As Char = e.KeyChar
        Dim asc1 As Integer
        Dim eingabe_ok As Boolean
        asc1 = Asc(Eingabe)
        eingabe_ok = False
        'Eingabe in Ordnung?
        If (asc1 >= 48 And asc1 <= 57) Or asc1 = 8 Or asc1 = 46 Then eingabe_ok = True 'Ziffer erkannt oder Backspace erkannt
        If eingabe_ok = True Then
            If sender.Equals(txt_dauer_std) = True And Asc(Eingabe) = 46 Then e.Handled = True 'Komma ignorieren
        Else
            eingabe_ok = False
            If asc1 = 44 Then eingabe_ok = True 'Komma erkannt
            If eingabe_ok = True Then
                e.KeyChar = "."
                If sender.Equals(txt_dauer_std) = True Then
                    e.Handled = True
                End If
            Else
                e.Handled = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' Checks whether row zeile + 1 repeats a value that an earlier row has in the same active
    ''' lane. If it does, the row is rotated by one place among the active lanes. This is tried six
    ''' times.
    ''' </summary>
    Private Sub teste_doppel(ByVal zeile As Integer, ByRef w_array(,) As Integer)
        Dim doppelneu As Boolean
        Dim w_array2(6) As Integer
        Dim index1, index2, index3 As Integer
        doppelneu = False
        For index2 = 1 To 6 'Array von Fzummern pro Fahrer in Liste der Fzummern pro Fahrer schreiben, um zu prüfen ob FZ-Nummer schon vorhanden
            index1 = 1
            doppelneu = False 'Voreinstellung für neue Zeile:
            For index = 1 To 6
                If Strecke(index).Aktiv = True Then
                    w_array2(index1) = w_array(zeile + 1, index)
                    index1 = index1 + 1
                End If
            Next index
            index1 = index1 - 1 'anzahl in Zeile gefüllter Spalten

            For index3 = 1 To zeile
                For index = 1 To 6
                    If Strecke(index).Aktiv = True Then
                        If w_array(index3, index) = w_array(zeile + 1, index) Then doppelneu = True
                    End If
                Next
            Next
            If doppelneu = True Then 'neu fortsetzen, da FZ in Liste vorkommt
                ' The rotation moves the last active value to the front. For example, active
                ' values a, b, c become c, a, b.
                w_array2(0) = w_array2(index1)
                index1 = 1
                For index = 1 To 6
                    If Strecke(index).Aktiv = True Then
                        w_array(zeile + 1, index) = w_array2(index1 - 1)
                        index1 = index1 + 1
                    End If
                Next index
            End If
        Next index2

    End Sub
    ''' <summary>
    ''' For each z1 below Spuranzahl, swaps rows 2*z1 + 1 and 2*z1 + 2 in columns 1 to z1. For
    ''' example, with 3 lanes this swaps rows 3 and 4 in column 1, then rows 5 and 6 in columns 1
    ''' and 2.
    ''' </summary>
    Private Sub verteilen3_optimieren(ByRef w_array(,) As Integer)
        Dim kennung, tempzahl, z1 As Integer, tempString As String

        For z1 = 1 To Spuranzahl - 1
            For kennung = 1 To z1
                tempString = w_array(z1 * 2 + 1, kennung)
                w_array(z1 * 2 + 1, kennung) = w_array(z1 * 2 + 2, kennung)
                w_array(z1 * 2 + 2, kennung) = tempString
            Next
        Next
    End Sub
    ''' <summary>
    ''' Swaps each position with a randomly chosen other position. Lists with 0 or 1 entries are
    ''' left alone, which also keeps the search for j different from i from looping forever.
    ''' </summary>
    Private Sub fahrerliste_mischen(ByRef f_liste() As Integer, ByVal anz_F As Integer)
        Dim w_Array(,) As Integer, i, j, Temp_zahl As Integer
        Dim row As Integer, subitem As Integer, id_string As String
        Dim rdm As New Random
        If anz_F > 1 Then
            For i = 0 To anz_F - 1
                j = (anz_F - 1) * Rnd()
                j = rdm.Next(0, anz_F)
                Do While j = i
                    j = rdm.Next(0, anz_F)
                Loop
                Temp_zahl = f_liste(i)
                f_liste(i) = f_liste(j)
                f_liste(j) = Temp_zahl
            Next
        End If
    End Sub
    ''' <summary>
    ''' The local Fahrerliste of IDs hides the form's driver list within this routine.
    ''' </summary>
    Private Sub Renneinteilung_Schema_5() 'Fahrer durchtauschen bis alle auf allen Spuren gefahren sind
        Dim Fahrerliste(intMaxFahrerAnzahl + 10) As Integer
        Dim FL_Kopie(intMaxFahrerAnzahl + 10) As Integer
        Dim temp2, anz_F As Integer
        Dim Spurliste(5) As Integer, temp_zahl As Long
        Dim row, subitem As Integer, id_string As String, Liste_Info As String, fahrer_select As Boolean
        Dim mögliche_Fahrerzahl As Integer
        Dim zahl1 As Long
        Dim zahl_check As Integer
        mögliche_Fahrerzahl = 0
        anz_F = lsV_FahrerAuswahlliste.Items.Count
        ' A nonzero first qualifying entry means the qualifying order is used unshuffled.
        ' Otherwise a fresh list is built and shuffled.
        If qualifyingliste(0) <> 0 Then
            Fahrerliste = qualifyingliste
        Else
            fahrerliste_erstellen(Fahrerliste)
        End If
        mögliche_Fahrerzahl = lsV_FahrerAuswahlliste.Items.Count
        If Spuranzahl > mögliche_Fahrerzahl Then mögliche_Fahrerzahl = Spuranzahl
        ' There is at least one row per lane, so every lane column can be filled.
        If anz_F < Spuranzahl Then anz_F = Spuranzahl

        If qualifyingliste(0) = 0 Then
            fahrerliste_mischen(Fahrerliste, anz_F)
        End If


        For i = 0 To anz_F - 1 'Fahrerliste kopieren
            FL_Kopie(i) = Fahrerliste(i)
        Next
        leere_lsv_Rennliste_vorbereiten(mögliche_Fahrerzahl - 1)
        'Strecke(1) im Rennen erkennen, danach alle anderen durchgehend, wenn nicht aktiv auslassen; var Spurliste() für Strecke(n+1)
        Dim navi_2, navi_3 As Integer
        navi_2 = 0
        ' Spurliste maps the n-th active lane to its 0-based column. For example, with lanes 1, 3
        ' and 4 active, it holds 0, 2, 3.
        For navi_3 = 0 To 5
            If Strecke(navi_3 + 1).Aktiv = True Then
                Spurliste(navi_2) = navi_3
                navi_2 = navi_2 + 1
            End If
        Next navi_3
        Liste_Info = ","
        zahl_check = 1
        'für die erste Spur (Strecke(1)
        For row = 0 To anz_F - 1
            lsv_Renneinteilung.Items(row).SubItems(Spurliste(0)).Text = Fahrerliste(row)
        Next

        ' Each further lane gets the base list rotated by a random offset not used before. A row
        ' with offset o holds the driver at position (row - o) mod anz_F. Because the offsets
        ' differ, no driver appears twice in one heat, and each lane column still holds every
        ' driver once.
        For ispur = 1 To Spuranzahl - 1
            'zufallszahl von 1 bis item.count
            zahl1 = zufallszahl(2, anz_F - 1) 'item indexe beginnen bei 0
            ' Liste_Info keeps the offsets used so far in the form ",2,3,". The search for the
            ' enclosed number prevents reusing one.
            Do While InStr(Liste_Info, "," & zahl1 & ",", CompareMethod.Text) <> 0
                zahl1 = zufallszahl(1, anz_F - 1)
            Loop
            Liste_Info = Liste_Info & zahl1 & ","
            'alle Fahrer um Zufallszahl an die richtige Stelle in Fahrerliste schreiben
            For row = 0 To anz_F - 1
                ' For example, with 4 drivers and offset 2, row 0 moves to row 2 and row 3 wraps
                ' around to row 1.
                If row + zahl1 <= anz_F - 1 Then
                    Fahrerliste(row + zahl1) = FL_Kopie(row)
                Else
                    Fahrerliste(row + zahl1 - anz_F) = FL_Kopie(row)
                End If
            Next
            'Fahrerliste in aktuelle Spur eintragen
            For row = 0 To anz_F - 1
                lsv_Renneinteilung.Items(row).SubItems(Spurliste(zahl_check)).Text = Fahrerliste(row)
            Next
            zahl_check = zahl_check + 1

        Next
    End Sub
    ''' <summary>
    ''' Returns a whole number from Min to Max inclusive. Random.Next excludes its upper bound, so
    ''' Max is raised by one first.
    ''' </summary>
    Private Function zufallszahl(ByVal Min As Long, ByVal Max As Long) As Long
        Dim tempzahl2 As Integer
        Dim rdm As New Random
        'Generate random value between count1 and count2.
        Max = Max + 1
        tempzahl2 = (Max - 1) * Rnd()
        tempzahl2 = rdm.Next(Min, Max)
        If tempzahl2 = Max Then tempzahl2 = tempzahl2 - 1
        Return (tempzahl2)

    End Function
End Class
