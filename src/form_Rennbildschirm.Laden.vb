Option Compare Text

Imports System.Threading
Imports System.IO.Ports

Partial Public Class form_Rennbildschirm
    Inherits System.Windows.Forms.Form

    'Rücksetzlogik der Timerzähler über die PC- Keyboardtasten F1 - F6
    Private Sub Form_Rennbildschirm_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        'Aufruf Unterroutine Rücksetzung Spurnummer wenn F1 bis F6 gedrückt wurde.
        If e.KeyCode >= 112 And e.KeyCode <= 117 And rennstatus = "dauertraining" Then
            rücksetzung_spurnummer(e.KeyCode)
            ' Leaving here keeps a function key from also being matched against the sensor key
            ' assignments below.
            Exit Sub
        End If
        '----- Tasten der Tastatur als Sensoreingang von TimeLight simulieren -------
        'Numlock 1 - 6
        If e.KeyCode = Keys.NumPad1 Then Sensorevent(1) = True
        If e.KeyCode = Keys.NumPad2 Then Sensorevent(2) = True
        If e.KeyCode = Keys.NumPad3 Then Sensorevent(3) = True
        If e.KeyCode = Keys.NumPad4 Then Sensorevent(4) = True
        If e.KeyCode = Keys.NumPad5 Then Sensorevent(5) = True
        If e.KeyCode = Keys.NumPad6 Then Sensorevent(6) = True
        'Zugeordnete Tasten aller Sensoren prüfen
        For i = 0 To 44
            ' This check runs in addition to the numpad keys above. A key assigned to sensor slot
            ' i sets Sensorevent(i + 1), so the events cover 1 to 45, and one key can trigger
            ' several sensors.
            If e.KeyCode = Taste_Sensorart(i) Then Sensorevent(i + 1) = True
        Next
        '---------------------------------------------------------------------------------
    End Sub

    'Rücksetzlogik der Timerzähler über die PC- Keyboardtasten F1 - F6
    Private Sub rücksetzung_spurnummer(spurnummer As Integer)
        ' F1 to F6 arrive as key codes 112 to 117, so subtracting 111 gives the lane number 1 to
        ' 6. For example, F3 (114) gives lane 3.
        Dim i As Integer = spurnummer - 111 'Funktionstasten wurden zu Spurnummer konvertiert
        '------------- Spuren zurücksetzen und UI zurücksetzen. Logik getrennt wg. differenzierung dauertraining --------------------
        'Auf Spur gedrückt ist ein Fahrzeug unterwegs? trifft zu wenn die Taste F1-F6 im Dauertraining gedrückt wird.
        If T_Sensor(i) > 0 Then
            'Runden, Zeitstempel, etc. zurücksetzen.
            Rennen(T_Sensor(i)).Timestamp.Clear()
            Rennen(T_Sensor(i)).Rundenzeit.Clear()
            Rennen(T_Sensor(i)).Korrekturzeit.Clear()
            Rennen(T_Sensor(i)).schnellste_Index = 0
            Rennen(T_Sensor(i)).schnellste_Zeit = New TimeSpan(0, 0, 0, 0, 0)
            Rennen(T_Sensor(i)).Sektorzeit1.Clear()
            Rennen(T_Sensor(i)).Sektorzeit2.Clear()
            ' The tank is refilled to the full volume of the car.
            Rennen(T_Sensor(i)).Fahrzeug.Füllstand = Rennen(T_Sensor(i)).Fahrzeug.Tankvolumen 'Startfüllstand der Rennserie.
            Rennen(T_Sensor(i)).Sensor = False 'neu 20.08.2024
            'Auszuführende Zähler Timer zurückstellen.
            Stromstrafzähler(T_Sensor(i)) = 0
            frühstart_intern(T_Sensor(i)) = False
            zähler(T_Sensor(i)) = 0
            ' -1 is the same start value that Load gives zähler2 for every lane.
            zähler2(T_Sensor(i)) = -1
            frühstart(T_Sensor(i)) = False
            timestamp(T_Sensor(i)) = New TimeSpan(0, 0, 0, 0, 0)
            fahrer_rennende(T_Sensor(i)) = False
            h_laufendezeit(T_Sensor(i)) = New TimeSpan(0, 0, 0, 0, 0)
            'Strafen und Tanken zurücksetzen
            Strafe_Rundenabzug(T_Sensor(i)) = False
            Tanken_Tankfüllen(T_Sensor(i)) = False
            strafcheckbox(T_Sensor(i)) = False
            bereits_getankt(T_Sensor(i)) = False
            '------------- jetzt UI zurücksetzen. Logik getrennt wg. differenzierung dauertraining -------------
            Select Case T_Sensor(i)
                ' The display lane is chosen by the value of T_Sensor(i). Values outside 1 to 6
                ' leave the labels untouched.
                Case 1
                    pan_spuranzeige1.BackColor = pan_Spur1.BackColor
                    pan_spurbilder1.BackColor = pan_Spur1.BackColor
                    lbl_zähler1.Text = "0"
                    lbl_tank1.Text = Rennen(T_Sensor(i)).Fahrzeug.Füllstand
                    ' "X000X" stays in the last and best lap labels until a new lap time is
                    ' written.
                    lbl_letzteRunde1.Text = "X000X"
                    lbl_besteRunde1.Text = "X000X" 'Neu
                Case 2
                    pan_spuranzeige2.BackColor = pan_Spur2.BackColor
                    pan_spurbilder2.BackColor = pan_Spur2.BackColor
                    lbl_zähler2.Text = "0"
                    lbl_tank2.Text = Rennen(T_Sensor(i)).Fahrzeug.Füllstand
                    lbl_letzteRunde2.Text = "X000X"
                    lbl_besteRunde2.Text = "X000X" 'Neu
                Case 3
                    pan_spuranzeige3.BackColor = pan_Spur3.BackColor
                    pan_spurbilder3.BackColor = pan_Spur3.BackColor
                    lbl_zähler3.Text = "0"
                    lbl_tank3.Text = Rennen(T_Sensor(i)).Fahrzeug.Füllstand
                    lbl_letzteRunde3.Text = "X000X"
                    lbl_besteRunde3.Text = "X000X" 'Neu
                Case 4
                    pan_spuranzeige4.BackColor = pan_Spur4.BackColor
                    pan_spurbilder4.BackColor = pan_Spur4.BackColor
                    lbl_zähler4.Text = "0"
                    lbl_tank4.Text = Rennen(T_Sensor(i)).Fahrzeug.Füllstand
                    lbl_letzteRunde4.Text = "X000X"
                    lbl_besteRunde4.Text = "X000X" 'Neu
                Case 5
                    pan_spuranzeige5.BackColor = pan_Spur5.BackColor
                    pan_spurbilder5.BackColor = pan_Spur5.BackColor
                    lbl_zähler5.Text = "0"
                    lbl_tank5.Text = Rennen(T_Sensor(i)).Fahrzeug.Füllstand
                    lbl_letzteRunde5.Text = "X000X"
                    lbl_besteRunde5.Text = "X000X" 'Neu
                Case 6
                    pan_spuranzeige6.BackColor = pan_Spur6.BackColor
                    pan_spurbilder6.BackColor = pan_Spur6.BackColor
                    lbl_zähler6.Text = "0"
                    lbl_tank6.Text = Rennen(T_Sensor(i)).Fahrzeug.Füllstand
                    lbl_letzteRunde6.Text = "X000X"
                    lbl_besteRunde6.Text = "X000X" 'Neu
            End Select
        End If
    End Sub

    Private Sub frm_Rennbildschirm_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        'Wenn eine offene Frühstart-Serie mit der Testfunktiom 10% Frühstartverzögerung stattgefunden hat, so muss der Timer hier zum Rennstart gestoppt werden.
        'Wurde er in der Form1 aktiviert.
        tmr_Frühstarterkennung.Stop()

        'Unten die Routinen zur Einfahren des Startsignals übernehmen.
        digital_Start = 1
        lbl_Frühstart.Visible = False

        ' An early start that is still pending from before is cleared here.
        cu_frühstart = False 'Wenn noch ein offener Frühstart anliegt, freien Start erst wieder zulassen.

        'Label Einfahrphase ein- ausblenden.

        If einfahren = "runden" Or einfahren = "minuten" Then
            ' The start button for the warm-up phase appears only for warm-up by laps or by
            ' minutes.
            btn_einfahren_starten.Visible = True
        Else
            btn_einfahren_starten.Visible = False

        End If

        'Initiale Startvorgaben.
        einfahrrunden = einfahren_runden + 1
        ' Like the lap count above, the minute count is set one higher. A setting of 5 minutes
        ' gives 6:00.
        einfahrminuten = New TimeSpan(0, 0, einfahren_minuten + 1, 0, 0)
        einfahren_endefeststellung = 0
        ' All countdown flags start false each time the screen opens.
        min5 = False
        min2 = False
        min1 = False
        sec50 = False
        sec40 = False
        sec30 = False
        sec20 = False
        sec10 = False
        sec9 = False
        sec8 = False
        sec7 = False
        sec6 = False
        sec5 = False
        sec4 = False
        sec3 = False
        sec2 = False
        sec1 = False


        ' This comparison is case-insensitive as well, under Option Compare Text.
        If aktuelles_Rennen.Rennart2 = "Dauertraining" Then
            lbl_uhr2.Visible = False
        Else
            lbl_uhr2.Visible = True
        End If

        'Sensorevents zurücksetzen.
        For i = 0 To 45
            Sensorevent(i) = False
        Next

        ' For example, Rennart "Runden" gives "… / Rundenrennen".
        lbl_Rennart.Text = aktuelles_Rennen.Rennart2 + " / " + aktuelles_Rennen.Rennart + "rennen"

        'Timer zuordnen
        Bahnstromtimer(1) = tmr_StromStrafe1
        Bahnstromtimer(2) = tmr_StromStrafe2
        Bahnstromtimer(3) = tmr_StromStrafe3
        Bahnstromtimer(4) = tmr_StromStrafe4
        Bahnstromtimer(5) = tmr_StromStrafe5
        Bahnstromtimer(6) = tmr_StromStrafe6

        Tanken_ein(1) = tmr_Tankwarten1
        Tanken_ein(2) = tmr_Tankwarten2
        Tanken_ein(3) = tmr_Tankwarten3
        Tanken_ein(4) = tmr_Tankwarten4
        Tanken_ein(5) = tmr_Tankwarten5
        Tanken_ein(6) = tmr_Tankwarten6

        Tanken_aus(1) = tmr_Tankfüllen1
        Tanken_aus(2) = tmr_Tankfüllen2
        Tanken_aus(3) = tmr_Tankfüllen3
        Tanken_aus(4) = tmr_Tankfüllen4
        Tanken_aus(5) = tmr_Tankfüllen5
        Tanken_aus(6) = tmr_Tankfüllen6

        'Da der Zeiger im Empfangspuffer nach dem Fenster-Reset noch steht, Puffer auslesen und löschen.
        'Sonst kommen vor Renstart schon Sensoreignisse hinein!
        If Messhardware = 1 Then
            ' The serial buffer is read only for Messhardware 1, and the data read is thrown away.
            ' RxData is then cleared for every hardware type.
            RxData = ReceiveSerialData()
        End If
        RxData = ""


        'Hauptfenster deaktivieren, damit keine Schaltflächen mehr angeklickt werden können.
        Form1.Enabled = False

        sound_abspielen(sounddatei(8))

        'Uhrlabel leeren, falls das Protokoll beim Ausstieg aus Rennen noch gefüllt ist.
        uhrlabel(1) = ""
        uhrlabel(2) = "" 'Neu 06.06.2025
        'Spurnummerierung hochsetzen.
        Dim index As Integer = 0

        ' ---- Anzahl Sensoren hochsetzen, entsprechend der Startspurnummer. Falls nur Rennen auf hinteren Spuren stattfinden ---
        'Siehe auch ensprechende Routine in Form 1, sonst werden die Timer Einstellungen nicht wie gewünscht ausgeführt.
        For i = 0 To 6
            ' This loop also covers index 0, which is never shown as a lane.
            PosAnzeige(i) = i
            tanksound(i) = False

            'Strafzeiten entsprechend übergeben.
            Strafzeiten_übertragen(i, aktuelles_Rennen.Frühstart_Strafdauer)

            'Auszuführende Strafzähler Timer zurückstellen.
            Stromstrafzähler(i) = 0

            frühstart_intern(i) = False
            zähler2(i) = -1
            frühstart(i) = False

            timestamp(i) = New TimeSpan(0, 0, 0, 0, 0)
            fahrer_rennende(i) = False
            h_laufendezeit(i) = New TimeSpan(0, 0, 0, 0, 0)
            T_Sensor(i) = 0
            ' Running lanes are numbered one after another, so lanes that are not in use are
            ' skipped. If only lanes 3 and 4 run, T_Sensor(3) takes Rennen(1).Sensor_ID and
            ' T_Sensor(4) takes Rennen(2).Sensor_ID. Lanes that are not running keep 0.
            If Spur_im_Lauf(i) = True Then
                index = index + 1
                T_Sensor(i) = Rennen(index).Sensor_ID
            End If

            'Strafen und Tanken zurücksetzen
            Strafe_Rundenabzug(i) = False
            Tanken_Tankfüllen(i) = False
            strafcheckbox(i) = False
            bereits_getankt(i) = False
        Next

        'Sekundären Zähler auf 0 setzen, wenn nicht an der Ampel gestartet wird und Timestamps aus der letzten Session noch vorhanden sind. -----------------------------------------
        For i = 1 To aktuelles_Rennen.Anzahl_Spuren
            ' The secondary counter starts at 0 instead of -1 only for a start without the start
            ' lights when the lane still holds timestamps from the last session.
            If Start_an_Ampel = False And Rennen(i).Timestamp.Count > 0 Then zähler2(i) = 0
        Next

        'Spurpanels zunächst ausblenden.

        pan_Spur1.Visible = False
        pan_Spur2.Visible = False
        pan_Spur3.Visible = False
        pan_Spur4.Visible = False
        pan_Spur5.Visible = False
        pan_Spur6.Visible = False


        ' The tank labels are shown only when the race has an average tank time greater than zero.
        If aktuelles_Rennen.Tank_DurchschnittZeit > System.Convert.ToDecimal(0.00) Then
            lbl_tank1.Visible = True
            lbl_tank2.Visible = True
            lbl_tank3.Visible = True
            lbl_tank4.Visible = True
            lbl_tank5.Visible = True
            lbl_tank6.Visible = True
        Else
            lbl_tank1.Visible = False
            lbl_tank2.Visible = False
            lbl_tank3.Visible = False
            lbl_tank4.Visible = False
            lbl_tank5.Visible = False
            lbl_tank6.Visible = False
        End If

        Dim top As Double = 0.00
        Dim anzahl_ignorierte_spuren As Integer = aktuelles_Rennen.Anzahl_Spuren - 6

        'Panel Spuren abhängig von Spurnummer anders Anordnen, wenn weniger als 6 spuren zugelassen sind.
        If aktuelles_Rennen.Anzahl_Spuren < 6 Then
            If aktuelles_Rennen.Anzahl_Spuren = 1 Then
                ' With 1 lane, top is twice the panel height. Otherwise it is height / (lanes *
                ' 2). For example, height 120 with 3 lanes gives top 20: panel i moves down by 40
                ' * i and grows by 20.
                top = pan_Spur1.Height * 2
            Else
                top = pan_Spur1.Height / (aktuelles_Rennen.Anzahl_Spuren * 2)
            End If
            For i = 1 To aktuelles_Rennen.Anzahl_Spuren

                ' The panels are found by name in the form's own Controls collection, so they must
                ' sit directly on the form with the names pan_Spur1 to pan_Spur6.
                Controls("pan_Spur" & i.ToString).Top = Controls("pan_Spur" & i.ToString).Top + (top * i * 2)
                Controls("pan_Spur" & i.ToString).Height = Controls("pan_Spur" & i.ToString).Height + top
            Next
        End If

        'Fahrerlabels und Farben vorausstattelen. (Kpl. Rennen zum ersten Mal einheitlich gestalten.)
        Bildschirm_einstellen()
        ' Colour setting 2 is applied after Bildschirm_einstellen, so its colours come last.
        If farben = 2 Then farben_einstellen()

        ' Alle Fahrzeugbilder aktivert, und abhängig von der Sichtbarkeit der Einstellungen de/aktivieren.
        index = 5

        ' Every car picture is first made visible. The lane loop below hides each one again when
        ' car pictures are switched off.
        pic_Fahrzeug1.Visible = True
        pic_Fahrzeug2.Visible = True
        pic_Fahrzeug3.Visible = True
        pic_Fahrzeug4.Visible = True
        pic_Fahrzeug5.Visible = True
        pic_Fahrzeug6.Visible = True


        'Laufzeitbestzeiten je Spur laden.
        Fz_Bestzeiten.Clear()
        ' Entry 0 is a dummy, so that Fz_Bestzeiten(i) lines up with lane i. Each entry is seeded
        ' with nullzeit_59 and placeholder names before Fz_Bestzeiten_laden fills it.
        Fz_Bestzeiten.Add(New kl_Bestzeitanzeige(1, New List(Of kl_Bestzeiten)))
        Fz_Bestzeiten(0).Bestzeit.Add(New kl_Bestzeiten(nullzeit_59, "Fahrername", "Fahrzeugname", 0, "01.01.2000"))
        For i = 1 To aktuelles_Rennen.Anzahl_Spuren
            Fz_Bestzeiten.Add(New kl_Bestzeitanzeige(1, New List(Of kl_Bestzeiten)))
            Fz_Bestzeiten(i).Bestzeit.Add(New kl_Bestzeiten(nullzeit_59, "Fahrername", "Fahrzeugname", Rennen(i).Spur.ID, "01.01.2000"))
            Fz_Bestzeiten_laden(i)

            ' Only panels 1 to Anzahl_Spuren are shown again. The rest stay hidden from above.
            Controls("pan_Spur" & i.ToString).Visible = True
            Select Case i
                Case 1
                    lbl_Fahrername1.Text = Rennen(i).Fahrer.Name
                    Form1.fahrerbild_nächstes_Rennen(pic_Fahrer1, Rennen(i).Fahrer.Bild)
                    If Fahrzeugbilder_anzeigen = True Then
                        Form1.fahrzeugbild_laden_nächstes_Rennen(pic_Fahrzeug1, Rennen(i).Fahrzeug.Bild)
                    Else
                        pic_Fahrzeug1.Visible = False
                    End If
                    pan_spurbilder1.BackColor = pan_Spur1.BackColor 'Fahrerbildhintergrund auf Spurfarbe setzen.
                    pan_spuranzeige1.BackColor = pan_Spur1.BackColor
                    lbl_zähler1.BackColor = Rennen(i).Spur.Farbe
                    lbl_tank1.BackColor = Rennen(i).Spur.Farbe
                    lbl_zähler1.ForeColor = Rennen(i).Spur.Schriftfarbe
                    lbl_tank1.ForeColor = Rennen(i).Spur.Schriftfarbe
                    If aktuelles_Rennen.Tank_DurchschnittZeit > System.Convert.ToDecimal(0.00) Then lbl_tank1.Text = Rennen(i).Fahrzeug.Füllstand
                    lbl_zähler1.Text = zähler(1).ToString
                    ' The best lap from the last session is shown only when the race does not
                    ' start at the lights.
                    If Start_an_Ampel = False Then lbl_besteRunde1.Text = zeitausgabe_aufbereiten(Rennen(i).schnellste_Zeit) 'Labelinserquenz geändert. Display Best/Lastrunde weiter unten
                    ' The position label starts with the lane ID of the entry.
                    lbl_pos1.Text = Rennen(1).Spur.ID.ToString
                Case 2
                    lbl_Fahrername2.Text = Rennen(i).Fahrer.Name
                    Form1.fahrerbild_nächstes_Rennen(pic_Fahrer2, Rennen(i).Fahrer.Bild)
                    If Fahrzeugbilder_anzeigen = True Then
                        Form1.fahrzeugbild_laden_nächstes_Rennen(pic_Fahrzeug2, Rennen(i).Fahrzeug.Bild)
                    Else
                        pic_Fahrzeug2.Visible = False
                    End If
                    pan_spurbilder2.BackColor = pan_Spur2.BackColor 'Fahrerbildhintergrund auf Spurfarbe setzen.
                    pan_spuranzeige2.BackColor = pan_Spur2.BackColor 'neu.
                    lbl_zähler2.BackColor = Rennen(i).Spur.Farbe
                    lbl_tank2.BackColor = Rennen(i).Spur.Farbe
                    lbl_zähler2.ForeColor = Rennen(i).Spur.Schriftfarbe
                    lbl_tank2.ForeColor = Rennen(i).Spur.Schriftfarbe
                    If aktuelles_Rennen.Tank_DurchschnittZeit > System.Convert.ToDecimal(0.00) Then lbl_tank2.Text = Rennen(i).Fahrzeug.Füllstand
                    lbl_zähler2.Text = zähler(2).ToString
                    If Start_an_Ampel = False Then lbl_besteRunde2.Text = zeitausgabe_aufbereiten(Rennen(i).schnellste_Zeit) 'Labelinserquenz geändert. Display Best/Lastrunde weiter unten
                    lbl_pos2.Text = Rennen(2).Spur.ID.ToString
                Case 3
                    lbl_Fahrername3.Text = Rennen(i).Fahrer.Name
                    Form1.fahrerbild_nächstes_Rennen(pic_Fahrer3, Rennen(i).Fahrer.Bild)
                    If Fahrzeugbilder_anzeigen = True Then
                        Form1.fahrzeugbild_laden_nächstes_Rennen(pic_Fahrzeug3, Rennen(i).Fahrzeug.Bild)
                    Else
                        pic_Fahrzeug3.Visible = False
                    End If
                    pan_spurbilder3.BackColor = pan_Spur3.BackColor 'Fahrerbildhintergrund auf Spurfarbe setzen.
                    pan_spuranzeige3.BackColor = pan_Spur3.BackColor 'neu.
                    lbl_zähler3.BackColor = Rennen(i).Spur.Farbe
                    lbl_tank3.BackColor = Rennen(i).Spur.Farbe
                    lbl_zähler3.ForeColor = Rennen(i).Spur.Schriftfarbe
                    lbl_tank3.ForeColor = Rennen(i).Spur.Schriftfarbe
                    If aktuelles_Rennen.Tank_DurchschnittZeit > System.Convert.ToDecimal(0.00) Then lbl_tank3.Text = Rennen(i).Fahrzeug.Füllstand
                    lbl_zähler3.Text = zähler(3).ToString
                    If Start_an_Ampel = False Then lbl_besteRunde3.Text = zeitausgabe_aufbereiten(Rennen(i).schnellste_Zeit) 'Labelinserquenz geändert. Display Best/Lastrunde weiter unten
                    lbl_pos3.Text = Rennen(3).Spur.ID.ToString
                Case 4
                    lbl_Fahrername4.Text = Rennen(i).Fahrer.Name
                    Form1.fahrerbild_nächstes_Rennen(pic_Fahrer4, Rennen(i).Fahrer.Bild)
                    If Fahrzeugbilder_anzeigen = True Then
                        Form1.fahrzeugbild_laden_nächstes_Rennen(pic_Fahrzeug4, Rennen(i).Fahrzeug.Bild)
                    Else
                        pic_Fahrzeug4.Visible = False
                    End If
                    pan_spurbilder4.BackColor = pan_Spur4.BackColor 'Fahrerbildhintergrund auf Spurfarbe setzen.
                    pan_spuranzeige4.BackColor = pan_Spur4.BackColor 'neu.
                    lbl_zähler4.BackColor = Rennen(i).Spur.Farbe
                    lbl_tank4.BackColor = Rennen(i).Spur.Farbe
                    lbl_zähler4.ForeColor = Rennen(i).Spur.Schriftfarbe
                    lbl_tank4.ForeColor = Rennen(i).Spur.Schriftfarbe
                    If aktuelles_Rennen.Tank_DurchschnittZeit > System.Convert.ToDecimal(0.00) Then lbl_tank4.Text = Rennen(i).Fahrzeug.Füllstand
                    lbl_zähler4.Text = zähler(4).ToString
                    If Start_an_Ampel = False Then lbl_besteRunde4.Text = zeitausgabe_aufbereiten(Rennen(i).schnellste_Zeit) 'Labelinserquenz geändert. Display Best/Lastrunde weiter unten
                    lbl_pos4.Text = Rennen(4).Spur.ID.ToString
                Case 5
                    lbl_Fahrername5.Text = Rennen(i).Fahrer.Name
                    Form1.fahrerbild_nächstes_Rennen(pic_Fahrer5, Rennen(i).Fahrer.Bild)
                    If Fahrzeugbilder_anzeigen = True Then
                        Form1.fahrzeugbild_laden_nächstes_Rennen(pic_Fahrzeug5, Rennen(i).Fahrzeug.Bild)
                    Else
                        pic_Fahrzeug5.Visible = False
                    End If
                    pan_spurbilder5.BackColor = pan_Spur5.BackColor 'Fahrerbildhintergrund auf Spurfarbe setzen.
                    pan_spuranzeige5.BackColor = pan_Spur5.BackColor 'neu.
                    lbl_zähler5.BackColor = Rennen(i).Spur.Farbe
                    lbl_tank5.BackColor = Rennen(i).Spur.Farbe
                    lbl_zähler5.ForeColor = Rennen(i).Spur.Schriftfarbe
                    lbl_tank5.ForeColor = Rennen(i).Spur.Schriftfarbe
                    If aktuelles_Rennen.Tank_DurchschnittZeit > System.Convert.ToDecimal(0.00) Then lbl_tank5.Text = Rennen(i).Fahrzeug.Füllstand
                    lbl_zähler5.Text = zähler(5).ToString
                    If Start_an_Ampel = False Then lbl_besteRunde5.Text = zeitausgabe_aufbereiten(Rennen(i).schnellste_Zeit) 'Labelinserquenz geändert. Display Best/Lastrunde weiter unten
                    lbl_pos5.Text = Rennen(5).Spur.ID.ToString
                Case 6
                    lbl_Fahrername6.Text = Rennen(i).Fahrer.Name
                    Form1.fahrerbild_nächstes_Rennen(pic_Fahrer6, Rennen(i).Fahrer.Bild)
                    If Fahrzeugbilder_anzeigen = True Then
                        Form1.fahrzeugbild_laden_nächstes_Rennen(pic_Fahrzeug6, Rennen(i).Fahrzeug.Bild)
                    Else
                        pic_Fahrzeug6.Visible = False
                    End If
                    pan_spurbilder6.BackColor = pan_Spur6.BackColor 'Fahrerbildhintergrund auf Spurfarbe setzen.
                    pan_spuranzeige6.BackColor = pan_Spur6.BackColor 'neu.
                    lbl_zähler6.BackColor = Rennen(i).Spur.Farbe
                    lbl_tank6.BackColor = Rennen(i).Spur.Farbe
                    lbl_zähler6.ForeColor = Rennen(i).Spur.Schriftfarbe
                    lbl_tank6.ForeColor = Rennen(i).Spur.Schriftfarbe
                    If aktuelles_Rennen.Tank_DurchschnittZeit > System.Convert.ToDecimal(0.00) Then lbl_tank6.Text = Rennen(i).Fahrzeug.Füllstand
                    lbl_zähler6.Text = zähler(6).ToString
                    If Start_an_Ampel = False Then lbl_besteRunde6.Text = zeitausgabe_aufbereiten(Rennen(i).schnellste_Zeit) 'Labelinserquenz geändert. Display Best/Lastrunde weiter unten
                    lbl_pos6.Text = Rennen(6).Spur.ID.ToString
            End Select
        Next

        tmr_Nachlaufzeit.Interval = 100 'Einstellung aus Sensorenauswahl übergeben.
        ' The whole TimeSpan is used in milliseconds.
        ' 2.5 s gives 2500 ms and 1:10 gives 70000 ms.
        If aktuelles_Rennen.Sensornachlauf <> Nullzeit Then tmr_Nachlaufzeit.Interval = CInt(aktuelles_Rennen.Sensornachlauf.TotalMilliseconds) 'Einstellung aus Sensorenauswahl übergeben.
        'Rennzeit-Anzeigen vorbelegen.
        lbl_uhr.Text = "00:00.000"
        ' A lap race shows its target Dauer in the second clock. Other races show the time from
        ' rwatch.
        If aktuelles_Rennen.Rennart = "Runden" Then
            lbl_uhr2.Text = aktuelles_Rennen.Dauer
        Else
            If rwatch.Hours = 0 Then
                ' TimeSpan.ToString gives "hh:mm:ss". Without hours, characters 3 to 7 give
                ' "mm:ss", so "00:12:30" becomes "12:30.000". With hours, the first eight
                ' characters give "01:05:00.000".
                lbl_uhr2.Text = rwatch.ToString.Substring(3, 5) + ".000"
            Else
                lbl_uhr2.Text = rwatch.ToString.Substring(0, 8) + ".000"
            End If
        End If

        ' uhrlabel keeps a copy of both clock texts as they are at the start.
        uhrlabel(1) = lbl_uhr.Text
        uhrlabel(2) = lbl_uhr2.Text '06.06.2025

        'Stopuhren zurücksetzen.
        watch.Reset()
        chaoswatch.Reset()

        'Ampelblinksteuerung aktivieren.
        tmr_Ampelblinken_1.Start()

        'Einstellungen Autostart_interval eingeschaltet wird Timer gestartet.
        If autostart_intervalltraining = True Then tmr_autostart_intervalltraining.Start()

        'COM-Port der Contact Unit vorab öffnen und Einstellungen an der Hardware senden.
        If Messhardware = 2 Then
            ' The port is opened before the start settings are sent to the hardware.
            COM_Port_CU_Einstellungen_öffnen()
            CU_PositionTower_Start_setzen()
        End If


    End Sub

End Class
