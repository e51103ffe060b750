''' <summary>
''' The results panel: load a result, merge results and add up the same drivers, delete files,
''' load an evaluation file back and show its final result.
''' </summary>
Partial Public Class RennenTests

    ''' <summary>Writes a result file as the results form saves it: three header lines, then place;driver;car;laps;metres;best lap;penalty;time;ID.</summary>
    Private Shared Sub Ergebnisdatei(name As String, ParamArray zeilen() As String)
        ' The data folder is new for each test, so the results folder may not exist yet; creating
        ' it when it already exists does nothing.
        Directory.CreateDirectory(strRennergebnisPfad)
        File.WriteAllLines(Path.Combine(strRennergebnisPfad, name), {"LapTimer - Rennergebnisse", name, "01.01.2024 10:00"}.Concat(zeilen))
    End Sub

    <Fact>
    Public Sub Ergebnisse_laden_zusammenfassen_addieren_und_löschen()
        ' Lauf A has Anna with 5 laps and Bert with 4. Lauf B has Bert with 7, Anna with 1 and
        ' Carl with 0. Anna and Carl keep their car in both files, and Bert changes from Auto 2 to
        ' Auto 3.
        Ergebnisdatei("Lauf A.csv", "1;Anna;Auto 1;5;0;00:02.000;0;00:12.000;1", "2;Bert;Auto 2;4;0;00:02.500;0;00:12.500;2")
        Ergebnisdatei("Lauf B.csv", "1;Bert;Auto 3;7;0;00:01.900;1;00:13.000;2", "2;Anna;Auto 1;1;0;00:03.000;0;00:14.000;1", "3;Carl;Auto 4;0;0;00:00.000;0;00:00.000;3")
        Dim liste() As String = Nothing
        Dim schnellste As String = Nothing
        ' The polling timer calls this when the results form opens. The handler copies the rows
        ' and the fastest-lap label, then closes the form so the menu click can return.
        beiEndauswertung = Sub(f)
                               liste = Zeilen(f.lsv_Rennende)
                               schnellste = f.lbl_schnellste_Runde.Text
                               f.btn_schließen.PerformClick()
                           End Sub
        ' Zeilen joins the columns with "|", so the loaded rows match the file's rows with
        ' semicolons replaced.
        Datei_öffnen(AddressOf f1.ErgebnisladenToolStripMenuItem.PerformClick, Path.Combine(strRennergebnisPfad, "Lauf B.csv"))
        Assert.Equal({"1|Bert|Auto 3|7|0|00:01.900|1|00:13.000|2", "2|Anna|Auto 1|1|0|00:03.000|0|00:14.000|1", "3|Carl|Auto 4|0|0|00:00.000|0|00:00.000|3"}, liste)
        ' Carl drove no lap, so Bert has the fastest.
        Assert.Equal("schnellste Runde: Bert; Zeit: 00:01.900", schnellste)
        ' A file cut short is refused with a message; the program goes on and shows no other result.
        File.WriteAllLines(Path.Combine(strRennergebnisPfad, "Kurz.csv"), {"LapTimer - Rennergebnisse"})
        ' An empty array lets Assert.Empty show that the results handler never ran for the short
        ' file.
        liste = {}
        Datei_öffnen(AddressOf f1.ErgebnisladenToolStripMenuItem.PerformClick, Path.Combine(strRennergebnisPfad, "Kurz.csv"))
        ' meldungen holds the text of each message box that Dialoge_beantworten closed without
        ' answering yes.
        Assert.Equal({"Es ist ein Fehler beim Laden der Rennergebnisse aufgetreten."}, meldungen)
        Assert.True(f1.Visible)
        Assert.Empty(liste)
        ' Removing the short file leaves only Lauf A and Lauf B for the merge and the delete that
        ' follow.
        File.Delete(Path.Combine(strRennergebnisPfad, "Kurz.csv"))
        ' Clearing now makes the final Assert.Empty cover only the merge and delete steps.
        meldungen.Clear()

        ' In the merged view the handler first adds up equal drivers. It then saves that sum by
        ' answering the file dialog with "Save", and closes the form.
        beiEndauswertung = Sub(f)
                               f.btn_addieren.PerformClick()
                               liste = Zeilen(f.lsv_Rennende)
                               Dateidialog_beantworten(AddressOf f.btn_Ergebnis_speichern.PerformClick, "Save")
                               f.btn_schließen.PerformClick()
                           End Sub
        ' The delete dialog gets every listed file selected before its delete button is pressed.
        beiAnderem = Sub(f)
                         If TypeOf f Is dlg_Dateien_löschen Then
                             Dim d As dlg_Dateien_löschen = DirectCast(f, dlg_Dateien_löschen)
                             For i = 0 To d.lst_Dateinamen.Items.Count - 1
                                 d.lst_Dateinamen.SetSelected(i, True)
                             Next
                             d.btn_löschen.PerformClick()
                         End If
                     End Sub
        ' Summed rows are traced as follows. Bert has 4+7=11 laps, time 12.5+13.0=25.5 s, best lap
        ' min(2.5, 1.9)=1.9, penalty 0+1=1, and two different cars give "Fahrzeugwechsel". Anna
        ' has 5+1=6 laps, 12+14=26 s, best 2.0 and keeps Auto 1. Carl appears once and is
        ' unchanged. Ranking by laps is 11, 6, 0.
        f1.ErgebnisseZusammenfassenToolStripMenuItem.PerformClick()
        Assert.Equal({"1|Bert|Fahrzeugwechsel|11|0|00:01.900|1|00:25.500|2", "2|Anna|Auto 1|6|0|00:02.000|0|00:26.000|1", "3|Carl|Auto 4|0|0|00:00.000|0|00:00.000|3"}, liste)
        ' The saved file holds the summed rows as shown.
        Assert.Equal(liste.Select(Function(z) z.Replace("|", ";")), File.ReadAllLines(Directory.GetFiles(strRennergebnisPfad, "Lauf Bcsv*.csv").Single()).Skip(3))

        ' With jaSagen set, the timer presses yes on the delete confirmation instead of recording
        ' the message.
        jaSagen = True
        ' The delete dialog selects every listed file, so both source files and the saved sum are
        ' removed.
        f1.ErgebnisdateiLöschenToolStripMenuItem.PerformClick()
        Assert.Equal({".gitkeep"}, Directory.GetFiles(strRennergebnisPfad).Select(AddressOf Path.GetFileName))
        Assert.Empty(meldungen)
    End Sub

    ''' <summary>Writes an evaluation file of eight heats, driver n alone on lane 1 in heat n with n laps of one second.</summary>
    Private Shared Function Auswertungsdatei() As String
        ' Each entry is "[key]#|#" followed by values, each ending in "##". The header declares
        ' one lane and eight heats.
        Dim z As New List(Of String) From {"LapTimer - Auswertungsdatei", "[Name des Rennens]#|#Acht##", "[Datum_Zeit]#|#01.01.2024 10:00##", "[Anzahl_Spuren]#|#1##", "[laufanzahl]#|#8##"}
        For lauf = 1 To 8
            ' Every heat still writes six lane blocks; only lane 1 is active.
            For spur = 1 To 6
                z.Add("[Rennergebnis]#|#" & lauf & "##" & spur & "##")
                ' The driver on lane 1 of heat n is driver n. Other lanes get 0, which makes them
                ' empty blocks named "Fahrer 0".
                Dim n As Integer = If(spur = 1, lauf, 0)
                ' There are n+1 stamps at 0..n whole seconds in ticks. For example, heat 3 writes
                ' count 4 and stamps 0, 1, 2 and 3 s.
                z.Add("[Timestamp]#|#" & (n + 1) & "##" & String.Concat(Enumerable.Range(0, n + 1).Select(Function(k) TimeSpan.FromSeconds(k).Ticks & "##")))
                ' The n lap times of one second each are the differences between the stamps above.
                z.Add("[Rundenzeit]#|#" & n & "##" & String.Concat(Enumerable.Repeat(TimeSpan.FromSeconds(1).Ticks & "##", n)))
                z.Add("[schnellste]#|#1##" & TimeSpan.FromSeconds(1).Ticks & "##")
                ' Only heat 8's driver gets a 3 s power cut. It appears as penalty 3 in that
                ' driver's final row.
                z.Add("[Stromunterbrechung]#|#" & TimeSpan.FromSeconds(If(n = 8, 3, 0)).Ticks & "##")
                z.Add("[Fahrer_ID]#|#" & n & "##")
                z.Add("[Fahrer_Name]#|#Fahrer " & n & "##")
                ' Concatenating a Boolean writes "True" or "False".
                z.Add("[Spur_Aktiv]#|#" & (spur = 1) & "##")
            Next
        Next
        Directory.CreateDirectory(strAuswertungPfad)
        File.WriteAllLines(Path.Combine(strAuswertungPfad, "Acht.aus"), z)
        Return "Acht.aus"
    End Function

    ''' <summary>The evaluation file dialogs open the file name and delete the first file listed.</summary>
    Private Sub Auswertungsdialoge(name As String)
        ' This replaces the handler for other dialogs. The open/save dialog gets the given file
        ' name and runs; the delete dialog selects only its first entry.
        beiAnderem = Sub(f)
                         If TypeOf f Is dlg_Dateien_IO Then
                             DirectCast(f, dlg_Dateien_IO).txt_Dateiname.Text = name
                             DirectCast(f, dlg_Dateien_IO).btn_IO_ausführen.PerformClick()
                         ElseIf TypeOf f Is dlg_Dateien_löschen Then
                             DirectCast(f, dlg_Dateien_löschen).lst_Dateinamen.SetSelected(0, True)
                             DirectCast(f, dlg_Dateien_löschen).btn_löschen.PerformClick()
                         End If
                     End Sub
    End Sub

    <Fact>
    Public Sub Auswertung_laden_zeigt_das_Endergebnis_von_acht_Fahrern_und_wird_gelöscht()
        ' Start_an_Ampel is shared program state. The checkbox below changes it, and Finally
        ' restores it for the next tests.
        Dim alteAmpel As Boolean = Start_an_Ampel
        f1.chk_Start_an_Ampel.Checked = True
        Dim name As String = Auswertungsdatei()
        Auswertungsdialoge(name)
        Dim liste() As String = Nothing
        beiEndauswertung = Sub(f)
                               liste = Zeilen(f.lsv_Rennende)
                               f.btn_schließen.PerformClick()
                           End Sub
        Try
            f1.AuswertungRennenLadenToolStripMenuItem.PerformClick()
            ' One grid row is shown per heat, so the eight heats give eight rows.
            Assert.Equal(8, f1.dgv_Auswertung.Rows.Count)
            ' Cell (1, 2) is lane 1 in heat 3: driver 3, its 3 laps and 0 m.
            Assert.Equal("Fahrer 3" & vbNewLine & "3  |  0m", f1.dgv_Auswertung.Item(1, 2).Value)
            f1.ErgebnisanzeigenToolStripMenuItem.PerformClick()
            ' Ranking is by laps, from 8 down to 1, so place p holds "Fahrer " & (9 - p).
            ' Searching for "|" from index 2 skips the bar after the one-digit place and cuts each
            ' row after the name.
            Assert.Equal(Enumerable.Range(1, 8).Select(Function(p) p & "|Fahrer " & (9 - p) & "|").ToArray(), liste.Select(Function(z) z.Substring(0, z.IndexOf("|"c, 2) + 1)).ToArray())
            ' Fahrer 8 has 8 laps of 1 s, so best 1 s, total 8 s and penalty 3 from the 3 s power
            ' cut.
            Assert.Equal("1|Fahrer 8|Fahrzeugwechsel|8|0|00:01.000|3|00:08.000", liste(0))
            jaSagen = True
            ' jaSagen confirms, and Auswertungsdialoge selects the only listed evaluation file for
            ' deletion.
            f1.AuswertungsdateiLöschenToolStripMenuItem.PerformClick()
            Assert.False(File.Exists(Path.Combine(strAuswertungPfad, name)))
            Assert.Empty(meldungen)
        Finally
            Start_an_Ampel = alteAmpel
        End Try
    End Sub

    <Fact>
    Public Sub Wertung_nach_Meter_zählt_Bruchteile_im_Endergebnis_und_in_addierten_Ergebnissen()
        ' Index 1 makes the ranking count metres instead of laps.
        f1.cbo_Rennauswertung_nach.SelectedIndex = 1
        ' Fahrer 8 (8 laps) gets 47.5 m and Fahrer 1 (1 lap) 48 m: 48 m ranks first.
        Dim name As String = Auswertungsdatei()
        ' The appended blocks name heat 8 lane 1 and heat 1 lane 1 again, each followed by a metre
        ' value, which the ranking then uses.
        File.AppendAllLines(Path.Combine(strAuswertungPfad, name), {"[Rennergebnis]#|#8##1##", "[meter]#|#47.5##", "[Rennergebnis]#|#1##1##", "[meter]#|#48##"})
        Auswertungsdialoge(name)
        Dim liste() As String = Nothing
        beiEndauswertung = Sub(f)
                               liste = Zeilen(f.lsv_Rennende)
                               f.btn_schließen.PerformClick()
                           End Sub
        f1.AuswertungRennenLadenToolStripMenuItem.PerformClick()
        f1.ErgebnisanzeigenToolStripMenuItem.PerformClick()
        ' Each row is cut before the first time column, leaving place, driver, car, laps and
        ' metres.
        Assert.Equal({"1|Fahrer 1|Fahrzeugwechsel|1|48", "2|Fahrer 8|Fahrzeugwechsel|8|47.5"}, liste.Take(2).Select(Function(z) z.Substring(0, z.IndexOf("|00:"))))

        ' Added results are ranked again by the metre column.
        Ergebnisdatei("Meter.csv", "1;Anna;Auto 1;3;47.5;00:02.000;0;00:12.000;1", "2;Bert;Auto 2;1;48;00:02.500;0;00:12.500;2")
        ' The merged view sums equal drivers and re-ranks the result.
        beiEndauswertung = Sub(f)
                               f.btn_addieren.PerformClick()
                               liste = Zeilen(f.lsv_Rennende)
                               f.btn_schließen.PerformClick()
                           End Sub
        f1.ErgebnisseZusammenfassenToolStripMenuItem.PerformClick()
        ' Bert has 1 lap and 48 m and Anna 3 laps and 47.5 m, so ranking by metres puts Bert first
        ' despite fewer laps.
        Assert.Equal({"Bert", "Anna"}, liste.Select(Function(z) z.Split("|"c)(1)))
        Assert.Empty(meldungen)
    End Sub
End Class
