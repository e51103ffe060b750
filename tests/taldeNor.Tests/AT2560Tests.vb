Imports System.Diagnostics
Imports System.Runtime.InteropServices
Imports System.Drawing
Imports System.Text

''' <summary>
''' Mono 6.8 sets the DTR line when it opens a port. A pseudo-terminal has no modem lines, and
''' current kernels answer ENOTTY, which this Mono takes for an error, so no pseudo-terminal opens.
''' Before the first port is opened, that one call is mapped to getpid (a number above 0, "done").
''' Programs started by hand get the same from a Mono config (README).
''' </summary>
Public Module Pseudoterminal
    Private Declare Ansi Sub mono_dllmap_insert Lib "__Internal" (bild As IntPtr, dll As String, funktion As String, zieldll As String, zielfunktion As String)
    Private eingerichtet As Boolean = False

    Public Sub als_seriellen_Port_erlauben()
        If eingerichtet Then Exit Sub
        mono_dllmap_insert(IntPtr.Zero, "MonoPosixHelper", "set_signal", "libMonoPosixHelper.so", "getpid")
        eingerichtet = True
    End Sub
End Module

''' <summary>
''' The box stand-in (stubs/AT2560) on one end of a socat pseudo-terminal pair; the program's end is
''' a link /dev/ttyUSB&lt;process id&gt;, so the program's port list shows it. Treffer types a pin.
''' </summary>
Friend Class Kasten
    Implements IDisposable

    Public ReadOnly Port As String = "/dev/ttyUSB" & Process.GetCurrentProcess().Id
    Private ReadOnly socat As Process
    Private ReadOnly box As Process
    Private ReadOnly log As New StringBuilder

    Public Sub New()
        als_seriellen_Port_erlauben()
        Dim ende As String = Path.Combine(NeuerOrdner(), "box")
        socat = Process.Start(New ProcessStartInfo("socat", "pty,raw,echo=0,link=" & Port & " pty,raw,echo=0,link=" & ende) With {.UseShellExecute = False})
        AT2560Tests.Warten(Function() File.Exists(Port) And File.Exists(ende), 5)
        Dim exe As String = Path.Combine(Path.GetDirectoryName(New Uri(GetType(Kasten).Assembly.CodeBase).LocalPath), "AT2560.exe")
        box = New Process With {.StartInfo = New ProcessStartInfo("mono", """" & exe & """ " & ende) With {
            .UseShellExecute = False, .RedirectStandardInput = True, .RedirectStandardOutput = True}}
        AddHandler box.OutputDataReceived, Sub(s, e)
                                               SyncLock log
                                                   log.AppendLine(e.Data)
                                               End SyncLock
                                           End Sub
        box.Start()
        box.BeginOutputReadLine()
    End Sub

    Public ReadOnly Property Protokoll As String
        Get
            SyncLock log
                Return log.ToString
            End SyncLock
        End Get
    End Property

    ''' <summary>Waits up to 10 s for the box to get (or send) the given line.</summary>
    Public Function Hat(zeile As String) As Boolean
        AT2560Tests.Warten(Function() Protokoll.Contains(zeile), 10)
        Return Protokoll.Contains(zeile)
    End Function

    Public Sub Treffer(pin As Integer)
        box.StandardInput.WriteLine(pin)
        box.StandardInput.Flush()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Try
            box.StandardInput.Close()
            If Not box.WaitForExit(3000) Then box.Kill()
        Catch
        End Try
        Try
            socat.Kill()
            socat.WaitForExit(3000)
        Catch
        End Try
        If File.Exists(Port) Then File.Delete(Port)
    End Sub
End Class

''' <summary>
''' The sensor box jobs with the stand-in: connecting from the menu, the settings dialog, a heat timed
''' by the box; then the rules they rest on.
''' </summary>
Public Class AT2560Tests
    Implements IDisposable

    Private ReadOnly alterPfad As String = strSystemDatenPfad
    Private ReadOnly alterSystemPfad As String = strSystemPfad
    Private ReadOnly daten As String = Path.Combine(NeuerOrdner(), "daten")
    Private kasten As Kasten

    Public Shared Sub Warten(bis As Func(Of Boolean), Optional sekunden As Integer = 20)
        Dim ende As Date = Date.Now.AddSeconds(sekunden)
        Do Until bis() OrElse Date.Now > ende
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
    End Sub

    ''' <summary>Starts the box and the program on a fresh data folder (setup wizard answered).</summary>
    Private Sub Starten(Optional Port As String = Nothing)
        kasten = New Kasten
        strSystemDatenPfad = daten
        ' The program's delivered data lie beside the test assembly.
        strSystemPfad = Path.GetDirectoryName(New Uri(GetType(Kasten).Assembly.CodeBase).LocalPath)
        Programmstart = True
        Formulare.form_Hardwareeinstellungen_AT2560 = Nothing
        MitAntwort(Of form_erster_Programmstart)(
            Sub()
                Formulare.Form1.Show()
                Warten(Function() Not Programmstart)
            End Sub,
            Sub(f) f.btn_Fertig.PerformClick())
        COM_Port_analog = If(Port, kasten.Port)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        MeldungenBestätigen(Sub() If Formulare.Form1.Visible Then Formulare.Form1.Close())
        Formulare.Form1.SerialPort_arduino.Close()
        If kasten IsNot Nothing Then kasten.Dispose()
        strSystemDatenPfad = alterPfad
        strSystemPfad = alterSystemPfad
        Messhardware = 0
        analog = False
        analogport_geöffnet = False
        COM_Port_analog = ""
        IS_Befehl = ""
        For i = 0 To SensorMax
            AT2560_Sensor(i) = "0"
        Next
        AT2560_Bahnstromumkehrung = False
        Ampelrichtung = True
    End Sub

    <Fact>
    Public Sub Box_verbindet_aus_dem_Menü_ohne_Box_Simulation()
        Starten()
        IS_Befehl = ":IS,13.11;"
        Formulare.Form1.AnalogrennbahnMitAT2560ToolStripMenuItem.PerformClick()
        Assert.True(kasten.Hat("< :P01;"))
        For Each befehl In {"< :V;", "< :IS,13.11;", "< :A01;", "< :A60;", "< :C1;", "< :A61;", "< :A00;", "< :C0;"}
            Assert.Contains(befehl, kasten.Protokoll)
        Next
        Assert.Equal("AT-Zeitmessung", Formulare.Form1.lbl_Hardwareart.Text)
        Assert.Equal(1, Messhardware)
        Assert.True(Formulare.Form1.SerialPort_arduino.IsOpen)

        COM_Port_analog = kasten.Port & "x"
        MeldungenBestätigen(Sub()
                                Formulare.Form1.AnalogrennbahnMitAT2560ToolStripMenuItem.PerformClick()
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
        Return String.Join("|", liste.Items.Cast(Of Object))
    End Function

    <Fact>
    Public Sub Einstellungen_Port_Befehle_Ampel_und_Bahnstrom()
        Starten("")
        Dim status As String = ""
        ImDialog(Sub(f)
                     f.ToolStripComboBox1.SelectedItem = kasten.Port
                     For Each knopf In {f.Button3, f.Button4, f.Button5, f.Button6}
                         knopf.PerformClick()
                     Next
                     Warten(Function() Zeilen(f.lsb_Arduino_Status).Contains(":S;"), 5)
                     f.chk_Ampel_alle.Checked = True
                     f.chk_Bahnstrom_alle.Checked = True
                     f.cbo_Bahnstromumkehrung.SelectedIndex = 1
                     Warten(Function() kasten.Protokoll.Contains("< :P00;"), 5)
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
        ImDialog(Sub(f)
                     MeldungenBestätigen(Sub() f.SpurigToolStripMenuItem1.PerformClick(), "btn_ja")
                     f.ToolStripMenuItem3.PerformClick()
                     MitAntwort(Of form_Sensor_hinzufuegen)(
                         Sub() f.SensorenHinzufügenToolStripMenuItem.PerformClick(),
                         Sub(d)
                             d.cbo_Sensor_hinzufügen.Text = analog_Sensorart(45)
                             d.txt_Sensorpin.Text = "20"
                             d.btn_OK.PerformClick()
                         End Sub)
                     ' Sorted by type text, the first row is "Soundsensor 8" on pin 20.
                     f.lsv_Sensoren.Items(0).Selected = True
                     f.SensorenEntfernenToolStripMenuItem.PerformClick()
                     f.btn_testbetrieb.PerformClick()
                     Warten(Function() f.lsv_Sensoren.Items.Cast(Of ListViewItem).Any(Function(z) z.BackColor = Color.LightGreen), 5)
                     grün = f.lsv_Sensoren.Items.Cast(Of ListViewItem).Any(Function(z) z.BackColor = Color.LightGreen)
                     f.btn_testbetrieb.PerformClick()
                     f.btn_ok.PerformClick()
                 End Sub)
        Assert.True(grün)
        Dim erwartet As New Dictionary(Of Integer, String) From {{13, "0##1"}, {11, "0##2"}, {9, "0##3"}, {7, "0##4"}, {5, "0##32"}, {4, "0##33"}, {20, "0"}}
        For Each paar In erwartet
            Assert.Equal(paar.Value, AT2560_Sensor(paar.Key))
        Next
        Assert.True(kasten.Hat("< " & IS_Befehl))
        Assert.Equal(6, IS_Befehl.Split("."c).Length)
    End Sub

    <Fact>
    Public Sub Einstellungsdatei_gibt_Port_Sensoren_und_Schalter_zurück()
        Dim altPfad As String = strAT2560_Pfad
        Dim altName As String = strAT2560_Name
        strAT2560_Pfad = NeuerOrdner() & "/"
        strAT2560_Name = "bahn.at"
        Try
            COM_Port_analog = "/dev/ttyUSB9"
            IS_Befehl = ":IS,13.5;"
            AT2560_Sensor(13) = "0##1##19"
            AT2560_Sensor(5) = "0##31"
            AT2560_Bahnstromumkehrung = True
            Ampelrichtung = False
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
            Assert.Equal("0", AT2560_Sensor(6))
            Assert.True(AT2560_Bahnstromumkehrung)
            Assert.False(Ampelrichtung)
        Finally
            strAT2560_Pfad = altPfad
            strAT2560_Name = altName
        End Try
    End Sub
End Class
