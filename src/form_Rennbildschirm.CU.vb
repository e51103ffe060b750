' Drives the race screen's link to the serial port held by form1: opening it, polling it, turning
' replies into start-light, false-start, tank and sensor state, and running a warm-up session
' counted in laps or minutes. COM_Port_CU_Einstellungen_öffnen starts two timers.
' tmr_Abfrage_Zieldurchfahrt_CU writes a "?" query on each tick, while tmr_CU_Auswertung_Tick
' appends received text to RxDataCU, calls RxDataCU_zerlegen and evaluates whatever that leaves in
' RxDataCU2. Sensor crossings are posted as flags in the shared Sensorevent array.
' Sensorevent_auswerten reads them during a race and tmr_einfahrtimer_Tick reads them during
' warm-up, and einfahren_gestartet decides which. Option Compare Text makes every string
' comparison here case-insensitive, so "kein", "runden" and "?:" match in any letter case.
Option Compare Text
Imports System.Threading
Imports System.IO.Ports
Imports System.Math
Partial Public Class form_Rennbildschirm
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Opens the port through form1.cu_öffnen and only then starts polling and evaluation, so
    ''' neither timer runs against a closed port; status and the first text assignment are not used
    ''' further here.
    ''' </summary>
    Private Sub COM_Port_CU_Einstellungen_öffnen()
        Dim status As Integer
        Dim text As String
        text = ""
        status = 0
        form1.cu_öffnen()
        If form1.SerialPort_cu.IsOpen = True Then
            tmr_Abfrage_Zieldurchfahrt_CU.Start()
            tmr_CU_Auswertung.Start()
            ' Each write in this method is followed by a 50 ms pause before the next command goes
            ' out.
            form1.SerialPort_cu.WriteLine("""J60910$")
            Thread.Sleep(50)
            ' Tanks are refilled only when the option to fill for every run is set and rennstatus
            ' is "kein"; a run already in progress keeps its levels.
            If Tank_für_jeden_Lauf_füllen = True And rennstatus = "kein" Then
                ' Covers tank numbers 0 to 5 whatever the lane count, matching the zero-based
                ' numbering used for lanes in CU_PositionTower_Start_setzen.
                For aktueller_Tank = 0 To 5
                    ' text is emptied before each call and written right afterwards, so
                    ' CU_Befehl_berechnen must fill it through its last argument.
                    text = ""
                    CU_Befehl_berechnen("2", aktueller_Tank.ToString, "15", "1", text)
                    form1.SerialPort_cu.WriteLine(text)
                    Thread.Sleep(50)
                Next
                form1.SerialPort_cu.WriteLine("""=101$")
                Thread.Sleep(50)
            End If
        Else
            ' If the port could not be opened, the run is cancelled through the cancel handler,
            ' called without sender or event args once Load and Show have finished.
            BeginInvoke(New EventHandler(AddressOf btn_Lauf_abbrechen_Click), Nothing, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Runs while the port is open and sends one "?" query per tick; replies that begin with "?:"
    ''' are decoded in tmr_CU_Auswertung_Tick.
    ''' </summary>
    Private Sub tmr_Abfrage_Zieldurchfahrt_CU_Tick(sender As System.Object, e As System.EventArgs) Handles tmr_Abfrage_Zieldurchfahrt_CU.Tick
        If form1.SerialPort_cu.IsOpen = True Then
            form1.SerialPort_cu.WriteLine("""?")
        End If
    End Sub

    ''' <summary>
    ''' One-shot timer: it stops itself before writing, so each Start, issued after a false start
    ''' has cleared, sends the command exactly once.
    ''' </summary>
    Private Sub tmr_CU_Starttaste_2_Tick(sender As System.Object, e As System.EventArgs) Handles tmr_CU_Starttaste_2.Tick
        tmr_CU_Starttaste_2.Stop()
        form1.SerialPort_cu.WriteLine("""T2P$")
    End Sub

    ''' <summary>
    ''' Sends one position command per lane in the current race, built from the lane's PosAnzeige
    ''' value.
    ''' </summary>
    Private Sub CU_PositionTower_Start_setzen()
        Dim cu_befehl, cu_Befehlsnummer As String
        Dim aktuelle_spur As Integer
        cu_befehl = ""
        For aktuelle_spur = 1 To aktuelles_Rennen.Anzahl_Spuren
            ' Spur.ID - 1 turns the lane ID into a zero-based number, so lane ID 1 is sent as "0".
            Call CU_Befehl_berechnen("6", CStr(Rennen(aktuelle_spur).Spur.ID - 1), CStr(PosAnzeige(aktuelle_spur)), "1", cu_befehl)
            ' The open check is made per write, so a closed port skips the command, but the 20 ms
            ' pause still happens for every lane.
            If form1.SerialPort_cu.IsOpen Then form1.SerialPort_cu.WriteLine(cu_befehl)
            Thread.Sleep(20)
        Next

    End Sub


    ''' <summary>
    ''' Runs once per timer tick: new serial text is appended to RxDataCU, and the frame in
    ''' RxDataCU2 is dispatched by its length, 16 or 18 characters for a "?:" status frame and 11 or
    ''' 12 for a sensor frame. At the end, unless a warm-up is running, the race's sensor evaluation
    ''' runs on the flags set here.
    ''' </summary>
    Private Sub tmr_CU_Auswertung_Tick(sender As System.Object, e As System.EventArgs) Handles tmr_CU_Auswertung.Tick
        Dim status As Boolean
        Dim befehl As String
        Dim tank As Integer
        status = False
        'Abfrage CU
        RxDataCU = RxDataCU + ReceiveSerialData_CU()
        ' With nothing buffered, frame decoding is skipped, but the sensor evaluation at the end
        ' still runs.
        If RxDataCU <> "" Then
            Call RxDataCU_zerlegen()
            If RxDataCU2 <> "" Then
                '-------------CU-Digital--------
                If RxDataCU2.Length = 16 Or RxDataCU2.Length = 18 Then
                    If RxDataCU2.Substring(0, 2) = "?:" Then
                        ' The character at index 10 is the start-light state; each branch below
                        ' compares it with ampelstatus, which is updated only after all branches,
                        ' so a branch reacts only when the state changes.
                        If (RxDataCU2.Substring(10, 1) = "0" Or RxDataCU2.Substring(10, 1) = "7") And ampelstatus <> 0 Then
                            ' digital_Start = 2 is reached from 1 when state "1" arrives; a later
                            ' "0" or "7" then triggers Grün_Rennstart.
                            If digital_Start = 2 Then 'start ist gefallen, aber Abbruch
                                Call Grün_Rennstart()
                            End If
                            ' At digital_Start = 3 the light images are left unchanged here.
                            If digital_Start <> 3 Then ' kein teilabbruch
                                Call ampelbild_laden(pic_ampel1, "rot_aus.gif")
                                Call ampelbild_laden(pic_ampel2, "rot_aus.gif")
                                Call ampelbild_laden(pic_ampel3, "rot_an.gif")
                                Call ampelbild_laden(pic_ampel4, "rot_aus.gif")
                                Call ampelbild_laden(pic_ampel5, "rot_aus.gif")

                            End If
                        End If
                        ' State "1" lights all five lamps and hides the false-start label; a false
                        ' start recorded earlier is cleared and the one-shot timer sends its
                        ' follow-up command.
                        If RxDataCU2.Substring(10, 1) = "1" And ampelstatus <> 1 Then
                            lbl_Frühstart.Visible = False
                            If cu_frühstart = True Then
                                cu_frühstart = False
                                tmr_CU_Starttaste_2.Start()
                            End If
                            If digital_Start = 1 Then
                                digital_Start = 2
                            End If
                            Call ampelbild_laden(pic_ampel1, "rot_an.gif")
                            Call ampelbild_laden(pic_ampel2, "rot_an.gif")
                            Call ampelbild_laden(pic_ampel3, "rot_an.gif")
                            Call ampelbild_laden(pic_ampel4, "rot_an.gif")
                            Call ampelbild_laden(pic_ampel5, "rot_an.gif")
                            ' From 3 the state advances to 4 and presses the pause button; values
                            ' 1 and 2 show the light panel, while 4 and above do neither.
                            If digital_Start = 3 Then
                                digital_Start = 4
                                btn_Chaos_Pause.PerformClick()
                            Else
                                If digital_Start < 3 Then
                                    pan_Ampel.Visible = True
                                End If
                            End If

                        End If
                        ' State "2" locks the start button and leaves only the first lamp lit with
                        ' a sound; states "3" to "6" then light lamps 2 to 5 one at a time, so "4"
                        ' lights pic_ampel3.
                        If RxDataCU2.Substring(10, 1) = "2" And ampelstatus <> 2 Then
                            ' Going from 4 to 5 presses the pause button a second time, pairing
                            ' with the press made at 3 to 4.
                            If digital_Start = 4 Then
                                digital_Start = 5
                                btn_Chaos_Pause.PerformClick()
                            End If
                            btn_Lauf_starten.Enabled = False

                            Call ampelbild_laden(pic_ampel1, "rot_an.gif")
                            sound_abspielen(sounddatei(8))
                            Call ampelbild_laden(pic_ampel2, "rot_aus.gif")
                            Call ampelbild_laden(pic_ampel3, "rot_aus.gif")
                            Call ampelbild_laden(pic_ampel4, "rot_aus.gif")
                            Call ampelbild_laden(pic_ampel5, "rot_aus.gif")
                        End If
                        If RxDataCU2.Substring(10, 1) = "3" And ampelstatus <> 3 Then
                            Call ampelbild_laden(pic_ampel2, "rot_an.gif")
                            sound_abspielen(sounddatei(8))
                        End If
                        If RxDataCU2.Substring(10, 1) = "4" And ampelstatus <> 4 Then
                            Call ampelbild_laden(pic_ampel3, "rot_an.gif")
                            sound_abspielen(sounddatei(8))
                        End If
                        If RxDataCU2.Substring(10, 1) = "5" And ampelstatus <> 5 Then
                            Call ampelbild_laden(pic_ampel4, "rot_an.gif")
                            sound_abspielen(sounddatei(8))
                        End If
                        If RxDataCU2.Substring(10, 1) = "6" And ampelstatus <> 6 Then
                            Call ampelbild_laden(pic_ampel5, "rot_an.gif")
                            sound_abspielen(sounddatei(8))
                        End If
                        ' Val of a non-digit character gives 0, so such a state is stored as 0.
                        ampelstatus = CInt(Val(RxDataCU2.Substring(10, 1)))
                        ' States "8" or "9" while digital_Start is 2 count as a false start:
                        ' digital_Start drops back to 1, and the start or pause button is enabled
                        ' again so the start can be repeated; cu_frühstart keeps this from firing
                        ' on every tick.
                        If (RxDataCU2.Substring(10, 1) = "8" Or RxDataCU2.Substring(10, 1) = "9") And cu_frühstart = False And digital_Start = 2 Then
                            cu_frühstart = True
                            lbl_Frühstart.Visible = True
                            If chaos = False Then
                                btn_Lauf_starten.Enabled = True
                            Else
                                btn_Chaos_Pause.Enabled = True
                            End If
                            digital_Start = 1
                            If sprache = True Or soundsprache = True Then
                                syn.SpeakAsync(speach_Frühstart)
                            End If
                            If sound = True Then sound_abspielen(Sounddatei(13))
                        End If
                        ' Tank levels are read only when the race uses tank timing; each lane's
                        ' level is the character at index Spur.ID + 1 minus 47, so for lane ID 1
                        ' the character at index 2 is used, and "0" gives 1 while "5" gives 6.
                        If aktuelles_Rennen.Tank_DurchschnittZeit > 0 Then
                            For aktuellespur = 1 To aktuelles_Rennen.Anzahl_Spuren
                                Rennen(aktuellespur).Fahrzeug.Füllstand = Asc(RxDataCU2.Substring(Rennen(aktuellespur).Spur.ID + 1, 1)) - 47
                                Select Case aktuellespur
                                    Case 1
                                        ' Text is assigned only when the value changed, so
                                        ' unchanged levels do not reset the label on every tick.
                                        If lbl_tank1.Text <> Rennen(aktuellespur).Fahrzeug.Füllstand.ToString Then
                                            lbl_tank1.Text = Rennen(aktuellespur).Fahrzeug.Füllstand.ToString
                                        End If
                                    Case 2
                                        If lbl_tank2.Text <> Rennen(aktuellespur).Fahrzeug.Füllstand.ToString Then
                                            lbl_tank2.Text = Rennen(aktuellespur).Fahrzeug.Füllstand.ToString
                                        End If
                                    Case 3
                                        If lbl_tank3.Text <> Rennen(aktuellespur).Fahrzeug.Füllstand.ToString Then
                                            lbl_tank3.Text = Rennen(aktuellespur).Fahrzeug.Füllstand.ToString
                                        End If
                                    Case 4
                                        If lbl_tank4.Text <> Rennen(aktuellespur).Fahrzeug.Füllstand.ToString Then
                                            lbl_tank4.Text = Rennen(aktuellespur).Fahrzeug.Füllstand.ToString
                                        End If
                                    Case 5
                                        If lbl_tank5.Text <> Rennen(aktuellespur).Fahrzeug.Füllstand.ToString Then
                                            lbl_tank5.Text = Rennen(aktuellespur).Fahrzeug.Füllstand.ToString
                                        End If
                                    Case 6
                                        If lbl_tank6.Text <> Rennen(aktuellespur).Fahrzeug.Füllstand.ToString Then
                                            lbl_tank6.Text = Rennen(aktuellespur).Fahrzeug.Füllstand.ToString
                                        End If

                                End Select
                            Next

                        End If

                    End If

                End If
                '-------------------CU-Sensor Modul------------
                If RxDataCU2.Length = 12 Or RxDataCU2.Length = 11 Then
                    ' For an 11-character frame no status digit is read and the status stays 1; a
                    ' 12-character frame takes it from index 10.
                    Dim cu_sensor As Integer
                    Dim sensor_status As Integer
                    Dim Button_spur As Integer
                    Dim abfrage As String
                    Dim Caspread As Long
                    ' The character at index 1 is the sensor number; a non-digit gives 0 and is
                    ' dropped by the 1 to 7 range check.
                    abfrage = RxDataCU2.Substring(1, 1)
                    cu_sensor = CInt(Val(abfrage))
                    sensor_status = 1
                    If RxDataCU2.Length = 12 Then
                        sensor_status = CInt(Val(RxDataCU2.Substring(10, 1)))
                    End If

                    If cu_sensor >= 1 And cu_sensor <= 7 Then
                        ' Status 1 sets the flag with the sensor's own number, 1 to 7.
                        If sensor_status = 1 Then
                            Sensornummer = cu_sensor ' Sensornummer wird festgelegt --> die schleife sucht die passenden 
                            Sensorevent(cu_sensor) = True
                        End If
                        ' Status 2 maps sensor n to flag 17 + 2n and status 3 to 18 + 2n, so
                        ' sensor 3 gives flag 23 or 24; sensor 7 sets no flag for these statuses.
                        If sensor_status = 2 Then
                            Select Case cu_sensor
                                Case 1
                                    Sensorevent(19) = True
                                Case 2
                                    Sensorevent(21) = True
                                Case 3
                                    Sensorevent(23) = True
                                Case 4
                                    Sensorevent(25) = True
                                Case 5
                                    Sensorevent(27) = True
                                Case 6
                                    Sensorevent(29) = True
                            End Select
                        End If
                        If sensor_status = 3 Then
                            Select Case cu_sensor
                                Case 1
                                    Sensorevent(20) = True
                                Case 2
                                    Sensorevent(22) = True
                                Case 3
                                    Sensorevent(24) = True
                                Case 4
                                    Sensorevent(26) = True
                                Case 5
                                    Sensorevent(28) = True
                                Case 6
                                    Sensorevent(30) = True
                            End Select
                        End If
                    End If
                End If

            End If
            ' Clearing the frame makes sure it is evaluated only once, even if the next tick
            ' receives nothing new.
            RxDataCU2 = ""
        End If

        'CU Auswertung Ende
        If einfahren_gestartet = False Then
            ' During warm-up tmr_einfahrtimer_Tick reads flags 1 to 6 itself, so race evaluation
            ' is held back to keep crossings from being counted by both.
            Call Sensorevent_auswerten()
        End If
    End Sub

    ''' <summary>
    ''' Toggles the warm-up session: the first click starts it, and a click while
    ''' einfahren_gestartet is True ends it through einfahren_beenden.
    ''' </summary>
    Private Sub btn_einfahren_starten_Click(sender As System.Object, e As System.EventArgs) Handles btn_einfahren_starten.Click
        If einfahren_gestartet = False Then
            einfahren_gestartet = True
            einfahren_endefeststellung = 0
            tmr_Ampelblinken_1.Stop()
            tmr_Ampelblinken_2.Stop()
            If (sound = True Or soundsprache = True) Then
                sound_abspielen(Sounddatei(43))
            End If
            If sprache = True Then
                syn.SpeakAsync(speach_einfahrenstarten)
            End If
            btn_Lauf_starten.Enabled = False
            btn_einfahren_starten.Text = "Einfahren STOP"
            ' The race labels are saved here and written back by einfahren_beenden_2; any label
            ' changed below must be saved and restored the same way.
            zwischenspeicher_rennart = lbl_Rennart.Text
            zwischenspeicher_uhr = lbl_uhr.Text
            zwischenspeicher_uhr2 = lbl_uhr2.Text
            lbl_Rennart.Text = "Einfahren gestartet"
            ' In lap mode lbl_uhr2 shows the lap target and counts down in tmr_einfahrtimer_Tick;
            ' in minute mode it shows the time limit.
            If einfahren = "runden" Then
                lbl_uhr2.Text = einfahrrunden.ToString
            ElseIf einfahren = "minuten" Then
                lbl_uhr2.Text = einfahrminuten.ToString
            End If
            lbl_uhr.Text = zeitausgabe_aufbereiten(einfahrminuten)
            ' All six lanes are reset and saved whatever the race's lane count, because the
            ' restore loop in einfahren_beenden_2 also covers all six.
            For i = 1 To 6
                einfahrzähler(i) = 0
                einfahren_letzte_Zeit(i) = Nullzeit
                Select Case i
                    Case 1
                        einfahren_ZS_zähler(i) = lbl_zähler1.Text
                        lbl_zähler1.Text = CStr(einfahrzähler(i))
                        einfahren_ZS_letzteRunde(i) = lbl_letzteRunde1.Text
                    Case 2
                        einfahren_ZS_zähler(i) = lbl_zähler2.Text
                        lbl_zähler2.Text = CStr(einfahrzähler(i))
                        einfahren_ZS_letzteRunde(i) = lbl_letzteRunde2.Text
                    Case 3
                        einfahren_ZS_zähler(i) = lbl_zähler3.Text
                        lbl_zähler3.Text = CStr(einfahrzähler(i))
                        einfahren_ZS_letzteRunde(i) = lbl_letzteRunde3.Text
                    Case 4
                        einfahren_ZS_zähler(i) = lbl_zähler4.Text
                        lbl_zähler4.Text = CStr(einfahrzähler(i))
                        einfahren_ZS_letzteRunde(i) = lbl_letzteRunde4.Text
                    Case 5
                        einfahren_ZS_zähler(i) = lbl_zähler5.Text
                        lbl_zähler5.Text = CStr(einfahrzähler(i))
                        einfahren_ZS_letzteRunde(i) = lbl_letzteRunde5.Text
                    Case 6
                        einfahren_ZS_zähler(i) = lbl_zähler6.Text
                        lbl_zähler6.Text = CStr(einfahrzähler(i))
                        einfahren_ZS_letzteRunde(i) = lbl_letzteRunde6.Text
                End Select
            Next
            lbl_besteRunde1.Visible = False
            lbl_besteRunde2.Visible = False
            lbl_besteRunde3.Visible = False
            lbl_besteRunde4.Visible = False
            lbl_besteRunde5.Visible = False
            lbl_besteRunde6.Visible = False

            ' Track power and lights are switched only for Messhardware values below 2, here and
            ' on every other warm-up step.
            If Messhardware < 2 Then
                Call bahnstrom(0, "ein")
                Call ampel_schalten("A0", "aus")
                Call ampel_schalten("C", "aus")
                Call ampel_schalten("A6", "ein")
                tmr_Hardwareabfrage.Enabled = True
            End If
            ' Reset before Start makes the stopwatch begin at zero, since the timer tick reads
            ' Elapsed for both display and end test.
            einfahrwatch.Reset()
            tmr_einfahrtimer.Start()
            einfahrwatch.Start()
        Else
            Call einfahren_beenden()
        End If
    End Sub

    ''' <summary>
    ''' Reached by the button or from the timer tick when the lap or time target is met; it stops
    ''' timing, shows the finish and then restores the race screen through einfahren_beenden_2.
    ''' </summary>
    Private Sub einfahren_beenden()
        lbl_Rennart.Text = "Einfahren beendet !!!"
        ' The start button stays disabled until einfahren_beenden_2 enables it again after the
        ' message.
        btn_einfahren_starten.Enabled = False
        tmr_Hardwareabfrage.Enabled = False
        einfahrwatch.Stop()
        tmr_einfahrtimer.Stop()
        ' In minute mode the countdown is shown as zero.
        If einfahren = "minuten" Then
            lbl_uhr2.Text = "00:00.000"
            lbl_uhr.Text = strRight("0" & (einfahren_minuten + 1).ToString & ":00.000", 9)

        End If
        ' Power is cut and the lights are set first, and einfahren_beenden_2 then powers the track
        ' again and restarts the blinking light.
        If Messhardware < 2 Then
            Call bahnstrom(0, "aus")
            Call ampel_schalten("A0", "ein")
            Call ampel_schalten("A6", "aus")
        End If
        If sound = True Or soundsprache = True Then sound_abspielen(Sounddatei(44))
        If sprache = True Then syn.SpeakAsync(speach_einfahrenbeenden)
        Call msgAusgabe("Einfahrzeit ist beendet", "OKHint", "Einfahren")
        Call einfahren_beenden_2()
    End Sub

    ''' <summary>
    ''' Undoes the start step by step: buttons, saved labels and best-lap visibility come back for
    ''' all six lanes.
    ''' </summary>
    Private Sub einfahren_beenden_2()
        If Messhardware < 2 Then
            Call bahnstrom(0, "ein")
            Call ampel_schalten("A0", "aus")
            tmr_Ampelblinken_1.Start()
        End If
        btn_einfahren_starten.Enabled = True
        einfahren_gestartet = False
        btn_Lauf_starten.Enabled = True
        btn_einfahren_starten.Text = "Einfahren START"
        lbl_Rennart.Text = zwischenspeicher_rennart
        lbl_uhr.Text = zwischenspeicher_uhr
        lbl_uhr2.Text = zwischenspeicher_uhr2

        lbl_besteRunde1.Visible = True
        lbl_besteRunde2.Visible = True
        lbl_besteRunde3.Visible = True
        lbl_besteRunde4.Visible = True
        lbl_besteRunde5.Visible = True
        lbl_besteRunde6.Visible = True
        For i = 1 To 6
            Select Case i
                Case 1
                    lbl_zähler1.Text = einfahren_ZS_zähler(i)
                    lbl_letzteRunde1.Text = einfahren_ZS_letzteRunde(i)
                Case 2
                    lbl_zähler2.Text = einfahren_ZS_zähler(i)
                    lbl_letzteRunde2.Text = einfahren_ZS_letzteRunde(i)
                Case 3
                    lbl_zähler3.Text = einfahren_ZS_zähler(i)
                    lbl_letzteRunde3.Text = einfahren_ZS_letzteRunde(i)
                Case 4
                    lbl_zähler4.Text = einfahren_ZS_zähler(i)
                    lbl_letzteRunde4.Text = einfahren_ZS_letzteRunde(i)
                Case 5
                    lbl_zähler5.Text = einfahren_ZS_zähler(i)
                    lbl_letzteRunde5.Text = einfahren_ZS_letzteRunde(i)
                Case 6
                    lbl_zähler6.Text = einfahren_ZS_zähler(i)
                    lbl_letzteRunde6.Text = einfahren_ZS_letzteRunde(i)
            End Select
            ' Clearing flags 1 to 6 keeps crossings left over from the warm-up from being counted
            ' by the race evaluation once einfahren_gestartet is False.
            Sensorevent(i) = False
        Next
    End Sub

    ''' <summary>
    ''' Each tick updates the clocks, reads analog hardware data for Messhardware 1, and turns
    ''' sensor flags 1 to 6 into lap counts for the lane mapped by T_Sensor. It then ends the
    ''' warm-up when every lane has reached its lap target, or when the time limit has passed.
    ''' </summary>
    Private Sub tmr_einfahrtimer_Tick(sender As Object, e As EventArgs) Handles tmr_einfahrtimer.Tick
        Dim text As String
        Dim aktueller_Zeitunterschied As TimeSpan
        Dim position As Integer
        Dim pos_zeit As TimeSpan

        text = einfahrwatch.Elapsed.ToString
        ' TimeSpan text has the form hh:mm:ss.fffffff, so characters 3 to 11 give mm:ss.fff, for
        ' example "01:23.456" for 00:01:23.4567890.
        lbl_uhr.Text = text.Substring(3, 9)
        If einfahren = "minuten" Then
            ' In minute mode lbl_uhr2 shows the time left, the limit minus the elapsed time.
            text = (einfahrminuten - einfahrwatch.Elapsed).ToString
            lbl_uhr2.Text = text.Substring(3, 9)
        End If
        ' Data from analog hardware is read and split here, inside the warm-up timer.
        If Messhardware = 1 Then 'Arduino Analog
            RxData += ReceiveSerialData()
            Call RxData_zerlegen()
            Call werte_zerlegen_analog()
        End If
        If Messhardware <= 2 Then
            Dim x As Double
            Dim fahrzeug As Integer
            For i = 1 To 6
                ' Sensor i is only counted when the lane it maps to through T_Sensor is active.
                If Sensorevent(i) = True And Rennen(T_Sensor(i)).Spur.Aktiv = True Then
                    aktueller_Zeitunterschied = einfahrwatch.Elapsed - einfahren_letzte_Zeit(i)
                    ' The flag is cleared before the timeout test, so a crossing that comes too
                    ' soon is dropped rather than counted on a later tick.
                    Sensorevent(i) = False
                    ' A crossing counts when it is the lane's first or comes later than the race
                    ' timeout after that sensor's last counted crossing, and only while the
                    ' counter is below einfahren_runden + 1.
                    If (aktueller_Zeitunterschied > aktuelles_Rennen.Timeout Or einfahrzähler(T_Sensor(i)) <= 0) And einfahrzähler(T_Sensor(i)) < (einfahren_runden + 1) Then
                        If einfahrzähler(T_Sensor(i)) < (einfahren_runden + 1) Then ' wird hier eingebaut, dass z.B. bei einer 5 Rundenfahrt nur bis 6 gezählt wird 
                            einfahrzähler(T_Sensor(i)) += 1
                            ' With einfahren_runden = 5 the sixth counted crossing hits the
                            ' target: the lane adds one to einfahren_endefeststellung and its
                            ' power is switched off using sensor index i.
                            If einfahrzähler(T_Sensor(i)) = (einfahren_runden + 1) Then
                                einfahren_endefeststellung += 1
                                If Messhardware < 2 Then Call bahnstrom(i, "aus")
                            End If
                        End If
                        ' Lap time is the gap since this sensor's last counted crossing, shown as
                        ' mm:ss.fff, and that time is then moved forward; the first crossing
                        ' measures from Nullzeit.
                        Select Case T_Sensor(i)
                            Case 1
                                lbl_zähler1.Text = CStr(einfahrzähler(T_Sensor(i)))
                                lbl_letzteRunde1.Text = (einfahrwatch.Elapsed - einfahren_letzte_Zeit(i)).ToString.Substring(3, 9)
                                einfahren_letzte_Zeit(i) = einfahrwatch.Elapsed
                            Case 2
                                lbl_zähler2.Text = CStr(einfahrzähler(T_Sensor(i)))
                                lbl_letzteRunde2.Text = (einfahrwatch.Elapsed - einfahren_letzte_Zeit(i)).ToString.Substring(3, 9)
                                einfahren_letzte_Zeit(i) = einfahrwatch.Elapsed
                            Case 3
                                lbl_zähler3.Text = CStr(einfahrzähler(T_Sensor(i)))
                                lbl_letzteRunde3.Text = (einfahrwatch.Elapsed - einfahren_letzte_Zeit(i)).ToString.Substring(3, 9)
                                einfahren_letzte_Zeit(i) = einfahrwatch.Elapsed
                            Case 4
                                lbl_zähler4.Text = CStr(einfahrzähler(T_Sensor(i)))
                                lbl_letzteRunde4.Text = (einfahrwatch.Elapsed - einfahren_letzte_Zeit(i)).ToString.Substring(3, 9)
                                einfahren_letzte_Zeit(i) = einfahrwatch.Elapsed
                            Case 5
                                lbl_zähler5.Text = CStr(einfahrzähler(T_Sensor(i)))
                                lbl_letzteRunde5.Text = (einfahrwatch.Elapsed - einfahren_letzte_Zeit(i)).ToString.Substring(3, 9)
                                einfahren_letzte_Zeit(i) = einfahrwatch.Elapsed
                            Case 6
                                lbl_zähler6.Text = CStr(einfahrzähler(T_Sensor(i)))
                                lbl_letzteRunde6.Text = (einfahrwatch.Elapsed - einfahren_letzte_Zeit(i)).ToString.Substring(3, 9)
                                einfahren_letzte_Zeit(i) = einfahrwatch.Elapsed
                        End Select
                        sound_abspielen(sounddatei(3))

                        ' lbl_uhr2 only ever decreases, so it shows the laps left for the lane
                        ' furthest ahead; with einfahrrunden = 10 and a lane at 3, it shows 7
                        ' unless it already shows less.
                        If einfahren = "runden" And Val(lbl_uhr2.Text) > einfahrrunden - einfahrzähler(T_Sensor(i)) Then
                            lbl_uhr2.Text = (einfahrrunden - einfahrzähler(T_Sensor(i))).ToString
                        End If
                    End If
                End If
            Next
        End If

        ' The lap session ends when as many lanes have reached the target as the race has lanes;
        ' the minute session ends once elapsed time reaches einfahrminuten.
        If einfahren = "runden" And einfahren_endefeststellung >= aktuelles_Rennen.Anzahl_Spuren Then Call einfahren_beenden()
        If einfahren = "minuten" And einfahrwatch.Elapsed >= einfahrminuten Then Call einfahren_beenden()
    End Sub

End Class
