''' <summary>
''' Speech and sound: an announcement of the race screen reaches the speech stand-in, the sound
''' and speech settings dialogs write the profile mapping and the settings file.
''' </summary>
Public Class SpracheTests

    ''' <summary>
    ''' Shared and read by the timer in MitProgramm on every tick that finds a name dialog. The last
    ''' test sets it to a name with a folder part and back, so any code that changes it must restore
    ''' "Eigen" before the next name dialog opens.
    ''' </summary>
    Shared Profilname As String = "Eigen"

    ''' <summary>Starts Form1 on a fresh data folder (first start, wizard finished) and runs aktion.</summary>
    Private Shared Sub MitProgramm(aktion As Action(Of String))
        ' Both global paths are saved so the Finally block can put them back. The data path then
        ' points at a new, empty folder, so the program starts as it would on a first start.
        Dim altePfade() As String = {strSystemPfad, strSystemDatenPfad}
        Dim daten As String = Path.Combine(NeuerOrdner(), "daten")
        strSystemDatenPfad = daten
        ' Only filled when no system path is set yet. TrimEnd removes only trailing forward
        ' slashes from the base directory.
        If strSystemPfad = "" Then strSystemPfad = AppDomain.CurrentDomain.BaseDirectory.TrimEnd("/"c)
        ' Set before Form1 is shown. The wait further down returns only after it has gone back to
        ' False, so aktion runs on a program that has finished starting.
        Programmstart = True
        ' Answers the wizard, name entries (Profilname) and questions (yes) from a timer.
        Dim uhr As New System.Windows.Forms.Timer With {.Interval = 50}
        ' The tick copies OpenForms to an array first, because clicking a button can close a form
        ' and change the collection during the loop. One tick can answer several visible dialogs,
        ' and it keeps answering new ones until the timer stops.
        AddHandler uhr.Tick, Sub()
                                 For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray()
                                     If Not f.Visible Then Continue For
                                     If TypeOf f Is form_erster_Programmstart Then DirectCast(f, form_erster_Programmstart).btn_Fertig.PerformClick()
                                     If TypeOf f Is dlg_Namenseingabe Then
                                         DirectCast(f, dlg_Namenseingabe).txt_Name.Text = Profilname
                                         DirectCast(f, dlg_Namenseingabe).btn_OK.PerformClick()
                                     End If
                                     If TypeOf f Is form_msgAusgabe Then
                                         Dim m As form_msgAusgabe = DirectCast(f, form_msgAusgabe)
                                         ' A question shows btn_ja and is answered yes; a plain
                                         ' message has only OK.
                                         If m.btn_ja.Visible Then m.btn_ja.PerformClick() Else m.btn_ok.PerformClick()
                                     End If
                                 Next
                             End Sub
        ' Started before Show because the wizard and the dialogs are modal. A Windows Forms timer
        ' still ticks inside their message loop, so it can answer them while Show or a click is
        ' blocked.
        uhr.Start()
        Try
            Formulare.Form1.Show()
            ' Warten blocks until the condition holds. While it waits, the timer finishes the
            ' wizard and any name entries the start asks for.
            Warten(Function() Not Programmstart)
            aktion(daten)
        Finally
            ' The timer is stopped and the paths are restored even when aktion throws.
            ' Programmstart is not put back here.
            uhr.Stop()
            strSystemPfad = altePfade(0)
            strSystemDatenPfad = altePfade(1)
        End Try
    End Sub

    <Fact>
    Public Sub Ansage_beim_Laufstart_erreicht_die_Sprachausgabe()
        ' Each run writes to a log in its own new folder, so text from an earlier run cannot
        ' satisfy the assertion below.
        Dim log As String = Path.Combine(NeuerOrdner(), "sprache.log")
        Environment.SetEnvironmentVariable("SPEECH_LOG", log)
        Try
            MitProgramm(Sub(daten)
                            Dim f1 As Form1 = Formulare.Form1
                            ' The path to a heat: show the drivers, select all of them, switch to
                            ' the race view, pick the first row of the race division and start.
                            ' Together these open the race screen.
                            f1.btn_Fahrer.PerformClick()
                            f1.btn_alle_Fahrer_auswählen.PerformClick()
                            f1.btn_Rennen.PerformClick()
                            f1.lsv_Renneinteilung_Namen.Items(0).Selected = True
                            f1.btn_Start.PerformClick()
                            ' Starting a heat is what triggers the announcement. Aborting it lets
                            ' Form1 close without a race still running.
                            Formulare.form_Rennbildschirm.btn_Lauf_starten.PerformClick()
                            Formulare.form_Rennbildschirm.btn_Lauf_abbrechen.PerformClick()
                            f1.Close()
                        End Sub)
            ' The log is read after MitProgramm has returned and Form1 is closed. The text must
            ' appear in it preceded by a "|".
            Assert.Contains("|An die Fahrzeuge", File.ReadAllText(log))
        Finally
            ' The variable is cleared in Finally so later tests do not write to this log.
            Environment.SetEnvironmentVariable("SPEECH_LOG", Nothing)
        End Try
    End Sub

    <Fact>
    Public Sub Soundprofil_und_Sensorsound_werden_gespeichert_und_geladen()
        Try
            MitProgramm(Sub(daten)
                            Dim f As form_soundeinstellungen = Formulare.form_soundeinstellungen
                            f.Show()
                            ' Duplicate the standard profile as "Eigen", map "Runde" to ende.wav, use it.
                            f.btn_duplizieren.PerformClick()
                            Assert.Equal("Eigen", f.cbo_Soundprofil.Text)
                            ' Row index 2 is the event that the assertions below store under
                            ' number 3. The saved line "3;ende.wav;Runde" and sounddatei(3) both
                            ' use that number.
                            f.lsv_Soundereignisse.Items(2).Selected = True
                            f.lst_Dateiliste.SelectedItem = "ende.wav"
                            f.btn_sub_neuzuordnen.PerformClick()
                            f.btn_Soundprofil_verwenden.PerformClick()
                            f.lst_Dateiliste.SelectedItem = "start.wav"
                            ' Deleting a file of the profile removes it from the profile's folder
                            ' under the data path, not only from the list.
                            f.btn_löschen.PerformClick()
                            Assert.False(File.Exists(Path.Combine(daten, "Sound", "Eigen", "start.wav")))
                            ' Sensor sound 1 from the Soundsensoren list.
                            f.cbo_Soundprofil.Text = "Soundsensoren"
                            f.lsv_Soundereignisse.Items(0).Selected = True
                            f.lst_Dateiliste.SelectedItem = "sensor.wav"
                            f.btn_sub_neuzuordnen.PerformClick()
                            ' OK writes the profile mapping file and fills the global sounddatei
                            ' array that the assertions read.
                            f.btn_OK.PerformClick()

                            Assert.Contains("3;ende.wav;Runde", File.ReadAllText(Path.Combine(daten, "Sound", "Eigen", "Soundzuordnungen.txt")))
                            Assert.Equal("ende.wav", sounddatei(3))
                            Assert.Equal("sensor.wav", sounddatei(sound_anzahl + 1))

                            Dim s As form_spracheinstellungen = Formulare.form_spracheinstellungen
                            s.Show()
                            s.rdb_Sprache.Checked = True
                            s.cbo_ergebnisse_vorlesen.SelectedIndex = 1
                            s.btn_OK.PerformClick()
                            Formulare.Form1.Close()

                            ' The settings file is read only after Form1 has closed, because it is
                            ' checked only after that close.
                            Dim ini As String = File.ReadAllText(Path.Combine(daten, "Einstellungen", "einstellungen.ini"))
                            Assert.Contains("[Soundpfad]#|#Eigen##", ini)
                            ' The sensor line carries its array index, here sound_anzahl + 1,
                            ' followed by the file name.
                            Assert.Contains("[Soundsensor]#|#" & (sound_anzahl + 1) & "##sensor.wav", ini)
                            Assert.Contains("##2##False##", ini)
                        End Sub)
        Finally
            ' These are shared globals. Resetting them in Finally keeps the "Eigen" profile, the
            ' sensor sound and the sound and speech switches out of later tests.
            strSoundKurzPfad = "Standard"
            sounddatei(sound_anzahl + 1) = ""
            sound = False : sprache = False : soundsprache = True : sprache_ergebnisse = True
        End Try
    End Sub

    <Fact>
    Public Sub Sounddatei_hinzufügen_nicht_aus_dem_Profilordner_und_gelöschtes_Profil_bleibt_gelöscht()
        ' A file outside the data folder, created empty, to be added to the profile.
        Dim klang As String = Path.Combine(NeuerOrdner(), "klang.wav")
        File.WriteAllBytes(klang, {})
        MitProgramm(Sub(daten)
                        Dim f As form_soundeinstellungen = Formulare.form_soundeinstellungen
                        f.Show()
                        f.btn_duplizieren.PerformClick()
                        ' Datei_öffnen answers the file-open dialog that the button shows with the
                        ' given path.
                        Datei_öffnen(AddressOf f.btn_sub_hinzufügen.PerformClick, klang)
                        Assert.True(File.Exists(Path.Combine(daten, "Sound", "Eigen", "klang.wav")))
                        Assert.Contains("klang.wav", f.lst_Dateiliste.Items.Cast(Of String))
                        ' A file of the profile's own folder is refused with a message, not copied onto itself.
                        Datei_öffnen(AddressOf f.btn_sub_hinzufügen.PerformClick, Path.Combine(daten, "Sound", "Eigen", "klang.wav"))
                        ' Assert.Single proves the refused add did not list the file a second
                        ' time.
                        Assert.Single(f.lst_Dateiliste.Items.Cast(Of String).Where(Function(d) d = "klang.wav"))
                        ' A file of the same name from another folder replaces the profile's copy.
                        Dim zweiter As String = Path.Combine(NeuerOrdner(), "klang.wav")
                        ' The one byte of content tells this copy apart from the empty first one
                        ' in the check below.
                        File.WriteAllBytes(zweiter, {1})
                        Datei_öffnen(AddressOf f.btn_sub_hinzufügen.PerformClick, zweiter)
                        Assert.Equal({CByte(1)}, File.ReadAllBytes(Path.Combine(daten, "Sound", "Eigen", "klang.wav")))
                        ' An edit in "Eigen", then the profile is deleted.
                        f.lsv_Soundereignisse.Items(2).Selected = True
                        f.lst_Dateiliste.SelectedItem = "klang.wav"
                        f.btn_sub_neuzuordnen.PerformClick()
                        ' A new profile under the name "Eigen" leaves the existing one's mapping as it is.
                        f.btn_Profil_neu.PerformClick()
                        ' The mapping still names klang.wav, so creating "Eigen" again did not
                        ' overwrite the existing profile.
                        Assert.Contains(";klang.wav;", File.ReadAllText(Path.Combine(daten, "Sound", "Eigen", "Soundzuordnungen.txt")))
                        ' A name with a folder part is refused, as on Windows.
                        ' Its message needs a timer of its own: the one above waits inside the OK it pressed.
                        Profilname = "..\Fremd"
                        MeldungenBestätigen(AddressOf f.btn_Profil_neu.PerformClick)
                        ' Restored at once so that any later name dialog is answered with "Eigen"
                        ' again.
                        Profilname = "Eigen"
                        ' The refused name would have pointed at a folder "Fremd" one level above
                        ' the sound folder, directly in the data folder. Its absence shows nothing
                        ' was created there.
                        Assert.False(Directory.Exists(Path.Combine(daten, "Fremd")))
                        f.btn_Profil_löschen.PerformClick()
                        f.btn_OK.PerformClick()
                        Formulare.Form1.Close()
                        ' Checked only after OK and the close of Form1, so the deletion persists
                        ' through them.
                        Assert.False(Directory.Exists(Path.Combine(daten, "Sound", "Eigen")))
                    End Sub)
    End Sub
End Class
