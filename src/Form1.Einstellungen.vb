' Loads a saved race evaluation from a text file into the Rennergebnis table and deletes
' evaluation files chosen in a dialog. It also moves stored setting strings and user input into
' form-level variables and controls. Setting strings arrive as '##'-separated fields. Each
' *_aus_einstellungen_übernehmen routine parses one string, writes the shared variables and
' controls, and on a runtime error only sets its ByRef errorcode, leaving the caller to report it.
' Event handlers copy control changes into the same shared variables that these loaders fill, and
' Option Compare Text makes every string comparison here, including the file keys,
' case-insensitive.
Option Compare Text

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads the file line by line through file number 1, so no other file may use that number
    ''' meanwhile. Each line is a key and a payload. A [Rennergebnis] line sets renn_nr and lauf_nr,
    ''' and every per-result key after it writes into Rennergebnis at that pair, so a header must
    ''' come before its fields, and fields read before any header land in Rennergebnis(0, 0). The
    ''' lane count is handed back through anz_Spuren.
    ''' </summary>
    Private Sub Auswertung_laden(ByVal dateipfad_und_name As String, ByRef anz_Spuren As Integer)

        ' Any runtime error jumps to L0, for example a missing '##' field, an index outside
        ' Rennergebnis, or text that CInt or CBool cannot convert. Values already read stay in
        ' place and the rest of the file is skipped.
        On Error GoTo L0
        Dim zeile As String = ""
        Dim newSplit() As String
        Dim newSplit_Untergruppen() As String
        ' Set when a Sektorzeit1 or Sektorzeit2 package with a positive count is read for any
        ' result; after the loop they decide the sector count.
        Dim sektorendefinition_1 As Boolean = False
        Dim sektorendefinition_2 As Boolean = False
        Dim renn_nr As Integer = 0
        Dim lauf_nr As Integer = 0
        Dim zeitenanzahl As Integer

        FileOpen(1, dateipfad_und_name, OpenMode.Input)
        Do Until EOF(1)
            zeile = LineInput(1)
            ' grundsätzlich ist die Datei zeilenweise aufgebaut. 
            'Jede Zeile besteht aus einer Kennung, gefolgt vom zugehörigen Ergebnis.
            'Kennung und Erenbnis werden durch #|# getrennt.
            'Zeitenabhängige Daten (Zeit, Füllstand) werden in einem Paket in einer
            ' zeile abgelegt. Zeitpaket (Anzahl)##Zeit_1##Wert_1##Zeit_2##wert_2##...##Zeit_n##Wert_n
            newSplit = Split(zeile, "#|#")
            ' Only lines that '#|#' splits into exactly two parts reach the keys in this block; a
            ' line with no separator or a second one is ignored here.
            If newSplit.Count = 2 Then
                If newSplit(0) = "[Name des Rennens]" Then
                    newSplit_Untergruppen = Split(newSplit(1), "##")
                    form_Endauswertung.Rennname = newSplit_Untergruppen(0)
                End If

                If newSplit(0) = "[Datum_Zeit]" Then
                    newSplit_Untergruppen = Split(newSplit(1), "##")
                    form_Endauswertung.Datum_Zeit = newSplit_Untergruppen(0)
                End If
                If newSplit(0) = "[Anzahl_Spuren]" Then
                    ' Val reads the leading number and gives 0 for non-numeric text; the same
                    ' count also goes to anzeigeanzahl.
                    anz_Spuren = Val(newSplit(1))
                    anzeigeanzahl = anz_Spuren
                End If

                If newSplit(0) = "[laufanzahl]" Then
                    laufanzahl = Val(newSplit(1))
                End If

                If newSplit(0) = "[Rennergebnis]" Then
                    newSplit_Untergruppen = Split(newSplit(1), "##")
                    ' Fields 0 and 1 select the result slot for all following lines, e.g. '3##2'
                    ' routes later fields to Rennergebnis(3, 2).
                    renn_nr = Val(newSplit_Untergruppen(0))
                    lauf_nr = Val(newSplit_Untergruppen(1))
                End If

                If newSplit(0) = "[Timestamp]" Then
                    newSplit_Untergruppen = Split(newSplit(1), "##")
                    zeitenanzahl = Val(newSplit_Untergruppen(0))
                    ' The stated count only gates the loop; how many values are added comes from
                    ' the split itself. Index 0 is the count and the last element is skipped, so
                    ' '2##a##b##' splits into '2', 'a', 'b', '' and adds a and b. Values are
                    ' appended, so a repeated key for the same slot extends the list.
                    If zeitenanzahl > 0 Then
                        For za As Integer = 1 To newSplit_Untergruppen.Count - 2
                            Rennergebnis(renn_nr, lauf_nr).Timestamp.Add(timespan_laden(newSplit_Untergruppen(za)))
                        Next
                    End If
                End If

                If newSplit(0) = "[Rundenzeit]" Then
                    newSplit_Untergruppen = Split(newSplit(1), "##")
                    zeitenanzahl = Val(newSplit_Untergruppen(0))
                    If zeitenanzahl > 0 Then
                        ' Same package layout and append behaviour as [Timestamp].
                        For za As Integer = 1 To newSplit_Untergruppen.Count - 2
                            Rennergebnis(renn_nr, lauf_nr).Rundenzeit.Add(timespan_laden(newSplit_Untergruppen(za)))
                        Next
                    End If
                End If

                If newSplit(0) = "[Korrekturzeit]" Then
                    newSplit_Untergruppen = Split(newSplit(1), "##")
                    zeitenanzahl = Val(newSplit_Untergruppen(0))
                    If zeitenanzahl > 0 Then
                        ' Same package layout as [Timestamp]; the values extend Korrekturzeit of
                        ' the current slot.
                        For za As Integer = 1 To newSplit_Untergruppen.Count - 2
                            Rennergebnis(renn_nr, lauf_nr).Korrekturzeit.Add(timespan_laden(newSplit_Untergruppen(za)))
                        Next
                    End If
                End If

                If newSplit(0) = "[schnellste]" Then
                    newSplit_Untergruppen = Split(newSplit(1), "##")
                    ' Field 0 holds the lap index and field 1 the time, both taken from one line.
                    Rennergebnis(renn_nr, lauf_nr).schnellste_Index = Val(newSplit_Untergruppen(0))
                    Rennergebnis(renn_nr, lauf_nr).schnellste_Zeit = timespan_laden(newSplit_Untergruppen(1))
                End If

                If newSplit(0) = "[startzeit]" Then
                    newSplit_Untergruppen = Split(newSplit(1), "##")
                    Rennergebnis(renn_nr, lauf_nr).startzeit = timespan_laden(newSplit_Untergruppen(0))
                End If

                If newSplit(0) = "[endezeit]" Then
                    newSplit_Untergruppen = Split(newSplit(1), "##")
                    Rennergebnis(renn_nr, lauf_nr).endezeit = timespan_laden(newSplit_Untergruppen(0))
                End If

                If newSplit(0) = "[laufendezeit]" Then
                    newSplit_Untergruppen = Split(newSplit(1), "##")
                    Rennergebnis(renn_nr, lauf_nr).laufendezeit = timespan_laden(newSplit_Untergruppen(0))
                End If

                If newSplit(0) = "[meter]" Then
                    ' Val stops at the first character it cannot read, so a unit after the number
                    ' is ignored.
                    Rennergebnis(renn_nr, lauf_nr).meter = Val(newSplit(1))
                End If

                If newSplit(0) = "[metereingabe]" Then
                    Rennergebnis(renn_nr, lauf_nr).metereingabe = Val(newSplit(1))
                End If

                If newSplit(0) = "[Sensor_ID]" Then
                    Rennergebnis(renn_nr, lauf_nr).Sensor_ID = Val(newSplit(1))
                End If

                If newSplit(0) = "[Disqualifikation]" Then
                    newSplit_Untergruppen = Split(newSplit(1), "##")
                    ' Any non-zero number means True; text that Val cannot read counts as 0 and
                    ' therefore as False.
                    If Val(newSplit_Untergruppen(0)) = 0 Then
                        Rennergebnis(renn_nr, lauf_nr).Disqualifikation = False
                    Else
                        Rennergebnis(renn_nr, lauf_nr).Disqualifikation = True
                    End If
                End If

                If newSplit(0) = "[Frühstart]" Then
                    newSplit_Untergruppen = Split(newSplit(1), "##")
                    If Val(newSplit_Untergruppen(0)) = 0 Then
                        Rennergebnis(renn_nr, lauf_nr).Frühstart = False
                    Else
                        Rennergebnis(renn_nr, lauf_nr).Frühstart = True
                    End If
                End If

                If newSplit(0) = "[Zeitstrafe]" Then
                    newSplit_Untergruppen = Split(newSplit(1), "##")
                    Rennergebnis(renn_nr, lauf_nr).Zeitstrafe = timespan_laden(newSplit_Untergruppen(0))
                End If

                If newSplit(0) = "[Stromunterbrechung]" Then
                    newSplit_Untergruppen = Split(newSplit(1), "##")
                    Rennergebnis(renn_nr, lauf_nr).Stromunterbrechung = timespan_laden(newSplit_Untergruppen(0))
                End If

                If newSplit(0) = "[Füllstand_Ende]" Then
                    Rennergebnis(renn_nr, lauf_nr).Füllstand_Ende = Val(newSplit(1))
                End If

                If newSplit(0) = "[Füllstand_Beginn]" Then
                    Rennergebnis(renn_nr, lauf_nr).Füllstand_Beginn = Val(newSplit(1))
                End If

                If newSplit(0) = "[Runden_Beginn]" Then
                    Rennergebnis(renn_nr, lauf_nr).Runden_Beginn = Val(newSplit(1))
                End If

                If newSplit(0) = "[Sektorzeit1]" Then
                    newSplit_Untergruppen = Split(newSplit(1), "##")
                    zeitenanzahl = Val(newSplit_Untergruppen(0))
                    If zeitenanzahl > 0 Then
                        ' Only this flag, not the list contents, feeds Anzahl_Sektoren after the
                        ' loop.
                        sektorendefinition_1 = True
                        For za As Integer = 1 To newSplit_Untergruppen.Count - 2
                            Rennergebnis(renn_nr, lauf_nr).Sektorzeit1.Add(timespan_laden(newSplit_Untergruppen(za)))
                        Next
                    End If
                End If

                If newSplit(0) = "[Sektorzeit2]" Then
                    newSplit_Untergruppen = Split(newSplit(1), "##")
                    zeitenanzahl = Val(newSplit_Untergruppen(0))
                    If zeitenanzahl > 0 Then
                        sektorendefinition_2 = True
                        For za As Integer = 1 To newSplit_Untergruppen.Count - 2
                            Rennergebnis(renn_nr, lauf_nr).Sektorzeit2.Add(timespan_laden(newSplit_Untergruppen(za)))
                        Next
                    End If
                End If

            End If
            'Fahrer
            If newSplit(0) = "[Fahrer_ID]" Then
                ' From here on the checks sit outside the two-part test, so they are evaluated for
                ' every line. A matching key without '#|#' makes newSplit(1) raise an error and
                ' ends loading at L0.
                newSplit_Untergruppen = Split(newSplit(1), "##")
                Rennergebnis(renn_nr, lauf_nr).Fahrer.ID = newSplit_Untergruppen(0)
            End If

            If newSplit(0) = "[Fahrer_Name]" Then
                newSplit_Untergruppen = Split(newSplit(1), "##")
                Rennergebnis(renn_nr, lauf_nr).Fahrer.Name = newSplit_Untergruppen(0)
            End If

            If newSplit(0) = "[Fahrer_Bild]" Then
                newSplit_Untergruppen = Split(newSplit(1), "##")
                Rennergebnis(renn_nr, lauf_nr).Fahrer.Bild = newSplit_Untergruppen(0)
            End If

            If newSplit(0) = "[Fahrer_Runden]" Then
                ' Fahrer.Runden is read with Val, so a missing number becomes 0.
                Rennergebnis(renn_nr, lauf_nr).Fahrer.Runden = Val(newSplit(1))
            End If

            'Fahrzeug
            If newSplit(0) = "[Fahrzeug_ID]" Then
                newSplit_Untergruppen = Split(newSplit(1), "##")
                Rennergebnis(renn_nr, lauf_nr).Fahrzeug.ID = newSplit_Untergruppen(0)
            End If

            If newSplit(0) = "[Fahrzeug_Name]" Then
                newSplit_Untergruppen = Split(newSplit(1), "##")
                Rennergebnis(renn_nr, lauf_nr).Fahrzeug.Name = newSplit_Untergruppen(0)
            End If

            If newSplit(0) = "[Fahrzeug_Typ]" Then
                newSplit_Untergruppen = Split(newSplit(1), "##")
                Rennergebnis(renn_nr, lauf_nr).Fahrzeug.Typ = newSplit_Untergruppen(0)
            End If

            If newSplit(0) = "[Fahrzeug_Hersteller]" Then
                newSplit_Untergruppen = Split(newSplit(1), "##")
                Rennergebnis(renn_nr, lauf_nr).Fahrzeug.Hersteller = newSplit_Untergruppen(0)
            End If

            If newSplit(0) = "[Fahrzeug_Bild]" Then
                newSplit_Untergruppen = Split(newSplit(1), "##")
                Rennergebnis(renn_nr, lauf_nr).Fahrzeug.Bild = newSplit_Untergruppen(0)
            End If

            If newSplit(0) = "[Fahrzeug_Tankvolumen]" Then
                ' Tankvolumen, Verbrauch and Füllstand are read with Val, which always treats '.'
                ' as the decimal point.
                Rennergebnis(renn_nr, lauf_nr).Fahrzeug.Tankvolumen = Val(newSplit(1))
            End If

            If newSplit(0) = "[Fahrzeug_Verbrauch]" Then
                Rennergebnis(renn_nr, lauf_nr).Fahrzeug.Verbrauch = Val(newSplit(1))
            End If

            If newSplit(0) = "[Fahrzeug_Füllstand]" Then
                Rennergebnis(renn_nr, lauf_nr).Fahrzeug.Füllstand = Val(newSplit(1))
            End If

            'Spur

            If newSplit(0) = "[Spur_ID]" Then
                Rennergebnis(renn_nr, lauf_nr).Spur.ID = Val(newSplit(1))
            End If

            If newSplit(0) = "[Spur_Aktiv]" Then
                newSplit_Untergruppen = Split(newSplit(1), "##")
                ' CBool accepts True or False in text form or a number; other text raises an
                ' error.
                Rennergebnis(renn_nr, lauf_nr).Spur.Aktiv = CBool(newSplit_Untergruppen(0))
                ' Entry 0 of the same run becomes active as soon as any lane in it is read as
                ' active, and nothing in this routine sets it back to False.
                If Rennergebnis(renn_nr, lauf_nr).Spur.Aktiv = True Then Rennergebnis(0, lauf_nr).Spur.Aktiv = True
            End If

            If newSplit(0) = "[Spur_Farbe]" Then
                newSplit_Untergruppen = Split(newSplit(1), "##")
                ' The field is one signed ARGB integer, the form that Color.ToArgb produces.
                Rennergebnis(renn_nr, lauf_nr).Spur.Farbe = Color.FromArgb(CInt(newSplit_Untergruppen(0)))
            End If

            If newSplit(0) = "[Spur_Schriftfarbe]" Then
                newSplit_Untergruppen = Split(newSplit(1), "##")
                Rennergebnis(renn_nr, lauf_nr).Spur.Schriftfarbe = Color.FromArgb(CInt(newSplit_Untergruppen(0)))
            End If

            If newSplit(0) = "[Spur_Länge]" Then
                newSplit_Untergruppen = Split(newSplit(1), "##")
                Rennergebnis(renn_nr, lauf_nr).Spur.Länge = newSplit_Untergruppen(0)
            End If

            If newSplit(0) = "[Sektorlänge]" Then
                newSplit_Untergruppen = Split(newSplit(1), "##")
                ' Fields 0 to 2 fill Sektorlänge(1) to Sektorlänge(3), and slot 0 is not written.
                ' Fewer than three fields raise an error.
                For sk As Integer = 1 To 3
                    Rennergebnis(renn_nr, lauf_nr).Spur.Sektorlänge(sk) = CDbl(newSplit_Untergruppen(sk - 1))
                Next
            End If

        Loop
        ' Ends as 0, 1 or 2 depending on which sector packages appeared anywhere in the file; e.g.
        ' only Sektorzeit1 gives 1.
        aktuelles_Rennen.Anzahl_Sektoren = 0
        If sektorendefinition_1 Then
            aktuelles_Rennen.Anzahl_Sektoren += 1
        End If
        If sektorendefinition_2 Then
            aktuelles_Rennen.Anzahl_Sektoren += 1
        End If
        FileClose(1)
        Exit Sub
L0:
        ' The file is closed on the error path too, so file number 1 is free for the next load.
        FileClose(1)
        msgAusgabe("Es ist ein Fehler beim Laden der Auswertung aufgetreten.", "OKError", "Fehler #0045")
    End Sub

    Private Sub AuswertungRennenSpeichernToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles AuswertungRennenSpeichernToolStripMenuItem.Click

        ' Puts the evaluation dialog into its save mode without spoken results, passes it the lane
        ' count and the ranking choice, and waits modally until it closes.
        form_Endauswertung.funktion_Form = "auswertung_speichern"
        form_Endauswertung.Sprachausgabe_Ergebnis = False
        form_Endauswertung.anzahl_Spuren = Auswertung_Anzahl_Spuren
        form_Endauswertung.Rennauswertung_nach = rennauswertung_nach
        form_Endauswertung.ShowDialog()

    End Sub

    Private Sub AuswertungsdateiLöschenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AuswertungsdateiLöschenToolStripMenuItem.Click

        ' An error anywhere ends the routine with one message, so files still in the selection
        ' after the failing one are not deleted.
        On Error GoTo L0
        Dim pfad_und_datei As String

        ' The dialog lists only *.aus files from the evaluation folder and returns the chosen
        ' names in lst_Dateinamen.
        dlg_Dateien_löschen.verzeichnis = strAuswertungPfad
        dlg_Dateien_löschen.pattern = "*.aus"
        dlg_Dateien_löschen.titel = "Auswertungsdatei löschen"
        dlg_Dateien_löschen.labeltext = "zu löschende Dateien auswählen:"
        dlg_Dateien_löschen.buttontext = "löschen"

        If dlg_Dateien_löschen.ShowDialog = Windows.Forms.DialogResult.OK Then
            If dlg_Dateien_löschen.lst_Dateinamen.SelectedItems.Count > 0 Then
                For id As Integer = 0 To dlg_Dateien_löschen.lst_Dateinamen.SelectedItems.Count - 1
                    ' Each selected file is confirmed separately; answering No skips only that
                    ' file.
                    If msgAusgabe("Soll die Rennauswertung '" & dlg_Dateien_löschen.lst_Dateinamen.SelectedItems.Item(id).ToString & "' gelöscht werden?", "YesNoQuest", "Rennergebnis löschen") = "Yes" Then
                        ' The list holds bare file names, so the directory is joined on again
                        ' before deleting.
                        pfad_und_datei = dlg_Dateien_löschen.verzeichnis & "\" & dlg_Dateien_löschen.lst_Dateinamen.SelectedItems.Item(id).ToString
                        ' Files go to the recycle bin, and only error dialogs are shown during
                        ' deletion (FileIO.FileSystem directly, as in Form1.Auswertung.vb).
                        FileIO.FileSystem.DeleteFile(Trim(pfad_und_datei), FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.SendToRecycleBin)
                    End If
                Next
            End If
        End If
        Exit Sub
L0:
        msgAusgabe("Es ist ein Fehler beim Löschen einer Auswertungsdatei aufgetreten.", "OKError", "Fehler beim Löschen #0080")
    End Sub

    ''' <summary>
    ''' Field 0 holds seconds with an optional fraction, e.g. '2.7##'. CDec follows the current
    ''' culture's decimal separator.
    ''' </summary>
    Private Sub Timeout_aus_einstellungen_übernehmen(ByVal speicherwert As String, ByRef errorcode As String)
        On Error GoTo L0
        Dim newSplit() As String
        Dim tmp_timeoutdauer As Decimal
        Dim timeout_sekunden As Decimal
        Dim timeout_millisek As Decimal
        newSplit = Split(speicherwert, "##")
        ' The raw field is shown before parsing, so the box is filled even when parsing then
        ' fails.
        txt_Timeout.Text = newSplit(0)

        tmp_timeoutdauer = CDec(newSplit(0))
        ' CInt rounds to the nearest whole number, so the millisecond part can be negative. For
        ' 2.7 this gives 3 s and -300 ms, and the TimeSpan constructor sums them to 2.7 s.
        timeout_sekunden = CInt(tmp_timeoutdauer)
        timeout_millisek = CInt((tmp_timeoutdauer - timeout_sekunden) * 1000)

        timeoutdauer = New TimeSpan(0, 0, 0, timeout_sekunden, timeout_millisek)

        Exit Sub
L0:
        errorcode = "#0029"
    End Sub

    ''' <summary>
    ''' The stored value ends in two characters that are cut off, e.g. '5##' gives 5 s. A value
    ''' shorter than two characters makes Substring fail and sets #0031.
    ''' </summary>
    Private Sub Sensornachlauf_aus_einstellungen_übernehmen(ByVal speicherwert As String, ByRef errorcode As String)
        On Error GoTo L0
        Dim zeichenanzahl As Integer
        Dim timeout_sekunden_txt As String
        Dim timeout_sekunden As Decimal
        zeichenanzahl = speicherwert.Length - 2
        timeout_sekunden_txt = speicherwert.Substring(0, zeichenanzahl)
        ' CInt rounds to whole seconds, so any fraction is lost in both the TimeSpan and the text
        ' box.
        timeout_sekunden = CInt(timeout_sekunden_txt)
        sensornachlauf = New TimeSpan(0, 0, 0, timeout_sekunden, 0)
        txt_Sensornachlauf.Text = timeout_sekunden.ToString

        Exit Sub
L0:
        errorcode = "#0031"
    End Sub

    Private Sub cbo_Rennauswertung_nach_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo_Rennauswertung_nach.SelectedIndexChanged
        ' The combo's index itself is kept as the setting, so the order of its items defines the
        ' stored values.
        rennauswertung_nach = cbo_Rennauswertung_nach.SelectedIndex
    End Sub

    Private Sub cbo_Programmstart_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo_Programmstart.SelectedIndexChanged
        ' Stored as the raw index, like the ranking choice above.
        Programmstartfenster = cbo_Programmstart.SelectedIndex
    End Sub

    ''' <summary>
    ''' Runs when either box loses focus and rebuilds both values, so each box is rewritten even if
    ''' only the other one was edited.
    ''' </summary>
    Private Sub Zeitwerte_aus_Eingaben_übernehmen() Handles txt_Timeout.Leave, txt_Sensornachlauf.Leave

        Dim tmp_timeoutdauer As Decimal
        Dim timeout_sekunden As Decimal
        Dim timeout_millisek As Decimal

        'Timeout
        tmp_timeoutdauer = CDec(Val(txt_Timeout.Text))
        ' Val always reads '.' as the decimal point and ignores trailing text, so '2.7s' gives 2.7
        ' and an empty box gives 0. CInt then rounds, as in the settings loader.
        timeout_sekunden = CInt(tmp_timeoutdauer)
        ' The possibly negative remainder is corrected by the TimeSpan constructor, e.g. 2.7
        ' becomes 3 s plus -300 ms.
        timeout_millisek = (tmp_timeoutdauer - timeout_sekunden) * 1000
        timeoutdauer = New TimeSpan(0, 0, 0, timeout_sekunden, timeout_millisek)
        ' The box is rewritten as whole seconds and tenths, truncating: 2.75 gives 2 s 750 ms and
        ' is shown as '2.7'.
        txt_Timeout.Text = (timeoutdauer.Ticks \ TimeSpan.TicksPerSecond).ToString() & "." & (timeoutdauer.Milliseconds \ 100).ToString()

        'sensornachlauf
        tmp_timeoutdauer = CDec(Val(txt_Sensornachlauf.Text))
        ' CInt rounds halves to even, so 2.5 becomes 2 s and 3.5 becomes 4 s.
        timeout_sekunden = CInt(tmp_timeoutdauer)
        sensornachlauf = New TimeSpan(0, 0, 0, timeout_sekunden, 0)
        txt_Sensornachlauf.Text = (sensornachlauf.Ticks \ TimeSpan.TicksPerSecond).ToString()

    End Sub

    ''' <summary>
    ''' Expects four fields: voice index, volume 0 to 10, output mode and the spoken-results flag.
    ''' With fewer fields, the ones before the gap are already applied when #0030 is set.
    ''' </summary>
    Private Sub Stimme_aus_einstellungen_übernehmen(ByVal speicherwert As String, ByRef errorcode As String)
        On Error GoTo L0
        Dim newSplit() As String
        Dim art_der_Ausgabe As Integer

        newSplit = Split(speicherwert, "##")

        Stimme = Val(newSplit(0))
        ' An index outside Stimmliste falls back to its first entry; e.g. 5 with three voices
        ' becomes 0.
        If Stimme < 0 Or Stimme > Stimmliste.Count - 1 Then Stimme = 0
        syn.SelectVoice(Stimmliste(Stimme))

        Stimmlautstärke = CInt(Val(newSplit(1)))
        ' Values outside 0 to 10 become 10, and the result is scaled by 10 for syn.Volume, e.g. 7
        ' gives 70.
        If Stimmlautstärke < 0 Or Stimmlautstärke > 10 Then Stimmlautstärke = 10
        syn.Volume = CInt(Stimmlautstärke * 10)

        art_der_Ausgabe = CInt(Val(newSplit(2)))
        ' Exactly one of the three flags ends up True: 1 selects sound, 2 selects sprache, and any
        ' other value keeps soundsprache.
        soundsprache = True
        sprache = False
        sound = False
        If art_der_Ausgabe = 1 Then
            sound = True
            soundsprache = False
        End If
        If art_der_Ausgabe = 2 Then
            sprache = True
            soundsprache = False
        End If

        'Sprache Ergebnisse
        If newSplit(3) = "False" Then
            ' Only the text False, in any letter case under Option Compare Text, turns spoken
            ' results off; anything else, including an empty field, turns them on.
            sprache_ergebnisse = False
        Else
            sprache_ergebnisse = True
        End If
        Exit Sub
L0:
        errorcode = "#0030"
    End Sub

    Private Sub Soundpfad_aus_einstellungen_übernehmen(ByVal speicherwert As String, ByRef errorcode As String)
        On Error GoTo L0
        Dim zeichenanzahl As Integer

        ' The last two characters of the stored value are dropped to give the short path.
        ' strSoundPfad is always rebuilt under strSystemDatenPfad and does not depend on the
        ' stored value.
        zeichenanzahl = speicherwert.Length - 2
        strSoundKurzPfad = speicherwert.Substring(0, zeichenanzahl)
        strSoundPfad = strSystemDatenPfad & "\Sound"

        Exit Sub
L0:
        errorcode = "#0066"
    End Sub

    Private Sub soundsensor_aus_einstellungen_übernehmen(ByVal speicherwert As String, ByRef errorcode As String)
        Dim newSplit() As String
        Dim sensor_kanal As Integer = 0
        On Error GoTo L0

        ' Field 0 is the sensor channel and field 1 the sound file name, which is stored as it is.
        newSplit = Split(speicherwert, "##")
        sensor_kanal = Val(newSplit(0))
        ' Only the sensor channels sound_anzahl+1 to sound_anzahl+8 get a sound file. Other channels
        ' are ignored without an error code.
        If sensor_kanal >= sound_anzahl + 1 And sensor_kanal <= sound_anzahl + 8 Then
            sounddatei(sensor_kanal) = newSplit(1)
        End If
        Exit Sub
L0:
        errorcode = "#0069"
    End Sub

    Private Sub chk_Tanken_ein_aus_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_Tanken_ein_aus.CheckedChanged
        ' Enables or disables all refuelling controls together and mirrors the state in Tanken.
        ' The Tankverbrauch checkbox is only disabled, not cleared, so Tankverbrauch_TankEIN keeps
        ' its value while refuelling is off.
        If chk_Tanken_ein_aus.Checked Then
            cbo_Tanken_Strafe.Enabled = True
            cbo_Tanken_Strafe_digital.Enabled = True
            txt_Tanken_durchschnitt_Rundenzeit.Enabled = True
            txt_Tanken_Strafdauer.Enabled = True
            txt_Tanken_Warnung.Enabled = True
            Tanken = True
            chk_Tankverbrauch_auf_TankEIN.Enabled = True
            txt_Tanken_Füllrate.Enabled = True
        Else
            cbo_Tanken_Strafe.Enabled = False
            cbo_Tanken_Strafe_digital.Enabled = False
            txt_Tanken_durchschnitt_Rundenzeit.Enabled = False
            txt_Tanken_Strafdauer.Enabled = False
            txt_Tanken_Warnung.Enabled = False
            Tanken = False
            chk_Tankverbrauch_auf_TankEIN.Enabled = False
            txt_Tanken_Füllrate.Enabled = False
        End If

    End Sub

    Private Sub chk_Tankverbrauch_auf_TankEIN_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_Tankverbrauch_auf_TankEIN.CheckedChanged
        ' Mirrors the checkbox into Tankverbrauch_TankEIN; the refuelling switch above only
        ' controls whether the box can be changed.
        If chk_Tankverbrauch_auf_TankEIN.Checked Then
            Tankverbrauch_TankEIN = True
        Else
            Tankverbrauch_TankEIN = False
        End If
    End Sub

    Private Sub Frühstarteinstellungen_aus_einstellungen_übernehmen(ByVal speicherwert As String, ByRef errorcode As String)
        On Error GoTo L0
        Dim newSplit() As String
        newSplit = Split(speicherwert, "##")
        ' Frühstart_Strafe is assigned before the combo index is set. An index outside the combo's
        ' items therefore raises an error and sets #0035 while the variable keeps the new value.
        Frühstart_Strafe = Val(newSplit(0))
        cbo_Frühstart_Strafe.SelectedIndex = Frühstart_Strafe
        Frühstart_Strafdauer = Val(newSplit(1))
        ' A duration below 1 is raised to 1, and that includes non-numeric text, which Val reads
        ' as 0.
        If Frühstart_Strafdauer < 1 Then Frühstart_Strafdauer = 1
        ' Str puts a leading space before non-negative numbers, which Trim removes before the
        ' value is shown.
        txt_Frühstart_Strafdauer.Text = Trim(Str(Frühstart_Strafdauer))
        Exit Sub
L0:
        errorcode = "#0035"
    End Sub

End Class
