Imports System.Drawing
Imports System.Reflection

''' <summary>
''' The settings panel and the dialogs of the settings, race, hardware and info menus, started from
''' the program on a fresh data folder: settings profiles and what survives a restart, simulation
''' keys, colours, rotation scheme, setup wizard, update check, software maintenance, and what the
''' program hands to Windows (stand-in stubs/Windows on PATH: cmd, xdg-open and the links).
''' </summary>
Public Class EinstellungenTests
    Implements IDisposable

    ReadOnly altePfade() As String = {strSystemPfad, strSystemDatenPfad}
    ''' <summary>
    ''' Clone takes a copy of the key table, so edits the simulation dialog makes, in place or by
    ''' replacement, cannot reach the values Dispose writes back.
    ''' </summary>
    ReadOnly alteTasten() As Integer = CType(Taste_Sensorart.Clone(), Integer())
    ReadOnly altesSchema As String = wechselschema
    ''' <summary>
    ''' Only the parent folder exists at this point; the "daten" subfolder is left for the program's
    ''' first start to create.
    ''' </summary>
    ReadOnly daten As String = Path.Combine(NeuerOrdner(), "daten")
    ''' <summary>
    ''' Text of every message box the timer answered; tests assert it is empty, or check its count
    ''' and wording, to prove which messages appeared.
    ''' </summary>
    ReadOnly meldungen As New List(Of String)
    ''' <summary>The button that answers every message box (msgAusgabe) while the test runs.</summary>
    Dim knopf As String = "btn_ok"
    ''' <summary>
    ''' A Windows Forms timer ticks only while a message loop runs: inside a modal dialog, a message
    ''' box or Warten's DoEvents. It never ticks during plain test code.
    ''' </summary>
    ReadOnly uhr As New Timer With {.Interval = 50}

    Public Sub New()
        AddHandler uhr.Tick, Sub()
                                 ' ToList takes a snapshot because clicking or closing a box
                                 ' changes Application.OpenForms during the loop; hidden boxes are
                                 ' skipped.
                                 For Each m As form_msgAusgabe In Application.OpenForms.OfType(Of form_msgAusgabe).Where(Function(x) x.Visible).ToList()
                                     meldungen.Add(m.Hinweistext)
                                     Dim b As Button = DirectCast(m.Controls.Find(knopf, True).FirstOrDefault(), Button)
                                     ' If the box has no visible button named knopf (for example
                                     ' btn_ja on a box that only offers OK), it is closed instead,
                                     ' so no box is left blocking the test.
                                     If b IsNot Nothing AndAlso b.Visible Then b.PerformClick() Else m.Close()
                                 Next
                             End Sub
        ' It starts in the constructor, so message boxes raised during Starten are answered and
        ' recorded too.
        uhr.Start()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The most recently opened forms close first, so dialogs go before the forms that opened
        ' them; ToList is needed because closing changes OpenForms.
        For Each f As Form In Application.OpenForms.Cast(Of Form).Reverse().ToList()
            f.Close()
        Next
        uhr.Dispose()
        strSystemPfad = altePfade(0)
        strSystemDatenPfad = altePfade(1)
        Taste_Sensorart = alteTasten
        wechselschema = altesSchema
        ' The colour test switches Form1 to the dark scheme; resetting farben keeps later tests
        ' from building their forms with it.
        farben = 0
    End Sub

    ''' <summary>Starts the program on the test's data folder; the setup wizard of the first start is confirmed.</summary>
    Private Function Starten() As Form1
        ' The trailing "/" of the base directory is trimmed, so paths the program builds from
        ' strSystemPfad do not get a double separator.
        strSystemPfad = AppDomain.CurrentDomain.BaseDirectory.TrimEnd("/"c)
        strSystemDatenPfad = daten
        Erster_Start()
        ' After a form from My.Forms is closed and disposed, the next access creates a new
        ' instance, so a second Starten gets a fresh Form1 that reads everything back from disk.
        Return Formulare.Form1
    End Function

    ''' <summary>Answers the file dialog (dlg_Dateien_IO) that aktion opens with the given file name.</summary>
    Private Shared Sub Datei_wählen(aktion As Action, name As String)
        ' The file dialog is modal, so PerformClick in aktion blocks; MitAntwort's timer fills in
        ' the name and presses the execute button from inside that loop.
        MitAntwort(Of dlg_Dateien_IO)(aktion, Sub(d)
                                                  d.txt_Dateiname.Text = name
                                                  d.btn_IO_ausführen.PerformClick()
                                              End Sub)
    End Sub

    <Fact>
    Public Sub Einstellungsprofil_speichern_übersteht_Neustart_laden_und_löschen()
        Dim f As Form1 = Starten()
        f.btn_Einstellungen.PerformClick()
        ' After the restart box_Einstellungen is expected to be visible, which shows this
        ' start-panel choice was saved and applied.
        f.cbo_Programmstart.SelectedIndex = 5
        f.txt_Timeout.Text = "2.5"
        ' A sensor delay of a minute or more keeps its minutes.
        f.txt_Sensornachlauf.Text = "75"
        ' Setting Text alone does not take the values over; the private method that does this is
        ' called by name through reflection. The same applies at 75 and 78.
        Aufruf(f, "Zeitwerte_aus_Eingaben_übernehmen")
        f.cbo_Rennauswertung_nach.SelectedIndex = 1
        f.cbo_Laufende_Zeitrennen.SelectedIndex = 1
        f.chk_Tanken_ein_aus.Checked = True
        f.txt_Chaosstrafzeit.Text = "9"
        Aufruf(f, "txt_Chaosstrafzeit_Eingabe_Übernehmen")
        f.chk_Start_an_Ampel.Checked = True
        f.txt_wechseldauer.Text = "45"
        Aufruf(f, "txt_Wechseldauer_Eingabe_Übernehmen")
        Datei_wählen(Sub() f.ProfilSpeichernToolStripMenuItem.PerformClick(), "eigen")
        ' The name typed without an extension is saved with ".ini" under the Einstellungen folder
        ' of the data path.
        Assert.True(File.Exists(Path.Combine(daten, "Einstellungen", "eigen.ini")))
        ' Closing Form1 ends the program, which saves the active profile name along with the other
        ' settings.
        f.Close()

        f = Starten()
        ' The restart loads the last active profile, eigen.ini, rather than einstellungen.ini.
        Assert.Equal("eigen.ini", f.txt_einstellungsdatei.Text)
        Assert.True(f.box_Einstellungen.Visible)
        Assert.Equal({"2.5", "75", "9", "45"}, {f.txt_Timeout.Text, f.txt_Sensornachlauf.Text, f.txt_Chaosstrafzeit.Text, f.txt_wechseldauer.Text})
        Assert.Equal({1, 1}, {f.cbo_Rennauswertung_nach.SelectedIndex, f.cbo_Laufende_Zeitrennen.SelectedIndex})
        ' chk_Rundenzählung_neu_beginnen is never touched here, yet it is expected to be checked
        ' after the reload from eigen.ini.
        Assert.True(f.chk_Tanken_ein_aus.Checked AndAlso f.chk_Start_an_Ampel.Checked AndAlso f.chk_Rundenzählung_neu_beginnen.Checked)

        Datei_wählen(Sub() f.ProfilLadenToolStripMenuItem.PerformClick(), "einstellungen.ini")
        ' Loading einstellungen.ini brings back its values: a change duration of 30 and refuelling
        ' switched off.
        Assert.Equal({"30", "False"}, {f.txt_wechseldauer.Text, f.chk_Tanken_ein_aus.Checked.ToString()})
        MitAntwort(Of dlg_Dateien_löschen)(Sub() f.ProfilLöschenToolStripMenuItem.PerformClick(),
                                           Sub(d)
                                               d.lst_Dateinamen.SelectedItem = "eigen.ini"
                                               d.btn_löschen.PerformClick()
                                           End Sub)
        ' The delete dialog removes the selected profile from the disk, not just from its list.
        Assert.False(File.Exists(Path.Combine(daten, "Einstellungen", "eigen.ini")))
        Assert.Empty(meldungen)
    End Sub

    <Fact>
    Public Sub Simulationstasten_Farben_und_Wechselschema_aus_den_Menüs()
        Dim f As Form1 = Starten()
        MitAntwort(Of form_Hardwareeinstellungen_Simulation)(
            Sub() f.SimulationseinstellungenToolStripMenuItem.PerformClick(),
            Sub(d)
                ' Entry 6 is the seventh sensor, and the simulated key press assigns Q to it. The
                ' saved key line then reads 49 to 54 (Keys.D1 to D6) followed by 81, the value of
                ' Keys.Q.
                d.lsv_Sensoren.Items(6).Selected = True
                ' No real key reaches the form in a test, so its KeyDown handler is invoked
                ' directly with Keys.Q.
                Aufruf(d, "form_KeyDown", d, New KeyEventArgs(Keys.Q))
                d.Button2.PerformClick()
            End Sub)
        MitAntwort(Of form_Farben)(Sub() f.FarbmenüToolStripMenuItem.PerformClick(),
                                   Sub(d)
                                       d.btn_dunkel.PerformClick()
                                       d.btn_OK.PerformClick()
                                   End Sub)
        ' The dark colour scheme sets Form1's background to ARGB 255, 50, 50, 50.
        Assert.Equal(Color.FromArgb(255, 50, 50, 50), f.BackColor)
        MitAntwort(Of Form_Wechselschema)(Sub() f.EinstellungenZumRennmodusToolStripMenuItem.PerformClick(),
                                          Sub(d)
                                              ' The fields are cleared first so that typing 0 to 6
                                              ' cannot collide with old entries, which the dialog
                                              ' would reject as duplicates.
                                              d.btn_Eingaben_löschen.PerformClick()
                                              Dim felder() As TextBox = {d.txt_neu_1, d.txt_neu_2, d.txt_neu_3, d.txt_neu_4, d.txt_neu_5, d.txt_neu_6, d.txt_neu_7}
                                              For i = 0 To 6
                                                  felder(i).Text = CStr(i)
                                              Next
                                              d.btn_OK.PerformClick()
                                          End Sub)
        ' The fields receive 0 to 6 in order, but the stored scheme reads "6543210", the entries
        ' in reverse field order.
        Assert.Equal("6543210", wechselschema)
        ' Confirming the rotation dialog also switches Form1 to the race panel.
        Assert.True(f.box_Rennen.Visible)
        f.Close()

        Assert.Contains("{Tasten}49#50#51#52#53#54#81#", File.ReadAllText(Path.Combine(daten, "LapTimer.zms")))
        Dim ini As String = File.ReadAllText(Path.Combine(daten, "Einstellungen", "einstellungen.ini"))
        ' ToArgb of (255, 50, 50, 50) is 0xFF323232, which as a signed Int32 is -13487566. The ini
        ' line is therefore expected to contain "##-13487566##" after the scheme value 2.
        Assert.Contains("[Farben]#|#2##" & Color.FromArgb(255, 50, 50, 50).ToArgb() & "##", ini)
        Assert.Contains("##6543210##", ini)
        Assert.Empty(meldungen)
    End Sub

    <Fact>
    Public Sub Einrichtungsassistent_aus_dem_Boxdialog_wählt_die_Messhardware()
        Dim f As Form1 = Starten()
        ' Confirmation boxes from now on are answered with yes; Assert.Single below shows exactly
        ' one message box appeared.
        knopf = "btn_ja"
        ' The outer MitAntwort watches for the wizard while the inner one answers the AT2560
        ' dialog whose menu item leads to it.
        MitAntwort(Of form_erster_Programmstart)(
            Sub()
                MitAntwort(Of form_Hardwareeinstellungen_AT2560)(
                    Sub() f.AT2560USBEinstellungenToolStripMenuItem.PerformClick(),
                    Sub(d) d.EinrichtungsassitentStartenToolStripMenuItem.PerformClick())
                ' The wizard is opened later by Form1's timer, not by the menu click. Without this
                ' wait the outer action would return, and its answering timer would be disposed
                ' before the wizard showed.
                Warten(Function() Not f.tmr_Einrichtungsassi_starten.Enabled)
            End Sub,
            Sub(w)
                w.rdb_Simulation.Checked = True
                w.btn_Fertig.PerformClick()
            End Sub)
        ' Picking simulation in the wizard sets Messhardware to 0 and checks the matching menu
        ' item.
        Assert.Equal(0, Messhardware)
        Assert.True(f.SimulationToolStripMenuItem.Checked)
        Assert.Single(meldungen)
    End Sub

    <Fact>
    Public Sub Updateprüfung_liest_die_Versionsdatei_der_eingestellten_Adresse()
        ' This test does not use Starten; it changes the data path itself and restores it in
        ' Finally.
        Dim alterPfad As String = strSystemDatenPfad
        Dim ordner As String = NeuerOrdner()
        strSystemDatenPfad = ordner
        Dim server As String = NeuerOrdner()
        ' The version file ends with CRLF; the label is still expected to show exactly "9.9.9".
        File.WriteAllText(Path.Combine(server, "laptimer_version.zms"), "9.9.9" & vbCrLf)
        Dim einstellungen = taldeNor.My.MySettings.Default
        Try
            einstellungen("Updateadresse") = New Uri(server & "/").AbsoluteUri
            Dim u As form_Updateinformation = Formulare.form_Updateinformation
            u.Programmstart = False
            u.Show()
            u.btn_prüfen.PerformClick()
            Assert.Equal("9.9.9", u.lbl_version_neu.Text)
            Assert.StartsWith("Es liegt eine neue Version", u.lbl_Versionshinweis.Text)
            ' The "fehlt" subfolder does not exist, so reading fails and the form reports no
            ' connection instead of throwing.
            einstellungen("Updateadresse") = New Uri(Path.Combine(server, "fehlt") & "/").AbsoluteUri
            u.btn_prüfen.PerformClick()
            Assert.StartsWith("Keine Verbindung", u.lbl_Versionshinweis.Text)
            u.Close()
        Finally
            ' Updateadresse is set back to a fixed address, not to the value it held before this
            ' test.
            einstellungen("Updateadresse") = "https://download.example/download/"
            strSystemDatenPfad = alterPfad
        End Try
    End Sub

    <Fact>
    Public Sub Softwarewartung_setzt_die_gewählten_Ordner_beim_nächsten_Start_zurück()
        Dim f As Form1 = Starten()
        ' The default track file comes from the first start; the file under Fahrer is written by
        ' the test and belongs to a folder not chosen for reset.
        Dim strecke As String = Path.Combine(daten, "Strecken", "Standardstrecke.str")
        Dim fahrer As String = Path.Combine(daten, "Fahrer", "eigene.lst")
        File.WriteAllText(fahrer, "bleibt")
        ' The maintenance confirmation is answered with yes; that box is the first of the two
        ' messages counted below.
        knopf = "btn_ja"
        MitAntwort(Of form_Softwarewartung)(Sub() f.SoftwarewartungToolStripMenuItem.PerformClick(),
                                            Sub(w)
                                                w.chk_einzelneVerzeichnisse.Checked = True
                                                w.chk_Strecken.Checked = True
                                                w.btn_ok.PerformClick()
                                            End Sub)
        ' Confirming maintenance ends the program, and the track file is already deleted before
        ' the restart.
        Assert.True(f.IsDisposed)
        Assert.False(File.Exists(strecke))
        ' After its first line, the reset file lists exactly the chosen folder, as "Strecken;T".
        Assert.Equal({"Strecken;T"}, File.ReadAllLines(Path.Combine(daten, "LapTimerReset.zms")).Skip(1))

        ' The next start processes and deletes the reset file, recreates the default track, and
        ' leaves the Fahrer folder untouched; its notice is the second message.
        f = Starten()
        Assert.False(File.Exists(Path.Combine(daten, "LapTimerReset.zms")))
        Assert.True(File.Exists(strecke) AndAlso File.Exists(fahrer))
        Assert.Equal(2, meldungen.Count)
        Assert.StartsWith("Die ausgewählten Speicherverzeichnisse", meldungen(1))
    End Sub

    <Fact>
    Public Sub Info_Änderungsnachweis_Treiberinstaller_und_Hilfe_geben_an_Windows_weiter()
        ' The stub folder sits five levels above the test output. It is put in front of PATH with
        ' ":" (the Unix separator), so the program's calls to cmd and xdg-open find the stubs,
        ' which log to WINDOWS_LOG.
        Dim ersatz As String = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", "..", "stubs", "Windows"))
        Dim log As String = Path.Combine(NeuerOrdner(), "windows.log")
        Dim alterPATH As String = Environment.GetEnvironmentVariable("PATH")
        Dim alterOrdner As String = Environment.CurrentDirectory
        Environment.SetEnvironmentVariable("PATH", ersatz & ":" & alterPATH)
        Dim alterLog As String = Environment.GetEnvironmentVariable("WINDOWS_LOG")
        Environment.SetEnvironmentVariable("WINDOWS_LOG", log)
        Try
            Dim f As Form1 = Starten()
            ' The working directory becomes strSystemPfad, where the expected xdg-open entry
            ' locates Releasenotes.pdf.
            Environment.CurrentDirectory = strSystemPfad
            MitAntwort(Of dlg_Information)(Sub() f.ProgramminformationToolStripMenuItem.PerformClick(),
                                           Sub(d)
                                               ' The labels' Click handlers are private, so they
                                               ' are invoked by name with their label as sender.
                                               Aufruf(d, "Label4_Click", d.Label4, EventArgs.Empty)
                                               Aufruf(d, "Label8_Click", d.Label8, EventArgs.Empty)
                                               d.Close()
                                           End Sub)
            MitAntwort(Of form_Updateinformation)(Sub() f.UpdateinformationToolStripMenuItem.PerformClick(),
                                                  Sub(u)
                                                      u.btn_internet.PerformClick()
                                                      u.Close()
                                                  End Sub)
            f.ÄnderungsnachweisToolStripMenuItem.PerformClick()

            Dim hinweis As String = "", hilfe As String = ""
            MitAntwort(Of form_Treiberinstaller)(
                Sub() f.TreiberInstallierenToolStripMenuItem.PerformClick(),
                Sub(t)
                    t.WindowsVersionAnzeigenToolStripMenuItem.PerformClick()
                    t.GerätemanagerÖffnenToolStripMenuItem.PerformClick()
                    ' For the first driver in the list, installing shows a dialog saying no
                    ' installation is needed.
                    t.lsv_Treiberliste.Items(0).Selected = True
                    MitAntwort(Of dlg_Treiberinstallation_nicht_automatisch)(
                        Sub() t.btn_installieren.PerformClick(),
                        Sub(d)
                            hinweis = d.lbl_hinweistext.Text
                            d.Close()
                        End Sub)
                    MitAntwort(Of form_Hilfe)(Sub() t.HilfeToolStripMenuItem.PerformClick(),
                                              Sub(h)
                                                  hilfe = h.txt_Hilfetext.Text
                                                  h.Close()
                                              End Sub)
                    t.Close()
                End Sub)
            Assert.StartsWith("Keine Installation nötig", hinweis)
            Assert.StartsWith("Treiberinstaller", hilfe)

            ' The stubs run as separate processes, so the log is polled until at least six lines
            ' exist, one per expected call.
            Warten(Function() File.Exists(log) AndAlso File.ReadAllLines(log).Length >= 6)
            Dim zeilen As String = File.ReadAllText(log)
            Assert.Contains("https://laptimer.contoso.example", zeilen)
            Assert.Contains("https://download.example/?page_id=140", zeilen)
            Assert.Contains("mailto: info@contoso.example", zeilen)
            Assert.Contains("xdg-open " & Path.Combine(strSystemPfad, "Releasenotes.pdf"), zeilen)
            Assert.Contains("cmd /c Winver", zeilen)
            Assert.Contains("cmd /c devmgmt.msc", zeilen)
            Assert.Empty(meldungen)
        Finally
            ' PATH, WINDOWS_LOG and the working directory are process-wide, so they are restored
            ' even when an assertion fails.
            Environment.SetEnvironmentVariable("PATH", alterPATH)
            Environment.SetEnvironmentVariable("WINDOWS_LOG", alterLog)
            Environment.CurrentDirectory = alterOrdner
        End Try
    End Sub

    ''' <summary>
    ''' Values from 10 to 999 are kept; anything outside falls back to 30. For example, "5" and
    ''' "1000" both become 30, and the text box is rewritten to match.
    ''' </summary>
    <Theory>
    <InlineData("5", 30)>
    <InlineData("10", 10)>
    <InlineData("999", 999)>
    <InlineData("1000", 30)>
    Public Sub Wechseldauer_gilt_von_10_bis_999_sonst_30(eingabe As String, erwartet As Integer)
        Dim f As Form1 = Formulare.Form1
        f.txt_wechseldauer.Text = eingabe
        Aufruf(f, "txt_Wechseldauer_Eingabe_Übernehmen")
        Assert.Equal(erwartet, wechseldauer)
        Assert.Equal(CStr(erwartet), f.txt_wechseldauer.Text)
        ' The form is disposed so the next test's access to Formulare.Form1 creates a new
        ' instance.
        f.Dispose()
    End Sub

    <Fact>
    Public Sub Wechselschema_nimmt_nur_die_Ziffern_0_bis_6_je_einmal()
        ' Setting a My.Forms default instance to Nothing disposes it, so the next access builds a
        ' new dialog with empty fields.
        Formulare.Form_Wechselschema = Nothing
        Dim w As Form_Wechselschema = Formulare.Form_Wechselschema
        w.txt_neu_1.Text = "7"
        w.txt_neu_2.Text = "3"
        w.txt_neu_3.Text = "3"
        Assert.Equal({"", "3", ""}, {w.txt_neu_1.Text, w.txt_neu_2.Text, w.txt_neu_3.Text})
        ' "7" is cleared without any message, while the second "3" is cleared and reported as
        ' already in the scheme, so only one message is recorded.
        Assert.Equal({"Nummer bereits im Wechselschema vorhanden"}, meldungen)
        w.Dispose()
    End Sub
End Class
