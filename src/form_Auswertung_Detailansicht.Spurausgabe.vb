' Fills one of six result panels on the detail view with the outcome of a single lane in the
' current run, read from Rennergebnis at Laufnummer. Ausgabe_der_Spur_schreiben first works out
' the lap count and the total time, then uses index to pick the panel's controls and writes
' pictures, names, laps, metres, times, fuel level and start status into them. It then passes the
' same lane and panel on to Rundenzeiten_ausgeben. gesamtzeit_aufbereiten sums lap times the same
' way but hands the result back through a ByRef argument. Option Compare Text makes string
' comparisons here, such as the empty-name checks, ignore case.
Option Compare Text

Partial Public Class form_Auswertung_Detailansicht
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' spur selects the lane's entry in Rennergebnis for the current Laufnummer, and index selects
    ''' which of the six panels receives it. An index outside 1 to 6 writes no panel but still
    ''' reaches Rundenzeiten_ausgeben at the end.
    ''' </summary>
    Private Sub Ausgabe_der_Spur_schreiben(spur, index)
        Dim Ausgabezahl As String
        ' Defaults to "0" so a lane with no timestamps shows zero laps.
        Ausgabezahl = "0"
        ' The lap count is the number of timestamps minus one, so 5 timestamps give 4 laps. With
        ' no timestamps Count - 1 is -1, which fails this check and leaves the default; one
        ' timestamp gives "0" as well.
        If Rennergebnis(Laufnummer, spur).Timestamp.Count - 1 > -1 Then
            Ausgabezahl = (Rennergebnis(Laufnummer, spur).Timestamp.Count - 1).ToString
        End If
        ' The total starts at Nullzeit and adds every recorded lap time.
        Dim Gesamtzeit As TimeSpan = Nullzeit
        For i As Integer = 0 To Rennergebnis(Laufnummer, spur).Rundenzeit.Count - 1
            Gesamtzeit += Rennergebnis(Laufnummer, spur).Rundenzeit(i)
        Next
        ' The unary plus leaves the sign unchanged, so the lane's time penalty is added on top of
        ' the laps. For example, laps of 12.3 s and 11.8 s with a 5 s penalty give a total of 29.1
        ' s.
        Gesamtzeit += +Rennergebnis(Laufnummer, spur).Zeitstrafe
        ' Each case writes the same set of values into its own numbered group of controls, so a
        ' change to one panel's output has to be repeated in all six cases.
        Select Case index
            Case 1
                ' Pictures are loaded through helper methods on Form1, not on this form, with this
                ' panel's picture boxes as targets.
                Form1.fahrerbild_nächstes_Rennen(Me.pic_Fahrerbild1, Rennergebnis(Laufnummer, spur).Fahrer.Bild)
                Form1.fahrzeugbild_laden_nächstes_Rennen(pic_Fahrzeugbild1, Rennergebnis(Laufnummer, spur).Fahrzeug.Bild)
                ' The group box caption carries the driver's name.
                grp_Ergebnisse1.Text = Rennergebnis(Laufnummer, spur).Fahrer.Name
                ' A lane whose vehicle has no name yet is labelled "noch nicht gefahren" instead
                ' of being left blank.
                If Rennergebnis(Laufnummer, spur).Fahrzeug.Name <> "" Then
                    Me.lbl_Fahrzeug1.Text = Rennergebnis(Laufnummer, spur).Fahrzeug.Name
                Else
                    Me.lbl_Fahrzeug1.Text = "noch nicht gefahren"
                End If
                ' Combines the lap count from above with the lane's ID, e.g. "4 Runden, Spur 2".
                Me.lbl_Runden1.Text = Ausgabezahl & " Runden, Spur " & Rennergebnis(Laufnummer, spur).Spur.ID.ToString
                ' The metres shown are meter plus metereingabe, added as numbers before being
                ' turned into text.
                Me.lbl_Meter1.Text = (Rennergebnis(Laufnummer, spur).meter + Rennergebnis(Laufnummer, spur).metereingabe).ToString & " Meter"
                ' The label shows the total time, including any penalty, formatted by
                ' zeitausgabe_aufbereiten.
                Me.lbl_Gesamtzeit1.Text = "Gesamtzeit: " & zeitausgabe_aufbereiten(Gesamtzeit)
                ' Shows the stored fastest lap's index and time as given by the result record;
                ' nothing is recomputed here from the lap list.
                Me.lbl_schnellsteRunde1.Text = "schnellste: R" & Rennergebnis(Laufnummer, spur).schnellste_Index.ToString & " : " & zeitausgabe_aufbereiten(Rennergebnis(Laufnummer, spur).schnellste_Zeit).ToString
                ' Shows Füllstand_Ende as the tank content at the end of the run.
                Me.lbl_Tankinhalt1.Text = "Tankinhalt: " & Rennergebnis(Laufnummer, spur).Füllstand_Ende.ToString
                ' The label is cleared first so that text from a lane shown earlier in this panel
                ' does not remain.
                lbl_Frühstart1.Text = ""
                ' The status text is built up in steps: "Frühstart", "Disqualifikation", or
                ' "Frühstart / Disqualifikation" when both flags are set. The separator is only
                ' added when both flags are true.
                If Rennergebnis(Laufnummer, spur).Frühstart = True Then lbl_Frühstart1.Text = "Frühstart"
                If Rennergebnis(Laufnummer, spur).Frühstart = True And Rennergebnis(Laufnummer, spur).Disqualifikation Then lbl_Frühstart1.Text &= " / "
                If Rennergebnis(Laufnummer, spur).Disqualifikation Then lbl_Frühstart1.Text &= "Disqualifikation"
            ' Panel 2: the same output as panel 1, written to the controls numbered 2.
            Case 2
                Form1.fahrerbild_nächstes_Rennen(Me.pic_Fahrerbild2, Rennergebnis(Laufnummer, spur).Fahrer.Bild)
                Form1.fahrzeugbild_laden_nächstes_Rennen(pic_Fahrzeugbild2, Rennergebnis(Laufnummer, spur).Fahrzeug.Bild)
                grp_Ergebnisse2.Text = Rennergebnis(Laufnummer, spur).Fahrer.Name
                If Rennergebnis(Laufnummer, spur).Fahrzeug.Name <> "" Then
                    Me.lbl_Fahrzeug2.Text = Rennergebnis(Laufnummer, spur).Fahrzeug.Name
                Else
                    Me.lbl_Fahrzeug2.Text = "noch nicht gefahren"
                End If
                Me.lbl_Runden2.Text = Ausgabezahl & " Runden, Spur " & Rennergebnis(Laufnummer, spur).Spur.ID.ToString
                Me.lbl_Meter2.Text = (Rennergebnis(Laufnummer, spur).meter + Rennergebnis(Laufnummer, spur).metereingabe).ToString & " Meter"
                Me.lbl_Gesamtzeit2.Text = "Gesamtzeit: " & zeitausgabe_aufbereiten(Gesamtzeit)
                Me.lbl_schnellsteRunde2.Text = "schnellste: R" & Rennergebnis(Laufnummer, spur).schnellste_Index.ToString & " : " & zeitausgabe_aufbereiten(Rennergebnis(Laufnummer, spur).schnellste_Zeit).ToString
                Me.lbl_Tankinhalt2.Text = "Tankinhalt: " & Rennergebnis(Laufnummer, spur).Füllstand_Ende.ToString
                ' Clears panel 2's status label before the flags are checked.
                lbl_Frühstart2.Text = ""
                If Rennergebnis(Laufnummer, spur).Frühstart = True Then lbl_Frühstart2.Text = "Frühstart"
                If Rennergebnis(Laufnummer, spur).Frühstart = True And Rennergebnis(Laufnummer, spur).Disqualifikation Then lbl_Frühstart2.Text &= " / "
                If Rennergebnis(Laufnummer, spur).Disqualifikation Then lbl_Frühstart2.Text &= "Disqualifikation"
            ' Panel 3: the same output, written to the controls numbered 3.
            Case 3
                Form1.fahrerbild_nächstes_Rennen(Me.pic_Fahrerbild3, Rennergebnis(Laufnummer, spur).Fahrer.Bild)
                Form1.fahrzeugbild_laden_nächstes_Rennen(pic_Fahrzeugbild3, Rennergebnis(Laufnummer, spur).Fahrzeug.Bild)
                grp_Ergebnisse3.Text = Rennergebnis(Laufnummer, spur).Fahrer.Name
                If Rennergebnis(Laufnummer, spur).Fahrzeug.Name <> "" Then
                    Me.lbl_Fahrzeug3.Text = Rennergebnis(Laufnummer, spur).Fahrzeug.Name
                Else
                    Me.lbl_Fahrzeug3.Text = "noch nicht gefahren"
                End If
                Me.lbl_Runden3.Text = Ausgabezahl & " Runden, Spur " & Rennergebnis(Laufnummer, spur).Spur.ID.ToString
                Me.lbl_Meter3.Text = (Rennergebnis(Laufnummer, spur).meter + Rennergebnis(Laufnummer, spur).metereingabe).ToString & " Meter"
                Me.lbl_Gesamtzeit3.Text = "Gesamtzeit: " & zeitausgabe_aufbereiten(Gesamtzeit)
                Me.lbl_schnellsteRunde3.Text = "schnellste: R" & Rennergebnis(Laufnummer, spur).schnellste_Index.ToString & " : " & zeitausgabe_aufbereiten(Rennergebnis(Laufnummer, spur).schnellste_Zeit).ToString
                Me.lbl_Tankinhalt3.Text = "Tankinhalt: " & Rennergebnis(Laufnummer, spur).Füllstand_Ende.ToString
                ' Clears panel 3's status label before the flags are checked.
                lbl_Frühstart3.Text = ""
                If Rennergebnis(Laufnummer, spur).Frühstart = True Then lbl_Frühstart3.Text = "Frühstart"
                If Rennergebnis(Laufnummer, spur).Frühstart = True And Rennergebnis(Laufnummer, spur).Disqualifikation Then lbl_Frühstart3.Text &= " / "
                If Rennergebnis(Laufnummer, spur).Disqualifikation Then lbl_Frühstart3.Text &= "Disqualifikation"
            ' Panel 4: the same output, written to the controls numbered 4.
            Case 4
                Form1.fahrerbild_nächstes_Rennen(Me.pic_Fahrerbild4, Rennergebnis(Laufnummer, spur).Fahrer.Bild)
                Form1.fahrzeugbild_laden_nächstes_Rennen(pic_Fahrzeugbild4, Rennergebnis(Laufnummer, spur).Fahrzeug.Bild)
                grp_Ergebnisse4.Text = Rennergebnis(Laufnummer, spur).Fahrer.Name
                If Rennergebnis(Laufnummer, spur).Fahrzeug.Name <> "" Then
                    Me.lbl_Fahrzeug4.Text = Rennergebnis(Laufnummer, spur).Fahrzeug.Name
                Else
                    Me.lbl_Fahrzeug4.Text = "noch nicht gefahren"
                End If
                Me.lbl_Runden4.Text = Ausgabezahl & " Runden, Spur " & Rennergebnis(Laufnummer, spur).Spur.ID.ToString
                Me.lbl_Meter4.Text = (Rennergebnis(Laufnummer, spur).meter + Rennergebnis(Laufnummer, spur).metereingabe).ToString & " Meter"
                Me.lbl_Gesamtzeit4.Text = "Gesamtzeit: " & zeitausgabe_aufbereiten(Gesamtzeit)
                Me.lbl_schnellsteRunde4.Text = "schnellste: R" & Rennergebnis(Laufnummer, spur).schnellste_Index.ToString & " : " & zeitausgabe_aufbereiten(Rennergebnis(Laufnummer, spur).schnellste_Zeit).ToString
                Me.lbl_Tankinhalt4.Text = "Tankinhalt: " & Rennergebnis(Laufnummer, spur).Füllstand_Ende.ToString
                ' Clears panel 4's status label before the flags are checked.
                lbl_Frühstart4.Text = ""
                If Rennergebnis(Laufnummer, spur).Frühstart = True Then lbl_Frühstart4.Text = "Frühstart"
                If Rennergebnis(Laufnummer, spur).Frühstart = True And Rennergebnis(Laufnummer, spur).Disqualifikation Then lbl_Frühstart4.Text &= " / "
                If Rennergebnis(Laufnummer, spur).Disqualifikation Then lbl_Frühstart4.Text &= "Disqualifikation"
            ' Panel 5: the same output, written to the controls numbered 5.
            Case 5
                Form1.fahrerbild_nächstes_Rennen(Me.pic_Fahrerbild5, Rennergebnis(Laufnummer, spur).Fahrer.Bild)
                Form1.fahrzeugbild_laden_nächstes_Rennen(pic_Fahrzeugbild5, Rennergebnis(Laufnummer, spur).Fahrzeug.Bild)
                grp_Ergebnisse5.Text = Rennergebnis(Laufnummer, spur).Fahrer.Name
                If Rennergebnis(Laufnummer, spur).Fahrzeug.Name <> "" Then
                    Me.lbl_Fahrzeug5.Text = Rennergebnis(Laufnummer, spur).Fahrzeug.Name
                Else
                    Me.lbl_Fahrzeug5.Text = "noch nicht gefahren"
                End If
                Me.lbl_Runden5.Text = Ausgabezahl & " Runden, Spur " & Rennergebnis(Laufnummer, spur).Spur.ID.ToString
                Me.lbl_Meter5.Text = (Rennergebnis(Laufnummer, spur).meter + Rennergebnis(Laufnummer, spur).metereingabe).ToString & " Meter"
                Me.lbl_Gesamtzeit5.Text = "Gesamtzeit: " & zeitausgabe_aufbereiten(Gesamtzeit)
                Me.lbl_schnellsteRunde5.Text = "schnellste: R" & Rennergebnis(Laufnummer, spur).schnellste_Index.ToString & " : " & zeitausgabe_aufbereiten(Rennergebnis(Laufnummer, spur).schnellste_Zeit).ToString
                Me.lbl_Tankinhalt5.Text = "Tankinhalt: " & Rennergebnis(Laufnummer, spur).Füllstand_Ende.ToString
                ' Clears panel 5's status label before the flags are checked.
                lbl_Frühstart5.Text = ""
                If Rennergebnis(Laufnummer, spur).Frühstart = True Then lbl_Frühstart5.Text = "Frühstart"
                If Rennergebnis(Laufnummer, spur).Frühstart = True And Rennergebnis(Laufnummer, spur).Disqualifikation Then lbl_Frühstart5.Text &= " / "
                If Rennergebnis(Laufnummer, spur).Disqualifikation Then lbl_Frühstart5.Text &= "Disqualifikation"
            ' Panel 6: the same output, written to the controls numbered 6.
            Case 6
                Form1.fahrerbild_nächstes_Rennen(Me.pic_Fahrerbild6, Rennergebnis(Laufnummer, spur).Fahrer.Bild)
                Form1.fahrzeugbild_laden_nächstes_Rennen(pic_Fahrzeugbild6, Rennergebnis(Laufnummer, spur).Fahrzeug.Bild)
                grp_Ergebnisse6.Text = Rennergebnis(Laufnummer, spur).Fahrer.Name
                If Rennergebnis(Laufnummer, spur).Fahrzeug.Name <> "" Then
                    Me.lbl_Fahrzeug6.Text = Rennergebnis(Laufnummer, spur).Fahrzeug.Name
                Else
                    Me.lbl_Fahrzeug6.Text = "noch nicht gefahren"
                End If
                Me.lbl_Runden6.Text = Ausgabezahl & " Runden, Spur " & Rennergebnis(Laufnummer, spur).Spur.ID.ToString
                Me.lbl_Meter6.Text = (Rennergebnis(Laufnummer, spur).meter + Rennergebnis(Laufnummer, spur).metereingabe).ToString & " Meter"
                Me.lbl_Gesamtzeit6.Text = "Gesamtzeit: " & zeitausgabe_aufbereiten(Gesamtzeit)
                Me.lbl_schnellsteRunde6.Text = "schnellste: R" & Rennergebnis(Laufnummer, spur).schnellste_Index.ToString & " : " & zeitausgabe_aufbereiten(Rennergebnis(Laufnummer, spur).schnellste_Zeit).ToString
                Me.lbl_Tankinhalt6.Text = "Tankinhalt: " & Rennergebnis(Laufnummer, spur).Füllstand_Ende.ToString
                ' Clears panel 6's status label before the flags are checked.
                lbl_Frühstart6.Text = ""
                If Rennergebnis(Laufnummer, spur).Frühstart = True Then lbl_Frühstart6.Text = "Frühstart"
                If Rennergebnis(Laufnummer, spur).Frühstart = True And Rennergebnis(Laufnummer, spur).Disqualifikation Then lbl_Frühstart6.Text &= " / "
                If Rennergebnis(Laufnummer, spur).Disqualifikation Then lbl_Frühstart6.Text &= "Disqualifikation"
        End Select
        ' Runs after the Select for every index, so each lane's lap times are listed for the same
        ' panel right after its summary.
        Rundenzeiten_ausgeben(spur, index)
    End Sub

    ''' <summary>
    ''' Writes the sum of the lane's lap times into the caller's variable. Unlike the total in
    ''' Ausgabe_der_Spur_schreiben, this sum leaves out Zeitstrafe, so the two totals differ
    ''' whenever a penalty is set.
    ''' </summary>
    Private Sub gesamtzeit_aufbereiten(ByRef zeit As TimeSpan, spurnummer As Integer)
        'Fragt die Gesamtzeit ab und bereitet zeit auf

        'Zeit ermitteln
        Dim aktuell_gefahrene_zeit As TimeSpan = Nullzeit
        ' With an empty Rundenzeit list the loop body never runs and the result stays at Nullzeit.
        For i As Integer = 0 To Rennergebnis(Laufnummer, spurnummer).Rundenzeit.Count - 1
            aktuell_gefahrene_zeit += Rennergebnis(Laufnummer, spurnummer).Rundenzeit(i)
        Next
        ' Assigns the sum instead of adding to it, so whatever the caller's variable held before
        ' is replaced.
        zeit = aktuell_gefahrene_zeit
    End Sub

End Class
