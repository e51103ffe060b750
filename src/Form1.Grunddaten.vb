' Sets up and keeps the program's base data: it copies the data folders from strSystemPfad into
' strSystemDatenPfad, sets default paths and file names, and reads and writes the LapTimer.zms
' base file. The base file has a title line followed by "{Key}Value" lines. Grundangaben_speichern
' writes those lines and Grundangaben_laden parses them back with the same keys. On closing, the
' form first stops the Arduino hardware and frees both serial ports. If Ende_mit_speichern is set,
' it then saves the base data, track, driver list, vehicle list, settings and sounds. Option
' Compare Text makes every string "=" here case-insensitive, so "{fahrerliste" matches
' "{Fahrerliste".
Option Compare Text
Imports System.Threading
Imports System.IO
Imports System.Media
Imports System.Runtime.InteropServices.ComTypes
Imports System.Windows.Forms.AxHost
Imports System.IO.Ports

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ' Timeout und Nachlaufdauer Sensoren

    'Einstellungen Renneinteilung und Rennauswertung

    Private Sub Datenpfad_erstellen_und_Dateien_kopieren()

        ' A failure in any copy step jumps straight to L0, so the copies after the failing one are
        ' not attempted and only a message is shown.
        On Error GoTo L0
        Dim Ordner As New IO.DirectoryInfo(strSystemDatenPfad)
        ' DirectoryInfo.Create does nothing when the folder already exists, so this step is
        ' harmless on a second run.
        Ordner.Create()
        ' With overwrite False, CopyDirectory raises an IOException if a target file already
        ' exists, and that ends up at L0.
        My.Computer.FileSystem.CopyDirectory(strSystemPfad & "\Einstellungen",
                    strSystemDatenPfad & "\Einstellungen",
                False)
        My.Computer.FileSystem.CopyDirectory(strSystemPfad & "\Ergebnisse",
                    strSystemDatenPfad & "\Ergebnisse",
                False)
        My.Computer.FileSystem.CopyDirectory(strSystemPfad & "\Fahrer",
                   strSystemDatenPfad & "\Fahrer",
               False)
        My.Computer.FileSystem.CopyDirectory(strSystemPfad & "\Fahrzeuge",
                   strSystemDatenPfad & "\Fahrzeuge",
               False)
        My.Computer.FileSystem.CopyDirectory(strSystemPfad & "\Hardware",
                   strSystemDatenPfad & "\Hardware",
               False)
        My.Computer.FileSystem.CopyDirectory(strSystemPfad & "\Sound",
                   strSystemDatenPfad & "\Sound",
               False)
        My.Computer.FileSystem.CopyDirectory(strSystemPfad & "\Strecken",
                   strSystemDatenPfad & "\Strecken",
               False)
        ' CopyFile without an overwrite argument does not replace an existing LapTimer.zms; a
        ' conflict raises an error handled at L0.
        My.Computer.FileSystem.CopyFile(strSystemPfad & "\LapTimer.zms",
                   strSystemDatenPfad & "\LapTimer.zms")
        Exit Sub
' The error is only reported and not raised again, so the caller continues as if the copy had
' finished.
L0:
        msgAusgabe("Es ist ein Fehler beim Kopieren der LapTimer-Datenverzeichnisse aufgetreten.",
            "OKError",
            "Schwerer Fehler: #0075")
    End Sub

    ''' <summary>
    ''' Each branch sets both the global path and name and, where there is one, the matching label
    ''' or textbox, so the display follows the data. Only index 10 sets the result and sound paths.
    ''' A value outside 1 to 6 and 10, such as 7, changes nothing.
    ''' </summary>
    Private Sub Pfad_und_Namen_für_Grunddateien_setzen(index As Integer)
        'Für index 1 bis 6 können Einzeldateien gesetzt werden,
        'bei index = 10 werden alle auf Standard gesetzt

        ' index 1 = Einstellungsdatei
        ' index 2 = Streckendatei
        ' index 3 = Fahrerliste
        ' index 4 = Fahrzeugliste
        ' index 5 = analog Hardware
        ' index 6 = digital Hardware
        ' index 10 = Standarddateien

        If index = 1 Or index = 10 Then
            'Einstellungsdatei
            strEinstellungsdatei_Pfad = strSystemDatenPfad & "\Einstellungen"
            ' Only the file name is shown in the UI; the folder is kept in
            ' strEinstellungsdatei_Pfad.
            strEinstellungsdatei_Name = "einstellungen.ini"

            txt_einstellungsdatei.Text = strEinstellungsdatei_Name
        End If

        If index = 2 Or index = 10 Then
            'Streckendatei 
            strStreckenPfad = strSystemDatenPfad & "\Strecken"
            strStreckenName = "Standardstrecke.str"

            lbl_aktuelleStreckendatei.Text = strStreckenName
            ' The track name shown is the file name without ".str".
            txt_Streckenname.Text = "Standardstrecke"
        End If

        If index = 3 Or index = 10 Then
            ' Fahrerliste
            strFahrerbilderPfad = strSystemDatenPfad & "\Fahrer\Fahrerbilder\"
            strFahrerlistenPfad = strSystemDatenPfad & "\Fahrer\Fahrerlisten"
            strFahrerlistenName = "Fahrerliste.lst"

            lbl_aktuelle_Fahrerliste.Text = strFahrerlistenName
        End If

        If index = 4 Or index = 10 Then
            'Fahrzeugliste
            strFahrzeuglistenName = "Standarddatenbank.fzl"
            ' Cutting off the last 4 characters removes the extension: "Standarddatenbank.fzl"
            ' gives the data folder "...\Fahrzeuge\Standarddatenbank", with the vehicle pictures
            ' in its Fahrzeugbilder subfolder.
            strFahrzeugDatenPfad = strSystemDatenPfad & "\Fahrzeuge\" & strFahrzeuglistenName.Substring(0, strFahrzeuglistenName.Length - 4)
            strFahrzeugbilderPfad = strFahrzeugDatenPfad & "\Fahrzeugbilder\"
            strFahrzeuglistenPfad = strSystemDatenPfad & "\Fahrzeuge"

            lbl_aktuelle_Fahrzeugliste.Text = strFahrzeuglistenName
        End If

        If index = 5 Or index = 10 Then
            'Analogstreckendatei
            strAT2560_Pfad = strSystemDatenPfad & "\Hardware\"
            ' The hardware file names are set here without any UI update.
            strAT2560_Name = "analog_Standard.at"
        End If

        ' index 6 = digital Hardware
        If index = 6 Or index = 10 Then
            'Digitalstreckendatei
            strCU_Pfad = strSystemDatenPfad & "\Hardware\"
            strCU_Name = "digital_Standard.cu"
        End If

        ' index 10 = Standarddateien
        If index = 10 Then
            'Ergebnisdateien 
            strRennergebnisPfad = strSystemDatenPfad & "\Ergebnisse\Rennergebnisse"
            strAuswertungPfad = strSystemDatenPfad & "\Ergebnisse\Auswertungen"

            'Soundeinstellungen
            strSoundPfad = strSystemDatenPfad & "\Sound"
            strSoundKurzPfad = "Standard"
        End If

    End Sub

    ''' <summary>
    ''' The hardware is stopped before anything is saved, and the ports are freed before the save
    ''' steps run.
    ''' </summary>
    Private Sub Form1_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        'Beim verlassen des Programms Einstellungen und Strecke abspeichern.

        If SerialPort_arduino.IsOpen Then
            ' These command strings are sent only while the port is open, since WriteLine on a
            ' closed SerialPort throws.
            SerialPort_arduino.WriteLine(":A00;") 'Analogboard anhalten und
            SerialPort_arduino.WriteLine(":A60;") 'Sensoren abstellen
            SerialPort_arduino.WriteLine(":C0;")  ' schalte alle Digitaldecoder aus
            SerialPort_arduino.WriteLine(":E0;") ' schalte alle Analogdecoder aus
            SerialPort_arduino.WriteLine(":P01;") 'Lichtchanke und Sounboard ausschalten
        End If

        ' Close is called even when the port is not open; SerialPort.Close does nothing in that
        ' case.
        SerialPort_arduino.Close() ' Arduino-Port "freigeben" 

        If SerialPort_cu.IsOpen Then
            SerialPort_cu.Close() 'CU-Port freigeben
        End If

        ' Each saver gets a full path built as folder & "\" & name from the globals set by
        ' Pfad_und_Namen_für_Grunddateien_setzen or Grundangaben_laden.
        If Ende_mit_speichern Then

            'strFahrzeuglistenName: angemeldete Fahrzeugliste
            'strFahrerListenName: aktuelle Fahrerliste

            Grundangaben_speichern()
            ' If a Streckendatei_speichern error is not handled inside that method, it propagates
            ' to FormClosing, which has no handler, and the saves below are skipped.
            Streckendatei_speichern(strStreckenPfad & "\" & strStreckenName)
            Fahrerliste_speichern(lsV_FahrerGrundliste, strFahrerlistenPfad & "\" & strFahrerlistenName)
            Fahrzeugliste_speichern(lsv_FahrzeugGrundliste2, strFahrzeuglistenPfad & "\" & strFahrzeuglistenName)
            Einstellungsdatei_speichern(strEinstellungsdatei_Pfad & "\" & strEinstellungsdatei_Name)
            sounddateien_speichern(strSoundKurzPfad, sounddatei)
        End If

    End Sub

    ''' <summary>
    ''' Split on "}" turns "{Fahrerliste}Fahrerliste.lst" into "{Fahrerliste" and "Fahrerliste.lst",
    ''' so element 0 is the key with its opening brace and element 1 is the value. A line without
    ''' "}" has no element 1, so reading it jumps to L0.
    ''' </summary>
    Private Sub Grundangaben_laden()
        'Einstellungen aus dem Grunddatenfile laden
        Dim Eingabe_als_Text As String
        Dim Eingabedaten() As String
        Dim TasteDaten() As String
        Dim Z As Integer
        On Error GoTo L0

        ' File number 1 is fixed, so no other legacy FileOpen may hold number 1 while this runs.
        FileOpen(1, strSystemDatenPfad & "\LapTimer.zms", OpenMode.Input)
        Eingabe_als_Text = LineInput(1) ' Titel überlesen

        Do While Not EOF(1)

            Eingabe_als_Text = LineInput(1)
            Eingabedaten = Split(Eingabe_als_Text, "}")

            ' An empty value leaves the current name unchanged, so defaults set earlier stay in
            ' effect.
            If Eingabedaten(0) = "{Einstellungen" And Eingabedaten(1) <> "" Then 'Einstellungsdatei
                strEinstellungsdatei_Name = Eingabedaten(1)
                txt_einstellungsdatei.Text = strEinstellungsdatei_Name
            End If

            If Eingabedaten(0) = "{Streckendatei" And Eingabedaten(1) <> "" Then 'Streckendatei
                strStreckenName = Eingabedaten(1)
            End If

            If Eingabedaten(0) = "{Fahrerliste" And Eingabedaten(1) <> "" Then 'Fahrerliste
                strFahrerlistenName = Eingabedaten(1)
            End If

            If Eingabedaten(0) = "{Fahrzeugliste" And Eingabedaten(1) <> "" Then 'Fahrzeugliste
                strFahrzeuglistenName = Eingabedaten(1)
                ' Same extension-stripping rule as in Pfad_und_Namen_für_Grunddateien_setzen, for
                ' example "Club.fzl" gives the folder "...\Fahrzeuge\Club". A name shorter than 4
                ' characters makes Substring fail and jumps to L0.
                strFahrzeugDatenPfad = strSystemDatenPfad & "\Fahrzeuge\" & Eingabedaten(1).Substring(0, Eingabedaten(1).Length - 4)
                strFahrzeugbilderPfad = strFahrzeugDatenPfad & "\Fahrzeugbilder\"

            End If

            ' Only "0" changes Programmstart, to False; any other value keeps whatever it held
            ' before.
            If Eingabedaten(0) = "{Programmstart" And Eingabedaten(1) = "0" Then ' Programmstartfenster
                Programmstart = False
            End If

            ' This flag and Version_autoprüfen below can only be switched to True here; a "0"
            ' leaves them unchanged.
            If Eingabedaten(0) = "{ProgramData" And Eingabedaten(1) = "1" Then 'Verzeichnisse nach ProgramData kopiert
                ProgramData = True
            End If

            If Eingabedaten(0) = "{neueVersionsuchen" And Eingabedaten(1) = "1" Then 'Überprüfe auf eine neue Version des LapTimers
                Version_autoprüfen = True
            End If

            ' Taste-Sensorart-Array
            If Eingabedaten(0) = "{Tasten" And Eingabedaten(1) <> "" Then
                ' The saver writes 45 values each followed by "#", so Split yields 46 parts with
                ' an empty last one. Only parts 0 to 44 are read. Fewer than 45 values cause an
                ' index error and a jump to L0.
                TasteDaten = Split(Eingabedaten(1), "#")
                For Z = 0 To 44
                    Taste_Sensorart(Z) = TasteDaten(Z)
                Next
            End If
        Loop

        ' Reached only after the whole file has been read; the error path closes the file
        ' separately at L0.
        FileClose(1) 'Datendatei schließen

        Exit Sub
L0:
        FileClose(1) 'Datendatei wegen Fehler schließen
        msgAusgabe("Es ist ein Fehler beim Laden der L&T Grunddaten aufgetreten.",
                   "OKError",
                   "Fehler #0003")
    End Sub

    ''' <summary>
    ''' File.Create truncates an existing LapTimer.zms, so the file is rewritten in full each time
    ''' with the keys Grundangaben_laden expects.
    ''' </summary>
    Private Sub Grundangaben_speichern()
        'speichert die Grunddaten des Programms
        Dim objstream As FileStream
        Dim objWriter As StreamWriter
        Dim zeile As String

        On Error GoTo L0

        ' ''''''''''''''' BASIS speichern'''''''''''''''''''''''''''
        objstream = File.Create(strSystemDatenPfad & "\LapTimer.zms") 'Neue Grunddatendatei als Datenstrom eröffnen
        objWriter = New StreamWriter(objstream, System.Text.Encoding.Default) 'Datenstrom mit Schreiberstrom verbinden
        ' The loader skips this first line unread, so its text does not matter when loading.
        objWriter.WriteLine("Dortatec's Light and Time - Grunddaten")
        objWriter.WriteLine("{Einstellungen}" & strEinstellungsdatei_Name)
        objWriter.WriteLine("{Streckendatei}" & strStreckenName)
        objWriter.WriteLine("{Fahrerliste}" & strFahrerlistenName)
        objWriter.WriteLine("{Fahrzeugliste}" & strFahrzeuglistenName)

        ' Booleans are written as 1 or 0 because the loader compares against exactly "0" and "1".
        If Programmstart = True Then 'Programmstartfenster ein             
            objWriter.WriteLine("{Programmstart}1")
        Else
            objWriter.WriteLine("{Programmstart}0")
        End If

        If ProgramData = True Then 'Datenpfade wurde nach ProgramData kopiert             
            objWriter.WriteLine("{ProgramData}1")
        Else
            objWriter.WriteLine("{ProgramData}0")
        End If

        If Version_autoprüfen = True Then 'automatisch nach neuer Version suchen
            objWriter.WriteLine("{neueVersionsuchen}1")
        Else
            objWriter.WriteLine("{neueVersionsuchen}0")
        End If

        ' Taste-Sensorart-Array, Zahlen getrennt durch #
        zeile = "{Tasten}"
        ' The result looks like "{Tasten}a#b#...#" with 45 values and a trailing "#", which is
        ' what the loader's split expects.
        For z = 0 To 44
            zeile = zeile & Taste_Sensorart(z).ToString & "#"
        Next

        objWriter.WriteLine(zeile)
        objWriter.Close() 'Datenstrom schließen

        Exit Sub
L0:
        ' If File.Create itself failed, objWriter was never assigned and is Nothing, so the check
        ' avoids calling Close on it.
        If objWriter IsNot Nothing Then objWriter.Close() 'Datenstrom wegen Fehler schließen
        msgAusgabe("Es ist ein Fehler beim Speichern der L&T Grunddaten aufgetreten.", "OKError",
                   "Fehler #0004")
    End Sub

    ''' <summary>
    ''' Every setting line has the form "[Name]#|#" followed by fields each ended by "##". Any error
    ''' resets the settings file name to the default.
    ''' </summary>
    Private Sub Einstellungsdatei_speichern(dateipfad_und_name As String)
        Dim objstream As FileStream
        Dim objWriter As StreamWriter
        Dim neueZeile As String = "" 'Datenstring für Auswahllisten wird mit Leerstring initialisiert.
        Dim index As Integer

        On Error GoTo L0

        objstream = File.Create(dateipfad_und_name) 'Neue Einstellungsdatei als Datenstrom eröffnen
        objWriter = New StreamWriter(objstream, System.Text.Encoding.Default) 'Datenstrom mit Schreiberstrom verbinden
        objWriter.WriteLine("Dortatec's Light and Time - Einstellungen")

        'Version des LapTimers
        objWriter.WriteLine("[Version]#|#" & Version & "##")

        'Programmstartfenster
        objWriter.WriteLine("[Fenster Programmstart]#|#" & Programmstartfenster.ToString & "##")

        'Welche Hardware wird verwendet
        If digital Then
            ' The hardware codes are 2 for digital, 1 for analog and 0 for neither; digital is
            ' tested first, so it wins when both flags are set.
            objWriter.WriteLine("[Messhardware]#|#2" & "##")

        ElseIf analog Then
            objWriter.WriteLine("[Messhardware]#|#1" & "##")

        Else
            'Nichts davon
            objWriter.WriteLine("[Messhardware]#|#0" & "##")

        End If

        'Dateinamen der verwendeten Streckendateien
        objWriter.WriteLine("[AT2560_Name]#|#" & strAT2560_Name & "##")
        objWriter.WriteLine("[CU_Name]#|#" & strCU_Name & "##")

        'Farbeinstellungen
        objWriter.WriteLine("[Farben]#|#" & farben &                         'Farbe für Buttons (5), Text gelb schwarz (1)
                            "##" & Farbe_Hintergrund.ToArgb() &          'Hintergrundfarbe für Formular, Auswahllisten ans System angepasst
                            "##" & Farbe_Hintergrund2.ToArgb() &         'Befehlsbuttons für Formular
                            "##" & Farbe_HintergrundRennen.ToArgb() &    'Hintergrundfarbe beim Rennen
                            "##" & Farbe_ButtonHintergrund.ToArgb() &    'Farbe der Button (Hintergrund)
                            "##" & Farbe_Vordergrund.ToArgb() &          'Vordergrundfarbe für Formular, Auswahllisten ans System angepasst
                            "##" & Farbe_ButtonVordergrund.ToArgb() &    'Farbe Buttontext
                            "##" & Farbe_TextHintergrund.ToArgb() &      'Hintergrundfarbe für Laufzeit und Dateneingabe
                            "##" & Farbe_TextVordergrund.ToArgb() & "##"       'Textfarbe für schreibfelder wie Laufzeit und Dateneingabe
                            )

        'Aktive Fahrer
        auswahlliste_für_einstellungen_aufbereiten(lsV_FahrerAuswahlliste, neueZeile, False)
        ' The driver and vehicle selection lines are written from neueZeile as it stands after the
        ' preparation call; the two calls differ only in their third argument.
        objWriter.WriteLine("[aktive Fahrer]#|#" & neueZeile)

        objWriter.WriteLine("[Fahrzeug]#|#" & fahrzeug_an_fahrer & "##" & Fahrzeugbilder_anzeigen & "##")

        'Fahrzeuge
        auswahlliste_für_einstellungen_aufbereiten(lsv_FahrzeugAuswahl, neueZeile, True)
        objWriter.WriteLine("[aktive Fahrzeuge]#|#" & neueZeile)

        'Renneinteilung
        objWriter.WriteLine("[Renneinteilung]#|#" & renneinteilung & "##" & wechselschema & "##" & gruppe_hintereinander & "##" & freie_plätze_verteilen & "##")

        'Renndauer
        objWriter.WriteLine("[Renndauer]#|#" & Rennart & "##" & Renndauer_Stunden & "##" & Trim(Str(Renndauer_Minuten)) & "##" & Renndauer_Runden & "##")

        'Timeout 
        objWriter.WriteLine("[Timeout]#|#" & txt_Timeout.Text & "##" & timeoutdauer.Seconds.ToString & "##" & timeoutdauer.Milliseconds.ToString & "##")

        'Sensornachlauf
        objWriter.WriteLine("[Sensornachlauf]#|#" & (sensornachlauf.Ticks \ TimeSpan.TicksPerSecond).ToString & "##")

        'Rennauswertung
        objWriter.WriteLine("[Auswertung nach]#|#" & rennauswertung_nach.ToString & "##")

        'Rennende
        objWriter.WriteLine("[Rennende Zeitrennen]#|#" & cbo_Laufende_Zeitrennen.SelectedIndex.ToString & "##")
        ' SelectedIndex is -1 when no entry is selected, so "-1" can appear in these two lines.
        objWriter.WriteLine("[Rennende Rundenrennen]#|#" & cbo_Laufende_Rundenrennen.SelectedIndex.ToString & "##")

        'Tanken
        objWriter.WriteLine("[Tanken]#|#" & Tanken.ToString & "##" & Trim(Str(Tank_DurchschnittZeit)) & "##" & Tank_Strafe & "##" & Tank_Strafdauer & "##" & Tank_Füllrate & "##" & Tank_Warnung & "##" & Tankverbrauch_TankEIN & "##")

        'Tanken digital
        objWriter.WriteLine("[Tanken_digital]#|#" & Tank_Strafe_digital & "##" & Tank_Warnung_CU & "##")

        'Frühstart
        objWriter.WriteLine("[Frühstart]#|#" & Frühstart_Strafe & "##" & Frühstart_Strafdauer & "##")

        'Chaos-Strafe
        objWriter.WriteLine("[Chaos]#|#" & Chaosstrafzeit & "##" & Chaos_Strafe & "##")

        'Rennfortsetzung
        objWriter.WriteLine("[Rennfortsetzung]#|#" & Start_an_Ampel & "##" & Tank_für_jeden_Lauf_füllen & "##" & Rundenzählung_neu_beginnen & "##")

        'Wechseldauer für Intervalltraining
        objWriter.WriteLine("[Wechseldauer Intervalltraining]#|#" & wechseldauer.ToString & "##")

        'Einfahren
        objWriter.WriteLine("[Einfahren]#|#" & einfahren & "##" & einfahren_runden & "##" & einfahren_minuten & "##")

        'Zeilendatensatz für Stimme, Lautstärke, mit/ohne Ton
        Dim itoncode As Integer = 0
        ' itoncode is 0 for no sound, 1 for sound and 2 for speech. Because sprache is checked
        ' after sound, it overrides it: sound = True and sprache = True give 2.
        If sound Then
            itoncode = 1
        End If

        If sprache Then
            itoncode = 2
        End If

        objWriter.WriteLine("[Stimme]#|#" & Stimme & "##" & Stimmlautstärke.ToString & "##" & itoncode.ToString & "##" & sprache_ergebnisse & "##")

        'Soundpfad
        objWriter.WriteLine("[Soundpfad]#|#" & strSoundKurzPfad & "##")

        'Sound für Sensoren
        For index = sound_anzahl + 1 To sound_anzahl + 8
            ' Exactly 8 sensor sound entries are written after the first sound_anzahl slots; with
            ' sound_anzahl = 20 the indices are 21 to 28, each as "[Soundsensor]#|#21##file".
            objWriter.WriteLine("[Soundsensor]#|#" & index.ToString & "##" & sounddatei(index))
        Next
        ' The settings file is closed before the two hardware savers run, so it is fully written
        ' even if they fail.
        objWriter.Close() 'Datenstrom schließen

        'Einstellungsdatei der Analoghardware
        AT2560_Einstellungen_speichern()

        'Einstellungsdatei der digitalen Hardware speichern
        CU_Einstellungen_speichern()

        Exit Sub
L0:
        ' On any error the settings file name is reset to the default "einstellungen.ini" and
        ' shown in the textbox, so the next save goes to the standard file.
        Pfad_und_Namen_für_Grunddateien_setzen(1) ' Standardeinstellungen für Einstellungsdatei
        If objWriter IsNot Nothing Then objWriter.Close() 'Datenstrom wegen Fehler schließen
        msgAusgabe("Es ist ein Fehler beim Speichern der Einstellungen aufgetreten.",
                   "OKError",
                   "Fehler #0005")
    End Sub

End Class
