Imports System.Diagnostics
Imports System.Runtime.InteropServices
Imports System.Drawing
Imports System.Text
Imports System.Reflection

''' <summary>
''' Mono 6.8 sets the DTR line when it opens a port. A pseudo-terminal has no modem lines, and
''' current kernels answer ENOTTY, which this Mono takes for an error, so no pseudo-terminal opens.
''' Before the first port is opened, that one call is mapped to getpid (a number above 0, "done").
''' Programs started by hand get the same from a Mono config (README).
''' </summary>
Public Module Pseudoterminal
    ''' <summary>
    ''' Declaring the library as "__Internal" makes Mono resolve the function from the running
    ''' runtime itself, so the test process can change how the runtime's own native calls are bound.
    ''' </summary>
    Private Declare Ansi Sub mono_dllmap_insert Lib "__Internal" (bild As IntPtr, dll As String, funktion As String, zieldll As String, zielfunktion As String)
    ''' <summary>
    ''' Guards against inserting the mapping twice; it is process-wide, so one insert covers every
    ''' box created later.
    ''' </summary>
    Private eingerichtet As Boolean = False

    Public Sub als_seriellen_Port_erlauben()
        If eingerichtet Then Exit Sub
        ' A zero image pointer makes the mapping apply to every assembly rather than one, so the
        ' serial port code of the framework picks it up as well.
        mono_dllmap_insert(IntPtr.Zero, "MonoPosixHelper", "set_signal", "libMonoPosixHelper.so", "getpid")
        eingerichtet = True
    End Sub
End Module

''' <summary>
''' The box stand-in (stubs/AT2560) on one end of a socat pseudo-terminal pair; the program's end is
''' a link /dev/ttyUSB&lt;process id&gt;&lt;number&gt;, so the program's port list shows it. Treffer types a pin.
''' </summary>
Friend Class Kasten
    Implements IDisposable

    ''' <summary>
    ''' Shared by all boxes in the process; Interlocked.Increment gives each new box a distinct
    ''' number even if boxes are built on several threads. With process id 4711 the second box gets
    ''' "/dev/ttyUSB47112".
    ''' </summary>
    Private Shared nummer As Integer = 0
    ' A link of its own for every box: a killed socat leaves its link behind.
    Public ReadOnly Port As String = "/dev/ttyUSB" & Process.GetCurrentProcess().Id & Threading.Interlocked.Increment(nummer)
    ''' <summary>
    ''' Owns the pseudo-terminal pair; killing it in Dispose removes both ends.
    ''' </summary>
    Private ReadOnly socat As Process
    Private ReadOnly box As Process
    ''' <summary>
    ''' Filled from a thread-pool thread by the output handler and read by the test thread, so every
    ''' access goes through SyncLock on this builder.
    ''' </summary>
    Private ReadOnly log As New StringBuilder

    ''' <summary>
    ''' Order matters: the pseudo-terminal mapping goes in before anything opens a port, socat must
    ''' have created both links before the box process opens its end, and the output handler is
    ''' attached before Start so no line is lost.
    ''' </summary>
    Public Sub New()
        als_seriellen_Port_erlauben()
        Dim ende As String = Path.Combine(NeuerOrdner(), "box")
        socat = Process.Start(New ProcessStartInfo("socat", "pty,raw,echo=0,link=" & Port & " pty,raw,echo=0,link=" & ende) With {.UseShellExecute = False})
        ' Both links are polled for up to 5 s; the box is started even if they never appear, and
        ' it then fails on its own.
        Warten(Function() File.Exists(Port) And File.Exists(ende), 5)
        ' CodeBase is a file URI, so LocalPath turns it into a plain path; AT2560.exe is expected
        ' in the same folder as the test assembly.
        Dim exe As String = Path.Combine(Path.GetDirectoryName(New Uri(GetType(Kasten).Assembly.CodeBase).LocalPath), "AT2560.exe")
        ' The exe path is wrapped in quotes so a folder with spaces still reaches mono as one
        ' argument; the box's end of the pair is passed as the next argument.
        box = New Process With {.StartInfo = New ProcessStartInfo("mono", """" & exe & """ " & ende) With {
            .UseShellExecute = False, .RedirectStandardInput = True, .RedirectStandardOutput = True}}
        ' When the output stream ends, e.Data is Nothing and AppendLine adds an empty line; that
        ' does not disturb the Contains checks.
        AddHandler box.OutputDataReceived, Sub(s, e)
                                               SyncLock log
                                                   log.AppendLine(e.Data)
                                               End SyncLock
                                           End Sub
        box.Start()
        ' Asynchronous reading only begins after Start; without it the handler never fires and
        ' Protokoll stays empty.
        box.BeginOutputReadLine()
    End Sub

    Public ReadOnly Property Protokoll As String
        Get
            ' Returns a snapshot, so a caller can search it while new lines keep arriving.
            SyncLock log
                Return log.ToString
            End SyncLock
        End Get
    End Property

    ''' <summary>Waits up to 10 s for the box to get (or send) the given line.</summary>
    Public Function Hat(zeile As String) As Boolean
        ' Warten's own result is ignored; the log is checked once more, so the answer is true only
        ' if the line is really present after the wait.
        Warten(Function() Protokoll.Contains(zeile), 30)
        Return Protokoll.Contains(zeile)
    End Function

    Public Sub Treffer(pin As Integer)
        ' The pin goes to the box process as one text line, for example "13"; Flush pushes it
        ' through at once instead of leaving it in the writer's buffer.
        box.StandardInput.WriteLine(pin)
        box.StandardInput.Flush()
    End Sub

    ''' <summary>
    ''' Each step sits in its own Try so a box that already exited or cannot be killed does not stop
    ''' socat from being ended and the link from being removed.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Try
            ' Closing standard input ends the box's input; it gets 3 s to quit on its own before
            ' it is killed.
            box.StandardInput.Close()
            If Not box.WaitForExit(3000) Then box.Kill()
        Catch
        End Try
        Try
            socat.Kill()
            socat.WaitForExit(3000)
        Catch
        End Try
        ' File.Delete does not throw when the link is already gone, so this is harmless after a
        ' clean socat exit.
        File.Delete(Port)
    End Sub
End Class

''' <summary>
''' The sensor box jobs with the stand-in: connecting from the menu, the settings dialog, a heat timed
''' by the box; then the rules they rest on.
''' </summary>
Public Class AT2560Tests
    Implements IDisposable

    ''' <summary>
    ''' xUnit makes a new instance for each test, so these fields catch the global paths before the
    ''' test changes them, and Dispose writes them back.
    ''' </summary>
    Private ReadOnly alterPfad As String = strSystemDatenPfad
    Private ReadOnly alterSystemPfad As String = strSystemPfad
    ''' <summary>
    ''' A data folder of its own for each test, so settings files from one test never reach the
    ''' next.
    ''' </summary>
    Private ReadOnly daten As String = Path.Combine(NeuerOrdner(), "daten")
    Private kasten As Kasten

    ''' <summary>Starts the box and the program on a fresh data folder (setup wizard answered).</summary>
    Private Sub Starten(Optional Port As String = Nothing)
        ' The box is created first, so its pseudo-terminal mapping and link exist before the
        ' program touches any serial port.
        kasten = New Kasten
        strSystemDatenPfad = daten
        ' The program's delivered data lie beside the test assembly.
        strSystemPfad = Path.GetDirectoryName(New Uri(GetType(Kasten).Assembly.CodeBase).LocalPath)
        Formulare.form_Hardwareeinstellungen_AT2560 = Nothing
        Erster_Start()
        ' Set after Erster_Start, so whatever the first start loads for the port is overridden.
        COM_Port_analog = If(Port, kasten.Port)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' OpenForms is copied with ToList because closing a form changes the collection; the
        ' newest forms are closed first, so dialogs go before the forms that opened them.
        For Each f As Form In Application.OpenForms.Cast(Of Form).Reverse().ToList()
            If Not TypeOf f Is Form1 Then f.Close()
        Next
        rennstatus = "kein"
        Formulare.Form1.Enabled = True
        ' Closing Form1 may raise message boxes; MeldungenBestätigen is there so they do not block
        ' the test.
        MeldungenBestätigen(Sub() If Formulare.Form1.Visible Then Formulare.Form1.Close())
        ' The program's port is closed before the box and socat are ended, so the link is not
        ' removed under an open port.
        Formulare.Form1.SerialPort_arduino.Close()
        If kasten IsNot Nothing Then kasten.Dispose()
        strSystemDatenPfad = alterPfad
        strSystemPfad = alterSystemPfad
        Messhardware = 0
        analog = False
        analogport_geöffnet = False
        COM_Port_analog = ""
        IS_Befehl = ""
        ' SensorMax is inclusive; every slot goes back to "0", the value a slot with no assignment
        ' holds.
        For i = 0 To SensorMax
            AT2560_Sensor(i) = "0"
        Next
        AT2560_Bahnstromumkehrung = False
        Ampelrichtung = True
    End Sub

    <Fact>
    Public Sub Box_verbindet_aus_dem_Menü_ohne_Box_Simulation()
        Starten()
        ' Set before connecting, so this pin list is the one the program sends to the box when it
        ' connects.
        IS_Befehl = ":IS,13.11;"
        Formulare.Form1.AnalogrennbahnMitAT2560ToolStripMenuItem.PerformClick()
        ' Hat waits only for this one line; the other commands are then only checked as present in
        ' the log, in any order.
        Assert.True(kasten.Hat("< :P01;"))
        For Each befehl In {"< :V;", "< :IS,13.11;", "< :A01;", "< :A60;", "< :C1;", "< :A61;", "< :A00;", "< :C0;"}
            Assert.Contains(befehl, kasten.Protokoll)
        Next
        Assert.Equal("AT-Zeitmessung", Formulare.Form1.lbl_Hardwareart.Text)
        Assert.Equal(1, Messhardware)
        Assert.True(Formulare.Form1.SerialPort_arduino.IsOpen)

        ' Appending "x" names a link that does not exist, so this second connect fails and the
        ' program is expected to fall back to simulation mode.
        COM_Port_analog = kasten.Port & "x"
        MeldungenBestätigen(Sub()
                                Formulare.Form1.AnalogrennbahnMitAT2560ToolStripMenuItem.PerformClick()
                                ' The click may raise message boxes, so the wait runs inside
                                ' MeldungenBestätigen; Messhardware dropping to 0 marks the
                                ' fallback as done.
                                Warten(Function() Messhardware = 0)
                            End Sub)
        Assert.Equal("A: Simulationsmodus", Formulare.Form1.lbl_Hardwareart.Text)
        Assert.True(Formulare.Form1.SimulationToolStripMenuItem.Checked)
    End Sub

    ''' <summary>Runs schritte on the AT2560 dialog opened from Form1's menu; closes it if they do not.</summary>
    Private Shared Sub ImDialog(schritte As Action(Of form_Hardwareeinstellungen_AT2560))
        MitAntwort(Of form_Hardwareeinstellungen_AT2560)(
            Sub() Formulare.Form1.AT2560USBEinstellungenToolStripMenuItem.PerformClick(),
            Sub(f)
                Try
                    schritte(f)
                Finally
                    If f.Visible Then f.Close()
                End Try
            End Sub)
    End Sub

    Private Shared Function Zeilen(liste As ListBox) As String
        ' Items are joined with "|", so ":R;" and ":S;" become ":R;|:S;"; a Contains check can
        ' then test one reply against the whole list.
        Return String.Join("|", liste.Items.Cast(Of Object))
    End Function

    <Fact>
    Public Sub Einstellungen_Port_Befehle_Ampel_und_Bahnstrom()
        ' An empty port means nothing is opened at start; choosing the box's port in the combo box
        ' is what opens it, and the status list then reports "<port> geöffnet".
        Starten("")
        Dim status As String = ""
        ImDialog(Sub(f)
                     f.ToolStripComboBox1.SelectedItem = kasten.Port
                     For Each knopf In {f.Button3, f.Button4, f.Button5, f.Button6}
                         knopf.PerformClick()
                     Next
                     ' The box answers asynchronously; this waits up to 5 s for its ":S;" reply to
                     ' show up in the status list.
                     Warten(Function() Zeilen(f.lsb_Arduino_Status).Contains(":S;"), 5)
                     f.chk_Ampel_alle.Checked = True
                     f.chk_Bahnstrom_alle.Checked = True
                     f.cbo_Bahnstromumkehrung.SelectedIndex = 1
                     ' The checkbox and combo changes are sent to the box as they are made, and
                     ' ":P00;" is waited for before the status is read.
                     Warten(Function() kasten.Protokoll.Contains("< :P00;"), 5)
                     ' Read before OK is clicked, because the dialog and its list are gone
                     ' afterwards.
                     status = Zeilen(f.lsb_Arduino_Status)
                     f.btn_ok.PerformClick()
                 End Sub)
        Assert.Contains(kasten.Port & " geöffnet", status)
        For Each antwort In {":VLT", ":R;", ":T", ":S;"}
            Assert.Contains(antwort, status)
        Next
        For Each befehl In {":A11;", ":A51;", ":A61;", ":C1;", ":E1;", ":P10;", ":P60;", ":P00;"}
            Assert.Contains("< " & befehl, kasten.Protokoll)
        Next
        Assert.True(AT2560_Bahnstromumkehrung)
        Assert.Equal(1, Messhardware)
        Assert.Equal("AT-Zeitmessung", Formulare.Form1.lbl_Hardwareart.Text)
    End Sub

    <Fact>
    Public Sub Einstellungen_Sensoren_Vorgaben_hinzufügen_entfernen_Testmodus()
        Starten()
        Dim grün As Boolean = False
        Dim aufPin20 As Integer = 0
        Dim überlauf As OverflowException = Nothing
        ImDialog(Sub(f)
                     ' The preset asks for confirmation; "btn_ja" answers it with yes.
                     MeldungenBestätigen(Sub() f.SpurigToolStripMenuItem1.PerformClick(), "btn_ja")
                     f.ToolStripMenuItem3.PerformClick()
                     MitAntwort(Of form_Sensor_hinzufuegen)(
                         Sub() f.SensorenHinzufügenToolStripMenuItem.PerformClick(),
                         Sub(d)
                             d.cbo_Sensor_hinzufügen.Text = analog_Sensorart(45)
                             d.txt_Sensorpin.Text = "20"
                             ' Adds pin 20 once, which is the entry the two refused attempts below
                             ' try to repeat.
                             d.btn_uebernehmen.PerformClick()
                             ' The same entry written "020" and a pin past the Integer range are refused.
                             MeldungenBestätigen(Sub()
                                                     d.cbo_Sensor_hinzufügen.Text = analog_Sensorart(45)
                                                     d.txt_Sensorpin.Text = "020"
                                                     d.btn_uebernehmen.PerformClick()
                                                     d.cbo_Sensor_hinzufügen.Text = analog_Sensorart(45)
                                                     d.txt_Sensorpin.Text = "99999999999"
                                                     Try
                                                         ' The test expects no OverflowException to come out
                                                         ' of OK; it is caught only so the add dialog is
                                                         ' closed and the outer steps can still run.
                                                         d.btn_OK.PerformClick()
                                                     Catch ex As OverflowException
                                                         überlauf = ex
                                                         d.Close()
                                                     End Try
                                                 End Sub, "btn_ja")
                         End Sub)
                     ' Counts rows on pin 20 after the refused attempts; exactly one is expected.
                     aufPin20 = f.lsv_Sensoren.Items.Cast(Of ListViewItem).Count(Function(z) z.SubItems(1).Text = "20")
                     ' Sorted by type text, the first row is "Soundsensor 8" on pin 20.
                     f.lsv_Sensoren.Items(0).Selected = True
                     f.SensorenEntfernenToolStripMenuItem.PerformClick()
                     f.btn_testbetrieb.PerformClick()
                     ' Test mode marks a sensor row light green once the box reports it; up to 5 s
                     ' is allowed, and the second click ends test mode.
                     Warten(Function() f.lsv_Sensoren.Items.Cast(Of ListViewItem).Any(Function(z) z.BackColor = Color.LightGreen), 5)
                     grün = f.lsv_Sensoren.Items.Cast(Of ListViewItem).Any(Function(z) z.BackColor = Color.LightGreen)
                     f.btn_testbetrieb.PerformClick()
                     f.btn_ok.PerformClick()
                 End Sub)
        Assert.True(grün)
        Assert.Equal(1, aufPin20)
        Assert.Null(überlauf)
        ' Pins from the preset keep their assignments, while pin 20, removed above, must be back
        ' at "0".
        Dim erwartet As New Dictionary(Of Integer, String) From {{13, "0##1"}, {11, "0##2"}, {9, "0##3"}, {7, "0##4"}, {5, "0##32"}, {4, "0##33"}, {20, "0"}}
        For Each paar In erwartet
            Assert.Equal(paar.Value, AT2560_Sensor(paar.Key))
        Next
        Assert.True(kasten.Hat("< " & IS_Befehl))
        ' Splitting on "." counts the pins in the command: a command listing 13, 11, 9, 7, 5 and 4
        ' splits into six parts.
        Assert.Equal(6, IS_Befehl.Split("."c).Length)
    End Sub

    <Fact>
    Public Sub Vorgaben_Spuren_und_Chaostaster_erreichen_die_Box()
        Starten()
        Dim sechs As Boolean = False
        ImDialog(Sub(f)
                     MeldungenBestätigen(Sub() f.SpurigToolStripMenuItem2.PerformClick(), "btn_ja")
                     ' Checked inside the dialog, right after the preset, before the next menu
                     ' step changes the pin list.
                     sechs = kasten.Hat("< :IS,13.11.9.7.12.10;")
                     f.ToolStripMenuItem2.PerformClick()
                     f.btn_ok.PerformClick()
                 End Sub)
        Assert.True(sechs)
        ' Compared with the six-pin command above, pin 5 now comes first, so the second menu step
        ' adds it to the front.
        Assert.Equal(":IS,5.13.11.9.7.12.10;", IS_Befehl)
        Assert.True(kasten.Hat("< " & IS_Befehl))
    End Sub

    ''' <summary>
    ''' Starts the program and connects the box with the given pin assignments ("pin=events"); switching
    ''' to the box empties the vehicle choice, so two vehicles are chosen again.
    ''' </summary>
    Private Sub Box_verbinden(ParamArray belegung() As String)
        Starten()
        Dim f1 As Form1 = Formulare.Form1
        For Each b In belegung
            ' Each entry is "pin=events"; "13=1" sets slot 13 to "0##1".
            AT2560_Sensor(CInt(b.Split("="c)(0))) = "0##" & b.Split("="c)(1)
        Next
        ' Builds the pin list in the given order: "13=1", "11=2", "9=19" give ":IS,13.11.9;".
        IS_Befehl = ":IS," & String.Join(".", belegung.Select(Function(b) b.Split("="c)(0))) & ";"
        ' The sensors and IS_Befehl are set before this click, so connecting sends exactly this
        ' pin list.
        f1.AnalogrennbahnMitAT2560ToolStripMenuItem.PerformClick()
        Assert.True(kasten.Hat("< " & IS_Befehl))
        f1.btn_Fahrzeuge.PerformClick()
        f1.lsv_FahrzeugGrundliste.Items(0).Selected = True
        f1.btn_Fz_auswählen.PerformClick()
        f1.btn_Fz_auswählen.PerformClick()
        f1.txt_Timeout.Text = "0.1"
        ' Typing into the box does not apply the value by itself; the method that takes the time
        ' values over is called directly.
        Aufruf(f1, "Zeitwerte_aus_Eingaben_übernehmen")
        f1.txt_dauer_runden.Text = "2"
        ' No focus change happens in the test, so the LostFocus handler is invoked by hand to
        ' apply the two laps.
        Aufruf(f1, "Renndauer_Texteingabe_LostFocus", Nothing, EventArgs.Empty)
    End Sub

    ''' <summary>Plans the heats, starts the first and runs its start lights to green.</summary>
    Private Shared Function Lauf_starten() As form_Rennbildschirm
        Dim f1 As Form1 = Formulare.Form1
        ' Planning the heats can raise a message; it is answered so the click does not block.
        MeldungenBestätigen(AddressOf f1.btn_Rennen.PerformClick)
        f1.lsv_Renneinteilung_Namen.Items(0).Selected = True
        f1.btn_Start.PerformClick()
        Dim r As form_Rennbildschirm = Formulare.form_Rennbildschirm
        Start_bis_Grün(r)
        Return r
    End Function

    ''' <summary>The box sends a hit on pin; the race screen reads and evaluates it.</summary>
    Private Sub Treffer(r As form_Rennbildschirm, pin As Integer)
        ' Keeps a pause between consecutive hits.
        Threading.Thread.Sleep(150)
        ' Split yields one piece more than there are "> :S" lines: a log with two of them gives 3;
        ' the count grows when the box reports the new hit.
        Dim gesendet As Integer = kasten.Protokoll.Split({"> :S"}, StringSplitOptions.None).Length
        kasten.Treffer(pin)
        Warten(Function() kasten.Protokoll.Split({"> :S"}, StringSplitOptions.None).Length > gesendet, 5)
        ' A short pause after the box's report, before the port is read.
        Threading.Thread.Sleep(50)
        ' The timers are not left to run; the hardware poll is called first so the hit is read
        ' before the race timer evaluates it.
        Aufruf(r, "tmr_Hardwareabfrage_Tick", Nothing, EventArgs.Empty)
        Aufruf(r, "Hauptrenntimer_Tick", Nothing, EventArgs.Empty)
    End Sub

    <Fact>
    Public Sub Lauf_zählt_Runden_und_Sektor_aus_Treffern_der_Box()
        Box_verbinden("13=1", "11=2", "9=19")
        ' Turns sector timing on before the heat, so the pin with event 19 can set a sector time.
        Formulare.Form1.SektorenToolStripMenuItem1.PerformClick()
        Dim r As form_Rennbildschirm = Lauf_starten()
        Assert.Equal("begonnen", rennstatus)
        ' Pin 13 is hit four times and pin 11 twice; the assertions expect lane 1 to show "2" and
        ' lane 2 "1".
        For Each pin In {13, 11, 9, 13, 11, 9, 13}
            Treffer(r, pin)
        Next
        Assert.Equal("2", r.lbl_zähler1.Text)
        Assert.Equal("1", r.lbl_zähler2.Text)
        Assert.NotEqual(Nullzeit, Rennen(1).Sektorzeit1(0))
        Assert.Equal(3, Rennen(1).Timestamp.Count)
    End Sub

    <Fact>
    Public Sub Box_Treffer_an_Boxeneinfahrt_Boxenausfahrt_und_Chaostaster_wirken_im_Lauf()
        Box_verbinden("13=1", "7=7", "6=13", "5=32")
        ' Fuelling must be on, or pit entry would not start the fuel wait timer checked below.
        Formulare.Form1.chk_Tanken_ein_aus.Checked = True
        Dim r As form_Rennbildschirm = Lauf_starten()
        Treffer(r, 13)
        Treffer(r, 7)
        Assert.True(r.tmr_Tankwarten1.Enabled)
        Treffer(r, 6)
        Assert.False(r.tmr_Tankwarten1.Enabled)
        ' Only log text written after this point is searched, so commands sent earlier in the heat
        ' cannot satisfy the checks.
        Dim vorher As Integer = kasten.Protokoll.Length
        Treffer(r, 5)
        Assert.True(r.chaoswatch.IsRunning)
        Assert.True(r.strafcheckbox(1))
        ' ":C1;" is waited for, up to 5 s, before the two Contains checks are made.
        Warten(Function() kasten.Protokoll.Substring(vorher).Contains("< :C1;"), 5)
        Assert.Contains("< :P00;", kasten.Protokoll.Substring(vorher))
        Assert.Contains("< :C1;", kasten.Protokoll.Substring(vorher))
    End Sub

    ''' <summary>Runs aktion; the file dialog it opens gets the name, the settings dialog opened after it is closed.</summary>
    Private Shared Sub Dateidialog(aktion As Action, name As String)
        ' Two answers nested: the inner one fills the file dialog with the name and runs it; the
        ' outer one waits for the settings dialog that opens afterwards and closes it.
        MitAntwort(Of form_Hardwareeinstellungen_AT2560)(
            Sub() MitAntwort(Of dlg_Dateien_IO)(aktion,
                                                Sub(d)
                                                    d.txt_Dateiname.Text = name
                                                    d.btn_IO_ausführen.PerformClick()
                                                End Sub),
            Sub(f) f.Close())
    End Sub

    <Fact>
    Public Sub Einstellungsdatei_speichern_laden_löschen_und_Ampelrichtung_im_Dialog()
        Starten()
        ' strAT2560_Pfad is joined to the name directly, so it must end with a separator.
        Dim datei As String = strAT2560_Pfad & "bahn2.at"
        ImDialog(Sub(f)
                     f.RechtsNachLinksToolStripMenuItem.PerformClick()
                     f.chk_Ampel1.Checked = True
                     f.DateiSpeichernToolStripMenuItem.PerformClick()
                 End Sub)
        ' The action only waits for the result, up to 10 s, while the file dialog opened from the
        ' menu is answered with "bahn2".
        Dateidialog(Sub() Warten(Function() File.Exists(datei), 10), "bahn2")
        Assert.Equal("bahn2.at", strAT2560_Name)
        ' The right-to-left choice is saved as False, and the box receives ":A51;" rather than
        ' ":A11;".
        Assert.Contains("[Ampelrichtung]#|#False", File.ReadAllText(datei))
        Assert.True(kasten.Hat("< :A51;"))
        Assert.DoesNotContain("< :A11;", kasten.Protokoll)

        ImDialog(Sub(f) f.DateiLadenToolStripMenuItem.PerformClick())
        ' Loading the delivered standard file sets the light direction back to True.
        Dateidialog(Sub() Warten(Function() strAT2560_Name = "analog_Standard.at", 10), "analog_Standard.at")
        Assert.True(Ampelrichtung)

        ' Deleting asks for confirmation, so the list dialog runs inside MeldungenBestätigen; only
        ' the chosen file is expected to disappear.
        ImDialog(Sub(f) MeldungenBestätigen(Sub() MitAntwort(Of dlg_Dateien_löschen)(
                     AddressOf f.DateiLöschenToolStripMenuItem.PerformClick,
                     Sub(d)
                         d.lst_Dateinamen.SelectedItem = "bahn2.at"
                         d.btn_löschen.PerformClick()
                     End Sub)))
        Assert.False(File.Exists(datei))
        Assert.True(File.Exists(strAT2560_Pfad & "analog_Standard.at"))
    End Sub

    <Fact>
    Public Sub Einstellungsdatei_gibt_Port_Sensoren_und_Schalter_zurück()
        ' This test changes the settings path and name itself and puts them back in Finally; the
        ' other globals are reset by Dispose.
        Dim altPfad As String = strAT2560_Pfad
        Dim altName As String = strAT2560_Name
        ' A separator is appended because the file path is built by plain concatenation with the
        ' name.
        strAT2560_Pfad = NeuerOrdner() & "/"
        strAT2560_Name = "bahn.at"
        Try
            COM_Port_analog = "/dev/ttyUSB9"
            IS_Befehl = ":IS,13.5;"
            AT2560_Sensor(13) = "0##1##19"
            AT2560_Sensor(5) = "0##31"
            AT2560_Bahnstromumkehrung = True
            Ampelrichtung = False
            ' Saves the values set above, then overwrites them, so the loaded values can only come
            ' from the file.
            Formulare.Form1.AT2560_Einstellungen_speichern()
            COM_Port_analog = ""
            IS_Befehl = ""
            AT2560_Sensor(13) = "0"
            Ampelrichtung = True
            Formulare.Form1.AT2560_Einstellungen_laden()
            Assert.Equal("/dev/ttyUSB9", COM_Port_analog)
            Assert.Equal(":IS,13.5;", IS_Befehl)
            Assert.Equal("0##1##19", AT2560_Sensor(13))
            Assert.Equal("0##31", AT2560_Sensor(5))
            ' Pin 6 is not in the file; it is expected to read "0" after loading.
            Assert.Equal("0", AT2560_Sensor(6))
            Assert.True(AT2560_Bahnstromumkehrung)
            Assert.False(Ampelrichtung)
        Finally
            strAT2560_Pfad = altPfad
            strAT2560_Name = altName
        End Try
    End Sub
End Class
