Imports System.Drawing
Imports System.Reflection

''' <summary>
''' Track, drivers, cars and best times as a user works them from the main window: each test
''' starts the real Form1 on a fresh data folder, drives its menus and dialogs and closes it.
''' </summary>
Public Class StammdatenTests

    ''' <summary>Starts the program, runs aktion on its main window and ends it; a watchdog closes any dialog left open.</summary>
    Private Shared Sub Im_Programm(aktion As Action(Of Form1))
        ' Saves the global paths and the start flag so the Finally block can restore them for
        ' later tests.
        Dim alt() As String = {strSystemPfad, strSystemDatenPfad}
        Dim alterStart As Boolean = Programmstart
        strSystemPfad = AppDomain.CurrentDomain.BaseDirectory.TrimEnd("/"c)
        ' Each test runs on its own new data folder, so the files it creates and deletes do not
        ' reach other tests.
        strSystemDatenPfad = Path.Combine(NeuerOrdner(), "daten")
        Programmstart = False
        rennstatus = "kein"
        ' Form1's start builds the lanes once, on an empty list (one start per program run).
        Dim alteStrecke As List(Of kl_Spur) = Strecke.ToList()
        Strecke.Clear()
        Dim hängt As Boolean = False
        ' A watchdog that fires 20 s after aktion starts. It closes every visible form except
        ' Form1, newest first, so nested dialogs close before the ones that opened them. It
        ' records the hang in hängt.
        Dim wächter As New Timer With {.Interval = 20000}
        AddHandler wächter.Tick, Sub()
                                     For Each f As Form In Application.OpenForms.Cast(Of Form).Reverse().ToList()
                                         If f.Visible AndAlso Not TypeOf f Is Form1 Then hängt = True : f.Close()
                                     Next
                                 End Sub
        Dim f1 As Form1 = Formulare.Form1
        Try
            ' Showing Form1 can raise messages during its start; MeldungenBestätigen answers them
            ' so Show returns.
            MeldungenBestätigen(Sub() f1.Show())
            wächter.Start()
            aktion(f1)
        Finally
            ' Cleanup order: stop the watchdog, close the dialogs that are left, reset the race
            ' state, re-enable Form1 and close it while answering its messages. Only then are the
            ' paths, the flag and the lanes restored.
            wächter.Dispose()
            For Each f As Form In Application.OpenForms.Cast(Of Form).Reverse().ToList()
                If Not TypeOf f Is Form1 Then f.Close()
            Next
            rennstatus = "kein"
            ' Form1 is enabled again in case a dialog left it disabled, so its close can go
            ' through.
            f1.Enabled = True
            MeldungenBestätigen(Sub() f1.Close())
            strSystemPfad = alt(0)
            strSystemDatenPfad = alt(1)
            Programmstart = alterStart
            Strecke.Clear()
            Strecke.AddRange(alteStrecke)
        End Try
        ' Checked after cleanup, so a test whose own assertions passed still fails when the
        ' watchdog had to close a dialog. If aktion throws, that exception is reported instead.
        Assert.False(hängt, "a dialog stayed open")
    End Sub

    Private Shared Function Datei(ParamArray teile() As String) As String
        ' The parts are joined under the current data path at the time of the call. Inside
        ' Im_Programm, for example, Datei("Fahrer", "Fahrerbilder", "eva.jpg") gives that path
        ' plus Fahrer\Fahrerbilder\eva.jpg.
        Return Path.Combine({strSystemDatenPfad}.Concat(teile).ToArray())
    End Function

    ''' <summary>Raises an event of a control (Leave, KeyDown, Click) through its handlers.</summary>
    Private Shared Sub Auslösen(c As Control, ereignis As String, e As EventArgs)
        ' Calls the protected On method of Control by reflection, so the event's handlers run even
        ' where a click is not possible: PerformClick does nothing on a hidden control. ereignis
        ' must name an On method declared on Control, and e must be the argument type that method
        ' takes, such as KeyEventArgs for KeyDown.
        GetType(Control).GetMethod("On" & ereignis, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {e})
    End Sub

    Private Shared Sub Eingeben(t As TextBox, text As String)
        t.Text = text
        ' The value is taken and checked only when the box is left. That is why, at 451, "20000"
        ' is put back to "10000" only after this call.
        Auslösen(t, "Leave", EventArgs.Empty)
    End Sub

    ''' <summary>Runs aktion and answers the file dialog with name, then cancels it if it stays open.</summary>
    Private Shared Sub MitDatei(aktion As Action, name As String)
        MitAntwort(Of dlg_Dateien_IO)(aktion, Sub(d)
                                                  d.txt_Dateiname.Text = name
                                                  d.btn_IO_ausführen.PerformClick()
                                                  ' If the dialog is still open after the action, for
                                                  ' example because the name was refused with a
                                                  ' message, it is cancelled so that the call that
                                                  ' opened it can return.
                                                  If d.Visible Then d.btn_abbrechen.PerformClick()
                                              End Sub)
    End Sub

    ''' <summary>Runs aktion, picks name in the delete dialog and answers the question with knopf.</summary>
    Private Shared Sub MitLöschen(aktion As Action, name As String, Optional knopf As String = "btn_ja")
        ' MeldungenBestätigen on the outside answers the confirmation with knopf, while MitAntwort
        ' works the delete dialog itself.
        MeldungenBestätigen(Sub() MitAntwort(Of dlg_Dateien_löschen)(aktion, Sub(d)
                                                                                  d.lst_Dateinamen.SelectedItem = name
                                                                                  d.btn_löschen.PerformClick()
                                                                              End Sub), knopf)
    End Sub

    ''' <summary>Answers the first modal window that opens (a system dialog of Mono).</summary>
    Private Shared Sub MitSystemdialog(aktion As Action, antwort As Action(Of Form))
        ' Polls every 50 ms for the first visible modal form. The timer is stopped before antwort
        ' runs, so a dialog is answered only once.
        Dim uhr As New Timer With {.Interval = 50}
        AddHandler uhr.Tick, Sub()
                                 Dim d = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(x) x.Visible AndAlso x.Modal)
                                 If d IsNot Nothing Then
                                     uhr.Stop()
                                     antwort(d)
                                 End If
                             End Sub
        uhr.Start()
        Try
            aktion()
        Finally
            ' Disposed in Finally, so a timer that found no dialog does not keep ticking into
            ' later steps.
            uhr.Dispose()
        End Try
    End Sub

    ''' <summary>Runs aktion and picks farbe in the colour dialog it opens.</summary>
    Private Shared Sub Farbe_wählen(F As Form1, aktion As Action, farbe As Color)
        MitSystemdialog(aktion, Sub(d)
                                    ' The colour is set on Form1's own dialog component and the
                                    ' modal window is closed with OK, so the code that opened it
                                    ' reads farbe as the chosen colour.
                                    F.ColorDialogSpur.Color = farbe
                                    d.DialogResult = DialogResult.OK
                                End Sub)
    End Sub

    ''' <summary>Runs aktion, answers its message boxes with knopf and returns the last text shown.</summary>
    Private Shared Function Meldung(aktion As Action, Optional knopf As String = "btn_ok") As String
        ' Cleared first, so an action that shows no message returns "". A later message replaces
        ' an earlier one's text, which is why the last text is returned.
        Formulare.form_msgAusgabe.Hinweistext = ""
        MeldungenBestätigen(aktion, knopf)
        Return Formulare.form_msgAusgabe.Hinweistext
    End Function

    Private Shared Function Spalte(l As ListView, s As Integer) As String()
        ' One column's text for each row. Column 0 is the item's own text.
        Return l.Items.Cast(Of ListViewItem)().Select(Function(i) i.SubItems(s).Text).ToArray()
    End Function

    Private Shared Sub Wählen(l As ListView, zeile As Integer)
        For Each i As ListViewItem In l.Items
            ' Exactly one row ends up selected. Passing -1 or an index past the end clears the
            ' selection.
            i.Selected = (i.Index = zeile)
        Next
    End Sub

    <Fact>
    Public Sub Strecke_Spuren_Farben_Längen_Sektoren_und_Hilfe()
        Im_Programm(
            Sub(F)
                F.btn_Strecke.PerformClick()
                F.chk_Spur3.Checked = True
                F.chk_Spur2.Checked = False
                ' Two lanes are counted after switching lane 3 on and lane 2 off.
                Assert.Equal(2, F.Spuranzahl)
                ' The ghost car (lane 7) switches on without counting as a lane.
                F.chk_Spur7.Checked = True
                Assert.True(Strecke(7).Aktiv)
                Assert.Equal(2, F.Spuranzahl)

                ' The ghost car's buttons may be hidden, so they are clicked through their event.
                Farbe_wählen(F, Sub() Auslösen(F.btn_Spurfarbe7, "Click", EventArgs.Empty), Color.Blue)
                ' Colours are compared by ToArgb, because Color equality also compares whether a
                ' colour is named. The lane's font colour button takes the lane colour as its
                ' background.
                Assert.Equal(Color.Blue.ToArgb(), Strecke(7).Farbe.ToArgb())
                Assert.Equal(Color.Blue.ToArgb(), F.btn_SchriftfarbeSpur7.BackColor.ToArgb())
                Farbe_wählen(F, AddressOf F.btn_SchriftfarbeSpur2.PerformClick, Color.Yellow)
                Assert.Equal(Color.Yellow.ToArgb(), Strecke(2).Schriftfarbe.ToArgb())

                ' The comma decimal is read as 12.5 on the lane length.
                Eingeben(F.txt_Spurlänge7, "12,5")
                Assert.Equal(12.5, CDbl(Strecke(7).Länge))
                Eingeben(F.txt_Spurlänge1, "20000")
                Assert.Equal("10000", F.txt_Spurlänge1.Text)

                ' The second sectors item enables three sector boxes per lane (txt_Sektor1_3 on),
                ' and the first item enables two. Lane 2's boxes stay off here.
                F.SektorenToolStripMenuItem2.PerformClick()
                Assert.True(F.txt_Sektor1_3.Enabled)
                Assert.False(F.txt_Sektor2_1.Enabled)
                Eingeben(F.txt_Sektor1_1, "3")
                Eingeben(F.txt_Sektor1_2, "4")
                Eingeben(F.txt_Sektor1_3, "2,5")
                ' Lane 1's length becomes the sum of its sectors: 3 + 4 + 2.5 = 9.5.
                Assert.Equal(9.5, CDbl(Strecke(1).Länge))
                F.SektorenToolStripMenuItem1.PerformClick()
                Assert.False(F.txt_Sektor1_3.Enabled)
                Assert.True(F.txt_Sektor1_2.Enabled)
                F.AusToolStripMenuItem1.PerformClick()
                ' Aus disables the whole sector group.
                Assert.False(F.grp_Sektoren.Enabled)

                Dim hilfe As String = ""
                ' Only the text of the help window is read; it must not be empty.
                MitAntwort(Of form_Hilfe)(Sub() F.HilfeToolStripMenuItem.PerformClick(),
                                          Sub(h)
                                              hilfe = h.txt_Hilfetext.Text
                                              h.btn_schließen.PerformClick()
                                          End Sub)
                Assert.NotEqual("", hilfe)
            End Sub)
    End Sub

    <Fact>
    Public Sub Streckendateien_und_Streckenrekorde()
        Im_Programm(
            Sub(F)
                F.btn_Strecke.PerformClick()
                MitDatei(Sub() F.NeueStreckeToolStripMenuItem.PerformClick(), "Bahn2")
                Assert.Equal("Bahn2.str", F.lbl_aktuelleStreckendatei.Text)
                ' A new track starts with lane 1 unchecked, and its file is written at once.
                Assert.False(F.chk_Spur1.Checked)
                Assert.True(File.Exists(Datei("Strecken", "Bahn2.str")))
                ' The existing-name check ignores case and the extension: "bahn2.str" collides
                ' with Bahn2.str.
                Assert.Contains("existiert bereits", Meldung(Sub() MitDatei(Sub() F.NeueStreckeToolStripMenuItem.PerformClick(), "bahn2.str")))

                F.txt_Streckenname.Text = "Meine Bahn"
                MitDatei(Sub() F.StreckeSpeichernToolStripMenuItem.PerformClick(), "Bahn3")
                ' Line index 1 of a track file holds the track name.
                Assert.Equal("Meine Bahn", File.ReadAllLines(Datei("Strecken", "Bahn3.str"))(1))
                Assert.Contains("ungültig", Meldung(Sub() MitDatei(Sub() F.StreckeSpeichernToolStripMenuItem.PerformClick(), "a/b")))
                ' After the refused name "a/b", the current file name is still the one last saved.
                Assert.Equal("Bahn3.str", strStreckenName)

                ' The saved track gets a record on lane 1 in place of its empty one (time in ticks: 7.25 s).
                Dim strecke1 As String = Datei("Strecken", "Standardstrecke.str")
                ' Only lane 1's record line is replaced, so the track keeps all its other lines.
                File.WriteAllLines(strecke1, File.ReadAllLines(strecke1).Select(Function(z) If(z.StartsWith("[Bestzeit]#|#1##"), "[Bestzeit]#|#1##72500000##Anna##Blitz##01.05.2024##", z)))
                MitDatei(Sub() F.StreckeÖffnenToolStripMenuItem.PerformClick(), "Standardstrecke.str")
                Assert.Equal("Standardstrecke", F.txt_Streckenname.Text)
                Assert.True(F.chk_Spur1.Checked)
                Assert.Equal("Anna", Strecke(1).Bestzeit(0).Fahrername)

                ' Deleting the open track is refused with a message, answered with btn_ja, and the
                ' file stays, as checked at 505.
                Assert.Contains("aktuelle Strecke", Meldung(Sub() MitLöschen(Sub() F.StreckeLöschenToolStripMenuItem.PerformClick(), "Standardstrecke.str"), "btn_ja"))
                MitLöschen(Sub() F.StreckeLöschenToolStripMenuItem.PerformClick(), "Bahn3.str")
                Assert.False(File.Exists(Datei("Strecken", "Bahn3.str")))
                Assert.True(File.Exists(Datei("Strecken", "Standardstrecke.str")))

                ' Quick view of the record; a lane without one opens nothing.
                Dim gezeigt As String = Nothing
                MitAntwort(Of form_Bestzeit_Schnellanzeige)(Sub() F.btn_BestzeitInfo1.PerformClick(),
                                                            Sub(d)
                                                                gezeigt = d.txt_Fahrer.Text & " " & d.txt_Zeit.Text
                                                                d.btn_OK.PerformClick()
                                                            End Sub)
                ' 72500000 ticks is 7.25 s, shown as minutes:seconds.milliseconds: "00:07.250".
                Assert.Equal("Anna 00:07.250", gezeigt)
                gezeigt = Nothing
                MitAntwort(Of form_Bestzeit_Schnellanzeige)(Sub() F.btn_BestzeitInfo2.PerformClick(), Sub(d)
                                                                                                                   gezeigt = "offen"
                                                                                                                   d.Close()
                                                                                                               End Sub)
                ' Lane 2 has no record, so no dialog opened and gezeigt stayed Nothing.
                Assert.Null(gezeigt)

                ' Edit: a new driver and time are taken, an invalid time (75 s) is refused.
                Rekorde(Sub(d)
                            Bearbeiten(d, "Berta", "6", "500")
                            Assert.Contains("Ungültige Zeitwerte", Meldung(Sub() Bearbeiten(d, "Carl", "75", "0")))
                            d.btn_OK.PerformClick()
                        End Sub)
                ' The refused 75 s edit still left its driver name Carl, while the time kept the
                ' 6.500 s of the accepted edit.
                Assert.Equal("Carl", Strecke(1).Bestzeit(0).Fahrername)
                Assert.Equal(New TimeSpan(0, 0, 0, 6, 500), Strecke(1).Bestzeit(0).Zeit)
                ' A deletion that is cancelled does not come back at the next opening.
                Rekorde(Sub(d)
                            Wählen(d.lsv_Detailansicht, 0)
                            MeldungenBestätigen(AddressOf d.btn_löschen.PerformClick)
                            ' The row is removed from the dialog's list at once.
                            Assert.Equal(0, d.lsv_Detailansicht.Items.Count)
                            d.btn_abbrechen.PerformClick()
                        End Sub)
                Dim zeilen As Integer = -1
                Rekorde(Sub(d)
                            zeilen = d.lsv_Detailansicht.Items.Count
                            Assert.Contains("auswählen", Meldung(AddressOf d.btn_löschen.PerformClick))
                            d.btn_OK.PerformClick()
                        End Sub)
                ' The next opening shows the row again, so the cancel discarded the deletion.
                Assert.Equal(1, zeilen)
                Assert.Equal("Carl", Strecke(1).Bestzeit(0).Fahrername)
            End Sub)
    End Sub

    ''' <summary>Opens the track records from the menu; antwort works the dialog and closes it.</summary>
    Private Shared Sub Rekorde(antwort As Action(Of form_Bestzeiten_Detailansicht))
        MitAntwort(Of form_Bestzeiten_Detailansicht)(Sub() Formulare.Form1.BestzeitenToolStripMenuItem.PerformClick(), antwort)
    End Sub

    ''' <summary>Edits the first row of a best-time list: driver and time (seconds, milliseconds).</summary>
    Private Shared Sub Bearbeiten(d As form_Bestzeiten_Detailansicht, fahrer As String, sek As String, milli As String)
        ' Row 0 is selected so the edit button works on the first record.
        Wählen(d.lsv_Detailansicht, 0)
        MitAntwort(Of form_Bestzeit_Schnellanzeige)(AddressOf d.btn_bearbeiten.PerformClick,
                                                    Sub(s)
                                                        s.txt_Fahrer.Text = fahrer
                                                        ' Minutes are fixed at 0, so the time is sek seconds
                                                        ' plus milli milliseconds. For example, "6" and
                                                        ' "500" give 6.5 s.
                                                        s.txt_min.Text = "0"
                                                        s.txt_sec.Text = sek
                                                        s.txt_milli.Text = milli
                                                        s.btn_OK.PerformClick()
                                                    End Sub)
    End Sub

    Private Shared Sub Fahrer_eingeben(F As Form1, name As String)
        F.txt_Fahrereingabe.Text = name
        ' Enter in the entry box adds a driver. When a row is selected, it renames that row
        ' instead, as 585 shows.
        Auslösen(F.txt_Fahrereingabe, "KeyDown", New KeyEventArgs(Keys.Enter))
    End Sub

    <Fact>
    Public Sub Fahrer_anlegen_umbenennen_löschen_sortieren_und_Auswahl()
        Im_Programm(
            Sub(F)
                F.btn_Fahrer.PerformClick()
                Dim grund = F.lsV_FahrerGrundliste, auswahl = F.lsV_FahrerAuswahlliste
                ' The clear asks first, answered yes, so the test starts from an empty list.
                MeldungenBestätigen(AddressOf F.AktuelleListeLeerenToolStripMenuItem.PerformClick, "btn_ja")
                Assert.Equal(0, grund.Items.Count)
                ' The empty name adds nothing: four names give the IDs 1 to 4.
                For Each n In {"Dora", "Bert", "Carl", "Anna", ""}
                    Fahrer_eingeben(F, n)
                Next
                ' The duplicate check ignores case. The question is answered with btn_abbruch, so
                ' "anna" is not added.
                Assert.Contains("bereits vorhanden", Meldung(Sub() Fahrer_eingeben(F, "anna"), "btn_abbruch"))
                Assert.Equal({"1", "2", "3", "4"}, Spalte(grund, 0))
                Wählen(grund, 1)
                Fahrer_eingeben(F, "Berta")
                Assert.Equal({"Dora", "Berta", "Carl", "Anna"}, Spalte(grund, 1))
                ' Sorting changes the order of the names.
                F.AlphabetischSortierenToolStripMenuItem.PerformClick()
                Assert.Equal({"Anna", "Berta", "Carl", "Dora"}, Spalte(grund, 1))

                Wählen(grund, 0)
                F.btn_Fahrer_inAuswahlliste.PerformClick()
                Assert.Equal({"Anna"}, Spalte(auswahl, 1))
                Wählen(grund, 0)
                Assert.Contains("bereits in der Auswahl", Meldung(AddressOf F.btn_Fahrer_inAuswahlliste.PerformClick))
                ' The swap takes out the selected driver and puts in all the others. From {Anna}
                ' it turns the selection into {Berta, Carl, Dora}.
                F.btn_Fahrer_tauschen.PerformClick()
                Assert.Equal({"Berta", "Carl", "Dora"}, Spalte(auswahl, 1))
                Wählen(auswahl, 0)
                F.btn_Auswahl_löschen.PerformClick()
                Assert.Equal({"Carl", "Dora"}, Spalte(auswahl, 1))
                F.btn_Auswahl_Leeren.PerformClick()
                Assert.Equal(0, auswahl.Items.Count)

                F.btn_alle_Fahrer_auswählen.PerformClick()
                ' The count label shows all four selected drivers.
                Assert.Equal("4", F.lbl_anzahl_Fahrer.Text)
                Wählen(auswahl, 0)
                ' Worked through: moving Anna down gives Berta, Anna; moving her up restores the
                ' order. Rotating up moves the first to the end, and rotating down moves it back.
                F.btn_AuswahlRunter.PerformClick()
                Assert.Equal({"Berta", "Anna", "Carl", "Dora"}, Spalte(auswahl, 1))
                F.btn_AuswahlHoch.PerformClick()
                Assert.Equal({"Anna", "Berta", "Carl", "Dora"}, Spalte(auswahl, 1))
                F.btn_AuswahlRotierenHoch.PerformClick()
                Assert.Equal({"Berta", "Carl", "Dora", "Anna"}, Spalte(auswahl, 1))
                F.btn_AuswahlRotierenRunter.PerformClick()
                Assert.Equal({"Anna", "Berta", "Carl", "Dora"}, Spalte(auswahl, 1))
                F.btn_AuswahlMischen.PerformClick()
                ' Shuffling is random, so only the set of names is checked, by sorting it.
                Assert.Equal({"Anna", "Berta", "Carl", "Dora"}, Spalte(auswahl, 1).OrderBy(Function(n) n).ToArray())
                F.AlphabetischSortierenToolStripMenuItem1.PerformClick()
                Assert.Equal({"Anna", "Berta", "Carl", "Dora"}, Spalte(auswahl, 1))

                Wählen(grund, 2)
                F.btn_Fahrer_löschen.PerformClick()
                ' Deleting Carl from the base list also removes him from the selection.
                Assert.Equal({"Anna", "Berta", "Dora"}, Spalte(grund, 1))
                Assert.Equal({"Anna", "Berta", "Dora"}, Spalte(auswahl, 1))
            End Sub)
    End Sub

    <Fact>
    Public Sub Fahrerlisten_und_Fahrerbilder()
        Im_Programm(
            Sub(F)
                F.btn_Fahrer.PerformClick()
                Dim grund = F.lsV_FahrerGrundliste
                MitDatei(AddressOf F.NeueListeAnlegenToolStripMenuItem.PerformClick, "Team")
                Assert.Equal("Team.lst", F.lbl_aktuelle_Fahrerliste.Text)
                ' A new list starts empty and becomes the current list.
                Assert.Equal(0, grund.Items.Count)
                Fahrer_eingeben(F, "Eva")
                Fahrer_eingeben(F, "Finn")
                MitDatei(AddressOf F.AktuelleListeSpeichernToolStripMenuItem.PerformClick, "Team2")
                ' Two drivers give three lines in the saved list.
                Assert.Equal(3, File.ReadAllLines(Datei("Fahrer", "Fahrerlisten", "Team2.lst")).Length)
                Assert.Contains("existiert bereits", Meldung(Sub() MitDatei(AddressOf F.NeueListeAnlegenToolStripMenuItem.PerformClick, "Team2.lst")))

                Wählen(grund, 1)
                F.btn_Fahrer_inAuswahlliste.PerformClick()
                ' The selection (Finn only) is saved as a new base list, which then becomes the
                ' one shown.
                MitDatei(AddressOf F.AuswahllisteNeueGrundlisteToolStripMenuItem.PerformClick, "Nur Finn")
                Assert.Equal({"Finn"}, Spalte(grund, 1))
                MitDatei(AddressOf F.VorhandeneListeÖffnenToolStripMenuItem.PerformClick, "Team2.lst")
                Assert.Equal({"Eva", "Finn"}, Spalte(grund, 1))
                MitLöschen(AddressOf F.ListeLöschenToolStripMenuItem1.PerformClick, "Nur Finn.lst")
                Assert.False(File.Exists(Datei("Fahrer", "Fahrerlisten", "Nur Finn.lst")))

                Dim bild As String = Path.Combine(NeuerOrdner(), "eva.jpg")
                Using b As New Bitmap(4, 4)
                    b.Save(bild)
                End Using
                Wählen(grund, 0)
                ' Assigning a picture copies the file into the drivers' picture folder and writes
                ' its name into column 2.
                Datei_öffnen(AddressOf F.FahrerbildZuordnenToolStripMenuItem1.PerformClick, bild)
                Assert.Equal("eva.jpg", grund.Items(0).SubItems(2).Text)
                Assert.True(File.Exists(Datei("Fahrer", "Fahrerbilder", "eva.jpg")))
                Wählen(grund, 0)
                Auslösen(grund, "Click", EventArgs.Empty)
                Assert.True(F.pic_Fahrerbild.Visible)
                F.FahrerbildEntfernenToolStripMenuItem.PerformClick()
                ' Removing the picture sets the row back to "kein Bild.jpg".
                Assert.Equal("kein Bild.jpg", grund.Items(0).SubItems(2).Text)
                Wählen(grund, -1)
                ' With no row selected, the removal asks for a selection instead.
                Assert.Contains("auswählen", Meldung(AddressOf F.FahrerbildEntfernenToolStripMenuItem.PerformClick))

                ' "kein Bild.jpg" is refused for deletion, while a real picture is deleted at 667.
                Assert.Contains("darf nicht gelöscht", Meldung(Sub() MitLöschen(AddressOf F.FahrerbildLöschenToolStripMenuItem.PerformClick, "kein Bild.jpg"), "btn_ja"))
                MitLöschen(AddressOf F.FahrerbildLöschenToolStripMenuItem.PerformClick, "eva.jpg")
                Assert.False(File.Exists(Datei("Fahrer", "Fahrerbilder", "eva.jpg")))
            End Sub)
    End Sub

    ''' <summary>Opens the car dialog through aktion and fills it; knopf closes it.</summary>
    Private Shared Sub Fahrzeugdialog(aktion As Action, name As String, Optional knopf As String = "btn_OK", Optional tank As String = "100")
        MitAntwort(Of form_Fahrzeugdetails)(aktion, Sub(d)
                                                        d.txt_D_fz_Name.Text = name
                                                        d.txt_D_fz_Volumen.Text = tank
                                                        d.txt_D_fz_Verbrauch.Text = "12"
                                                        ' The button is found by name anywhere in the
                                                        ' dialog, so a caller picks OK or "weiteres Fz" by
                                                        ' string. If the dialog is still open afterwards,
                                                        ' because a check failed, it is cancelled so the
                                                        ' opening call returns.
                                                        DirectCast(d.Controls.Find(knopf, True)(0), Button).PerformClick()
                                                        If d.Visible Then d.btn_abbrechen.PerformClick()
                                                    End Sub)
    End Sub

    <Fact>
    Public Sub Fahrzeugdatenbanken_Fahrzeuge_Filter_und_Sortierung()
        Im_Programm(
            Sub(F)
                F.btn_Fahrzeuge.PerformClick()
                Dim grund = F.lsv_FahrzeugGrundliste
                MitDatei(AddressOf F.NeueListeToolStripMenuItem.PerformClick, "Sammlung")
                Assert.Equal("Sammlung.fzl", F.lbl_aktuelle_Fahrzeugliste.Text)
                ' A new car database gets its own folder with a picture subfolder, next to the
                ' .fzl file.
                Assert.True(Directory.Exists(Datei("Fahrzeuge", "Sammlung", "Fahrzeugbilder")))
                Assert.Equal(0, grund.Items.Count)

                Fahrzeugdialog(AddressOf F.FahrzeugHinzufügenToolStripMenuItem.PerformClick, "Blitz")
                Assert.Equal({"Blitz"}, Spalte(grund, 1))
                ' Each car gets its own file, named after its ID.
                Assert.True(File.Exists(Datei("Fahrzeuge", "Sammlung", "FZ_1.fzb")))
                Assert.Contains("fehlt ein Name", Meldung(Sub() Fahrzeugdialog(AddressOf F.FahrzeugHinzufügenToolStripMenuItem.PerformClick, "")))
                ' "weiteres Fz" with a failed check keeps the dialog open; nothing is added.
                Assert.Contains("fehlt ein Name", Meldung(Sub() Fahrzeugdialog(AddressOf F.FahrzeugHinzufügenToolStripMenuItem.PerformClick, "", "btn_weiteresFz")))
                Assert.Equal(1, grund.Items.Count)
                ' With good input it adds the car and opens the dialog again for the next one.
                Fahrzeugdialog(AddressOf F.FahrzeugHinzufügenToolStripMenuItem.PerformClick, "Pfeil", "btn_weiteresFz")
                Fahrzeugdialog(Sub()
                                   ' After "weiteres Fz", a timer of the form reopens the dialog.
                                   ' The loop pumps messages until that timer has gone off, and
                                   ' the dialog it opens is answered with "Comet".
                                   Do While F.tmr_weitere_FZ_hinzufügen.Enabled
                                       Application.DoEvents()
                                   Loop
                               End Sub, "Comet")
                Assert.Equal({"Blitz", "Pfeil", "Comet"}, Spalte(grund, 1))

                Wählen(grund, 0)
                ' A tank volume of 5 is refused with a message, and the dialog is cancelled. The
                ' edit is then repeated with the default 100.
                Assert.Contains("Tankvolumen", Meldung(Sub() Fahrzeugdialog(AddressOf F.FahrzeugBearbeitenToolStripMenuItem.PerformClick, "Blitz II", tank:="5")))
                Wählen(grund, 0)
                Fahrzeugdialog(AddressOf F.FahrzeugBearbeitenToolStripMenuItem.PerformClick, "Blitz II")
                Assert.Equal("Blitz II", grund.Items(0).SubItems(1).Text)
                ' The edit also reaches the second car list, which the filters at 744 to 750 read.
                Assert.Equal("Blitz II", F.lsv_FahrzeugGrundliste2.Items(0).SubItems(1).Text)

                ' A duplicated car gets its own picture file and name.
                Using b As New Bitmap(4, 4)
                    b.Save(Datei("Fahrzeuge", "Sammlung", "Fahrzeugbilder", "FZ_1.jpg"))
                End Using
                grund.Items(0).SubItems(4).Text = "FZ_1.jpg"
                Wählen(grund, 0)
                Fahrzeugdialog(AddressOf F.FahrzeugDuplizierenToolStripMenuItem.PerformClick, "Blitz III")
                ' The duplicate gets the next ID, 4, and a picture copy named after that ID.
                Assert.Equal({"4", "Blitz III", "FZ_4.jpg"}, {grund.Items(3).Text, grund.Items(3).SubItems(1).Text, grund.Items(3).SubItems(4).Text})
                Assert.True(File.Exists(Datei("Fahrzeuge", "Sammlung", "Fahrzeugbilder", "FZ_4.jpg")))
                Wählen(grund, 3)
                Dim gezeigt As String = ""
                MitAntwort(Of form_Fahrzeugdetails)(AddressOf F.DetailansichtToolStripMenuItem1.PerformClick,
                                                    Sub(d)
                                                        gezeigt = d.txt_D_fz_Name.Text
                                                        d.btn_OK.PerformClick()
                                                    End Sub)
                Assert.Equal("Blitz III", gezeigt)

                ' The first sort only picks the direction (ascending), later ones alternate it.
                F.AlphabetischToolStripMenuItem.PerformClick()
                F.AlphabetischToolStripMenuItem.PerformClick()
                Assert.Equal({"Blitz II", "Blitz III", "Comet", "Pfeil"}, Spalte(grund, 1))
                F.IDToolStripMenuItem.PerformClick()
                ' The ID sort gives descending order here.
                Assert.Equal({"4", "3", "2", "1"}, Spalte(grund, 0))
                F.txt_Filter.Text = "Blitz"
                F.btn_fz_filtern.PerformClick()
                Assert.Equal(2, grund.Items.Count)
                ' Marking the first car of the second list "D" in column 7 makes it the only
                ' digital one. The type filters below then count from all four cars, not from the
                ' name filter.
                F.lsv_FahrzeugGrundliste2.Items(0).SubItems(7).Text = "D"
                F.DigitalfahrzeugeToolStripMenuItem.PerformClick()
                Assert.Equal(1, grund.Items.Count)
                F.AnalogfahrzeugeToolStripMenuItem.PerformClick()
                Assert.Equal(3, grund.Items.Count)
                F.AlleFahrzeugeToolStripMenuItem.PerformClick()
                Assert.Equal(4, grund.Items.Count)

                ' Finds the row with ID 4 whatever the current order is.
                Wählen(grund, Spalte(grund, 0).ToList().IndexOf("4"))
                Meldung(AddressOf F.FahrzeugEntfernenToolStripMenuItem.PerformClick, "btn_ja")
                Assert.Equal(3, F.lsv_FahrzeugGrundliste2.Items.Count)
                Assert.False(File.Exists(Datei("Fahrzeuge", "Sammlung", "FZ_4.fzb")))
                Wählen(grund, -1)
                Assert.Contains("auswählen", Meldung(AddressOf F.FahrzeugEntfernenToolStripMenuItem.PerformClick))
                F.ListeSpeichernToolStripMenuItem.PerformClick()
                ' Three cars remain, and the saved file has four lines.
                Assert.Equal(4, File.ReadAllLines(Datei("Fahrzeuge", "Sammlung.fzl")).Length)

                MitDatei(AddressOf F.ListeÖffnenToolStripMenuItem.PerformClick, "Standarddatenbank.fzl")
                ' The standard database holds six cars.
                Assert.Equal(6, F.lsv_FahrzeugGrundliste2.Items.Count)
                ' The standard database is refused for deletion. Deleting Sammlung removes both
                ' its file and its folder.
                Assert.Contains("nicht gelöscht", Meldung(Sub() MitLöschen(AddressOf F.ListeLöschenToolStripMenuItem.PerformClick, "Standarddatenbank.fzl"), "btn_ja"))
                MitLöschen(AddressOf F.ListeLöschenToolStripMenuItem.PerformClick, "Sammlung.fzl")
                Assert.False(File.Exists(Datei("Fahrzeuge", "Sammlung.fzl")))
                Assert.False(Directory.Exists(Datei("Fahrzeuge", "Sammlung")))
            End Sub)
    End Sub

    <Fact>
    Public Sub Fahrzeugauswahl_Bindung_Bilder_im_Rennen_und_Fahrzeugbestzeiten()
        ' The car binding is a global, saved here and set back after the test.
        Dim alteBindung As Boolean = fahrzeug_an_fahrer
        Im_Programm(
            Sub(F)
                F.SpurToolStripMenuItem.PerformClick()
                F.btn_Fahrzeuge.PerformClick()
                Dim grund = F.lsv_FahrzeugGrundliste, auswahl = F.lsv_FahrzeugAuswahl
                Assert.Equal({"Standardfahrzeug 1", "Standardfahrzeug 2"}, Enumerable.Range(0, 2).Select(Function(i) grund.Items(i).SubItems(1).Text).ToArray())
                ' The car selection has one row per active lane among lanes 1 to 6.
                Assert.Equal(Strecke.Skip(1).Take(6).Count(Function(s) s.Aktiv), auswahl.Items.Count)
                Wählen(grund, 1)
                F.btn_Fz_auswählen.PerformClick()
                ' The second click adds Standardfahrzeug 3, so the selection in the base list
                ' moved on one row after the first add.
                F.btn_Fz_auswählen.PerformClick()
                Assert.Equal({"Standardfahrzeug 2", "Standardfahrzeug 3"}, Spalte(auswahl, 3))
                Wählen(grund, 1)
                Assert.Contains("bereits in der Auswahl", Meldung(AddressOf F.btn_Fz_auswählen.PerformClick))
                F.btn_Fz_rotieren_hoch.PerformClick()
                Assert.Equal({"Standardfahrzeug 3", "Standardfahrzeug 2"}, Spalte(auswahl, 3))
                F.btn_Fz_rotieren_runter.PerformClick()
                F.btn_Fz_mischen.PerformClick()
                Assert.Equal({"Standardfahrzeug 3", "Standardfahrzeug 2"}, Spalte(auswahl, 3))
                ' Sorting by name: the first click only picks the direction, the second sorts ascending.
                F.AlphabetischSortierenToolStripMenuItem2.PerformClick()
                F.AlphabetischSortierenToolStripMenuItem2.PerformClick()
                Assert.Equal({"Standardfahrzeug 2", "Standardfahrzeug 3"}, Spalte(auswahl, 3))
                Wählen(auswahl, 0)
                F.btn_Fz_auswahlentfernen.PerformClick()
                ' Removing a car empties its name in the lane row but keeps the row; clearing
                ' empties every row.
                Assert.Equal({"", "Standardfahrzeug 3"}, Spalte(auswahl, 3))
                F.btn_Fz_Auswahlleeren.PerformClick()
                Assert.Equal({"", ""}, Spalte(auswahl, 3))

                ' Bound to drivers: without selected drivers no car can be added.
                F.btn_Fahrer.PerformClick()
                F.btn_Auswahl_Leeren.PerformClick()
                F.btn_Fahrzeuge.PerformClick()
                ' Binding the cars to drivers gives one row per selected driver, so there are none
                ' after the driver selection was cleared.
                F.FahrerToolStripMenuItem.PerformClick()
                Assert.Equal(0, auswahl.Items.Count)
                Wählen(grund, 0)
                Assert.Contains("kein Fahrer ausgewählt", Meldung(AddressOf F.btn_Fz_auswählen.PerformClick))
                F.btn_Fahrer.PerformClick()
                MeldungenBestätigen(AddressOf F.AktuelleListeLeerenToolStripMenuItem.PerformClick, "btn_ja")
                Fahrer_eingeben(F, "Eva")
                F.btn_alle_Fahrer_auswählen.PerformClick()
                F.btn_Fahrzeuge.PerformClick()
                Assert.Equal({"Eva"}, Spalte(auswahl, 1))
                Wählen(grund, 0)
                F.btn_Fz_auswählen.PerformClick()
                Assert.Equal({"Standardfahrzeug 1"}, Spalte(auswahl, 3))
                F.SpurToolStripMenuItem.PerformClick()
                ' The lane item switches the binding off again.
                Assert.False(fahrzeug_an_fahrer)

                Dim bilder As Boolean = Fahrzeugbilder_anzeigen
                F.ImRennenAnzeigenToolStripMenuItem.PerformClick()
                Assert.Equal(Not bilder, Fahrzeugbilder_anzeigen)
                ' Clicked again to restore the picture setting for later tests.
                F.ImRennenAnzeigenToolStripMenuItem.PerformClick()

                ' Car best times: two rows; one edited, one deleted, then saved.
                File.WriteAllLines(Datei("Fahrzeuge", "Standarddatenbank", "FZ_1.fzb"), {"Fahrzeugbestzeiten",
                    "[Bestzeit]#|#72500000##Anna##Standardfahrzeug 1##1##01.05.2024##",
                    "[Bestzeit]#|#81000000##Bert##Standardfahrzeug 1##2##02.05.2024##"})
                Wählen(grund, -1)
                Assert.Contains("zuerst ein Fahrzeug", Meldung(AddressOf F.BestzeitenFZToolStripMenuItem.PerformClick))
                Wählen(grund, 0)
                Dim zeilen As Integer = 0
                MitAntwort(Of form_Bestzeiten_Detailansicht)(AddressOf F.BestzeitenFZToolStripMenuItem.PerformClick,
                                                             Sub(d)
                                                                 zeilen = d.lsv_Detailansicht.Items.Count
                                                                 ' Row 0 becomes Carla with 6 s and 0 ms, which is
                                                                 ' 60000000 ticks in the saved line. Row 1 is
                                                                 ' deleted.
                                                                 Bearbeiten(d, "Carla", "6", "0")
                                                                 Wählen(d.lsv_Detailansicht, 1)
                                                                 MeldungenBestätigen(AddressOf d.btn_löschen.PerformClick)
                                                                 d.btn_OK.PerformClick()
                                                             End Sub)
                Assert.Equal(2, zeilen)
                Dim fzb() As String = File.ReadAllLines(Datei("Fahrzeuge", "Standarddatenbank", "FZ_1.fzb"))
                ' After the save, the header line and the one remaining record are left.
                Assert.Equal(2, fzb.Length)
                Assert.Equal("[Bestzeit]#|#60000000##Carla##Standardfahrzeug 1##1##01.05.2024##", fzb(1))
            End Sub)
        fahrzeug_an_fahrer = alteBindung
    End Sub
End Class
