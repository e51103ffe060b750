Imports System.Drawing

''' <summary>
''' File names checked as they are saved, a track opened or saved after another, the car
''' database switched to a missing file or filtered, the car dialog used twice, and the driver
''' pictures after a car database switch.
''' </summary>
Partial Public Class StammdatenTests

    ''' <summary>
    ''' A name given without an extension is compared with the existing files as if it had one.
    ''' "Standardstrecke" therefore collides with Standardstrecke.str, and the same holds for the
    ''' car and driver lists.
    ''' </summary>
    <Fact>
    Public Sub Neuer_Name_ohne_Endung_wird_als_vorhanden_erkannt()
        Im_Programm(
            Sub(F)
                F.btn_Strecke.PerformClick()
                Assert.Contains("existiert bereits", Meldung(Sub() MitDatei(AddressOf F.NeueStreckeToolStripMenuItem.PerformClick, "Standardstrecke")))
                ' A name with a folder part is refused, as on Windows.
                Assert.Contains("ungültig", Meldung(Sub() MitDatei(AddressOf F.StreckeSpeichernToolStripMenuItem.PerformClick, "..\Westbahn")))
                F.btn_Fahrzeuge.PerformClick()
                Assert.Contains("existiert bereits", Meldung(Sub() MitDatei(AddressOf F.NeueListeToolStripMenuItem.PerformClick, "Standarddatenbank")))
                F.btn_Fahrer.PerformClick()
                Assert.Contains("existiert bereits", Meldung(Sub() MitDatei(AddressOf F.NeueListeAnlegenToolStripMenuItem.PerformClick, "Fahrerliste")))
                ' After all the refusals, each of the three current-file labels still shows its
                ' standard file.
                Assert.Equal({"Standardstrecke.str", "Standarddatenbank.fzl", "Fahrerliste.lst"}, {F.lbl_aktuelleStreckendatei.Text, F.lbl_aktuelle_Fahrzeugliste.Text, F.lbl_aktuelle_Fahrerliste.Text})
            End Sub)
    End Sub

    ''' <summary>Writes a track file from the standard track with one record line for lane 1 and the given sector count.</summary>
    Private Shared Sub Strecke_mit_Rekord(name As String, fahrer As String, sektoren As Integer)
        ' Starts from the standard track with all of its [Bestzeit] lines removed, so the new file
        ' holds exactly one record.
        Dim zeilen = File.ReadAllLines(Datei("Strecken", "Standardstrecke.str")).Where(Function(z) Not z.StartsWith("[Bestzeit]"))
        ' The [Sektoren] line is rewritten with the count. For example, sektoren = 2 gives
        ' "[Sektoren]#|#2##". The appended record is for lane 1, with 72500000 ticks, which is
        ' 7.25 s. The name is used as given, so callers include ".str".
        File.WriteAllLines(Datei("Strecken", name), zeilen.Select(Function(z) If(z.StartsWith("[Sektoren]"), "[Sektoren]#|#" & sektoren & "##", z)).Concat({"[Bestzeit]#|#1##72500000##" & fahrer & "##Blitz##01.05.2024##"}))
    End Sub

    <Fact>
    Public Sub Geöffnete_Strecke_zeigt_ihre_eigenen_Rekorde()
        Im_Programm(
            Sub(F)
                F.btn_Strecke.PerformClick()
                Strecke_mit_Rekord("Nordbahn.str", "Anna", 0)
                Strecke_mit_Rekord("Südbahn.str", "Bert", 0)
                ' Nordbahn is opened first so that, if records were kept across opens, Anna would
                ' still be on lane 1 after Südbahn.
                MitDatei(AddressOf F.StreckeÖffnenToolStripMenuItem.PerformClick, "Nordbahn.str")
                MitDatei(AddressOf F.StreckeÖffnenToolStripMenuItem.PerformClick, "Südbahn.str")
                ' Lane 1 holds only Südbahn's record for Bert, followed by an entry with the
                ' driver name "Fahrername". None of Nordbahn's records remain.
                Assert.Equal({"Bert", "Fahrername"}, Strecke(1).Bestzeit.Select(Function(b) b.Fahrername).ToArray())
                ' 72500000 ticks as a TimeSpan in its default format: 7.25 s gives
                ' "00:00:07.2500000".
                Assert.Equal("00:00:07.2500000", F.txt_SpurBestzeit1.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub Sektorenmenü_und_Dateiname_nach_Öffnen_und_Speichern()
        Im_Programm(
            Sub(F)
                F.btn_Strecke.PerformClick()
                Strecke_mit_Rekord("Nordbahn.str", "Anna", 2)
                MitDatei(AddressOf F.StreckeÖffnenToolStripMenuItem.PerformClick, "Nordbahn.str")
                ' With the file's sector count of 2, only the second sector item is checked, and
                ' Aus and the first item are cleared.
                Assert.Equal({False, False, True}, {F.AusToolStripMenuItem1.Checked, F.SektorenToolStripMenuItem1.Checked, F.SektorenToolStripMenuItem2.Checked})
                ' Saving under a name without an extension adds ".str", and the label shows the
                ' new file.
                MitDatei(AddressOf F.StreckeSpeichernToolStripMenuItem.PerformClick, "Westbahn")
                Assert.Equal("Westbahn.str", F.lbl_aktuelleStreckendatei.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub Fehlende_Fahrzeugdatenbank_leert_die_Standarddatenbank_nicht()
        Im_Programm(
            Sub(F)
                F.btn_Fahrzeuge.PerformClick()
                Dim standard As String = Datei("Fahrzeuge", "Standarddatenbank.fzl")
                ' Line count of the standard file before the failed open, compared again after
                ' saving.
                Dim zeilen As Integer = File.ReadAllLines(standard).Length
                Assert.Contains("Fehler beim Laden", Meldung(Sub() MitDatei(AddressOf F.ListeÖffnenToolStripMenuItem.PerformClick, "Gibtsnicht")))
                Assert.Equal("Standarddatenbank.fzl", F.lbl_aktuelle_Fahrzeugliste.Text)
                ' The list shows one row fewer than the file has lines. After the failed load it
                ' still shows the whole standard database.
                Assert.Equal(zeilen - 1, F.lsv_FahrzeugGrundliste.Items.Count)
                F.ListeSpeichernToolStripMenuItem.PerformClick()
                ' Saving after the failed open writes the same number of lines, so the missing
                ' file did not empty the standard database.
                Assert.Equal(zeilen, File.ReadAllLines(standard).Length)
            End Sub)
    End Sub

    <Fact>
    Public Sub Filter_zurücksetzen_im_Simulationsmodus()
        Im_Programm(
            Sub(F)
                ' Simulation mode is switched on first; the reset of the filter is checked in that
                ' mode.
                F.SimulationToolStripMenuItem.PerformClick()
                F.btn_Fahrzeuge.PerformClick()
                ' The unfiltered count, against which the reset is checked.
                Dim alle As Integer = F.lsv_FahrzeugGrundliste.Items.Count
                F.txt_Filter.Text = "Standardfahrzeug 1"
                F.btn_fz_filtern.PerformClick()
                Assert.Equal(1, F.lsv_FahrzeugGrundliste.Items.Count)
                F.btn_filter_löschen.PerformClick()
                Assert.Equal(alle, F.lsv_FahrzeugGrundliste.Items.Count)
            End Sub)
    End Sub

    <Fact>
    Public Sub Fahrzeugdialog_weiteres_Fz_und_Bild_eines_früheren_Fahrzeugs()
        Im_Programm(
            Sub(F)
                F.btn_Fahrzeuge.PerformClick()
                Dim grund = F.lsv_FahrzeugGrundliste
                Dim anzahl As Integer = grund.Items.Count
                ' "weiteres Fz" with a failed check: the dialog is still open a moment later.
                Dim offen As Boolean = False
                Assert.Contains("fehlt ein Name", Meldung(Sub() MitAntwort(Of form_Fahrzeugdetails)(AddressOf F.FahrzeugHinzufügenToolStripMenuItem.PerformClick,
                    Sub(d)
                        d.txt_D_fz_Name.Text = ""
                        d.txt_D_fz_Volumen.Text = "100"
                        d.txt_D_fz_Verbrauch.Text = "12"
                        ' The failed check shows the message that Meldung answers. The timer then
                        ' looks 300 ms later to see whether the car dialog is still there.
                        d.btn_weiteresFz.PerformClick()
                        Dim später As New Timer With {.Interval = 300}
                        AddHandler später.Tick, Sub()
                                                    ' Stopped first, so the check and the cancel run
                                                    ' only once.
                                                    später.Stop()
                                                    offen = d.Visible
                                                    ' Cancel closes the dialog so that MitAntwort and
                                                    ' Meldung can return.
                                                    d.btn_abbrechen.PerformClick()
                                                End Sub
                        später.Start()
                    End Sub)))
                Assert.True(offen)
                ' Nothing was added, because the name check failed.
                Assert.Equal(anzahl, grund.Items.Count)

                ' A duplicated car's picture copy is deleted with it; a later car without a picture does not bring it back.
                Using b As New Bitmap(4, 4)
                    ' A 4×4 picture saved as car 1's picture in the standard database's picture
                    ' folder. The row's column 4 is set by hand to point at it.
                    b.Save(Datei("Fahrzeuge", "Standarddatenbank", "Fahrzeugbilder", "FZ_1.jpg"))
                End Using
                grund.Items(0).SubItems(4).Text = "FZ_1.jpg"
                Wählen(grund, 0)
                Fahrzeugdialog(AddressOf F.FahrzeugDuplizierenToolStripMenuItem.PerformClick, "Kopie")
                ' The duplicate is appended, so its row index equals the old count anzahl. Its
                ' picture copy is named "FZ_" plus its ID plus ".jpg".
                Dim kopie As String = Datei("Fahrzeuge", "Standarddatenbank", "Fahrzeugbilder", "FZ_" & grund.Items(anzahl).Text & ".jpg")
                Assert.True(File.Exists(kopie))
                Wählen(grund, anzahl)
                ' The removal question is answered with btn_ja.
                Meldung(AddressOf F.FahrzeugEntfernenToolStripMenuItem.PerformClick, "btn_ja")
                Assert.False(File.Exists(kopie))
                Fahrzeugdialog(AddressOf F.FahrzeugHinzufügenToolStripMenuItem.PerformClick, "Neu")
                Assert.Equal("Neu", grund.Items(anzahl).SubItems(1).Text)
                ' The new car lands at the same row index as the deleted copy, yet its picture
                ' file is still absent.
                Assert.False(File.Exists(kopie))
            End Sub)
    End Sub

    <Fact>
    Public Sub Fahrerbild_nach_Wechsel_der_Fahrzeugdatenbank()
        Im_Programm(
            Sub(F)
                F.btn_Fahrer.PerformClick()
                Dim grund = F.lsV_FahrerGrundliste
                Using b As New Bitmap(4, 4)
                    ' Driver 1's picture, saved under the data folder and linked through column 2
                    ' of the row.
                    b.Save(Datei("Fahrer", "Fahrerbilder", "eva.jpg"))
                End Using
                grund.Items(0).SubItems(2).Text = "eva.jpg"
                F.btn_Fahrzeuge.PerformClick()
                ' Opening the car database again is the switch after which the driver picture must
                ' still show.
                MitDatei(AddressOf F.ListeÖffnenToolStripMenuItem.PerformClick, "Standarddatenbank.fzl")
                F.btn_Fahrer.PerformClick()
                ' Hidden first, so the assertion proves the click showed it again.
                F.pic_Fahrerbild.Visible = False
                Wählen(grund, 0)
                ' The click on the row shows no message, so Meldung returns the empty text it
                ' started with.
                Assert.Equal("", Meldung(Sub() Auslösen(grund, "Click", EventArgs.Empty)))
                Assert.True(F.pic_Fahrerbild.Visible)
            End Sub)
    End Sub
End Class
