' Shows and edits the lap and sector times of one run. The data lives in
' Startscripte.Rennergebnis(Laufnummer, lane), and each character of Spuren maps a display
' position (1 to 6) to a lane number. Rundenzeiten_ausgeben turns a lane's timestamps into rows of
' one list view. The delete and add handlers edit the parallel lists Timestamp, Rundenzeit,
' Sektorzeit1, Sektorzeit2 and Korrekturzeit in step. After an edit they call, in this order:
' recalculate lap times, find the fastest lap, redraw the lane, re-rank. The fastest-lap search
' reads the recalculated lap times, so that order matters. The zwischenzeiten flag decides whether
' sector rows are drawn.
Option Compare Text

Partial Public Class form_Auswertung_Detailansicht
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the list view of display position index with one row per entry of Timestamp. When
    ''' zwischenzeiten is set, it also adds sector rows beneath each lap row. The sector rows under
    ''' lap row i cover the interval from Timestamp(i) to Timestamp(i + 1), using that index's
    ''' sector markers.
    ''' </summary>
    Private Sub Rundenzeiten_ausgeben(Spur As Integer, index As Integer)
        Dim i As Integer = 0

        ' Clearing first lets every edit handler redraw a lane by calling this again without
        ' duplicating rows.
        lsv_Runden(index - 1).Items.Clear()
        For i = 0 To Startscripte.Rennergebnis(Laufnummer, Spur).Timestamp.Count - 1
            lsv_Runden(index - 1).Items.Add(i.ToString)
            ' The row text is the lap index as a plain number. The delete and add handlers later
            ' parse it back with Val to find the lap.
            lsv_Runden(index - 1).Items(lsv_Runden(index - 1).Items.Count - 1).SubItems.Add(Startscripte.zeitausgabe_aufbereiten(Startscripte.Rennergebnis(Laufnummer, Spur).Rundenzeit(i)).ToString)
            Dim strecke As Double = Startscripte.Rennergebnis(Laufnummer, Spur).Spur.Länge
            Dim zeit As Double = Startscripte.Rennergebnis(Laufnummer, Spur).Rundenzeit(i).TotalSeconds
            Dim sektorzeit As TimeSpan = Startscripte.Nullzeit
            Dim km_h As String = ""
            ' Row 0 gets no speed column at all. For later rows, speed is length in metres divided
            ' by seconds, times 3.6. For example, 12.5 m in 4.5 s gives 2.777… × 3.6 = 10 km/h. A
            ' zero length or zero time leaves the cell empty.
            If i > 0 Then
                If strecke > 0 And zeit > 0 Then
                    km_h = Math.Round((strecke / zeit) * 3.6, 2).ToString
                End If
                lsv_Runden(index - 1).Items(lsv_Runden(index - 1).Items.Count - 1).SubItems.Add(km_h)
            End If
            If zwischenzeiten = True Then
                Dim timestampbase As Integer = 0

                ' The row is only built when Sektorzeit1 holds an entry at index i. The middle
                ' comparison is always met whenever the third one is.
                If Startscripte.Rennergebnis(Laufnummer, Spur).Sektorzeit1.Count > 0 And _
                        Startscripte.Rennergebnis(Laufnummer, Spur).Sektorzeit1.Count >= i - 1 And _
                        Startscripte.Rennergebnis(Laufnummer, Spur).Sektorzeit1.Count - 1 >= i Then

                    'wenn zeit 1 gültig
                    If Startscripte.Rennergebnis(Laufnummer, Spur).Sektorzeit1(i) <> Startscripte.Nullzeit And
                            i = Startscripte.Rennergebnis(Laufnummer, Spur).Timestamp.Count - 1 Or
                                i < Startscripte.Rennergebnis(Laufnummer, Spur).Timestamp.Count - 1 Then
                        ' Sector 1 runs from the lap's own timestamp to the first sector marker. A lap
                        ' before the last gets the row even without a marker, then with a zero time.
                        If Startscripte.Rennergebnis(Laufnummer, Spur).Sektorzeit1(i) <> Startscripte.Nullzeit Then sektorzeit = Startscripte.Rennergebnis(Laufnummer, Spur).Sektorzeit1(i) - Startscripte.Rennergebnis(Laufnummer, Spur).Timestamp(i)
                        lsv_Runden(index - 1).Items.Add("Sek 1")
                        ' timestampbase records which sector row was written last (0 none, 1
                        ' sector 1, 2 sector 2). The closing row below is labelled and measured
                        ' from it.
                        timestampbase = 1

                        lsv_Runden(index - 1).Items(lsv_Runden(index - 1).Items.Count - 1).SubItems.Add(Startscripte.zeitausgabe_aufbereiten(sektorzeit))
                        ' Sektorlänge is read with indices 1 to 3, one length per sector.
                        strecke = Startscripte.Rennergebnis(Laufnummer, Spur).Spur.Sektorlänge(1)
                        zeit = sektorzeit.TotalSeconds
                        km_h = ""
                        If strecke > 0 And zeit > 0 Then
                            km_h = Math.Round((strecke / zeit) * 3.6, 2).ToString
                        End If
                        lsv_Runden(index - 1).Items(lsv_Runden(index - 1).Items.Count - 1).SubItems.Add(km_h)
                    End If
                End If
                'wenn zeit 2 gültig
                If Startscripte.Rennergebnis(Laufnummer, Spur).Sektorzeit2.Count > 0 And
                        Startscripte.Rennergebnis(Laufnummer, Spur).Sektorzeit2.Count >= i - 1 And
                        Startscripte.Rennergebnis(Laufnummer, Spur).Sektorzeit2.Count - 1 >= i Then

                    If Startscripte.Rennergebnis(Laufnummer, Spur).Sektorzeit2(i) <> Startscripte.Nullzeit And
                        i = Startscripte.Rennergebnis(Laufnummer, Spur).Timestamp.Count - 1 Or
                        i < Startscripte.Rennergebnis(Laufnummer, Spur).Timestamp.Count - 1 Then


                        ' When the sector 1 marker is missing, sector 2 is measured from the lap
                        ' timestamp instead. Its distance is then sectors 1 and 2 together, so the
                        ' speed stays consistent.
                        If Startscripte.Rennergebnis(Laufnummer, Spur).Sektorzeit1(i) = Startscripte.Nullzeit Then
                            sektorzeit = Startscripte.Rennergebnis(Laufnummer, Spur).Sektorzeit2(i) - Startscripte.Rennergebnis(Laufnummer, Spur).Timestamp(i)
                            strecke = Startscripte.Rennergebnis(Laufnummer, Spur).Spur.Sektorlänge(2) + Startscripte.Rennergebnis(Laufnummer, Spur).Spur.Sektorlänge(1)
                        Else
                            sektorzeit = Startscripte.Rennergebnis(Laufnummer, Spur).Sektorzeit2(i) - Startscripte.Rennergebnis(Laufnummer, Spur).Sektorzeit1(i)
                            strecke = Startscripte.Rennergebnis(Laufnummer, Spur).Spur.Sektorlänge(2)
                        End If
                        ' Without a sector 2 marker, the row shows a zero time like sector 1.
                        If Startscripte.Rennergebnis(Laufnummer, Spur).Sektorzeit2(i) = Startscripte.Nullzeit Then sektorzeit = Startscripte.Nullzeit
                        lsv_Runden(index - 1).Items.Add("Sek 2")
                        timestampbase = 2

                        lsv_Runden(index - 1).Items(lsv_Runden(index - 1).Items.Count - 1).SubItems.Add(Startscripte.zeitausgabe_aufbereiten(sektorzeit))
                        zeit = sektorzeit.TotalSeconds
                        km_h = ""
                        If strecke > 0 And zeit > 0 Then
                            km_h = Math.Round((strecke / zeit) * 3.6, 2).ToString
                        End If
                        lsv_Runden(index - 1).Items(lsv_Runden(index - 1).Items.Count - 1).SubItems.Add(km_h)
                    End If
                End If

                ' The closing row needs the next lap's timestamp, so the last lap row never gets
                ' one.
                If Startscripte.Rennergebnis(Laufnummer, Spur).Timestamp.Count > i + 1 Then

                    ' After a sector 2 row, the closing row is "Sek 3". It starts at the latest
                    ' valid marker (sector 2, else sector 1, else the lap timestamp) and widens
                    ' the distance to match: sector 3, sectors 2+3, or the full lap.
                    If timestampbase = 2 Then
                        If Startscripte.Rennergebnis(Laufnummer, Spur).Sektorzeit2(i) = Startscripte.Nullzeit Then
                            If Startscripte.Rennergebnis(Laufnummer, Spur).Sektorzeit1(i) = Startscripte.Nullzeit Then
                                sektorzeit = Startscripte.Rennergebnis(Laufnummer, Spur).Timestamp(i + 1) - Startscripte.Rennergebnis(Laufnummer, Spur).Timestamp(i)
                                strecke = Startscripte.Rennergebnis(Laufnummer, Spur).Spur.Länge
                            Else
                                sektorzeit = Startscripte.Rennergebnis(Laufnummer, Spur).Timestamp(i + 1) - Startscripte.Rennergebnis(Laufnummer, Spur).Sektorzeit1(i)
                                strecke = Startscripte.Rennergebnis(Laufnummer, Spur).Spur.Sektorlänge(3) + Startscripte.Rennergebnis(Laufnummer, Spur).Spur.Sektorlänge(2)
                            End If
                        Else
                            sektorzeit = Startscripte.Rennergebnis(Laufnummer, Spur).Timestamp(i + 1) - Startscripte.Rennergebnis(Laufnummer, Spur).Sektorzeit2(i)
                            strecke = Startscripte.Rennergebnis(Laufnummer, Spur).Spur.Sektorlänge(3)
                        End If
                        lsv_Runden(index - 1).Items.Add("Sek 3")
                    Else
                        ' After only a sector 1 row, the closing row is labelled "Sek 2". It runs
                        ' from the sector 1 marker, or from the lap timestamp with the full lap
                        ' length if that marker is zero.
                        If timestampbase = 1 Then
                            If Startscripte.Rennergebnis(Laufnummer, Spur).Sektorzeit1(i) = Startscripte.Nullzeit Then
                                sektorzeit = Startscripte.Rennergebnis(Laufnummer, Spur).Timestamp(i + 1) - Startscripte.Rennergebnis(Laufnummer, Spur).Timestamp(i)
                                strecke = Startscripte.Rennergebnis(Laufnummer, Spur).Spur.Länge
                            Else
                                sektorzeit = Startscripte.Rennergebnis(Laufnummer, Spur).Timestamp(i + 1) - Startscripte.Rennergebnis(Laufnummer, Spur).Sektorzeit1(i)
                                strecke = Startscripte.Rennergebnis(Laufnummer, Spur).Spur.Sektorlänge(2)
                            End If
                            lsv_Runden(index - 1).Items.Add("Sek 2")
                        End If
                    End If
                    ' Time and speed are appended to whichever row was added last.
                    lsv_Runden(index - 1).Items(lsv_Runden(index - 1).Items.Count - 1).SubItems.Add(Startscripte.zeitausgabe_aufbereiten(sektorzeit))
                    zeit = sektorzeit.TotalSeconds
                    km_h = ""
                    If strecke > 0 And zeit > 0 Then
                        km_h = Math.Round((strecke / zeit) * 3.6, 2).ToString
                    End If
                    lsv_Runden(index - 1).Items(lsv_Runden(index - 1).Items.Count - 1).SubItems.Add(km_h)
                End If
            End If
        Next
    End Sub

    Private Sub btn_schliessen_Click(sender As Object, e As EventArgs) Handles btn_schliessen.Click
        ' Closing from the "details" state switches rennstatus back to "laufende" and calls
        ' Form1.Rennen_ist_zu_Ende_2 before the form closes.
        If Startscripte.rennstatus = "details" Then
            Startscripte.rennstatus = "laufende"
            Form1.Rennen_ist_zu_Ende_2()
        End If
        Me.Close()
    End Sub


    ''' <summary>
    ''' Ranks the shown positions through Startscripte.rennende_auswerten and writes each result
    ''' into the place labels. The results are only computed and shown when more than one position
    ''' is in use.
    ''' </summary>
    Private Sub Platzierung_ermiteln()
        Dim platz(6) As Integer, spur As Integer = 0

        ' Each entry defaults to its own index, so platz keeps that value wherever
        ' rennende_auswerten leaves an entry unchanged.
        For x = 0 To 6
            platz(x) = x
        Next
        If Anzahl > 1 Then
            lbl_Platzierung1.Visible = True
            ' Startscripte.Rennen is rebuilt from scratch. Index 0 holds an empty placeholder
            ' entry, so Rennen(i) lines up with display position i for i = 1 to Anzahl.
            Startscripte.Rennen.Clear()
            Startscripte.Rennen.Add(New kl_laufendes_Rennen(False, New List(Of TimeSpan), New List(Of TimeSpan),
                    New List(Of TimeSpan), 0, New TimeSpan, New TimeSpan, New TimeSpan, New TimeSpan, 0.0, 0.0, Nothing, Nothing,
                    Nothing, 0, False, False, New TimeSpan(0, 0, 0, 0, 0), New TimeSpan(0, 0, 0, 0, 0), 0, 0, 0, New List(Of TimeSpan),
                    New List(Of TimeSpan)))
            For i = 1 To Anzahl
                ' The i-th character of Spuren is the lane number for display position i. For
                ' example, with Spuren "314", position 2 reads lane 1.
                spur = CInt(Val(Spuren.Substring(i - 1, 1)))
                Startscripte.Rennen.Add(Startscripte.Rennergebnis(Laufnummer, spur))
                Dim Rundennummer As Integer = Startscripte.Rennen(i).Timestamp.Count - 1
                Dim Spur_id As Integer = Startscripte.Rennen(i).Spur.ID
            Next
            ' platz is an array, so rennende_auswerten can write the places into it directly, and
            ' the loop below reads them.
            Startscripte.rennende_auswerten(platz, Startscripte.aktuelles_Rennen, Startscripte.Rennen)
            For i = 1 To Anzahl
                ' platz(i) is the place of display position i, so each place's label receives the
                ' position number. If position 3 came first, lbl_Platzierung1 shows 3.
                Select Case platz(i)
                    Case 1
                        lbl_Platzierung1.Text = i
                    Case 2
                        lbl_Platzierung2.Text = i
                    Case 3
                        lbl_Platzierung3.Text = i
                    Case 4
                        lbl_Platzierung4.Text = i
                    Case 5
                        lbl_Platzierung5.Text = i
                    Case 6
                        lbl_Platzierung6.Text = i
                End Select
            Next
        Else
            ' Only the first place label is hidden when there is a single position.
            lbl_Platzierung1.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Deletes the lap selected in one position's list. All six delete buttons share this handler,
    ''' and the sender picks the position.
    ''' </summary>
    Private Sub btn_lösschen_Click(sender As Object, e As EventArgs) Handles btn_löschen1.Click, btn_löschen2.Click, btn_löschen3.Click, btn_löschen4.Click, btn_löschen5.Click, btn_löschen6.Click
        Dim spur As Integer = 0
        Dim runde As Integer = 0
        Select Case True
            Case sender Is btn_löschen1
                spur = 1
            Case sender Is btn_löschen2
                spur = 2
            Case sender Is btn_löschen3
                spur = 3
            Case sender Is btn_löschen4
                spur = 4
            Case sender Is btn_löschen5
                spur = 5
            Case sender Is btn_löschen6
                spur = 6
        End Select
        If lsv_Runden(spur - 1).SelectedItems.Count = 0 Then
            Startscripte.msgAusgabe("Bitte erst die zu löschende Runde auswählen.", "OKHint", "Hinweis")
            Exit Sub
        End If
        Dim bahn As Integer = 0
        ' The position is mapped to a lane through Spuren. A lane outside 1 to 6 leaves the
        ' handler without changes or a message.
        bahn = CInt(Val(Spuren.Substring(spur - 1, 1)))
        If bahn > 0 And bahn < 7 Then
            runde = lsv_Runden(spur - 1).SelectedIndices(0)
            ' The selection may be a sector row. The loop steps up over rows starting with "S", at
            ' most three times (Sek 1 to Sek 3), to reach the lap row.
            For x = 1 To 3
                If lsv_Runden(spur - 1).Items.Item(runde).Text.Substring(0, 1) = "S" Then
                    runde -= 1
                End If
            Next
            ' The lap number comes from the row text rather than the row index, because sector
            ' rows shift the indices.
            runde = CInt(Val(lsv_Runden(spur - 1).Items.Item(runde).Text))
            ' Removing a timestamp merges two laps. After recalculation, the next lap runs from
            ' the timestamp before the removed one. For example, timestamps 4 s, 10 s, 15 s with
            ' the middle one removed leave a lap of 11 s.
            Startscripte.Rennergebnis(Laufnummer, bahn).Timestamp.RemoveAt(runde)
            Startscripte.Rennergebnis(Laufnummer, bahn).Rundenzeit.RemoveAt(runde)
            If Startscripte.Rennergebnis(Laufnummer, bahn).Sektorzeit1.Count > runde Then
                Startscripte.Rennergebnis(Laufnummer, bahn).Sektorzeit1.RemoveAt(runde)
            End If
            If Startscripte.Rennergebnis(Laufnummer, bahn).Sektorzeit2.Count > runde Then
                Startscripte.Rennergebnis(Laufnummer, bahn).Sektorzeit2.RemoveAt(runde)
            End If
            ' A non-zero correction on the deleted lap is added to the following lap, so the total
            ' time keeps it.
            If Startscripte.Rennergebnis(Laufnummer, bahn).Korrekturzeit(runde) <> Startscripte.Nullzeit And
            Startscripte.Rennergebnis(Laufnummer, bahn).Korrekturzeit.Count - 1 > runde Then
                Startscripte.Rennergebnis(Laufnummer, bahn).Korrekturzeit(runde + 1) = Startscripte.Rennergebnis(Laufnummer, bahn).Korrekturzeit(runde + 1) + Startscripte.Rennergebnis(Laufnummer, bahn).Korrekturzeit(runde)
            End If
            Startscripte.Rennergebnis(Laufnummer, bahn).Korrekturzeit.RemoveAt(runde)
            ' Only when the race's Endezeit flag is set is the lane's endezeit moved to its new
            ' last timestamp, or to zero if none remain.
            If Startscripte.aktuelles_Rennen.Endezeit Then
                If Startscripte.Rennergebnis(Laufnummer, bahn).Timestamp.Count > 0 Then
                    Startscripte.Rennergebnis(Laufnummer, bahn).endezeit = Startscripte.Rennergebnis(Laufnummer, bahn).Timestamp(Startscripte.Rennergebnis(Laufnummer, bahn).Timestamp.Count - 1)
                Else
                    Startscripte.Rennergebnis(Laufnummer, bahn).endezeit = New TimeSpan(0, 0, 0, 0)
                End If
            End If
            ' Distance is completed laps times the lap length, since timestamp 0 ends the start
            ' interval. Four timestamps on a 12.5 m lap give 3 × 12.5 = 37.5 m. An emptied lane
            ' would give −12.5, which is clamped to 0.
            Startscripte.Rennergebnis(Laufnummer, bahn).meter = (Startscripte.Rennergebnis(Laufnummer, bahn).Timestamp.Count - 1) * Startscripte.Rennergebnis(Laufnummer, bahn).Spur.Länge
            If Startscripte.Rennergebnis(Laufnummer, bahn).meter < 0 Then
                Startscripte.Rennergebnis(Laufnummer, bahn).meter = 0
            End If
            ' Lap times must be recalculated before the fastest-lap search, which reads
            ' Rundenzeit.
            Rundenzeiten_neu_berechnen(bahn)
            schnellste_runde(bahn)
            Ausgabe_der_Spur_schreiben(bahn, spur)
            Platzierung_ermiteln()
        End If
    End Sub

    ''' <summary>
    ''' Inserts a lap in one position. With a row selected, the selected lap is split in two at its
    ''' midpoint. With no selection and the user's consent, a lap is appended after the last one.
    ''' </summary>
    Private Sub btn_zufügen_Click(sender As Object, e As EventArgs) Handles btn_zufügen1.Click, btn_zufügen2.Click, btn_zufügen3.Click, btn_zufügen4.Click, btn_zufügen5.Click, btn_zufügen6.Click
        Dim spur As Integer = 0
        Dim runde As Integer = -1
        ' am_Ende True means the selected lap is split. The append path sets it to False so no
        ' split takes place.
        Dim am_Ende As Boolean = True
        Select Case True
            Case sender Is btn_zufügen1
                spur = 1
            Case sender Is btn_zufügen2
                spur = 2
            Case sender Is btn_zufügen3
                spur = 3
            Case sender Is btn_zufügen4
                spur = 4
            Case sender Is btn_zufügen5
                spur = 5
            Case sender Is btn_zufügen6
                spur = 6
        End Select
        Dim bahn As Integer = 0
        Dim separatortimestamp As TimeSpan
        Dim desperatestampand As TimeSpan
        bahn = CInt(Val(Spuren.Substring(spur - 1, 1)))
        If lsv_Runden(spur - 1).Items.Count > 0 Then
            If lsv_Runden(spur - 1).SelectedItems.Count = 0 Then
                Dim antwort As String = Startscripte.msgAusgabe("Es wurde keine Zeile ausgewählt, soll eine Runde am Ende zugefügt werden?", "YesNoQuest", "Frage - Runde zufügen")
                If antwort = "Yes" Then
                    ' Appending uses the last index, so the shift below copies the last timestamp.
                    ' The new lap then recalculates to zero length, and its correction is zero as
                    ' well.
                    runde = (Startscripte.Rennergebnis(Laufnummer, bahn).Timestamp.Count) - 1
                    am_Ende = False
                Else
                    Exit Sub
                End If
            Else
                runde = lsv_Runden(spur - 1).SelectedIndices(0)
                For x = 1 To 3
                    If lsv_Runden(spur - 1).Items.Item(runde).Text.Substring(0, 1) = "S" Then
                        runde -= 1
                    End If
                Next
                runde = CInt(Val(lsv_Runden(spur - 1).Items.Item(runde).Text))
            End If
        Else
            Startscripte.msgAusgabe("Bei einem leeren Lauf können keine Runden zugefügt werden.", "OKHint", "Hinweis")
            Exit Sub
        End If
        If runde > -1 Then
            ' Every parallel list grows by one. Sector lists only grow for the sector count the
            ' race uses.
            Startscripte.Rennergebnis(Laufnummer, bahn).Timestamp.Add(Startscripte.Nullzeit)
            Startscripte.Rennergebnis(Laufnummer, bahn).Korrekturzeit.Add(Startscripte.Nullzeit)
            Startscripte.Rennergebnis(Laufnummer, bahn).Rundenzeit.Add(Startscripte.Nullzeit)
            If Startscripte.aktuelles_Rennen.Anzahl_Sektoren >= 1 Then Startscripte.Rennergebnis(Laufnummer, bahn).Sektorzeit1.Add(Startscripte.Nullzeit)
            If Startscripte.aktuelles_Rennen.Anzahl_Sektoren = 2 Then Startscripte.Rennergebnis(Laufnummer, bahn).Sektorzeit2.Add(Startscripte.Nullzeit)
            ' Entries from runde onward move down one place. This leaves identical copies at runde
            ' and runde + 1, which the steps below then adjust.
            For i = Startscripte.Rennergebnis(Laufnummer, bahn).Timestamp.Count - 1 To runde + 1 Step -1
                Startscripte.Rennergebnis(Laufnummer, bahn).Timestamp(i) = Startscripte.Rennergebnis(Laufnummer, bahn).Timestamp(i - 1)
                Startscripte.Rennergebnis(Laufnummer, bahn).Rundenzeit(i) = Startscripte.Rennergebnis(Laufnummer, bahn).Rundenzeit(i - 1)
                If Startscripte.aktuelles_Rennen.Anzahl_Sektoren >= 1 Then Startscripte.Rennergebnis(Laufnummer, bahn).Sektorzeit1(i) = Startscripte.Rennergebnis(Laufnummer, bahn).Sektorzeit1(i - 1)
                If Startscripte.aktuelles_Rennen.Anzahl_Sektoren = 2 Then Startscripte.Rennergebnis(Laufnummer, bahn).Sektorzeit2(i) = Startscripte.Rennergebnis(Laufnummer, bahn).Sektorzeit2(i - 1)
                If i >= runde Then Startscripte.Rennergebnis(Laufnummer, bahn).Korrekturzeit(i) = Startscripte.Rennergebnis(Laufnummer, bahn).Korrekturzeit(i - 1)
            Next
            ' The copied correction stays on lap runde and is cleared on its duplicate, so it is
            ' counted once.
            If Startscripte.Rennergebnis(Laufnummer, bahn).Korrekturzeit(runde) <> Startscripte.Nullzeit Then
                Startscripte.Rennergebnis(Laufnummer, bahn).Korrekturzeit(runde + 1) = Startscripte.Nullzeit
            End If
            ' Splitting sets Timestamp(runde) to the midpoint between the previous timestamp (or
            ' startzeit for lap 0) and the original end. With 4 s and 10 s, Timestamp(runde)
            ' becomes 7 s and Timestamp(runde + 1) keeps 10 s, giving two 3 s laps.
            If am_Ende = True Then
                If runde = 0 Then
                    separatortimestamp = Startscripte.Rennergebnis(Laufnummer, bahn).startzeit
                Else
                    separatortimestamp = Startscripte.Rennergebnis(Laufnummer, bahn).Timestamp(runde - 1)
                End If
                desperatestampand = Startscripte.Rennergebnis(Laufnummer, bahn).Timestamp(runde)
                Startscripte.Rennergebnis(Laufnummer, bahn).Timestamp(runde) = Timestamp_teilen(separatortimestamp, desperatestampand)
            End If
            ' The sector marker now appears twice. The copy at runde is cleared if the marker lies
            ' after Timestamp(runde + 1); otherwise the copy at runde + 1 is cleared.
            If Startscripte.aktuelles_Rennen.Anzahl_Sektoren >= 1 Then
                If Startscripte.Rennergebnis(Laufnummer, bahn).Sektorzeit1(runde) > Startscripte.Rennergebnis(Laufnummer, bahn).Timestamp(runde + 1) Then
                    Startscripte.Rennergebnis(Laufnummer, bahn).Sektorzeit1(runde) = Startscripte.Nullzeit
                Else
                    Startscripte.Rennergebnis(Laufnummer, bahn).Sektorzeit1(runde + 1) = Startscripte.Nullzeit
                End If
            End If
            If Startscripte.aktuelles_Rennen.Anzahl_Sektoren = 2 Then
                If Startscripte.Rennergebnis(Laufnummer, bahn).Sektorzeit2(runde) > Startscripte.Rennergebnis(Laufnummer, bahn).Timestamp(runde + 1) Then
                    Startscripte.Rennergebnis(Laufnummer, bahn).Sektorzeit2(runde) = Startscripte.Nullzeit
                Else
                    Startscripte.Rennergebnis(Laufnummer, bahn).Sektorzeit2(runde + 1) = Startscripte.Nullzeit
                End If
            End If
            ' No clamp is needed here. The list was not empty, so at least two timestamps remain
            ' after the insert.
            Startscripte.Rennergebnis(Laufnummer, bahn).meter = (Startscripte.Rennergebnis(Laufnummer, bahn).Timestamp.Count - 1) * Startscripte.Rennergebnis(Laufnummer, bahn).Spur.Länge
            Rundenzeiten_neu_berechnen(bahn)
            schnellste_runde(bahn)
            Ausgabe_der_Spur_schreiben(bahn, spur)
            Platzierung_ermiteln()
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds every lap time from the timestamps. Lap 0 runs from startzeit, each later lap from
    ''' the previous timestamp, and each adds its Korrekturzeit entry. Rundenzeit and Korrekturzeit
    ''' must be at least as long as Timestamp.
    ''' </summary>
    Private Sub Rundenzeiten_neu_berechnen(spurnummer As Integer)
        For i = 0 To Startscripte.Rennergebnis(Laufnummer, spurnummer).Timestamp.Count - 1
            If i = 0 Then
                Startscripte.Rennergebnis(Laufnummer, spurnummer).Rundenzeit(i) = Startscripte.Rennergebnis(Laufnummer, spurnummer).Timestamp(i) - Startscripte.Rennergebnis(Laufnummer, spurnummer).startzeit + Startscripte.Rennergebnis(Laufnummer, spurnummer).Korrekturzeit(i)
            Else
                Startscripte.Rennergebnis(Laufnummer, spurnummer).Rundenzeit(i) = Startscripte.Rennergebnis(Laufnummer, spurnummer).Timestamp(i) - Startscripte.Rennergebnis(Laufnummer, spurnummer).Timestamp(i - 1) + Startscripte.Rennergebnis(Laufnummer, spurnummer).Korrekturzeit(i)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Returns the midpoint of two times, rebuilt from milliseconds into hours, minutes, seconds
    ''' and milliseconds. For example, 3,599,000 ms and 3,661,000 ms give 3,630,000 ms, which is 1
    ''' h, 0 min, 30 s.
    ''' </summary>
    Function Timestamp_teilen(zeitstempel1 As TimeSpan, zeitstempel2 As TimeSpan) As TimeSpan
        Dim tmp As Double = zeitstempel1.TotalMilliseconds + Math.Round((zeitstempel2.TotalMilliseconds - zeitstempel1.TotalMilliseconds) / 2, 4)
        Dim stunden, minuten, sekunden, millisekunden As Double
        ' Integer division and Mod peel off each unit in turn. The remainder after the seconds
        ' step becomes the millisecond argument.
        stunden = tmp \ 3600000
        tmp = tmp Mod 3600000
        minuten = tmp \ 60000
        tmp = tmp Mod 60000
        sekunden = tmp \ 1000
        tmp = tmp Mod 1000
        Dim neue_Zeit As TimeSpan = New TimeSpan(0, stunden, minuten, sekunden, tmp)
        Return neue_Zeit
    End Function

    ''' <summary>
    ''' Searches laps from index 1 onward, so the start interval at index 0 is never the fastest
    ''' lap. On a tie the earlier lap keeps the record. With fewer than two timestamps, the time and
    ''' index are reset to zero.
    ''' </summary>
    Private Sub schnellste_runde(spurnummer As Integer)
        If Startscripte.Rennergebnis(Laufnummer, spurnummer).Timestamp.Count > 1 Then
            Startscripte.Rennergebnis(Laufnummer, spurnummer).schnellste_Zeit = Startscripte.Rennergebnis(Laufnummer, spurnummer).Rundenzeit(1)
            Startscripte.Rennergebnis(Laufnummer, spurnummer).schnellste_Index = 1
            For i = 2 To Startscripte.Rennergebnis(Laufnummer, spurnummer).Timestamp.Count - 1
                If Startscripte.Rennergebnis(Laufnummer, spurnummer).Rundenzeit(i) < Startscripte.Rennergebnis(Laufnummer, spurnummer).schnellste_Zeit Then
                    Startscripte.Rennergebnis(Laufnummer, spurnummer).schnellste_Zeit = Startscripte.Rennergebnis(Laufnummer, spurnummer).Rundenzeit(i)
                    Startscripte.Rennergebnis(Laufnummer, spurnummer).schnellste_Index = i
                End If
            Next
        Else
            Startscripte.Rennergebnis(Laufnummer, spurnummer).schnellste_Zeit = New TimeSpan(0)
            Startscripte.Rennergebnis(Laufnummer, spurnummer).schnellste_Index = 0
        End If
    End Sub

    ''' <summary>
    ''' Each click swaps the caption between the two words, flips zwischenzeiten in step with it,
    ''' and redraws through werte_anzeigen.
    ''' </summary>
    Private Sub btn_zwischenzeiten_Click(sender As Object, e As EventArgs) Handles btn_zwischenzeiten.Click
        If btn_zwischenzeiten.Text = "Sektorzeiten" Then
            btn_zwischenzeiten.Text = "Rundenzeiten"
        Else
            btn_zwischenzeiten.Text = "Sektorzeiten"
        End If
        zwischenzeiten = Not zwischenzeiten
        werte_anzeigen()
    End Sub
End Class
