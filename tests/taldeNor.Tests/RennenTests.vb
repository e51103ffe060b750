Imports System.Reflection

''' <summary>
''' A race in simulation, from the heat plan over the race screen (driven by its keys and timers)
''' and the heat result to the final result and its files.
''' </summary>
Public Class RennenTests
    Implements IDisposable

    ''' <summary>
    ''' The constructor and tests overwrite these global paths and sensor keys, and Dispose restores
    ''' them.
    ''' </summary>
    ReadOnly alterDatenPfad As String = strSystemDatenPfad
    ReadOnly alterSystemPfad As String = strSystemPfad
    ''' <summary>
    ''' Tests assign single elements of Taste_Sensorart. The clone keeps the original values apart
    ''' from those writes.
    ''' </summary>
    ReadOnly alteTasten() As Integer = CType(Taste_Sensorart.Clone(), Integer())
    ReadOnly meldungen As New List(Of String)
    Dim f1 As Form1
    ''' <summary>What the dialogs of the race do when they open; the default closes them.</summary>
    Dim beiRennende As Action(Of form_Rennende) = Sub(f) f.btn_Weiter.PerformClick()
    ''' <summary>
    ''' By default the final results form is closed at once, so menu clicks that open it can return.
    ''' </summary>
    Dim beiEndauswertung As Action(Of form_Endauswertung) = Sub(f) f.btn_schließen.PerformClick()
    ''' <summary>
    ''' This Windows Forms timer ticks on the UI thread while modal dialogs run their own message
    ''' loop. That lets Dialoge_beantworten answer dialogs opened by a blocking click.
    ''' </summary>
    Dim uhr As Timer
    ''' <summary>What other dialogs do when they open (none by default); jaSagen answers questions with yes.</summary>
    Dim beiAnderem As Action(Of Form) = Sub(f)
                                        End Sub
    Dim jaSagen As Boolean

    ''' <summary>Starts the program on a fresh data folder; a race of 2 laps, timeout 0.1 s.</summary>
    Public Sub New()
        ' xUnit creates a new instance per test, so each test gets its own empty data folder.
        strSystemDatenPfad = Path.Combine(NeuerOrdner(), "daten")
        ' Trailing separators are trimmed from the base directory before it becomes the system
        ' path.
        strSystemPfad = AppDomain.CurrentDomain.BaseDirectory.TrimEnd("/"c, "\"c)
        ' The program clears Programmstart once startup is done, and Warten below blocks until
        ' then.
        Programmstart = True
        rennstatus = "kein"
        uhr = New Timer With {.Interval = 50}
        AddHandler uhr.Tick, AddressOf Dialoge_beantworten
        uhr.Start()
        f1 = Formulare.Form1
        f1.Show()
        Warten(Function() Not Programmstart)
        ' A 0.1 s timeout lets laps 110–150 ms apart count, and a length of 2 laps keeps heats
        ' short. Calling the handlers applies the typed values directly.
        f1.txt_Timeout.Text = "0.1"
        Aufruf(f1, "Zeitwerte_aus_Eingaben_übernehmen")
        f1.txt_dauer_runden.Text = "2"
        Aufruf(f1, "Renndauer_Texteingabe_LostFocus", Nothing, EventArgs.Empty)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' ToList takes a copy, because closing forms changes OpenForms during the loop. Reverse
        ' closes the newest forms first.
        For Each f As Form In Application.OpenForms.Cast(Of Form).Reverse().ToList()
            If Not TypeOf f Is Form1 Then f.Close()
        Next
        ' A running heat can leave the main form disabled, so it is enabled again before closing.
        f1.Enabled = True
        f1.Close()
        uhr.Stop()
        uhr.Dispose()
        strSystemDatenPfad = alterDatenPfad
        strSystemPfad = alterSystemPfad
        Taste_Sensorart = alteTasten
        rennstatus = "kein"
        ' Clearing SPEECH_LOG keeps the next test from writing into this test's log.
        Environment.SetEnvironmentVariable("SPEECH_LOG", Nothing)
    End Sub

    ''' <summary>
    ''' Handlers click buttons that open modal dialogs, during which the timer ticks again. This set
    ''' stops a form that is still being handled from being handled a second time.
    ''' </summary>
    ReadOnly inArbeit As New HashSet(Of Form)

    Private Sub Dialoge_beantworten(sender As Object, e As EventArgs)
        ' The list is copied because handlers open and close forms while it is walked.
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            ' HashSet.Add returns False when the form is already in the set, so a form still being
            ' handled is skipped.
            If Not f.Visible OrElse Not inArbeit.Add(f) Then Continue For
            Try
                If TypeOf f Is form_msgAusgabe Then
                    Dim m As form_msgAusgabe = DirectCast(f, form_msgAusgabe)
                    ' Yes is pressed only when jaSagen is set and the box shows a yes button.
                    ' Otherwise the text is recorded and the box closed, so an unexpected message
                    ' makes Assert.Empty(meldungen) fail.
                    If jaSagen AndAlso m.btn_ja.Visible Then
                        m.btn_ja.PerformClick()
                    Else
                        meldungen.Add(m.Hinweistext)
                        f.Close()
                    End If
                ElseIf TypeOf f Is form_erster_Programmstart Then
                    DirectCast(f, form_erster_Programmstart).btn_Fertig.PerformClick()
                ElseIf TypeOf f Is form_Rennende Then
                    beiRennende(DirectCast(f, form_Rennende))
                ElseIf TypeOf f Is form_Endauswertung Then
                    beiEndauswertung(DirectCast(f, form_Endauswertung))
                Else
                    beiAnderem(f)
                End If
            Finally
                ' Removing the form in Finally lets it be handled on a later tick if it is still
                ' open, even after an exception.
                inArbeit.Remove(f)
            End Try
        Next
    End Sub

    Private Shared Function Zeilen(l As ListView) As String()
        ' The first subitem is the item's own text, so each row gives all its columns joined by
        ' "|".
        Return l.Items.Cast(Of ListViewItem).Select(Function(it) String.Join("|", it.SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(s) s.Text))).ToArray()
    End Function

    ''' <summary>Builds the heat plan with a third driver added to the two of the standard list.</summary>
    Private Sub Rennplan(Optional mitDrittemFahrer As Boolean = True)
        ' Double-clicking the selected third entry of the basic driver list adds that driver
        ' before the heat plan is built.
        If mitDrittemFahrer Then
            f1.lsV_FahrerGrundliste.Items(2).Selected = True
            Aufruf(f1, "lsV_FahrerGrundliste_DoubleClick", Nothing, EventArgs.Empty)
        End If
        f1.btn_Rennen.PerformClick()
    End Sub

    ''' <summary>Starts the selected heat and runs the start lights to green.</summary>
    Private Function Lauf_starten() As form_Rennbildschirm
        ' Start opens the race screen for the selected heat, and the start lights are run to green
        ' before it is returned.
        f1.btn_Start.PerformClick()
        Dim r As form_Rennbildschirm = Formulare.form_Rennbildschirm
        Start_bis_Grün(r)
        Return r
    End Function

    ''' <summary>Presses the keys of the sensors as one moment, then lets the race screen evaluate them.</summary>
    Private Shared Sub Tasten(r As form_Rennbildschirm, ParamArray tasten() As Keys)
        ' Every key is recorded before the single poll and main-timer ticks, so all of them are
        ' evaluated as one moment.
        For Each t In tasten
            Aufruf(r, "Form_Rennbildschirm_KeyDown", r, New KeyEventArgs(t))
        Next
        Aufruf(r, "tmr_Hardwareabfrage_Tick", Nothing, EventArgs.Empty)
        Aufruf(r, "Hauptrenntimer_Tick", Nothing, EventArgs.Empty)
    End Sub

    ''' <summary>Lane 1 crosses the line three times (start and two laps), lane 2 twice; then the run-on ends.</summary>
    Private Shared Sub Lauf_fahren(r As form_Rennbildschirm)
        ' In rounds 1 and 2 both lanes cross, and in round 3 only lane 1. Lane 1 gets start plus 2
        ' laps, reaching the race length of 2, and lane 2 gets start plus 1 lap.
        For runde = 1 To 3
            Threading.Thread.Sleep(150)
            If runde < 3 Then Tasten(r, Keys.D1, Keys.D2) Else Tasten(r, Keys.D1)
        Next
        ' The run-on tick ends the heat and opens its result, which beiRennende answers.
        Aufruf(r, "tmr_Nachlaufzeit_Tick", Nothing, EventArgs.Empty)
    End Sub

    <Fact>
    Public Sub Rennen_mit_drei_Fahrern_in_zwei_Läufen_bis_zum_Endergebnis_mit_Dateien()
        Dim läufe As New List(Of String())
        Dim ende() As String = Nothing
        Dim sprache As String = Path.Combine(NeuerOrdner(), "sprache.log")
        Environment.SetEnvironmentVariable("SPEECH_LOG", sprache)
        ' Each heat result's rows are kept, its speech is triggered, and it is closed.
        beiRennende = Sub(f)
                          läufe.Add(Zeilen(f.lsv_Laufende))
                          Aufruf(f, "tmr_Sprachausgabe_Verzögerung_Tick", Nothing, EventArgs.Empty)
                          f.btn_Weiter.PerformClick()
                      End Sub
        beiEndauswertung = Sub(f)
                               ' The speech log is switched off before the final result, so the
                               ' checks below read only what the heat results spoke.
                               Environment.SetEnvironmentVariable("SPEECH_LOG", Nothing)
                               ende = Zeilen(f.lsv_Rennende)
                               f.txt_Rennname.Text = "Finale"
                               Dateidialog_beantworten(AddressOf f.btn_Ergebnis_speichern.PerformClick, "Save")
                               Dateidialog_beantworten(AddressOf f.btn_Auswertunng_speichern.PerformClick, "Save")
                               f.btn_Auswertung_anzeigen.PerformClick()
                           End Sub
        Rennplan()
        ' Three drivers on two lanes give two heats.
        Assert.Equal(2, f1.lsv_Renneinteilung_Namen.Items.Count)
        f1.lsv_Renneinteilung_Namen.Items(0).Selected = True
        ' Only the first heat is selected. The loop starts the second heat with the same Start
        ' click after the first ends.
        For lauf = 1 To 2
            Dim r As form_Rennbildschirm = Lauf_starten()
            Assert.Equal("begonnen", rennstatus)
            Lauf_fahren(r)
        Next

        Assert.Empty(meldungen)
        Assert.Equal(2, läufe.Count)
        ' Fahrer 1 has 2 laps on a 25 m lane, which gives 50 m, and Fahrer 2 has 1 lap and 25 m.
        Assert.StartsWith("1|Fahrer 1|Standardfahrzeug 1|2|50|00:00.", läufe(0)(0))
        Assert.StartsWith("2|Fahrer 2|Standardfahrzeug 2|1|25|00:00.", läufe(0)(1))
        Assert.StartsWith("1|Fahrer 3|", läufe(1)(0))
        ' Substring(0, 10) keeps the place and the name, for example "1|Fahrer 3".
        Assert.Equal({"1|Fahrer 3", "2|Fahrer 1", "3|Fahrer 2"}, ende.Select(Function(z) z.Substring(0, 10)).ToArray())
        ' Places spoken after the first heat and at the end, in sentences with their spaces.
        Dim gesprochen As String = File.ReadAllText(sprache)
        Assert.Contains("|Fahrer 1 erzielt den ersten Platz mit 2 Runden", gesprochen)
        Assert.Contains("|Fahrer 2 befindet sich auf Platz zwei mit 1 Runden", gesprochen)
        Assert.Contains("|Fahrer 3 erzielt den ersten Platz mit 2 Runden", gesprochen)
        Assert.Contains("|Fahrer 2 folgt auf Platz drei mit 1 Runden", gesprochen)
        Dim csv() As String = File.ReadAllLines(Directory.GetFiles(strRennergebnisPfad, "Finale*.csv").Single())
        Assert.Equal("Finale", csv(1))
        Assert.Equal({"1;Fahrer 3;Fahrzeugwechsel;2", "2;Fahrer 1;Fahrzeugwechsel;2", "3;Fahrer 2;Fahrzeugwechsel;1"}, csv.Skip(3).Select(Function(z) String.Join(";", z.Split(";"c).Take(4))).ToArray())
        ' The evaluation file holds every heat with its six lanes.
        Dim aus As String = File.ReadAllText(Directory.GetFiles(strAuswertungPfad, "Finale*.aus").Single())
        Assert.Contains("[laufanzahl]#|#2##", aus)
        ' Splitting on the marker gives one more piece than there are markers: 2 heats × 6 lanes =
        ' 12 blocks.
        Assert.Equal(2 * 6, aus.Split({"[Rennergebnis]"}, StringSplitOptions.None).Length - 1)
        ' It and the evaluation saved from the panel carry the race's 2 lanes, not the last heat's 1 driver:
        ' loaded again, both lane columns share the grid's width.
        Assert.Contains("[Anzahl_Spuren]#|#2##", aus)
        ' In this mode the results form saves and closes by itself; the answer above would save a result in it.
        beiEndauswertung = Sub(f)
                           End Sub
        Dateidialog_beantworten(AddressOf f1.AuswertungRennenSpeichernToolStripMenuItem.PerformClick, "Save")
        ' Saved without a typed name, the file takes the default race name as its prefix.
        Dim zweite As String = Path.GetFileName(Directory.GetFiles(strAuswertungPfad, "Name des Rennens*.aus").Single())
        beiAnderem = Sub(f)
                         If TypeOf f Is dlg_Dateien_IO Then
                             DirectCast(f, dlg_Dateien_IO).txt_Dateiname.Text = zweite
                             DirectCast(f, dlg_Dateien_IO).btn_IO_ausführen.PerformClick()
                         End If
                     End Sub
        f1.AuswertungRennenLadenToolStripMenuItem.PerformClick()
        Dim g As DataGridView = f1.dgv_Auswertung
        ' Both lane columns are visible, and their summed width fits into the grid width left
        ' after the first column.
        Assert.True(g.Columns(1).Visible AndAlso g.Columns(2).Visible)
        Assert.InRange(g.Columns(1).Width + g.Columns(2).Width, 2, g.Width - g.Columns(0).Width)
    End Sub

    <Fact>
    Public Sub Frühstart_mit_Sektoren_gibt_Zeitstrafe_und_die_Sektoren_laufen_weiter()
        ' Sectors are switched on, and choice 3 is the early-start penalty that gives a time
        ' penalty.
        f1.SektorenToolStripMenuItem1.PerformClick()
        f1.cbo_Frühstart_Strafe.SelectedIndex = 3
        Taste_Sensorart(18) = Keys.Q
        Rennplan(False)
        f1.lsv_Renneinteilung_Namen.Items(0).Selected = True
        f1.btn_Start.PerformClick()
        Dim r As form_Rennbildschirm = Formulare.form_Rennbildschirm
        ' Lane 1 crosses after the lights start but before green. The poll and early-start ticks
        ' record it, and only then does the green tick run.
        r.btn_Lauf_starten.PerformClick()
        Aufruf(r, "Form_Rennbildschirm_KeyDown", r, New KeyEventArgs(Keys.D1))
        Aufruf(r, "tmr_Hardwareabfrage_Tick", Nothing, EventArgs.Empty)
        Aufruf(r, "tmr_Frühstarterkennung_Tick", Nothing, EventArgs.Empty)
        Aufruf(r, "tmr_Ampel_Grün_Tick", Nothing, EventArgs.Empty)
        Threading.Thread.Sleep(150)
        ' Key Q is bound to sensor slot 18 above. A crossing of it after green must still give
        ' lane 1 a sector time.
        Tasten(r, Keys.Q)
        Assert.True(Rennen(1).Frühstart)
        ' The penalty equals the early-start penalty length shown on the main form, read as
        ' seconds.
        Assert.Equal(TimeSpan.FromSeconds(f1.txt_Frühstart_Strafdauer.Text), Rennen(1).Zeitstrafe)
        Assert.NotEqual(Nullzeit, Rennen(1).Sektorzeit1(0))
    End Sub

    <Fact>
    Public Sub Pause_mit_Strafzeit_bestraft_die_angekreuzte_Spur()
        ' Pause penalties are 5 s, with choice 1 of the analog pause penalty.
        f1.txt_Chaosstrafzeit.Text = "5"
        Aufruf(f1, "txt_Chaosstrafzeit_Eingabe_Übernehmen")
        f1.cbo_Chaos_Strafe_analog.SelectedIndex = 1
        Rennplan(False)
        f1.lsv_Renneinteilung_Namen.Items(0).Selected = True
        Dim r As form_Rennbildschirm = Lauf_starten()
        ' The first press pauses and opens the penalty form, where only driver 2 is ticked. The
        ' buffer tick then arms the button, and the second press closes the form and applies the
        ' penalty.
        r.btn_Chaos_Pause.PerformClick()
        Assert.True(Formulare.form_Strafzeiten.Visible)
        Formulare.form_Strafzeiten.chk_Fahrer2.Checked = True
        Aufruf(r, "tmr_Chaospuffer_Tick", Nothing, EventArgs.Empty)
        r.btn_Chaos_Pause.PerformClick()
        Assert.False(Formulare.form_Strafzeiten.Visible)
        Assert.Equal(TimeSpan.FromSeconds(5), Rennen(2).Zeitstrafe)
        Assert.Equal(Nullzeit, Rennen(1).Zeitstrafe)
        ' The restart runs its own light sequence through the ticks to green, after which the heat
        ' is running again.
        Aufruf(r, "tmr_Chaosampel_Tick", Nothing, EventArgs.Empty)
        For Each t In {"tmr_Ampel_R3_Tick", "tmr_Ampel_R4_Tick", "tmr_Ampel_R5_Tick", "tmr_Ampel_Grün_Tick"}
            Aufruf(r, t, Nothing, EventArgs.Empty)
        Next
        Assert.Equal("begonnen", rennstatus)
    End Sub

    <Fact>
    Public Sub Abgebrochener_Lauf_beginnt_beim_Neustart_von_vorn()
        Rennplan(False)
        f1.lsv_Renneinteilung_Namen.Items(0).Selected = True
        Dim r As form_Rennbildschirm = Lauf_starten()
        Tasten(r, Keys.D1)
        Threading.Thread.Sleep(150)
        Tasten(r, Keys.D1)
        Assert.Equal("1", r.lbl_zähler1.Text)
        ' Aborting sets the abort status and enables the main form again, so the same heat can be
        ' selected.
        r.btn_Lauf_abbrechen.PerformClick()
        Assert.Equal("laufabbruch", rennstatus)
        Assert.True(f1.Enabled)
        f1.lsv_Renneinteilung_Namen.Items(0).Selected = True
        ' A restarted heat begins with an empty counter and no stamps, keeping its driver.
        r = Lauf_starten()
        Assert.Equal("0", r.lbl_zähler1.Text)
        Assert.Empty(Rennen(1).Timestamp)
        Assert.Equal("Fahrer 1", r.lbl_Fahrername1.Text)
    End Sub

    <Fact>
    Public Sub Zeitrennen_endet_mit_der_Uhr()
        ' Choice 0 is a timed race. 0.01 minutes is 0.6 s.
        f1.cbo_Rennart.SelectedIndex = 0
        f1.txt_dauer_min.Text = "0.01"
        Aufruf(f1, "Renndauer_Texteingabe_LostFocus", Nothing, EventArgs.Empty)
        Dim lauf() As String = Nothing
        Dim schnellste As String = Nothing
        beiRennende = Sub(f)
                          lauf = Zeilen(f.lsv_Laufende)
                          schnellste = f.lbl_schnellste.Text
                          f.btn_Weiter.PerformClick()
                      End Sub
        Rennplan(False)
        f1.lsv_Renneinteilung_Namen.Items(0).Selected = True
        Dim r As form_Rennbildschirm = Lauf_starten()
        ' Both lanes start together, and only lane 2 completes a lap after 250 ms. After another
        ' 500 ms, 0.75 s have passed, so a tick without keys runs the clock out.
        Tasten(r, Keys.D1, Keys.D2)
        Threading.Thread.Sleep(250)
        Tasten(r, Keys.D2)
        Threading.Thread.Sleep(500)
        Tasten(r)
        Assert.Equal("00:00.000", r.lbl_uhr2.Text)
        Assert.False(r.Hauptrenntimer.Enabled)
        Aufruf(r, "tmr_Nachlaufzeit_Tick", Nothing, EventArgs.Empty)
        Assert.StartsWith("1|Fahrer 2|Standardfahrzeug 2|1|", lauf(0))
        Assert.StartsWith("2|Fahrer 1|Standardfahrzeug 1|0|", lauf(1))
        ' Fahrer 1 drove no lap, so the only lap is the fastest.
        Assert.StartsWith("schnellste Runde: Fahrer 2;", schnellste)
    End Sub

    ''' <summary>
    ''' Lane 1 drives two laps, the first past sector 2 only, the second through both sectors; the heat
    ''' result opens the lap details, a dialog, in sector view, where knopf is pressed on the last lap's
    ''' "Sek 3" row. Returns the timestamps before.
    ''' </summary>
    Private Function Sektorlauf_in_der_Detailansicht(knopf As Func(Of form_Auswertung_Detailansicht, Button)) As List(Of TimeSpan)
        ' Sector mode uses keys Q and W for sensor slots 18 and 19. The heat result opens its lap
        ' details.
        f1.SektorenToolStripMenuItem2.PerformClick()
        Taste_Sensorart(18) = Keys.Q
        Taste_Sensorart(19) = Keys.W
        beiRennende = Sub(f) f.btn_Auswertung.PerformClick()
        Rennplan(False)
        f1.lsv_Renneinteilung_Namen.Items(0).Selected = True
        Dim r As form_Rennbildschirm = Lauf_starten()
        ' The crossings are: start, sector 2, line (lap 1 misses sector 1), then sector 1, sector
        ' 2, line (lap 2). Each step is 110 ms apart, above the timeout.
        For Each t In {Keys.D1, Keys.W, Keys.D1, Keys.Q, Keys.W, Keys.D1}
            Threading.Thread.Sleep(110)
            Tasten(r, t)
        Next
        Dim vorher As List(Of TimeSpan) = Nothing
        Dim erste As String = Nothing
        ' The run-on tick ends the heat. Its result opens the details dialog, which the second
        ' action answers.
        MitAntwort(Of form_Auswertung_Detailansicht)(Sub() Aufruf(r, "tmr_Nachlaufzeit_Tick", Nothing, EventArgs.Empty),
                                                     Sub(d)
                                                         Try
                                                             d.btn_zwischenzeiten.PerformClick()
                                                             ' The rows of the last lap with sectors: "1", "Sek 1", "Sek 2", "Sek 3".
                                                             Dim liste As ListView = d.lsv_Runden(0)
                                                             ' The last "Sek 3" row belongs to the last lap. The
                                                             ' row three above it is that lap's own row.
                                                             Dim sek3 As Integer = liste.Items.Cast(Of ListViewItem).ToList().FindLastIndex(Function(z) z.Text = "Sek 3")
                                                             erste = liste.Items(sek3 - 3).Text
                                                             ' The missed sector 1 marker gives a zero time, not a negative one.
                                                             Assert.Equal({"Sek 1", "00:00.000"}, {liste.Items(1).Text, liste.Items(1).SubItems(1).Text})
                                                             liste.Items(sek3).Selected = True
                                                             ' A copy of the stamps is taken before the button,
                                                             ' so the result can be compared with the values
                                                             ' before.
                                                             vorher = New List(Of TimeSpan)(Rennergebnis(1, 1).Timestamp)
                                                             knopf(d).PerformClick()
                                                         Finally
                                                             ' The dialog is closed even when an assertion inside
                                                             ' fails, so the blocking call returns.
                                                             d.Close()
                                                         End Try
                                                     End Sub)
        Assert.Equal("1", erste)
        Return vorher
    End Function

    <Fact>
    Public Sub Runde_löschen_auf_der_Zeile_Sek_3_löscht_deren_Runde()
        Dim vorher As List(Of TimeSpan) = Sektorlauf_in_der_Detailansicht(Function(d) d.btn_löschen1)
        ' Of the three stamps (start, lap 1, lap 2), the middle one is gone. The two laps become
        ' one from start to the last crossing.
        Assert.Equal({vorher(0), vorher(2)}, Rennergebnis(1, 1).Timestamp)
    End Sub

    <Fact>
    Public Sub Runde_zufügen_auf_der_Zeile_Sek_3_teilt_deren_Runde()
        Dim vorher As List(Of TimeSpan) = Sektorlauf_in_der_Detailansicht(Function(d) d.btn_zufügen1)
        ' Adding a lap inserts one stamp, so 3 stamps become 4 and 2 laps become 3.
        Assert.Equal(4, Rennergebnis(1, 1).Timestamp.Count)
        ' Three laps on the 25 m lane.
        Assert.Equal(75.0, Rennergebnis(1, 1).meter)
        Assert.Equal(vorher(0), Rennergebnis(1, 1).Timestamp(0))
        ' The new stamp lies inside the first lap's span, between the start and the old first line
        ' crossing.
        Assert.InRange(Rennergebnis(1, 1).Timestamp(1), vorher(0), vorher(1))
    End Sub
End Class
