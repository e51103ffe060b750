''' <summary>
''' Jobs of the race screen beyond the plain race: fuel and pit stops, the power-cut penalty.
''' </summary>
Partial Public Class RennenTests

    <Fact>
    Public Sub Tank_warnt_wird_leer_kostet_Strom_und_füllt_sich_in_der_Box()
        ' The test later reads the spoken sentences from this log file in a new folder.
        Dim sprache As String = Path.Combine(NeuerOrdner(), "sprache.log")
        Environment.SetEnvironmentVariable("SPEECH_LOG", sprache)
        ' Refuelling is switched on with an average lap of 1 s, a warning at 99, penalty choice 2
        ' and a penalty length of 2 s. The penalty length reappears below as the power cut.
        f1.chk_Tanken_ein_aus.Checked = True
        f1.txt_Tanken_durchschnitt_Rundenzeit.Text = "1"
        Aufruf(f1, "txt_Tanken_durchschnitt_Rundenzeit_Eingabe_Übernehmen")
        f1.txt_Tanken_Warnung.Text = "99"
        Aufruf(f1, "txt_Tanken_Warnung_Eingabe_Übernehmen", Nothing, EventArgs.Empty)
        f1.cbo_Tanken_Strafe.SelectedIndex = 2
        f1.txt_Tanken_Strafdauer.Text = "2"
        Aufruf(f1, "txt_Tanken_Strafdauer_Eingabe_Übernehmen", Nothing, EventArgs.Empty)
        ' Keys E and R are bound to sensor slots 6 and 12. The test uses them for pit entry and
        ' pit exit.
        Taste_Sensorart(6) = Keys.E
        Taste_Sensorart(12) = Keys.R
        Rennplan(False)
        f1.lsv_Renneinteilung_Namen.Items(0).Selected = True
        Dim r As form_Rennbildschirm = Lauf_starten()
        ' 12 units of consumption at the average lap of 1 s: a lap of about 0.15 s uses about 80 of 100.
        Tasten(r, Keys.D1)
        ' Waiting 150 ms keeps the lap above the 0.1 s timeout set in the constructor, so the
        ' second crossing counts as a lap.
        Threading.Thread.Sleep(150)
        Tasten(r, Keys.D1)
        ' One short lap drains the tank partly, not fully.
        Assert.InRange(CInt(r.lbl_tank1.Text), 1, 99)
        ' Further laps until the tank is empty (the next one, unless the machine is slow).
        For runde = 1 To 5
            If r.lbl_tank1.Text = "0" Then Exit For
            ' Waiting 110 ms is still above the 0.1 s timeout.
            Threading.Thread.Sleep(110)
            Tasten(r, Keys.D1)
        Next
        Assert.Equal("0", r.lbl_tank1.Text)
        ' An empty tank gives lane 1 a power cut equal to the 2 s penalty length.
        Assert.Equal(TimeSpan.FromSeconds(2), Rennen(1).Stromunterbrechung)
        Assert.True(r.tmr_StromStrafe1.Enabled)
        Assert.Equal(Drawing.Color.Yellow, r.pan_Spur1.BackColor)
        ' Two one-second ticks later the power is back.
        Aufruf(r, "tmr_StromStrafe1_Tick", Nothing, EventArgs.Empty)
        Assert.True(r.tmr_StromStrafe1.Enabled)
        Aufruf(r, "tmr_StromStrafe1_Tick", Nothing, EventArgs.Empty)
        Assert.False(r.tmr_StromStrafe1.Enabled)
        Assert.NotEqual(Drawing.Color.Yellow, r.pan_Spur1.BackColor)
        ' Pit entry: after the wait the tank fills by the fill rate per tick; the pit exit stops it.
        Tasten(r, Keys.E)
        Assert.True(r.tmr_Tankwarten1.Enabled)
        ' The tank starts at 0, so one wait tick and two fill ticks give twice the fill rate.
        Aufruf(r, "tmr_Tankwarten1_Tick", Nothing, EventArgs.Empty)
        Aufruf(r, "tmr_Tankfüllen1_Tick", Nothing, EventArgs.Empty)
        Aufruf(r, "tmr_Tankfüllen1_Tick", Nothing, EventArgs.Empty)
        Assert.Equal((2 * Val(f1.txt_Tanken_Füllrate.Text)).ToString(), r.lbl_tank1.Text)
        ' The pit exit stops the fill timer, so the tank keeps the value just checked.
        Tasten(r, Keys.R)
        Assert.False(r.tmr_Tankfüllen1.Enabled)
        ' Each logged sentence is preceded by "|", which the Contains checks rely on.
        Dim gesprochen As String = File.ReadAllText(sprache)
        Assert.Contains("|Fahrer 1 in die Box", gesprochen)
        Assert.Contains("|Fahrer 1 Tank leer", gesprochen)
    End Sub

    ''' <summary>A sensor hit during the warm-up, evaluated by the warm-up timer.</summary>
    Private Shared Sub Einfahrtaste(r As form_Rennbildschirm, taste As Keys)
        ' The key is recorded first, and only the warm-up timer's tick evaluates it.
        Aufruf(r, "Form_Rennbildschirm_KeyDown", r, New KeyEventArgs(taste))
        Aufruf(r, "tmr_einfahrtimer_Tick", Nothing, EventArgs.Empty)
    End Sub

    <Fact>
    Public Sub Einfahren_nach_Runden_endet_nach_der_Runde_jeder_Spur_und_nach_Minuten_auf_Knopfdruck()
        ' Warm-up is set to count laps, with duration choice 1.
        f1.mnu_Einfahren_Runden.PerformClick()
        f1.mnu_einfahren_rundendauer.SelectedIndex = 1
        Rennplan(False)
        f1.lsv_Renneinteilung_Namen.Items(0).Selected = True
        f1.btn_Start.PerformClick()
        Dim r As form_Rennbildschirm = Formulare.form_Rennbildschirm
        Assert.True(r.btn_einfahren_starten.Visible)
        r.btn_einfahren_starten.PerformClick()
        Assert.Equal("Einfahren gestartet", r.lbl_Rennart.Text)
        ' The first crossings start both lanes.
        Einfahrtaste(r, Keys.D1)
        Einfahrtaste(r, Keys.D2)
        Threading.Thread.Sleep(150)
        ' Lane 1's second crossing raises its counter to 2. Its later crossing leaves it at 2,
        ' because the warm-up then waits for lane 2.
        Einfahrtaste(r, Keys.D1)
        Assert.Equal("2", r.lbl_zähler1.Text)
        Assert.Empty(meldungen)
        Threading.Thread.Sleep(150)
        Einfahrtaste(r, Keys.D1)
        Assert.Equal("2", r.lbl_zähler1.Text)
        ' Lane 2 completing its lap ends the warm-up. The message appears, lane 1's counter resets
        ' to 0 and the heat can be started.
        Einfahrtaste(r, Keys.D2)
        Assert.Equal({"Einfahrzeit ist beendet"}, meldungen)
        Assert.Equal("0", r.lbl_zähler1.Text)
        Assert.True(r.btn_Lauf_starten.Enabled)
        ' Aborting the heat lets the main form start it again for the minutes mode.
        r.btn_Lauf_abbrechen.PerformClick()

        ' Warm-up is now timed. After one tick the lane 2 clock already reads just under two
        ' minutes.
        f1.mnu_Einfahren_Minuten.PerformClick()
        f1.mnu_einfahren_minutendauer.SelectedIndex = 1
        f1.lsv_Renneinteilung_Namen.Items(0).Selected = True
        f1.btn_Start.PerformClick()
        r = Formulare.form_Rennbildschirm
        r.btn_einfahren_starten.PerformClick()
        Einfahrtaste(r, Keys.D1)
        Assert.StartsWith("01:59.", r.lbl_uhr2.Text)
        ' A second press ends the timed warm-up early. That adds the second message and resets the
        ' button text.
        r.btn_einfahren_starten.PerformClick()
        Assert.Equal(2, meldungen.Count)
        Assert.Equal("Einfahren START", r.btn_einfahren_starten.Text)
    End Sub

    <Fact>
    Public Sub Dauertraining_F1_setzt_nur_Spur_1_zurück()
        ' Choice 2 is the endurance training mode, as the rennstatus check confirms.
        f1.cbo_Rennart2.SelectedIndex = 2
        Rennplan(False)
        f1.lsv_Renneinteilung_Namen.Items(0).Selected = True
        Dim r As form_Rennbildschirm = Lauf_starten()
        Assert.Equal("dauertraining", rennstatus)
        ' Both lanes start together and complete one lap 150 ms later.
        Tasten(r, Keys.D1, Keys.D2)
        Threading.Thread.Sleep(150)
        Tasten(r, Keys.D1, Keys.D2)
        Assert.Equal("1", r.lbl_zähler1.Text)
        ' F1 resets lane 1 only: its counter returns to 0, its last lap shows the placeholder and
        ' its stamps are cleared. Lane 2 keeps one lap and two stamps.
        Tasten(r, Keys.F1)
        Assert.Equal("0", r.lbl_zähler1.Text)
        Assert.Equal("X000X", r.lbl_letzteRunde1.Text)
        Assert.Empty(Rennen(1).Timestamp)
        Assert.Equal("1", r.lbl_zähler2.Text)
        Assert.Equal(2, Rennen(2).Timestamp.Count)
        ' The lane counts again from its next crossing.
        Tasten(r, Keys.D1)
        Threading.Thread.Sleep(150)
        Tasten(r, Keys.D1)
        Assert.Equal("1", r.lbl_zähler1.Text)
    End Sub

    <Fact>
    Public Sub Intervalltraining_startet_nach_der_Wechselzeit_den_nächsten_Lauf_selbst()
        ' Choice 3 is interval training.
        f1.cbo_Rennart2.SelectedIndex = 3
        ' The heat result shows a change-over countdown. It is ticked until its timer stops, and
        ' the form then closes without the continue button.
        beiRennende = Sub(f)
                          Assert.True(f.lbl_wechseldauer.Visible)
                          Do While f.tmr_wechseldauer.Enabled
                              Aufruf(f, "tmr_wechseldauer_Tick", Nothing, EventArgs.Empty)
                          Loop
                      End Sub
        Rennplan(False)
        f1.lsv_Renneinteilung_Namen.Items(0).Selected = True
        Lauf_fahren(Lauf_starten())
        Assert.Equal("Intervalltraining", rennstatus)
        ' After the heat, the main form's change-over timer runs in place of a manual start.
        Assert.True(f1.tmr_wechsel_Intervalltraining.Enabled)
        ' The next heat's race screen opens as soon as the countdown has ended.
        Warten(Function() Application.OpenForms.OfType(Of form_Rennbildschirm).Any(), 2)
        Dim r As form_Rennbildschirm = Formulare.form_Rennbildschirm
        Assert.True(r.Visible)
        ' The new screen starts itself through its autostart timer. One tick begins the start
        ' lights with the first red.
        Assert.True(r.tmr_autostart_intervalltraining.Enabled)
        Aufruf(r, "tmr_autostart_intervalltraining_Tick", Nothing, EventArgs.Empty)
        Assert.True(r.tmr_Ampel_R1.Enabled)
        ' Aborting leaves no running heat for Dispose to close.
        r.btn_Lauf_abbrechen.PerformClick()
    End Sub

    <Fact>
    Public Sub Wertung_nach_Meter_zählt_Runden_mal_Spurlänge_und_die_Metereingabe()
        Dim lauf() As String = Nothing
        Dim name As String = Nothing
        Dim ende() As String = Nothing
        Dim sprache As String = Path.Combine(NeuerOrdner(), "sprache.log")
        Environment.SetEnvironmentVariable("SPEECH_LOG", sprache)
        ' Choice 1 ranks by metres.
        f1.cbo_Rennauswertung_nach.SelectedIndex = 1
        beiEndauswertung = Sub(f)
                               ende = Zeilen(f.lsv_Rennende)
                               f.btn_schließen.PerformClick()
                           End Sub
        beiRennende = Sub(f)
                          ' In the metre entry the second row's driver name is read. The rows then
                          ' get 5 m and 10.5 m, and OK is pressed.
                          MitAntwort(Of form_Rennende_Metereingabe)(AddressOf f.btn_Meter_eingeben.PerformClick,
                                                                   Sub(m)
                                                                       name = m.dgv_Metereingabe.Rows(1).Cells(1).Value
                                                                       m.dgv_Metereingabe.Rows(0).Cells(2).Value = "5"
                                                                       m.dgv_Metereingabe.Rows(1).Cells(2).Value = "10.5"
                                                                       m.btn_OK.PerformClick()
                                                                   End Sub)
                          ' Confirmed again unchanged on a German system, the fraction stays.
                          Dim kultur As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
                          ' The entry is confirmed again unchanged under German culture, and the
                          ' thread's culture is restored right after so later code runs as before.
                          Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("de-DE")
                          MitAntwort(Of form_Rennende_Metereingabe)(AddressOf f.btn_Meter_eingeben.PerformClick, Sub(m) m.btn_OK.PerformClick())
                          Threading.Thread.CurrentThread.CurrentCulture = kultur
                          lauf = Zeilen(f.lsv_Laufende)
                          ' This tick makes the heat result speak its places into the log.
                          Aufruf(f, "tmr_Sprachausgabe_Verzögerung_Tick", Nothing, EventArgs.Empty)
                          f.btn_Weiter.PerformClick()
                      End Sub
        Rennplan(False)
        f1.lsv_Renneinteilung_Namen.Items(0).Selected = True
        Lauf_fahren(Lauf_starten())
        ' Row 1 of the metre entry belongs to the second-placed driver of the heat.
        Assert.Equal("Fahrer 2", name)
        ' Ranked by metres, laps times the 25 m lane plus the metres typed: 2 laps + 5 m before 1 lap + 10.5 m.
        Assert.StartsWith("1|Fahrer 1|Standardfahrzeug 1|2|55|", lauf(0))
        ' The heat list was redrawn in German, with a decimal comma.
        Assert.StartsWith("2|Fahrer 2|Standardfahrzeug 2|1|35,5|", lauf(1))
        ' The final result keeps the 55 m of the heat, with the car shown as changed.
        Assert.StartsWith("1|Fahrer 1|Fahrzeugwechsel|2|55|", ende(0))
        Assert.Contains("|Fahrer 1 erzielt den ersten Platz mit 55 Metern", File.ReadAllText(sprache))
    End Sub
End Class
