' Shows the final result of a race in the list lsv_Rennende, and can also load, merge, save and
' read aloud race results. The Load handler reads funktion_Form and picks one path: reload a saved
' results file, fill the list from the shared Endergebnis data, save a full evaluation file, or
' merge several saved results files. When the list is filled from Endergebnis, rows are never
' reordered; the index array reihenfolge is sorted instead, and the table, the spoken results and
' the saved results file all read drivers through it. In merge mode only the list rows exist, so
' adding and re-sorting work directly on the cell texts. With Option Compare Text, every string
' comparison below ignores case, including the funktion_Form checks and the driver-name match when
' merging.
Option Compare Text
Imports System.Text.RegularExpressions
Public Class form_Endauswertung
    ''' <summary>
    ''' Set to True after the first scaling, so a second Load on the same instance does not multiply
    ''' the sizes again.
    ''' </summary>
    Public Property grössenanpassung As Boolean = False
    Public Property Sprachausgabe_Ergebnis As Boolean = True
    ''' <summary>
    ''' Mode read by Load: "ergebnis_laden", "ergebnis_speichern", "ergebnis_anzeigen",
    ''' "auswertung_speichern" or "ergebnisse_zusammenfassen". Failed or cancelled loads set
    ''' "abbruch", and the close buttons reset it to "ergebnis_speichern".
    ''' </summary>
    Public Property funktion_Form As String = ""
    Public Property Rennname As String = ""
    Public Property Datum_Zeit As String = ""
    Public Property anzahl_Spuren As Integer = 0
    ''' <summary>
    ''' Ranking rule for both sorts: 0 ranks by laps, 1 by meters, 2 by best lap, each followed by
    ''' the tie-breakers set in the sort methods.
    ''' </summary>
    Public Property Rennauswertung_nach As Integer = 0
    ''' <summary>
    ''' Maps a place to an index in Endergebnis: reihenfolge(1) is the winner's index. Entries run
    ''' from 0 to intMaxFahrerAnzahl, but only 1 to anzahl_Fahrer are sorted and read.
    ''' </summary>
    Dim reihenfolge(Startscripte.intMaxFahrerAnzahl) As Integer
    ''' <summary>
    ''' Set to Endergebnis.Count - 1, so Endergebnis index 0 never becomes a table row.
    ''' </summary>
    Dim anzahl_Fahrer As Integer = 0
    ''' <summary>
    ''' Sentence fragments for the spoken results; a driver name goes before them and a value after
    ''' them.
    ''' </summary>
    Dim Sprachausgabe_Platz1 As String = " erzielt den ersten Platz mit "
    Dim Sprachausgabe_Platz2 As String = " befindet sich auf Platz zwei mit "
    Dim Sprachausgabe_Platz3 As String = " folgt auf Platz drei mit "
    Dim Sprachausgabe_Platzletzter As String = "Den letzten Platz belegt mit "
    Dim Sprachausgabe_Meter As String = " Metern "
    Dim Sprachausgabe_Runden As String = " Runden "
    Dim Sprachausgabe_Sekunden As String = " Sekunden "
    Dim Sprachausgabe_bestZeit As String = "einer Bestzeit von "
    ''' <summary>
    ''' Finished sentences built by sprachausgabe_der_Rennergebnisse. The fragment alone stays in a
    ''' field when there are too few drivers for that place.
    ''' </summary>
    Dim Ausgabe_Platz_1 As String = ""
    Dim Ausgabe_Platz_2 As String = ""
    Dim Ausgabe_Platz_3 As String = ""
    Dim Ausgabe_Platz_letzter As String = ""
    ''' <summary>
    ''' Date and time without seconds, in year-month-day order with two-digit month and day. It is
    ''' used as the suffix of suggested file names.
    ''' </summary>
    Dim speicherdatum As String = ""

    ''' <summary>
    ''' Load does the shared setup (scaling, colours, date strings) first, then runs the branch
    ''' chosen by funktion_Form. The fastest-lap label runs last, because it reads rows that the
    ''' branches produced.
    ''' </summary>
    Private Sub form_Endauswertung_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        form_Strafzeiten.Close()

        'Bildschirmeinstellungen vornehmen
        If grössenanpassung = False Then
            ' Scales the form only on its first Load. Scaling twice would compound the factor.
            Bildschirm_einstellen()
            grössenanpassung = True
        End If
        'Farbeinstellungen vornehmen
        If farben > 0 Then farben_einstellen()

        lsv_Rennende.Items.Clear()
        If Rennname = "" Then txt_Rennname.Text = "Name des Rennens"  'Wenn kein Name vorhanden, dann Text anzeige, dass ein Name benötigt wird
        If Datum_Zeit = "" Then
            ' Date.Now.ToString() depends on the culture. Cutting the last three characters
            ' removes ":ss" when the string ends in seconds.
            Datum_Zeit = Date.Now.ToString()
            Datum_Zeit = strLeft(Datum_Zeit, Datum_Zeit.Length - 3)
        End If
        lbl_DatumUhrzeit.Text = Datum_Zeit

        'Variablen des Form festlegen. Was soll angezeigt werden, Ergebnis, Auswertung etc
        'speicherdatum ermitteln
        speicherdatum = Now.Year
        Dim x As String = Now.Month 'Monat auslesen
        If x.Length = 1 Then speicherdatum = speicherdatum & "0" 'Den Monat ggf. Mit führender "0" berücksichtigen
        speicherdatum = speicherdatum & x
        x = Now.Day 'Tag auslesen
        If x.Length = 1 Then speicherdatum = speicherdatum & "0" 'Den Tag ggf. Mit führender "0" berücksichtigen
        speicherdatum = speicherdatum & x & " " & TimeString.ToString 'Das ganze Datum & uhrzeit
        speicherdatum = strLeft(speicherdatum, speicherdatum.Length - 3) 'Sekunden kürzen
        Me.AcceptButton = btn_schließen 'Wenn Enter gedrückt wird, dann soll eine bestimmte Funktion ausgeführt werden
        'Wenn ein Rennergebnis angezeigt werden soll
        If funktion_Form = "ergebnis_laden" Then
            ' Reload mode: only closing is offered. The list and header come from a file the user
            ' picks.
            btn_Auswertung_anzeigen.Visible = False
            btn_Ergebnis_speichern.Visible = False
            btn_Auswertunng_speichern.Visible = False
            lbl_DatumUhrzeit.Visible = True
            btn_addieren.Visible = False
            lbl_Überschrift.Text = "Rennergebnisse"
            Rennergebnisse_laden_dialog_starten()
        End If

        'Wenn Rennergebnisse angezeigt werden sollen, oder speichern
        If funktion_Form = "ergebnis_speichern" Or funktion_Form = "ergebnis_anzeigen" Then
            ' Both modes fill the table from Endergebnis. Only "ergebnis_speichern" (end of race)
            ' also offers the evaluation buttons.
            btn_Ergebnis_speichern.Visible = True
            btn_addieren.Visible = False
            If funktion_Form = "ergebnis_anzeigen" Then
                lbl_DatumUhrzeit.Visible = True
                lbl_Überschrift.Text = "Ergebnisse aus Auswertung anzeigen"
                btn_Auswertung_anzeigen.Visible = False
                btn_Auswertunng_speichern.Visible = False
            Else
                lbl_DatumUhrzeit.Visible = True
                lbl_Überschrift.Text = "Ende des Rennens"
                btn_Auswertung_anzeigen.Visible = True
                btn_Auswertunng_speichern.Visible = True
            End If
            ' Must run before the speech step, because speech reads reihenfolge and anzahl_Fahrer,
            ' which this sort sets.
            Werte_in_Tabelle_Schreiben()
            If Sprachausgabe_Ergebnis = True Then sprachausgabe_der_Rennergebnisse()
        End If
        ' Headless path: fills reihenfolge, asks for an evaluation file name, writes it, and
        ' closes. The handlers are called with Nothing because they ignore sender and e.
        If funktion_Form = "auswertung_speichern" Then
            Werte_in_Tabelle_Schreiben()
            btn_Auswertung_speichern_dialog_starten(Nothing, Nothing)
            btn_schließen_Click(Nothing, Nothing)
        End If

        ' Merge mode: the rows of every file selected in dlg_Dateien_löschen.lst_Dateinamen are
        ' appended one after another. Rennergebnis_laden does not clear the list in this mode, and
        ' the header of the last file read wins.
        If funktion_Form = "ergebnisse_zusammenfassen" Then
            btn_Auswertung_anzeigen.Visible = False
            btn_Ergebnis_speichern.Visible = True
            btn_Auswertunng_speichern.Visible = False
            btn_addieren.Visible = True
            lbl_DatumUhrzeit.Visible = True
            lbl_Überschrift.Text = "Zusammenfassung Rennergebnisse"
            lsv_Rennende.Items.Clear()
            ' The selected entries are bare file names, so the results folder and a backslash are
            ' put in front of them.
            Dim zz As String = strRennergebnisPfad & "\"
            For i = 0 To dlg_Dateien_löschen.lst_Dateinamen.SelectedItems.Count - 1 'Bei allen ausgewählten dateien
                Rennergebnis_laden(zz & dlg_Dateien_löschen.lst_Dateinamen.SelectedItems.Item(i))
            Next
        End If
        ' The fastest-lap search reads row 0, so it is skipped for modes that end with an empty or
        ' closed list.
        If funktion_Form <> "auswertung_speichern" And funktion_Form <> "abbruch" Then schnellste_Runde_ermitteln()
    End Sub

    ''' <summary>
    ''' Scales every direct child control, its font and the list columns by one factor, then resizes
    ''' and centres the form in the working area of its screen.
    ''' </summary>
    Private Sub Bildschirm_einstellen()

        Dim w As Double = Screen.FromControl(Me).WorkingArea.Width
        Dim h As Double = Screen.FromControl(Me).WorkingArea.Height

        Dim wko As Double = w / Me.Width
        Dim hko As Double = h / Me.Height
        Dim ko As Double = 0
        ' Uses the smaller ratio so that both width and height fit. Example: a 1920×1040 area and
        ' a 1280×800 form give 1.5 and 1.3, so every size is multiplied by 1.3.
        If wko < hko Then ko = wko Else ko = hko
        ' Only the form's direct children are moved and resized. Controls inside containers keep
        ' their size relative to their parent.
        For Each c As Control In Me.Controls
            c.Left *= ko
            c.Top *= ko
            c.Height *= ko
            c.Width *= ko
            ' The font is scaled as well, so text grows with the controls; the font style is not
            ' carried over.
            c.Font = New Font(c.Font.Name, c.Font.Size * ko)
        Next

        ' Column widths are not covered by the control loop and would stay narrow in a scaled
        ' list, so they are scaled here.
        For Each Spalte In lsv_Rennende.Columns
            Spalte.width = Spalte.width * ko
        Next

        'Jetzt noch das Formular auf die Richtige Größe bringen.
        Me.Width = Me.Width * ko
        Me.Height = Me.Height * ko
        ' Centres the resized form by splitting the leftover space equally, offset by the working
        ' area's origin.
        Me.Left = Screen.FromControl(Me).WorkingArea.Left + (w - Me.Width) / 2
        Me.Top = Screen.FromControl(Me).WorkingArea.Top + (h - Me.Height) / 2

    End Sub

    ''' <summary>
    ''' Applies the shared colour settings to the form and its direct child controls. It is called
    ''' only when farben is above zero.
    ''' </summary>
    Private Sub farben_einstellen()
        'Alle Elemente des Fromulars einfärben
        For Each c As Control In Me.Controls 'Bei allen Controls
            c.BackColor = Farbe_Hintergrund 'Standard-Hintergrundfarbe ändern
            c.ForeColor = Farbe_Vordergrund 'Standard-Schriftfarbe ändern
            ' Buttons first get the general colours and then these button colours, so the button
            ' colours win.
            If TypeOf c Is Button Then 'Wenn es ein button ist, dann andere Farben
                c.BackColor = Farbe_ButtonHintergrund
                c.ForeColor = Farbe_ButtonVordergrund
            End If
        Next
        'Farbeinstellung der Form
        Me.BackColor = Farbe_Hintergrund 'FORMULAR

    End Sub

    ''' <summary>
    ''' Rebuilds the table from Endergebnis through a freshly sorted reihenfolge. For a qualifying
    ''' run saved at race end, it also records the driver IDs in place order.
    ''' </summary>
    Private Sub Werte_in_Tabelle_Schreiben()
        'Qualifying liste initialisieren
        For x = 0 To qualifyingliste.Count - 1
            ' Clears the old qualifying order, so entries beyond this race's driver count are left
            ' at 0.
            qualifyingliste(x) = 0
        Next

        ' Endergebnis index 0 is not a driver row, hence the minus one. With one stored entry,
        ' anzahl_Fahrer is 0 and the table stays empty.
        anzahl_Fahrer = Endergebnis.Count - 1 'Die Komplette Anzahl
        lsv_Rennende.Items.Clear() 'Listview leeren
        For x = 0 To intMaxFahrerAnzahl
            ' Resets to the identity order before sorting. The sort permutes reihenfolge in place,
            ' so a second call would otherwise start from the previous order.
            reihenfolge(x) = x
        Next

        'Rechenmethode ermitteln und Siegerreihenfolge erstellen
        rennende_siegerreihenfolge_ermitteln()
        'Tabelle befüllen
        For y = 1 To anzahl_Fahrer
            ' The row text is the place number. Row y - 1 holds place y, and the cells follow in
            ' the order that Rennergebnis_laden and btn_addieren_Click expect (index 1 name up to
            ' index 7 total time).
            lsv_Rennende.Items.Add(y)
            lsv_Rennende.Items.Item(y - 1).SubItems.Add(Endergebnis(reihenfolge(y)).FahrerName)
            lsv_Rennende.Items.Item(y - 1).SubItems.Add(Endergebnis(reihenfolge(y)).FahrzeugName)
            lsv_Rennende.Items.Item(y - 1).SubItems.Add(Endergebnis(reihenfolge(y)).Runden)
            lsv_Rennende.Items.Item(y - 1).SubItems.Add(Endergebnis(reihenfolge(y)).Meter)
            lsv_Rennende.Items.Item(y - 1).SubItems.Add(zeitausgabe_aufbereiten(Endergebnis(reihenfolge(y)).schnellsteZeit))
            ' Penalties are shown as plain seconds; the two time columns go through
            ' zeitausgabe_aufbereiten.
            lsv_Rennende.Items.Item(y - 1).SubItems.Add(Endergebnis(reihenfolge(y)).Zeitstrafen.TotalSeconds)
            lsv_Rennende.Items.Item(y - 1).SubItems.Add(zeitausgabe_aufbereiten(Endergebnis(reihenfolge(y)).Gesamtzeit))
            ' qualifyingliste is zero-based: place 1 is stored at index 0. Val turns a non-numeric
            ' ID into 0.
            If aktuelles_Rennen.Rennart2 = "Qualifying" And funktion_Form = "ergebnis_speichern" Then qualifyingliste(y - 1) = Val(Endergebnis(reihenfolge(y)).FahrerID)
        Next
    End Sub

    ''' <summary>
    ''' Keeps the first row with the smallest best lap from column 5, a zero time aside, and appends
    ''' the names of later rows with the same time, joined with " | ". A faster row found later drops
    ''' the collected ties. Row 0 is read first, so the list needs at least one row.
    ''' </summary>
    Private Sub schnellste_Runde_ermitteln()
        'Variabln deklarieren
        lbl_schnellste_Runde.Text = ""
        Dim zeit1 As TimeSpan = Nullzeit
        Dim zeit2 As TimeSpan = Nullzeit
        Dim aktuelle_schnellste As Integer = 0
        Dim gleich As Boolean = False
        Dim Fahrername As String = lsv_Rennende.Items(0).SubItems(1).Text 'Fahrername zwischenspeichern
        Dim schnellste_zeile As Integer = 0
        For x = 0 To lsv_Rennende.Items.Count - 1 Step 1
            zeit1 = Timespan_ausErgebnsistring(lsv_Rennende.Items(schnellste_zeile).SubItems(5).Text)
            zeit2 = Timespan_ausErgebnsistring(lsv_Rennende.Items(x).SubItems(5).Text)
            If zeit1 = zeit2 And x <> schnellste_zeile Then 'Wenn beide Zeiten gleich sind und Fahrername verschieden sind, dann nebeneinander anzeigen
                gleich = True
                Fahrername = Fahrername & " | " & lsv_Rennende.Items(x).SubItems(1).Text
            End If
            ' Example: best laps 0:31.0, 0:30.5 and 0:30.5 make row 1 the fastest at x = 1. At x =
            ' 2 the times are equal, so the label reads both names joined with " | ".
            If zeit1 > zeit2 And zeit2 <> Nullzeit Then
                gleich = False
                Fahrername = lsv_Rennende.Items(x).SubItems(1).Text
                aktuelle_schnellste = x
                schnellste_zeile = x 'Faherername zwischenspeichern
            End If
        Next
        If gleich Then
            lbl_schnellste_Runde.Text = "schnellste Runde: " & Fahrername & "; Zeit: " & lsv_Rennende.Items(schnellste_zeile).SubItems(5).Text
        Else
            lbl_schnellste_Runde.Text = "schnellste Runde: " & lsv_Rennende.Items(schnellste_zeile).SubItems(1).Text & "; Zeit: " & lsv_Rennende.Items(schnellste_zeile).SubItems(5).Text
        End If

    End Sub

    ''' <summary>
    ''' Sorts only the index array reihenfolge over places 1 to anzahl_Fahrer, using anzahl_Fahrer
    ''' passes of adjacent swaps; Endergebnis itself is never reordered. Criteria by Rennauswertung_nach are:
    ''' 0 = laps, then meters, total time, best lap; 1 = meters, then laps, total time, best lap; 2
    ''' = best lap, then laps, meters, total time.
    ''' </summary>
    Sub rennende_siegerreihenfolge_ermitteln() 'nach Runden, Meter oder Bestzeit
    Dim merken As Integer
        Dim tauschen As Integer = 0

        ' Runs anzahl_Fahrer passes of adjacent comparisons. That is enough for a bubble sort to
        ' finish; fewer passes could leave a driver too low.
        For z = 1 To anzahl_Fahrer 'So oft wie benötigt, immer ein bischen tauschen
            For x = 1 To anzahl_Fahrer - 1
                ' Result codes from the prüfen methods: 2 means swap, 1 means tie (go to the next
                ' criterion), 0 means the order is already right.
                tauschen = 0
                Select Case Rennauswertung_nach
                    Case 0 'nach Runden
                        ' Each criterion is checked only while the previous ones tie. Counts rank
                        ' higher values first, and times rank lower values first.
                        prüfen_RundenMeter_kleiner(tauschen, Endergebnis(reihenfolge(x)).Runden, Endergebnis(reihenfolge(x + 1)).Runden)
                        If tauschen = 1 Then prüfen_RundenMeter_kleiner(tauschen, Endergebnis(reihenfolge(x)).Meter, Endergebnis(reihenfolge(x + 1)).Meter)
                        If tauschen = 1 Then prüfen_Zeiten_grösser(tauschen, Endergebnis(reihenfolge(x)).Gesamtzeit, Endergebnis(reihenfolge(x + 1)).Gesamtzeit)
                        If tauschen = 1 Then prüfen_Zeiten_grösser(tauschen, Endergebnis(reihenfolge(x)).schnellsteZeit, Endergebnis(reihenfolge(x + 1)).schnellsteZeit)
                    Case 1 'nach Meter
                        prüfen_RundenMeter_kleiner(tauschen, Endergebnis(reihenfolge(x)).Meter, Endergebnis(reihenfolge(x + 1)).Meter)
                        If tauschen = 1 Then prüfen_RundenMeter_kleiner(tauschen, Endergebnis(reihenfolge(x)).Runden, Endergebnis(reihenfolge(x + 1)).Runden)
                        If tauschen = 1 Then prüfen_Zeiten_grösser(tauschen, Endergebnis(reihenfolge(x)).Gesamtzeit, Endergebnis(reihenfolge(x + 1)).Gesamtzeit)
                        If tauschen = 1 Then prüfen_Zeiten_grösser(tauschen, Endergebnis(reihenfolge(x)).schnellsteZeit, Endergebnis(reihenfolge(x + 1)).schnellsteZeit)
                    Case 2 'nach Schnellsterzeit
                        prüfen_Zeiten_grösser(tauschen, Endergebnis(reihenfolge(x)).schnellsteZeit, Endergebnis(reihenfolge(x + 1)).schnellsteZeit)
                        If tauschen = 1 Then prüfen_RundenMeter_kleiner(tauschen, Endergebnis(reihenfolge(x)).Runden, Endergebnis(reihenfolge(x + 1)).Runden)
                        If tauschen = 1 Then prüfen_RundenMeter_kleiner(tauschen, Endergebnis(reihenfolge(x)).Meter, Endergebnis(reihenfolge(x + 1)).Meter)
                        If tauschen = 1 Then prüfen_Zeiten_grösser(tauschen, Endergebnis(reihenfolge(x)).Gesamtzeit, Endergebnis(reihenfolge(x + 1)).Gesamtzeit)
                End Select

                ' Only a strict "worse" result swaps. Drivers who tie on every criterion keep
                ' their Endergebnis order.
                If tauschen = 2 Then
                    merken = reihenfolge(x)
                    reihenfolge(x) = reihenfolge(x + 1)
                    reihenfolge(x + 1) = merken
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' Compares counts such as laps or meters. A left value smaller than the right one gives 2
    ''' (swap), so larger counts rise to the top; for example 12 against 14 gives 2, and 14 against
    ''' 14 gives 1.
    ''' </summary>
    Private Sub prüfen_RundenMeter_kleiner(ByRef tauschen As Integer, ByVal ii As Double, ByVal iii As Double)
        tauschen = 0
        If ii < iii Then tauschen = 2
        If ii = iii Then tauschen = 1
    End Sub

    ''' <summary>
    ''' Compares times. A left time larger than the right one gives 2, so shorter times rise to the
    ''' top; for example 1:05 against 1:02 gives 2.
    ''' </summary>
    Private Sub prüfen_Zeiten_grösser(ByRef tauschen As Integer, ByVal ii As TimeSpan, ByVal iii As TimeSpan)
        tauschen = 0
        If ii > iii Then tauschen = 2
        If ii = iii Then tauschen = 1

    End Sub

    ''' <summary>
    ''' Stops speech and leaves funktion_Form and auswertung_bei_Rennende in their "no evaluation"
    ''' state before closing. Load also calls this to close the form itself.
    ''' </summary>
    Private Sub btn_schließen_Click(sender As Object, e As EventArgs) Handles btn_schließen.Click
        syn.SpeakAsyncCancelAll() 'Sprachausgabe löschen
        funktion_Form = "ergebnis_speichern"
        auswertung_bei_Rennende = False
        Me.Close()
    End Sub

    ''' <summary>
    ''' Builds up to four spoken sentences (places 1 to 3 and the last place) from the sorted
    ''' reihenfolge, then speaks them if the global switch sprache_ergebnisse is on.
    ''' </summary>
    Private Sub sprachausgabe_der_Rennergebnisse()
        Ausgabe_Platz_1 = Sprachausgabe_Platz1
        Ausgabe_Platz_2 = Sprachausgabe_Platz2
        Ausgabe_Platz_3 = Sprachausgabe_Platz3
        Ausgabe_Platz_letzter = Sprachausgabe_Platzletzter

        ' The value spoken (laps, meters or best time) is chosen by
        ' aktuelles_Rennen.Rennauswertung_nach, while the order of the drivers comes from this
        ' form's Rennauswertung_nach.
        Select Case aktuelles_Rennen.Rennauswertung_nach
            Case 0
                Ausgabe_Platz_1 = Endergebnis(reihenfolge(1)).FahrerName & Sprachausgabe_Platz1 & Endergebnis(reihenfolge(1)).Runden.ToString & Sprachausgabe_Runden
                If anzahl_Fahrer > 1 Then Ausgabe_Platz_2 = Endergebnis(reihenfolge(2)).FahrerName & Sprachausgabe_Platz2 & Endergebnis(reihenfolge(2)).Runden.ToString & Sprachausgabe_Runden
                If anzahl_Fahrer > 2 Then Ausgabe_Platz_3 = Endergebnis(reihenfolge(3)).FahrerName & Sprachausgabe_Platz3 & Endergebnis(reihenfolge(3)).Runden.ToString & Sprachausgabe_Runden
                ' The last place is named only with more than three drivers, so nobody is
                ' announced twice. Its sentence puts the value first and the name at the end.
                If anzahl_Fahrer > 3 Then Ausgabe_Platz_letzter = Sprachausgabe_Platzletzter & Endergebnis(reihenfolge(anzahl_Fahrer)).Runden.ToString & Sprachausgabe_Runden & Endergebnis(reihenfolge(anzahl_Fahrer)).FahrerName
            Case 1
                Ausgabe_Platz_1 = Endergebnis(reihenfolge(1)).FahrerName & Sprachausgabe_Platz1 & Endergebnis(reihenfolge(1)).Meter.ToString & Sprachausgabe_Meter
                If anzahl_Fahrer > 1 Then Ausgabe_Platz_2 = Endergebnis(reihenfolge(2)).FahrerName & Sprachausgabe_Platz2 & Endergebnis(reihenfolge(2)).Meter.ToString & Sprachausgabe_Meter
                If anzahl_Fahrer > 2 Then Ausgabe_Platz_3 = Endergebnis(reihenfolge(3)).FahrerName & Sprachausgabe_Platz3 & Endergebnis(reihenfolge(3)).Meter.ToString & Sprachausgabe_Meter
                If anzahl_Fahrer > 3 Then Ausgabe_Platz_letzter = Sprachausgabe_Platzletzter & Endergebnis(reihenfolge(anzahl_Fahrer)).Meter.ToString & Sprachausgabe_Meter & Endergebnis(reihenfolge(anzahl_Fahrer)).FahrerName
            Case 2
                ' Only the winner's sentence includes the best-time phrase. Times are spoken with
                ' TimeSpan.ToString, in the form hh:mm:ss plus fractions.
                Ausgabe_Platz_1 = Endergebnis(reihenfolge(1)).FahrerName & Sprachausgabe_Platz1 & Sprachausgabe_bestZeit & Endergebnis(reihenfolge(1)).schnellsteZeit.ToString & Sprachausgabe_Sekunden
                If anzahl_Fahrer > 1 Then Ausgabe_Platz_2 = Endergebnis(reihenfolge(2)).FahrerName & Sprachausgabe_Platz2 & Endergebnis(reihenfolge(2)).schnellsteZeit.ToString & Sprachausgabe_Sekunden
                If anzahl_Fahrer > 2 Then Ausgabe_Platz_3 = Endergebnis(reihenfolge(3)).FahrerName & Sprachausgabe_Platz3 & Endergebnis(reihenfolge(3)).schnellsteZeit.ToString & Sprachausgabe_Sekunden
                If anzahl_Fahrer > 3 Then Ausgabe_Platz_letzter = Sprachausgabe_Platzletzter & Endergebnis(reihenfolge(anzahl_Fahrer)).schnellsteZeit.ToString & Sprachausgabe_Sekunden & Endergebnis(reihenfolge(anzahl_Fahrer)).FahrerName
        End Select
        ' Each sentence goes to syn only if that place exists. All closing paths call
        ' SpeakAsyncCancelAll to stop it.
        If sprache_ergebnisse = True Then
            syn.SpeakAsync(Ausgabe_Platz_1)
            If anzahl_Fahrer > 1 Then syn.SpeakAsync(Ausgabe_Platz_2)
            If anzahl_Fahrer > 2 Then syn.SpeakAsync(Ausgabe_Platz_3)
            If anzahl_Fahrer > 3 Then syn.SpeakAsync(Ausgabe_Platz_letzter)
        End If
    End Sub

    ''' <summary>
    ''' Closes the form with auswertung_bei_Rennende set to True and the track count copied to
    ''' Auswertung_Anzahl_Spuren; the close button sets the flag to False instead. The form itself
    ''' never reads these values.
    ''' </summary>
    Private Sub btn_Auswertung_anzeigen_Click(sender As Object, e As EventArgs) Handles btn_Auswertung_anzeigen.Click
        syn.SpeakAsyncCancelAll() 'Sprachausgabe löschen
        funktion_Form = "ergebnis_speichern"
        Auswertung_Anzahl_Spuren = anzahl_Spuren
        auswertung_bei_Rennende = True
        Me.Close()
    End Sub

    ''' <summary>
    ''' Lets the user pick a results file, then loads it into the list. On cancel or on an error it
    ''' switches to "abbruch" and closes the form.
    ''' </summary>
    Private Sub Rennergebnisse_laden_dialog_starten()
        On Error GoTo fehler
        'Dialogfenster aufrufen. Name des Rennens und Dateipfad angeben
        OpenFileDialog_Rennergebnisse.Title = "Rennergebnisse laden"
        OpenFileDialog_Rennergebnisse.InitialDirectory = strRennergebnisPfad
        OpenFileDialog_Rennergebnisse.FileName = ""
        OpenFileDialog_Rennergebnisse.Filter = "L&T Rennergebnisse|*.csv"
        ' Files that do not exist are not rejected by the dialog. Opening such a name fails in
        ' Rennergebnis_laden, which reports it there.
        OpenFileDialog_Rennergebnisse.CheckFileExists = False
        If OpenFileDialog_Rennergebnisse.ShowDialog = Windows.Forms.DialogResult.OK Then
            Rennergebnis_laden(OpenFileDialog_Rennergebnisse.FileName)
        Else
            funktion_Form = "abbruch"
            Me.Close()
        End If

        Exit Sub
fehler:
        msgAusgabe("Es ist ein Fehler beim Laden der Rennergebnisse aufgetreten.", "OKError", "Fehler #0040")
        funktion_Form = "abbruch"
        Me.Close()
    End Sub

    ''' <summary>
    ''' Reads a results file written by Rennergebnis_speichern. The three header lines set the race
    ''' name and the date label; every later line becomes one row, with fields separated by ";".
    ''' </summary>
    Private Sub Rennergebnis_laden(ByVal Dateipfad_und_name As String)
        Dim Datensatz As String = ""
        On Error GoTo fehler

        Dim wert() As String
        Dim lst As ListViewItem
        Dim viewitems As ListView.ListViewItemCollection
        ' Highest cell index to fill, so extra fields in a line are ignored.
        Dim anzahl_spalten As Integer = lsv_Rennende.Columns.Count - 1

        ' In merge mode the list keeps earlier files' rows, so several files add up.
        If funktion_Form <> "ergebnisse_zusammenfassen" Then lsv_Rennende.Items.Clear()

        'Datei lesen
        FileOpen(1, Dateipfad_und_name, OpenMode.Input)
        'Dateikopf einlesen (3 Zeilen)
        Datensatz = LineInput(1)
        ' The first header line was read and thrown away; the second is the race name and the
        ' third the date text.
        Datensatz = LineInput(1) 'Name des Rennens
        txt_Rennname.Text = Datensatz
        Datensatz = LineInput(1) 'Datum und Uhrzeit
        lbl_DatumUhrzeit.Text = Datensatz

        'Rennergebnisse einlesen
        viewitems = lsv_Rennende.Items
        Do Until EOF(1)
            Datensatz = LineInput(1)
            ' Field 0 becomes the row text (the place) and fields 1 to anzahl_spalten become
            ' cells.
            wert = Split(Datensatz, ";", , vbTextCompare)
            lst = viewitems.Add(wert(0))
            ' A line with fewer fields raises an error for each missing index, which is skipped.
            ' The row then ends early, as rows from older files without a driver ID do, and
            ' btn_addieren_Click pads these later.
            On Error Resume Next
            For spalten = 1 To anzahl_spalten
                lst.SubItems.Add(wert(spalten))
            Next
            On Error GoTo fehler
        Loop
        viewitems = Nothing

        ' File number 1 is the only one used here, and it is closed on both exit paths, so a later
        ' load can open it again.
        FileClose(1)
        Exit Sub
fehler:
        FileClose(1)
        msgAusgabe("Es ist ein Fehler beim Laden der Rennergebnisse aufgetreten.", "OKError", "Fehler #0041")
        ' Closes the form through the close handler, which resets funktion_Form to
        ' "ergebnis_speichern".
        btn_schließen_Click(Nothing, Nothing)
        ' Load then neither fills nor speaks the previous results.
        funktion_Form = "abbruch"
    End Sub

    ''' <summary>
    ''' Suggests the race name plus speicherdatum as the file name, then writes the results through
    ''' Rennergebnis_speichern. strRennergebnisName ends up holding the chosen name.
    ''' </summary>
    Private Sub btn_Ergebnis_speichern_Click(sender As Object, e As EventArgs) Handles btn_Ergebnis_speichern.Click
        syn.SpeakAsyncCancelAll() 'Sprachausgabe löschen
        On Error GoTo fehler
        'Dialogfenster aufrufen. Name des Rennens und Dateipfad angeben

        strRennergebnisName = txt_Rennname.Text & " " & speicherdatum
        ' Removes . , ! ? ; and : from the name, including the colon of the time in speicherdatum.
        ' Example: "Cup 2: Final 0101 14:30" becomes "Cup 2 Final 0101 1430".
        strRennergebnisName = Regex.Replace(strRennergebnisName, "[\.,!?;:]", "")
        SaveFileDialog_Rennergebnisse.Title = "Rennergebnisse speichern"
        SaveFileDialog_Rennergebnisse.InitialDirectory = strRennergebnisPfad
        SaveFileDialog_Rennergebnisse.FileName = strRennergebnisName 'Vegebender Name des Startscripts
        SaveFileDialog_Rennergebnisse.Filter = "L&T Rennergebnisse|*.csv"
        SaveFileDialog_Rennergebnisse.CheckFileExists = False
        ' No overwrite question is asked, and File.Create replaces an existing file of the same
        ' name.
        SaveFileDialog_Rennergebnisse.OverwritePrompt = False
        If SaveFileDialog_Rennergebnisse.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' Strips the directory and its backslash. Example: a 20-character directory and a
            ' 29-character full name keep the last 8 characters. This matches only when the file
            ' is saved directly in the initial directory.
            Dim laenge As Integer = SaveFileDialog_Rennergebnisse.FileName.Length - SaveFileDialog_Rennergebnisse.InitialDirectory.Length - 1
            strRennergebnisName = strRight(SaveFileDialog_Rennergebnisse.FileName, laenge)
            Rennergebnis_speichern(SaveFileDialog_Rennergebnisse.FileName)
        End If

        Exit Sub
fehler:
        msgAusgabe("Es ist ein Fehler beim Speichern der Rennergebnisse aufgetreten.", "OKError", "Fehler #0038")
    End Sub

    ''' <summary>
    ''' Writes a results file that Rennergebnis_laden can read: a fixed first line, the race name,
    ''' Datum_Zeit, then one ";"-separated line per place.
    ''' </summary>
    Private Sub Rennergebnis_speichern(ByVal dateipfad_und_name As String)

        On Error GoTo fehler
        Dim Datensatz As String = ""
        Dim FS As System.IO.FileStream
        Dim SW As System.IO.StreamWriter
        ' Uses the system's default ANSI code page, so reading the file back on a machine with a
        ' different code page can change non-ASCII names.
        FS = System.IO.File.Create(dateipfad_und_name) ' Neue Datei erzeugen. wenn Datei schon vorhanden, dann überschreiben
        SW = New System.IO.StreamWriter(FS, System.Text.Encoding.Default) ' Standart-ANSICII

        'Dateikopf einfügen
        SW.WriteLine("LapTimer - Rennergebnisse")
        ' The order of these header lines is the order that Rennergebnis_laden expects.
        SW.WriteLine(txt_Rennname.Text)
        SW.WriteLine(Datum_Zeit)
        'Rennergebnisse speichern
        If funktion_Form = "ergebnisse_zusammenfassen" Then
            ' Merging and adding change only the list, so its rows are written as shown.
            For Each zeile As ListViewItem In lsv_Rennende.Items
                ' SubItems(0) is the row text, so each line starts with the place and then the
                ' cells in column order, matching the fields of a normal results line.
                SW.WriteLine(String.Join(";", zeile.SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(s) s.Text)))
            Next
            SW.Close()
            Exit Sub
        End If
        For y = 1 To anzahl_Fahrer
            ' Str puts a space before positive numbers, which Trim removes. The fields follow the
            ' table columns, and FahrerID comes last as the ninth field, which merging uses to
            ' match drivers.
            Datensatz = Trim(Str(y)) & ";" & Endergebnis(reihenfolge(y)).FahrerName & ";" & Endergebnis(reihenfolge(y)).FahrzeugName & ";" & Endergebnis(reihenfolge(y)).Runden & ";" & Endergebnis(reihenfolge(y)).Meter & ";" & zeitausgabe_aufbereiten(Endergebnis(reihenfolge(y)).schnellsteZeit) & ";" & Endergebnis(reihenfolge(y)).Zeitstrafen.TotalSeconds & ";" & zeitausgabe_aufbereiten(Endergebnis(reihenfolge(y)).Gesamtzeit) & ";" & Endergebnis(reihenfolge(y)).FahrerID
            SW.WriteLine(Datensatz)
        Next

        SW.Close()

        Exit Sub
fehler:
        ' Closes the writer if it was created, so the file is not left open after a failed write.
        If SW IsNot Nothing Then SW.Close()
        msgAusgabe("Es ist ein Fehler beim Speichern der Rennergebnisse aufgetreten.", "OKError", "Fehler #0039")
    End Sub

    ''' <summary>
    ''' Same naming and dialog steps as saving results, but with the evaluation folder and the .aus
    ''' extension, and it writes through Auswertung_speichern.
    ''' </summary>
    Private Sub btn_Auswertung_speichern_dialog_starten(sender As Object, e As EventArgs) Handles btn_Auswertunng_speichern.Click
        On Error GoTo fehler
        'Dialogfenster aufrufen. Name des Rennens und Dateipfad angeben
        strRennergebnisName = txt_Rennname.Text & " " & speicherdatum
        strRennergebnisName = Regex.Replace(strRennergebnisName, "[\.,!?;:]", "")
        SaveFileDialog_Rennergebnisse.Title = "Auswertung speichern"
        SaveFileDialog_Rennergebnisse.InitialDirectory = strAuswertungPfad
        SaveFileDialog_Rennergebnisse.FileName = strRennergebnisName 'Vegebender Name des Startscripts
        SaveFileDialog_Rennergebnisse.Filter = "L&T Auswertungen|*.aus"
        SaveFileDialog_Rennergebnisse.CheckFileExists = False
        SaveFileDialog_Rennergebnisse.OverwritePrompt = False
        If SaveFileDialog_Rennergebnisse.ShowDialog = Windows.Forms.DialogResult.OK Then
            Dim laenge As Integer = SaveFileDialog_Rennergebnisse.FileName.Length - SaveFileDialog_Rennergebnisse.InitialDirectory.Length - 1
            strRennergebnisName = strRight(SaveFileDialog_Rennergebnisse.FileName, laenge)
            Auswertung_speichern(SaveFileDialog_Rennergebnisse.FileName)
        End If

        Exit Sub
fehler:
        msgAusgabe("Es ist ein Fehler beim Speichern der Auswertung aufgetreten.", "OKError", "Fehler #0042")
    End Sub

    ''' <summary>
    ''' Writes the full stored race data for every run and every inner entry as lines of the form
    ''' "[key]#|#value##". Lists are written as their count followed by each element, each ending
    ''' with "##".
    ''' </summary>
    Private Sub Auswertung_speichern(ByVal dateipfad_und_name As String)

        On Error GoTo fehler
        Dim datensatz As String = ""
        Dim FS As System.IO.FileStream
        Dim SW As System.IO.StreamWriter
        Dim dateiname As String = ""
        FS = System.IO.File.Create(dateipfad_und_name) ' Neue Datei erzeugen. wenn Datei schon vorhanden, dann überschreiben
        SW = New System.IO.StreamWriter(FS, System.Text.Encoding.Default) ' Standart-ANSICII
        'Es wird ein Rennen-Objekt gespeichert
        'Rennergebnisse mit Unterlisten

        SW.WriteLine("LapTimer - Auswertungsdatei")

        'Rennen-Kopfdaten einfügen
        SW.WriteLine("[Name des Rennens]#|#" & txt_Rennname.Text & "##")
        ' Datum_Zeit is the form's own date text, even if the label shows a loaded file's date.
        SW.WriteLine("[Datum_Zeit]#|#" & Datum_Zeit.ToString & "##")
        SW.WriteLine("[Anzahl_Spuren]#|#" & anzahl_Spuren & "##")
        ' laufanzahl sets how many runs follow, so a reader knows how many Rennergebnis blocks to
        ' expect.
        SW.WriteLine("[laufanzahl]#|#" & laufanzahl.ToString & "##")
        'Rennergebnisse speichern
        For z = 1 To laufanzahl
            'Runden speichern
            For runde = 1 To 6
                ' Each block starts with its run and inner index. The inner loop always writes six
                ' entries per run, whether or not they were used.
                SW.WriteLine("[Rennergebnis]#|#" & z & "##" & runde & "##")
                ' Example: two timestamps give "[Timestamp]#|#2##t1##t2##". With an empty list the
                ' count is 0 and nothing follows it.
                datensatz = "[Timestamp]#|#" & Rennergebnis(z, runde).Timestamp.Count & "##"
                For aktuelle = 0 To Rennergebnis(z, runde).Timestamp.Count - 1
                    datensatz = datensatz & timespan_speichern(Rennergebnis(z, runde).Timestamp(aktuelle)) & "##"
                Next
                SW.WriteLine(datensatz)
                datensatz = "[Rundenzeit]#|#" & Rennergebnis(z, runde).Rundenzeit.Count & "##"
                For aktuelle = 0 To Rennergebnis(z, runde).Rundenzeit.Count - 1
                    datensatz = datensatz & timespan_speichern(Rennergebnis(z, runde).Rundenzeit(aktuelle)) & "##"
                Next
                SW.WriteLine(datensatz)
                datensatz = "[Korrekturzeit]#|#" & Rennergebnis(z, runde).Korrekturzeit.Count & "##"
                For aktuelle = 0 To Rennergebnis(z, runde).Korrekturzeit.Count - 1
                    datensatz = datensatz & timespan_speichern(Rennergebnis(z, runde).Korrekturzeit(aktuelle)) & "##"
                Next
                SW.WriteLine(datensatz)
                ' The index of the fastest lap and its time are written on one line, each ending
                ' with "##".
                SW.WriteLine("[schnellste]#|#" & Rennergebnis(z, runde).schnellste_Index.ToString & "##" & timespan_speichern(Rennergebnis(z, runde).schnellste_Zeit) & "##")
                SW.WriteLine("[startzeit]#|#" & timespan_speichern(Rennergebnis(z, runde).startzeit) & "##")
                SW.WriteLine("[endezeit]#|#" & timespan_speichern(Rennergebnis(z, runde).endezeit) & "##")
                SW.WriteLine("[laufendezeit]#|#" & timespan_speichern(Rennergebnis(z, runde).laufendezeit) & "##")
                ' Str writes numbers with a "." decimal point whatever the culture, and Trim
                ' removes its leading space.
                SW.WriteLine("[meter]#|#" & Trim(Str(Rennergebnis(z, runde).meter)) & "##")
                SW.WriteLine("[metereingabe]#|#" & Trim(Str(Rennergebnis(z, runde).metereingabe)) & "##")
                SW.WriteLine("[Sensor_ID]#|#" & Rennergebnis(z, runde).Sensor_ID.ToString & "##")
                SW.WriteLine("[Disqualifikation]#|#" & Rennergebnis(z, runde).Disqualifikation.ToString & "##")
                SW.WriteLine("[Frühstart]#|#" & Rennergebnis(z, runde).Frühstart.ToString & "##")
                SW.WriteLine("[Zeitstrafe]#|#" & timespan_speichern(Rennergebnis(z, runde).Zeitstrafe) & "##")
                SW.WriteLine("[Stromunterbrechung]#|#" & timespan_speichern(Rennergebnis(z, runde).Stromunterbrechung) & "##")
                SW.WriteLine("[Füllstand_Ende]#|#" & Rennergebnis(z, runde).Füllstand_Ende.ToString & "##")
                SW.WriteLine("[Füllstand_Beginn]#|#" & Rennergebnis(z, runde).Füllstand_Beginn.ToString & "##")
                datensatz = "[Sektorzeit1]#|#" & Rennergebnis(z, runde).Sektorzeit1.Count & "##"
                For sektor1 = 0 To Rennergebnis(z, runde).Sektorzeit1.Count - 1
                    datensatz = datensatz & timespan_speichern(Rennergebnis(z, runde).Sektorzeit1(sektor1)) & "##"
                Next
                SW.WriteLine(datensatz)
                datensatz = "[Sektorzeit2]#|#" & Rennergebnis(z, runde).Sektorzeit2.Count & "##"
                For sektor2 = 0 To Rennergebnis(z, runde).Sektorzeit2.Count - 1
                    datensatz = datensatz & timespan_speichern(Rennergebnis(z, runde).Sektorzeit2(sektor2)) & "##"
                Next
                SW.WriteLine(datensatz)

                SW.WriteLine("[Fahrer_ID]#|#" & Rennergebnis(z, runde).Fahrer.ID & "##")
                SW.WriteLine("[Fahrer_Name]#|#" & Rennergebnis(z, runde).Fahrer.Name & "##")
                SW.WriteLine("[Fahrer_Bild]#|#" & Rennergebnis(z, runde).Fahrer.Bild & "##")
                SW.WriteLine("[Fahrer_Runden]#|#" & Rennergebnis(z, runde).Fahrer.Runden & "##")

                SW.WriteLine("[Fahrzeug_ID]#|#" & Rennergebnis(z, runde).Fahrzeug.ID & "##")
                SW.WriteLine("[Fahrzeug_Name]#|#" & Rennergebnis(z, runde).Fahrzeug.Name & "##")
                SW.WriteLine("[Fahrzeug_Typ]#|#" & Rennergebnis(z, runde).Fahrzeug.Typ & "##")
                SW.WriteLine("[Fahrzeug_Hersteller]#|#" & Rennergebnis(z, runde).Fahrzeug.Hersteller & "##")
                SW.WriteLine("[Fahrzeug_Bild]#|#" & Rennergebnis(z, runde).Fahrzeug.Bild & "##")
                SW.WriteLine("[Fahrzeug_Tankvolumen]#|#" & Rennergebnis(z, runde).Fahrzeug.Tankvolumen.ToString & "##")
                SW.WriteLine("[Fahrzeug_Verbrauch]#|#" & Rennergebnis(z, runde).Fahrzeug.Verbrauch.ToString & "##")
                SW.WriteLine("[Fahrzeug_Füllstand]#|#" & Rennergebnis(z, runde).Fahrzeug.Füllstand.ToString & "##")

                SW.WriteLine("[Spur_ID]#|#" & Rennergebnis(z, runde).Spur.ID.ToString & "##")
                SW.WriteLine("[Spur_Aktiv]#|#" & Rennergebnis(z, runde).Spur.Aktiv.ToString & "##")
                ' Colours are stored as ARGB integers, so the values can be turned back into
                ' colours exactly.
                SW.WriteLine("[Spur_Farbe]#|#" & Rennergebnis(z, runde).Spur.Farbe.ToArgb & "##")
                SW.WriteLine("[Spur_Schriftfarbe]#|#" & Rennergebnis(z, runde).Spur.Schriftfarbe.ToArgb & "##")
                SW.WriteLine("[Spur_Länge]#|#" & Rennergebnis(z, runde).Spur.Länge & "##")
                ' Only sector lengths 1 to 3 are written, one after another.
                datensatz = "[Sektorlänge]#|#"
                For länge = 1 To 3
                    datensatz = datensatz & Rennergebnis(z, runde).Spur.Sektorlänge(länge) & "##"
                Next
                SW.WriteLine(datensatz)

            Next
        Next

        SW.Close()

        Exit Sub
fehler:
        If SW IsNot Nothing Then SW.Close()
        msgAusgabe("Es ist ein Fehler beim Speichern der Auswertung aufgetreten.", "OKError", "Fehler #0043")
    End Sub

    ''' <summary>
    ''' Also handles closing through the window frame, so speech stops however the form is closed.
    ''' </summary>
    Private Sub form_Endauswertung_Closing() Handles Me.FormClosing
        syn.SpeakAsyncCancelAll() 'Sprachausgabe um Rennende löschen
    End Sub

    ''' <summary>
    ''' Merges rows that belong to the same driver (same name and same non-empty ID in cell 8).
    ''' Laps, meters, penalties and total time are added up and the better best lap is kept; the
    ''' list is then sorted again.
    ''' </summary>
    Private Sub btn_addieren_Click(sender As Object, e As EventArgs) Handles btn_addieren.Click
        Dim wert1 As Double = 0
        Dim wert2 As Double = 0
        Dim zeit1 As TimeSpan = Nullzeit
        Dim zeit2 As TimeSpan = Nullzeit
        Dim ohne_Fahrer_ID As Boolean = False
        For i = 0 To lsv_Rennende.Items.Count - 1 Step 1
            ' Rows with fewer than nine cells get an empty ID cell, so index 8 exists for the
            ' matching and for the sort afterwards. Only the row's last missing cell is added, and
            ' an empty ID never matches.
            If lsv_Rennende.Items(i).SubItems.Count < 9 Then
                lsv_Rennende.Items(i).SubItems.Add("")
                ohne_Fahrer_ID = True
            End If
        Next
        ' The notice appears once, after all short rows have been padded.
        If ohne_Fahrer_ID = True Then msgAusgabe("Ergebnisse ohne Fahrer-ID werden nicht addiert. Diese stammen ggf. aus einer älteren LapTimer-Version.", "OKHint", "Ergebnisse ohne Fahrer-ID gefunden:")
        For i = 0 To lsv_Rennende.Items.Count - 1 Step 1
            For j = lsv_Rennende.Items.Count - 1 To 0 Step -1
                For k = j - 1 To 0 Step -1
                    ' The later row j is folded into the earlier row k and then removed. After
                    ' that, j points to the row that was kept, so further matches in the same
                    ' inner loop are folded into rows with lower indexes.
                    If lsv_Rennende.Items(j).SubItems(1).Text = lsv_Rennende.Items(k).SubItems(1).Text And lsv_Rennende.Items(j).SubItems(8).Text = lsv_Rennende.Items(k).SubItems(8).Text And lsv_Rennende.Items(k).SubItems(8).Text <> "" Then 'Eintrag addieren, wenn FahrerID identisch ist
                        ' If the two rows show different vehicles, the kept row shows
                        ' "Fahrzeugwechsel" instead of a vehicle name.
                        If lsv_Rennende.Items(j).SubItems(2).Text <> lsv_Rennende.Items(k).SubItems(2).Text Then lsv_Rennende.Items(k).SubItems(2).Text = "Fahrzeugwechsel"
                        wert1 = Val(lsv_Rennende.Items(j).SubItems(3).Text)
                        wert2 = Val(lsv_Rennende.Items(k).SubItems(3).Text)
                        lsv_Rennende.Items(k).SubItems(3).Text = (wert1 + wert2).ToString ' Runden
                        wert1 = Val(lsv_Rennende.Items(j).SubItems(4).Text)
                        wert2 = Val(lsv_Rennende.Items(k).SubItems(4).Text)
                        lsv_Rennende.Items(k).SubItems(4).Text = (wert1 + wert2).ToString ' Meter
                        zeit1 = Nullzeit
                        zeit2 = Nullzeit
                        zeit1 = Timespan_ausErgebnsistring(lsv_Rennende.Items(j).SubItems(5).Text)
                        zeit2 = Timespan_ausErgebnsistring(lsv_Rennende.Items(k).SubItems(5).Text)
                        ' Keeps the smaller best lap. Example: 0:31.200 and 0:30.900 keep
                        ' 0:30.900.
                        If zeit1 < zeit2 Then
                            lsv_Rennende.Items(k).SubItems(5).Text = zeitausgabe_aufbereiten(zeit1)
                        Else
                            lsv_Rennende.Items(k).SubItems(5).Text = zeitausgabe_aufbereiten(zeit2)
                        End If

                        wert1 = Val(lsv_Rennende.Items(j).SubItems(6).Text)
                        wert2 = Val(lsv_Rennende.Items(k).SubItems(6).Text)

                        lsv_Rennende.Items(k).SubItems(6).Text = (wert1 + wert2).ToString 'Strafsekunden
                        zeit1 = Nullzeit
                        zeit2 = Nullzeit
                        zeit1 = Timespan_ausErgebnsistring(lsv_Rennende.Items(j).SubItems(7).Text)
                        zeit2 = Timespan_ausErgebnsistring(lsv_Rennende.Items(k).SubItems(7).Text)
                        ' Total times are added. Example: 5:00.000 plus 4:30.000 gives 9 minutes
                        ' 30 seconds, which is then formatted with zeitausgabe_aufbereiten.
                        zeit1 = zeit1 + zeit2
                        lsv_Rennende.Items(k).SubItems(7).Text = zeitausgabe_aufbereiten(zeit1) 'Zeit
                        ' Only rows above j are removed, so rows with lower indexes, including k,
                        ' keep their positions.
                        lsv_Rennende.Items(j).Remove()
                        j = k
                    End If
                Next
            Next
        Next

        ' Merging changes laps and times, so the rows are ranked again by the same rules.
        reihenfolge_nach_zusammenfassung_prüfen()
    End Sub

    ''' <summary>
    ''' Turns a shown time such as "1:02.345" or "1:01:02.345" back into a TimeSpan. The part after
    ''' "." becomes milliseconds; the part before it is split on ":" into seconds, minutes and hours
    ''' from the right.
    ''' </summary>
    Function Timespan_ausErgebnsistring(ByVal speicherstring As String) As TimeSpan
        ' Errors are skipped. Example: "62" has no "." part, so millisekunden stays "0" and the
        ' result is 62 seconds.
        On Error Resume Next
        Dim wert() As String
        Dim sekunden As String = "0"
        Dim minuten As String = "0"
        Dim stunden As String = "0"
        Dim millisekunden As String = "0"
        'Zuerst die Sekunden auslesen (Millisekunden
        wert = Split(speicherstring, ".", , vbTextCompare)
        ' The fraction text is used as a number of milliseconds. "345" gives 345 ms.
        millisekunden = wert(1)
        'Nun Sekunden, Minuten, Stunden auslesen
        speicherstring = wert(0)
        wert = Split(speicherstring, ":", , vbTextCompare)
        ' Only the number of ":"-separated parts decides which fields get filled; the others stay
        ' "0".
        If wert.Count = 1 Then sekunden = speicherstring
        If wert.Count = 2 Then
            minuten = wert(0)
            sekunden = wert(1)
        End If
        If wert.Count = 3 Then
            stunden = wert(0)
            minuten = wert(1)
            sekunden = wert(2)
        End If

        ' The strings are converted to numbers implicitly. Example: "1:02.345" gives 0 days, 0
        ' hours, 1 minute, 2 seconds, 345 ms.
        Return New TimeSpan(0, stunden, minuten, sekunden, millisekunden)

    End Function

    ''' <summary>
    ''' Sorts the merged rows in place by swapping the texts of cells 1 to 8. The place text in cell
    ''' 0 stays with its row position and is not renumbered.
    ''' </summary>
    Private Sub reihenfolge_nach_zusammenfassung_prüfen()

        Dim prüf_int As Integer = 0
        Dim prüf_zeit1 As TimeSpan = Nullzeit
        Dim prüf_zeit2 As TimeSpan = Nullzeit

        Dim prüf_A As Integer = 0

        ' Count + 1 passes of adjacent comparisons, enough for the bubble sort to finish.
        For z = 0 To lsv_Rennende.Items.Count 'So oft wie benötigt, immer ein bischen tauschen
            For x = 0 To lsv_Rennende.Items.Count - 2
                prüf_int = 0
                prüf_A = x + 1
                ' Uses the same criteria as rennende_siegerreihenfolge_ermitteln, but reads cell
                ' texts: 3 laps, 4 meters, 5 best lap, 7 total time.
                Select Case Rennauswertung_nach
                    Case 0 'nach Runden
                        prüfen_RundenMeter_kleiner(prüf_int, Val(lsv_Rennende.Items(x).SubItems(3).Text), Val(lsv_Rennende.Items(prüf_A).SubItems(3).Text)) 'Runden
                        If prüf_int = 1 Then prüfen_RundenMeter_kleiner(prüf_int, Val(lsv_Rennende.Items(x).SubItems(4).Text), Val(lsv_Rennende.Items(prüf_A).SubItems(4).Text)) 'Meter
                        If prüf_int = 1 Then
                            prüf_zeit1 = Timespan_ausErgebnsistring(lsv_Rennende.Items(x).SubItems(7).Text)
                            prüf_zeit2 = Timespan_ausErgebnsistring(lsv_Rennende.Items(prüf_A).SubItems(7).Text)
                            prüfen_Zeiten_grösser(prüf_int, prüf_zeit1, prüf_zeit2)
                        End If
                        If prüf_int = 1 Then
                            prüf_zeit1 = Timespan_ausErgebnsistring(lsv_Rennende.Items(x).SubItems(5).Text)
                            prüf_zeit2 = Timespan_ausErgebnsistring(lsv_Rennende.Items(prüf_A).SubItems(5).Text)
                            prüfen_Zeiten_grösser(prüf_int, prüf_zeit1, prüf_zeit2)
                        End If
                    Case 1 'nach Meter
                        prüfen_RundenMeter_kleiner(prüf_int, Val(lsv_Rennende.Items(x).SubItems(4).Text), Val(lsv_Rennende.Items(prüf_A).SubItems(4).Text)) 'Meter
                        If prüf_int = 1 Then prüfen_RundenMeter_kleiner(prüf_int, Val(lsv_Rennende.Items(x).SubItems(3).Text), Val(lsv_Rennende.Items(prüf_A).SubItems(3).Text)) 'Runden
                        If prüf_int = 1 Then
                            prüf_zeit1 = Timespan_ausErgebnsistring(lsv_Rennende.Items(x).SubItems(7).Text)
                            prüf_zeit2 = Timespan_ausErgebnsistring(lsv_Rennende.Items(prüf_A).SubItems(7).Text)
                            prüfen_Zeiten_grösser(prüf_int, prüf_zeit1, prüf_zeit2)
                        End If
                        If prüf_int = 1 Then
                            prüf_zeit1 = Timespan_ausErgebnsistring(lsv_Rennende.Items(x).SubItems(5).Text)
                            prüf_zeit2 = Timespan_ausErgebnsistring(lsv_Rennende.Items(prüf_A).SubItems(5).Text)
                            prüfen_Zeiten_grösser(prüf_int, prüf_zeit1, prüf_zeit2)
                        End If
                    Case 2 'nach Schnellsterzeit
                        prüf_zeit1 = Timespan_ausErgebnsistring(lsv_Rennende.Items(x).SubItems(5).Text)
                        prüf_zeit2 = Timespan_ausErgebnsistring(lsv_Rennende.Items(prüf_A).SubItems(5).Text)
                        prüfen_Zeiten_grösser(prüf_int, prüf_zeit1, prüf_zeit2)
                        If prüf_int = 1 Then prüfen_RundenMeter_kleiner(prüf_int, Val(lsv_Rennende.Items(x).SubItems(3).Text), Val(lsv_Rennende.Items(prüf_A).SubItems(3).Text)) 'Runden
                        If prüf_int = 1 Then prüfen_RundenMeter_kleiner(prüf_int, Val(lsv_Rennende.Items(x).SubItems(4).Text), Val(lsv_Rennende.Items(prüf_A).SubItems(4).Text)) 'Meter
                        If prüf_int = 1 Then
                            prüf_zeit1 = Timespan_ausErgebnsistring(lsv_Rennende.Items(x).SubItems(7).Text)
                            prüf_zeit2 = Timespan_ausErgebnsistring(lsv_Rennende.Items(prüf_A).SubItems(7).Text)
                            prüfen_Zeiten_grösser(prüf_int, prüf_zeit1, prüf_zeit2)
                        End If
                End Select
                ' Swaps all eight cell texts of the two rows. This needs nine cells in both rows,
                ' which the padding in btn_addieren_Click makes sure of.
                If prüf_int = 2 Then
                    Dim text1 As String = lsv_Rennende.Items(prüf_A).SubItems(1).Text
                    Dim text2 As String = lsv_Rennende.Items(prüf_A).SubItems(2).Text
                    Dim text3 As String = lsv_Rennende.Items(prüf_A).SubItems(3).Text
                    Dim text4 As String = lsv_Rennende.Items(prüf_A).SubItems(4).Text
                    Dim text5 As String = lsv_Rennende.Items(prüf_A).SubItems(5).Text
                    Dim text6 As String = lsv_Rennende.Items(prüf_A).SubItems(6).Text
                    Dim text7 As String = lsv_Rennende.Items(prüf_A).SubItems(7).Text
                    Dim text8 As String = lsv_Rennende.Items(prüf_A).SubItems(8).Text
                    lsv_Rennende.Items(prüf_A).SubItems(1).Text = lsv_Rennende.Items(x).SubItems(1).Text
                    lsv_Rennende.Items(prüf_A).SubItems(2).Text = lsv_Rennende.Items(x).SubItems(2).Text
                    lsv_Rennende.Items(prüf_A).SubItems(3).Text = lsv_Rennende.Items(x).SubItems(3).Text
                    lsv_Rennende.Items(prüf_A).SubItems(4).Text = lsv_Rennende.Items(x).SubItems(4).Text
                    lsv_Rennende.Items(prüf_A).SubItems(5).Text = lsv_Rennende.Items(x).SubItems(5).Text
                    lsv_Rennende.Items(prüf_A).SubItems(6).Text = lsv_Rennende.Items(x).SubItems(6).Text
                    lsv_Rennende.Items(prüf_A).SubItems(7).Text = lsv_Rennende.Items(x).SubItems(7).Text
                    lsv_Rennende.Items(prüf_A).SubItems(8).Text = lsv_Rennende.Items(x).SubItems(8).Text
                    lsv_Rennende.Items(x).SubItems(1).Text = text1
                    lsv_Rennende.Items(x).SubItems(2).Text = text2
                    lsv_Rennende.Items(x).SubItems(3).Text = text3
                    lsv_Rennende.Items(x).SubItems(4).Text = text4
                    lsv_Rennende.Items(x).SubItems(5).Text = text5
                    lsv_Rennende.Items(x).SubItems(6).Text = text6
                    lsv_Rennende.Items(x).SubItems(7).Text = text7
                    lsv_Rennende.Items(x).SubItems(8).Text = text8
                    ' Redraws the list after each swap, so the change is visible right away.
                    lsv_Rennende.Refresh()


                End If
            Next
        Next
    End Sub
End Class
