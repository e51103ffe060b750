' Sets up the main window at startup and handles the settings, hardware menu and profile actions
' that follow. The Load handler groups the per-lane controls into arrays and resolves the program
' and data folders. It then records designer positions for the heat preview and loads base data,
' driver and vehicle lists, track, settings file and sounds while Programmstart_abfangen is set,
' and only then scales the screen and opens the chosen start page. The parser subs split a
' "##"-separated settings string, write each value to a field and its control, and report failure
' through the ByRef errorcode. Leave handlers clamp typed input and write the normalized number
' back, while the menu handlers switch Messhardware between 0 (simulation), 1 (AT analog) and 2
' (Carrera CU). Option Compare Text makes the string comparisons here case-insensitive, so "false"
' matches "False".
Option Compare Text

Imports System.Threading
Imports System.Speech.Synthesis

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "Form-Load Sub"

#Region "Declarations"

#End Region

    ''' <summary>
    ''' Order matters here: control arrays and folders first, then designer positions, then all
    ''' loading under the startup guard, and screen layout, colours and the start page only after
    ''' the loaded values exist.
    ''' </summary>
    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Each array holds the seven lane controls in order, so index 0 is lane 1 and index 6 is
        ' lane 7; other code can address a lane's controls by number.
        chk_Spur = {chk_Spur1, chk_Spur2, chk_Spur3, chk_Spur4, chk_Spur5, chk_Spur6, chk_Spur7}
        btn_Spurfarbe = {btn_Spurfarbe1, btn_Spurfarbe2, btn_Spurfarbe3, btn_Spurfarbe4, btn_Spurfarbe5, btn_Spurfarbe6, btn_Spurfarbe7}
        btn_SchriftfarbeSpur = {btn_SchriftfarbeSpur1, btn_SchriftfarbeSpur2, btn_SchriftfarbeSpur3, btn_SchriftfarbeSpur4, btn_SchriftfarbeSpur5, btn_SchriftfarbeSpur6, btn_SchriftfarbeSpur7}
        txt_Spurlänge = {txt_Spurlänge1, txt_Spurlänge2, txt_Spurlänge3, txt_Spurlänge4, txt_Spurlänge5, txt_Spurlänge6, txt_Spurlänge7}
        txt_SpurBestzeit = {txt_SpurBestzeit1, txt_SpurBestzeit2, txt_SpurBestzeit3, txt_SpurBestzeit4, txt_SpurBestzeit5, txt_SpurBestzeit6, txt_SpurBestzeit7}

        ' Both roots may be set beforehand (a second data folder); otherwise the standard places.
        If strSystemPfad = "" Then strSystemPfad = Application.StartupPath
        ' CommonApplicationData is the machine-wide data folder, so every user of the computer
        ' shares the same "\LapTimer" data directory.
        If strSystemDatenPfad = "" Then strSystemDatenPfad = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\LapTimer"
        ' The list is cleared before refilling, so a repeated load does not duplicate names;
        ' voices that are installed but disabled are left out.
        Stimmliste.Clear()
        For Each v As InstalledVoice In syn.GetInstalledVoices()
            If v.Enabled Then Stimmliste.Add(v.VoiceInfo.Name)
        Next
        lbl_Versionsinfo.Text = "Version " & Version
        lbl_Copyright.Text = Copyright

        ' Heat preview: the designer places the driver row below the car pictures; without them
        ' it moves up into their place. Taken from the designer before loading sets up the race
        ' panel with them; Bildschirm_einstellen scales them.
        Dim versatz As Integer = lbl_Fahrer1.Top - pic_Fahrzeug1.Top
        ' Both "next race" heights are the same value, so that label keeps its position whether or
        ' not car pictures are shown.
        hoehe_lbl_nächstes_Rennen_mitFzB = lbl_nächstes_Rennen.Top
        hoehe_lbl_nächstes_Rennen_ohneFzB = lbl_nächstes_Rennen.Top
        hoehe_lbl_Fahrer_mitFzB = lbl_Fahrer1.Top
        ' The driver row moves up by exactly the gap to the car pictures; e.g. with
        ' lbl_Fahrer1.Top 300 and pic_Fahrzeug1.Top 200 the offset is 100 and the row without
        ' pictures sits at 200, where the pictures were.
        hoehe_lbl_Fahrer_ohneFzB = lbl_Fahrer1.Top - versatz
        hoehe_pic_Fahrer_mitFzB = pic_Fahrer1.Top
        hoehe_pic_Fahrer_ohneFzB = pic_Fahrer1.Top - versatz
        ' While this is True, change handlers such as chk_Start_an_Ampel_CheckedChanged and
        ' chk_Tank_für_jeden_Lauf_füllen_CheckedChanged skip their interactive side effects
        ' (forcing checkboxes on, showing a hint), so loaded values are not overwritten; it is
        ' reset once loading is done.
        Programmstart_abfangen = True
        Strecke_vorbereiten()
        ' LapTimer.zms serves as the marker for a prepared data folder; when it is missing, the
        ' folder is created and filled, and ProgramData records that this happened.
        If Not IO.File.Exists(strSystemDatenPfad & "\LapTimer.zms") Then
            Datenpfad_erstellen_und_Dateien_kopieren()
            ProgramData = True
        End If
        LapTimerResetzms_auswerten_und_Verzeichnisse_kopieren()
        ' The loaders below build their file paths from the strFahrerlisten-, strFahrzeuglisten-,
        ' strStrecken- and strEinstellungsdatei fields, so this call and Grundangaben_laden have
        ' to run before them.
        Pfad_und_Namen_für_Grunddateien_setzen(10)
        Grundangaben_laden()
        Fahrerliste_laden(lsV_FahrerGrundliste, strFahrerlistenPfad & "\" & strFahrerlistenName)
        lbl_aktuelle_Fahrerliste.Text = strFahrerlistenName
        Fahrzeugliste_laden(lsv_FahrzeugGrundliste2, strFahrzeuglistenPfad & "\" & strFahrzeuglistenName)
        lbl_aktuelle_Fahrzeugliste.Text = strFahrzeuglistenName
        ' The second vehicle list is rebuilt from clones because a ListViewItem can belong to only
        ' one ListView at a time; adding the same item to both would raise an exception.
        lsv_FahrzeugGrundliste.Items.Clear()
        For i As Integer = 0 To lsv_FahrzeugGrundliste2.Items.Count - 1
            lsv_FahrzeugGrundliste.Items.Add(lsv_FahrzeugGrundliste2.Items(i).Clone)
        Next
        Streckendatei_laden(strStreckenPfad & "\" & strStreckenName)
        Einstellungsdatei_laden(strEinstellungsdatei_Pfad & "\" & strEinstellungsdatei_Name)
        ' The error code is passed as a literal, so any code the loader writes back is discarded
        ' and sounddatei keeps whatever the loader put into it.
        sounddateien_laden(strSoundKurzPfad, sounddatei, "#0000")
        Programmstart_abfangen = False

        ' Layout runs only after all files are loaded, so it uses the loaded track and settings
        ' values.
        Bildschirm_einstellen()
        ' farben 0 keeps the designer colours; the colour parser turns mode 1 into 0, so only
        ' higher modes reach farben_einstellen here.
        If farben > 0 Then farben_einstellen()
        ' The array index is the stored start-page number: 0 Strecke, 1 Fahrer, 2 Fahrzeuge, 3
        ' Rennen, 4 Auswertung, 5 Einstellungen.
        Dim startknopf() As Button = {btn_Strecke, btn_Fahrer, btn_Fahrzeuge, btn_Rennen, btn_Auswertung, btn_Einstellungen}
        ' PerformClick runs the button's Click handler as if it were clicked; e.g.
        ' Programmstartfenster 3 opens the race page, and values outside 0 to 5 leave the page as
        ' designed.
        If Programmstartfenster >= 0 And Programmstartfenster <= 5 Then startknopf(Programmstartfenster).PerformClick()

        If Programmstart Then Timer_Einrichtungsassi_starten()
        If Version_autoprüfen Then
            ' Programmstart True marks the startup call, in contrast to the menu entry that sets
            ' it False; Show keeps the window non-modal so Load can finish.
            form_Updateinformation.Programmstart = True
            form_Updateinformation.Show()
        End If
    End Sub

#End Region


#Region "Form_Open Anweisungen lesen"

#Region "Einstellungen lesen"

#Region "Einstellungen - Tanken"


    ''' <summary>
    ''' Field order: 0 tank on/off, 1 average lap time, 2 penalty index, 3 penalty duration, 4 fill
    ''' rate, 5 warning level, 6 consumption on tank-on. A missing field or a non-Boolean text jumps
    ''' to falsche_datei and sets "#0034", and fields assigned before the failing one keep their new
    ''' values.
    ''' </summary>
    Private Sub Tankeinstellungen_aus_einstellungen_übernehmen(ByVal speicherwert As String, ByRef errorcode As String) 'Option Tanken (True/False) ## Sollzeit ## Strafe ## Strafdauer ## Füllrate
        On Error GoTo falsche_datei
        Dim einstellungen As String() = Split(speicherwert, "##")

        ' CType to Boolean accepts "True"/"False" in any case and numeric strings (0 is False);
        ' any other text raises an error and takes the error path.
        Tanken = CType(einstellungen(0), Boolean)
        If Tanken Then
            chk_Tanken_ein_aus.Checked = True
        Else
            chk_Tanken_ein_aus.Checked = False
        End If

        ' Calling the handler directly applies its effects even when Checked already held this
        ' value, because then no CheckedChanged event fires.
        chk_Tanken_ein_aus_CheckedChanged(Nothing, Nothing)

        ' Val reads only the leading number and stops at a comma, so "12,5" gives 12 while "12.5"
        ' gives 12.5; unlike the Leave handler, no lower limit is applied here.
        Tank_DurchschnittZeit = CDec(Val(einstellungen(1)))
        txt_Tanken_durchschnitt_Rundenzeit.Text = einstellungen(1)

        Tank_Strafe = CInt(Val(einstellungen(2)))
        ' An index outside the combo's item range raises an error and ends the parse with "#0034";
        ' -1 clears the selection.
        cbo_Tanken_Strafe.SelectedIndex = Tank_Strafe

        Tank_Strafdauer = CInt(Val(einstellungen(3)))
        ' Duration and fill rate are kept at 1 or more, e.g. a stored 0 becomes 1 in both the
        ' field and the text box.
        If Tank_Strafdauer < 1 Then Tank_Strafdauer = 1
        txt_Tanken_Strafdauer.Text = Trim(Str(Tank_Strafdauer))

        Tank_Füllrate = CInt(Val(einstellungen(4)))
        If Tank_Füllrate < 1 Then Tank_Füllrate = 1
        txt_Tanken_Füllrate.Text = Trim(Str(Tank_Füllrate))

        Tank_Warnung = CInt(Val(einstellungen(5)))
        ' A warning below 1 falls back to 20, not to 1, matching the Leave handler.
        If Tank_Warnung < 1 Then Tank_Warnung = 20
        txt_Tanken_Warnung.Text = Trim(Str(Tank_Warnung))

        Tankverbrauch_TankEIN = CType(einstellungen(6), Boolean)
        If Tankverbrauch_TankEIN Then
            chk_Tankverbrauch_auf_TankEIN.Checked = True
        Else
            chk_Tankverbrauch_auf_TankEIN.Checked = False
        End If
        ' Ends the success path before the error label.
        Exit Sub

falsche_datei:
        errorcode = "#0034"
    End Sub

    ''' <summary>
    ''' Field 0 is the digital penalty index and field 1 the CU warning level; a missing field sets
    ''' "#0084".
    ''' </summary>
    Private Sub Tankeinstellungen_digital_aus_einstellungen_übernehmen(ByVal speicherwert As String, ByRef errorcode As String) 'Strafe_digital## Warnung_CU
        On Error GoTo falsche_datei
        Dim einstellungen As String() = Split(speicherwert, "##")

        Dim wert As Integer = CInt(Val(einstellungen(0)))
        ' Out-of-range values are replaced by 0 before they reach SelectedIndex, so e.g. a stored
        ' 7 selects the first entry instead of raising an error.
        If wert < 0 Or wert > 4 Then wert = 0
        Tank_Strafe_digital = wert
        cbo_Tanken_Strafe_digital.SelectedIndex = wert

        Tank_Warnung_CU = CInt(Val(einstellungen(1)))
        ' A CU warning below 1 falls back to 4.
        If Tank_Warnung_CU < 1 Then Tank_Warnung_CU = 4
        txt_Tanken_Warnung_CU.Text = Trim(Str(Tank_Warnung_CU))
        Exit Sub

falsche_datei:
        errorcode = "#0084"
    End Sub


    ''' <summary>
    ''' On leaving the box the value is read with Val, raised to at least 1 and written back, e.g.
    ''' "0.5" becomes "1" and "abc" becomes "1".
    ''' </summary>
    Private Sub txt_Tanken_durchschnitt_Rundenzeit_Eingabe_Übernehmen() Handles txt_Tanken_durchschnitt_Rundenzeit.Leave
        Tank_DurchschnittZeit = CDec(Val(txt_Tanken_durchschnitt_Rundenzeit.Text))
        If Tank_DurchschnittZeit < 1 Then Tank_DurchschnittZeit = 1
        txt_Tanken_durchschnitt_Rundenzeit.Text = Trim(Str(Tank_DurchschnittZeit))
    End Sub

    Private Sub txt_Tanken_Strafdauer_Eingabe_Übernehmen(ByVal sender As Object, ByVal e As EventArgs) Handles txt_Tanken_Strafdauer.Leave
        Tank_Strafdauer = CInt(Val(txt_Tanken_Strafdauer.Text))
        If Tank_Strafdauer < 1 Then Tank_Strafdauer = 1
        ' Str puts a leading space before non-negative numbers; Trim removes it so the box shows
        ' only the digits.
        txt_Tanken_Strafdauer.Text = Trim(Str(Tank_Strafdauer))
    End Sub

    Private Sub txt_Tanken_Warnung_Eingabe_Übernehmen(ByVal sender As Object, ByVal e As EventArgs) Handles txt_Tanken_Warnung.Leave
        Tank_Warnung = CInt(Val(txt_Tanken_Warnung.Text))
        ' Same fallback as the parser: anything below 1 becomes 20.
        If Tank_Warnung < 1 Then Tank_Warnung = 20
        txt_Tanken_Warnung.Text = Trim(Str(Tank_Warnung))
    End Sub

    Private Sub txt_Tanken_Warnung_CU_Eingabe_Übernehmen(ByVal sender As Object, ByVal e As EventArgs) Handles txt_Tanken_Warnung_CU.Leave
        Tank_Warnung_CU = CInt(Val(txt_Tanken_Warnung_CU.Text))
        ' Same fallback as the digital parser: anything below 1 becomes 4.
        If Tank_Warnung_CU < 1 Then Tank_Warnung_CU = 4
        txt_Tanken_Warnung_CU.Text = Trim(Str(Tank_Warnung_CU))
    End Sub

    Private Sub cbo_Tanken_Strafe_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cbo_Tanken_Strafe.SelectedIndexChanged
        ' The selected index is stored unchanged, so a cleared selection stores -1.
        Tank_Strafe = cbo_Tanken_Strafe.SelectedIndex
    End Sub

    Private Sub cbo_Tanken_Strafe_digital_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cbo_Tanken_Strafe_digital.SelectedIndexChanged
        Tank_Strafe_digital = cbo_Tanken_Strafe_digital.SelectedIndex
    End Sub

    ''' <summary>
    ''' Checking enables the two sub-options and, outside startup loading, turns both on; unchecking
    ''' clears the lap-count option, sets tank filling on for digital and off otherwise, and
    ''' disables both. Setting their Checked values raises their own handlers, which update
    ''' Tank_für_jeden_Lauf_füllen and Rundenzählung_neu_beginnen.
    ''' </summary>
    Private Sub chk_Start_an_Ampel_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chk_Start_an_Ampel.CheckedChanged
        If chk_Start_an_Ampel.Checked Then
            Start_an_Ampel = True
            chk_Tank_für_jeden_Lauf_füllen.Enabled = True
            chk_Rundenzählung_neu_beginnen.Enabled = True
            ' During loading the sub-options keep the values read from the settings file.
            If Not Programmstart_abfangen Then
                'Tank bei jedem Lauf laden
                chk_Tank_für_jeden_Lauf_füllen.Checked = True

                'neue Rundenzählung
                chk_Rundenzählung_neu_beginnen.Checked = True
            End If

            ' On digital tracks the tank option stays enabled only until here, so its checked
            ' state is shown but cannot be changed.
            If digital Then chk_Tank_für_jeden_Lauf_füllen.Enabled = False

        Else
            Start_an_Ampel = False

            If digital Then
                ' With digital hardware, tank filling for every run stays on even when the
                ' traffic-light start is off.
                chk_Tank_für_jeden_Lauf_füllen.Checked = True
            Else
                chk_Tank_für_jeden_Lauf_füllen.Checked = False
            End If

            chk_Rundenzählung_neu_beginnen.Checked = False

            chk_Tank_für_jeden_Lauf_füllen.Enabled = False
            chk_Rundenzählung_neu_beginnen.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Keeps the field in step with the checkbox; the hint appears only on the CU (Messhardware 2)
    ''' when the user, not the loader, switches filling off.
    ''' </summary>
    Private Sub chk_Tank_für_jeden_Lauf_füllen_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chk_Tank_für_jeden_Lauf_füllen.CheckedChanged
        Tank_für_jeden_Lauf_füllen = chk_Tank_für_jeden_Lauf_füllen.Checked
        If Messhardware = 2 And Not Tank_für_jeden_Lauf_füllen And Not Programmstart_abfangen Then
            msgAusgabe("Der Tankstand ist immer an die Reglernummer, nicht an das spezielle Fahrzeug gebunden. Diese Funktion sollte daher nur ausgeschaltet werden, wenn die Fahrzeuge an den Regler gebunden sind.", "OKHint", "Reglerbindung und Tankfüllung")
        End If
    End Sub

    Private Sub chk_Rundenzählung_neu_beginnen_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chk_Rundenzählung_neu_beginnen.CheckedChanged
        Rundenzählung_neu_beginnen = chk_Rundenzählung_neu_beginnen.Checked
    End Sub

    Private Sub txt_Tanken_Füllrate_Eingabe_Übernehmen() Handles txt_Tanken_Füllrate.Leave
        Tank_Füllrate = CInt(Val(txt_Tanken_Füllrate.Text))
        If Tank_Füllrate < 1 Then Tank_Füllrate = 1
        txt_Tanken_Füllrate.Text = Trim(Str(Tank_Füllrate))
    End Sub

#End Region

#End Region

#Region "Menü Messanlage"
    ''' <summary>
    ''' Both track flags are cleared before messhardware_schreiben runs, so its simulation case gets
    ''' no "D: " or "A: " prefix and the label reads just "Simulationsmodus".
    ''' </summary>
    Private Sub SimulationToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SimulationToolStripMenuItem.Click
        'Messanlage setzen
        Messhardware = 0
        analog = False
        digital = False
        Einstellungen_Analog()
        messhardware_schreiben(Messhardware)
        Auswahl_Messhardware_anhaken()
        SerialPort_arduino.Close()
    End Sub

    Private Sub AnalogrennbahnMitAT2560ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AnalogrennbahnMitAT2560ToolStripMenuItem.Click

        ' The vehicle selection list is emptied when coming from digital or from simulation (both
        ' flags False); staying on analog keeps it.
        If digital Then Fahrzeug_Auswahlliste_leeren(-1)
        If Not digital And Not analog Then Fahrzeug_Auswahlliste_leeren(-1)
        Basis_Name = "Spur"

        Messhardware = 1
        Einstellungen_Analog()
        messhardware_schreiben(Messhardware)
        Auswahl_Messhardware_anhaken()
        SerialPort_cu.Close()

        ' The serial port for the CU is closed above, and the AT timer is started last, after the
        ' settings and label are in place.
        tmr_AT_einschalten.Enabled = True

    End Sub

    Private Sub DigitalrennbahnMitCarreraCUToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DigitalrennbahnMitCarreraCUToolStripMenuItem.Click

        ' Mirrors the analog switch: the list is emptied when coming from analog or from
        ' simulation, and kept when already digital.
        If analog Then Fahrzeug_Auswahlliste_leeren(-1)

        If Not digital And Not analog Then Fahrzeug_Auswahlliste_leeren(-1)
        Basis_Name = "Regler"

        Messhardware = 2
        Einstellungen_Digital()
        messhardware_schreiben(Messhardware)
        Auswahl_Messhardware_anhaken()
        SerialPort_arduino.Close()


        tmr_CU_einschalten.Enabled = True

        ' The licence dialog opens only for an invalid licence; the following check reads
        ' CU_Lizenz_gültig again, so a licence validated in the dialog takes effect at once.
        If Not CU_Lizenz_gültig Then form_CU_Lizenz.ShowDialog()

        If CU_Lizenz_gültig Then 'auch nach dem ggf. durchgeführten Check auf Gültigkeit
            lbl_Hardwareart.Text = "Carrera CU"
        Else
            lbl_Hardwareart.Text = "Lizenz ungültig!"
        End If
        ' The CU settings menu entry is enabled only here among the shown handlers.
        CarreraControlUnitEinstellungenToolStripMenuItem.Enabled = True

    End Sub

    ''' <summary>
    ''' Clears the label and writes the hardware name for the given index; for 0 the prefix follows
    ''' the flags, and if both were set "A: " wins because it is assigned second. Other indexes
    ''' leave the label empty.
    ''' </summary>
    Private Sub messhardware_schreiben(ByVal index As Integer)
        lbl_Hardwareart.Text = ""

        Select Case index
            Case 0
                If digital Then lbl_Hardwareart.Text = "D: "
                If analog Then lbl_Hardwareart.Text = "A: "
                lbl_Hardwareart.Text = lbl_Hardwareart.Text & "Simulationsmodus"
            Case 1
                lbl_Hardwareart.Text = "AT-Zeitmessung"
            Case 2
                lbl_Hardwareart.Text = "Carrera CU"

        End Select

    End Sub



    ''' <summary>
    ''' All three checks are cleared first so at most one stays set; a Messhardware outside 0 to 2
    ''' leaves none checked.
    ''' </summary>
    Public Sub Auswahl_Messhardware_anhaken()

        'Haken alle entfernen
        SimulationToolStripMenuItem.Checked = False
        AnalogrennbahnMitAT2560ToolStripMenuItem.Checked = False
        DigitalrennbahnMitCarreraCUToolStripMenuItem.Checked = False

        'jeweiligen Haken setzen
        Select Case Messhardware
            Case 0
                SimulationToolStripMenuItem.Checked = True
            Case 1
                AnalogrennbahnMitAT2560ToolStripMenuItem.Checked = True
            Case 2
                DigitalrennbahnMitCarreraCUToolStripMenuItem.Checked = True
        End Select

    End Sub


    Private Sub SimulationseinstellungenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SimulationseinstellungenToolStripMenuItem.Click
        form_Hardwareeinstellungen_Simulation.ShowDialog()
    End Sub

    Private Sub AT2560USBEinstellungenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AT2560USBEinstellungenToolStripMenuItem.Click
        form_Hardwareeinstellungen_AT2560.ShowDialog()
    End Sub

    Private Sub CarreraControlUnitEinstellungenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CarreraControlUnitEinstellungenToolStripMenuItem.Click
        form_Hardwareeinstellungen_CU.ShowDialog()
    End Sub


#End Region

#Region "Einstellungen - Frühstart"
    Private Sub cbo_Frühstart_Strafe_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cbo_Frühstart_Strafe.SelectedIndexChanged
        Frühstart_Strafe = cbo_Frühstart_Strafe.SelectedIndex
    End Sub
#End Region

#Region "Einstellungen-Datei-laden/löschen"
    ''' <summary>
    ''' Saves the current profile, lets the user pick an .ini file and loads it, then refreshes the
    ''' driver count and reloads sounds. The count label is updated whether or not a file was
    ''' chosen.
    ''' </summary>
    Private Sub ProfilLadenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ProfilLadenToolStripMenuItem.Click
        On Error GoTo fehler

        'Notbremse wegen doppelter Fahrer in der Auswahlliste. Gleicher Fahrer war 3 x in Fahrerliste
        Einstellungsdatei_speichern(strEinstellungsdatei_Pfad & "\" & strEinstellungsdatei_Name)

        dlg_Dateien_IO.verzeichnis = strEinstellungsdatei_Pfad
        dlg_Dateien_IO.pattern = "*.ini"
        dlg_Dateien_IO.patternbeschriftung = "L&T Einstellungen"
        dlg_Dateien_IO.IO_Filename = ""
        dlg_Dateien_IO.Button_Name = "Laden"
        dlg_Dateien_IO.Fenstertitel = "Einstellungen laden"
        dlg_Dateien_IO.vorhanden_prüfen = False

        If dlg_Dateien_IO.ShowDialog() = DialogResult.OK Then

            strEinstellungsdatei_Name = dlg_Dateien_IO.IO_Filename
            txt_einstellungsdatei.Text = strEinstellungsdatei_Name

            Einstellungsdatei_laden(strEinstellungsdatei_Pfad & "\" & strEinstellungsdatei_Name)

        End If

        lbl_anzahl_Fahrer.Text = lsV_FahrerAuswahlliste.Items.Count

        ' VB array bounds are inclusive, so this holds sound_anzahl + 1 entries, 0 through
        ' sound_anzahl.
        Dim quell_sounddateien(sound_anzahl) As String
        Dim errorcode_InOut As String = "#0000"
        sounddateien_laden(strSoundKurzPfad, quell_sounddateien, errorcode_InOut)
        ' Sounds are loaded into a temporary array and copied only when the code stays "#0000", so
        ' a failed load keeps the previous sounds.
        If errorcode_InOut = "#0000" Then
            ' Copying starts at 1, so entry 0 of sounddatei is never replaced here.
            For index = 1 To sound_anzahl
                sounddatei(index) = quell_sounddateien(index)
            Next
        End If

        Exit Sub
fehler:
        msgAusgabe("Es ist ein Fehler beim Laden der Einstellungsdatei aufgetreten.", "OKError", "Fehler #0047")
        lbl_anzahl_Fahrer.Text = lsV_FahrerAuswahlliste.Items.Count
    End Sub


    ''' <summary>
    ''' The dialog opens with the current profile name filled in; on OK that name becomes current
    ''' and the settings are written to it.
    ''' </summary>
    Private Sub ProfilSpeichernToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ProfilSpeichernToolStripMenuItem.Click
        On Error GoTo fehler
        dlg_Dateien_IO.verzeichnis = strEinstellungsdatei_Pfad
        dlg_Dateien_IO.pattern = "*.ini"
        dlg_Dateien_IO.patternbeschriftung = "L&T Einstellungen"
        dlg_Dateien_IO.IO_Filename = strEinstellungsdatei_Name
        dlg_Dateien_IO.Button_Name = "Speichern"
        dlg_Dateien_IO.Fenstertitel = "Einstellungen speichern"
        dlg_Dateien_IO.vorhanden_prüfen = False

        If dlg_Dateien_IO.ShowDialog() = DialogResult.OK Then

            strEinstellungsdatei_Name = dlg_Dateien_IO.IO_Filename
            txt_einstellungsdatei.Text = strEinstellungsdatei_Name

            Einstellungsdatei_speichern(strEinstellungsdatei_Pfad & "\" & strEinstellungsdatei_Name)

        End If
        Exit Sub
fehler:
        msgAusgabe("Es ist ein Fehler beim Speichern der Einstellungsdatei aufgetreten.", "OKError", "Fehler #0046")
        lbl_anzahl_Fahrer.Text = lsV_FahrerAuswahlliste.Items.Count
    End Sub


    ''' <summary>
    ''' Lists the .ini files in the settings folder and deletes the ones the user selects.
    ''' </summary>
    Private Sub ProfilLöschenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ProfilLöschenToolStripMenuItem.Click
        On Error GoTo fehler

        'zu löschende Dateien auswählen ist dlg_Dateien_löschen
        dlg_Dateien_löschen.verzeichnis = strEinstellungsdatei_Pfad
        dlg_Dateien_löschen.pattern = "*.ini"
        dlg_Dateien_löschen.titel = "Einstellungsdatei löschen"
        dlg_Dateien_löschen.labeltext = "zu löschende Dateien auswählen:"
        dlg_Dateien_löschen.buttontext = "löschen"

        If dlg_Dateien_löschen.ShowDialog() = DialogResult.OK Then

            Dim dateiname As String

            ' Files go to the recycle bin. An error on one file jumps to fehler, so the remaining
            ' selected files are not deleted. FileIO.FileSystem is called directly: Mono's
            ' My.Computer.FileSystem.DeleteFile with these options deletes a folder instead.
            If dlg_Dateien_löschen.lst_Dateinamen.SelectedItems.Count > 0 Then
                For index = 0 To dlg_Dateien_löschen.lst_Dateinamen.SelectedItems.Count - 1
                    ' The full path is the dialog's folder plus the selected item's text, so list
                    ' entries are bare file names.
                    dateiname = dlg_Dateien_löschen.verzeichnis & "\" & dlg_Dateien_löschen.lst_Dateinamen.SelectedItems(index).ToString
                    FileIO.FileSystem.DeleteFile(dateiname, Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.SendToRecycleBin)
                Next
            End If

        End If
        Exit Sub
fehler:
        msgAusgabe("Es ist ein Fehler beim Löschen der Einstellungsdatei aufgetreten.", "OKError", "Fehler beim Löschen #0048")
        lbl_anzahl_Fahrer.Text = lsV_FahrerAuswahlliste.Items.Count
    End Sub

#End Region

#Region "Einstellungen - Frühstart"
    ''' <summary>
    ''' On leaving the box the false-start penalty duration is kept at 1 or more, e.g. "0" becomes
    ''' "1".
    ''' </summary>
    Private Sub txt_Frühstart_Strafdauer_Eingabe_Übernehmen() Handles txt_Frühstart_Strafdauer.Leave
        Frühstart_Strafdauer = CInt(Val(txt_Frühstart_Strafdauer.Text))
        If Frühstart_Strafdauer < 1 Then Frühstart_Strafdauer = 1
        txt_Frühstart_Strafdauer.Text = Trim(Str(Frühstart_Strafdauer))
    End Sub
#End Region


#Region "Einstellungen - chaos"

    Private Sub txt_Chaosstrafzeit_Eingabe_Übernehmen() Handles txt_Chaosstrafzeit.Leave
        ' Typed values are raised to at least 1, while the settings parser accepts 0.
        Chaosstrafzeit = CInt(Val(txt_Chaosstrafzeit.Text))
        If Chaosstrafzeit < 1 Then Chaosstrafzeit = 1
        txt_Chaosstrafzeit.Text = Trim(Str(Chaosstrafzeit))
    End Sub

    Private Sub cbo_Chaos_Strafe_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cbo_Chaos_Strafe_analog.SelectedIndexChanged
        Chaos_Strafe = cbo_Chaos_Strafe_analog.SelectedIndex
    End Sub

    ''' <summary>
    ''' Field 0 is the penalty time, field 1 the penalty kind (0 time, 1 laps); a missing field sets
    ''' "#0036".
    ''' </summary>
    Private Sub Chaoseinstellungen_aus_Einstellungen_übernehmen(ByVal speicherwert As String, ByRef errorcode As String) 'Strafzeit (Integer)  ## Strafe (Zeit oder Runden) (index 0 = Zeit, 1 = Runden)
        On Error GoTo falsche_datei
        Dim einstellungen As String() = Split(speicherwert, "##")

        Chaosstrafzeit = CInt(Val(einstellungen(0)))
        If Chaosstrafzeit < 0 Then Chaosstrafzeit = 0
        txt_Chaosstrafzeit.Text = Trim(Str(Chaosstrafzeit))

        Dim wert As Integer = CInt(Val(einstellungen(1)))
        ' Only 0 or 1 are taken; any other value keeps the previous Chaos_Strafe, which the combo
        ' then shows again.
        If wert >= 0 And wert <= 1 Then Chaos_Strafe = wert
        cbo_Chaos_Strafe_analog.SelectedIndex = Chaos_Strafe

        Exit Sub

falsche_datei:
        errorcode = "#0036"
    End Sub

#End Region

#Region "Einstellungen-allgemein"
    ''' <summary>
    ''' Field 0 switches the traffic-light start, fields 1 and 2 the tank filling and lap-count
    ''' options. Only the exact text "False" (any case) means off, so e.g. "0" counts as on; fields
    ''' 1 and 2 are read only when field 0 is on.
    ''' </summary>
    Private Sub Rennfortsetzung_aus_einstellungen_übernehmen(ByVal speicherwert As String, ByRef errorcode As String)    'Rennfortsetzung ## Tank immer laden ## neue Rundenzählung
        On Error GoTo falsche_datei
        Dim einstellungen As String() = Split(speicherwert, "##")
        If CType(einstellungen(0), String) = "False" Then
            chk_Start_an_Ampel.Checked = False 'checkbox_event ändert var_Start_an_Ampel = False
            Start_an_Ampel = False
            chk_Tank_für_jeden_Lauf_füllen.Checked = False
            chk_Tank_für_jeden_Lauf_füllen.Enabled = False
            Tank_für_jeden_Lauf_füllen = False

            chk_Rundenzählung_neu_beginnen.Checked = False
            chk_Rundenzählung_neu_beginnen.Enabled = False
            Rundenzählung_neu_beginnen = False

        Else
            ' Setting this raises chk_Start_an_Ampel_CheckedChanged, which outside startup turns
            ' both sub-options on; the following lines run afterwards and put back the stored
            ' values.
            chk_Start_an_Ampel.Checked = True
            Start_an_Ampel = True

            If CType(einstellungen(1), String) = "False" Then
                chk_Tank_für_jeden_Lauf_füllen.Checked = False
                Tank_für_jeden_Lauf_füllen = False
            Else
                chk_Tank_für_jeden_Lauf_füllen.Checked = True
                Tank_für_jeden_Lauf_füllen = True
            End If

            If CType(einstellungen(2), String) = "False" Then
                chk_Rundenzählung_neu_beginnen.Checked = False
                Rundenzählung_neu_beginnen = False
            Else
                chk_Rundenzählung_neu_beginnen.Checked = True
                Rundenzählung_neu_beginnen = True
            End If
        End If

        Exit Sub

falsche_datei:
        errorcode = "#0037"
    End Sub

    Private Sub cbo_keypress(sender As Object, e As KeyEventArgs) Handles cbo_Rennauswertung_nach.KeyDown,
                                                                          cbo_Laufende_Rundenrennen.KeyDown,
                                                                          cbo_Laufende_Zeitrennen.KeyDown,
                                                                          cbo_Tanken_Strafe.KeyDown,
                                                                          cbo_Chaos_Strafe_analog.KeyDown,
                                                                          cbo_Frühstart_Strafe.KeyDown,
                                                                          cbo_Programmstart.KeyDown

        ' Every KeyDown in the listed combo boxes is marked to suppress its KeyPress, so typed
        ' characters do not reach them.
        e.SuppressKeyPress = True
    End Sub


    '#Wechseldauer#

    Private Sub Wechseldauer_aus_einstellungen_übernehmen(ByVal speicherwert As String, ByRef errorcode As String)
        ' There is no error handler here and errorcode is never set; values below 10 or above 999
        ' fall back to 30, e.g. 5 or 1000 become 30.
        wechseldauer = CInt(Val(speicherwert))
        If wechseldauer < 10 Or wechseldauer > 999 Then wechseldauer = 30
        txt_wechseldauer.Text = Trim(Str(wechseldauer))
    End Sub


    Private Sub txt_Wechseldauer_Eingabe_Übernehmen() Handles txt_wechseldauer.Leave
        ' Same limits as when loading: a typed 1000 is shown as 30.
        wechseldauer = CInt(Val(txt_wechseldauer.Text))
        If wechseldauer < 10 Or wechseldauer > 999 Then wechseldauer = 30
        txt_wechseldauer.Text = Trim(Str(wechseldauer))
    End Sub


#End Region

#Region "Einstellungen-Rest"
    ''' <summary>
    ''' Field 0 is the colour mode, fields 1 to 8 are signed ARGB integers. Any bad field sets
    ''' "#0070" and restores the default colours with mode 0.
    ''' </summary>
    Private Sub Farbein_aus_Einstellungen_übernehmen(ByVal speicherwert As String, ByRef errorcode As String)    'Farbmodus (0,1,2) ## Hintergrund ARGB integer ## Vordergrund ARGB integer

        On Error GoTo falsche_datei
        Dim einstellungen As String() = Split(speicherwert, "##")

        farben = CInt(Val(einstellungen(0)))
        ' Mode 1 is treated as mode 0, so it never triggers farben_einstellen.
        If farben = 1 Then farben = 0
        ' CInt, unlike Val, raises an error on non-numeric text, which sends the whole parse to
        ' the defaults; FromArgb takes alpha from the high byte, e.g. -16777216 is opaque black.
        Farbe_Hintergrund = Color.FromArgb(CInt(einstellungen(1)))
        Farbe_Hintergrund2 = Color.FromArgb(CInt(einstellungen(2)))
        Farbe_HintergrundRennen = Color.FromArgb(CInt(einstellungen(3)))
        Farbe_ButtonHintergrund = Color.FromArgb(CInt(einstellungen(4)))
        Farbe_Vordergrund = Color.FromArgb(CInt(einstellungen(5)))
        Farbe_ButtonVordergrund = Color.FromArgb(CInt(einstellungen(6)))
        Farbe_TextHintergrund = Color.FromArgb(CInt(einstellungen(7)))
        Farbe_TextVordergrund = Color.FromArgb(CInt(einstellungen(8)))

        ' Custom colours are applied at once; with mode 0 the current colours stay.
        If farben > 0 Then farben_einstellen()

        Exit Sub

falsche_datei:
        errorcode = "#0070"
        ' With farben reset to 0 the default colours are stored but not applied.
        farben = 0
        Farbe_Hintergrund = Color.FromArgb(255, 240, 240, 240)
        Farbe_Hintergrund2 = Color.FromArgb(255, 105, 105, 105)
        Farbe_HintergrundRennen = Color.FromArgb(255, 160, 160, 160)
        Farbe_ButtonHintergrund = Color.FromArgb(255, 253, 253, 253)
        Farbe_Vordergrund = Color.FromArgb(255, 0, 0, 0)
        Farbe_ButtonVordergrund = Color.FromArgb(255, 50, 50, 50)
        Farbe_TextHintergrund = Color.FromArgb(255, 253, 253, 253)
        Farbe_TextVordergrund = Color.FromArgb(255, 0, 0, 0)
    End Sub

    Private Sub SoundeinstellungenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SoundeinstellungenToolStripMenuItem.Click
        form_soundeinstellungen.ShowDialog()
    End Sub

#Region "Menüs"
#Region "Einstellungen"
    Private Sub NochNichtVerfügbarToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NochNichtVerfügbarToolStripMenuItem.Click
        form_spracheinstellungen.ShowDialog()
    End Sub

    Private Sub FarbmenüToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FarbmenüToolStripMenuItem.Click
        form_Farben.ShowDialog()
        ' Colours are reapplied after every close of the colour dialog, whatever farben holds.
        farben_einstellen()
    End Sub

#End Region

#Region "Info"
    Private Sub ProgramminformationToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ProgramminformationToolStripMenuItem.Click
        dlg_Information.ShowDialog()
    End Sub

    Private Sub ÄnderungsnachweisToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ÄnderungsnachweisToolStripMenuItem.Click
        ' A relative file name, so it is resolved against the current working directory and opened
        ' with the application associated with PDF files.
        System.Diagnostics.Process.Start("Releasenotes.pdf")
    End Sub

    Private Sub UpdateinformationToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles UpdateinformationToolStripMenuItem.Click
        ' False tells the update window it was opened from the menu; here it is modal, unlike the
        ' startup call.
        form_Updateinformation.Programmstart = False
        form_Updateinformation.ShowDialog()
    End Sub

    Private Sub TreiberInstallierenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TreiberInstallierenToolStripMenuItem.Click
        form_Treiberinstaller.ShowDialog()
    End Sub

    ''' <summary>
    ''' "alle;" deletes the whole data folder; any other result is a ';'-separated list of
    ''' subfolders. The form is disposed before deleting and closed afterwards; a deletion error
    ''' shows message #0094.
    ''' </summary>
    Private Sub SoftwarewartungToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SoftwarewartungToolStripMenuItem.Click
        On Error GoTo fehl118
        form_Softwarewartung.ShowDialog()
        If form_Softwarewartung.DialogResult = DialogResult.OK Then
            Dim verzeichnisse As String = form_Softwarewartung.Löschpfade
            If verzeichnisse = "alle;" Then
                Me.Dispose()
                My.Computer.FileSystem.DeleteDirectory(strSystemDatenPfad, FileIO.DeleteDirectoryOption.DeleteAllContents)
            Else
                Dim Verzeichnis As String() = Split(verzeichnisse, ";")

                Dispose()

                ' The list ends with ';', so Split yields an empty last element that the loop
                ' skips; e.g. "Fahrer;Strecken;" gives three parts and deletes two folders.
                For i = 0 To Verzeichnis.Count - 2
                    My.Computer.FileSystem.DeleteDirectory(strSystemDatenPfad & "\" & Verzeichnis(i), FileIO.DeleteDirectoryOption.DeleteAllContents)
                Next

            End If

            Close()
        End If
        Exit Sub

fehl118:
        msgAusgabe("Fehler beim Löschen der Speicherverzeichnisse.", "OKError", "schwerer Fehler #0094")
    End Sub

#End Region
#End Region

#Region "Serial Abfrage Timer"
    Private Sub tmr_Abfrage_analog_Tick(sender As Object, e As EventArgs) Handles tmr_Abfrage_analog.Tick
        ' Received text is appended, so anything RxData_zerlegen leaves in RxData is joined with
        ' the next tick's data.
        RxData = RxData & ReceiveSerialData()

        If RxData <> "" Then
            ' Splitting runs only when the buffer holds data.
            RxData_zerlegen()
            If RxData2 <> "" Then

            End If
        End If


    End Sub

#End Region

#End Region

#End Region

End Class
