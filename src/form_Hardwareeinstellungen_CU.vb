' Dialog for choosing and opening the serial port of the CU, sending it commands and showing its
' replies live. Picking a port in the combo box calls form1.cu_öffnen and, on success, starts two
' timers: tmr_Abfrage_Zieldurchfahrt keeps writing a query to the shared form1.SerialPort_cu,
' while tmr_CU_Einstellungen gathers received text into RxDataCU and routes each reply, by its
' length, to the light pictures, fuel labels, lap counters and timestamp labels. The port name,
' colours and serial buffers are shared module-level state. OK passes the port on by setting
' Messhardware and clicking a main-form menu item, while Cancel restores the port name remembered
' on load.
Option Compare Text

Imports VB = Microsoft.VisualBasic

Public Class form_Hardwareeinstellungen_CU

    ''' <summary>
    ''' Set to True after the first layout scaling, so a form instance that is shown again is not
    ''' shrunk or enlarged a second time.
    ''' </summary>
    Public Property grössenanpassung As Boolean = False

    ''' <summary>
    ''' Filled once when the form is built; only ListeNeuErstellenToolStripMenuItem_Click reads the
    ''' port list again.
    ''' </summary>
    Dim ports() As String = System.IO.Ports.SerialPort.GetPortNames
    ''' <summary>
    ''' Port name remembered when the form loads; btn_abbrechen_Click writes it back to the shared
    ''' COM_Port_digital.
    ''' </summary>
    Dim COM_Port_einstellungen As String = ""
    Dim RxZähler As Integer = 0
    ''' <summary>
    ''' Last start-light digit that was drawn. It starts at -1, so the first status reply always
    ''' redraws the pictures.
    ''' </summary>
    Dim ampelstatus As Integer = -1
    ''' <summary>
    ''' Lap counters for tracks 1 to 7; index 0 is unused.
    ''' </summary>
    Dim runden(7) As Integer
    ''' <summary>
    ''' When True, every reply is echoed into lsb_CU_Antwort.
    ''' </summary>
    Dim statusausgabe As Boolean = False

    Private Sub form_Hardwareeinstellungen_CU_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        ' The scaling runs only on the first load, because it multiplies the current sizes and a
        ' second pass would scale them again.
        If grössenanpassung = False Then
            Bildschirm_einstellen()
            grössenanpassung = True
        End If

        If farben > 0 Then
            farben_einstellen()
        End If

        For i = 1 To 6
            runden(i) = 0
        Next i

        lsb_CU_Status.Items.Clear()
        lsb_CU_Antwort.Items.Clear()

        com_Ports_ermitteln()
        ' The port name shown when the dialog opens is kept, so Cancel can undo a later port
        ' change.
        COM_Port_einstellungen = COM_Port_digital
        txt_COMPORT.Text = COM_Port_digital
        ToolStripComboBox2.Text = COM_Port_digital

        If digitalport_geöffnet = False Then
            txt_COMPORT.BackColor = System.Drawing.Color.Red
            lsb_CU_Status.Items.Add("COM-Port nicht geöffnet")
        Else
            txt_COMPORT.BackColor = Farbe_Hintergrund
            lsb_CU_Status.Items.Add("COM-Port geöffnet")
        End If

    End Sub

    Private Sub Bildschirm_einstellen()
        ' The layout is designed for a 1920 x 1032 working area. The smaller of the two ratios is
        ' used, so the form keeps its proportions and still fits. For example, 1366 x 728 gives xf
        ' 0.711 and yf 0.705, so f is 0.705.
        Dim bildschirmbreite As Double = Screen.FromControl(Me).WorkingArea.Width
        Dim bildschirmhoehe As Double = Screen.FromControl(Me).WorkingArea.Height

        Dim xf As Double = bildschirmbreite / 1920
        Dim yf As Double = bildschirmhoehe / 1032
        Dim f As Double = 0

        If xf < yf Then
            f = xf
        Else
            f = yf
        End If

        If f <> 1 Then

            ' Only two levels of nesting are scaled: top-level controls get position, size and
            ' font, and their direct children get position and size only.
            For Each c As Control In Me.Controls

                c.Left = CInt(c.Left * f)
                c.Top = CInt(c.Top * f)
                c.Height = CInt(c.Height * f)
                c.Width = CInt(c.Width * f)
                c.Font = New Drawing.Font(c.Font.Name, c.Font.Size * f)

                For Each cc As Control In c.Controls
                    cc.Left = CInt(cc.Left * f)
                    cc.Top = CInt(cc.Top * f)
                    cc.Height = CInt(cc.Height * f)
                    cc.Width = CInt(cc.Width * f)
                Next

            Next

        End If

        ' The tool-strip combo box is not in Me.Controls, so its font is scaled here. When f is 1,
        ' the size stays the same.
        ToolStripComboBox2.Font = New Drawing.Font(ToolStripComboBox2.Font.Name, ToolStripComboBox2.Font.Size * f)

        Me.Width = CInt(Me.Width * f)
        Me.Height = CInt(Me.Height * f)

        ' Centres the scaled form inside the working area of the screen it is on, offset by that
        ' area's left and top edge.
        Me.Left = Screen.FromControl(Me).WorkingArea.Left + CInt((bildschirmbreite - Me.Width) / 2)
        Me.Top = Screen.FromControl(Me).WorkingArea.Top + CInt((bildschirmhoehe - Me.Height) / 2)

    End Sub

    Private Sub farben_einstellen()

        ' Walks three levels of nesting. Each control first gets the general colours, and buttons,
        ' combo boxes and text boxes then get their own colour pair.
        For Each c As Control In Me.Controls

            c.BackColor = Farbe_Hintergrund
            c.ForeColor = Farbe_Vordergrund

            If TypeOf c Is Button Then
                c.BackColor = Farbe_ButtonHintergrund
                c.ForeColor = Farbe_ButtonVordergrund
            End If
            If TypeOf c Is ComboBox Then
                c.BackColor = Farbe_TextHintergrund
                c.ForeColor = Farbe_TextVordergrund
            End If
            If TypeOf c Is TextBox Then
                c.BackColor = Farbe_TextHintergrund
                c.ForeColor = Farbe_TextVordergrund
            End If

            For Each cc As Control In c.Controls

                cc.BackColor = Farbe_Hintergrund
                cc.ForeColor = Farbe_Vordergrund

                If TypeOf cc Is Button Then
                    cc.BackColor = Farbe_ButtonHintergrund
                    cc.ForeColor = Farbe_ButtonVordergrund
                End If
                If TypeOf cc Is ComboBox Then
                    cc.BackColor = Farbe_TextHintergrund
                    cc.ForeColor = Farbe_TextVordergrund
                End If
                If TypeOf cc Is TextBox Then
                    cc.BackColor = Farbe_TextHintergrund
                    cc.ForeColor = Farbe_TextVordergrund
                End If

                For Each ccc As Control In cc.Controls

                    ccc.BackColor = Farbe_Hintergrund
                    ccc.ForeColor = Farbe_Vordergrund

                    If TypeOf ccc Is Button Then
                        ccc.BackColor = Farbe_ButtonHintergrund
                        ccc.ForeColor = Farbe_ButtonVordergrund
                    End If
                    If TypeOf ccc Is ComboBox Then
                        ccc.BackColor = Farbe_TextHintergrund
                        ccc.ForeColor = Farbe_TextVordergrund
                    End If
                    If TypeOf ccc Is TextBox Then
                        ccc.BackColor = Farbe_TextHintergrund
                        ccc.ForeColor = Farbe_TextVordergrund
                    End If

                Next

            Next

        Next

        Me.BackColor = Farbe_Hintergrund

    End Sub

    ''' <summary>
    ''' Writes one track's lap count into its label. Track numbers outside 1 to 7 are ignored.
    ''' </summary>
    Private Sub runden_ausgeben(spur As Integer)
        Select Case spur
            Case 1
                lbl_Zähler1.Text = runden(1)
            Case 2
                lbl_Zähler2.Text = runden(2)
            Case 3
                lbl_Zähler3.Text = runden(3)
            Case 4
                lbl_Zähler4.Text = runden(4)
            Case 5
                lbl_Zähler5.Text = runden(5)
            Case 6
                lbl_Zähler6.Text = runden(6)
            Case 7
                lbl_Zähler7.Text = runden(7)
        End Select
    End Sub

    Private Sub com_Ports_ermitteln()

        ToolStripComboBox2.Items.Clear()
        ' The list comes from the ports field, so the combo box shows whatever was read at
        ' construction or at the last list refresh.
        ToolStripComboBox2.Items.AddRange(ports)
        ' This also overwrites the value Cancel restores, so after a list refresh Cancel keeps the
        ' current port.
        COM_Port_einstellungen = COM_Port_digital
        ToolStripComboBox2.Text = COM_Port_einstellungen
        lsb_CU_Status.Items.Add("COM-Ports wurden ermittelt.")

    End Sub

    Private Sub COM_Port_CU_Einstellungen_öffnen()

        ' After form1.cu_öffnen, this method reads IsOpen directly and does not rely on a return
        ' value.
        form1.cu_öffnen()

        If form1.SerialPort_cu.IsOpen = True Then
            statusausgabe = True
            ' Both timers are needed: one keeps querying the CU, the other reads and shows the
            ' replies.
            tmr_Abfrage_Zieldurchfahrt.Enabled = True
            lsb_CU_Status.Items.Add("COM-Port wurde geöffnet.")
            lsb_CU_Status.Items.Add(COM_Port_digital)
            tmr_CU_Einstellungen.Enabled = True
            ' Asks for the firmware version straight away; the reply is shown in lbl_Firmware by
            ' the receive timer.
            btn_Version_Click(Nothing, Nothing)
        Else
            lsb_CU_Status.Items.Add("COM-Port konnte nicht geöffnet werden.")
            lsb_CU_Status.Items.Add(COM_Port_digital)
            tmr_CU_Einstellungen.Enabled = False
        End If

        ' Selecting the last entry scrolls the list to it, and clearing the selection again leaves
        ' no row highlighted. This pair repeats after each block of log lines.
        lsb_CU_Status.SelectedIndex = lsb_CU_Status.Items.Count - 1
        lsb_CU_Status.SelectedIndex = -1

    End Sub

    Private Sub btn_abbrechen_Click(sender As System.Object, e As System.EventArgs) Handles btn_abbrechen.Click
        COM_Port_digital = COM_Port_einstellungen
        tmr_CU_Einstellungen.Enabled = False
        tmr_Abfrage_Zieldurchfahrt.Enabled = False
        Me.Close()
    End Sub

    Private Sub btn_ok_Click(sender As System.Object, e As System.EventArgs) Handles btn_ok.Click

        If form1.SerialPort_cu.IsOpen = True Then
            ' The hardware choice is stored before the main-form menu item is clicked, so the
            ' handler behind that item sees the new value.
            Messhardware = 2
            form1.DigitalrennbahnMitCarreraCUToolStripMenuItem.PerformClick()
            Me.Close()
        Else
            lsb_CU_Status.Items.Add("COM-Port kann nicht geöffnet werden!")
            msgAusgabe("Bitte wähle zunächst einen gültigen COM-Port aus.", "OKHint", "Hinweis")
            Exit Sub
        End If

        tmr_CU_Einstellungen.Enabled = False
        tmr_Abfrage_Zieldurchfahrt.Enabled = False
        Me.Close()

    End Sub

    Private Sub btn_Version_Click(sender As System.Object, e As System.EventArgs) Handles btn_Version.Click

        If form1.SerialPort_cu.IsOpen = True Then
            ' Chr(34) is a double quote and Chr(13) a carriage return. The same text is logged
            ' below, so the status list shows exactly what was sent.
            form1.SerialPort_cu.WriteLine(VB.Chr(34) + "0" + VB.Chr(13))
            lsb_CU_Status.Items.Add("Firmware-Versionsinformation abfragen")
            lsb_CU_Status.Items.Add(VB.Chr(34) + "0" + VB.Chr(13))
        Else
            lsb_CU_Status.Items.Add("COM-Port nicht geöffnet")
        End If

        lsb_CU_Status.SelectedIndex = lsb_CU_Status.Items.Count - 1
        lsb_CU_Status.SelectedIndex = -1

    End Sub

    Private Sub btn_Reset_Click(sender As System.Object, e As System.EventArgs) Handles btn_Reset.Click

        Dim txt_out As String = ""

        ' Sends a fixed sequence with short pauses in between, so the CU gets each command
        ' separately. Thread.Sleep holds the UI thread, about 0.6 s in total.
        If form1.SerialPort_cu.IsOpen = True Then

            tmr_Abfrage_Zieldurchfahrt.Enabled = True
            statusausgabe = True

            lsb_CU_Status.Items.Add("Reset wird durchgeführt")
            form1.SerialPort_cu.WriteLine(VB.Chr(34) + "=101" + VB.Chr(36))
            lsb_CU_Status.Items.Add("Interne Uhr der CU zurücksetzen: " + VB.Chr(34) + "=101" + VB.Chr(36))
            System.Threading.Thread.Sleep(100)

            ' txt_out is cleared before each CU_Befehl_berechnen call, so the text that is logged
            ' and sent is whatever that call leaves in it.
            txt_out = ""
            CU_Befehl_berechnen("19", "7", "0", "1", txt_out) ' Schaltung der Startampel bei 0
            lsb_CU_Status.Items.Add("Reset-Befehl senden: " + txt_out)
            form1.SerialPort_cu.WriteLine(txt_out)
            System.Threading.Thread.Sleep(100)

            txt_out = ""
            CU_Befehl_berechnen("20", "7", "15", "1", txt_out) ' Pitlane-Test senden - Achse 7 sollte immer als Schiedsrichteruhr gesetzt sein !
            lsb_CU_Status.Items.Add("Test Pitlane senden: " + txt_out)
            form1.SerialPort_cu.WriteLine(txt_out)
            System.Threading.Thread.Sleep(100)

            ' Six commands for axes 0 to 5, each followed by a 50 ms pause.
            For achse = 0 To 5 ' Jetzt die Achsen codieren und Tankanzeigen zurücksetzen
                txt_out = ""
                CU_Befehl_berechnen("2", achse.ToString, "15", "1", txt_out) ' Tank zurücksetzen
                form1.SerialPort_cu.WriteLine(txt_out)
                lsb_CU_Status.Items.Add("Tank zurücksetzen: " + txt_out)
                System.Threading.Thread.Sleep(50)
            Next

        Else
            lsb_CU_Status.Items.Add("COM-Port nicht geöffnet")
        End If

        lsb_CU_Status.SelectedIndex = lsb_CU_Status.Items.Count - 1
        lsb_CU_Status.SelectedIndex = -1

    End Sub

    Private Sub btn_Startsignal_Click(sender As System.Object, e As System.EventArgs) Handles btn_Startsignal.Click

        If form1.SerialPort_cu.IsOpen = True Then
            tmr_Abfrage_Zieldurchfahrt.Enabled = True
            statusausgabe = True
            ' Unlike the firmware query, this text ends with Chr(36), the dollar sign, and not
            ' with a carriage return.
            form1.SerialPort_cu.WriteLine(VB.Chr(34) + "T2P" + VB.Chr(36))
            lsb_CU_Status.Items.Add("Starttaste drücken")
            lsb_CU_Status.Items.Add(VB.Chr(34) + "T2P" + VB.Chr(36))
        Else
            lsb_CU_Status.Items.Add("COM-Port nicht geöffnet")
        End If

        lsb_CU_Status.SelectedIndex = lsb_CU_Status.Items.Count - 1
        lsb_CU_Status.SelectedIndex = -1

    End Sub

    Private Sub tmr_Abfrage_Zieldurchfahrt_Tick(sender As System.Object, e As System.EventArgs) Handles tmr_Abfrage_Zieldurchfahrt.Tick

        ' Errors from the write, for example a port that was lost, are skipped so the timer keeps
        ' running.
        On Error Resume Next

        If form1.SerialPort_cu.IsOpen = True Then
            form1.SerialPort_cu.WriteLine(VB.Chr(34) + "?")
        End If

    End Sub

    Private Sub tmr_CU_Einstellungen_Tick(sender As System.Object, e As System.EventArgs) Handles tmr_CU_Einstellungen.Tick

        Dim ph As Integer
        Dim ph_nr As Integer
        Dim ph_stamp As Long

        ' Received text is appended to the shared buffer, so a reply split across ticks can still
        ' be put together. The code below works on RxDataCU2 once RxDataCU_zerlegen has run.
        RxDataCU = RxDataCU + ReceiveSerialData_CU()
        If RxDataCU <> "" Then
            RxDataCU_zerlegen()

            If RxDataCU2 <> "" Then

                If statusausgabe = True Then
                    lsb_CU_Antwort.Items.Add(RxDataCU2)
                    RxZähler += 1
                    lsb_CU_Antwort.SelectedIndex = lsb_CU_Antwort.Items.Count - 1
                    lsb_CU_Antwort.SelectedIndex = -1
                End If

                ' A reply that starts with "0" is taken as the firmware version answer to
                ' btn_Version_Click.
                If RxDataCU2.Substring(0, 1) = "0" Then
                    lbl_Firmware.Text = RxDataCU2
                End If

                ' Replies of 16 or 18 characters are status replies: the character at index 10
                ' holds the start-light step, and indexes 2 to 8 hold one fuel character per
                ' track.
                If RxDataCU2.Length = 16 Or RxDataCU2.Length = 18 Then
                    If RxDataCU2.Substring(0, 2) = "?:" Then

                        ' Each picture set is loaded only when the digit differs from ampelstatus,
                        ' so repeated identical replies do not reload images on every tick. Steps
                        ' 3 to 6 each add one more lit light to the previous picture.
                        If (RxDataCU2.Substring(10, 1) = "0" Or RxDataCU2.Substring(10, 1) = "7") And ampelstatus <> 0 Then
                            ampelbild_laden(pic_ampel1, "rot_aus.gif")
                            ampelbild_laden(pic_ampel2, "rot_aus.gif")
                            ampelbild_laden(pic_ampel3, "rot_an.gif")
                            ampelbild_laden(pic_ampel4, "rot_aus.gif")
                            ampelbild_laden(pic_ampel5, "rot_aus.gif")
                        End If

                        If RxDataCU2.Substring(10, 1) = "1" And ampelstatus <> 1 Then
                            ampelbild_laden(pic_ampel1, "rot_an.gif")
                            ampelbild_laden(pic_ampel2, "rot_an.gif")
                            ampelbild_laden(pic_ampel3, "rot_an.gif")
                            ampelbild_laden(pic_ampel4, "rot_an.gif")
                            ampelbild_laden(pic_ampel5, "rot_an.gif")
                        End If

                        If RxDataCU2.Substring(10, 1) = "2" And ampelstatus <> 2 Then
                            ampelbild_laden(pic_ampel1, "rot_an.gif")
                            ampelbild_laden(pic_ampel2, "rot_aus.gif")
                            ampelbild_laden(pic_ampel3, "rot_aus.gif")
                            ampelbild_laden(pic_ampel4, "rot_aus.gif")
                            ampelbild_laden(pic_ampel5, "rot_aus.gif")
                        End If

                        If RxDataCU2.Substring(10, 1) = "3" And ampelstatus <> 3 Then
                            ampelbild_laden(pic_ampel2, "rot_an.gif")
                        End If

                        If RxDataCU2.Substring(10, 1) = "4" And ampelstatus <> 4 Then
                            ampelbild_laden(pic_ampel3, "rot_an.gif")
                        End If

                        If RxDataCU2.Substring(10, 1) = "5" And ampelstatus <> 5 Then
                            ampelbild_laden(pic_ampel4, "rot_an.gif")
                        End If

                        If RxDataCU2.Substring(10, 1) = "6" And ampelstatus <> 6 Then
                            ampelbild_laden(pic_ampel5, "rot_an.gif")
                        End If

                        ' Val of a non-digit character gives 0, so such a reply is then treated
                        ' like step 0 on the next comparison.
                        ampelstatus = Val(RxDataCU2.Substring(10, 1))

                    End If

                    ' Character code minus 47, so "0" (code 48) shows 1 and "?" (code 63) shows
                    ' 16. These labels are set for any 16 or 18 character reply, even without the
                    ' "?:" prefix.
                    lbl_Tankwert1.Text = Asc(RxDataCU2.Substring(2, 1)) - 47
                    lbl_Tankwert2.Text = Asc(RxDataCU2.Substring(3, 1)) - 47
                    lbl_Tankwert3.Text = Asc(RxDataCU2.Substring(4, 1)) - 47
                    lbl_Tankwert4.Text = Asc(RxDataCU2.Substring(5, 1)) - 47
                    lbl_Tankwert5.Text = Asc(RxDataCU2.Substring(6, 1)) - 47
                    lbl_Tankwert6.Text = Asc(RxDataCU2.Substring(7, 1)) - 47
                    lbl_Tankwert7.Text = Asc(RxDataCU2.Substring(8, 1)) - 47

                End If

                ' Replies of 11 or 12 characters are timing replies. Index 1 is the track number
                ' and indexes 2 to 9 the timestamp. A 12-character reply adds a flag at index 10,
                ' and an 11-character reply counts as flag 1.
                If RxDataCU2.Length = 12 Or RxDataCU2.Length = 11 Then

                    Dim txt_nr As String = RxDataCU2.Substring(1, 1)
                    ph_nr = 0
                    ph = 0
                    ph_stamp = 0

                    ph_nr = Val(txt_nr)
                    ph = 1

                    If RxDataCU2.Length = 12 Then
                        ph = Val(RxDataCU2.Substring(10, 1))
                    End If

                    ' Track numbers outside 1 to 7, including a non-digit that Val turns into 0,
                    ' are ignored.
                    If ph_nr >= 1 And ph_nr <= 7 Then

                        If ph = 1 Then

                            runden(ph_nr) = runden(ph_nr) + 1
                            ' The counter wraps from 1001 back to 0.
                            If runden(ph_nr) > 1000 Then
                                runden(ph_nr) = 0
                            End If
                            Call runden_ausgeben(ph_nr)
                        End If

                        txt_nr = RxDataCU2.Substring(2, 8)
                        Call zeit_pruefen(txt_nr)
                        ' The eight characters are reordered by zeit_pruefen into a hex number,
                        ' and the "&H" prefix lets the string conversion read them as hexadecimal.
                        ' For example, "00010000" becomes "00100000", which is 1048576 ms.
                        ph_stamp = "&H" & txt_nr
                        Call zeitausgabe(ph_stamp, ph_nr)

                    End If

                End If

            End If
            ' RxDataCU2 is cleared after handling, so the same reply is not processed again on the
            ' next tick.
            RxDataCU2 = ""
        End If

        ' The echo list is emptied after 100 echoed replies, so it does not grow without limit.
        If RxZähler = 100 Then
            RxZähler = 0
            lsb_CU_Antwort.Items.Clear()
        End If

    End Sub

    ''' <summary>
    ''' Turns the raw eight-character timestamp into hex text in place. The string must be eight
    ''' characters long, because the pair loop reads positions 1 to 8.
    ''' </summary>
    Private Sub zeit_pruefen(ByRef hh_zeit As String)

        Dim stanzahl As Integer
        Dim purgetime As String = ""

        For p = 1 To Len(hh_zeit)
            stanzahl = Asc(Mid(hh_zeit, p, 1))
            ' Characters above "9" are moved up by 7 codes, so ":" (58) to "?" (63) become "A" to
            ' "F".
            If stanzahl > 57 Then
                Mid(hh_zeit, p, 1) = Chr(stanzahl + 7)
            End If
        Next

        ' Swaps the characters in each pair: positions 2,1 then 4,3 and so on, so "12345678"
        ' becomes "21436587".
        For i = 2 To 8 Step 2
            purgetime = purgetime + Mid(hh_zeit, i, 1)
            purgetime = purgetime + Mid(hh_zeit, i - 1, 1)
        Next

        hh_zeit = purgetime

    End Sub

    ''' <summary>
    ''' Shows a millisecond count as minutes:seconds,milliseconds on the label of track fz. Hours
    ''' are computed but not shown.
    ''' </summary>
    Private Sub zeitausgabe(hh_zeit, fz)

        Dim a_stamp As String
        Dim std As String = "0"
        Dim min As String = "0"
        Dim sek As String = "0"
        Dim hun As String = "0"

        ' Str puts a leading space before positive numbers; CDbl in converttimestamp accepts it.
        a_stamp = Str(hh_zeit)
        Call converttimestamp(a_stamp, std, min, sek, hun)
        a_stamp = min & ":" & sek & "," & hun

        Select Case fz
            Case 1
                lbl_Zeitstempel1.Text = a_stamp
            Case 2
                lbl_Zeitstempel2.Text = a_stamp
            Case 3
                lbl_Zeitstempel3.Text = a_stamp
            Case 4
                lbl_Zeitstempel4.Text = a_stamp
            Case 5
                lbl_Zeitstempel5.Text = a_stamp
            Case 6
                lbl_Zeitstempel6.Text = a_stamp
            Case 7
                lbl_Zeitstempel7.Text = a_stamp
        End Select

    End Sub

    ''' <summary>
    ''' Splits a millisecond count into hours, minutes, seconds and milliseconds. Hours, minutes and
    ''' seconds are padded to two digits and milliseconds to three. For example, 1048576 gives 00,
    ''' 17, 28 and "576", and 5 milliseconds gives "005".
    ''' </summary>
    Private Sub converttimestamp(a_stamp As String, ByRef std As String, ByRef min As String, ByRef sec As String, ByRef hun As String)

        Dim dh_std As Double = 0
        Dim dh_min As Double = 0
        Dim dh_sec As Double = 0
        Dim dh_hun As Double = 0

        dh_std = Int(CDbl(a_stamp) / (60 * 60 * 1000))
        ' Each step stores the remainder back into the string, so the next division works on what
        ' is left.
        a_stamp = CDbl(a_stamp) - dh_std * 60 * 60 * 1000

        dh_min = Int(CDbl(a_stamp) / (60 * 1000))
        a_stamp = CDbl(a_stamp) - dh_min * 60 * 1000

        dh_sec = Int(CDbl(a_stamp) / (1000))
        a_stamp = CDbl(a_stamp) - dh_sec * 1000

        hun = a_stamp
        ' The padding runs twice to reach three digits: "5" becomes "05", then "005".
        If hun.Length < 3 Then hun = "0" + hun
        If hun.Length < 3 Then hun = "0" + hun

        sec = dh_sec.ToString
        If sec.Length < 2 Then sec = "0" + sec

        min = dh_min.ToString
        If min.Length < 2 Then min = "0" + min

        std = dh_std.ToString
        If std.Length < 2 Then std = "0" + std

    End Sub

    Public Sub sound_abspielen(soundname As String)

        ' Errors jump to L0, so a missing sound file is skipped without a message.
        On Error GoTo L0
        My.Computer.Audio.Play(strSoundPfad + "\" + strSoundKurzPfad + "\" + soundname)

L0:

    End Sub

    Public Sub ampelbild_laden(ByRef bild As PictureBox, Bildname As String)

        On Error GoTo L0
        ' Backslashes are turned into forward slashes before loading. Any load error is skipped,
        ' and the picture keeps its previous image.
        bild.Load((strSystemPfad + "\Ampel\" + Bildname).Replace("\", "/"))

L0:

    End Sub

    Private Sub btn_port_öffnen_Click(sender As System.Object, e As System.EventArgs) Handles btn_Abfrage_Start.Click

        ' Only switches the reply echo on; the port and timers stay as they are.
        statusausgabe = True

    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles btn_Abfrage_Stop.Click

        statusausgabe = False

    End Sub

    Private Sub EinrichtungsassistentToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles EinrichtungsassistentToolStripMenuItem.Click

        Dim Nutzerwahl As String

        ' msgAusgabe returns the chosen button as text, and only "Yes" starts the assistant and
        ' closes this dialog.
        Nutzerwahl = msgAusgabe("Soll der Einrichtungsassistent gestartet werden? Eventuell vorhandene Einstellungen können dadurch überschrieben werden.", "YesNoQuest", "Frage zum Start des Einrichtungsassistenten")

        If Nutzerwahl = "Yes" Then
            form1.Timer_Einrichtungsassi_starten()
            Me.Close()
        Else
            Exit Sub
        End If

    End Sub

    Private Sub LizenzschlüsselToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles LizenzschlüsselToolStripMenuItem.Click

        form_CU_Lizenz.ShowDialog()

    End Sub

    Private Sub ToolStripComboBox2_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ToolStripComboBox2.SelectedIndexChanged

        ' The firmware label is reset because the new port may lead to a different device. It is
        ' filled again when that device answers the version query.
        lbl_Firmware.Text = "unbekannt"

        ' Writes the choice into the shared port name before opening, because the opening goes
        ' through form1.
        COM_Port_digital = ToolStripComboBox2.Text
        txt_COMPORT.Text = COM_Port_digital
        COM_Port_CU_Einstellungen_öffnen()
        COM_PortsToolStripMenuItem.HideDropDown()

        If digitalport_geöffnet = False Then
            txt_COMPORT.BackColor = System.Drawing.Color.Red
            lsb_CU_Status.Items.Add("COM-Port nicht geöffnet")
        Else
            txt_COMPORT.BackColor = Farbe_TextHintergrund
            lsb_CU_Status.Items.Add("COM-Port geöffnet")
        End If

    End Sub

    Private Sub ListeNeuErstellenToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ListeNeuErstellenToolStripMenuItem.Click

        ' The port list is read again, then the UI thread waits 5 x 2 s before the combo box is
        ' filled.
        ports = System.IO.Ports.SerialPort.GetPortNames

        For i = 1 To 5
            lsb_CU_Status.Items.Add("Bitte warten...")
            lsb_CU_Status.SelectedIndex = lsb_CU_Status.Items.Count - 1
            lsb_CU_Status.SelectedIndex = -1
            System.Threading.Thread.Sleep(2000)
        Next

        com_Ports_ermitteln()

    End Sub

    Private Sub cbo_keypress(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles ToolStripComboBox2.KeyDown

        ' Every key is swallowed, so a port can only be picked from the list and not typed.
        e.SuppressKeyPress = True

    End Sub

    Private Sub CUBefehleSendenToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles CUBefehleSendenToolStripMenuItem.Click

        grp_CU_Befehl_erstellen.Visible = True

        ' Clears all input fields whenever the command panel is opened.
        btn_löschen.PerformClick()

    End Sub

    Private Sub btn_senden_Click(sender As System.Object, e As System.EventArgs) Handles btn_senden.Click

        ' A command is built only when command, data and value are all filled in.
        If txt_Befehl.Text <> "" And txt_Daten.Text <> "" And txt_Wert.Text <> "" Then

            Dim Anzahl As Double

            Anzahl = Val(txt_Wiederholung.Text)

            ' A repeat count that Val reads as 0 or less, such as an empty field, is set to "1"
            ' before building.
            If Anzahl <= 0 Then txt_Wiederholung.Text = "1"

            CU_Befehl_berechnen(txt_Befehl.Text, txt_Daten.Text, txt_Wert.Text, txt_Wiederholung.Text, txt_J_Befehl.Text)

        End If

        ' The text in txt_J_Befehl is sent whenever the port is open, even if the fields above
        ' were incomplete and nothing new was built.
        If form1.SerialPort_cu.IsOpen = True Then
            lsb_CU_Status.Items.Add("Befehl senden: " + txt_J_Befehl.Text)
            lsb_CU_Antwort.Items.Add("sent " + txt_J_Befehl.Text)
            form1.SerialPort_cu.WriteLine(txt_J_Befehl.Text)
        End If

    End Sub

    Private Sub btn_Befehl_erstellen_Click(sender As System.Object, e As System.EventArgs) Handles btn_Befehl_erstellen.Click

        ' Same checks and defaults as btn_senden_Click, but the command is only shown in
        ' txt_J_Befehl and not sent.
        If txt_Befehl.Text <> "" And txt_Daten.Text <> "" And txt_Wert.Text <> "" Then

            Dim Anzahl As Double

            Anzahl = Val(txt_Wiederholung.Text)

            If Anzahl <= 0 Then txt_Wiederholung.Text = "1"

            CU_Befehl_berechnen(txt_Befehl.Text, txt_Daten.Text, txt_Wert.Text, txt_Wiederholung.Text, txt_J_Befehl.Text)

        End If

    End Sub

    Private Sub btn_löschen_Click(sender As System.Object, e As System.EventArgs) Handles btn_löschen.Click

        txt_Befehl.Text = ""
        txt_Daten.Text = ""
        txt_Wert.Text = ""
        txt_Wiederholung.Text = ""
        txt_Runden.Text = ""
        txt_J_Befehl.Text = ""

    End Sub

    Private Sub txt_Felder_Enter(sender As System.Object, e As System.EventArgs) Handles txt_J_Befehl.Enter, txt_Wiederholung.Enter, txt_Wert.Enter, txt_Daten.Enter, txt_Befehl.Enter
        ' sender is used late-bound, so SelectAll works for each text box wired to this handler.
        sender.SelectAll()
    End Sub

    Private Sub txt_Felder_Click(sender As System.Object, e As System.EventArgs) Handles txt_Wiederholung.Click, txt_Wert.Click, txt_Daten.Click, txt_Befehl.Click
        sender.SelectAll()
    End Sub

    Private Sub btn_ausblenden_Click(sender As System.Object, e As System.EventArgs) Handles btn_ausblenden.Click

        grp_CU_Befehl_erstellen.Visible = False

    End Sub

    Private Sub Btn_Runden_senden_Click(sender As System.Object, e As System.EventArgs) Handles btn_Runden_senden.Click

        Dim Anzahl As Integer

        ' Val of empty or non-numeric text gives 0, and the result is narrowed to Integer before
        ' the call.
        Anzahl = Val(txt_Runden.Text)

        CU_rundenausgabe(Anzahl, txt_J_Befehl.Text)

    End Sub

End Class
