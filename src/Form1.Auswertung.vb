' Builds the heat schedule for the lane rotation scheme and handles race results: aborting a race,
' showing heat results in the grid, opening the detail and final evaluation forms, and loading,
' merging or deleting result files. Results are kept in the shared two-dimensional Rennergebnis
' array. Row 0 holds the lane configuration, and rows 1 to laufanzahl hold one heat each; the
' grid, the detail view and the loader all index it this way. rennstatus is shared state: loading
' an evaluation sets it to "neu", which lets Auswertung_Ausgabe_1 fill the grid and lets an abort
' skip the confirmation. Several handlers reuse the same dialog instances and set their properties
' before ShowDialog.
Option Compare Text
Imports System.Windows.Forms

Imports System.Speech.Synthesis
Imports System.IO.Ports

Partial Public Class Form1
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Fills lsv_Renneinteilung with one row per heat. Drivers are laid into x groups of Spuranzahl
    ''' lane slots, padded with zero entries up to a multiple of Spuranzahl. Each group is then
    ''' rotated through the lanes by wechselschema, once per lane, so every group yields Spuranzahl
    ''' heats.
    ''' </summary>
    Private Sub renneinteilung_schema_6()
        Dim qualis(intMaxFahrerAnzahl + 10) As Integer, m As Integer, h As Integer, x As Integer
        Dim Leerstellen_ignorieren As Integer
        m = 0 : h = 0
        ' A nonzero first entry means a qualifying order exists. qualis then refers to the same
        ' array as qualifyingliste, so the gap insertions below also change qualifyingliste.
        If qualifyingliste(0) <> 0 Then
            qualis = qualifyingliste
        Else
            fahrerliste_erstellen(qualis)
        End If
        m = lsV_FahrerAuswahlliste.Items.Count
        x = m \ Spuranzahl
        Leerstellen_ignorieren = m 'Marker, der die aktuelle Listenlänge (ohne Leerstellen) beim Einfüllen von Leerstellen speichert.
        ' Rounds m up to the next multiple of Spuranzahl. For example, 9 drivers on 4 lanes give m
        ' = 12 and x = 3 groups, while Leerstellen_ignorieren still holds 9.
        While Not m Mod Spuranzahl = 0
            m = m + 1
        End While
        x = m \ Spuranzahl

        'nach jeder x-ten Zeile soll eine 0 eingefüllt werden, dann wird der Abstand kleiner, bis er 2 ist,
        'oder alle Leerstellen weg sind!
        '
        ' Mit freie_Plätze_verteilen = false ist das noch mal kontrollierbar, ob anders verteilt werden soll.
        ' Im Moment sind die freien Plätze hinten, die einzelnen Gruppen (bei mehr als 4 Spuren) hinter bzw.
        ' rücken auf,wenn vorher Fahrer einer anderen Spurgruppe wegrücken.
        ' Im anderen Fall sollen freie Plätze auf mehrere (Spur-) gruppen verteilt werden. Von hinten beginnend.
        ' Letzter freier Führerplatz hinter dem letzten Führer der hinteren Gruppe, zweitletzter freier Platz hinter dem letzten Fahrer der vorletzen Gruppe,...
        '

        'Leerstellen einfügen:
        'm wird solange erhöht,bis es ohne Rest durch Spuranzahl aufgeht, damit ergibt sich die Anzahl aller Elemente (mit Leerstellen)
        '
        'und Leerstellen ignorieren ist kein relevantes Kriterium

        If freie_plätze_verteilen Then
            ' Gaps are spread only when more than one is needed; a single gap stays at the end.
            If m - Leerstellen_ignorieren > 1 Then
                ' In der Schleife wird Leerstellen_ignorieren der aktuelle Wert, um den letzten Leerfeld-Wert zu erhalten
                'm wird als nächster Schleifenwert eingetragen
                'Die Werte zwischen Leerstellen_ignorieren und m werden von hinten kommend bis Schleifenende (laufende Gruppennummer) eingefügt
                Dim m2 As Integer, y As Integer, zähler As Integer
                zähler = x - 1 'Wenn das Schema mit den Fahrerplätzen beginnt
                ' Each pass shifts the entries from index Spuranzahl*zähler-1 up by one and writes
                ' a 0 into the last slot of group zähler, moving one group toward the front per
                ' pass and stopping at group 1. With 4 lanes and 9 drivers, the first pass puts a
                ' 0 at index 7. The second puts one at index 3, which pushes the first 0 to index
                ' 8. When only one gap is left, Leerstellen_ignorieren is set to m, which ends the
                ' loop and leaves index 11 as it is.
                While Not Leerstellen_ignorieren Mod Spuranzahl = 0
                    If m - Leerstellen_ignorieren > 1 Then
                        m2 = Leerstellen_ignorieren
                        For y = m2 To Spuranzahl * zähler Step -1
                            qualis(y) = qualis(y - 1)
                        Next
                        qualis(Spuranzahl * zähler - 1) = "0"
                        Leerstellen_ignorieren = Leerstellen_ignorieren + 1 '+ Spuranzahl
                        If zähler > 1 Then zähler = zähler - 1
                    Else
                        Leerstellen_ignorieren = m
                    End If
                End While
            End If
        End If
        'Anzahl der erforderlichen Leerstellen = m - leerstellen ignorieren * Spuranzahl

        leere_lsv_Rennliste_vorbereiten(m - 1) 'beide Listen vorbereiten

        ' Row d holds group d, with lane e in column e. Inactive lanes get 0 and use no entry of
        ' qualis, so qualis is read consecutively across active lanes only.
        Dim Fahrerinfo(x, 6) As Integer
        For d As Integer = 1 To x
            For e As Integer = 1 To 6
                If Strecke(e).Aktiv Then
                    Fahrerinfo(d, e) = qualis(h) 'array mit Listeninhalt füllen
                    h = h + 1
                Else
                    Fahrerinfo(d, e) = 0
                End If
            Next
        Next

        '        Schlußfolgerung, zu jedem aktiven v-Element eine 0 einfügen, wenn gesamte Anzahl dann kleiner 3 wird (sofern m > Spuranzahl).
        '= bis die gesamte Fahrerliste + Leerstellen so ist, daß m Mod Spuranzahl ohne Rest aufgeht.

        Dim Wechselsch_nach_Fahrern As String
        Dim wechselsch_nach_Spuren(6) As Integer


        ' Reversed, the scheme is read in pairs: each character becomes the source lane for the
        ' lane named by the character after it. The statement after the loop closes the cycle from
        ' the first character to the last.
        Wechselsch_nach_Fahrern = StrReverse(wechselschema)


        For ganz = 1 To 6

            ' Removing the digits of inactive lanes keeps the cycle among active lanes. For
            ' example, with lane 3 off, "1234" reversed becomes "421".
            If Strecke(ganz).Aktiv = False Then Wechselsch_nach_Fahrern = Wechselsch_nach_Fahrern.Replace(Trim(Str(ganz)), "")
        Next
        Wechselsch_nach_Fahrern = Wechselsch_nach_Fahrern.Replace("0", "")
        'Replace "9" mit "x" am 17.04.2015 ausgeschaltet.
        Dim rennspur As Integer = 0, rennfahrer As Integer = 0

        ' With scheme "1234" and lanes 1 to 4 active, the reversed string "4321" gives
        ' wechselsch_nach_Spuren(3)=4, (2)=3 and (1)=2, and the closing step sets (4)=1. A
        ' rotation then moves the driver from lane 2 to lane 1, 3 to 2, 4 to 3 and 1 to 4.
        For cnt = 0 To Wechselsch_nach_Fahrern.Length - 2
            rennspur = Val(Wechselsch_nach_Fahrern.Substring(cnt, 1))
            rennfahrer = Val(Wechselsch_nach_Fahrern.Substring(cnt + 1, 1))
            wechselsch_nach_Spuren(rennfahrer) = rennspur
        Next 'Fehler: Letztes Element wird nicht abgefragt
        wechselsch_nach_Spuren(Wechselsch_nach_Fahrern.Substring(0, 1)) = Wechselsch_nach_Fahrern.Substring(Wechselsch_nach_Fahrern.Length - 1, 1)

        ' Both branches write m rows starting at item 0, with lane gesamt in column gesamt-1 and
        ' "0" for inactive lanes. In this branch each group runs all its rotations back to back:
        ' the row is written, then rotated in place for its next heat.
        If gruppe_hintereinander Then
            h = 0
            For d = 1 To x
                For e As Integer = 1 To Spuranzahl
                    Dim FvorSp(6) As Integer
                    For gesamt = 1 To 6 'Spur
                        lsv_Renneinteilung.Items(h).SubItems(gesamt - 1).Text = "0"
                        If Strecke(gesamt).Aktiv Then lsv_Renneinteilung.Items(h).SubItems(gesamt - 1).Text = Fahrerinfo(d, gesamt)
                    Next
                    h = h + 1
                    'vertauschen, vermute, daß da ein Fehler ist, schreibt an der falschen Stelle
                    For gesamt = 1 To 6
                        ' FvorSp collects the whole new row first, because rotating Fahrerinfo
                        ' lane by lane would read lanes that were already overwritten.
                        If Strecke(gesamt).Aktiv Then FvorSp(gesamt) = Fahrerinfo(d, wechselsch_nach_Spuren(gesamt))
                    Next
                    For gesamt = 1 To 6
                        If Strecke(gesamt).Aktiv Then Fahrerinfo(d, gesamt) = FvorSp(gesamt)
                    Next
                Next
            Next
        Else
            ' Here the heats are ordered by rotation: all groups are written in their current lane
            ' order, then every group is rotated once before the next round.
            h = 0
            For e As Integer = 1 To Spuranzahl
                For d = 1 To x
                    For gesamt = 1 To 6 'Spur
                        lsv_Renneinteilung.Items(h).SubItems(gesamt - 1).Text = "0"
                        If Strecke(gesamt).Aktiv Then lsv_Renneinteilung.Items(h).SubItems(gesamt - 1).Text = Fahrerinfo(d, gesamt)
                    Next
                    h = h + 1
                Next
                For d = 1 To x
                    Dim FvorSp(6) As Integer
                    For gesamt = 1 To 6
                        If Strecke(gesamt).Aktiv Then FvorSp(gesamt) = Fahrerinfo(d, wechselsch_nach_Spuren(gesamt))
                    Next
                    For gesamt = 1 To 6
                        If Strecke(gesamt).Aktiv Then Fahrerinfo(d, gesamt) = FvorSp(gesamt)
                    Next
                Next
            Next


        End If
    End Sub

    ''' <summary>
    ''' The interval timer is stopped before the question, so it stays off even when the user
    ''' cancels.
    ''' </summary>
    Private Sub btn_Rennen_abbrechen_Click(sender As Object, e As EventArgs) Handles btn_Rennen_abbrechen.Click
        Dim weiter_mit_abbruch As Boolean = True
        tmr_wechsel_Intervalltraining.Enabled = False
        ' Option Compare Text makes these status comparisons case-insensitive. In the listed
        ' states there are no running results to lose, so no confirmation is asked.
        If rennstatus <> "kein" And rennstatus <> "neu" And rennstatus <> "rennende" And rennstatus <> "dauertraining" And rennstatus <> "Intervalltraining" Then
            If msgAusgabe("Ein Rennen wurde begonnen, die bisherigen Ergebnisse werden verworfen!", "OKCancelHint", "Hinweis") = "Cancel" Then
                weiter_mit_abbruch = False
            End If
        End If
        If weiter_mit_abbruch Then
            autostart_intervalltraining = False
            Laufwerte_zurücksetzen()
            rennstatus = "rennabbruch"
            btn_Rennen_Click(Nothing, Nothing)
        End If

    End Sub
    Private Sub Laufwerte_zurücksetzen()
        Menüband_aktivieren()
        aktuelles_Rennen.Anzahl_Spuren = 0
        btn_Rennen_abbrechen.Enabled = False
        For i As Integer = 0 To lsv_Renneinteilung_Namen.Items.Count - 1
            lsv_Renneinteilung_Namen.Items(i).SubItems(6).Text = ""
        Next
        For runden As Integer = 1 To aktuelles_Rennen.Anzahl_Spuren
            Rennen(runden).Fahrer.Runden = 0
        Next
    End Sub
    ''' <summary>
    ''' Works as a one-shot delay: the first tick starts the next interval run and the timer then
    ''' turns itself off. The abort handler also stops it.
    ''' </summary>
    Private Sub tmr_wechsel_Intervalltraining_Tick(sender As Object, e As EventArgs) Handles tmr_wechsel_Intervalltraining.Tick
        btn_Start_Click(Nothing, Nothing)
        tmr_wechsel_Intervalltraining.Enabled = False
    End Sub
    Private Sub EinstellungenZumRennmodusToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EinstellungenZumRennmodusToolStripMenuItem.Click
        'Wechselschema, Auswertung, Sprachansage, Auswertungsverzeichnis
        form_Wechselschema.ShowDialog()
        ' The schedule is rebuilt through the race button handler only when the settings dialog
        ' reports that a redistribution is needed.
        If form_Wechselschema.neuverteilung Then btn_Rennen_Click(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Shows one grid row per heat. Each active lane cell holds the driver name, then the timestamp
    ''' count minus one, then the distance as meter plus metereingabe. Any runtime error jumps to
    ''' Einschub, which reports a structure error in the evaluation file, clears the grid and
    ''' disables the save and show menu items.
    ''' </summary>
    Private Sub Auswertung_Ausgabe_1(anz_Spuren As Integer)

        On Error GoTo Einschub
        dgv_Auswertung.Rows.Clear()
        ' Until a heat schedule or an evaluation file fills Rennergebnis there is nothing to show.
        If Rennergebnis(0, 1) Is Nothing Then Exit Sub
        Dim spurbreite As Integer = 150

        ' With a grid width of 900, column 0 at 100 and 4 lanes: 800/4 - 2*2 = 196. With more than
        ' 6 lanes the width stays 150. Inactive lanes are hidden (a width below MinimumWidth
        ' throws).
        If anz_Spuren <= 6 Then spurbreite = (dgv_Auswertung.Width - dgv_Auswertung.Columns(0).Width) / anz_Spuren - (6 - anz_Spuren) * 2
        For spur As Integer = 1 To 6
            If Rennergebnis(0, spur).Spur.Aktiv Then dgv_Auswertung.Columns(spur).Width = spurbreite
            dgv_Auswertung.Columns(spur).Visible = Rennergebnis(0, spur).Spur.Aktiv
        Next
        If rennstatus <> "kein" Then
            ' Grid row delay-1 shows heat delay, because row 0 of Rennergebnis is the lane
            ' configuration.
            For delay As Integer = 1 To laufanzahl

                dgv_Auswertung.Rows.Add()

                dgv_Auswertung.Item(0, delay - 1).Value = delay
                For spur As Integer = 1 To 6
                    If Rennergebnis(delay, spur).Spur.Aktiv Then
                        dgv_Auswertung.Item(spur, delay - 1).Value = Rennergebnis(delay, spur).Fahrer.Name & vbNewLine & CInt(Rennergebnis(delay, spur).Timestamp.Count - 1).ToString & "  |  " & Rennergebnis(delay, spur).meter + Rennergebnis(delay, spur).metereingabe & "m"
                    End If
                Next
            Next
            ' anzeigeanzahl counts the active lanes of row 0. The double-click handler passes it
            ' to the detail view when a whole heat is opened.
            If rennergebnis_liegt_vor Then
                anzeigeanzahl = 0
                For spur As Integer = 1 To 6
                    If Rennergebnis(0, spur).Spur.Aktiv Then anzeigeanzahl = anzeigeanzahl + 1
                Next
            End If
            AuswertungRennenSpeichernToolStripMenuItem.Enabled = True
            ErgebnisanzeigenToolStripMenuItem.Enabled = True
        End If
        Exit Sub
Einschub:
        msgAusgabe("Die Elemente können nicht korrekt angezeigt werden.", "OKError", "Strukturfehler in der Auswertungsdatei, #0081")
        AuswertungRennenSpeichernToolStripMenuItem.Enabled = False
        ErgebnisanzeigenToolStripMenuItem.Enabled = False
        dgv_Auswertung.Rows.Clear()
    End Sub
    ''' <summary>
    ''' Double-clicking the heat number column opens the detail view for all active lanes of that
    ''' heat, for example Spuren "1234" with Anzahl = anzeigeanzahl. A lane column opens it for that
    ''' lane alone. The view is shown modeless, and only for column 0 or for lanes active in row 0.
    ''' </summary>
    Private Sub dgv_Auswertung_CelldoubleClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Auswertung.CellDoubleClick

        If dgv_Auswertung.Rows.Count > 0 Then
            form_Auswertung_Detailansicht.Spuren = ""
            form_Auswertung_Detailansicht.runden_zu_ab = True
            If e.ColumnIndex = 0 Then
                form_Auswertung_Detailansicht.Anzahl = anzeigeanzahl
                For cntDetail As Integer = 1 To 6
                    If Rennergebnis(e.RowIndex + 1, cntDetail).Spur.Aktiv Then form_Auswertung_Detailansicht.Spuren = form_Auswertung_Detailansicht.Spuren & cntDetail.ToString
                Next
            Else
                form_Auswertung_Detailansicht.Anzahl = 1
                form_Auswertung_Detailansicht.Spuren = e.ColumnIndex.ToString
            End If
            form_Auswertung_Detailansicht.Laufnummer = e.RowIndex + 1
            If e.ColumnIndex = 0 Or Rennergebnis(0, e.ColumnIndex).Spur.Aktiv Then
                form_Auswertung_Detailansicht.Show()
            End If
        End If
    End Sub
    ''' <summary>
    ''' The shared final evaluation form is configured through its fields, including the
    ''' funktion_Form mode string, and then shown modally with speech output off.
    ''' </summary>
    Private Sub ErgebnisAnzeigenToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ErgebnisanzeigenToolStripMenuItem.Click
        form_Endauswertung.funktion_Form = "ergebnis_anzeigen"
        form_Endauswertung.Sprachausgabe_Ergebnis = False
        form_Endauswertung.anzahl_Spuren = Auswertung_Anzahl_Spuren
        form_Endauswertung.Rennauswertung_nach = rennauswertung_nach
        form_Endauswertung.ShowDialog()
    End Sub

    ''' <summary>
    ''' Opens the same form in load mode; unlike the show handler, no lane count is passed.
    ''' </summary>
    Private Sub ErgebnisladenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ErgebnisladenToolStripMenuItem.Click
        form_Endauswertung.funktion_Form = "ergebnis_laden"
        form_Endauswertung.Sprachausgabe_Ergebnis = False
        form_Endauswertung.Rennauswertung_nach = rennauswertung_nach
        form_Endauswertung.ShowDialog()
    End Sub

    ''' <summary>
    ''' Each selected .csv file is confirmed separately. An error on one file jumps to Einschub, so
    ''' the files after it in the selection are not processed.
    ''' </summary>
    Private Sub ErgebnisdateiLöschenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ErgebnisdateiLöschenToolStripMenuItem.Click
        On Error GoTo Einschub

        dlg_Dateien_löschen.verzeichnis = strRennergebnisPfad
        dlg_Dateien_löschen.pattern = "*.csv"
        dlg_Dateien_löschen.titel = "Rennergebnisdatei löschen"
        dlg_Dateien_löschen.labeltext = "zu löschende Dateien auswählen:"
        dlg_Dateien_löschen.buttontext = "löschen"
        If dlg_Dateien_löschen.ShowDialog() = DialogResult.OK Then
            If dlg_Dateien_löschen.lst_Dateinamen.SelectedItems.Count > 0 Then
                For i As Integer = 0 To dlg_Dateien_löschen.lst_Dateinamen.SelectedItems.Count - 1
                    If msgAusgabe("Soll das Rennergebnis '" & dlg_Dateien_löschen.lst_Dateinamen.SelectedItems(i).ToString & "' gelöscht werden?", "YesNoQuest", "Rennergebnis löschen") = "Yes" Then
                        Dim strDateiname As String = dlg_Dateien_löschen.verzeichnis & "\" & dlg_Dateien_löschen.lst_Dateinamen.SelectedItems(i).ToString
                        ' Deleted files go to the recycle bin, not removed permanently. FileIO.FileSystem
                        ' is called directly: Mono's My.Computer.FileSystem.DeleteFile with these
                        ' options deletes a folder of that name instead.
                        Microsoft.VisualBasic.FileIO.FileSystem.DeleteFile(strDateiname, Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.SendToRecycleBin)
                    End If
                Next
            End If
        End If
        Exit Sub
Einschub:
        msgAusgabe("Es ist ein Fehler beim Löschen einer Ergebnisdatei aufgetreten.", "OKError", "Fehler beim Löschen #0079")
    End Sub

    ''' <summary>
    ''' Reuses the delete dialog only as a file picker. The evaluation form opens in merge mode only
    ''' if at least one file was selected.
    ''' </summary>
    Private Sub ErgebnisseZusammenfassenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ErgebnisseZusammenfassenToolStripMenuItem.Click
        On Error GoTo Einschub
        dlg_Dateien_löschen.verzeichnis = strRennergebnisPfad
        dlg_Dateien_löschen.pattern = "*.csv"
        dlg_Dateien_löschen.titel = "Rennergebnisdateien zusammenführen"
        dlg_Dateien_löschen.labeltext = "Bitte Dateien auswählen:"
        dlg_Dateien_löschen.buttontext = "OK"
        If dlg_Dateien_löschen.ShowDialog() = DialogResult.OK Then
            If dlg_Dateien_löschen.lst_Dateinamen.SelectedItems.Count > 0 Then
                form_Endauswertung.funktion_Form = "ergebnisse_zusammenfassen"
                form_Endauswertung.Rennauswertung_nach = rennauswertung_nach
                form_Endauswertung.ShowDialog()
            End If
        End If
        Exit Sub
Einschub:
        msgAusgabe("Es ist ein Fehler beim Zusammenfassen der Ergebnisdateien aufgetreten.", "OKError", "Fehler beim Zusammenfassen #0082")
    End Sub

    ''' <summary>
    ''' Resets every Rennergebnis cell in rows 0 to 100 and columns 0 to 6 to an inactive entry with
    ''' fresh lists and a lane copied from Strecke(c). This happens before the dialog is shown, so
    ''' cancelling leaves the results empty.
    ''' </summary>
    Private Sub AuswertungRennenLadenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AuswertungRennenLadenToolStripMenuItem.Click

        Array.Clear(Rennergebnis, 0, 100)
        For l As Integer = 0 To 100
            For c As Integer = 0 To 6
                'Zurücksetzen 
                Rennergebnis(l, c) = New kl_laufendes_Rennen(
                                        False, New Collections.Generic.List(Of TimeSpan),
                                        New Collections.Generic.List(Of TimeSpan),
                                        New Collections.Generic.List(Of TimeSpan), 0, Nothing, Nothing, Nothing, Nothing, 0.0, 0.0,
                                        New kl_Fahrer("", "", "", 0),
                                        New kl_Fahrzeug("", "", "", "", "", 0, 0, 0, "", 0, 0, 0),
                                        New kl_Spur(0, False, Strecke(c).Farbe, Strecke(c).Schriftfarbe, Strecke(c).Länge, Strecke(c).Bestzeit, Strecke(c).Sektorlänge),
                                        0, False, False, New TimeSpan(0, 0, 0, 0, 0), New TimeSpan(0, 0, 0, 0, 0), 0, 0, 0,
                                        New List(Of TimeSpan), New List(Of TimeSpan)
                                        )
                'Startparameter zurücksetzen.
                Rennergebnis(l, c).Spur.Aktiv = False
            Next
        Next
        dlg_Dateien_IO.verzeichnis = strAuswertungPfad
        dlg_Dateien_IO.pattern = "*.aus"
        dlg_Dateien_IO.patternbeschriftung = "Rennauswertung"
        dlg_Dateien_IO.IO_Filename = ""
        dlg_Dateien_IO.Button_Name = "Öffnen"
        dlg_Dateien_IO.Fenstertitel = "Auswertung öffnen"
        dlg_Dateien_IO.vorhanden_prüfen = False
        If dlg_Dateien_IO.ShowDialog = DialogResult.OK Then
            ' After loading, the status "neu" makes Auswertung_Ausgabe_1 fill the grid and lets a
            ' later abort proceed without confirmation.
            Auswertung_Anzahl_Spuren = 0
            Auswertung_laden(strAuswertungPfad & "\" & dlg_Dateien_IO.IO_Filename, Auswertung_Anzahl_Spuren)
            Endergebnis_erstellen()
            rennstatus = "neu"
            Auswertung_Ausgabe_1(Auswertung_Anzahl_Spuren)
        End If
    End Sub

End Class
