' Connects the form to two kinds of race-timing hardware over serial ports and keeps their
' settings in text files. For the analog side, arduino_Messhardware_ansteuern opens
' SerialPort_arduino, checks the device's reply to ":V;", sends IS_Befehl, runs a light sequence
' through three chained one-shot timers and stores Messhardware as 1, or falls back to simulation
' with 0. Settings files hold a header line and then "key#|#value" lines, and the file dialogs are
' opened from timer ticks. For the CU side, cu_öffnen opens SerialPort_cu, and
' tanken_digital_prüfen starts polling, reply parsing and a final check that either warns or calls
' rennen_starten_Teil2. Option Compare Text makes every "=" and "<>" string comparison here ignore
' case, so "com0" counts as "COM0".
Option Compare Text

Imports System.IO.Ports

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'Wird vom Windows Form-Designer benötigt.


    Public Sub arduino_öffnen()
        ' Any exception while configuring or opening jumps to the handler, which closes the port
        ' and clears analogport_geöffnet. The message appears only when the first-start wizard is
        ' not visible and analog mode is set.
        On Error GoTo err_comopen_arduino

        ' An empty name or "COM0" means no port was chosen. In that case nothing is opened, the
        ' port is not closed, and analogport_geöffnet keeps its previous value.
        If COM_Port_analog <> "" And COM_Port_analog <> "COM0" Then

            ' SerialPort rejects a PortName change while the port is open, so the port is closed
            ' first. Closing a port that is already closed does nothing.
            SerialPort_arduino.Close()
            SerialPort_arduino.PortName = COM_Port_analog
            ' 57600 baud, 8 data bits, no parity, one stop bit and no handshake must match the
            ' device. Blocking reads give up after 10 seconds.
            SerialPort_arduino.BaudRate = 57600
            SerialPort_arduino.DataBits = 8
            SerialPort_arduino.Parity = Parity.None
            SerialPort_arduino.StopBits = StopBits.One
            SerialPort_arduino.Handshake = Handshake.None
            SerialPort_arduino.Encoding = System.Text.Encoding.Default
            SerialPort_arduino.ReadTimeout = 10000
            SerialPort_arduino.Open()

            analogport_geöffnet = True
        End If
        Exit Sub

err_comopen_arduino:

        If form_erster_Programmstart.Visible = False Then
            If analog = True Then
                msgAusgabe("Die USB-Zeitmessung konnte nicht erreicht werden, bitte prüfe, ob das USB-Kabel eingesteckt ist. " & _
                            "Das Programm wird im Simulationsmodus fortgeführt.", "OKError", "Fehler beim Öffnen des COM-Ports #0051")
            End If
        End If

        SerialPort_arduino.Close()
        analogport_geöffnet = False
    End Sub


    Public Sub Befehl_IS_an_AT2560_übertragen(ByVal initialisierung As String)
        ' Whatever the device has already sent is read and then thrown away, so the reply to the
        ' command that follows is not mixed with stale input.
        RxData = RxData & ReceiveSerialData()
        RxData = ""

        ' WriteLine appends the port's NewLine string. The command is dropped silently if the port
        ' is closed.
        If (SerialPort_arduino.IsOpen = True) Then SerialPort_arduino.WriteLine(initialisierung)
    End Sub


    ''' <summary>
    ''' Forces analog mode, then either brings up the timing hardware or switches to simulation.
    ''' Both outcomes are written through messhardware_schreiben: 1 for hardware, 0 for simulation.
    ''' </summary>
    Public Sub arduino_Messhardware_ansteuern()
        Dim port_offen As Boolean = False

        analog = True
        digital = False

        ' Only "COM0" is filtered here. An empty name passes on to arduino_öffnen, which opens
        ' nothing; the probe's WriteLine on the closed port then raises an error, and the probe's
        ' handler turns that into port_offen = False.
        If COM_Port_analog <> "COM0" Then
            Call arduino_öffnen()

            tmr_Abfrage_analog.Enabled = True
            Call prüfe_ob_COMPort_offen(port_offen)

            If port_offen = True Then
                analogport_geöffnet = True

                ' IS_Befehl is sent only after the probe has recognised the device.
                Call Befehl_IS_an_AT2560_übertragen(IS_Befehl)

                Call Ampelsignal_geben()

                Messhardware = 1
                Call messhardware_schreiben(Messhardware)

            Else
                If analogport_geöffnet = True Then
                    msgAusgabe("Der COM-Port " & COM_Port_analog & " konnte nicht geöffnet werden. Das Programm wird im Simulationsmodus fortgeführt.", "OKHint", "Hinweis zur Zeitmessung #0052")
                End If


                ' Fallback to simulation: the stored hardware choice becomes 0 and the menu ticks
                ' move from the AT2560 entry to simulation.
                Messhardware = 0
                Call messhardware_schreiben(Messhardware)
                analogport_geöffnet = False
                tmr_Abfrage_analog.Enabled = False

                SimulationToolStripMenuItem.Checked = True
                AnalogrennbahnMitAT2560ToolStripMenuItem.Checked = False
            End If

        Else
            ' The hint appears only if an earlier call had left the port marked as open.
            If analogport_geöffnet = True Then
                msgAusgabe("Es wurde kein gültiger COM-Port ausgewählt. Das Programm wird In den Simulationsmodus umgeschaltet.", "OKHint", "Hinweis zur Zeitmessung #0053")

            End If


            SimulationToolStripMenuItem.Checked = True
            AnalogrennbahnMitAT2560ToolStripMenuItem.Checked = False

            Messhardware = 0
            Call messhardware_schreiben(Messhardware)
            analogport_geöffnet = False
        End If
        tmr_Abfrage_analog.Enabled = False
    End Sub

    ''' <summary>
    ''' Starts the light sequence: yellow on and green off now. Tick 1 then switches red on, tick 2
    ''' switches green on, and tick 3 switches everything off and turns on track power.
    ''' </summary>
    Public Sub Ampelsignal_geben()
        Call ampel_schalten("A0", "ein")  'Gelber Ring
        Call ampel_schalten("A6", "aus")  'Grüner Ring
        tmr_Ampelstart_1.Enabled = True
    End Sub


    Private Sub tmr_Ampelstart_1_Tick(sender As Object, e As EventArgs) Handles tmr_Ampelstart_1.Tick
        ' Each stage timer switches itself off before starting the next, so every stage runs
        ' exactly once per call of Ampelsignal_geben.
        tmr_Ampelstart_1.Enabled = False
        Call ampel_schalten("C", "ein")  'Roter Ring
        tmr_Ampelstart_2.Enabled = True
    End Sub

    Private Sub EinToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EinToolStripMenuItem.Click
        ' Manual track power: switching power on also switches the yellow ring off, and the Aus
        ' menu does the reverse.
        Call bahnstrom(0, "ein")
        Call ampel_schalten("A0", "aus")  'Gelber Ring
    End Sub

    Private Sub AusToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AusToolStripMenuItem.Click
        Call bahnstrom(0, "aus")
        Call ampel_schalten("A0", "ein") 'Gelber Ring
    End Sub

    Private Sub tmr_Ampelstart_2_Tick(sender As Object, e As EventArgs) Handles tmr_Ampelstart_2.Tick
        tmr_Ampelstart_2.Enabled = False
        Call ampel_schalten("A6", "ein")  'Grüner Ring
        tmr_Ampelstart_3.Enabled = True
    End Sub

    Private Sub tmr_AT2560_Dialog_starten_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmr_AT2560_Dialog_starten.Tick
        ' The dialogs open from this tick rather than in the caller, so the caller returns before
        ' a modal dialog appears. If both flags are set, the load dialog runs first, then the save
        ' dialog.
        tmr_AT2560_Dialog_starten.Enabled = False

        If AT_laden = True Then
            AT256_Dateinamen_LADEN_holen()
        End If

        If AT_speichern = True Then
            AT2560_Dateinamen_SPEICHERN_holen()
        End If
    End Sub

    Public Sub Timer_AT2560_LADEN_SPEICHERN_starten()
        ' Callers set AT_laden or AT_speichern before calling this, because the tick reads those
        ' flags.
        tmr_AT2560_Dialog_starten.Enabled = True
    End Sub

    Private Sub tmr_Ampelstart_3_Tick(sender As Object, e As EventArgs) Handles tmr_Ampelstart_3.Tick
        tmr_Ampelstart_3.Enabled = False

        Call ampel_schalten("A0", "aus") 'Gelber Ring
        Call ampel_schalten("C", "aus")  'Roter Ring
        Call ampel_schalten("A6", "aus")  'Grüner Ring

        ' Track power is switched on only once the full light sequence has finished.
        Call bahnstrom(0, "ein")
    End Sub

    Public Sub Timer_Einrichtungsassi_starten()
        tmr_Einrichtungsassi_starten.Enabled = True
    End Sub

    Private Sub cbo_Rennart2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbo_Rennart2.SelectedIndexChanged
        ' Selection index 2 turns off both the duration group and cbo_Rennart; every other index
        ' turns them back on.
        If cbo_Rennart2.SelectedIndex = 2 Then
            grp_Dauer_festlegen.Enabled = False
            cbo_Rennart.Enabled = False
        Else
            grp_Dauer_festlegen.Enabled = True
            cbo_Rennart.Enabled = True
        End If
    End Sub

    Private Sub tmr_Einrichtungsassi_starten_Tick(sender As Object, e As EventArgs) Handles tmr_Einrichtungsassi_starten.Tick
        tmr_Einrichtungsassi_starten.Enabled = False

        ' ShowDialog blocks until the wizard closes. Showing it from a tick lets the caller finish
        ' first.
        form_erster_Programmstart.ShowDialog()
    End Sub

    ''' <summary>
    ''' Reports through port_offen whether the device on SerialPort_arduino answers the version
    ''' query with any of three identifying texts. It blocks the calling thread for about 1.2
    ''' seconds.
    ''' </summary>
    Public Sub prüfe_ob_COMPort_offen(ByRef port_offen As Boolean)
        Dim Zähler As Int32
        Dim LT_Versionscheck As Int32

        On Error GoTo Portsuchfehler

        ' Starts optimistic; both failure paths set the flag back to False and close the port.
        port_offen = True

        ' Cleared so that only replies to these six probes are searched.
        RxData = ""
        LT_Versionscheck = 0

        For Zähler = 0 To 5   ' Sechs Abfragen im 200msek Takt
            SerialPort_arduino.WriteLine(":V;")
            System.Threading.Thread.Sleep(200)
            RxData = RxData & ReceiveSerialData()
        Next
        LT_Versionscheck = 0
        ' InStr returns 0 when the text is absent and its 1-based position otherwise. The sum is
        ' therefore nonzero exactly when at least one text occurs; for example, "LT" at position 5
        ' with the others absent gives 5 + 0 + 0 = 5, which is accepted.
        LT_Versionscheck = InStr(RxData, "LT", CompareMethod.Text)
        LT_Versionscheck = LT_Versionscheck + InStr(RxData, "Dortatec", CompareMethod.Text)
        LT_Versionscheck = LT_Versionscheck + InStr(RxData, "Light & Time", CompareMethod.Text)

        If LT_Versionscheck = 0 Then
            port_offen = False
            analogport_geöffnet = False
            Call SerialPort_arduino.Close()
            Exit Sub
        End If

        Exit Sub

' Any error, such as writing to a port that is not open, lands here and counts as no device.
Portsuchfehler:
        Call SerialPort_arduino.Close()
        port_offen = False
        analogport_geöffnet = False
    End Sub

    Private Sub tmr_AT_einschalten_Tick(sender As Object, e As EventArgs) Handles tmr_AT_einschalten.Tick
        tmr_AT_einschalten.Enabled = False
        ' Runs the analog start-up from a timer tick; the timer switches itself off first, so it
        ' runs once.
        Call arduino_Messhardware_ansteuern()
    End Sub

    ''' <summary>
    ''' Reads the AT2560 settings file named by strAT2560_Pfad &amp; strAT2560_Name. Sensors and the
    ''' power reversal are reset first, so entries missing from the file fall back to "0" and False.
    ''' COM_Port_analog, IS_Befehl and Ampelrichtung are not reset and keep their earlier values
    ''' when absent.
    ''' </summary>
    Public Sub AT2560_Einstellungen_laden()

        Dim Zeile As String
        Dim key() As String

        On Error GoTo Fehler

        For i As Integer = 0 To SensorMax
            AT2560_Sensor(i) = "0"
        Next i

        AT2560_Bahnstromumkehrung = False

        Dim filename As String = ""
        filename = strAT2560_Pfad & strAT2560_Name
        ' Uses legacy VB file number 1; the handler closes the same number.
        FileOpen(1, strAT2560_Pfad & strAT2560_Name, OpenMode.Input)

        ' The first line is the header written by the save routine and is skipped.
        Zeile = LineInput(1)

        While (Not EOF(1))

            Zeile = LineInput(1)

            ' The separator is "#|#". VB's And evaluates both sides, so a line without the
            ' separator makes key(1) fail on every test; that jumps to Fehler and leaves the
            ' values already read in place.
            key = Split(Zeile, "#|#")

            If key(0) = "[COM_Port]" And key(1) <> "" Then
                COM_Port_analog = key(1)
            End If


            If key(0) = "[Bahnstromumkehrung]" And key(1) = "1" Then
                AT2560_Bahnstromumkehrung = True
            End If

            If key(0) = "[IS]" And key(1) <> "" Then
                IS_Befehl = key(1)
            End If


            If key(0) = "[Sensor]" And key(1) <> "" Then
                ' "[Sensor]#|#3;xyz" gives temp(0) = "3", and Val gives 3, so AT2560_Sensor(3) =
                ' "xyz". Index 0 fails the > 0 test, so sensor 0 is saved but always stays "0"
                ' after loading. A value without ";" makes temp(1) fail and jumps to Fehler.
                Dim temp() As String = Split(key(1), ";")
                Dim temp1 As Double = Val(temp(0))

                If (temp1 > 0) And (temp1 <= SensorMax) Then
                    AT2560_Sensor(temp1) = temp(1)
                End If
            End If

            If key(0) = "[Ampelrichtung]" And key(1) <> "" Then
                ' The save routine writes the Boolean as "True" or "False". Any other text,
                ' including "1", loads as False.
                If key(1) = "True" Then
                    Ampelrichtung = True
                Else
                    Ampelrichtung = False
                End If
            End If
        End While

        FileClose(1)

        Exit Sub

Fehler:
        FileClose(1)
        msgAusgabe("Es ist ein Fehler beim Laden der Hardware-Einstellungen für die AT2560 Zeitmessung aufgetreten.", "OKError", "Fehler #0049")
    End Sub

    ''' <summary>
    ''' File.Create truncates or creates the file. The file holds the header, then the COM port,
    ''' reversal as 1 or 0, light direction as True or False, IS_Befehl, and one
    ''' "[Sensor]#|#n;value" line for every n from 0 to SensorMax.
    ''' </summary>
    Public Sub AT2560_Einstellungen_speichern()
        On Error GoTo Fehler
        Dim Dateiname As String = strAT2560_Pfad & strAT2560_Name
        Dim fs As IO.FileStream = IO.File.Create(Dateiname)

        Dim writer As New IO.StreamWriter(fs, System.Text.Encoding.Default)
        writer.WriteLine("Dortatec's Light & Time AT2560 Einstellungen")
        writer.WriteLine("[COM_Port]#|#" & COM_Port_analog)

        If AT2560_Bahnstromumkehrung = True Then
            writer.WriteLine("[Bahnstromumkehrung]" & "#|#" & "1")
        Else
            writer.WriteLine("[Bahnstromumkehrung]" & "#|#" & "0")
        End If

        writer.WriteLine("[Ampelrichtung]" & "#|#" & Ampelrichtung)
        writer.WriteLine("[IS]" & "#|#" & IS_Befehl)

        For SensorNo = 0 To SensorMax
            writer.WriteLine("[Sensor]" & "#|#" & Trim(SensorNo.ToString) & ";" & AT2560_Sensor(SensorNo))
        Next

        writer.Close()
        Exit Sub

Fehler:
        ' If File.Create itself failed, writer is still Nothing, and only the message is shown.
        If writer IsNot Nothing Then writer.Close()
        msgAusgabe("Es ist ein Fehler beim Speichern der Hardware-Einstellungen für die AT2560 Zeitmessung aufgetreten.", "OKError", "Fehler #0050")
    End Sub

    Public Sub AT256_Dateinamen_LADEN_holen()

        On Error GoTo Fehler

        ' The current settings are written back to the current file before another file is chosen,
        ' so nothing unsaved is lost by loading.
        Call AT2560_Einstellungen_speichern()

        dlg_Dateien_IO.verzeichnis = strAT2560_Pfad
        dlg_Dateien_IO.pattern = "*.at"
        dlg_Dateien_IO.patternbeschriftung = "L&T AT2560 Einstellungsdateien"
        dlg_Dateien_IO.IO_Filename = ""
        dlg_Dateien_IO.Button_Name = "Öffnen"
        dlg_Dateien_IO.Fenstertitel = "AT2560 Einstellungsdatei öffnen"
        dlg_Dateien_IO.vorhanden_prüfen = False


        ' On Cancel, strAT2560_Name and the loaded values stay unchanged. The hardware settings
        ' form is reopened whenever AT_laden is set, whatever the dialog result.
        If dlg_Dateien_IO.ShowDialog() = Windows.Forms.DialogResult.OK Then
            strAT2560_Name = dlg_Dateien_IO.IO_Filename
            Call AT2560_Einstellungen_laden()
        End If

        If AT_laden = True Then
            form_Hardwareeinstellungen_AT2560.ShowDialog()
        End If
        Exit Sub

Fehler:
        msgAusgabe("Es ist ein Fehler beim Laden der AT2560-Einstellungen aufgetreten.", "OKError", "Fehler #0055")
    End Sub

    Public Sub AT2560_Dateinamen_SPEICHERN_holen()

        On Error GoTo Fehler

        dlg_Dateien_IO.verzeichnis = strAT2560_Pfad
        dlg_Dateien_IO.pattern = "*.at"
        dlg_Dateien_IO.patternbeschriftung = "L&T AT2560 Einstellungsdateien"
        dlg_Dateien_IO.IO_Filename = ""
        dlg_Dateien_IO.Button_Name = "Speichern"
        dlg_Dateien_IO.Fenstertitel = "AT2560 Einstellungsdatei speichern"
        dlg_Dateien_IO.vorhanden_prüfen = False


        ' Save-as: the chosen name becomes the current file name before writing, so later saves go
        ' to the same file.
        If dlg_Dateien_IO.ShowDialog() = Windows.Forms.DialogResult.OK Then
            strAT2560_Name = dlg_Dateien_IO.IO_Filename
            Call AT2560_Einstellungen_speichern()
        End If

        If AT_speichern = True Then
            form_Hardwareeinstellungen_AT2560.ShowDialog()
        End If
        Exit Sub

Fehler:

        msgAusgabe("Es ist ein Fehler beim Speichern der AT2560-Einstellungen aufgetreten.", "OKError", "Fehler #0056")
    End Sub


    ''' <summary>
    ''' Writes the CU file: a header line, then the COM port and the licence string in the same
    ''' "#|#" format.
    ''' </summary>
    Private Sub CU_Einstellungen_speichern()
        On Error GoTo Fehler
        Dim fs As IO.FileStream = IO.File.Create(strCU_Pfad & strCU_Name)

        Dim writer As New IO.StreamWriter(fs, System.Text.Encoding.Default)
        writer.WriteLine("Dortatec's Light & Time CU Einstellungen")
        writer.WriteLine("[COM_Port]#|#" & COM_Port_digital)
        writer.WriteLine("[Lizenz]#|#" & CU_Lizenz)
        writer.Close()
        Exit Sub

Fehler:
        If writer IsNot Nothing Then writer.Close()
        msgAusgabe("Es ist ein Fehler beim Speichern der Hardware-Einstellungen für die ControlUnit aufgetreten.", "OKError", "Fehler #0085")
    End Sub

    Private Sub CU_Einstellungen_laden()
        Dim Zeile As String
        Dim key() As String
        On Error GoTo Fehler

        ' Cleared before reading, so a file without a licence line leaves the licence empty and
        ' invalid.
        CU_Lizenz = ""
        CU_Lizenz_gültig = False

        Dim filename As String = ""
        filename = strCU_Pfad & strCU_Name


        FileOpen(1, strCU_Pfad & strCU_Name, OpenMode.Input)

        Zeile = LineInput(1)

        While (Not EOF(1))

            Zeile = LineInput(1)

            key = Split(Zeile, "#|#")

            If key(0) = "[COM_Port]" And key(1) <> "" Then
                COM_Port_digital = key(1)
            End If

            If key(0) = "[Lizenz]" And key(1) <> "" Then
                CU_Lizenz = key(1)

            End If

        End While

        FileClose(1)

        ' The licence is checked only after a successful read. On an error, Fehler runs instead
        ' and CU_Lizenz_gültig stays False.
        Call CU_Lizenz_prüfen()


        Exit Sub

Fehler:
        FileClose(1)
        msgAusgabe("Es ist ein Fehler beim Laden der Hardware-Einstellungen für die ControlUnit aufgetreten.", "OKError", "Fehler #0086")

    End Sub

    ''' <summary>
    ''' Switches the race settings panels to the digital layout. Einstellungen_Analog reverses the
    ''' visibility changes and re-enables chk_Tank_für_jeden_Lauf_füllen, but it does not uncheck
    ''' the boxes forced on here.
    ''' </summary>
    Private Sub Einstellungen_Digital()
        pan_Tanken_digital.Visible = True
        Label30.Visible = False
        Label34.Visible = False
        txt_Tanken_Füllrate.Visible = False

        pan_Frühstart_analog.Visible = False
        pan_Frühstart_digital.Visible = True
        pan_Chaos_analog.Visible = False
        pan_Chaos_digital.Visible = True

        Basis_Name = "Regler"
        chk_Tanken_ein_aus.Visible = False
        lbl_CU_Tanken_ein_aus.Visible = True

        ' Digital races also force a fresh refill and a fresh lap count for every run, and the
        ' user cannot change the refill setting.
        chk_Start_an_Ampel.Checked = True ' Bahn muss mit Ampel gestartet werden
        chk_Tank_für_jeden_Lauf_füllen.Checked = True
        chk_Tank_für_jeden_Lauf_füllen.Enabled = False
        chk_Rundenzählung_neu_beginnen.Checked = True

        lbl_Tankwarnung_Einheiten.Text = "Einheiten"
        txt_Tanken_Warnung.Visible = False
        txt_Tanken_Warnung_CU.Visible = True

    End Sub

    Private Sub Einstellungen_Analog()
        pan_Tanken_digital.Visible = False
        Label30.Visible = True
        Label34.Visible = True
        txt_Tanken_Füllrate.Visible = True

        pan_Frühstart_analog.Visible = True
        pan_Frühstart_digital.Visible = False
        pan_Chaos_analog.Visible = True
        pan_Chaos_digital.Visible = False

        Basis_Name = "Spur"
        chk_Tanken_ein_aus.Visible = True
        chk_Tank_für_jeden_Lauf_füllen.Enabled = True
        lbl_CU_Tanken_ein_aus.Visible = False
        lbl_Tankwarnung_Einheiten.Text = "Liter"
        txt_Tanken_Warnung.Visible = True
        txt_Tanken_Warnung_CU.Visible = False
    End Sub

    Public Sub cu_öffnen()
        On Error GoTo err_comopen_cu

        ' Digital mode is set before opening, so the handler's digital = True test holds when an
        ' open fails.
        digital = True
        analog = False

        ' As on the analog side, an empty name or "COM0" opens nothing and leaves
        ' digitalport_geöffnet as it was.
        If COM_Port_digital <> "" And COM_Port_digital <> "COM0" Then
            SerialPort_cu.Close()
            SerialPort_cu.PortName = COM_Port_digital
            ' 19200 baud, 8 data bits, no parity, one stop bit.
            SerialPort_cu.BaudRate = 19200
            SerialPort_cu.DataBits = 8
            SerialPort_cu.Parity = Parity.None
            SerialPort_cu.StopBits = StopBits.One
            SerialPort_cu.Handshake = Handshake.None
            SerialPort_cu.Encoding = System.Text.Encoding.Default
            SerialPort_cu.ReadTimeout = 10000
            SerialPort_cu.Open()
            digitalport_geöffnet = True
        End If
        Exit Sub

err_comopen_cu:

        If form_erster_Programmstart.Visible = False Then
            If digital = True Then

                msgAusgabe("Die ControlUnit konnte nicht erreicht werden, bitte prüfe, ob das USB-Kabel eingesteckt ist.", "OKError", "Fehler beim öffnen des COM-Ports #0083")
            End If
        End If

        ' Unlike arduino_öffnen, a failed open here also switches the menu to simulation and
        ' stores Messhardware 0.
        SerialPort_cu.Close()
        SimulationToolStripMenuItem.Checked = True
        DigitalrennbahnMitCarreraCUToolStripMenuItem.Checked = False

        Messhardware = 0
        Call messhardware_schreiben(Messhardware)
        digitalport_geöffnet = False

    End Sub


    Private Sub tmr_CU_Werte_zerlegen_Tick(sender As Object, e As EventArgs) Handles tmr_CU_Werte_zerlegen.Tick
        Dim Tankstand_tmp As Double

        ' Received text accumulates in RxDataCU. RxDataCU_zerlegen then fills RxDataCU2 with the
        ' reply to be evaluated.
        RxDataCU = RxDataCU & ReceiveSerialData_CU()

        If RxDataCU <> "" Then
            RxDataCU_zerlegen()

            If RxDataCU2 <> "" Then
                ' Any reply at all counts as contact, even one that is not evaluated further.
                CU_kein_Kontakt_Hinweis = False

                ' Only replies of 16 or 18 characters that start with "?:" are evaluated. The
                ' character at index 11 is read as the tank state.
                If (RxDataCU2.Length = 16) Or (RxDataCU2.Length = 18) Then

                    If RxDataCU2.Substring(0, 2) = "?:" Then
                        ' Val turns that character into a number, and a non-digit gives 0. State 1
                        ' or 2 raises the pitlane hint; 0 or 4 sets the average tank time to 0;
                        ' values above 4 set CU_pitlane; 3 changes nothing. For example, '5' gives
                        ' 5 and sets CU_pitlane.
                        Tankstand_tmp = Val(RxDataCU2.Substring(11, 1))

                        If (Tankstand_tmp = 1) Or (Tankstand_tmp = 2) Then
                            CU_pitlane_Hinweis = True
                        End If

                        If (Tankstand_tmp = 0) Or (Tankstand_tmp = 4) Then
                            aktuelles_Rennen.Tank_DurchschnittZeit = 0
                        End If

                        If Tankstand_tmp > 4 Then
                            CU_pitlane = True
                        End If

                    End If
                End If
            End If

            ' Cleared so that the same reply is not evaluated again on the next tick.
            RxDataCU2 = ""

        End If

    End Sub

    Private Sub tmr_CU_einschalten_Tick(sender As Object, e As EventArgs) Handles tmr_CU_einschalten.Tick
        tmr_CU_einschalten.Enabled = False
        Call cu_öffnen()
    End Sub

    Private Sub tanken_digital_prüfen()
        ' Only prepares the check. The decision is made later in tmr_CU_tank_prüfung_Tick, after
        ' the poll and parse timers have run.
        CU_pitlane_Hinweis = False
        ' No contact until the first reply; the CU answers each 100 ms poll once, so every other
        ' 50 ms read is empty and must not count as lost contact.
        CU_kein_Kontakt_Hinweis = True

        tmr_Abfrage_digital.Enabled = True
        tmr_CU_Werte_zerlegen.Enabled = True
        tmr_CU_tank_prüfung.Enabled = True
    End Sub

    Private Sub tmr_Abfrage_digital_Tick(sender As Object, e As EventArgs) Handles tmr_Abfrage_digital.Tick
        ' The literal """?" sends a double-quote character followed by ?. Nothing is sent while
        ' the port is closed.
        If (SerialPort_cu.IsOpen = True) Then SerialPort_cu.WriteLine("""?")
    End Sub

    Private Sub tmr_CU_tank_prüfung_Tick(sender As Object, e As EventArgs) Handles tmr_CU_tank_prüfung.Tick
        ' One-shot timer: polling and parsing stop together with it.
        tmr_CU_tank_prüfung.Enabled = False
        tmr_Abfrage_digital.Enabled = False
        tmr_CU_Werte_zerlegen.Enabled = False

        ' A missing pitlane only disables refuelling, and the race still continues. Only a
        ' complete lack of replies stops rennen_starten_Teil2 from being called.
        If CU_pitlane_Hinweis = True Then
            msgAusgabe("Keine Pitlane (Art.Nr. 30356) angeschlossen. Tankfunktion wird deaktiviert.", "OKHint", "Pitlane nicht vorhanden")
            aktuelles_Rennen.Tank_DurchschnittZeit = 0
        End If

        If CU_kein_Kontakt_Hinweis = True Then
            msgAusgabe("Die CU befindet sich im Standby-Modus oder die Kabelverbindung wurde getrennt.", "OKHint", "ControlUnit nicht ansprechbar")

        Else
            Call rennen_starten_Teil2()
        End If
    End Sub

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' components is disposed only when disposing is True. The base Dispose in Finally runs
            ' even if that throws.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
