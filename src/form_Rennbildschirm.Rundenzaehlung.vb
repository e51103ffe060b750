' Option Compare Text makes the Rennart checks against "Runden" and "Zeit" case-insensitive. On
' each Hauptrenntimer tick, auswertung_sensordurchfahrt turns pending lane sensor flags into
' recorded laps, best laps, records, fuel deductions and position swaps, and the tick then tests
' the end conditions for lap races and time races. The per-lane arrays (zähler, zähler2,
' fahrer_rennende, PosAnzeige, h_laufendezeit, Strafe_Rundenabzug) run from 1 to Anzahl_Spuren,
' while slot 0 of fahrer_rennende and h_laufendezeit holds race-wide state. Once rennende is set,
' rennen_ist_beendet stops the race and starts tmr_Nachlaufzeit. rennende_auswertung_vorbereiten
' folds the counts into Rennen, shows form_Rennende, saves best times and returns control to
' Form1.
Option Compare Text
Imports System.Threading
Imports System.Timers
Imports System.Speech.Synthesis
Imports System.IO.Ports
Imports System.Threading.Thread

Partial Public Class form_Rennbildschirm
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Sensor crossings are evaluated before the end checks, so laps from this tick count toward
    ''' finishing. The checks are not exclusive. Each one that fires stops watch, sets rennende and
    ''' disables this timer.
    ''' </summary>
    Private Sub Hauptrenntimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Hauptrenntimer.Tick

        Call auswertung_sensordurchfahrt()

        ' Each call to Disqualifikation adds one to this counter, so the race ends when every lane
        ' is disqualified.
        If fahrer_disqual_zähler = aktuelles_Rennen.Anzahl_Spuren Then 'wenn alle Fhzge disqualifiziert sind, Rennende
            watch.Stop()
            rennende = True
            Hauptrenntimer.Enabled = False
        End If

        ' In a lap race with Ende_Runden = 0, the race ends as soon as the first lane completes
        ' its laps.
        If aktuelles_Rennen.Rennart = "Runden" And fahrer_rennende_zähler > 0 And aktuelles_Rennen.Ende_Runden = 0 Then
            watch.Stop()
            rennende = True
            Hauptrenntimer.Enabled = False
        End If

        ' Otherwise the lap race ends when finished plus disqualified lanes cover all lanes. For
        ' example, with 4 lanes, 3 finished and 1 disqualified give 4 >= 4.
        If aktuelles_Rennen.Rennart = "Runden" And (fahrer_rennende_zähler + fahrer_disqual_zähler) >= aktuelles_Rennen.Anzahl_Spuren Then
            watch.Stop()
            rennende = True
            Hauptrenntimer.Enabled = False
        End If

        ' A time race with Ende_Zeit = 0 ends hard when rwatch is reached. Every slot 1..6 of
        ' h_laufendezeit gets the same elapsed time, so all lanes share one run time.
        If aktuelles_Rennen.Rennart = "Zeit" And aktuelles_Rennen.Ende_Zeit = 0 And watch.Elapsed >= rwatch Then
            watch.Stop()
            ' This replaces the last three characters of the clock text with "000". For example, a
            ' text ending in "347" ends in "000". A text of three characters or fewer is left as
            ' it is.
            If lbl_uhr.Text.Length > 3 Then lbl_uhr.Text = lbl_uhr.Text.Substring(0, lbl_uhr.Text.Length - 3) & "000"

            rennende = True
            Hauptrenntimer.Enabled = False

            For x As Integer = 1 To 6 Step 1
                h_laufendezeit(x) = watch.Elapsed
            Next
        End If

        ' This flag is set in every time race once time is up. Because it is set after this tick's
        ' sensor evaluation, lanes start finishing on their next crossing in a later tick.
        If aktuelles_Rennen.Rennart = "Zeit" And watch.Elapsed >= rwatch Then fahrer_rennende(0) = True

        ' With Ende_Zeit = 1, the race waits until every lane has either finished its last
        ' crossing or been disqualified.
        If aktuelles_Rennen.Rennart = "Zeit" And aktuelles_Rennen.Ende_Zeit = 1 And (fahrer_rennende_zähler + fahrer_disqual_zähler) = aktuelles_Rennen.Anzahl_Spuren Then
            watch.Stop()
            rennende = True
            Hauptrenntimer.Enabled = False
        End If

        ' The clock is redrawn after watch may have been stopped, so the displayed time freezes at
        ' the end value.
        Call Uhrzeit_ausgeben()


        If rennende = True Then
            Call rennen_ist_beendet()
        End If ' rennende
    End Sub

    ''' <summary>
    ''' Pending speech is cancelled first so that the end announcement is not queued behind lap
    ''' call-outs. The method then switches the lights, calls bahnstrom with 0, and hands over to
    ''' tmr_Nachlaufzeit.
    ''' </summary>
    Private Sub rennen_ist_beendet()

        syn.SpeakAsyncCancelAll()
        If sprache = True Then syn.SpeakAsync(speach_Rennende)
        If sound Or soundsprache Then sound_abspielen(sounddatei(4))
        Ampel_schalten("A6", "aus")
        Ampel_schalten("A0", "ein")
        Ampel_schalten("E", "ein")
        bahnstrom(0, "aus")


        ' This repeats the clock truncation from the tick for the hard time-limit case.
        If aktuelles_Rennen.Rennart = "Zeit" And aktuelles_Rennen.Ende_Zeit = 0 Then
            If lbl_uhr.Text.Length > 3 Then lbl_uhr.Text = lbl_uhr.Text.Substring(0, lbl_uhr.Text.Length - 3) & "000"
        End If

        Hauptrenntimer.Enabled = False
        tmr_Nachlaufzeit.Start()
    End Sub

    ''' <summary>
    ''' The method must run once per race, because it adds zähler2 into zähler. A second call would
    ''' add those laps again.
    ''' </summary>
    Private Sub rennende_auswertung_vorbereiten()
        ' hier wird festgelegt, dass der Sieger das gesamte benötigte Rennen durchgefahren ist
        ' bei beendeten Rennen werden, wenn das Rennen nach Zeit ablief, die Uhrzeit und Runden hier noch bearbeitet

        Dim z As Integer

        For z = 1 To aktuelles_Rennen.Anzahl_Spuren Step 1
            ' zähler holds the laps carried in and zähler2 holds the laps counted during this run.
            ' After this line, zähler(z) is their sum.
            zähler(z) = zähler(z) + zähler2(z)
            If z > 0 Then
                ' A lane that never recorded a finish keeps Nullzeit, so it takes slot 0, which is
                ' the first finisher's time set in auswertung_sensordurchfahrt.
                If h_laufendezeit(z) = Nullzeit Then h_laufendezeit(z) = h_laufendezeit(0)
                Rennen(z).laufendezeit = h_laufendezeit(z)
            End If
            ' endezeit is the lane's last crossing timestamp. Lanes with no crossings keep their
            ' previous value.
            If Rennen(z).Timestamp.Count > 0 Then Rennen(z).endezeit = Rennen(z).Timestamp.Item(Rennen(z).Timestamp.Count - 1)
            ' Measured metres are the laps times the lane length, as the lap details compute them.
            Rennen(z).meter = Math.Max(0, Rennen(z).Timestamp.Count - 1) * Rennen(z).Spur.Länge
        Next z

        ' In hard time-limit races, the clock labels are restored from the stored uhrlabel texts
        ' before the result dialog opens.
        If aktuelles_Rennen.Rennart = "Zeit" And aktuelles_Rennen.Ende_Zeit = 0 Then
            lbl_uhr.Text = uhrlabel(2)
            lbl_uhr2.Text = uhrlabel(1)
        End If

        If sound Or soundsprache Then syn.SpeakAsyncCancelAll()
        ' The dialog is modal, so best times are saved and Form1 is re-enabled only after it
        ' closes.
        form_Rennende.ShowDialog()

        ' Wechseln der Bestzeiten (falls nötig)
        For z = 1 To aktuelles_Rennen.Anzahl_Spuren Step 1
            Fz_Bestzeiten_speichern(z)
        Next

        ' Form1 is re-enabled before Rennen_ist_zu_Ende is called on it.
        Form1.Enabled = True
        Form1.Rennen_ist_zu_Ende()
    End Sub

    ''' <summary>
    ''' The parameter zähler hides the form-level zähler array inside this method. The method paints
    ''' lane zähler's two panels in its Spur.Farbe. Values outside 1..6 do nothing.
    ''' </summary>
    Private Sub spuranzeige_einfärben(ByVal zähler As Integer)
        Select Case zähler
            Case 1
                pan_spurbilder1.BackColor = Rennen(zähler).Spur.Farbe
                pan_spuranzeige1.BackColor = Rennen(zähler).Spur.Farbe
            Case 2
                pan_spurbilder2.BackColor = Rennen(zähler).Spur.Farbe
                pan_spuranzeige2.BackColor = Rennen(zähler).Spur.Farbe
            Case 3
                pan_spurbilder3.BackColor = Rennen(zähler).Spur.Farbe
                pan_spuranzeige3.BackColor = Rennen(zähler).Spur.Farbe
            Case 4
                pan_spurbilder4.BackColor = Rennen(zähler).Spur.Farbe
                pan_spuranzeige4.BackColor = Rennen(zähler).Spur.Farbe
            Case 5
                pan_spurbilder5.BackColor = Rennen(zähler).Spur.Farbe
                pan_spuranzeige5.BackColor = Rennen(zähler).Spur.Farbe
            Case 6
                pan_spurbilder6.BackColor = Rennen(zähler).Spur.Farbe
                pan_spuranzeige6.BackColor = Rennen(zähler).Spur.Farbe
        End Select
    End Sub

    ''' <summary>
    ''' Setting fahrer_rennende(index) removes the lane from lap acceptance, since later crossings
    ''' need fahrer_rennende False. The counter is compared with Anzahl_Spuren in the tick.
    ''' </summary>
    Private Sub Disqualifikation(ByVal index As Integer, ByVal dis_soundausgabe As Boolean)

        Rennen(index).Disqualifikation = True
        fahrer_disqual_zähler += 1
        fahrer_rennende(index) = True

        If dis_soundausgabe = True Then
            If sprache = True Or soundsprache = True Then syn.SpeakAsync(Rennen(index).Fahrer.Name & speach_Disqualifiziert)
            If sound = True Then sound_abspielen(sounddatei(12))
        End If

        ' The "Dis" text stays in place because auswertung_sensordurchfahrt skips the counter
        ' label for disqualified lanes.
        Select Case index
            Case 1
                lbl_zähler1.Text = "Dis"
            Case 2
                lbl_zähler2.Text = "Dis"
            Case 3
                lbl_zähler3.Text = "Dis"
            Case 4
                lbl_zähler4.Text = "Dis"
            Case 5
                lbl_zähler5.Text = "Dis"
            Case 6
                lbl_zähler6.Text = "Dis"
        End Select
    End Sub

    ''' <summary>
    ''' The method records the penalty and cuts power on the lane's Spur.ID. It starts that lane's
    ''' Bahnstromtimer only when frühstart_intern(index) is False. It marks the lane panel yellow
    ''' and accumulates the penalty length.
    ''' </summary>
    Private Sub Stromunterbrechung(ByVal index As Integer, ByVal strafdauer As Integer)

        Strafzeiten_übertragen(index, strafdauer)
        bahnstrom(Rennen(index).Spur.ID, "aus")
        If frühstart_intern(index) = False Then Bahnstromtimer(index).Enabled = True
        Select Case index
            Case 1
                pan_Spur1.BackColor = System.Drawing.Color.Yellow
            Case 2
                pan_Spur2.BackColor = System.Drawing.Color.Yellow
            Case 3
                pan_Spur3.BackColor = System.Drawing.Color.Yellow
            Case 4
                pan_Spur4.BackColor = System.Drawing.Color.Yellow
            Case 5
                pan_Spur5.BackColor = System.Drawing.Color.Yellow
            Case 6
                pan_Spur6.BackColor = System.Drawing.Color.Yellow
        End Select
        ' The TimeSpan arguments are days, hours, minutes, seconds and milliseconds, so strafdauer
        ' is whole seconds. For example, two 5-second cuts total 00:00:10.
        Dim add_timespan = New TimeSpan(0, 0, 0, strafdauer, 0)
        Rennen(index).Stromunterbrechung = Rennen(index).Stromunterbrechung + add_timespan
    End Sub

    ''' <summary>
    ''' A time penalty is only accumulated on the lane. It does not cut power or change any display
    ''' here.
    ''' </summary>
    Private Sub Zeitstrafe(ByVal index As Integer, ByVal strafdauer As Integer)
        Dim add_timespan = New TimeSpan(0, 0, 0, strafdauer, 0)
        Rennen(index).Zeitstrafe = Rennen(index).Zeitstrafe + add_timespan
    End Sub

    ''' <summary>
    ''' For each lane, a set Sensor flag becomes a lap only while chaoswatch is within
    ''' Sensornachlauf. The lap must also be either the lane's first crossing, or a crossing at
    ''' least Timeout after the previous one on a lane that has not finished. The flags are cleared
    ''' at the end of each lane's pass whatever the outcome.
    ''' </summary>
    Private Sub auswertung_sensordurchfahrt()

        ' rundenzeitänderung is reset per lane after use. rekord and fahrzeugrekord are reset
        ' right after they are announced.
        Dim rundenzeitänderung As Boolean = False ' hiermit werden neue Bestzeiten gesetzt
        Dim fahrzeugrekord As Boolean = False
        Dim rekord As Boolean = False
        ' Nullzeit is stored as each lap's Korrekturzeit, so every new lap starts with no
        ' correction.
        Dim zeit_nullabzeit As TimeSpan = Nullzeit
        Dim z As Integer

        For z = 1 To aktuelles_Rennen.Anzahl_Spuren Step 1

            If Rennen(z).Sensor = True Then
                If chaoswatch.Elapsed <= aktuelles_Rennen.Sensornachlauf Then

                    Rundendauer(z) = Rundendauer_berechnen(z)

                    ' VB's And binds tighter than Or, so a lane's first crossing is accepted even
                    ' without the Timeout and fahrer_rennende checks.
                    If Rennen(z).Timestamp.Count = 0 Or Rennen(z).Timestamp.Count > 0 And Rundendauer(z) >= aktuelles_Rennen.Timeout And fahrer_rennende(z) = False Then

                        ' The lap sound is skipped when a lap deduction was already pending for
                        ' this lane in this pass.
                        If Strafe_Rundenabzug(z) = False Then
                            sound_abspielen(sounddatei(3))
                        End If

                        ' Fuel is only deducted when Tank_DurchschnittZeit > 0, after the start
                        ' crossing, and when Messhardware <> 2. This runs before the lap is
                        ' stored. An empty tank can therefore disqualify the lane or set
                        ' Strafe_Rundenabzug, and then the same crossing is not recorded below.
                        If aktuelles_Rennen.Tank_DurchschnittZeit > 0 Then
                            If Rennen(z).Timestamp.Count > 0 Then
                                If Messhardware <> 2 Then Tank_Verbrauch_abziehen(z, Rundendauer(z))
                            End If
                        End If

                        If Rennen(z).Disqualifikation = False Then

                            If Strafe_Rundenabzug(z) = False Then

                                ' Timestamp, Rundenzeit and Korrekturzeit grow together, so one
                                ' index addresses the same lap in all three lists.
                                Rennen(z).Timestamp.Add(timestamp(z))
                                Rennen(z).Rundenzeit.Add(Rundendauer(z))
                                Rennen(z).Korrekturzeit.Add(zeit_nullabzeit)

                                If Rennen(z).Timestamp.Count = 1 Then spuranzeige_einfärben(z)

                                ' bereits_getankt is cleared only when a lap is actually recorded,
                                ' which allows fuel deduction on the next crossing.
                                zähler2(z) += 1
                                bereits_getankt(z) = False

                                Call position_prüfen(z)

                                ' When Messhardware = 2 and the serial port is open, only the lane
                                ' shown in position 1 sends its total lap count through
                                ' CU_rundenausgabe.
                                If Messhardware = 2 Then
                                    If Form1.SerialPort_cu.IsOpen = True Then
                                        If PosAnzeige(z) = 1 Then
                                            Dim N As String = ""
                                            CU_rundenausgabe(zähler(z) + zähler2(z), N)
                                        End If
                                    End If
                                End If

                                ' Ermittlung der schnellsten Runde

                                If zähler2(z) = 1 Then
                                    ' The first counted crossing seeds the fastest lap, so the
                                    ' strict < comparison below always has a value. Equal later
                                    ' times keep the earlier index.
                                    Rennen(z).schnellste_Index = Rennen(z).Timestamp.Count - 1
                                    Rennen(z).schnellste_Zeit = Rundendauer(z)
                                    rundenzeitänderung = True
                                End If

                                If zähler2(z) > 0 Then
                                    If Rundendauer(z) < Rennen(z).schnellste_Zeit Then
                                        Rennen(z).schnellste_Index = Rennen(z).Timestamp.Count - 1
                                        Rennen(z).schnellste_Zeit = Rundendauer(z)
                                        rundenzeitänderung = True
                                    End If

                                    ' Fahrzeug- und Streckenrekorde
                                    If Rundendauer(z) < Fz_Bestzeiten(z).Bestzeit(Fz_Bestzeiten(z).Bestzeit.Count - 1).Zeit Then
                                        ' The last entry in Fz_Bestzeiten(z).Bestzeit is the
                                        ' current benchmark. A faster lap appends a new entry,
                                        ' which becomes the benchmark for later laps.
                                        fahrzeugrekord = True
                                        Fz_Bestzeiten(z).Bestzeit.Add(New kl_Bestzeiten(Rundendauer(z), Rennen(z).Fahrer.Name, Rennen(z).Fahrzeug.Name, Rennen(z).Spur.ID, heute))
                                    End If

                                    ' From here on, the error handler stays active for the rest of
                                    ' this procedure, including the remaining lanes.
                                    On Error Resume Next

                                    ' A track record clears fahrzeugrekord, so only the track
                                    ' record is announced for this lap.
                                    If Rundendauer(z) < Rennen(z).Spur.Bestzeit(0).Zeit Then
                                        rekord = True
                                        fahrzeugrekord = False
                                        neuer_Streckenrekord(z, Rundendauer(z))
                                        Rennen(z).Spur.Bestzeit(0).Zeit = Rundendauer(z)
                                    End If
                                End If

                                ' Mit jeder Runde wird bei der Sektorauswertung ein neues element hinzugefügt, in das in der Event schleife der Sektor_status abfrage (siehe unten) die Sektorzeiten geschrieben wird
                                ' Die Sektorzeiten sind in module_messgeräteanbindung zu finden
                                If aktuelles_Rennen.Anzahl_Sektoren >= 1 Then Rennen(z).Sektorzeit1.Add(Nullzeit)
                                ' With two sectors, both lists get one placeholder per lap, which
                                ' keeps them index-aligned with Timestamp.
                                If aktuelles_Rennen.Anzahl_Sektoren = 2 Then Rennen(z).Sektorzeit2.Add(Nullzeit)
                            End If

                        End If

                        ' The remaining-lap label only ever decreases. It is Dauer - zähler2 of
                        ' the lane that just crossed. For 1..10 laps left, the sound index is 43 -
                        ' remaining, so 10 left gives 33 and 1 left gives 42. An empty file name
                        ' falls back to sounddatei(3).
                        If aktuelles_Rennen.Rennart = "Runden" Then
                            Dim rwtemp% = Val(lbl_uhr2.Text)
                            Dim sounddauer% = aktuelles_Rennen.Dauer - zähler2(z)
                            If rwtemp > sounddauer Then
                                lbl_uhr2.Text = sounddauer.ToString
                                If sounddauer > 0 And sounddauer < 11 Then
                                    If sprache Then
                                        syn.SpeakAsyncCancelAll()
                                        syn.SpeakAsync(sounddauer)
                                    End If
                                    If sound Or soundsprache Then
                                        If sounddatei(43 - sounddauer) = "" Then sound_abspielen(sounddatei(3)) Else sound_abspielen(sounddatei(43 - sounddauer))
                                    End If
                                End If
                            End If
                        End If

                        ' The counter label is not overwritten for disqualified lanes, so "Dis"
                        ' stays. The best-lap label copies the last-lap text only when this
                        ' crossing set a new fastest lap.
                        Select Case z
                            Case 1
                                If Rennen(z).Disqualifikation = False Then lbl_zähler1.Text = (zähler(z) + zähler2(z)).ToString
                                lbl_letzteRunde1.Text = zeitausgabe_aufbereiten(Rundendauer(z))
                                If rundenzeitänderung = True Then lbl_besteRunde1.Text = lbl_letzteRunde1.Text
                            Case 2
                                If Rennen(z).Disqualifikation = False Then lbl_zähler2.Text = (zähler(z) + zähler2(z)).ToString
                                lbl_letzteRunde2.Text = zeitausgabe_aufbereiten(Rundendauer(z))
                                If rundenzeitänderung = True Then lbl_besteRunde2.Text = lbl_letzteRunde2.Text
                            Case 3
                                If Rennen(z).Disqualifikation = False Then lbl_zähler3.Text = (zähler(z) + zähler2(z)).ToString
                                lbl_letzteRunde3.Text = zeitausgabe_aufbereiten(Rundendauer(z))
                                If rundenzeitänderung = True Then lbl_besteRunde3.Text = lbl_letzteRunde3.Text
                            Case 4
                                If Rennen(z).Disqualifikation = False Then lbl_zähler4.Text = (zähler(z) + zähler2(z)).ToString
                                lbl_letzteRunde4.Text = zeitausgabe_aufbereiten(Rundendauer(z))
                                If rundenzeitänderung = True Then lbl_besteRunde4.Text = lbl_letzteRunde4.Text
                            Case 5
                                If Rennen(z).Disqualifikation = False Then lbl_zähler5.Text = (zähler(z) + zähler2(z)).ToString
                                lbl_letzteRunde5.Text = zeitausgabe_aufbereiten(Rundendauer(z))
                                If rundenzeitänderung = True Then lbl_besteRunde5.Text = lbl_letzteRunde5.Text
                            Case 6
                                If Rennen(z).Disqualifikation = False Then lbl_zähler6.Text = (zähler(z) + zähler2(z)).ToString
                                lbl_letzteRunde6.Text = zeitausgabe_aufbereiten(Rundendauer(z))
                                If rundenzeitänderung = True Then lbl_besteRunde6.Text = lbl_letzteRunde6.Text
                        End Select

                        ' The fastest-lap announcement waits until more than 5 laps are counted.
                        ' It is suppressed when a vehicle or track record is announced instead.
                        If rundenzeitänderung = True And zähler2(z) > 5 And rekord = False And fahrzeugrekord = False Then
                            If sprache = True Or soundsprache = True Then syn.SpeakAsync(Rennen(z).Fahrer.Name & speach_schnellste_Runde)
                            If sound = True Then sound_abspielen(sounddatei(14))
                        End If

                        If fahrzeugrekord = True Then
                            If sprache = True Or soundsprache = True Then syn.SpeakAsync(Rennen(z).Fahrer.Name & speach_Fahrzeugrekord)
                            If sound = True Then sound_abspielen(sounddatei(31))
                            fahrzeugrekord = False
                        End If

                        If rekord = True Then
                            If sprache = True Or soundsprache = True Then syn.SpeakAsync(Rennen(z).Fahrer.Name & speach_Streckenrekord)
                            If sound = True Then sound_abspielen(sounddatei(30))
                            rekord = False
                        End If

                        ' Once slot 0 is set, each running, non-disqualified lane finishes on its
                        ' next accepted crossing. Its power is cut, and its last timestamp becomes
                        ' its run time. The first lane to finish also fills slot 0.
                        If fahrer_rennende(0) = True And fahrer_rennende(z) = False And Rennen(z).Disqualifikation = False Then
                            fahrer_rennende_zähler += 1
                            fahrer_rennende(z) = True
                            bahnstrom(Rennen(z).Spur.ID, "aus")
                            h_laufendezeit(z) = Rennen(z).Timestamp.Item(Rennen(z).Timestamp.Count - 1)
                            If h_laufendezeit(0) = Nullzeit Then h_laufendezeit(0) = h_laufendezeit(z)
                        End If

                        If aktuelles_Rennen.Rennart = "Runden" Then

                            If fahrer_rennende(z) = False Then

                                ' A lane finishes when zähler2 equals Dauer exactly. With
                                ' Ende_Runden = 1, slot 0 is then set, so the others finish on
                                ' their next crossing. For example, with Dauer 20, a rival on 18
                                ' laps finishes at 19.
                                If aktuelles_Rennen.Dauer = zähler2(z) Then
                                    fahrer_rennende_zähler += 1
                                    fahrer_rennende(z) = True
                                    bahnstrom(Rennen(z).Spur.ID, "aus")
                                    h_laufendezeit(z) = Rennen(z).Timestamp.Item(Rennen(z).Timestamp.Count - 1)
                                    If h_laufendezeit(0) = Nullzeit Then h_laufendezeit(0) = h_laufendezeit(z)
                                    If aktuelles_Rennen.Ende_Runden = 1 Then fahrer_rennende(0) = True
                                End If
                            End If
                        End If
                    End If

                End If
                Rennen(z).Sensor = False
                rundenzeitänderung = False
            End If

            ' Clearing Strafe_Rundenabzug here for every lane means a lap deduction only
            ' suppresses the crossing in the same pass in which it was set.
            Rennen(z).Sensor = False 'Beide Lösungsteile bewirken, dass bei Stärkeren Störungen die Sensoren (eigentlich) wieder entprellt werden
            Strafe_Rundenabzug(z) = False
        Next
    End Sub

    ''' <summary>
    ''' The loop compares only zähler2 and swaps when lane s has more laps but a higher position
    ''' number. PosAnzeige(s) is updated during the loop, so s can climb several places in one call.
    ''' For example, s at position 3 passes p at 2 and takes 2.
    ''' </summary>
    Private Sub position_prüfen(ByVal s As Integer)
        For p As Integer = 1 To aktuelles_Rennen.Anzahl_Spuren Step 1
            If p <> s Then
                If zähler2(s) > zähler2(p) And PosAnzeige(s) > PosAnzeige(p) Then
                    Call position_tauschen(p, s)
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' The method swaps the two position numbers and redraws both labels. With Messhardware = 2, it
    ''' sends command "6" for each lane with Spur.ID - 1 and the new position, each pair twice. The
    ''' 20 ms sleeps run on the form's thread and block it for about 60 ms.
    ''' </summary>
    Private Sub position_tauschen(ByVal neu_nr As Integer, ByVal alt_nr As Integer)
        Dim h As Integer
        h = PosAnzeige(neu_nr)

        PosAnzeige(neu_nr) = PosAnzeige(alt_nr)
        PosAnzeige(alt_nr) = h

        Select Case alt_nr
            Case 1
                lbl_pos1.Text = PosAnzeige(alt_nr)
            Case 2
                lbl_pos2.Text = PosAnzeige(alt_nr)
            Case 3
                lbl_pos3.Text = PosAnzeige(alt_nr)
            Case 4
                lbl_pos4.Text = PosAnzeige(alt_nr)
            Case 5
                lbl_pos5.Text = PosAnzeige(alt_nr)
            Case 6
                lbl_pos6.Text = PosAnzeige(alt_nr)
        End Select

        Select Case neu_nr
            Case 1
                lbl_pos1.Text = PosAnzeige(neu_nr)
            Case 2
                lbl_pos2.Text = PosAnzeige(neu_nr)
            Case 3
                lbl_pos3.Text = PosAnzeige(neu_nr)
            Case 4
                lbl_pos4.Text = PosAnzeige(neu_nr)
            Case 5
                lbl_pos5.Text = PosAnzeige(neu_nr)
            Case 6
                lbl_pos6.Text = PosAnzeige(neu_nr)
        End Select

        If Messhardware = 2 Then
            If Form1.SerialPort_cu.IsOpen = True Then
                Dim CU_Befehl As String = ""

                CU_Befehl_berechnen("6", (Rennen(alt_nr).Spur.ID - 1), PosAnzeige(alt_nr), "1", CU_Befehl)
                Form1.SerialPort_cu.WriteLine(CU_Befehl)
                Thread.Sleep(20)
                CU_Befehl_berechnen("6", (Rennen(neu_nr).Spur.ID - 1), PosAnzeige(neu_nr), "1", CU_Befehl)
                Form1.SerialPort_cu.WriteLine(CU_Befehl)
                Thread.Sleep(20)
                CU_Befehl_berechnen("6", (Rennen(alt_nr).Spur.ID - 1), PosAnzeige(alt_nr), "1", CU_Befehl)
                Form1.SerialPort_cu.WriteLine(CU_Befehl)
                Thread.Sleep(20)
                CU_Befehl_berechnen("6", (Rennen(neu_nr).Spur.ID - 1), PosAnzeige(neu_nr), "1", CU_Befehl)
                Form1.SerialPort_cu.WriteLine(CU_Befehl)

            End If
        End If
    End Sub

    ''' <summary>
    ''' The method inserts the new track record at index 0 and shifts the older entries down by
    ''' copying fields. For example, [A,B] becomes [A,B,X] after the append, then [A,A,B] after the
    ''' loop, and [new,A,B] at the end. With an empty list, the appended placeholder simply becomes
    ''' the record.
    ''' </summary>
    Private Sub neuer_Streckenrekord(ByVal spur As Integer, ByVal Rundendauer As TimeSpan)

        Dim w As Integer = Rennen(spur).Spur.Bestzeit.Count

        Rennen(spur).Spur.Bestzeit.Add(New kl_Bestzeiten(nullzeit_59, "Fahrername", "Fahrzeugname", 0, "01.01.2000"))

        For zw As Integer = w To 1 Step -1
            Rennen(spur).Spur.Bestzeit(zw).Zeit = Rennen(spur).Spur.Bestzeit(zw - 1).Zeit
            Rennen(spur).Spur.Bestzeit(zw).Fahrername = Rennen(spur).Spur.Bestzeit(zw - 1).Fahrername
            Rennen(spur).Spur.Bestzeit(zw).Fahrzeugname = Rennen(spur).Spur.Bestzeit(zw - 1).Fahrzeugname
            Rennen(spur).Spur.Bestzeit(zw).Spurnummer = Rennen(spur).Spur.Bestzeit(zw - 1).Spurnummer
            Rennen(spur).Spur.Bestzeit(zw).Datum = Rennen(spur).Spur.Bestzeit(zw - 1).Datum
        Next

        Rennen(spur).Spur.Bestzeit(0).Zeit = Rundendauer
        Rennen(spur).Spur.Bestzeit(0).Fahrername = Rennen(spur).Fahrer.Name
        Rennen(spur).Spur.Bestzeit(0).Fahrzeugname = Rennen(spur).Fahrzeug.Name
        ' Val turns Spur.ID into the numeric lane number stored with the record.
        Rennen(spur).Spur.Bestzeit(0).Spurnummer = Val(Rennen(spur).Spur.ID)
        Rennen(spur).Spur.Bestzeit(0).Datum = heute

    End Sub

    ''' <summary>
    ''' Consumption is Verbrauch × Tank_DurchschnittZeit ÷ lap seconds, so faster laps burn more
    ''' fuel. For example, 10 × 8 ÷ 4 s gives 20, and an 8 s lap gives 10. The result is rounded to
    ''' Integer, and a zero-length lap returns 0.
    ''' </summary>
    Function tankverbrauch(ByVal index As Integer, ByVal Rundenzeit As TimeSpan) As Integer
        If Rundenzeit.TotalSeconds > 0 Then
            Dim kraftstoffverbrauch_pro_Runde As Integer = (Rennen(index).Fahrzeug.Verbrauch * aktuelles_Rennen.Tank_DurchschnittZeit) / Rundenzeit.TotalSeconds
            Return kraftstoffverbrauch_pro_Runde
        Else : Return 0
        End If
    End Function

    Private Sub Tank_Verbrauch_abziehen(ByVal spur As Integer, ByVal Rundendauer_für_Tankberechnung As TimeSpan)


        If zähler2(spur) >= 0 Then

            ' The deduction is skipped while bereits_getankt is True. With Tankverbrauch_TankEIN,
            ' the flag is set after each deduction and cleared only when the caller records a lap.
            If bereits_getankt(spur) = False Then Rennen(spur).Fahrzeug.Füllstand -= tankverbrauch(spur, Rundendauer_für_Tankberechnung) ' abziehen des Verbrauches
            If aktuelles_Rennen.Tankverbrauch_TankEIN = True Then bereits_getankt(spur) = True

            ' The warning fires while the fuel level is above 0 and at or below Füllstandswarnung.
            ' It repeats on every deducted lap in that range.
            If Rennen(spur).Fahrzeug.Füllstand > 0 And Rennen(spur).Fahrzeug.Füllstand <= aktuelles_Rennen.Füllstandswarnung Then
                If sprache = True Or soundsprache = True Then syn.SpeakAsync(Rennen(spur).Fahrer.Name & speach_Tankwarnung)
                If sound = True Then sound_abspielen(sounddatei(10))

            End If

            ' The fuel level is clamped to 0. Tank_Strafe chooses the penalty. Value 4 only sets
            ' Strafe_Rundenabzug, which stops the caller from storing this lap. Other values give
            ' no penalty.
            If Rennen(spur).Fahrzeug.Füllstand <= 0 Then
                Rennen(spur).Fahrzeug.Füllstand = 0

                If sprache = True Or soundsprache = True Then syn.SpeakAsync(Rennen(spur).Fahrer.Name & speach_Tankleer)
                If sound = True Then sound_abspielen(sounddatei(11))

                Select Case aktuelles_Rennen.Tank_Strafe
                    Case 1
                        Call Disqualifikation(spur, True)
                    Case 2
                        Call Stromunterbrechung(spur, aktuelles_Rennen.Tank_Strafdauer)
                    Case 3
                        Call Zeitstrafe(spur, aktuelles_Rennen.Tank_Strafdauer)
                    Case 4
                        Strafe_Rundenabzug(spur) = True

                End Select
            End If

            ' The fuel label is shown only in tank races, with lanes 1..6 mapped to lbl_tank1..6.
            Select Case spur
                Case 1
                    If aktuelles_Rennen.Tank_DurchschnittZeit > 0 Then lbl_tank1.Text = Rennen(spur).Fahrzeug.Füllstand
                Case 2
                    If aktuelles_Rennen.Tank_DurchschnittZeit > 0 Then lbl_tank2.Text = Rennen(spur).Fahrzeug.Füllstand
                Case 3
                    If aktuelles_Rennen.Tank_DurchschnittZeit > 0 Then lbl_tank3.Text = Rennen(spur).Fahrzeug.Füllstand
                Case 4
                    If aktuelles_Rennen.Tank_DurchschnittZeit > 0 Then lbl_tank4.Text = Rennen(spur).Fahrzeug.Füllstand
                Case 5
                    If aktuelles_Rennen.Tank_DurchschnittZeit > 0 Then lbl_tank5.Text = Rennen(spur).Fahrzeug.Füllstand
                Case 6
                    If aktuelles_Rennen.Tank_DurchschnittZeit > 0 Then lbl_tank6.Text = Rennen(spur).Fahrzeug.Füllstand
            End Select
        End If

    End Sub
End Class
