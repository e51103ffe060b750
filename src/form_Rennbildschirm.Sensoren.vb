' Handles the race screen's sensor input and the per-lane timers that react to it.
' werte_zerlegen_analog turns one received sensor message into flags in Sensorevent, and
' Sensorevent_auswerten later reads and clears those flags to set lap timestamps, pause on
' wrong-way sensors, control pit entry and exit, record sector times and play sounds. Per-lane
' timers run refuelling (a one-shot wait, then repeated filling), power-cut penalties and the
' alternating light blink. Race time is always watch plus chaoswatch, and most handlers skip
' progress while chaos is set. Per-vehicle best times are read from and written back to a text
' file.
Option Compare Text

Imports System.IO
Imports System.Text

Partial Public Class form_Rennbildschirm
    Inherits Form

    ''' <summary>
    ''' Each tick adds Tank_Füllrate to lane 3's level unless chaos is set, so a pause holds the
    ''' level while the timer keeps ticking. The second line clamps and stops, e.g. volume 100, rate
    ''' 30, level 80 gives 110, which is cut to 100, and filling ends.
    ''' </summary>
    Private Sub tmr_Tankfüllen3_Tick(sender As Object, e As EventArgs) Handles tmr_Tankfüllen3.Tick
        If (Rennen(3).Fahrzeug.Füllstand < Rennen(3).Fahrzeug.Tankvolumen) And chaos = False Then Rennen(3).Fahrzeug.Füllstand = Rennen(3).Fahrzeug.Füllstand + aktuelles_Rennen.Tank_Füllrate
        If Rennen(3).Fahrzeug.Füllstand >= Rennen(3).Fahrzeug.Tankvolumen Then Rennen(3).Fahrzeug.Füllstand = Rennen(3).Fahrzeug.Tankvolumen : tmr_Tankfüllen3.Stop()
        lbl_tank3.Text = Rennen(3).Fahrzeug.Füllstand.ToString
    End Sub

    ''' <summary>
    ''' One-shot: the timer stops itself before anything else, so it fires once per start. Filling
    ''' begins only for a lane that is neither disqualified nor finished; otherwise the wait simply
    ''' ends without refuelling.
    ''' </summary>
    Private Sub tmr_Tankwarten3_Tick(sender As Object, e As EventArgs) Handles tmr_Tankwarten3.Tick
        tmr_Tankwarten3.Stop()
        If (Rennen(3).Disqualifikation = False) And (fahrer_rennende(3) = False) Then
            Call Tanksound_abspielen()
            tmr_Tankfüllen3.Start()
        End If
    End Sub

    ''' <summary>
    ''' Same fill-and-clamp rule as lane 3, applied to lane 4.
    ''' </summary>
    Private Sub tmr_Tankfüllen4_Tick(sender As Object, e As EventArgs) Handles tmr_Tankfüllen4.Tick
        If (Rennen(4).Fahrzeug.Füllstand < Rennen(4).Fahrzeug.Tankvolumen) And chaos = False Then Rennen(4).Fahrzeug.Füllstand = Rennen(4).Fahrzeug.Füllstand + aktuelles_Rennen.Tank_Füllrate
        If Rennen(4).Fahrzeug.Füllstand >= Rennen(4).Fahrzeug.Tankvolumen Then Rennen(4).Fahrzeug.Füllstand = Rennen(4).Fahrzeug.Tankvolumen : tmr_Tankfüllen4.Stop()
        lbl_tank4.Text = Rennen(4).Fahrzeug.Füllstand.ToString
    End Sub

    ''' <summary>
    ''' Same one-shot wait as lane 3: it stops first, then starts filling only for an active lane.
    ''' </summary>
    Private Sub tmr_Tankwarten4_Tick(sender As Object, e As EventArgs) Handles tmr_Tankwarten4.Tick
        tmr_Tankwarten4.Stop()
        If (Rennen(4).Disqualifikation = False) And (fahrer_rennende(4) = False) Then
            Call Tanksound_abspielen()
            tmr_Tankfüllen4.Start()
        End If
    End Sub

    ''' <summary>
    ''' Lane 5 filling, with the same clamp to Tankvolumen and stop.
    ''' </summary>
    Private Sub tmr_Tankfüllen5_Tick(sender As Object, e As EventArgs) Handles tmr_Tankfüllen5.Tick
        If (Rennen(5).Fahrzeug.Füllstand < Rennen(5).Fahrzeug.Tankvolumen) And chaos = False Then Rennen(5).Fahrzeug.Füllstand = Rennen(5).Fahrzeug.Füllstand + aktuelles_Rennen.Tank_Füllrate
        If Rennen(5).Fahrzeug.Füllstand >= Rennen(5).Fahrzeug.Tankvolumen Then Rennen(5).Fahrzeug.Füllstand = Rennen(5).Fahrzeug.Tankvolumen : tmr_Tankfüllen5.Stop()
        lbl_tank5.Text = Rennen(5).Fahrzeug.Füllstand.ToString
    End Sub

    ''' <summary>
    ''' Lane 5 wait; a disqualified or finished driver gets no refuelling.
    ''' </summary>
    Private Sub tmr_Tankwarten5_Tick(sender As Object, e As EventArgs) Handles tmr_Tankwarten5.Tick
        tmr_Tankwarten5.Stop()
        If (Rennen(5).Disqualifikation = False) And (fahrer_rennende(5) = False) Then
            Call Tanksound_abspielen()
            tmr_Tankfüllen5.Start()
        End If
    End Sub

    ''' <summary>
    ''' Lane 6 filling, following the same rule as the other lanes.
    ''' </summary>
    Private Sub tmr_Tankfüllen6_Tick(sender As Object, e As EventArgs) Handles tmr_Tankfüllen6.Tick
        If (Rennen(6).Fahrzeug.Füllstand < Rennen(6).Fahrzeug.Tankvolumen) And chaos = False Then Rennen(6).Fahrzeug.Füllstand = Rennen(6).Fahrzeug.Füllstand + aktuelles_Rennen.Tank_Füllrate
        If Rennen(6).Fahrzeug.Füllstand >= Rennen(6).Fahrzeug.Tankvolumen Then Rennen(6).Fahrzeug.Füllstand = Rennen(6).Fahrzeug.Tankvolumen : tmr_Tankfüllen6.Stop()
        lbl_tank6.Text = Rennen(6).Fahrzeug.Füllstand.ToString
    End Sub

    ''' <summary>
    ''' Lane 6 wait, following the same one-shot pattern.
    ''' </summary>
    Private Sub tmr_Tankwarten6_Tick(sender As Object, e As EventArgs) Handles tmr_Tankwarten6.Tick
        tmr_Tankwarten6.Stop()
        If (Rennen(6).Disqualifikation = False) And (fahrer_rennende(6) = False) Then
            Call Tanksound_abspielen()
            tmr_Tankfüllen6.Start()
        End If
    End Sub

    ''' <summary>
    ''' Stops both refuelling timers of the given lane. The pit-exit handling calls it only after
    ''' checking that the lane lies in 1 to 6, because the arrays are indexed by lane.
    ''' </summary>
    Private Sub tanken_beenden(ByVal spur As Integer)
        Tanken_ein(spur).Stop()
        Tanken_aus(spur).Stop()
    End Sub

    ''' <summary>
    ''' Runs once per lane until bereits_getankt is set. It stores the current lap duration in
    ''' RundendauerTanksensor. Fuel is deducted and sound 3 plays only when that duration exceeds
    ''' the race Timeout; a shorter lap leaves the tank unchanged.
    ''' </summary>
    Private Sub Tanken_vorbereiten(ByVal i As Integer)
        Dim zeit As TimeSpan = Nullzeit
        If bereits_getankt(i) = False Then
            RundendauerTanksensor(i) = Rundendauer_berechnen(i)
            If RundendauerTanksensor(i) > aktuelles_Rennen.Timeout Then
                Call Tank_Verbrauch_abziehen(i, RundendauerTanksensor(i))
                sound_abspielen(sounddatei(3))
            End If
        End If
    End Sub

    ''' <summary>
    ''' With at least one lap timestamp, the duration is the current race time minus the last
    ''' timestamp. When zähler2 is 0, laufendezeit is added first, e.g. now 95 s, last timestamp 80
    ''' s, laufendezeit 10 s gives 25 s. Without any timestamp, the last sensor time minus startzeit
    ''' is used instead, and the clock is not read.
    ''' </summary>
    Private Function Rundendauer_berechnen(ByVal i As Integer) As TimeSpan
        Dim laufzeit As TimeSpan = Nullzeit
        Dim RunZeit As TimeSpan = Nullzeit
        RunZeit = watch.Elapsed + chaoswatch.Elapsed
        If Rennen(i).Timestamp.Count >= 1 Then
            If (Rennen(i).Timestamp.Count >= 1) And zähler2(i) > 0 Then
                RunZeit = RunZeit - Rennen(i).Timestamp(Rennen(i).Timestamp.Count - 1)
            Else
                ' A zero laufendezeit adds nothing, so both branches leave the subtraction below
                ' unchanged in that case.
                If Rennen(i).laufendezeit <> Nullzeit Then
                    laufzeit = Rennen(i).laufendezeit
                Else
                    laufzeit = Nullzeit
                End If
                RunZeit = laufzeit + RunZeit - Rennen(i).Timestamp(Rennen(i).Timestamp.Count - 1)
            End If
        Else
            RunZeit = timestamp(i) - Rennen(i).startzeit
        End If
        Rundendauer_berechnen = RunZeit
    End Function

    ''' <summary>
    ''' The race time is read once before anything is stopped, so all six h_laufendezeit entries get
    ''' the same value. All six lanes are stopped whatever Anzahl_Spuren is. Speech, the penalty
    ''' form and the start-light sequence are shut down before rennen_ist_beendet runs.
    ''' </summary>
    Private Sub btn_Lauf_beenden_Click(sender As Object, e As EventArgs) Handles btn_Lauf_beenden.Click
        Dim laufzeit As TimeSpan = watch.Elapsed + chaoswatch.Elapsed
        syn.SpeakAsyncCancelAll()
        form_Strafzeiten.Close()
        For i = 1 To 6
            Tanken_ein(i).Stop()
            Tanken_aus(i).Stop()
            Bahnstromtimer(i).Stop()
            h_laufendezeit(i) = laufzeit
        Next
        tmr_Tanksound_abspielen.Stop()
        tmr_Ampel_R1.Stop()
        tmr_Ampel_R2.Stop()
        tmr_Ampel_R3.Stop()
        tmr_Ampel_R4.Stop()
        tmr_Ampel_R5.Stop()
        tmr_Ampel_Grün.Stop()
        tmr_Ampel_aus.Stop()
        Call rennen_ist_beendet()
    End Sub

    Private Sub btn_Strafzeiten_Click(sender As Object, e As EventArgs) Handles btn_Strafzeiten.Click
        ' Disabling the button keeps the penalty form from being opened again while it is already
        ' shown.
        btn_Strafzeiten.Enabled = False
        form_Strafzeiten.Show()
    End Sub

    ''' <summary>
    ''' One-shot run-out: it stops itself and hardware polling first, so no further sensor data
    ''' arrive during evaluation. For each used lane, a sensor hit less than 1 s after the last
    ''' recorded lap clears the Sensor flag. For example, a lap at 120.0 s and a hit at 120.4 s is
    ''' cleared, while a hit at 121.5 s is kept.
    ''' </summary>
    Private Sub tmr_Nachlaufzeit_Tick(sender As Object, e As EventArgs) Handles tmr_Nachlaufzeit.Tick
        Dim zeitfenster As New TimeSpan(0, 0, 0, 1, 0)
        tmr_Nachlaufzeit.Stop()
        tmr_Hardwareabfrage.Stop()
        Dim anz As Integer = aktuelles_Rennen.Anzahl_Spuren
        For i = 1 To anz
            If Rennen(i).Timestamp.Count > 0 Then
                If timestamp(i) - Rennen(i).Timestamp(Rennen(i).Timestamp.Count - 1) < zeitfenster Then
                    Rennen(i).Sensor = False
                End If
            End If
        Next
        Call rennende_auswertung_vorbereiten()
    End Sub

    ''' <summary>
    ''' The two blink timers hand over to each other, and only one runs at a time. This one lights
    ''' A0 and switches off A6, and its partner does the reverse.
    ''' </summary>
    Private Sub tmr_Ampelblinken_1_Tick(sender As Object, e As EventArgs) Handles tmr_Ampelblinken_1.Tick
        tmr_Ampelblinken_1.Stop()
        ampel_schalten("A0", "ein")
        ampel_schalten("A6", "aus")
        tmr_Ampelblinken_2.Start()
    End Sub

    ''' <summary>
    ''' Mirror step of the blink: A0 goes off and A6 comes on, then the first timer is restarted.
    ''' </summary>
    Private Sub tmr_Ampelblinken_2_Tick(sender As Object, e As EventArgs) Handles tmr_Ampelblinken_2.Tick
        tmr_Ampelblinken_2.Stop()
        ampel_schalten("A0", "aus")
        ampel_schalten("A6", "ein")
        tmr_Ampelblinken_1.Start()
    End Sub

    ''' <summary>
    ''' Penalty ticks count only while chaos is off, so a pause stretches the penalty. When the
    ''' count reaches Stromstrafdauer (e.g. duration 5 on the fifth counted tick), the lane's
    ''' Bahnstromtimer entry is disabled, the counter is reset, power returns on the lane's Spur.ID,
    ''' the false-start and penalty flags are cleared and the panel colour is restored.
    ''' </summary>
    Private Sub tmr_StromStrafe1_Tick(sender As Object, e As EventArgs) Handles tmr_StromStrafe1.Tick
        If chaos = False Then Stromstrafzähler(1) += 1
        If Stromstrafzähler(1) = Stromstrafdauer(1) Then
            Bahnstromtimer(1).Enabled = False
            Stromstrafzähler(1) = 0
            bahnstrom(Rennen(1).Spur.ID, "ein")
            frühstart_intern(1) = False
            strafcheckbox(1) = False
            pan_Spur1.BackColor = Farbe_Hintergrund
        End If
    End Sub

    ''' <summary>
    ''' Lane 2 penalty countdown, same rule as lane 1.
    ''' </summary>
    Private Sub tmr_StromStrafe2_Tick(sender As Object, e As EventArgs) Handles tmr_StromStrafe2.Tick
        If chaos = False Then Stromstrafzähler(2) += 1
        If Stromstrafzähler(2) = Stromstrafdauer(2) Then
            Bahnstromtimer(2).Enabled = False
            Stromstrafzähler(2) = 0
            bahnstrom(Rennen(2).Spur.ID, "ein")
            frühstart_intern(2) = False
            strafcheckbox(2) = False
            pan_Spur2.BackColor = Farbe_Hintergrund
        End If
    End Sub

    ''' <summary>
    ''' Lane 3 penalty countdown, same rule as lane 1.
    ''' </summary>
    Private Sub tmr_StromStrafe3_Tick(sender As Object, e As EventArgs) Handles tmr_StromStrafe3.Tick
        If chaos = False Then Stromstrafzähler(3) += 1
        If Stromstrafzähler(3) = Stromstrafdauer(3) Then
            Bahnstromtimer(3).Enabled = False
            Stromstrafzähler(3) = 0
            bahnstrom(Rennen(3).Spur.ID, "ein")
            frühstart_intern(3) = False
            strafcheckbox(3) = False
            pan_Spur3.BackColor = Farbe_Hintergrund
        End If
    End Sub

    ''' <summary>
    ''' Lane 4 penalty countdown, same rule as lane 1.
    ''' </summary>
    Private Sub tmr_StromStrafe4_Tick(sender As Object, e As EventArgs) Handles tmr_StromStrafe4.Tick
        If chaos = False Then Stromstrafzähler(4) += 1
        If Stromstrafzähler(4) = Stromstrafdauer(4) Then
            Bahnstromtimer(4).Enabled = False
            Stromstrafzähler(4) = 0
            bahnstrom(Rennen(4).Spur.ID, "ein")
            frühstart_intern(4) = False
            strafcheckbox(4) = False
            pan_Spur4.BackColor = Farbe_Hintergrund
        End If
    End Sub

    ''' <summary>
    ''' Lane 5 penalty countdown, same rule as lane 1.
    ''' </summary>
    Private Sub tmr_StromStrafe5_Tick(sender As Object, e As EventArgs) Handles tmr_StromStrafe5.Tick
        If chaos = False Then Stromstrafzähler(5) += 1
        If Stromstrafzähler(5) = Stromstrafdauer(5) Then
            Bahnstromtimer(5).Enabled = False
            Stromstrafzähler(5) = 0
            bahnstrom(Rennen(5).Spur.ID, "ein")
            frühstart_intern(5) = False
            strafcheckbox(5) = False
            pan_Spur5.BackColor = Farbe_Hintergrund
        End If
    End Sub

    ''' <summary>
    ''' Lane 6 penalty countdown, same rule as lane 1.
    ''' </summary>
    Private Sub tmr_StromStrafe6_Tick(sender As Object, e As EventArgs) Handles tmr_StromStrafe6.Tick
        If chaos = False Then Stromstrafzähler(6) += 1
        If Stromstrafzähler(6) = Stromstrafdauer(6) Then
            Bahnstromtimer(6).Enabled = False
            Stromstrafzähler(6) = 0
            bahnstrom(Rennen(6).Spur.ID, "ein")
            frühstart_intern(6) = False
            strafcheckbox(6) = False
            pan_Spur6.BackColor = Farbe_Hintergrund
        End If
    End Sub

    ''' <summary>
    ''' Only messages longer than four characters that start with ":S" are parsed. InStr gives the
    ''' 1-based comma position, and the Substring takes the digits between the prefix and the comma,
    ''' e.g. ":S21,123" gives x = 5, then Substring(2, 2) = "21", so sensor 21. If the comma
    ''' directly follows the prefix, Val of the empty part yields 0.
    ''' </summary>
    Private Sub werte_zerlegen_analog()
        ' Auswerten der Sensornummer:
        If RxData2.Length > 4 Then
            If RxData2.Substring(0, 2) = ":S" Then
                Dim x As Integer = InStr(RxData2, ",")
                If x > 2 And RxData2.Length > x Then
                    Sensornummer = Val(RxData2.Substring(2, x - 3))
                    Dim sensorstring As String = AT2560_Sensor(Sensornummer)
                    Dim stringarray() As String = Split(sensorstring, "##")
                    ' Bei mehrfachbelegung, wie z.B. P283:S21##67, werden Sensoren auch als "Event" Ereignis im Array gespeichert
                    For i As Integer = 0 To stringarray.Count - 1
                        Sensorevent(Val(stringarray(i))) = True
                    Next
                End If
            End If
        End If
        ' RxData2 is cleared in every case, so a malformed message is dropped and never parsed
        ' twice.
        RxData2 = ""
    End Sub

    ''' <summary>
    ''' Consumes the flags set by werte_zerlegen_analog. Indexes 1–6 are lap sensors, 7–12 pit
    ''' entry, 13–18 pit exit, 19–30 sector pairs, 31–37 wrong-way and 38–45 sound triggers.
    ''' T_Sensor turns a per-group position into the Rennen index of the lane.
    ''' </summary>
    Private Sub Sensorevent_auswerten()
        Dim i As Integer = 0
        For i = 1 To 6
            If Sensorevent(i) = True Then
                Rennen(T_Sensor(i)).Sensor = True
                ' The timestamp is rounded down to whole milliseconds by sensorzeit_ermitteln and
                ' converted back from its digit string with Val.
                timestamp(T_Sensor(i)) = New TimeSpan(Val(sensorzeit_ermitteln))
                Sensorevent(i) = False
            End If
        Next
        'Falschfahrsensoren überprüfen
        For i = 31 To 37
            If Sensorevent(i) = True Then
                ' Index 31 only pauses. Indexes 32–37 also mark a penalty for T_Sensor(1) to
                ' T_Sensor(6), but only outside the chaos buffer and while the start-light panel
                ' is hidden. Every wrong-way hit clears pending input and clicks the pause button.
                If i > 31 And tmr_Chaospuffer.Enabled = False And pan_Ampel.Visible = False Then strafcheckbox(T_Sensor(i - 31)) = True
                RxData2 = ""
                btn_Chaos_Pause.PerformClick()
                Sensorevent(i) = False
            End If
        Next
        ' Tanksensoren 'einfahrt' überprüfen
        For i = 7 To 12
            ' Lanes beyond Anzahl_Spuren are ignored. The flag is cleared only when
            ' Tank_DurchschnittZeit is above 0; otherwise it stays set.
            If T_Sensor(i - 6) <= aktuelles_Rennen.Anzahl_Spuren Then
                If Sensorevent(i) = True Then
                    If aktuelles_Rennen.Tank_DurchschnittZeit > 0 Then
                        ' Because of this range check, a T_Sensor value of 0 or above 6 never
                        ' indexes Tanken_ein.
                        If (T_Sensor(i - 6) > 0) And (T_Sensor(i - 6) <= 6) Then Tanken_ein(T_Sensor(i - 6)).Enabled = True
                        If aktuelles_Rennen.Tankverbrauch_TankEIN = True Then Call Tanken_vorbereiten(T_Sensor(i - 6))
                        Sensorevent(i) = False
                    End If
                End If
            End If
        Next
        ' Tanksensoren 'ausfahrt' überprüfen
        For i = 13 To 18
            ' Pit exit ends refuelling for the mapped lane under the same lane-count and
            ' Tank_DurchschnittZeit conditions as pit entry.
            If T_Sensor(i - 12) <= aktuelles_Rennen.Anzahl_Spuren Then
                If Sensorevent(i) = True Then
                    If aktuelles_Rennen.Tank_DurchschnittZeit > 0 Then
                        If (T_Sensor(i - 12) > 0) And (T_Sensor(i - 12) <= 6) Then tanken_beenden(T_Sensor(i - 12))
                        Sensorevent(i) = False
                    End If
                End If
            End If
        Next
        ' Sektorsensoren überprüfen
        If (Sensorevent(19) = True And aktuelles_Rennen.Anzahl_Sektoren > 0) Or (Sensorevent(20) = True And aktuelles_Rennen.Anzahl_Sektoren = 2) Then
            If Sensorevent(19) = True Then i = 19 Else i = 20
            timestamp(T_Sensor(1)) = New TimeSpan(Val(sensorzeit_ermitteln))
            Call Sektorzeit_gemessen(T_Sensor(1), i - 18, timestamp(T_Sensor(1))) ' 19-18=1
            Sensorevent(i) = False
        End If
        If (Sensorevent(21) = True And aktuelles_Rennen.Anzahl_Sektoren > 0) Or (Sensorevent(22) = True And aktuelles_Rennen.Anzahl_Sektoren = 2) Then
            If Sensorevent(21) = True Then i = 21 Else i = 22
            timestamp(T_Sensor(2)) = New TimeSpan(Val(sensorzeit_ermitteln))
            Call Sektorzeit_gemessen(T_Sensor(2), i - 20, timestamp(T_Sensor(2))) ' 21-20=1
            Sensorevent(i) = False
        End If
        If (Sensorevent(23) = True And aktuelles_Rennen.Anzahl_Sektoren > 0) Or (Sensorevent(24) = True And aktuelles_Rennen.Anzahl_Sektoren = 2) Then
            If Sensorevent(23) = True Then i = 23 Else i = 24
            timestamp(T_Sensor(3)) = New TimeSpan(Val(sensorzeit_ermitteln))
            Call Sektorzeit_gemessen(T_Sensor(3), i - 22, timestamp(T_Sensor(3))) ' 23-22=1
            Sensorevent(i) = False
        End If
        If (Sensorevent(25) = True And aktuelles_Rennen.Anzahl_Sektoren > 0) Or (Sensorevent(26) = True And aktuelles_Rennen.Anzahl_Sektoren = 2) Then
            If Sensorevent(25) = True Then i = 25 Else i = 26
            timestamp(T_Sensor(4)) = New TimeSpan(Val(sensorzeit_ermitteln))
            Call Sektorzeit_gemessen(T_Sensor(4), i - 24, timestamp(T_Sensor(4))) ' 25-24=1
            Sensorevent(i) = False
        End If
        If (Sensorevent(27) = True And aktuelles_Rennen.Anzahl_Sektoren > 0) Or (Sensorevent(28) = True And aktuelles_Rennen.Anzahl_Sektoren = 2) Then
            If Sensorevent(27) = True Then i = 27 Else i = 28
            timestamp(T_Sensor(5)) = New TimeSpan(Val(sensorzeit_ermitteln))
            Call Sektorzeit_gemessen(T_Sensor(5), i - 26, timestamp(T_Sensor(5))) ' 27-26=1
            Sensorevent(i) = False
        End If
        If (Sensorevent(29) = True And aktuelles_Rennen.Anzahl_Sektoren > 0) Or (Sensorevent(30) = True And aktuelles_Rennen.Anzahl_Sektoren = 2) Then
            If Sensorevent(29) = True Then i = 29 Else i = 30
            timestamp(T_Sensor(6)) = New TimeSpan(Val(sensorzeit_ermitteln))
            Call Sektorzeit_gemessen(T_Sensor(6), i - 28, timestamp(T_Sensor(6))) ' 29-28=1
            Sensorevent(i) = False
        End If
        ' Sound events map past the fixed sound files, e.g. event 40 with sound_anzahl 10 plays
        ' sounddatei(13).
        For i = 38 To 45
            If Sensorevent(i) = True Then
                Call sound_abspielen(sounddatei((sound_anzahl + i - 38) + 1))
                Sensorevent(i) = False
            End If
        Next
    End Sub

    ''' <summary>
    ''' Returns the race time in ticks as a digit string with the last four digits zeroed. Since
    ''' 10000 ticks make 1 ms, this rounds down to whole milliseconds, e.g. 123456789 becomes
    ''' "123450000". Anything under 1 ms becomes "0000", which is zero.
    ''' </summary>
    Private Function sensorzeit_ermitteln() As String
        Dim laufzeit As TimeSpan = watch.Elapsed + chaoswatch.Elapsed
        Dim sensorzeit As String = laufzeit.Ticks.ToString
        If sensorzeit.Length > 4 Then
            sensorzeit = sensorzeit.Remove((sensorzeit.Length - 4), 4) & "0000"
        Else
            sensorzeit = "0000"
        End If
        Return sensorzeit
    End Function

    Private Sub tmr_autostart_intervalltraining_Tick(sender As Object, e As EventArgs) Handles tmr_autostart_intervalltraining.Tick
        ' One-shot: it stops first, then starts the next run through the start button's handler
        ' with empty arguments.
        tmr_autostart_intervalltraining.Stop()
        btn_Lauf_starten_Click(Nothing, Nothing)

    End Sub
    ''' <summary>
    ''' Works only on the newest lap (the last Timestamp index) and does nothing before the first
    ''' lap or after the driver has finished. Each sector slot is written once per lap, while its
    ''' value is still Nullzeit, so repeated hits are ignored. Sector 1 is timed from the lap start.
    ''' Sector 2 is timed from sector 1, or from the lap start if sector 1 was missed.
    ''' </summary>
    Private Sub Sektorzeit_gemessen(ByVal spur As Integer, ByVal sektor As Integer, ByVal zeitstempel As TimeSpan)
        Dim anz As Integer = Rennen(spur).Sektorzeit1.Count - 1
        Dim letzte_runde As Integer = Rennen(spur).Timestamp.Count - 1
        Dim zeit_ausgabe As String = ""
        Dim zeit As TimeSpan = Nullzeit
        Dim erster_sektor As Boolean = False

        If letzte_runde >= 0 Then
            If fahrer_rennende(spur) = True Then Exit Sub
            erster_sektor = False
            If sektor = 1 And Rennen(spur).Sektorzeit1(letzte_runde) = Nullzeit Then
                Rennen(spur).Sektorzeit1(letzte_runde) = zeitstempel
                zeit = Rennen(spur).Sektorzeit1(letzte_runde) - Rennen(spur).Timestamp(letzte_runde)
                zeit_ausgabe = zeitausgabe_aufbereiten(zeit)
            End If
            If sektor = 2 Then
                If Rennen(spur).Sektorzeit2(letzte_runde) = Nullzeit Then
                    Rennen(spur).Sektorzeit2(letzte_runde) = zeitstempel
                    If Rennen(spur).Sektorzeit1(letzte_runde) = Nullzeit Then
                        zeit = Rennen(spur).Sektorzeit2(letzte_runde) - Rennen(spur).Timestamp(letzte_runde)
                        erster_sektor = True
                    Else
                        zeit = Rennen(spur).Sektorzeit2(letzte_runde) - Rennen(spur).Sektorzeit1(letzte_runde)
                    End If
                    zeit_ausgabe = zeitausgabe_aufbereiten(zeit)
                End If
            End If
            If zeit_ausgabe <> "" Then
                ' Berechnung der Geschwindigkeit:
                Dim distanz As Double = Rennen(spur).Spur.Sektorlänge(sektor)
                ' When sector 1 was missed, the measured time covers both sectors, so both lengths
                ' are added.
                If erster_sektor = True Then distanz += Rennen(spur).Spur.Sektorlänge(1)
                Dim sekunden As Double = zeit.TotalSeconds
                Dim geschwindigkeit As String = ""
                If distanz > 0 And sekunden > 0 Then
                    ' The factor 3.6 turns metres per second into km/h, e.g. 2.5 m in 0.9 s gives
                    ' 10 km/h. A zero length or zero time shows no speed.
                    geschwindigkeit = (Math.Round(distanz / sekunden * 3.6, 2)).ToString & " km/h"
                End If
                sound_abspielen(sounddatei(9))
                ' The sector time goes into the last-lap label, and the speed overwrites the
                ' best-lap label of that lane.
                Select Case spur
                    Case 1
                        lbl_letzteRunde1.Text = zeit_ausgabe
                        If geschwindigkeit <> "" Then lbl_besteRunde1.Text = geschwindigkeit
                    Case 2
                        lbl_letzteRunde2.Text = zeit_ausgabe
                        If geschwindigkeit <> "" Then lbl_besteRunde2.Text = geschwindigkeit
                    Case 3
                        lbl_letzteRunde3.Text = zeit_ausgabe
                        If geschwindigkeit <> "" Then lbl_besteRunde3.Text = geschwindigkeit
                    Case 4
                        lbl_letzteRunde4.Text = zeit_ausgabe
                        If geschwindigkeit <> "" Then lbl_besteRunde4.Text = geschwindigkeit
                    Case 5
                        lbl_letzteRunde5.Text = zeit_ausgabe
                        If geschwindigkeit <> "" Then lbl_besteRunde5.Text = geschwindigkeit
                    Case 6
                        lbl_letzteRunde6.Text = zeit_ausgabe
                        If geschwindigkeit <> "" Then lbl_besteRunde6.Text = geschwindigkeit
                End Select
            End If
        End If
    End Sub

    ''' <summary>
    ''' Skips the header, reads only the second line and loads that one record into the last
    ''' Bestzeit slot. File number 1 is fixed, so no other file may be open under it.
    ''' </summary>
    Private Sub Fz_Bestzeiten_laden(ByVal rz As Integer)
        Dim zeile As String = ""
        Dim zerlegung As String()
        Dim Datei As String = strFahrzeugDatenPfad & "\FZ_" & Rennen(rz).Fahrzeug.ID & ".fzb"
        On Error GoTo Fehler
        FileOpen(1, Datei, OpenMode.Input)
        zeile = LineInput(1)
        zeile = LineInput(1)
        If zeile <> "" Then
            zerlegung = Split(zeile, "#|#")
            If zerlegung(0) <> "" Then
                If zerlegung(0) = "[Bestzeit]" And zerlegung(1) <> "" Then
                    bestzeiten_für_Fz_aufteilen(zerlegung(1), rz)
                End If
            End If
        End If
        FileClose(1)
        Exit Sub
' Any failure, such as a missing file or unreadable line, leaves the last slot filled with
' placeholder values and nullzeit_59.
Fehler:
        FileClose(1)
        Dim plaetze As Integer = Fz_Bestzeiten(rz).Bestzeit.Count - 1
        Fz_Bestzeiten(rz).Bestzeit(plaetze).Zeit = nullzeit_59
        Fz_Bestzeiten(rz).Bestzeit(plaetze).Fahrername = "Fahrername"
        Fz_Bestzeiten(rz).Bestzeit(plaetze).Fahrzeugname = "Fahrzeugname"
        Fz_Bestzeiten(rz).Bestzeit(plaetze).Spurnummer = 0
        Fz_Bestzeiten(rz).Bestzeit(plaetze).Datum = "01.01.2000"
    End Sub

    ''' <summary>
    ''' Fields are split on "##" in the order time, driver, vehicle, lane, date. Fewer than five
    ''' fields raise an index error, and the whole slot, including fields already assigned, is
    ''' replaced by placeholders.
    ''' </summary>
    Private Sub bestzeiten_für_Fz_aufteilen(ByVal zerlegung As String, ByVal rrz As Integer)
        Dim Z As String()
        Dim plaetze As Integer = Fz_Bestzeiten(rrz).Bestzeit.Count - 1
        On Error GoTo Fehler
        Z = Split(zerlegung, "##")
        Fz_Bestzeiten(rrz).Bestzeit(plaetze).Zeit = timespan_laden(Z(0))
        Fz_Bestzeiten(rrz).Bestzeit(plaetze).Fahrername = Z(1)
        Fz_Bestzeiten(rrz).Bestzeit(plaetze).Fahrzeugname = Z(2)
        Fz_Bestzeiten(rrz).Bestzeit(plaetze).Spurnummer = Val(Z(3))
        Fz_Bestzeiten(rrz).Bestzeit(plaetze).Datum = Z(4)
        Exit Sub
Fehler:
        Fz_Bestzeiten(rrz).Bestzeit(plaetze).Zeit = nullzeit_59
        Fz_Bestzeiten(rrz).Bestzeit(plaetze).Fahrername = "Fahrername"
        Fz_Bestzeiten(rrz).Bestzeit(plaetze).Fahrzeugname = "Fahrzeugname"
        Fz_Bestzeiten(rrz).Bestzeit(plaetze).Spurnummer = 0
        Fz_Bestzeiten(rrz).Bestzeit(plaetze).Datum = "01.01.2000"
    End Sub

    ''' <summary>
    ''' New records are written from the highest slot down to slot 0 into Zeilen, starting at index
    ''' 1. The old file's header and its first record line are skipped, and the remaining old lines
    ''' are appended until index 101. The file is then recreated with a header.
    ''' </summary>
    Private Sub Fz_Bestzeiten_speichern(ByVal nr As Integer)
        Dim Zeilen(110) As String
        Dim z As String = ""
        Dim plaetze As Integer = Fz_Bestzeiten(nr).Bestzeit.Count
        Dim i As Integer
        Dim dateiname As String = "\FZ_" & Rennen(nr).Fahrzeug.ID & ".fzb"
        Dim aktuelle_zeile As Integer = 0
        For i = plaetze - 1 To 0 Step -1
            z = "[Bestzeit]#|#"
            z = z & timespan_speichern(Fz_Bestzeiten(nr).Bestzeit(i).Zeit) & "##"
            z = z & Fz_Bestzeiten(nr).Bestzeit(i).Fahrername & "##"
            z = z & Fz_Bestzeiten(nr).Bestzeit(i).Fahrzeugname & "##"
            z = z & CStr(Fz_Bestzeiten(nr).Bestzeit(i).Spurnummer) & "##"
            z = z & Fz_Bestzeiten(nr).Bestzeit(i).Datum & "##"
            aktuelle_zeile += 1
            Zeilen(aktuelle_zeile) = z
        Next
        Dim datei As String = strFahrzeugDatenPfad & dateiname
        Dim zeile As String = ""
        On Error GoTo Lesefehler
        FileOpen(1, datei, OpenMode.Input)
        zeile = LineInput(1)
        zeile = LineInput(1)
        ' Appending stops once 101 lines are collected; later old lines are read but discarded.
        Do Until EOF(1) = True
            zeile = LineInput(1)
            If aktuelle_zeile <= 100 Then
                aktuelle_zeile += 1
                Zeilen(aktuelle_zeile) = zeile
            End If
        Loop
' Reached both after a normal read and on a read error such as a missing file, so without an old
' file only the new records are written.
Lesefehler:
        FileClose(1)
        On Error GoTo Schreibfehler
        Dim leerzeit As TimeSpan = Nullzeit
        Dim datei_neu As FileStream = File.Create(strFahrzeugDatenPfad & dateiname)
        Dim sw As StreamWriter = New StreamWriter(datei_neu, Encoding.Default)
        sw.WriteLine("Sam's Light and Time - Fahrzeugbestzeiten")
        For i = 1 To aktuelle_zeile
            sw.WriteLine(Zeilen(CInt(i)))
        Next
        sw.Close()
        Exit Sub
' A write error closes the writer only if it was created; the file may then be left partly
' written.
Schreibfehler:
        If sw IsNot Nothing Then sw.Close()

        'einfach mal mechanisch weitermachen
    End Sub

End Class
