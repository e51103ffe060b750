Imports System.Diagnostics
Imports System.Runtime.InteropServices
Imports System.Threading

''' <summary>
''' The control unit "CU": the licence check and its dialog, the CU settings dialog against the CU
''' stand-in (stubs/CU on a socat pseudo-terminal pair) and, behind the licence, a CU heat.
''' </summary>
Public Class CUTests

    ''' <summary>
    ''' The CU stand-in on a fresh socat pair: Programm is the end the program opens.
    ''' </summary>
    Friend Class CUErsatz
        Implements IDisposable

        ''' <summary>
        ''' A fresh folder for each CU process; Dispose deletes it together with the socat links.
        ''' </summary>
        Public ReadOnly Ordner As String = NeuerOrdner()
        ''' <summary>
        ''' The program's end of the pair; the other end, "geraet", belongs to CU.exe.
        ''' </summary>
        Public ReadOnly Programm As String = Path.Combine(Ordner, "cu")
        Private ReadOnly socat As Process
        Private ReadOnly gerät As Process
        ''' <summary>
        ''' Filled by the output handler on another thread; every read and write is under SyncLock.
        ''' </summary>
        Private ReadOnly zeilen As New List(Of String)

        Public Sub New()
            ' Must come before the program opens any port, so it runs before socat and CU.exe are
            ' started.
            Pty_als_seriellen_Port_zulassen()
            socat = Process.Start(New ProcessStartInfo("socat", "pty,raw,echo=0,link=" & Programm & " pty,raw,echo=0,link=" & Path.Combine(Ordner, "geraet")) With {.UseShellExecute = False})
            ' Warten's default timeout is 10 s; its result is not checked, and a missing link
            ' shows up later as a failed start.
            Warten(Function() File.Exists(Programm) And File.Exists(Path.Combine(Ordner, "geraet")))
            ' CU.exe is taken from the test's base directory and given its end of the pair plus a
            ' further argument, 200.
            Dim start As New ProcessStartInfo("mono", """" & Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "CU.exe") & """ """ & Path.Combine(Ordner, "geraet") & """ 200") With {
                .UseShellExecute = False, .RedirectStandardInput = True, .RedirectStandardOutput = True}
            gerät = Process.Start(start)
            AddHandler gerät.OutputDataReceived, Sub(s, e)
                                                     ' Lines of Nothing, which mark the end of output,
                                                     ' are skipped so Hat and Zustand see real lines
                                                     ' only.
                                                     If e.Data IsNot Nothing Then SyncLock zeilen : zeilen.Add(e.Data) : End SyncLock
                                                 End Sub
            gerät.BeginOutputReadLine()
            ' If the process never prints "bereit", the object never reaches the caller's Using,
            ' so it cleans up here before throwing.
            If Not Warten(Function() Hat("bereit")) Then
                Dispose()
                Throw New InvalidOperationException("CU stand-in did not start")
            End If
        End Sub

        ''' <summary>
        ''' Matches whole lines only, unlike Kasten.Hat, which searches for a substring.
        ''' </summary>
        Public Function Hat(zeile As String) As Boolean
            SyncLock zeilen
                Return zeilen.Contains(zeile)
            End SyncLock
        End Function

        Public Sub Befehl(text As String)
            gerät.StandardInput.WriteLine(text)
        End Sub

        ''' <summary>The stand-in's state line ("zustand tank=… ampel=… position=… runden=…").</summary>
        Public Function Zustand() As String
            ' Taken before the command is sent, so any older "zustand" line is skipped and only
            ' the reply to this request counts.
            Dim anzahl As Integer
            SyncLock zeilen : anzahl = zeilen.Count : End SyncLock
            Befehl("zustand")
            Dim antwort As String = ""
            Warten(Function()
                       SyncLock zeilen
                           antwort = zeilen.Skip(anzahl).FirstOrDefault(Function(z) z.StartsWith("zustand"))
                       End SyncLock
                       Return antwort IsNot Nothing
                   End Function)
            ' Stays Nothing when no reply comes within the default 10 s.
            Return antwort
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            ' Writing "ende" can fail if the process has already exited; that is ignored so the
            ' rest of the cleanup still runs.
            Try
                Befehl("ende")
            Catch
            End Try
            If Not gerät.WaitForExit(3000) Then gerät.Kill()
            If Not socat.HasExited Then socat.Kill()
            socat.WaitForExit(3000)
            ' Recursive delete removes the folder with both pseudo-terminal links in it.
            Directory.Delete(Ordner, True)
        End Sub
    End Class

    ''' <summary>
    ''' "__Internal" binds the call to the running Mono runtime itself.
    ''' </summary>
    <DllImport("__Internal")>
    Private Shared Sub mono_dllmap_insert(bild As IntPtr, dll As String, funktion As String, ziel_dll As String, ziel_funktion As String)
    End Sub

    ''' <summary>
    ''' Process-wide guard; a repeated call does not insert the mappings again.
    ''' </summary>
    Private Shared pty_zugelassen As Boolean = False

    ''' <summary>
    ''' Mono sets the modem lines when it opens a serial port, which a pseudo-terminal has not
    ''' ("Inappropriate ioctl for device"). For the tests that one call is mapped to isatty, which
    ''' succeeds on any terminal. Must come before the process opens its first serial port.
    ''' </summary>
    Friend Shared Sub Pty_als_seriellen_Port_zulassen()
        If pty_zugelassen Then Exit Sub
        ' A zero image pointer makes the mapping apply to every assembly.
        mono_dllmap_insert(IntPtr.Zero, "MonoPosixHelper", "set_signal", "libc.so.6", "isatty")
        ' Without function names the entry maps the library as a whole, so MonoPosixHelper's other
        ' functions are still looked up in libMonoPosixHelper.so.
        mono_dllmap_insert(IntPtr.Zero, "MonoPosixHelper", Nothing, "libMonoPosixHelper.so", Nothing)
        pty_zugelassen = True
    End Sub

    ''' <summary>
    ''' Polls bis every 20 ms until it holds or the time runs out, and returns False on timeout.
    ''' DoEvents keeps the WinForms message loop running on the test thread, so timers, port events
    ''' and dialogs go on while waiting; Warten(Function() False, 1) is therefore a one-second pause
    ''' that still pumps messages.
    ''' </summary>
    Friend Shared Function Warten(bis As Func(Of Boolean), Optional sekunden As Double = 10) As Boolean
        Dim ende As Date = Date.Now.AddSeconds(sekunden)
        Do Until bis()
            If Date.Now > ende Then Return False
            Application.DoEvents()
            Thread.Sleep(20)
        Loop
        Return True
    End Function

    ''' <summary>Runs aktion and answers its message boxes with OK, keeping their texts.</summary>
    Private Shared Sub Meldungen(texte As List(Of String), aktion As Action)
        ' Every message box raised during aktion is answered with OK, and its text is kept for the
        ' test to check.
        MitAntwort(Of form_msgAusgabe)(aktion, Sub(m)
                                                   texte.Add(m.Hinweistext)
                                                   m.btn_ok.PerformClick()
                                               End Sub)
    End Sub

    ''' <summary>
    ''' Set by Form1_laden and restored by Form1_schließen, so each test that loads Form1 must close
    ''' it.
    ''' </summary>
    Private alterPfad, alterSystemPfad As String
    Private alteHardware As Integer

    ''' <summary>Form1 on a fresh data folder (from the files beside the tests), no setup wizard.</summary>
    Private Sub Form1_laden()
        alterPfad = strSystemDatenPfad
        alterSystemPfad = strSystemPfad
        alteHardware = Messhardware
        strSystemDatenPfad = Path.Combine(NeuerOrdner(), "daten")
        ' TrimEnd strips the trailing separator that BaseDirectory ends with.
        strSystemPfad = AppDomain.CurrentDomain.BaseDirectory.TrimEnd("/"c, "\"c)
        Programmstart = False
        Dim texte As New List(Of String)
        ' Showing Form1 is expected to raise no message box at all; any text collected fails the
        ' assertion.
        Meldungen(texte, Sub() Formulare.Form1.Show())
        Assert.Empty(texte)
    End Sub

    Private Sub Form1_schließen()
        ' Race screens are closed first, then Form1; ToList copies the list because closing
        ' changes OpenForms.
        For Each offen In Application.OpenForms.OfType(Of form_Rennbildschirm).ToList
            offen.Close()
        Next
        Formulare.Form1.Close()
        ' Taken before the path is restored; the folder above it, made by NeuerOrdner, is deleted
        ' at the end.
        Dim daten As String = strSystemDatenPfad
        strSystemDatenPfad = alterPfad
        strSystemPfad = alterSystemPfad
        Messhardware = alteHardware
        CU_Lizenz_gültig = False
        rennstatus = "kein"
        Directory.Delete(Path.GetDirectoryName(daten), True)
    End Sub

    <Fact>
    Public Sub CU_wählen_lehnt_den_Schlüssel_ab_und_der_Rennstart_verweigert_CU()
        Form1_laden()
        Try
            Dim texte As New List(Of String)
            Dim offen_nach_OK As Boolean
            MitAntwort(Of form_CU_Lizenz)(
                Sub() Formulare.Form1.DigitalrennbahnMitCarreraCUToolStripMenuItem.PerformClick(),
                Sub(f)
                    ' A key the program must refuse; after OK the dialog is expected to stay open
                    ' with a message.
                    f.txt_LizenzTeil1.Text = "ABCDEF"
                    f.txt_LizenzTeil2.Text = "123456"
                    f.txt_LizenzTeil3.Text = "ABCDEF"
                    f.txt_LizenzTeil4.Text = "123456"
                    Meldungen(texte, Sub() f.btn_OK.PerformClick())
                    offen_nach_OK = f.Visible
                    f.btn_löschen.PerformClick()
                    f.Button1.PerformClick()
                End Sub)
            ' Exactly one message is expected from OK.
            Assert.Equal({"Bitte gebe eine gültige Lizenz ein."}, texte)
            Assert.True(offen_nach_OK)
            Assert.False(CU_Lizenz_gültig)
            Assert.Equal("", CU_Lizenz)
            Assert.Equal(2, Messhardware)
            Assert.Equal("Lizenz ungültig!", Formulare.Form1.lbl_Hardwareart.Text)

            ' Even with the heat planned, the start is expected to be refused with the licence
            ' message.
            Lauf_einteilen()
            Meldungen(texte, Sub() Formulare.Form1.btn_Start.PerformClick())
            Assert.Equal("Rennen nicht möglich! Bitte erst Lizenzschlüssel eingeben.", texte.Last)
        Finally
            Form1_schließen()
        End Try
    End Sub

    ''' <summary>Picks the digital cars 4 and 5, shows the race panel and selects heat 1.</summary>
    Private Sub Lauf_einteilen()
        Dim f As Form1 = Formulare.Form1
        f.btn_Fahrzeuge.PerformClick()
        ' The car with text "4" is selected and the choose button is clicked twice.
        f.lsv_FahrzeugGrundliste.Items.Cast(Of ListViewItem).First(Function(z) z.Text = "4").Selected = True
        f.btn_Fz_auswählen.PerformClick()
        f.btn_Fz_auswählen.PerformClick()
        f.btn_Rennen.PerformClick()
        f.lsv_Renneinteilung_Namen.Items(0).Selected = True
    End Sub

    <Fact>
    Public Sub CU_Einstellungen_arbeiten_mit_der_CU()
        ' This test works with the CU dialog alone and does not load Form1 on a fresh data folder.
        Using cu As New CUErsatz
            Dim f As form_Hardwareeinstellungen_CU = Formulare.form_Hardwareeinstellungen_CU
            Dim alterPort As String = COM_Port_digital
            Try
                f.Show()
                f.ToolStripComboBox2.Items.Add(cu.Programm)
                ' Choosing the port in the combo box is what opens SerialPort_cu.
                f.ToolStripComboBox2.SelectedItem = cu.Programm
                Assert.True(Formulare.Form1.SerialPort_cu.IsOpen)
                Assert.True(Warten(Function() f.lbl_Firmware.Text = "0CU-ERSATZ"))
                ' Status replies: fuel of car n is Asc(character) - 47, the stand-in sends Chr(48 + fuel).
                cu.Befehl("tank 3 5")
                Assert.True(Warten(Function() f.lbl_Tankwert3.Text = "6" And f.lbl_Tankwert1.Text = "16"))

                f.btn_Abfrage_Stop.PerformClick()
                ' A one-second pause lets replies already under way arrive; the count taken
                ' afterwards must then not grow for another second.
                Warten(Function() False, 1)
                Dim angezeigt As Integer = f.lsb_CU_Antwort.Items.Count
                Warten(Function() False, 1)
                Assert.Equal(angezeigt, f.lsb_CU_Antwort.Items.Count)
                f.btn_Abfrage_Start.PerformClick()
                ' Growth again after Start shows the polling resumed.
                Assert.True(Warten(Function() f.lsb_CU_Antwort.Items.Count > angezeigt))

                f.btn_Startsignal.PerformClick()
                Assert.True(Warten(Function() f.pic_ampel5.ImageLocation IsNot Nothing AndAlso f.pic_ampel5.ImageLocation.EndsWith("rot_an.gif")))
                f.btn_Reset.PerformClick()
                ' After the reset, car 3's tank reads "16" again and the light is expected off.
                Assert.True(Warten(Function() f.lbl_Tankwert3.Text = "16" And f.pic_ampel5.ImageLocation.EndsWith("rot_aus.gif")))

                cu.Befehl("runde 2")
                ' One reported crossing of car 2 is expected to show as lap count "1".
                Assert.True(Warten(Function() f.lbl_Zähler2.Text = "1"))

                f.CUBefehleSendenToolStripMenuItem.PerformClick()
                f.txt_Befehl.Text = "6"
                f.txt_Daten.Text = "2"
                f.txt_Wert.Text = "4"
                f.btn_Befehl_erstellen.PerformClick()
                Dim befehl As String = ""
                ' The same inputs plus "1" are passed to CU_Befehl_berechnen, which writes the
                ' expected command into befehl; the dialog's built command must match it.
                CU_Befehl_berechnen("6", "2", "4", "1", befehl)
                Assert.Equal(befehl, f.txt_J_Befehl.Text)
                f.btn_senden.PerformClick()
                f.txt_Runden.Text = "37"
                f.btn_Runden_senden.PerformClick()
                ' The trailing space keeps "runden=37" from matching a longer number such as 370.
                Assert.True(Warten(Function() cu.Zustand().Contains("runden=37 ")))
                Dim zustand As String = cu.Zustand()
                Assert.Contains("position=0,0,4,", zustand)
                Assert.Contains("runden=37 ", zustand)
            Finally
                ' Cancels the dialog and puts the port globals back even when an assertion failed.
                f.btn_abbrechen.PerformClick()
                Formulare.Form1.SerialPort_cu.Close()
                COM_Port_digital = alterPort
                digitalport_geöffnet = False
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub Hinter_der_Lizenz_läuft_ein_CU_Lauf_mit_Runden_und_Tank_von_der_CU()
        Using cu As New CUErsatz
            ' The CU process is started before Form1, so its link exists when the program opens
            ' the port.
            Form1_laden()
            Dim alterPort As String = COM_Port_digital
            Try
                Dim f As Form1 = Formulare.Form1
                CU_Lizenz_gültig = True
                COM_Port_digital = cu.Programm
                f.DigitalrennbahnMitCarreraCUToolStripMenuItem.PerformClick()
                Assert.EndsWith(" CU", f.lbl_Hardwareart.Text)
                Assert.True(Warten(Function() f.SerialPort_cu.IsOpen))
                Lauf_einteilen()

                ' Tank check: polls for 2 s, then opens the race screen, which fills the tanks.
                f.btn_Start.PerformClick()
                Assert.True(Warten(Function() Application.OpenForms.OfType(Of form_Rennbildschirm).Any(Function(x) x.Visible)))
                ' The tank check is expected to leave CU_pitlane set.
                Assert.True(CU_pitlane)
                Dim r As form_Rennbildschirm = Formulare.form_Rennbildschirm
                Assert.True(Warten(Function() cu.Hat("empfangen ""=101$")))

                ' Start key twice (the second after 3 s), then the CU counts down to green.
                r.btn_Lauf_starten.PerformClick()
                Assert.True(Warten(Function() r.watch.IsRunning))

                ' Sent as Chr(57), read as 57 - 47 = 10, which is the fill level asserted below.
                cu.Befehl("tank 1 9")
                For runde = 0 To 2
                    cu.Befehl("runde 1")
                    ' Three and a half seconds between crossings give the lap time that InRange
                    ' checks with a tolerance of 0.3 s either way.
                    Warten(Function() False, 3.5)
                Next
                ' The first crossing starts the clock, the next two are laps of about 3.5 s.
                Assert.Equal("2", r.lbl_zähler1.Text)
                Assert.Equal(3, Rennen(1).Timestamp.Count)
                Assert.InRange(Rennen(1).Rundenzeit(2).TotalSeconds, 3.2, 3.8)
                ' The leading and trailing spaces match exactly the value 2.
                Assert.Contains(" runden=2 ", cu.Zustand())
                Assert.Equal(10, Rennen(1).Fahrzeug.Füllstand)
                Assert.Equal("10", r.lbl_tank1.Text)

                r.btn_Lauf_abbrechen.PerformClick()
                ' Aborting the heat is expected to set the race status to "laufabbruch".
                Assert.Equal("laufabbruch", rennstatus)
            Finally
                Form1_schließen()
                COM_Port_digital = alterPort
                digitalport_geöffnet = False
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub Öffnet_der_CU_Port_nicht_wird_der_Lauf_ohne_Ausnahme_abgebrochen()
        Using cu As New CUErsatz
            Form1_laden()
            Dim alterPort As String = COM_Port_digital
            Dim ausnahmen As New List(Of Exception)
            ' Collects exceptions the WinForms message loop reports through
            ' Application.ThreadException, so a failing port open shows up in a list instead of an
            ' error dialog.
            Dim fangen As New ThreadExceptionEventHandler(Sub(s, e) ausnahmen.Add(e.Exception))
            AddHandler Application.ThreadException, fangen
            Try
                Dim f As Form1 = Formulare.Form1
                CU_Lizenz_gültig = True
                COM_Port_digital = cu.Programm
                f.DigitalrennbahnMitCarreraCUToolStripMenuItem.PerformClick()
                Assert.True(Warten(Function() f.SerialPort_cu.IsOpen))
                Lauf_einteilen()
                ' The tank check still reaches the CU; the race screen then cannot open its port.
                f.btn_Start.PerformClick()
                ' Changed after the start click, so only the race screen's attempt to open the
                ' port uses the missing link.
                COM_Port_digital = cu.Programm & "-fehlt"
                Dim texte As New List(Of String)
                ' The wait ends once a message was answered, Form1 is enabled again and no race
                ' screen is left; a timeout leaves the list for the assertions to fail on.
                Meldungen(texte, Sub() Warten(Function() texte.Count > 0 AndAlso f.Enabled AndAlso Not Application.OpenForms.OfType(Of form_Rennbildschirm).Any()))
                Assert.Equal({"Die ControlUnit konnte nicht erreicht werden, bitte prüfe, ob das USB-Kabel eingesteckt ist."}, texte)
                Assert.Empty(ausnahmen)
                Assert.True(f.Enabled)
                Assert.Empty(Application.OpenForms.OfType(Of form_Rennbildschirm))
            Finally
                ' The event is shared across the process, so the handler is removed, or later
                ' tests would keep adding to this list.
                RemoveHandler Application.ThreadException, fangen
                Form1_schließen()
                COM_Port_digital = alterPort
                digitalport_geöffnet = False
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub Nach_dem_CU_Dialog_wird_die_CU_nicht_weiter_abgefragt()
        Using cu As New CUErsatz
            Form1_laden()
            Dim alterPort As String = COM_Port_digital
            Try
                Dim f As Form1 = Formulare.Form1
                CU_Lizenz_gültig = True
                MitAntwort(Of form_Hardwareeinstellungen_CU)(
                    Sub() f.CarreraControlUnitEinstellungenToolStripMenuItem.PerformClick(),
                    Sub(d)
                        d.ToolStripComboBox2.Items.Add(cu.Programm)
                        d.ToolStripComboBox2.SelectedItem = cu.Programm
                        d.btn_ok.PerformClick()
                    End Sub)
                ' Replies still under way are dropped; a dialog that went on polling would pile up
                ' new ones that the race screen later reads one per tick.
                Warten(Function() False, 0.5)
                f.SerialPort_cu.DiscardInBuffer()
                Warten(Function() False, 1)
                ' Zero bytes after one more second show that no new replies arrived once the
                ' dialog was closed.
                Assert.Equal(0, f.SerialPort_cu.BytesToRead)
            Finally
                Form1_schließen()
                COM_Port_digital = alterPort
                digitalport_geöffnet = False
            End Try
        End Using
    End Sub

End Class
