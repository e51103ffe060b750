' A settings window for the serial measurement hardware reached through Form1.SerialPort_arduino.
' On load it copies the shared program settings into its fields and controls: COM port,
' sensor-to-pin assignments, light direction, track-current reversal and the IS command. Menus,
' checkboxes and buttons send commands to the device at once while the port is open, and a timer
' polls replies and highlights sensor rows that report an event. OK writes the edited values back
' to the shared settings, and Cancel restores the snapshots taken at load. Option Compare Text
' makes every string comparison here case-insensitive.
Option Compare Text

Imports System.IO.Ports
Imports System.Threading
Imports System.IO
Imports System.Windows

Public Class form_Hardwareeinstellungen_AT2560

    ''' <summary>
    ''' Load sets this to True after the first scaling, so later Load events on the same instance
    ''' skip Bildschirm_einstellen and do not multiply control sizes by the factor again.
    ''' </summary>
    Private _grössenanpassung As Boolean = False
    ''' <summary>
    ''' Read when the instance is created and refreshed only by the port-list menu;
    ''' com_Ports_ermitteln fills the port combo from this array.
    ''' </summary>
    Private ports() As String = SerialPort.GetPortNames
    ''' <summary>
    ''' Snapshot of COM_Port_analog, taken in com_Ports_ermitteln; Cancel writes it back.
    ''' </summary>
    Private COM_Port_einstellungen As String = ""
    ''' <summary>
    ''' Snapshot of the global reversal flag taken at load; the reversal combo changes the global at
    ''' once, so Cancel uses this copy to undo it.
    ''' </summary>
    Private AT2560_Bahnstromumkehrung_einstellungen As Boolean = False
    ''' <summary>
    ''' Working copy of the IS command. It is loaded from IS_Befehl, overwritten by each
    ''' sensorauswertung_neu_starten, and copied back to IS_Befehl only on OK.
    ''' </summary>
    Private IS_Befehl_Einstellungen As String = ""
    ''' <summary>
    ''' Toggled by btn_testbetrieb and used by its handler to choose between the test-on and
    ''' test-off command sequences.
    ''' </summary>
    Private testbetrieb As Boolean = False
    Private RxZähler As Integer = 0 'kann später wieder entfernt werden
    ''' <summary>
    ''' The direction menu items change the global Ampelrichtung directly, so Cancel writes this
    ''' copy back.
    ''' </summary>
    Private Ampelrichtung_Einstellungen As Boolean = False 'usprüngliche Ampelrichtung
    ''' <summary>
    ''' True only while Load runs. COM_Port_Arduino_Einstellungen_öffnen reads it, so a port opening
    ''' started while the window is being built skips the 2-second wait.
    ''' </summary>
    Private fensterstart As Boolean = True

    ''' <summary>
    ''' Lets the caller preset the flag, for example to suppress scaling.
    ''' </summary>
    Public Property grössenanpassung As Boolean
        Get
            Return _grössenanpassung
        End Get
        Set(value As Boolean)
            _grössenanpassung = value
        End Set
    End Property

#Region "Fensterinitialisierung"
    ''' <summary>
    ''' Runs on every show. It clears the AT_laden and AT_speichern flags that Cancel and OK later
    ''' read to start Form1's load/save timer, then scales once, applies colours, clears the
    ''' checkboxes, copies the settings, switches the current back on and reports the port state.
    ''' </summary>
    Private Sub form_Hardwareeinstellungen_AT2560_Load(sender As Object, e As EventArgs) Handles Me.Load
        fensterstart = True
        Startscripte.AT_laden = False 'Variable wird benötigt, um zu unterscheiden, ob beim Beenden Einstellungen abgebrochen wird oder eine andere Einstellungsdatei geladen werden soll
        Startscripte.AT_speichern = False
        testbetrieb = False 'der Testbetrieb steht auf nein
        btn_testbetrieb.Text = "IR-Sensoren Testmodus"
        If grössenanpassung = False Then            'Bildschirmanpassung
            Bildschirm_einstellen()
            grössenanpassung = True
        End If
        If Startscripte.farben > 0 Then             'Farben auf die Oberfläche übertragen.
            farben_einstellen()
        End If
        'alle Checkboxen zunächst löschen
        chk_Ampel1.Checked = False
        chk_Ampel2.Checked = False
        chk_Ampel3.Checked = False
        chk_Ampel4.Checked = False
        chk_Ampel5.Checked = False
        chk_Ampel_alle.Checked = False
        chk_Ampel_grün.Checked = False
        chk_Ampel_Chaos.Checked = False
        chk_Signal_Rennende.Checked = False
        chk_bahnstrom1.Checked = False
        chk_bahnstrom2.Checked = False
        chk_bahnstrom3.Checked = False
        chk_bahnstrom4.Checked = False
        chk_bahnstrom5.Checked = False
        chk_bahnstrom6.Checked = False
        chk_Bahnstrom_alle.Checked = False
        ' Copying the settings also sets the reversal combo's index. If that index changes, the
        ' combo handler runs, which clears the lane boxes and switches the current on.
        Werte_für_Einstellungsfenster_übernehmen() 'die Einstellungen müssen aus dem Programm übernommen werden
        ' This is the same call the reversal combo handler makes after clearing the lane boxes.
        bahnstrom(0, "ein")
        ' From here on, each port opening waits 2 seconds before checking the result.
        fensterstart = False
        ' analogport_geöffnet is the shared open-state flag; a red port field marks the port as
        ' closed.
        If analogport_geöffnet = False Then
            txt_COMPORT.BackColor = Color.Red
            lsb_Arduino_Status.Items.Add("COM-Port nicht geöffnet")
        Else
            txt_COMPORT.BackColor = Farbe_Hintergrund
            lsb_Arduino_Status.Items.Add("COM-Port geöffnet")
        End If
    End Sub
#End Region

#Region "Screensize anpassen"
    ''' <summary>
    ''' Scales the form to its screen using one factor for both axes: the smaller of work-area
    ''' width/1920 and height/1032. This keeps the whole layout inside the work area and keeps its
    ''' proportions.
    ''' </summary>
    Private Sub Bildschirm_einstellen()
        Dim Monitor_faktor_x As Double
        Dim Monitor_faktor_y As Double
        Dim Monitor_faktor As Double
        Dim X_Skalierung As Double = Screen.FromControl(Me).WorkingArea.Width
        Dim Y_Skalierung As Double = Screen.FromControl(Me).WorkingArea.Height
        ' Example: a 1366×728 work area gives 0.7115 and 0.7054, so the factor is 0.7054. A
        ' control 300 px wide becomes 211.6, which is stored as 212 when assigned to the Integer
        ' property.
        Monitor_faktor_x = X_Skalierung / 1920
        Monitor_faktor_y = Y_Skalierung / 1032
        Monitor_faktor = 0

        If Monitor_faktor_x < Monitor_faktor_y Then
            Monitor_faktor = Monitor_faktor_x
        Else
            Monitor_faktor = Monitor_faktor_y
        End If

        ' Only the first two nesting levels are moved and resized, and fonts are set only on the
        ' first level. Deeper controls keep their designer geometry.
        If Monitor_faktor <> 1 Then       'Größenanpassung des Oberflächendesigns an die bevorzugte Monitorgröße von 1920 x 1080 pixel. Erst aller Elemente der ersten Ebene werden angepasst.
            For Each thiscontrol As Control In Me.Controls
                thiscontrol.Left = thiscontrol.Left * Monitor_faktor
                thiscontrol.Top = thiscontrol.Top * Monitor_faktor
                thiscontrol.Height = thiscontrol.Height * Monitor_faktor
                thiscontrol.Width = thiscontrol.Width * Monitor_faktor
                ' A new Font is built because Font.Size is read-only. Only the family name is
                ' kept, so other font properties such as style fall back to defaults.
                thiscontrol.Font = New Font(thiscontrol.Font.Name, (thiscontrol.Font.Size * Monitor_faktor))
                'Zweite Ebene wird angepasst
                For Each subcontrol As Control In thiscontrol.Controls
                    subcontrol.Left = subcontrol.Left * Monitor_faktor
                    subcontrol.Top = subcontrol.Top * Monitor_faktor
                    subcontrol.Height = subcontrol.Height * Monitor_faktor
                    subcontrol.Width = subcontrol.Width * Monitor_faktor
                Next
            Next
        End If
        ' These lines run even when the factor is 1, where they change nothing. The list columns
        ' are scaled separately because column widths are not child controls.
        lsv_Sensoren.Columns.Item(0).Width = lsv_Sensoren.Columns.Item(0).Width * Monitor_faktor
        lsv_Sensoren.Columns.Item(1).Width = lsv_Sensoren.Columns.Item(1).Width * Monitor_faktor
        Me.Width = Me.Width * Monitor_faktor
        Me.Height = Me.Height * Monitor_faktor
        ' Centers the scaled form in the work area. With a 1366 px work area and a 1300 px form,
        ' Left is the work-area left plus 33.
        Me.Left = Screen.FromControl(Me).WorkingArea.Left + (X_Skalierung - Me.Width) / 2
        Me.Top = Screen.FromControl(Me).WorkingArea.Top + (Y_Skalierung - Me.Height) / 2
    End Sub
#End Region

#Region "Farben einstellen"
    ''' <summary>
    ''' Applies the shared palette to three nesting levels. Each control first gets the general
    ''' colours, and buttons, combo boxes and text boxes then get their own pair. Load calls this
    ''' only when Startscripte.farben is greater than 0.
    ''' </summary>
    Private Sub farben_einstellen()
        For Each ctl As Control In Me.Controls
            'alle Objekte auf der Oberfläche erhalten die Standardfarben
            ctl.BackColor = Farbe_Hintergrund
            ctl.ForeColor = Farbe_Vordergrund
            If TypeOf (ctl) Is Button Then
                ctl.BackColor = Farbe_ButtonHintergrund
                ctl.ForeColor = Farbe_ButtonVordergrund
            End If
            If TypeOf (ctl) Is ComboBox Then
                ctl.BackColor = Farbe_TextHintergrund
                ctl.ForeColor = Farbe_TextVordergrund
            End If
            If TypeOf (ctl) Is TextBox Then
                ctl.BackColor = Farbe_TextHintergrund
                ctl.ForeColor = Farbe_TextVordergrund
            End If
            For Each subctl As Control In ctl.Controls
                'alle Objekte auf der Oberfläche erhalten die Standardfarben
                subctl.BackColor = Farbe_Hintergrund
                subctl.ForeColor = Farbe_Vordergrund
                If TypeOf (subctl) Is Button Then
                    subctl.BackColor = Farbe_ButtonHintergrund
                    subctl.ForeColor = Farbe_ButtonVordergrund
                End If
                If TypeOf (subctl) Is ComboBox Then
                    subctl.BackColor = Farbe_TextHintergrund
                    subctl.ForeColor = Farbe_TextVordergrund
                End If
                If TypeOf (subctl) Is TextBox Then
                    subctl.BackColor = Farbe_TextHintergrund
                    subctl.ForeColor = Farbe_TextVordergrund
                End If
                For Each sub2ctl As Control In subctl.Controls
                    'alle Objekte auf der Oberfläche erhalten die Standardfarben
                    sub2ctl.BackColor = Farbe_Hintergrund
                    sub2ctl.ForeColor = Farbe_Vordergrund
                    If TypeOf (sub2ctl) Is Button Then
                        sub2ctl.BackColor = Farbe_ButtonHintergrund
                        sub2ctl.ForeColor = Farbe_ButtonVordergrund
                    End If
                    If TypeOf (sub2ctl) Is ComboBox Then
                        sub2ctl.BackColor = Farbe_TextHintergrund
                        sub2ctl.ForeColor = Farbe_TextVordergrund
                    End If
                    If TypeOf (sub2ctl) Is TextBox Then
                        sub2ctl.BackColor = Farbe_TextHintergrund
                        sub2ctl.ForeColor = Farbe_TextVordergrund
                    End If
                Next
            Next
        Next
        'alle Objekte auf der Oberfläche erhalten die Standardfarben
        Me.BackColor = Farbe_Hintergrund
    End Sub
#End Region

#Region "Einstellungswerte übernehmen"

    ''' <summary>
    ''' Fills the window from the shared settings. Each AT2560_Sensor(i) holds type numbers for pin
    ''' i joined by "##", and every number from 1 to 45 becomes one list row of type text plus pin.
    ''' </summary>
    Private Sub Werte_für_Einstellungsfenster_übernehmen()
        'einstellungsfenster muss die Werte aus dem Programm übernehmen
        IS_Befehl_Einstellungen = IS_Befehl
        txt_AT2560Datei.Text = strAT2560_Name
        Ampelrichtung_Einstellungen = Ampelrichtung
        If Ampelrichtung_Einstellungen = True Then
            LinksNachRechtsToolStripMenuItem.Checked = True
            RechtsNachLinksToolStripMenuItem.Checked = False
        Else
            LinksNachRechtsToolStripMenuItem.Checked = False
            RechtsNachLinksToolStripMenuItem.Checked = True
        End If
        lsv_Sensoren.Items.Clear()
        ' Sorting is off while rows are added, so Items(Count - 1) is the row just added. With
        ' sorting on, a new row could be inserted elsewhere and the pin would land on the wrong
        ' row.
        lsv_Sensoren.Sorting = SortOrder.None
        For i As Integer = 0 To Sensormax
            ' Example: AT2560_Sensor(13) = "0##1" splits into "0" and "1". "0" fails the range
            ' test, and "1" adds a row with analog_Sensorart(1) and pin "13".
            Dim analogsplit() = Split(AT2560_Sensor(i), "##")
            For j = 0 To analogsplit.Count - 1      'Prüfung, ob die einzelnen Teile Gültige Sensoren sind.
                If (Val(analogsplit(j)) > 0 And Val(analogsplit(j)) <= 45) Then
                    lsv_Sensoren.Items.Add(analog_Sensorart(Val(analogsplit(j))))
                    lsv_Sensoren.Items(lsv_Sensoren.Items.Count - 1).SubItems.Add(i.ToString)
                End If
            Next
        Next
        ' Sorting is turned back on only after all pins are attached.
        lsv_Sensoren.Sorting = SortOrder.Ascending
        com_Ports_ermitteln()
        AT2560_Bahnstromumkehrung_einstellungen = AT2560_Bahnstromumkehrung
        ' Index 1 of the combo means reversed and index 0 means normal, the same mapping used when
        ' values are written back.
        If AT2560_Bahnstromumkehrung = True Then
            cbo_Bahnstromumkehrung.SelectedIndex = 1
        Else
            cbo_Bahnstromumkehrung.SelectedIndex = 0
        End If

    End Sub
#End Region

#Region "COM-Port ermitteln"
    ''' <summary>
    ''' Fills the port combo from the cached ports array and retakes the COM port snapshot. After a
    ''' refresh from the port-list menu, Cancel therefore restores the port that was current at the
    ''' refresh.
    ''' </summary>
    Private Sub com_Ports_ermitteln()
        ToolStripComboBox1.Items.Clear()
        ToolStripComboBox1.Items.AddRange(ports)
        COM_Port_einstellungen = COM_Port_analog
        txt_COMPORT.Text = COM_Port_einstellungen
        ' Setting the text can select a matching list item, which may raise the combo's
        ' SelectedIndexChanged and start a port opening.
        ToolStripComboBox1.Text = COM_Port_einstellungen
        lsb_Arduino_Status.Items.Add("COM-Ports wurden ermittelt.")
    End Sub
#End Region

#Region "Werte an Programm übergeben und Einstellungsdatei neu schreiben."
    ''' <summary>
    ''' Commits the window's values to the shared settings. It rebuilds AT2560_Sensor in the same
    ''' "##" format that Werte_für_Einstellungsfenster_übernehmen splits, commits the reversal flag
    ''' and the working IS command, and sends that command to the device.
    ''' </summary>
    Private Sub Werte_aus_Einstellungsfenster_an_Programm_übergeben()
        'aus dem Einstellungsfenster werden die Werte an das Programm übergeben.
        Dim zähler As Integer = 0
        strAT2560_Name = txt_AT2560Datei.Text
        COM_Port_analog = ToolStripComboBox1.Text
        ' Every pin from 0 to Sensormax is reset to "0" first, so a pin with no rows reads back as
        ' no sensor.
        For i As Integer = 0 To Sensormax
            AT2560_Sensor(i) = "0"
        Next
        ' Each row's type text is looked up again among types 1 to 45. Example: a row of type 2 on
        ' pin 11 gives "0##2", and a second row of type 32 on pin 11 gives "0##2##32".
        For i = 0 To lsv_Sensoren.Items.Count - 1
            For j = 1 To 45
                If analog_Sensorart(j) = lsv_Sensoren.Items(i).SubItems(0).Text Then
                    AT2560_Sensor(Val(lsv_Sensoren.Items(i).SubItems(1).Text)) = AT2560_Sensor(Val(lsv_Sensoren.Items(i).SubItems(1).Text)) & "##" & j.ToString
                End If
            Next
        Next
        If cbo_Bahnstromumkehrung.SelectedIndex = 1 Then
            AT2560_Bahnstromumkehrung = True
        Else
            AT2560_Bahnstromumkehrung = False
        End If
        IS_Befehl = IS_Befehl_Einstellungen
        Form1.Befehl_IS_an_AT2560_übertragen(IS_Befehl)
    End Sub
#End Region

#Region "Abbrechen"
    ''' <summary>
    ''' Sends ":R;" while the port is open (the command the reset button labels "Sensoren reseten"),
    ''' restores the port, direction and reversal snapshots and stops the poll timer. It then hands
    ''' control back to Form1. AT2560_Sensor and IS_Befehl are not written here, so the shared
    ''' sensor settings stay as they were.
    ''' </summary>
    Private Sub btn_abbrechen_Click(sender As Object, e As EventArgs) Handles btn_abbrechen.Click
        'timerereignis wird beendet
        If Form1.SerialPort_arduino.IsOpen = True Then
            Form1.SerialPort_arduino.WriteLine(":R;")
        End If
        testbetrieb = False
        'ursprüngliche werte wieder übernehmen, falls sie geändert wurden
        COM_Port_analog = COM_Port_einstellungen
        Ampelrichtung = Ampelrichtung_Einstellungen
        AT2560_Bahnstromumkehrung = AT2560_Bahnstromumkehrung_einstellungen

        tmr_Arduino_Einstellungen.Enabled = False
        Form1.arduino_Messhardware_ansteuern()       'gibt es eine Datei, die gestartet wird. Es wird ein neuer Timer gestartet, um die Verbindung zur Arduino-Messhardware herzustellen.
        ' AT_laden is set by the load-file menu item before it clicks this button.
        If AT_laden = True Then                        'Gespeicherte Einstellungsdateien laden, wenn der COM-Port erfolgreich geöffnet wurde.
            Form1.Timer_AT2560_LADEN_SPEICHERN_starten()
        End If
        Me.Close()

    End Sub
#End Region

#Region "OK"
    ''' <summary>
    ''' Commits only while the port is open, then marks the hardware type, clicks Form1's matching
    ''' menu item, triggers the signal routine and starts the save timer if a save was requested.
    ''' Otherwise the window stays open.
    ''' </summary>
    Private Sub btn_ok_Click(sender As Object, e As EventArgs) Handles btn_ok.Click
        'timerereignis wird beendet
        testbetrieb = False
        If Form1.SerialPort_arduino.IsOpen = True Then
            Form1.SerialPort_arduino.WriteLine(":R;")
            Werte_aus_Einstellungsfenster_an_Programm_übergeben()
            Messhardware = 1                                                'die Messhardware wird gekennzeichnet
            Form1.AnalogrennbahnMitAT2560ToolStripMenuItem.PerformClick()   'Eleganter ist eine direkte Veränderung in den Menüeinträgen. Die sind optisch aber erst erkennbar, wenn schon automatisch Optionen nur bis zu den Spuranzahl markiert werden.
            tmr_Arduino_Einstellungen.Enabled = False
            Form1.Ampelsignal_geben()
            If AT_speichern = True Then                                 'Gespeicherte Einstellungsdateien laden, wenn der COM-Port erfolgreich geöffnet wurde.
                Form1.Timer_AT2560_LADEN_SPEICHERN_starten()
            End If
            Me.Close()
        Else
            ' Clearing the flag here keeps a failed save request from carrying over to a later OK.
            AT_speichern = False
            lsb_Arduino_Status.Items.Add("COM-Port kann nicht geöffnet werden!")
            msgAusgabe("Bitte wähle zunächst einen gültigen COM-Port aus.", "OKHint", "Hinweis")
        End If
    End Sub
#End Region

#Region "COM-Port öffnen"
    ''' <summary>
    ''' Closes the current port and retries with the combo's port name. A name of "COM0" (in any
    ''' case, because of Option Compare Text) skips everything after the close, so the port stays
    ''' closed.
    ''' </summary>
    Private Sub COM_Port_Arduino_Einstellungen_öffnen()
        Dim comPortOK As Boolean = False
        If Form1.SerialPort_arduino.IsOpen = True Then
            Form1.SerialPort_arduino.Close()            'COM-Port schließen
        End If
        COM_Port_analog = ToolStripComboBox1.Text
        If COM_Port_analog <> "COM0" Then           'COM0 bedeutet, es ist eine interne Auswahl des Programms. Es soll versucht werden, den port zu öffnen.
            Form1.arduino_öffnen()
            tmr_Arduino_Einstellungen.Enabled = True
            lsb_Arduino_Status.Items.Clear()
            lsb_Arduino_Status.Items.Add("COM-Port öffnen")
            lsb_Arduino_Status.Items.Add(COM_Port_analog)
            lsb_Arduino_Status.Items.Add("... bitte warten ...")
            lsb_Arduino_Status.Refresh()                                        'Anzeige wird jetzt aktualisiert und nicht erst zum Schluss.
            If fensterstart = False Then Thread.Sleep(2000)                     'Wartezeit, in der Anzeige wird aktualisiert und unterbrochen, vor allem sehen die Absprünge zu rot und grün nicht hektisch aus. Beim Fensterstart wird keine Wartezeit benötigt.
            ' comPortOK starts as False and is read back after the call, so this call is what
            ' reports success.
            Form1.prüfe_ob_COMPort_offen(comPortOK)                             'wurde der richtige COM-Port mit dem richtigen Rennbahnmodus geöffnet, wird gleich festgestellt
            ' The poll timer follows the shared open flag, and the result branch below may switch
            ' it off again.
            If analogport_geöffnet = True Then
                tmr_Arduino_Einstellungen.Enabled = True
            Else
                tmr_Arduino_Einstellungen.Enabled = False
            End If
            If comPortOK = True Then
                lsb_Arduino_Status.Items.Add(COM_Port_analog + " geöffnet")
                analog = True                                                   'es muss zwingend auf Analogrennbahn gestellt werden, damit durch den testserial.txt - Kontakt die richtige Auswertung in der Backgroundworker_ProgressChanged - Sub erfolgen kann.
                txt_COMPORT.BackColor = Farbe_Hintergrund
                ' After a successful open, the current sensor list is sent to the device as a
                ' fresh IS command.
                sensorauswertung_neu_starten()
            Else
                lsb_Arduino_Status.Items.Add(COM_Port_analog + " öffnen fehlgeschlagen")
                msgAusgabe("Der COM-Port " & COM_Port_analog & " konnte nicht geöffnet werden. Bitte wähle einen anderen COM-Port aus.", "OKHint", "Hinweis")
                analog = False
                tmr_Arduino_Einstellungen.Enabled = False
                txt_COMPORT.BackColor = Color.Red
            End If
        End If
    End Sub
#End Region

#Region "Empfangsdaten auswerten"
    ''' <summary>
    ''' Polls the port. New bytes are appended to the shared RxData buffer, and RxData_zerlegen
    ''' yields the pending command in RxData2, which is logged, checked for a sensor event and then
    ''' cleared.
    ''' </summary>
    Private Sub tmr_Arduino_Einstellungen_Tick(sender As Object, e As EventArgs) Handles tmr_Arduino_Einstellungen.Tick
        RxData &= ReceiveSerialData()
        If RxData <> "" Then
            RxData_zerlegen()                       'teilt im Einstellungsmodus alle vom Arduino empfangenen Daten in einzelne Befehle auf
            If RxData2 <> "" Then                   'RxData2 enthält den derzeit anstehenden Befehl
                lsb_Arduino_Status.Items.Add(RxData2)
                Ausgabe_Sensorevent(RxData2)
                RxData2 = ""                        'RxData2 wurde weiterverarbeitet und wird zurückgesetzt
                ' Selecting the last line scrolls it into view, and resetting to -1 removes the
                ' highlight.
                lsb_Arduino_Status.SelectedIndex = lsb_Arduino_Status.Items.Count - 1
                lsb_Arduino_Status.SelectedIndex = -1
            End If
        End If
    End Sub

    ''' <summary>
    ''' Parses a sensor event and lights every list row whose pin matches. Only messages longer than
    ''' 3 characters that start with ":S" or ":TL" and contain a comma are used; all others are
    ''' ignored.
    ''' </summary>
    Private Sub Ausgabe_Sensorevent(Sensorevent As String)
        Dim zeichen As Integer = 0
        Dim Trennzeichen As Integer = InStr(1, Sensorevent, ":")
        If Sensorevent.Length > 3 Then
            If (Sensorevent.Substring(0, 2) = ":S") Or (Sensorevent.Substring(0, 3) = ":TL") Then
                ' The ":TL" form has one extra letter, so the number starts one character later.
                ' Example: ":TL5,100;" has its colon at 1 (raised to 2) and its comma at 5, so
                ' Substring(3, 1) gives "5".
                If Sensorevent.Substring(0, 3) = ":TL" Then
                    Trennzeichen = Trennzeichen + 1
                End If
                Dim Sensorevent_Endzeichen As Integer = InStr(1, Sensorevent, ",")
                If Sensorevent_Endzeichen > 0 Then
                    ' ":S3,1234;" has its comma at 4, reads Substring(2, 1) = "3" and gives pin 3.
                    ' Because of Option Compare Text, the prefix test also accepts lowercase letters.
                    zeichen = Val(Sensorevent.Substring(Trennzeichen + 1, Sensorevent_Endzeichen - Trennzeichen - 2)) 'sensornummer ist enthalten
                    For i = 0 To lsv_Sensoren.Items.Count - 1
                        If Val(lsv_Sensoren.Items(i).SubItems(1).Text) = zeichen Then
                            lsv_Sensoren.Items(i).BackColor = Color.LightGreen
                            ' The reset timer is started only if it is not already running, so
                            ' rows lit later turn white together with the first ones on its next
                            ' tick.
                            If tmr_Farben_Sensoranzeige_zurücksetzen.Enabled = False Then
                                tmr_Farben_Sensoranzeige_zurücksetzen.Enabled = True
                            End If
                        End If
                    Next
                End If
            End If
        End If
    End Sub
#End Region

#Region "Farben der gemeldeten Sensoren zurücksetzen"
    ''' <summary>
    ''' A one-shot timer: one tick turns every row white and disables the timer until the next
    ''' sensor event.
    ''' </summary>
    Private Sub tmr_Farben_Sensoranzeige_zurücksetzen_Tick(sender As Object, e As EventArgs) Handles tmr_Farben_Sensoranzeige_zurücksetzen.Tick
        For i = 0 To lsv_Sensoren.Items.Count - 1
            lsv_Sensoren.Items(i).BackColor = Color.White
        Next
        tmr_Farben_Sensoranzeige_zurücksetzen.Enabled = False
    End Sub
#End Region

#Region "Firmware-Version abfragen"
    ''' <summary>
    ''' The reply arrives through the poll timer and is shown in the status list like any other
    ''' message.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        If Form1.SerialPort_arduino.IsOpen = True Then
            Form1.SerialPort_arduino.WriteLine(":V;")
            lsb_Arduino_Status.Items.Add("Firmware-Versionsinformation abfragen")
        Else
            msgAusgabe("Der COM-Port ist nicht geöffnet, der Befehl kann nicht ausgeführt werden.", "OKHint", "Hinweis")
        End If
    End Sub
#End Region

#Region "Sensoren zurücksetzen"
    ''' <summary>
    ''' This sends the same ":R;" that Cancel and OK send.
    ''' </summary>
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        If Form1.SerialPort_arduino.IsOpen = True Then
            Form1.SerialPort_arduino.WriteLine(":R;")
            lsb_Arduino_Status.Items.Add("Sensoren reseten")
            tmr_Sensoren_nach_Reset_neu_einstellen.Enabled = True                   'Timer startet Sensoreinstellungen neu - ansonsten geht die "IS"-Befehlsübermittlung an den ARdunio unter.
        Else
            msgAusgabe("Der COM-Port ist nicht geöffnet, der Befehl kann nicht ausgeführt werden.", "OKHint", "Hinweis")
        End If
    End Sub
#End Region

#Region "Timestamp anfordern"
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        If Form1.SerialPort_arduino.IsOpen = True Then
            Form1.SerialPort_arduino.WriteLine(":T;")
            lsb_Arduino_Status.Items.Add("Timestamp anfordern")
        Else
            msgAusgabe("Der COM-Port ist nicht geöffnet, der Befehl kann nicht ausgeführt werden.", "OKHint", "Hinweis")
        End If
    End Sub
#End Region

#Region "Startsignal senden"
    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        If Form1.SerialPort_arduino.IsOpen = True Then
            Form1.SerialPort_arduino.WriteLine(":S;")
            lsb_Arduino_Status.Items.Add("Startsignal senden")
        Else
            msgAusgabe("Der COM-Port ist nicht geöffnet, der Befehl kann nicht ausgeführt werden.", "OKHint", "Hinweis")
        End If
    End Sub
#End Region

#Region "Ampel Checkboxen"
    ''' <summary>
    ''' Derives the command from the last character of the checkbox caption. The digits 1 to 5 give
    ''' "A1" to "A5", "n" gives "A6", "l" gives "C" and "e" gives "E", so renaming a caption changes
    ''' the command sent. Letters have Val 0 and fail the digit test.
    ''' </summary>
    Private Sub chk_Ampel_CheckedChanged(sender As Object, e As EventArgs) Handles chk_Ampel_Chaos.CheckedChanged, chk_Ampel_grün.CheckedChanged, chk_Ampel5.CheckedChanged, chk_Ampel4.CheckedChanged, chk_Ampel3.CheckedChanged, chk_Ampel2.CheckedChanged, chk_Ampel1.CheckedChanged, chk_Signal_Rennende.CheckedChanged
        Dim ampel As String = sender.text.ToString.Substring(sender.text.ToString.Length - 1, 1)
        ' When the port is closed the box still changes state, but nothing is sent.
        If Form1.SerialPort_arduino.IsOpen = True Then
            If Val(ampel) > 0 And Val(ampel) < 6 Then 'Ampeln
                If sender.Checked Then
                    ampel_schalten("A" & ampel, "ein")
                Else
                    ampel_schalten("A" & ampel, "aus")
                End If
            End If
            ' The comparisons with letters are case-insensitive under Option Compare Text.
            If ampel = "n" Then 'Ampel grün
                If sender.Checked Then
                    ampel_schalten("A6", "ein")
                Else
                    ampel_schalten("A6", "aus")
                End If
            End If
            If ampel = "l" Then 'Chaos großes l
                If sender.Checked Then
                    ampel_schalten("C", "ein")
                Else
                    ampel_schalten("C", "aus")
                End If
            End If
            If ampel = "e" Then ' Rennende
                If sender.Checked Then
                    ampel_schalten("E", "ein")
                Else
                    ampel_schalten("E", "aus")
                End If
            End If
        End If
    End Sub
#End Region

#Region "Checkbox Bahnstrom"
    ''' <summary>
    ''' The lane number is the caption's last character. The sense is inverted: a checked box
    ''' switches that lane's current off, and an unchecked box switches it on.
    ''' </summary>
    Private Sub chk_bahnstrom_CheckedChanged(sender As Object, e As EventArgs) Handles chk_bahnstrom6.CheckedChanged, chk_bahnstrom5.CheckedChanged, chk_bahnstrom4.CheckedChanged, chk_bahnstrom3.CheckedChanged, chk_bahnstrom2.CheckedChanged, chk_bahnstrom1.CheckedChanged
        Dim bahn As String = sender.text.ToString.Substring(sender.text.ToString.Length - 1, 1)
        If Form1.SerialPort_arduino.IsOpen = True Then
            If sender.Checked Then
                bahnstrom(bahn, "aus")
            Else
                bahnstrom(bahn, "ein")
            End If
        End If
    End Sub
#End Region

#Region "Checboxen Bahnstrom bis Spur2, 4 oder 6"
    ''' <summary>
    ''' Each assignment raises that box's own handler, so one command is sent for each lane whose
    ''' state actually changes.
    ''' </summary>
    Private Sub chk_Bahnstrom_alle_CheckedChanged(sender As Object, e As EventArgs) Handles chk_Bahnstrom_alle.CheckedChanged
        If chk_Bahnstrom_alle.Checked = True Then
            chk_bahnstrom1.Checked = True
            chk_bahnstrom2.Checked = True
            chk_bahnstrom3.Checked = True
            chk_bahnstrom4.Checked = True
            chk_bahnstrom5.Checked = True
            chk_bahnstrom6.Checked = True
        Else
            chk_bahnstrom1.Checked = False
            chk_bahnstrom2.Checked = False
            chk_bahnstrom3.Checked = False
            chk_bahnstrom4.Checked = False
            chk_bahnstrom5.Checked = False
            chk_bahnstrom6.Checked = False
        End If
    End Sub
#End Region

#Region "Checboxen Ampelsteuerung - alle"
    ''' <summary>
    ''' This box is not in the light handler's event list, so it sends nothing itself; the eight
    ''' boxes it sets each send their own command.
    ''' </summary>
    Private Sub chk_Ampel_alle_CheckedChanged(sender As Object, e As EventArgs) Handles chk_Ampel_alle.CheckedChanged
        If sender.checked Then
            chk_Ampel1.Checked = True
            chk_Ampel2.Checked = True
            chk_Ampel3.Checked = True
            chk_Ampel4.Checked = True
            chk_Ampel5.Checked = True
            chk_Ampel_grün.Checked = True
            chk_Ampel_Chaos.Checked = True
            chk_Signal_Rennende.Checked = True
        Else
            chk_Ampel1.Checked = False
            chk_Ampel2.Checked = False
            chk_Ampel3.Checked = False
            chk_Ampel4.Checked = False
            chk_Ampel5.Checked = False
            chk_Ampel_grün.Checked = False
            chk_Ampel_Chaos.Checked = False
            chk_Signal_Rennende.Checked = False
        End If
    End Sub
#End Region

#Region "comboboxen dürfen nicht elektronisch verändert werden"
    ''' <summary>
    ''' Suppressing every key leaves list selection as the only way to change these combos. It also
    ''' keeps typed text in the port combo from starting a port opening.
    ''' </summary>
    Private Sub cbo_keypress(sender As Object, e As KeyEventArgs) Handles cbo_Bahnstromumkehrung.KeyDown, ToolStripComboBox1.KeyDown
        e.SuppressKeyPress = True
    End Sub
#End Region

#Region "Bahnstromrichtung"
    ''' <summary>
    ''' Writes the shared reversal flag immediately (Cancel restores it from the snapshot). It then
    ''' clears all lane boxes, each previously checked one sending "ein", and calls bahnstrom(0,
    ''' "ein") as Load does.
    ''' </summary>
    Private Sub cbo_Bahnstromumkehrung_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbo_Bahnstromumkehrung.SelectedIndexChanged
        If cbo_Bahnstromumkehrung.SelectedIndex = 1 Then
            AT2560_Bahnstromumkehrung = True
        Else
            AT2560_Bahnstromumkehrung = False
        End If
        chk_Bahnstrom_alle.Checked = False
        chk_bahnstrom1.Checked = False
        chk_bahnstrom2.Checked = False
        chk_bahnstrom3.Checked = False
        chk_bahnstrom4.Checked = False
        chk_bahnstrom5.Checked = False
        chk_bahnstrom6.Checked = False
        bahnstrom(0, "ein")
    End Sub
#End Region

#Region "Sensoren hinzufügen"
    ''' <summary>
    ''' Allows at most 100 rows. It copies the current rows into lsv_Sensoren_kopie for the add
    ''' dialog and stops the poll timer before the modal dialog opens. This handler does not restart
    ''' the timer or turn sorting back on.
    ''' </summary>
    Private Sub SensorenHinzufügenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SensorenHinzufügenToolStripMenuItem.Click
        lsv_Sensoren.Sorting = SortOrder.None
        If lsv_Sensoren.Items.Count >= 100 Then
            msgAusgabe("Die maximale Anzahl an Sensoreintragungen ist erreicht. Es können keine weiteren Sensoren hinzugefügt werden.", "OKHint", "Hinweis")
        Else
            lsv_Sensoren_kopie.Items.Clear()
            For i = 0 To lsv_Sensoren.Items.Count - 1   'vorhandene Sensoren von lsv_Sensoren in lsv_Sensoren_kopie kopieren
                lsv_Sensoren_kopie.Items.Add(lsv_Sensoren.Items(i).SubItems(0).Text)
                ' The existing pin subitem is passed to SubItems.Add, rather than its text.
                lsv_Sensoren_kopie.Items(lsv_Sensoren_kopie.Items.Count - 1).SubItems.Add(lsv_Sensoren.Items(i).SubItems(1))
            Next
            tmr_Arduino_Einstellungen.Enabled = False
            form_Sensor_hinzufuegen.ShowDialog()
        End If
    End Sub
#End Region

#Region "Sensor entfernen"
    ''' <summary>
    ''' Removes only the first selected row, yet the IS command is rebuilt and sent even when
    ''' nothing was removed.
    ''' </summary>
    Private Sub SensorenEntfernenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SensorenEntfernenToolStripMenuItem.Click
        If lsv_Sensoren.SelectedItems.Count = 0 Then
            msgAusgabe("Es wurde kein Sensor zum Entfernen ausgewählt!", "OKHint", "Hinweis")
        Else
            lsv_Sensoren.Items.RemoveAt(lsv_Sensoren.SelectedIndices.Item(0))
        End If
        sensorauswertung_neu_starten()
    End Sub
#End Region

#Region "COM-Port wählen"
    ''' <summary>
    ''' Choosing a port from the list tries to open it at once.
    ''' </summary>
    Private Sub toolstripComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ToolStripComboBox1.SelectedIndexChanged
        COM_Port_analog = ToolStripComboBox1.Text
        txt_COMPORT.Text = ToolStripComboBox1.Text
        COM_PortsToolStripMenuItem.HideDropDown()
        COM_Port_Arduino_Einstellungen_öffnen()
    End Sub
#End Region

#Region "Sensorauswertung neu starten"
    ''' <summary>
    ''' Rebuilds the IS command from the list and sends it. Pending input is read and discarded
    ''' first, so old replies are not shown as new events. The local IS_Befehl hides the shared one,
    ''' which changes only on OK through IS_Befehl_Einstellungen.
    ''' </summary>
    Public Sub sensorauswertung_neu_starten()
        RxData &= ReceiveSerialData()                                           'Empfangene Daten löschen 
        RxData = ""
        tmr_Arduino_Einstellungen.Enabled = True                                'Timer starten
        Dim IS_Befehl As String = ":IS,"
        For i = 0 To lsv_Sensoren.Items.Count - 1
            ' The rows are taken in their current order. Each pin is trimmed and followed by ".".
            IS_Befehl = IS_Befehl & Trim(lsv_Sensoren.Items(i).SubItems(1).Text) & "."
        Next
        lsv_Sensoren.Sorting = SortOrder.Ascending
        ' Removes the last character. Example: pins 13 and 11 give ":IS,13.11." and then
        ' ":IS,13.11;". An empty list gives ":IS," and then ":IS;".
        IS_Befehl = IS_Befehl.Substring(0, IS_Befehl.Length - 1) & ";"
        Form1.Befehl_IS_an_AT2560_übertragen(IS_Befehl)
        IS_Befehl_Einstellungen = IS_Befehl
    End Sub
#End Region

#Region "File löschen"
    ''' <summary>
    ''' Deletes the selected "*.at" files from strAT2560_Pfad. Any error jumps to Exitsub and shows
    ''' one message, so files deleted before the error stay deleted and the rest are skipped.
    ''' </summary>
    Private Sub DateiLöschenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DateiLöschenToolStripMenuItem.Click
        On Error GoTo Exitsub
        dlg_Dateien_löschen.verzeichnis = strAT2560_Pfad
        dlg_Dateien_löschen.pattern = "*.at"
        dlg_Dateien_löschen.Text = "Einstellungsdatei für AT2560 Einstellungen löschen"
        If dlg_Dateien_löschen.ShowDialog() = DialogResult.OK Then
            If dlg_Dateien_löschen.lst_Dateinamen.SelectedItems.Count > 0 Then
                For i = 0 To dlg_Dateien_löschen.lst_Dateinamen.SelectedItems.Count - 1
                    ' The path is built from the dialog's directory plus a backslash plus the file
                    ' name shown in the list.
                    Dim pfad As String = dlg_Dateien_löschen.verzeichnis & "\" & dlg_Dateien_löschen.lst_Dateinamen.SelectedItems.Item(i).ToString
                    ' Files go to the recycle bin, and only error dialogs are shown. FileIO.FileSystem
                    ' is called directly: Mono's My.Computer.FileSystem.DeleteFile with these options
                    ' deletes a folder of that name instead.
                    FileIO.FileSystem.DeleteFile(pfad,
                                 Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs,
                                 Microsoft.VisualBasic.FileIO.RecycleOption.SendToRecycleBin)
                Next
            End If
        End If
        ' Keeps a run without errors from falling through into the error message.
        Exit Sub
Exitsub:
        msgAusgabe("Es ist ein Fehler beim Löschen der AT2560-Einstellungsdatei aufgetreten.", "OKError", "Fehler beim Löschen #0054")
    End Sub
#End Region

#Region "File laden"
    ''' <summary>
    ''' Sets the load request and then runs Cancel, so the edits are undone before Form1's load
    ''' timer starts.
    ''' </summary>
    Private Sub DateiLadenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DateiLadenToolStripMenuItem.Click
        AT_laden = True                                                 'geladene File wird später geändert und wieder abgespeichert.
        btn_abbrechen.PerformClick()
    End Sub
#End Region

#Region "Einstellungsdatei schreiben"
    ''' <summary>
    ''' Sets the save request and then runs OK. If the port is closed, OK clears the request again
    ''' and the window stays open.
    ''' </summary>
    Private Sub DateiSpeichernToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DateiSpeichernToolStripMenuItem.Click
        AT_speichern = True                                                 'geladene File wird später geändert und wieder abgespeichert.
        btn_ok.PerformClick()
    End Sub
#End Region

#Region "IR-Aussteuerung testen"

    ''' <summary>
    ''' Toggles the IR test mode. Switching off sends ":TOFF;", waits 500 ms on the UI thread and
    ''' sends ":R;", then starts the one-shot timer that resends the IS command. Switching on sends
    ''' ":TON;" only while the port is open, but the mode flag and button text change either way.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles btn_testbetrieb.Click
        If testbetrieb = True Then
            If Form1.SerialPort_arduino.IsOpen = True Then
                Form1.SerialPort_arduino.WriteLine(":TOFF;")
                Thread.Sleep(500)
                Form1.SerialPort_arduino.WriteLine(":R;")
            End If
            testbetrieb = False
            btn_testbetrieb.Text = "IR-Sensoren Testmodus"
            lsb_Arduino_Status.Items.Add("Testbetrieb ausgeschaltet")
            tmr_Sensoren_nach_Reset_neu_einstellen.Enabled = True
        Else
            If Form1.SerialPort_arduino.IsOpen = True Then Form1.SerialPort_arduino.WriteLine(":TON;")
            testbetrieb = True
            btn_testbetrieb.Text = "Testmodus ausschalten"
            lsb_Arduino_Status.Items.Add("Testbetrieb eingeschaltet")
        End If
    End Sub

#End Region

#Region "Einrichtungsassistent"
    ''' <summary>
    ''' On Yes it starts Form1's wizard timer and closes directly. Unlike Cancel, it neither sends
    ''' ":R;" nor restores the snapshot values.
    ''' </summary>
    Private Sub EinrichtungsassitentStartenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EinrichtungsassitentStartenToolStripMenuItem.Click
        If msgAusgabe("Durch den Einrichtungsassistenten werden bereits durchgeführte Änderungen und Ergänzungen der Sensoren verworfen. Soll der Assistent gestartet werden?", "YesNoQuest", "Frage zum Start des Einrichtungsassistenten") = "Yes" Then
            Form1.Timer_Einrichtungsassi_starten()
            Me.Close()
        End If
    End Sub
#End Region

#Region "Standardeinstellungen übernehmen"
    ''' <summary>
    ''' Adds types 1 and 2 on pins 13 and 11. The callers turn sorting off first so each pin goes
    ''' onto the row just added.
    ''' </summary>
    Private Sub standard_1_2_hinzufügen()
        lsv_Sensoren.Items.Add(analog_Sensorart(1))
        lsv_Sensoren.Items(lsv_Sensoren.Items.Count - 1).SubItems.Add("13") 'Pin 13
        lsv_Sensoren.Items.Add(analog_Sensorart(2))
        lsv_Sensoren.Items(lsv_Sensoren.Items.Count - 1).SubItems.Add("11") 'Pin 11
    End Sub

    ''' <summary>
    ''' Adds types 3 and 4 on pins 9 and 7.
    ''' </summary>
    Private Sub standard_3_4_hinzufügen()
        lsv_Sensoren.Items.Add(analog_Sensorart(3))
        lsv_Sensoren.Items(lsv_Sensoren.Items.Count - 1).SubItems.Add("9") 'Pin 9
        lsv_Sensoren.Items.Add(analog_Sensorart(4))
        lsv_Sensoren.Items(lsv_Sensoren.Items.Count - 1).SubItems.Add("7") 'Pin 7
    End Sub

    ''' <summary>
    ''' Adds types 5 and 6 on pins 12 and 10.
    ''' </summary>
    Private Sub standard_5_6_hinzufügen()
        lsv_Sensoren.Items.Add(analog_Sensorart(5))
        lsv_Sensoren.Items(lsv_Sensoren.Items.Count - 1).SubItems.Add("12") 'Pin 12
        lsv_Sensoren.Items.Add(analog_Sensorart(6))
        lsv_Sensoren.Items(lsv_Sensoren.Items.Count - 1).SubItems.Add("10") 'Pin 10
    End Sub

    ''' <summary>
    ''' Replaces the whole list with the two-lane default and sends it as a new IS command.
    ''' </summary>
    Private Sub SpurigToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SpurigToolStripMenuItem.Click
        If Hinweisnachricht_Standardeinstellungen_Löschung() = True Then
            lsv_Sensoren.Items.Clear()
            lsv_Sensoren.Sorting = SortOrder.None
            standard_1_2_hinzufügen()
            lsv_Sensoren.Sorting = SortOrder.Ascending
            sensorauswertung_neu_starten()
        End If
    End Sub

    ''' <summary>
    ''' Four-lane default: pairs 1/2 and 3/4.
    ''' </summary>
    Private Sub SpurigToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles SpurigToolStripMenuItem1.Click
        If Hinweisnachricht_Standardeinstellungen_Löschung() = True Then
            lsv_Sensoren.Items.Clear()
            lsv_Sensoren.Sorting = SortOrder.None
            standard_1_2_hinzufügen()
            standard_3_4_hinzufügen()
            lsv_Sensoren.Sorting = SortOrder.Ascending
            sensorauswertung_neu_starten()
        End If
    End Sub

    ''' <summary>
    ''' Six-lane default: all three pairs.
    ''' </summary>
    Private Sub SpurigToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles SpurigToolStripMenuItem2.Click
        If Hinweisnachricht_Standardeinstellungen_Löschung() = True Then
            lsv_Sensoren.Items.Clear()
            lsv_Sensoren.Sorting = SortOrder.None
            standard_1_2_hinzufügen()
            standard_3_4_hinzufügen()
            standard_5_6_hinzufügen()
            lsv_Sensoren.Sorting = SortOrder.Ascending
            sensorauswertung_neu_starten()
        End If
    End Sub

    ''' <summary>
    ''' msgAusgabe returns the answer as text. Under Option Compare Text, "Yes" also matches in any
    ''' case.
    ''' </summary>
    Private Function Hinweisnachricht_Standardeinstellungen_Löschung() As Boolean
        If msgAusgabe("Sollen die Standardeinstellungen gesetzt werden? Alle bisherigen Sensoreinstellungen werden dadurch gelöscht!", "YesNoQuest", "Setzen der Standardwerte") = "Yes" Then
            Return True
        Else
            Return False
        End If
    End Function

#End Region

#Region "Chaostaster"
    ''' <summary>
    ''' Removes every row whose text matches a type from 31 to 37. After a removal, j = 37 ends the
    ''' inner loop and i = i - 1 makes the outer loop look again at the same index, which now holds
    ''' the next row.
    ''' </summary>
    Private Sub chaostaster_löschen()                              'löscht alle Chaostaster aus den Sensorenlisten
        Dim taster_findung As Boolean = False
        For i = 0 To lsv_Sensoren.Items.Count - 1   'lauft den lsv ab und sucht ob Chaostaster dabei ist.
            ' The For bound is evaluated once, so after removals i runs past the shortened list;
            ' the check inside skips those indexes. Example: rows A, C31, C32 lose C31 at i = 1,
            ' then C32 at the revisited i = 1, and i = 2 is skipped.
            If i <= lsv_Sensoren.Items.Count Then
                ' Types 31 to 37 are the chaos buttons, the ones the menu items below add.
                For j = 31 To 37
                    If i <= lsv_Sensoren.Items.Count - 1 Then
                        If lsv_Sensoren.Items(i).Text = analog_Sensorart(j) Then
                            lsv_Sensoren.Items.RemoveAt(i)
                            j = 37
                            i = i - 1
                        End If
                    End If
                Next
            End If
        Next
    End Sub

    ''' <summary>
    ''' Existing chaos rows are removed first so the counts do not add up. One button uses type 31
    ''' on pin 5.
    ''' </summary>
    Private Sub ToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem2.Click
        chaostaster_löschen()
        lsv_Sensoren.Sorting = SortOrder.None
        lsv_Sensoren.Items.Add(analog_Sensorart(31))
        lsv_Sensoren.Items(lsv_Sensoren.Items.Count - 1).SubItems.Add("5")
        lsv_Sensoren.Sorting = SortOrder.Ascending
        sensorauswertung_neu_starten()
    End Sub

    ''' <summary>
    ''' Two buttons: types 32 and 33 on pins 5 and 4.
    ''' </summary>
    Private Sub ToolStripMenuItem3_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem3.Click
        chaostaster_löschen()
        lsv_Sensoren.Sorting = SortOrder.None
        lsv_Sensoren.Items.Add(analog_Sensorart(32))
        lsv_Sensoren.Items(lsv_Sensoren.Items.Count - 1).SubItems.Add("5")
        lsv_Sensoren.Items.Add(analog_Sensorart(33))
        lsv_Sensoren.Items(lsv_Sensoren.Items.Count - 1).SubItems.Add("4")
        lsv_Sensoren.Sorting = SortOrder.Ascending
        sensorauswertung_neu_starten()
    End Sub

    ''' <summary>
    ''' Three buttons: types 32 to 34 on pins 5 to 3.
    ''' </summary>
    Private Sub ToolStripMenuItem4_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem4.Click
        chaostaster_löschen()
        lsv_Sensoren.Sorting = SortOrder.None
        lsv_Sensoren.Items.Add(analog_Sensorart(32))
        lsv_Sensoren.Items(lsv_Sensoren.Items.Count - 1).SubItems.Add("5")
        lsv_Sensoren.Items.Add(analog_Sensorart(33))
        lsv_Sensoren.Items(lsv_Sensoren.Items.Count - 1).SubItems.Add("4")
        lsv_Sensoren.Items.Add(analog_Sensorart(34))
        lsv_Sensoren.Items(lsv_Sensoren.Items.Count - 1).SubItems.Add("3")
        lsv_Sensoren.Sorting = SortOrder.Ascending
        sensorauswertung_neu_starten()
    End Sub

    ''' <summary>
    ''' Four buttons: types 32 to 35 on pins 5 to 2.
    ''' </summary>
    Private Sub ToolStripMenuItem5_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem5.Click
        chaostaster_löschen()
        lsv_Sensoren.Sorting = SortOrder.None
        lsv_Sensoren.Items.Add(analog_Sensorart(32))
        lsv_Sensoren.Items(lsv_Sensoren.Items.Count - 1).SubItems.Add("5")
        lsv_Sensoren.Items.Add(analog_Sensorart(33))
        lsv_Sensoren.Items(lsv_Sensoren.Items.Count - 1).SubItems.Add("4")
        lsv_Sensoren.Items.Add(analog_Sensorart(34))
        lsv_Sensoren.Items(lsv_Sensoren.Items.Count - 1).SubItems.Add("3")
        lsv_Sensoren.Items.Add(analog_Sensorart(35))
        lsv_Sensoren.Items(lsv_Sensoren.Items.Count - 1).SubItems.Add("2")
        lsv_Sensoren.Sorting = SortOrder.Ascending
        sensorauswertung_neu_starten()
    End Sub
#End Region

#Region "Ampelrichtung"
    ''' <summary>
    ''' Lights 1 to 5 are switched off before the direction changes; each box that was checked sends
    ''' "aus" while the port is open. The shared Ampelrichtung changes at once, and Cancel restores
    ''' it.
    ''' </summary>
    Private Sub LinksNachRechtsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LinksNachRechtsToolStripMenuItem.Click
        chk_Ampel1.Checked = False
        chk_Ampel2.Checked = False
        chk_Ampel3.Checked = False
        chk_Ampel4.Checked = False
        chk_Ampel5.Checked = False
        Ampelrichtung = True
        LinksNachRechtsToolStripMenuItem.Checked = True
        RechtsNachLinksToolStripMenuItem.Checked = False
    End Sub

    ''' <summary>
    ''' Mirror of the left-to-right handler with the flag set to False.
    ''' </summary>
    Private Sub RechtsNachLinksToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RechtsNachLinksToolStripMenuItem.Click
        chk_Ampel1.Checked = False
        chk_Ampel2.Checked = False
        chk_Ampel3.Checked = False
        chk_Ampel4.Checked = False
        chk_Ampel5.Checked = False
        Ampelrichtung = False
        LinksNachRechtsToolStripMenuItem.Checked = False
        RechtsNachLinksToolStripMenuItem.Checked = True
    End Sub
#End Region

#Region "COM-Ports ermitteln"
    ''' <summary>
    ''' The port names are read once before the waits. The loop then adds status lines and sleeps 2
    ''' seconds five times, blocking the UI for about 10 seconds, before the combo is refilled from
    ''' that earlier reading.
    ''' </summary>
    Private Sub LisToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LisToolStripMenuItem.Click
        ports = SerialPort.GetPortNames
        For i = 1 To 5                  'mehrfaches Aktualisieren der COMPort-Liste
            lsb_Arduino_Status.Items.Add("")
            lsb_Arduino_Status.Items.Add("Bitte warten...")
            lsb_Arduino_Status.SelectedIndex = lsb_Arduino_Status.Items.Count - 1
            lsb_Arduino_Status.SelectedIndex = -1
            Thread.Sleep(2000)
        Next
        com_Ports_ermitteln()
    End Sub
#End Region

#Region "Sensoreneinstellungen nach einem Reset neu einstellen"
    ''' <summary>
    ''' Started by the reset button and by switching test mode off. The delay before the IS command
    ''' is resent is this timer's interval.
    ''' </summary>
    Private Sub tmr_Sensoren_nach_Reset_neu_einstellen_Tick(sender As Object, e As EventArgs) Handles tmr_Sensoren_nach_Reset_neu_einstellen.Tick
        tmr_Sensoren_nach_Reset_neu_einstellen.Enabled = False                  'Timer wurde einmalig aktiviert nach dem Klick des Reset-Buttons. Die Sensoren werden neu eingestellt
        sensorauswertung_neu_starten()

    End Sub
#End Region

End Class
