' Shows the end-of-race results. On load it scales and colours the form, ranks the drivers with
' rennende_auswerten into the shared reihenfolge array, fills lsv_Laufende with one row per lane,
' shows the fastest lap and, once a delay timer ticks, reads out the top places. After ranking,
' reihenfolge(i) is the Rennen index of the driver in place i, and every later method reads Rennen
' through it. A one-shot timer switches track power and lights back on, and in interval training a
' countdown timer continues on its own when it reaches zero. Each way of leaving the form sets
' rennstatus to a different value.
Option Compare Text

Imports System.IO.Ports
Imports System.Threading

Public Class form_Rennende
    ''' <summary>
    ''' Set to True after the first scaling, so a form instance that is shown again is not scaled a
    ''' second time, which would multiply every size again.
    ''' </summary>
    Public Property grössenanpassung As Boolean = False
    ''' <summary>
    ''' Index 0 is never read by the result loops, which use places 1 to Anzahl_Spuren; entries
    ''' above the lane count are set to 0 before ranking.
    ''' </summary>
    Dim reihenfolge(6) As Integer 'Feld, welchem die Fahrer ihre Startpositionen zugeordnet werden
    'sprachansagen
    Dim Sprachausgabe_Platz1 As String = " erzielt den ersten Platz mit "
    Dim Sprachausgabe_Platz2 As String = " befindet sich auf Platz zwei mit "
    Dim Sprachausgabe_Platz3 As String = " folgt auf Platz drei mit "
    Dim Sprachausgabe_Platzletzter As String = "Den letzten Platz belegt mit "
    Dim Sprachausgabe_Meter As String = " Metern "
    Dim Sprachausgabe_Runden As String = " Runden "
    Dim Sprachausgabe_Sekunden As String = " Sekunden "
    Dim Sprachausgabe_bestZeit As String = "einer Bestzeit von "

    ''' <summary>
    ''' The sentences actually spoken. They start as the bare phrases and are completed from the
    ''' list columns in Sprachausgabe_der_Laufergebnisse.
    ''' </summary>
    Dim Ausgabe_Platz_1 As String = ""
    Dim Ausgabe_Platz_2 As String = ""
    Dim Ausgabe_Platz_3 As String = ""
    Dim Ausgabe_Platz_letzter As String = ""
    ''' <summary>
    ''' Number of result rows, which decides how many places are announced; it is read from the list
    ''' only after the list has been filled.
    ''' </summary>
    Dim anzahl_Fahrer As Integer = 0
    ''' <summary>
    ''' Seconds left before interval training continues on its own; it counts down from
    ''' wechseldauer.
    ''' </summary>
    Dim zähler_wechseldauer As Integer = 0


    Private Sub form_Rennende_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If grössenanpassung = False Then
            Bildschirm_einstellen()
            grössenanpassung = True
        End If

        If farben <> 0 Then
            farben_einstellen()
        End If
        ' A lap counter still at -1 is reset to 0 here, so such a lane shows 0 laps instead of -1.
        For i = 0 To 6 Step 1
            reihenfolge(i) = i
            If zähler(i) = -1 Then
                zähler(i) = 0
            End If
        Next

        If aktuelles_Rennen.Rennart2 = "Intervalltraining" Then
            zähler_wechseldauer = wechseldauer
            lbl_wechseldauer.Text = Trim(Str(zähler_wechseldauer))
            btn_Auswertung.Visible = False
            btn_Meter_eingeben.Text = "Training beenden"
            lbl_wechseldauer.Visible = True
            tmr_wechseldauer.Enabled = True
        Else
            btn_Auswertung.Visible = True
            btn_Meter_eingeben.Text = "Meter eingeben"
            lbl_wechseldauer.Visible = False
            tmr_wechseldauer.Enabled = False
        End If

        Label5.Visible = False
        tmr_Bahnstrom_einschalten.Enabled = True
        ' Must run before the hardware request below, because the lane sent is taken from
        ' reihenfolge(1), the ranked winner.
        Sieger_ermitteln_und_ausgeben()

        'Anfordern der Minspurzeit
        If Messhardware = 2 And Form1.SerialPort_cu.IsOpen = True Then
            ' The lane is sent as its ID minus one, e.g. lane ID 3 goes out as "2".
            Dim spur As String = (Rennen(reihenfolge(1)).Spur.ID - 1).ToString
            Dim sendbefehl As String = ""
            ' The pit-lane and normal commands differ only in the third argument ("15" against
            ' "8"), and there is a 100 ms pause before the clearing command is written.
            If CU_pitlane = False Then
                CU_Befehl_berechnen("4", spur, "8", "8", sendbefehl)
                Form1.SerialPort_cu.WriteLine(sendbefehl)
            Else
                CU_Befehl_berechnen("4", spur, "15", "8", sendbefehl)
                Form1.SerialPort_cu.WriteLine(sendbefehl)
            End If
            Thread.Sleep(100)
            CU_Befehl_berechnen("7", spur, "1", "1", sendbefehl) ' Letzte Messung löschen, um eventuelle Fehlmessungen in Boxengasse zu verhindern
            Form1.SerialPort_cu.WriteLine(sendbefehl)
        End If

        ' Taken after Sieger_ermitteln_und_ausgeben, so it equals the number of rows just added,
        ' one per lane.
        anzahl_Fahrer = lsv_Laufende.Items.Count
        schnellste_Runde_ermitteln()
        ' Speech starts only when this one-shot timer ticks. Every button handler disables it, so
        ' nothing is announced once the user has acted.
        tmr_Sprachausgabe_Verzögerung.Enabled = True

    End Sub

    ''' <summary>
    ''' Rebuilds the result list from scratch. reihenfolge is reset to 0..n and passed to
    ''' rennende_auswerten, and each row i is then filled from Rennen(reihenfolge(i)) and labelled
    ''' with place i.
    ''' </summary>
    Private Sub Sieger_ermitteln_und_ausgeben()
        Dim anmerkung As String = ""

        'Erstellen des Feldes für die Reihenfolge der auszuwertenden Fahrer
        lsv_Laufende.Items.Clear()
        For i = 0 To 6 Step 1
            If i <= aktuelles_Rennen.Anzahl_Spuren Then
                reihenfolge(i) = i
            Else
                reihenfolge(i) = 0
            End If
        Next
        'Auswerten der Spurzeit
        Call rennende_auswerten(reihenfolge, aktuelles_Rennen, Rennen)

        For i = 1 To aktuelles_Rennen.Anzahl_Spuren Step 1
            ' The penalty column adds Zeitstrafe and Stromunterbrechung, e.g. 5 s and 2 s show as
            ' 7.
            Dim zeitstrafe As TimeSpan = CType(Rennen(reihenfolge(i)).Zeitstrafe + Rennen(reihenfolge(i)).Stromunterbrechung, TimeSpan)
            ' Column order: 0 place, 1 driver, 2 car, 3 laps, 4 meters, 5 fastest lap, 6 penalty
            ' seconds, 7 total time, 8 remarks. The speech method reads the list by these indices.
            lsv_Laufende.Items.Add(CType(i, String))
            lsv_Laufende.Items(i - 1).SubItems.Add(Rennen(reihenfolge(i)).Fahrer.Name)
            lsv_Laufende.Items(i - 1).SubItems.Add(Rennen(reihenfolge(i)).Fahrzeug.Name)
            lsv_Laufende.Items(i - 1).SubItems.Add(CType(zähler(reihenfolge(i)), Integer))
            ' Meters entered by hand in the meter dialog are added to the measured meters.
            lsv_Laufende.Items(i - 1).SubItems.Add(CType(Rennen(reihenfolge(i)).meter + Rennen(reihenfolge(i)).metereingabe, String))
            lsv_Laufende.Items(i - 1).SubItems.Add(CType(zeitausgabe_aufbereiten(Rennen(reihenfolge(i)).schnellste_Zeit), String))
            lsv_Laufende.Items(i - 1).SubItems.Add(CType(zeitstrafe.TotalSeconds, String))
            ' The total time includes Zeitstrafe but not Stromunterbrechung.
            lsv_Laufende.Items(i - 1).SubItems.Add(CType(zeitausgabe_aufbereiten(Rennen(reihenfolge(i)).endezeit - Rennen(reihenfolge(i)).startzeit + (Rennen(reihenfolge(i)).Zeitstrafe)), String))
            ' Remarks are joined without separators, e.g. a disqualified early starter gets "Dis
            ' Früh".
            anmerkung = ""
            If Rennen(reihenfolge(i)).Disqualifikation = True Then
                anmerkung = "Dis "
            End If
            If Rennen(reihenfolge(i)).Frühstart = True Then
                anmerkung = anmerkung + "Früh"
            End If
            If Rennen(reihenfolge(i)).Sensor = True Then
                anmerkung = anmerkung + "Ziel"
            End If
            ' The remarks column is only added when there is text, and Label5 stays visible from
            ' then on for this display.
            If anmerkung <> "" Then
                lsv_Laufende.Items(i - 1).SubItems.Add(anmerkung)
                Label5.Visible = True
            End If
        Next
    End Sub

    ''' <summary>
    ''' Starts with the winner as the candidate and walks all places. A strictly faster non-zero
    ''' time replaces the candidate and drops any tie found so far. An equal time from another place
    ''' is added to the text as a tie. For example, with times 10.5, 9.8 and 9.8 for places 1 to 3,
    ''' place 2 takes over and place 3 is then added as a tie.
    ''' </summary>
    Private Sub schnellste_Runde_ermitteln()
        Dim zähler As Integer
        Dim schnellste_Spur As Integer = 1
        Dim gleiche_Zeit As Boolean = False
        Dim Schnellste As String
        lbl_schnellste.Text = ""
        gleiche_Zeit = False
        Schnellste = Rennen(reihenfolge(1)).Fahrer.Name + "; R: " + CStr(Rennen(reihenfolge(1)).schnellste_Index)
        zähler = 0
        schnellste_Spur = 1
        For j = 1 To aktuelles_Rennen.Anzahl_Spuren Step 1
            If Rennen(reihenfolge(schnellste_Spur)).schnellste_Zeit = Rennen(reihenfolge(j)).schnellste_Zeit And j <> schnellste_Spur Then
                gleiche_Zeit = True
                Schnellste = Schnellste + " | " + Rennen(reihenfolge(j)).Fahrer.Name + "; R: " + CStr(Rennen(reihenfolge(j)).schnellste_Index)
            End If

            ' A driver without a lap (zero time) is not the fastest.
            If Rennen(reihenfolge(schnellste_Spur)).schnellste_Zeit > Rennen(reihenfolge(j)).schnellste_Zeit And Rennen(reihenfolge(j)).schnellste_Zeit <> Nullzeit Then
                gleiche_Zeit = False
                Schnellste = Rennen(reihenfolge(j)).Fahrer.Name
                zähler = j
                schnellste_Spur = j
            End If
        Next
        If schnellste_Spur > 0 Then
            ' With a tie the label shows no lap number for the group, since each tied driver's lap
            ' is already in the text.
            If gleiche_Zeit = True Then
                lbl_schnellste.Text = "schnellste Runde: " + Schnellste + "; Zeit: " + zeitausgabe_aufbereiten(Rennen(reihenfolge(schnellste_Spur)).schnellste_Zeit)
            Else
                lbl_schnellste.Text = "schnellste Runde: " + Schnellste + "; Runde " + CStr(Rennen(reihenfolge(schnellste_Spur)).schnellste_Index) + "; Zeit: " + zeitausgabe_aufbereiten(Rennen(reihenfolge(schnellste_Spur)).schnellste_Zeit)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Builds up to four sentences from the result list, using the column picked by the scoring
    ''' mode, and queues them on the synthesizer one after another when result speech is switched
    ''' on.
    ''' </summary>
    Private Sub Sprachausgabe_der_Laufergebnisse()

        Ausgabe_Platz_1 = Sprachausgabe_Platz1 'Usrache Platz 1
        Ausgabe_Platz_2 = Sprachausgabe_Platz2 'Usrache Platz 2

        Ausgabe_Platz_3 = Sprachausgabe_Platz3 'Usrache Platz 3

        Ausgabe_Platz_letzter = Sprachausgabe_Platzletzter

        ' The scoring modes read lap column 3, meter column 4 or fastest-lap column 5. Any other
        ' value leaves only the bare phrases.
        Select Case aktuelles_Rennen.Rennauswertung_nach
            Case 0 'nach Runden
                Ausgabe_Platz_1 = lsv_Laufende.Items(0).SubItems(1).Text + Sprachausgabe_Platz1 + lsv_Laufende.Items(0).SubItems(3).Text + Sprachausgabe_Runden
                If anzahl_Fahrer > 1 Then
                    Ausgabe_Platz_2 = lsv_Laufende.Items(1).SubItems(1).Text + Sprachausgabe_Platz2 + lsv_Laufende.Items(1).SubItems(3).Text + Sprachausgabe_Runden
                End If
                If anzahl_Fahrer > 2 Then
                    Ausgabe_Platz_3 = lsv_Laufende.Items(2).SubItems(1).Text + Sprachausgabe_Platz3 + lsv_Laufende.Items(2).SubItems(3).Text + Sprachausgabe_Runden
                End If
                If anzahl_Fahrer > 3 Then
                    ' The last place is spoken value first and name last, e.g. "Den letzten Platz
                    ' belegt mit 12 Runden" followed by the name. This only happens with four or
                    ' more drivers.
                    Ausgabe_Platz_letzter = Sprachausgabe_Platzletzter + lsv_Laufende.Items(anzahl_Fahrer - 1).SubItems(3).Text + Sprachausgabe_Runden + lsv_Laufende.Items(anzahl_Fahrer - 1).SubItems(1).Text
                End If
            Case 1 'nach Meter
                Ausgabe_Platz_1 = lsv_Laufende.Items(0).SubItems(1).Text + Sprachausgabe_Platz1 + lsv_Laufende.Items(0).SubItems(4).Text + Sprachausgabe_Meter
                If anzahl_Fahrer > 1 Then
                    Ausgabe_Platz_2 = lsv_Laufende.Items(1).SubItems(1).Text + Sprachausgabe_Platz2 + lsv_Laufende.Items(1).SubItems(4).Text + Sprachausgabe_Meter
                End If
                If anzahl_Fahrer > 2 Then
                    Ausgabe_Platz_3 = lsv_Laufende.Items(2).SubItems(1).Text + Sprachausgabe_Platz3 + lsv_Laufende.Items(2).SubItems(4).Text + Sprachausgabe_Meter
                End If
                If anzahl_Fahrer > 3 Then
                    Ausgabe_Platz_letzter = Sprachausgabe_Platzletzter + lsv_Laufende.Items(anzahl_Fahrer - 1).SubItems(4).Text + Sprachausgabe_Meter + lsv_Laufende.Items(anzahl_Fahrer - 1).SubItems(1).Text
                End If
            Case 2 'nach Zeit
                Ausgabe_Platz_1 = lsv_Laufende.Items(0).SubItems(1).Text + Sprachausgabe_Platz1 + lsv_Laufende.Items(0).SubItems(5).Text + Sprachausgabe_Sekunden
                If anzahl_Fahrer > 1 Then
                    Ausgabe_Platz_2 = lsv_Laufende.Items(1).SubItems(1).Text + Sprachausgabe_Platz2 + lsv_Laufende.Items(1).SubItems(5).Text + Sprachausgabe_Sekunden
                End If
                If anzahl_Fahrer > 2 Then
                    Ausgabe_Platz_3 = lsv_Laufende.Items(2).SubItems(1).Text + Sprachausgabe_Platz3 + lsv_Laufende.Items(2).SubItems(5).Text + Sprachausgabe_Sekunden
                End If
                If anzahl_Fahrer > 3 Then
                    Ausgabe_Platz_letzter = Sprachausgabe_Platzletzter + lsv_Laufende.Items(anzahl_Fahrer - 1).SubItems(5).Text + Sprachausgabe_Sekunden + lsv_Laufende.Items(anzahl_Fahrer - 1).SubItems(1).Text
                End If
        End Select
        ' The sentences are still built when speech is off; only the speaking depends on
        ' sprache_ergebnisse.
        If sprache_ergebnisse = True Then
            syn.SpeakAsync(Ausgabe_Platz_1)
            If anzahl_Fahrer > 1 Then
                syn.SpeakAsync(Ausgabe_Platz_2)
            End If
            If anzahl_Fahrer > 2 Then
                syn.SpeakAsync(Ausgabe_Platz_3)
            End If
            If anzahl_Fahrer > 3 Then
                syn.SpeakAsync(Ausgabe_Platz_letzter)
            End If
        End If
    End Sub


    ''' <summary>
    ''' Scales by the smaller of the width and height ratios so the whole form fits the working area
    ''' with its proportions kept. For example, a 1000x600 form on a 1920x1040 area gives 1.92 and
    ''' 1.73, so 1.73 is used. Only direct child controls are scaled.
    ''' </summary>
    Private Sub Bildschirm_einstellen()
        Dim Breite_Bildschirm As Double = Screen.FromControl(Me).WorkingArea.Width
        Dim Hoehe_Bildschirm As Double = Screen.FromControl(Me).WorkingArea.Height
        Dim Verhaeltnis_X As Double = Breite_Bildschirm / Me.Width
        Dim Verhaeltnis_Y As Double = Hoehe_Bildschirm / Me.Height
        Dim Verhaeltnis As Double = 0
        If Verhaeltnis_X < Verhaeltnis_Y Then
            Verhaeltnis = Verhaeltnis_X
        Else
            Verhaeltnis = Verhaeltnis_Y
        End If
        For Each ctrl As Control In Me.Controls
            ctrl.Left = ctrl.Left * Verhaeltnis
            ctrl.Top = ctrl.Top * Verhaeltnis
            ctrl.Height = ctrl.Height * Verhaeltnis
            ctrl.Width = ctrl.Width * Verhaeltnis
            ctrl.Font = New Font(ctrl.Font.Name, ctrl.Font.Size * Verhaeltnis)
        Next
        ' List columns are scaled separately, because resizing the control does not widen its
        ' columns.
        For Each spalte In Me.lsv_Laufende.Columns
            spalte.width *= verhaeltnis
        Next
        Me.Width *= Verhaeltnis
        Me.Height *= Verhaeltnis
        ' Centres the scaled form in the working area, allowing for a working area that does not
        ' start at the screen origin.
        Me.Left = Screen.FromControl(Me).WorkingArea.Left + (Breite_Bildschirm - Me.Width) / 2
        Me.Top = Screen.FromControl(Me).WorkingArea.Top + (Hoehe_Bildschirm - Me.Height) / 2
    End Sub

    ''' <summary>
    ''' Gives every direct child control the theme colours, and buttons get their own pair.
    ''' </summary>
    Private Sub farben_einstellen()
        For Each ctrl As Control In Me.Controls
            ctrl.BackColor = Farbe_Hintergrund
            ctrl.ForeColor = Farbe_Vordergrund
            If TypeOf ctrl Is Button Then
                ctrl.BackColor = Farbe_ButtonHintergrund
                ctrl.ForeColor = Farbe_ButtonVordergrund

            End If
        Next
        Me.BackColor = Farbe_Hintergrund
    End Sub
    ''' <summary>
    ''' For races, the meter dialog opens modally and the list is rebuilt afterwards, so the extra
    ''' meters appear. In interval training the same button ends the training.
    ''' </summary>
    Private Sub btn_Meter_eingeben_Click(sender As Object, e As EventArgs) Handles btn_Meter_eingeben.Click
        tmr_Sprachausgabe_Verzögerung.Enabled = False
        If aktuelles_Rennen.Rennart2 <> "Intervalltraining" Then
            form_Rennende_Metereingabe.ShowDialog()
            Sieger_ermitteln_und_ausgeben()
        Else
            ' Marks the run as aborted and stops automatic restarts before closing. No key-lock
            ' release is sent on this path.
            rennstatus = "rennabbruch"
            autostart_intervalltraining = False
            syn.SpeakAsyncCancelAll()
            ampel_aus()
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Also used by the countdown timer, which calls it with Nothing for both arguments.
    ''' </summary>
    Private Sub btn_Weiter_Click(sender As Object, e As EventArgs) Handles btn_Weiter.Click
        tmr_Sprachausgabe_Verzögerung.Enabled = False
        syn.SpeakAsyncCancelAll()

        rennstatus = "laufende"
        ampel_aus()
        If Messhardware = 2 And Form1.SerialPort_cu.IsOpen = True Then
            Dim sendbefehl As String = ""
            ' Key lock is released only with Messhardware 2 and an open port, before the form closes.
            CU_Befehl_berechnen("19", "7", "0", "1", sendbefehl) 'Tastensperre aufheben
            Form1.SerialPort_cu.WriteLine(sendbefehl)
            Thread.Sleep(50)
        End If
        Me.Close()
    End Sub

    ''' <summary>
    ''' Same as the continue button, except that rennstatus is set to "details".
    ''' </summary>
    Private Sub btn_Auswertung_Click(sender As Object, e As EventArgs) Handles btn_Auswertung.Click
        tmr_Sprachausgabe_Verzögerung.Enabled = False
        syn.SpeakAsyncCancelAll()

        rennstatus = "details"
        ampel_aus()
        If Messhardware = 2 And Form1.SerialPort_cu.IsOpen = True Then
            Dim sendbefehl As String = ""
            CU_Befehl_berechnen("19", "7", "0", "1", sendbefehl) 'Tastensperre aufheben
            Form1.SerialPort_cu.WriteLine(sendbefehl)
            Thread.Sleep(50)
        End If
        Me.Close()
    End Sub
    ''' <summary>
    ''' Switches the four light outputs A6, A0, C and E off.
    ''' </summary>
    Private Sub ampel_aus()
        Call ampel_schalten("A6", "aus")
        Call ampel_schalten("A0", "aus")
        Call ampel_schalten("C", "aus")
        Call ampel_schalten("E", "aus")
    End Sub


    ''' <summary>
    ''' One-shot: it disables itself on the first tick, switches track power on and leaves only
    ''' light C lit.
    ''' </summary>
    Private Sub tmr_Bahnstrom_einschalten_Tick(sender As Object, e As EventArgs) Handles tmr_Bahnstrom_einschalten.Tick
        tmr_Bahnstrom_einschalten.Enabled = False
        bahnstrom(0, "ein")
        Call ampel_schalten("A0", "aus")
        Call ampel_schalten("A6", "aus")
        Call ampel_schalten("C", "ein")
    End Sub

    ''' <summary>
    ''' Counts down once per tick. With wechseldauer 10, the tenth tick reaches 0 and continues as
    ''' if the continue button were pressed. A start value of 0 or less continues on the first tick.
    ''' </summary>
    Private Sub tmr_wechseldauer_Tick(sender As Object, e As EventArgs) Handles tmr_wechseldauer.Tick

        zähler_wechseldauer = zähler_wechseldauer - 1
        lbl_wechseldauer.Text = Trim(Str(zähler_wechseldauer))
        If zähler_wechseldauer <= 0 Then
            tmr_wechseldauer.Enabled = False
            btn_Weiter_Click(Nothing, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Cancels queued speech on every way the form closes, including closes made outside this
    ''' form's buttons.
    ''' </summary>
    Private Sub form_Rennende_Closing() Handles MyBase.FormClosing
        syn.SpeakAsyncCancelAll()
    End Sub

    ''' <summary>
    ''' Disables itself first, so the results are announced only once.
    ''' </summary>
    Private Sub tmr_Sprachausgabe_Verzögerung_Tick(sender As Object, e As EventArgs) Handles tmr_Sprachausgabe_Verzögerung.Tick
        tmr_Sprachausgabe_Verzögerung.Enabled = False
        Sprachausgabe_der_Laufergebnisse()
    End Sub
End Class
