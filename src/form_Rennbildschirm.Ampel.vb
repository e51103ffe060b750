' Drives the race screen's start light, race clock display and timed announcements, and handles
' the start, abort and interruption of a heat. A start click arms early-start detection. For
' Messhardware below 2 it then runs a chain of one-shot timers, R1 to R5, that light the red lamps
' one by one before Grün_Rennstart switches to green, starts the stopwatch watch and sets
' rennstatus. For Messhardware 2 it sends commands over Form1.SerialPort_cu instead and tracks
' progress in digital_Start. The pause button toggles the shared chaos flag: entering a pause
' freezes watch and cuts power, and leaving it applies the checked penalties and reruns the light
' from the third lamp. Option Compare Text makes every string comparison here, such as the
' rennstatus and Rennart checks, ignore case.
Option Compare Text
Imports System.Threading
Imports System.IO.Ports
Imports System.Net.NetworkInformation

Partial Public Class form_Rennbildschirm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Formats watch into lbl_uhr and, for Rennart "Zeit", the time left into lbl_uhr2, and fires
    ''' each countdown announcement once. Once a fraction exists, TimeSpan.ToString gives
    ''' "hh:mm:ss.fffffff", so Substring(3, 9) drops the hours: 00:01:23.4567890 becomes
    ''' "01:23.456". From one hour on, Substring(0, 12) keeps them, e.g. "01:02:03.456".
    ''' </summary>
    Private Sub Uhrzeit_ausgeben()
        ' A stopwatch at exactly zero prints as "00:00:00" with no fraction, which is too short
        ' for Substring(3, 9), so the zero text is set directly.
        If watch.Elapsed.ToString = "00:00:00" Then
            lbl_uhr.Text = "00:00.000"
        Else
            If watch.Elapsed.Hours = 0 Then
                lbl_uhr.Text = watch.Elapsed.ToString.Substring(3, 9)
            Else
                lbl_uhr.Text = watch.Elapsed.ToString.Substring(0, 12)
            End If
        End If

        If aktuelles_Rennen.Rennart = "Zeit" Then
            ' zwatch is the time left, rwatch minus what has run. Past rwatch it turns negative,
            ' so the label is pinned to zero instead.
            zwatch = rwatch - watch.Elapsed
            If watch.Elapsed >= rwatch Then
                lbl_uhr2.Text = "00:00.000"
            Else
                If zwatch.Hours = 0 Then
                    lbl_uhr2.Text = zwatch.ToString.Substring(3, 9)
                Else
                    lbl_uhr2.Text = zwatch.ToString.Substring(0, 12)
                End If
            End If

            ' Each announcement is checked on every call, so its condition stays true for a whole
            ' second; the min5 to sec1 flags, once True, stop it repeating within this method. The
            ' minute marks trigger at x:01 left: 05:01.700 remaining gives Minutes 5 and Seconds
            ' 1.
            If zwatch.Hours = 0 Then
                If zwatch.Minutes = 5 And zwatch.Seconds = 1 And min5 = False Then
                    min5 = True
                    If sprache Or soundsprache Then
                        syn.SpeakAsync(speach_min5)
                    End If
                    If sound Then
                        sound_abspielen(sounddatei(15))
                    End If
                End If
                If zwatch.Minutes = 2 And zwatch.Seconds = 1 And min2 = False Then
                    min2 = True
                    If sprache Or soundsprache Then
                        syn.SpeakAsync(speach_min2)
                    End If
                    If sound Then
                        sound_abspielen(sounddatei(16))
                    End If
                End If
                If zwatch.Minutes = 1 And zwatch.Seconds = 1 And min1 = False Then
                    min1 = True
                    If sprache Or soundsprache Then
                        syn.SpeakAsync(speach_min1)
                    End If
                    If sound Then
                        sound_abspielen(sounddatei(17))
                    End If
                End If
            End If

            ' Final-minute countdown. The 50 and 40 second marks only speak; the others also play
            ' their sound file when sound is on.
            If zwatch.Hours = 0 And zwatch.Minutes = 0 Then
                If zwatch.Seconds = 50 And sec50 = False Then
                    sec50 = True
                    If sprache Or soundsprache Then
                        syn.SpeakAsync(speach_sec50)
                    End If
                End If

                If zwatch.Seconds = 40 And sec40 = False Then
                    sec40 = True
                    If sprache Or soundsprache Then
                        syn.SpeakAsync(speach_sec40)
                    End If
                End If

                If zwatch.Seconds = 30 And sec30 = False Then
                    sec30 = True
                    If sprache Or soundsprache Then
                        syn.SpeakAsync(speach_sec30)
                    End If
                    If sound Then
                        sound_abspielen(sounddatei(18))
                    End If
                End If

                If zwatch.Seconds = 20 And sec20 = False Then
                    ' From 20 seconds down, queued speech is cancelled first, so each new number
                    ' is spoken at its second rather than after the previous phrase ends. The
                    ' cancel runs even when speech is off.
                    syn.SpeakAsyncCancelAll()
                    sec20 = True
                    If sprache Or soundsprache Then
                        syn.SpeakAsync(speach_sec20)
                    End If
                    If sound Then
                        sound_abspielen(sounddatei(19))
                    End If
                End If

                If zwatch.Seconds = 10 And sec10 = False Then
                    syn.SpeakAsyncCancelAll()
                    sec10 = True
                    If sprache Or soundsprache Then
                        syn.SpeakAsync(speach_sec10)
                    End If
                    If sound Then
                        sound_abspielen(sounddatei(20))
                    End If
                End If

                If zwatch.Seconds = 9 And sec9 = False Then
                    syn.SpeakAsyncCancelAll()
                    sec9 = True
                    If sprache Or soundsprache Then
                        syn.SpeakAsync(speach_sec9)
                    End If
                    If sound Then
                        sound_abspielen(sounddatei(21))
                    End If
                End If

                If zwatch.Seconds = 8 And sec8 = False Then
                    syn.SpeakAsyncCancelAll()
                    sec8 = True
                    If sprache Or soundsprache Then
                        syn.SpeakAsync(speach_sec8)
                    End If
                    If sound Then
                        sound_abspielen(sounddatei(22))
                    End If
                End If

                If zwatch.Seconds = 7 And sec7 = False Then
                    syn.SpeakAsyncCancelAll()
                    sec7 = True
                    If sprache Or soundsprache Then
                        syn.SpeakAsync(speach_sec7)
                    End If
                    If sound Then
                        sound_abspielen(sounddatei(23))
                    End If
                End If

                If zwatch.Seconds = 6 And sec6 = False Then
                    syn.SpeakAsyncCancelAll()
                    sec6 = True
                    If sprache Or soundsprache Then
                        syn.SpeakAsync(speach_sec6)
                    End If
                    If sound Then
                        sound_abspielen(sounddatei(24))
                    End If
                End If

                If zwatch.Seconds = 5 And sec5 = False Then
                    syn.SpeakAsyncCancelAll()
                    sec5 = True
                    If sprache Or soundsprache Then
                        syn.SpeakAsync(speach_sec5)
                    End If
                    If sound Then
                        sound_abspielen(sounddatei(25))
                    End If
                End If

                If zwatch.Seconds = 4 And sec4 = False Then
                    syn.SpeakAsyncCancelAll()
                    sec4 = True
                    If sprache Or soundsprache Then
                        syn.SpeakAsync(speach_sec4)
                    End If
                    If sound Then
                        sound_abspielen(sounddatei(26))
                    End If
                End If

                If zwatch.Seconds = 3 And sec3 = False Then
                    syn.SpeakAsyncCancelAll()
                    sec3 = True
                    If sprache Or soundsprache Then
                        syn.SpeakAsync(speach_sec3)
                    End If
                    If sound Then
                        sound_abspielen(sounddatei(27))
                    End If
                End If

                If zwatch.Seconds = 2 And sec2 = False Then
                    syn.SpeakAsyncCancelAll()
                    sec2 = True
                    If sprache Or soundsprache Then
                        syn.SpeakAsync(speach_sec2)
                    End If
                    If sound Then
                        sound_abspielen(sounddatei(28))
                    End If
                End If

                If zwatch.Seconds = 1 And sec1 = False Then
                    syn.SpeakAsyncCancelAll()
                    sec1 = True
                    If sprache Or soundsprache Then
                        syn.SpeakAsync(speach_sec1)
                    End If
                    If sound Then
                        sound_abspielen(sounddatei(29))
                    End If
                End If

            End If
        End If

    End Sub

    ''' <summary>
    ''' Aborts the running heat. It stops early-start detection and, with Messhardware 2, the CU
    ''' start-key timer, and sends the CU its command. It then silences speech, switches the light
    ''' outputs, calls bahnstrom with 0, closes the penalty form, restores the saved heat data and
    ''' closes this screen.
    ''' </summary>
    Private Sub btn_Lauf_abbrechen_Click(sender As Object, e As EventArgs) Handles btn_Lauf_abbrechen.Click
        tmr_Frühstarterkennung.Stop()
        If Messhardware = 2 Then
            tmr_CU_Starttaste_2.Stop()
            Form1.SerialPort_cu.WriteLine(Chr(34) & "=101" & Chr(36))
        End If

        syn.SpeakAsyncCancelAll()
        tmr_Ampelblinken_1.Stop()
        tmr_Ampelblinken_2.Stop()
        ampel_schalten("A0", "aus")
        ampel_schalten("A6", "aus")
        ampel_schalten("C", "aus")
        bahnstrom(0, "ein")
        form_Strafzeiten.Close()
        Rennen_letzter_Lauf.Clear()

        ' Rebuilds Rennen_letzter_Lauf with one blank entry per entry of Rennen_letzter_Lauf2,
        ' each taking its colours and best time from Strecke at the same index, so Strecke needs
        ' at least that many entries. Instanz_Rennklasse_duplizieren fills only the entries from
        ' index 1 on; index 0 keeps the blank values.
        For i As Integer = 0 To Rennen_letzter_Lauf2.Count - 1
            Rennen_letzter_Lauf.Add(New kl_laufendes_Rennen(False, New List(Of TimeSpan), New List(Of TimeSpan), New List(Of TimeSpan), 0, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, New kl_Fahrer("", "", "", 0), New kl_Fahrzeug("", "", "", "", "", 0, 0, 0, "", 0, 0, 0),
                    New kl_Spur(0, False, Strecke(i).Farbe, Strecke(i).Schriftfarbe, "", Strecke(i).Bestzeit, New List(Of Double)), Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, New List(Of TimeSpan), New List(Of TimeSpan)))
            If i > 0 Then
                Instanz_Rennklasse_duplizieren(Rennen_letzter_Lauf(i), Rennen_letzter_Lauf2(i))
            End If
        Next

        ' An abort outside a real race (continuous training or no race) returns to "kein"; any
        ' other state becomes "laufabbruch".
        If rennstatus = "dauertraining" Or rennstatus = "kein" Then
            rennstatus = "kein"
        Else
            rennstatus = "laufabbruch"
        End If

        If sprache Or soundsprache Then
            syn.SpeakAsync(speach_LaufAbbruch)
        End If
        If sound Then
            sound_abspielen(sounddatei(5))
        End If

        ' Form1 is enabled again and both repeat flags are cleared, so the aborted heat is neither
        ' repeated nor auto-started as the next interval.
        Form1.Enabled = True
        Lauf_wiederholen = False
        autostart_intervalltraining = False

        Me.Close()
    End Sub

    ''' <summary>
    ''' Starts the heat countdown. Messhardware decides the path: below 2 runs the on-screen and
    ''' output light sequence, while 2 with an open CU port sends the serial start commands.
    ''' </summary>
    Private Sub btn_Lauf_starten_Click(sender As Object, e As EventArgs) Handles btn_Lauf_starten.Click
        btn_einfahren_starten.Visible = False
        If aktuelles_Rennen.Rennart2 = "Intervalltraining" Then
            autostart_intervalltraining = True
        End If

        lbl_pos1.Text = PosAnzeige(1)
        lbl_pos2.Text = PosAnzeige(2)
        lbl_pos3.Text = PosAnzeige(3)
        lbl_pos4.Text = PosAnzeige(4)
        lbl_pos5.Text = PosAnzeige(5)
        lbl_pos6.Text = PosAnzeige(6)

        If Messhardware = 2 And Form1.SerialPort_cu.IsOpen = True Then
            Dim digibefehl As String = ""
            ' For each lane, CU_Befehl_berechnen builds the command into digibefehl, which is sent
            ' twice, 20 ms apart.
            For i As Integer = 1 To aktuelles_Rennen.Anzahl_Spuren
                CU_Befehl_berechnen("6", Rennen(i).Spur.ID - 1, PosAnzeige(i), "1", digibefehl)
                Form1.SerialPort_cu.WriteLine(digibefehl)
                Thread.Sleep(20)
                Form1.SerialPort_cu.WriteLine(digibefehl)
            Next
        End If

        If Messhardware < 2 Then
            ' Reads whatever is pending on the serial line and throws it away, so old data is not
            ' parsed as a sensor hit once polling starts.
            RxData = ReceiveSerialData()
            RxData = ""

            tmr_Ampelblinken_1.Stop()
            tmr_Ampelblinken_2.Stop()
            ampel_schalten("A0", "aus")
            ampel_schalten("A6", "aus")
            ampel_schalten("C", "aus")

            pan_Ampel.Visible = True
            ' Starts the one-shot chain R1, R2, R3, R4, R5, Grün that lights the five red lamps in
            ' turn.
            tmr_Ampel_R1.Start()

            tmr_Hardwareabfrage.Start()
            tmr_Frühstarterkennung.Start()
            bahnstrom(0, "ein")
            ampel_schalten("A0", "aus")
        End If

        If Messhardware = 2 And Form1.SerialPort_cu.IsOpen = True Then
            tmr_Frühstarterkennung.Start()
            ' digital_Start moves from 0 to 1 here and any other value is kept; the start-key
            ' timer starts only when the value is 1.
            If digital_Start = 0 Then
                digital_Start = 1
            End If
            Thread.Sleep(100)
            Form1.SerialPort_cu.WriteLine(Chr(34) & "T2P" & Chr(36))
            If digital_Start = 1 Then
                tmr_CU_Starttaste_2.Start()
            End If
        End If

        btn_Lauf_starten.Enabled = False

        ' Clearing every lane's Sensor flag means only hits after this click count for early-start
        ' detection.
        For j = 1 To aktuelles_Rennen.Anzahl_Spuren
            Rennen(j).Sensor = False
        Next

        If sprache Or soundsprache Then
            syn.SpeakAsync(speach_AnDieFahrzeuge)
        End If
        If sound Then
            sound_abspielen(sounddatei(1))
        End If
    End Sub

    Public Sub sound_abspielen(soundname As String)
        ' A missing sound file or a playback error is ignored, so the race goes on silently. Mono
        ' opens the file only in the background, where a missing one would end the program, so
        ' only an existing file is handed on.
        On Error GoTo L0
        If IO.File.Exists(strSoundPfad & "\" & strSoundKurzPfad & "\" & soundname) Then My.Computer.Audio.Play(strSoundPfad & "\" & strSoundKurzPfad & "\" & soundname)
L0:
    End Sub

    Public Sub ampelbild_laden(ByRef bild As PictureBox, Bildname As String)
        ' A missing light image leaves the old picture in place. Slashes: Mono's image loader
        ' (libgdiplus) does not read backslash paths.
        On Error GoTo L0
        bild.Load((strSystemPfad & "\Ampel\" & Bildname).Replace("\", "/"))
L0:
    End Sub

    ''' <summary>
    ''' Each tick from R1 to R5 stops its own timer so it fires once, plays sound 8, switches output
    ''' A1 to A5 on with the matching red lamp image, and starts the next timer. R5 hands over to
    ''' tmr_Ampel_Grün.
    ''' </summary>
    Private Sub tmr_Ampel_R1_Tick(sender As Object, e As EventArgs) Handles tmr_Ampel_R1.Tick
        tmr_Ampel_R1.Stop()
        sound_abspielen(sounddatei(8))
        ampel_schalten("A1", "ein")
        ampelbild_laden(pic_ampel1, "rot_an.gif")
        tmr_Ampel_R2.Start()
    End Sub

    Private Sub tmr_Ampel_R2_Tick(sender As Object, e As EventArgs) Handles tmr_Ampel_R2.Tick
        tmr_Ampel_R2.Stop()
        sound_abspielen(sounddatei(8))
        ampel_schalten("A2", "ein")
        ampelbild_laden(pic_ampel2, "rot_an.gif")
        tmr_Ampel_R3.Start()
    End Sub

    ''' <summary>
    ''' A restart after an interruption enters the chain here through tmr_Chaosampel, so only lamps
    ''' 3 to 5 count down again.
    ''' </summary>
    Private Sub tmr_Ampel_R3_Tick(sender As Object, e As EventArgs) Handles tmr_Ampel_R3.Tick
        tmr_Ampel_R3.Stop()
        sound_abspielen(sounddatei(8))
        ampel_schalten("A3", "ein")
        ampelbild_laden(pic_ampel3, "rot_an.gif")
        tmr_Ampel_R4.Start()
    End Sub

    Private Sub tmr_Ampel_R4_Tick(sender As Object, e As EventArgs) Handles tmr_Ampel_R4.Tick
        tmr_Ampel_R4.Stop()
        sound_abspielen(sounddatei(8))
        ampel_schalten("A4", "ein")
        ampelbild_laden(pic_ampel4, "rot_an.gif")
        tmr_Ampel_R5.Start()
    End Sub

    Private Sub tmr_Ampel_R5_Tick(sender As Object, e As EventArgs) Handles tmr_Ampel_R5.Tick
        tmr_Ampel_R5.Stop()
        sound_abspielen(sounddatei(8))
        ampel_schalten("A5", "ein")
        ampelbild_laden(pic_ampel5, "rot_an.gif")
        tmr_Ampel_Grün.Start()
    End Sub

    ''' <summary>
    ''' Green is reached only through this tick; Grün_Rennstart stops the timer.
    ''' </summary>
    Private Sub tmr_Ampel_Grün_Tick(sender As Object, e As EventArgs) Handles tmr_Ampel_Grün.Tick
        Grün_Rennstart()
    End Sub

    ''' <summary>
    ''' Switches to green and starts or resumes timing. Here the sound plays when sound or
    ''' soundsprache is set and speech runs only with sprache, the reverse of the other
    ''' announcements.
    ''' </summary>
    Private Sub Grün_Rennstart()
        ' digital_Start holds 3 from green until a pause sets it to 4.
        digital_Start = 3
        tmr_Ampel_Grün.Stop()
        syn.SpeakAsyncCancelAll()
        If sound Or soundsprache Then
            sound_abspielen(sounddatei(2))
        End If
        If sprache Then
            syn.SpeakAsync(speach_LosGehts)
        End If
        ampel_schalten("A0", "aus")
        ampel_schalten("C", "aus")
        ampel_schalten("A6", "ein")

        ampelbild_laden(pic_ampel1, "grün_an.gif")
        ampelbild_laden(pic_ampel2, "grün_an.gif")
        ampelbild_laden(pic_ampel3, "grün_an.gif")
        ampelbild_laden(pic_ampel4, "grün_an.gif")
        ampelbild_laden(pic_ampel5, "grün_an.gif")

        ' After an interruption (chaos True), each lane either gets its power back and its panel
        ' colour reset, or stays off for its penalty, and the main race timer is left as it is. On
        ' a normal start, Hauptrenntimer is enabled instead.
        If chaos Then
            chaoswatch.Stop()
            chaoswatch.Reset()
            tmr_Chaospuffer.Stop()
            For i As Integer = 1 To aktuelles_Rennen.Anzahl_Spuren

                ' And binds tighter than Or, so a lane stays unpowered when its Bahnstromtimer
                ' already runs, or when Chaos_Strafe is 0 and its penalty box is checked. A
                ' checked box is then consumed and starts the lane's Bahnstromtimer. Example:
                ' strafzeit 5 with Chaos_Strafe 0 leaves the box checked through the restart, so
                ' here the lane waits on its timer instead of getting power.
                If Bahnstromtimer(i).Enabled = True Or aktuelles_Rennen.Chaos_Strafe = 0 And strafcheckbox(i) = True Then
                    If strafcheckbox(i) = True Then
                        Bahnstromtimer(i).Enabled = True
                        strafcheckbox(i) = False
                    End If
                Else
                    bahnstrom(Rennen(i).Spur.ID, "ein")

                    Select Case i
                        Case 1
                            pan_Spur1.BackColor = Farbe_Hintergrund
                        Case 2
                            pan_Spur2.BackColor = Farbe_Hintergrund
                        Case 3
                            pan_Spur3.BackColor = Farbe_Hintergrund
                        Case 4
                            pan_Spur4.BackColor = Farbe_Hintergrund
                        Case 5
                            pan_Spur5.BackColor = Farbe_Hintergrund
                        Case 6
                            pan_Spur6.BackColor = Farbe_Hintergrund
                    End Select
                End If

            Next
        Else
            Hauptrenntimer.Enabled = True
        End If

        ' On the first green only, the startzeit of every entry from index 0 up to Anzahl_Spuren
        ' is set to watch.Elapsed before watch starts, which is the clock value at green. Lanes
        ' caught in an early start get their Bahnstromtimer enabled.
        If erster_Rennstart = True Then
            For i As Integer = 0 To aktuelles_Rennen.Anzahl_Spuren
                Rennen(i).startzeit = watch.Elapsed
                If frühstart_intern(i) = True Then Bahnstromtimer(i).Enabled = True
            Next
            erster_Rennstart = False
        End If

        ' chaos is cleared only after the lane loop above has read it. Stopping early-start
        ' detection here ends the window that began at the start click.
        watch.Start()
        tmr_Ampel_aus.Start()
        chaos = False
        tmr_Frühstarterkennung.Stop()
        ' With Option Compare Text, Rennart2 "Dauertraining" matches in any case; that mode is
        ' tracked as "dauertraining".
        rennstatus = "begonnen"
        If aktuelles_Rennen.Rennart2 = "Dauertraining" Then
            rennstatus = "dauertraining"
        End If
    End Sub

    ''' <summary>
    ''' One-shot: hides the light panel, enables the end and pause buttons and gives the pause
    ''' button focus so it can be pressed from the keyboard.
    ''' </summary>
    Private Sub tmr_Ampel_aus_Tick(sender As Object, e As EventArgs) Handles tmr_Ampel_aus.Tick
        tmr_Ampel_aus.Stop()
        pan_Ampel.Visible = False
        btn_Lauf_beenden.Enabled = True
        btn_Chaos_Pause.Enabled = True
        btn_Chaos_Pause.Select()
    End Sub

    ''' <summary>
    ''' Toggles the interruption. Every click is ignored while tmr_Chaospuffer runs, which keeps a
    ''' double click from pausing and restarting at once. Only a running race ("begonnen" or
    ''' "dauertraining") can be paused.
    ''' </summary>
    Private Sub btn_Chaos_Pause_Click(sender As Object, e As EventArgs) Handles btn_Chaos_Pause.Click
        If tmr_Chaospuffer.Enabled = False Then
            If chaos = False Then
                If rennstatus = "begonnen" Or rennstatus = "dauertraining" Then
                    syn.SpeakAsyncCancelAll()
                    ' On the CU, "T2P" is sent only when digital_Start is not already 4, so a
                    ' repeated pause does not send it twice.
                    If Messhardware = 2 And Form1.SerialPort_cu.IsOpen = True Then
                        If digital_Start <> 4 Then
                            Form1.SerialPort_cu.WriteLine(Chr(34) & "T2P" & Chr(36))
                        End If
                        digital_Start = 4
                    End If
                    tmr_Chaospuffer.Start()
                    chaoswatch.Restart()
                    ' Stopping watch freezes race time and zwatch during the pause, while
                    ' chaoswatch measures the pause itself.
                    watch.Stop()
                    bahnstrom(0, "aus")
                    ampel_schalten("A0", "ein")
                    ampel_schalten("A6", "aus")
                    ampel_schalten("C", "ein")
                    chaos = True
                    If sprache Or soundsprache Then
                        syn.SpeakAsync(speach_Laufunterbrechung)
                    End If
                    If sound Then
                        sound_abspielen(sounddatei(6))
                    End If
                    If aktuelles_Rennen.Chaosstrafzeit > 0 Then
                        form_Strafzeiten.Show()
                    End If

                    pan_Spur1.BackColor = Color.Yellow
                    pan_Spur2.BackColor = Color.Yellow
                    pan_Spur3.BackColor = Color.Yellow
                    pan_Spur4.BackColor = Color.Yellow
                    pan_Spur5.BackColor = Color.Yellow
                    pan_Spur6.BackColor = Color.Yellow
                End If
            Else
                ' Restart branch: the button stays disabled until tmr_Ampel_aus enables it after
                ' green. The penalty form's off button is clicked before the boxes are read.
                tmr_Chaospuffer.Start()
                btn_Chaos_Pause.Enabled = False
                form_Strafzeiten.btn_Strafzeiten_aus.PerformClick()

                ' Applies each checked penalty according to Chaos_Strafe. With 1, it adds a time
                ' penalty and clears the box. With 0, it adds strafzeit seconds to
                ' Stromunterbrechung and reports them, but leaves the box checked so
                ' Grün_Rennstart keeps that lane's power off. Example: strafzeit 5 gives
                ' TimeSpan(0, 0, 0, 5), which is 5 seconds. A strafzeit of 0 clears every box, so
                ' no lane is held back.
                For i As Integer = 1 To aktuelles_Rennen.Anzahl_Spuren
                    If aktuelles_Rennen.Chaos_Strafe = 1 And strafcheckbox(i) = True Then
                        Zeitstrafe(i, strafzeit)
                        strafcheckbox(i) = False
                    End If

                    If aktuelles_Rennen.Chaos_Strafe = 0 And strafcheckbox(i) = True Then
                        Dim Zeit As New TimeSpan(0, 0, 0, strafzeit)
                        Rennen(i).Stromunterbrechung = Rennen(i).Stromunterbrechung + Zeit
                        Strafzeiten_übertragen(i, strafzeit)
                    End If

                    If strafzeit = 0 Then
                        strafcheckbox(i) = False
                    End If
                Next

                btn_Strafzeiten.Enabled = True
                btn_Strafzeiten.Visible = False
                If sprache Or soundsprache Then
                    syn.SpeakAsync(speach_Neustart)
                End If
                If sound Then
                    sound_abspielen(sounddatei(7))
                End If
                pan_Ampel.Visible = True

                ' With the CU, "T2P" is sent unless digital_Start is 5 or more, and the state
                ' becomes 2. Otherwise lamps 1 and 2 show red, outputs A3 to A5 go off, and
                ' tmr_Chaosampel later restarts the chain at R3.
                If Messhardware = 2 And Form1.SerialPort_cu.IsOpen = True Then
                    If digital_Start < 5 Then
                        Form1.SerialPort_cu.WriteLine(Chr(34) & "T2P" & Chr(36))
                    End If
                    digital_Start = 2
                Else
                    ampelbild_laden(pic_ampel1, "rot_an.gif")
                    ampelbild_laden(pic_ampel2, "rot_an.gif")
                    ampel_schalten("A5", "aus")
                    ampel_schalten("A4", "aus")
                    ampel_schalten("A3", "aus")
                    tmr_Chaosampel.Start()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' One-shot lock: it only needs to be running to block btn_Chaos_Pause.
    ''' </summary>
    Private Sub tmr_Chaospuffer_Tick(sender As Object, e As EventArgs) Handles tmr_Chaospuffer.Tick
        tmr_Chaospuffer.Stop()
    End Sub

    ''' <summary>
    ''' Polling tick started with the light sequence. For Messhardware 1, new serial data is
    ''' appended to RxData, so a message split across reads is joined before RxData_zerlegen and
    ''' werte_zerlegen_analog parse it. Sensor events are skipped while einfahren_gestartet is True.
    ''' </summary>
    Private Sub tmr_Hardwareabfrage_Tick(sender As Object, e As EventArgs) Handles tmr_Hardwareabfrage.Tick
        If Messhardware = 1 Then
            RxData = RxData & ReceiveSerialData()
            RxData_zerlegen()
            werte_zerlegen_analog()
        End If
        If einfahren_gestartet = False Then
            Sensorevent_auswerten()
        End If
    End Sub

    Private Sub tmr_Chaosampel_Tick(sender As Object, e As EventArgs) Handles tmr_Chaosampel.Tick
        tmr_Chaosampel.Stop()
        tmr_Ampel_R3.Start()
    End Sub

    ''' <summary>
    ''' Runs from the start click until green or abort. Each lane is penalised once: frühstart(i)
    ''' blocks repeats, and Sensor is cleared.
    ''' </summary>
    Private Sub tmr_Frühstarterkennung_Tick(sender As Object, e As EventArgs) Handles tmr_Frühstarterkennung.Tick
        For i As Integer = 1 To aktuelles_Rennen.Anzahl_Spuren
            If Rennen(i).Sensor = True And frühstart(i) = False Then
                If sprache Or soundsprache Then
                    syn.SpeakAsync(Rennen(i).Fahrer.Name & speach_Frühstart)
                End If
                If sound Then
                    sound_abspielen(sounddatei(13))
                End If

                frühstart(i) = True
                Rennen(i).Sensor = False

                ' Except under penalty 4, the false start is logged like a lap, with its
                ' timestamp, a lap time of timestamp minus startzeit and a zero correction.
                If aktuelles_Rennen.Frühstart_Strafe <> 4 Then
                    Rennen(i).Timestamp.Add(timestamp(i))
                    Rennen(i).Rundenzeit.Add(timestamp(i) - Rennen(i).startzeit)
                    Rennen(i).Korrekturzeit.Add(Nullzeit)
                    ' Like a counted lap, the logged hit gets its sector slots.
                    If aktuelles_Rennen.Anzahl_Sektoren >= 1 Then Rennen(i).Sektorzeit1.Add(Nullzeit)
                    If aktuelles_Rennen.Anzahl_Sektoren = 2 Then Rennen(i).Sektorzeit2.Add(Nullzeit)
                End If

                spuranzeige_einfärben(i)
                Rennen(i).Frühstart = True
                ' frühstart_intern is read at the first green, which then enables this lane's
                ' Bahnstromtimer.
                frühstart_intern(i) = True

                ' Frühstart_Strafe picks the penalty. 1 disqualifies, 2 calls Stromunterbrechung
                ' and 3 calls Zeitstrafe, both with Frühstart_Strafdauer, and 4 marks a lap
                ' deduction. Any other value only flags the start.
                Select Case aktuelles_Rennen.Frühstart_Strafe
                    Case 1
                        Disqualifikation(i, False)
                    Case 2
                        Stromunterbrechung(i, aktuelles_Rennen.Frühstart_Strafdauer)
                    Case 3
                        Zeitstrafe(i, aktuelles_Rennen.Frühstart_Strafdauer)
                    Case 4
                        Strafe_Rundenabzug(i) = True
                End Select
            End If

        Next
    End Sub

    ''' <summary>
    ''' Starts the refuel sound loop only when it is not already running, so several lanes
    ''' refuelling at once share one loop.
    ''' </summary>
    Private Sub Tanksound_abspielen()
        If tmr_Tanksound_abspielen.Enabled = False Then
            sound_abspielen(sounddatei(32))
            tmr_Tanksound_abspielen.Start()
        End If
    End Sub

    ''' <summary>
    ''' Replays the sound on each tick while any of the six fill timers runs, and stops itself once
    ''' all are idle.
    ''' </summary>
    Private Sub Tmr_Tanksound_abspielen_Tick(sender As Object, e As EventArgs) Handles tmr_Tanksound_abspielen.Tick
        If tmr_Tankfüllen1.Enabled = False And tmr_Tankfüllen2.Enabled = False And tmr_Tankfüllen3.Enabled = False And tmr_Tankfüllen4.Enabled = False And tmr_Tankfüllen5.Enabled = False And tmr_Tankfüllen6.Enabled = False Then
            tmr_Tanksound_abspielen.Stop()
        Else
            sound_abspielen(sounddatei(32))
        End If
    End Sub

    ''' <summary>
    ''' Adds Tank_Füllrate per tick while the level is below Tankvolumen and no pause is on; during
    ''' chaos the level holds but the timer keeps ticking. Overshoot is clamped: with volume 100,
    ''' rate 7 and level 98 the level reaches 105, is set to 100, and the timer stops.
    ''' </summary>
    Private Sub tmr_Tankfüllen1_Tick(sender As Object, e As EventArgs) Handles tmr_Tankfüllen1.Tick
        If Rennen(1).Fahrzeug.Füllstand < Rennen(1).Fahrzeug.Tankvolumen And chaos = False Then
            Rennen(1).Fahrzeug.Füllstand = Rennen(1).Fahrzeug.Füllstand + aktuelles_Rennen.Tank_Füllrate
        End If

        If Rennen(1).Fahrzeug.Füllstand >= Rennen(1).Fahrzeug.Tankvolumen Then
            Rennen(1).Fahrzeug.Füllstand = Rennen(1).Fahrzeug.Tankvolumen
            tmr_Tankfüllen1.Stop()
        End If

        lbl_tank1.Text = Rennen(1).Fahrzeug.Füllstand.ToString
    End Sub

    ''' <summary>
    ''' One-shot wait before filling starts; a disqualified or finished driver gets no refuel.
    ''' </summary>
    Private Sub tmr_Tankwarten1_Tick(sender As Object, e As EventArgs) Handles tmr_Tankwarten1.Tick
        tmr_Tankwarten1.Stop()
        If Rennen(1).Disqualifikation = False And fahrer_rennende(1) = False Then
            Tanksound_abspielen()
            tmr_Tankfüllen1.Start()
        End If
    End Sub

    ''' <summary>
    ''' Same as lane 1, for lane 2's car and label.
    ''' </summary>
    Private Sub tmr_Tankfüllen2_Tick(sender As Object, e As EventArgs) Handles tmr_Tankfüllen2.Tick
        If Rennen(2).Fahrzeug.Füllstand < Rennen(2).Fahrzeug.Tankvolumen And chaos = False Then
            Rennen(2).Fahrzeug.Füllstand = Rennen(2).Fahrzeug.Füllstand + aktuelles_Rennen.Tank_Füllrate
        End If

        If Rennen(2).Fahrzeug.Füllstand >= Rennen(2).Fahrzeug.Tankvolumen Then
            Rennen(2).Fahrzeug.Füllstand = Rennen(2).Fahrzeug.Tankvolumen
            tmr_Tankfüllen2.Stop()
        End If

        lbl_tank2.Text = Rennen(2).Fahrzeug.Füllstand.ToString
    End Sub

    ''' <summary>
    ''' Same wait as lane 1, for lane 2.
    ''' </summary>
    Private Sub tmr_Tankwarten2_Tick(sender As Object, e As EventArgs) Handles tmr_Tankwarten2.Tick
        tmr_Tankwarten2.Stop()
        If Rennen(2).Disqualifikation = False And fahrer_rennende(2) = False Then
            Tanksound_abspielen()
            tmr_Tankfüllen2.Start()
        End If
    End Sub

End Class
