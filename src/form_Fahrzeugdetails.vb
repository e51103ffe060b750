' Shows, adds, edits or duplicates the one vehicle passed in through ausgewähltesFahrzeug, and
' Funktionsart picks the mode before the form is shown. Load scales and colours the controls and
' fills them from the vehicle. In the three editing modes it also hides the best-time fields and
' queues the picture to be copied under a new name. OK and the further-vehicle button both run
' Fahrzeugwerte_in_Klasse_übernehmen, which validates the input, writes it back into the same
' object and copies the picture file, and they close only if Funktionsergebnis is unchanged
' afterwards. Option Compare Text makes every string comparison here case-insensitive, including
' the mode names and "kein Bild".
Option Compare Text
Public Class form_Fahrzeugdetails
    ''' <summary>
    ''' Set to True after the first scaling, so that loading the same form instance again does not
    ''' scale the controls a second time.
    ''' </summary>
    Public Property grössenanpassung As Boolean = False
    Public Property Funktionsart As String = ""
    ''' <summary>
    ''' The vehicle object that is shown and, in the editing modes, overwritten in place by
    ''' Fahrzeugwerte_in_Klasse_übernehmen.
    ''' </summary>
    Public Property ausgewähltesFahrzeug As kl_Fahrzeug
    ''' <summary>
    ''' Outcome for the caller: "OK" or "weitere" after a successful save, "abbruch" when validation
    ''' failed; reset to empty on every Load.
    ''' </summary>
    Public Property Funktionsergebnis As String = ""
    ''' <summary>
    ''' Picture file name that is stored in Bild on save; after choosing or duplicating it has the
    ''' form FZ_ plus the ID plus an extension.
    ''' </summary>
    Private strDateiName_Fahrzeugbild As String
    ''' <summary>
    ''' Source path of a picture still to be copied; empty when nothing is to be copied.
    ''' </summary>
    Private strDateiPfad_Fahrzeugbild As String = ""
    ''' <summary>
    ''' Destination path built from strFahrzeugbilderPfad; the copy on save runs only when it
    ''' differs from the source path.
    ''' </summary>
    Private strDateiZiel_Fahrzeugbild As String = ""
    Private bildname_alt As String = ""
    ''' <summary>
    ''' Placeholder best time shown until FahrzeugBestzeit_laden overwrites it; in add mode it is
    ''' never overwritten, but the fields showing it are hidden then.
    ''' </summary>
    Private fz_Bestzeit As kl_Bestzeiten = New kl_Bestzeiten(nullzeit_59, "Fahrername", "Fahrzeugname", 0, "01.01.2000")

    'Die Fahrzeugdetails... werden beim Start des Dialogs schon mit Daten des neuen Fahrzeugs gefüllt...
    'werden sichtbar geschaltet,  beim Bearbeiten deaktiviert...
    Private Sub form_Fahrzeugdetails_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' The stored picture name is the default, so it is written back unchanged on save if the
        ' user picks nothing.
        strDateiName_Fahrzeugbild = ausgewähltesFahrzeug.Bild
        Funktionsergebnis = ""
        strDateiPfad_Fahrzeugbild = ""
        strDateiZiel_Fahrzeugbild = ""
        ' All best-time fields are made visible first, because an earlier edit mode on this same
        ' instance may have hidden them.
        txt_D_fz_besteDatum.Visible = True
        txt_D_fz_besteFahrer.Visible = True
        txt_D_fz_besteZeit.Visible = True
        txt_D_fz_besteSpur.Visible = True
        lbl_D_fz_besteDatum.Visible = True
        lbl_D_fz_besteFahrer.Visible = True
        lbl_D_fz_besteSpur.Visible = True
        lbl_D_fz_besteZeit.Visible = True

        If grössenanpassung = False Then
            Call Bildschirm_einstellen()
            grössenanpassung = True
        End If
        ' Any value of the global farben above zero applies the colour scheme from Startscripte.
        If farben > 0 Then
            Call farben_einstellen()
        End If

        If Funktionsart = "anzeigen" Then
            Call textfelder_deaktivieren()
            Call Fahrzeugdetails_anzeigen()
            btn_OK.Focus()
            btn_OK.Select()
        End If
        ' textfelder_aktivieren runs first, and the radio buttons are enabled again further down.
        ' That later step overrides the disabling textfelder_aktivieren does for "bearbeiten".
        If Funktionsart = "hinzufügen" Or Funktionsart = "bearbeiten" Or Funktionsart = "duplizieren" Then
            Call textfelder_aktivieren()
            Call Fahrzeugdetails_anzeigen()
            txt_D_fz_Name.Focus()
            txt_D_fz_Name.Select()
            txt_D_fz_besteDatum.Visible = False
            txt_D_fz_besteFahrer.Visible = False
            txt_D_fz_besteZeit.Visible = False
            txt_D_fz_besteSpur.Visible = False
            lbl_D_fz_besteDatum.Visible = False
            lbl_D_fz_besteFahrer.Visible = False
            lbl_D_fz_besteSpur.Visible = False
            lbl_D_fz_besteZeit.Visible = False
            bildname_alt = ausgewähltesFahrzeug.Bild
            rdo_analog.Enabled = True
            rdo_digital.Enabled = True
        End If
        ' In add and duplicate mode an existing picture is queued for copying under an ID-based
        ' name, e.g. ID 12 with a ".png" ending gives FZ_12.png. The source path still uses the
        ' old name from ausgewähltesFahrzeug.Bild.
        If (Funktionsart = "hinzufügen" Or Funktionsart = "duplizieren") And
           strDateiName_Fahrzeugbild <> "" And strDateiName_Fahrzeugbild <> "kein Bild" Then
            'Damit alle Fahrzeugbilder unterschiedliche Namen haben werden die Dateien wie folgt umbenannt:
            Dim Endung As String
            Dim strNeuBildName As String
            Endung = Startscripte.strRight(strDateiName_Fahrzeugbild, 4)
            strNeuBildName = "FZ_" & ausgewähltesFahrzeug.ID.ToString & Endung
            strDateiZiel_Fahrzeugbild = strFahrzeugbilderPfad & strNeuBildName
            strDateiName_Fahrzeugbild = strNeuBildName
            strDateiPfad_Fahrzeugbild = strFahrzeugbilderPfad & ausgewähltesFahrzeug.Bild
            ' Slashes: Mono's image loader (libgdiplus) does not read backslash paths.
            pic_Fahrzeugbild.Load(strDateiPfad_Fahrzeugbild.Replace("\", "/"))
            pic_Fahrzeugbild.Visible = True
            ' The button text doubles as the mode flag for btn_Bildauswählen_Click: "kein Bild"
            ' means the next click removes the picture.
            btn_Bildauswählen.Text = "kein Bild"
            lbl_keinBild.Visible = False
        End If
        If Funktionsart = "duplizieren" Then
            btn_weiteresFz.Visible = False
        End If
        ' Sets the button text again from the stored picture in every mode, so it matches what
        ' Fahrzeugdetails_anzeigen displayed.
        If ausgewähltesFahrzeug.Bild <> "" And ausgewähltesFahrzeug.Bild <> "kein Bild" Then
            btn_Bildauswählen.Text = "kein Bild"
        Else
            btn_Bildauswählen.Text = "Bild auswählen"
        End If
    End Sub
    Private Sub Bildschirm_einstellen()
        Dim Breite, Höhe As Double
        Breite = Screen.FromControl(Me).WorkingArea.Width 'Holt die aktuelle Bildschirmgröße
        Höhe = Screen.FromControl(Me).WorkingArea.Height
        'Faktor errechnen, um den der Bildschirm kleiner ist als der, den ich als Basis für die Arbeit mit dieser Software benötige:
        Dim skalFaktorB, skalFaktorH, skalFaktor As Double
        skalFaktorB = Breite / (1920)  '1920 x 1032 ist der Bildschirmbereich, für den ich die Software geschrieben habe
        skalFaktorH = Höhe / (1032)
        skalFaktor = 0.0
        ' The smaller factor is used so the form fits both ways. For a 1366 x 728 working area,
        ' 0.7115 and 0.7054 give 0.7054, so a 200-pixel-wide control becomes 141.
        If skalFaktorB < skalFaktorH Then
            skalFaktor = skalFaktorB
        Else
            skalFaktor = skalFaktorH
        End If
        If Not skalFaktor = 1.0 Then
            ' Only direct children of the form are visited; controls inside a container are not
            ' scaled themselves.
            For Each ctrl As Control In Me.Controls
                ctrl.Left = CInt(ctrl.Left * skalFaktor)
                ctrl.Top = CInt(ctrl.Top * skalFaktor)
                ctrl.Height = CInt(ctrl.Height * skalFaktor)
                ctrl.Width = CInt(ctrl.Width * skalFaktor)
                ctrl.Font = New Font(ctrl.Font.Name, CSng(ctrl.Font.Size * skalFaktor))
            Next ctrl
            Me.Width = CInt(Me.Width * skalFaktor)
            Me.Height = CInt(Me.Height * skalFaktor)
            ' Centres the scaled form in the working area of its screen, e.g. (1366 - 706) / 2
            ' gives Left = area left + 330.
            Me.Left = Screen.FromControl(Me).WorkingArea.Left + CInt((Breite - Me.Width) / 2)
            Me.Top = Screen.FromControl(Me).WorkingArea.Top + CInt((Höhe - Me.Height) / 2)
        End If
    End Sub
    Private Sub farben_einstellen()
        'Übernehmen der Hintergrundfarbe des aufrufenden Fensters, -wenn gewählt-
        For Each ctrl As Control In Me.Controls
            ctrl.BackColor = Startscripte.Farbe_Hintergrund
            ctrl.ForeColor = Startscripte.Farbe_Vordergrund
            ' Buttons, text boxes and combo boxes overwrite the general colours that were set just
            ' before.
            If TypeOf ctrl Is Button Then
                ctrl.BackColor = Startscripte.Farbe_ButtonHintergrund
                ctrl.ForeColor = Startscripte.Farbe_ButtonVordergrund
            End If
            If TypeOf ctrl Is TextBox Then
                ctrl.BackColor = Startscripte.Farbe_TextHintergrund
                ctrl.ForeColor = Startscripte.Farbe_TextVordergrund
            End If
            If TypeOf ctrl Is ComboBox Then
                ctrl.BackColor = Startscripte.Farbe_TextHintergrund
                ctrl.ForeColor = Startscripte.Farbe_TextVordergrund
            End If
        Next ctrl
        Me.BackColor = Startscripte.Farbe_Hintergrund
    End Sub
    Private Sub Fahrzeugdetails_anzeigen()
        'Anzeigen der vorhandenen Werte
        pic_Fahrzeugbild.Visible = False
        lbl_keinBild.Visible = True
        txt_D_fz_ID.Text = ausgewähltesFahrzeug.ID
        txt_D_fz_Name.Text = ausgewähltesFahrzeug.Name
        txt_D_fz_Typ.Text = ausgewähltesFahrzeug.Typ
        txt_D_fz_Hersteller.Text = ausgewähltesFahrzeug.Hersteller
        txt_D_fz_Volumen.Text = ausgewähltesFahrzeug.Tankvolumen
        txt_D_fz_Verbrauch.Text = ausgewähltesFahrzeug.Verbrauch
        txt_cutankinhalt.Text = ausgewähltesFahrzeug.cu_Tankinhalt
        txt_cubremse.Text = ausgewähltesFahrzeug.cu_Bremse
        txt_cugeschwindigkeit.Text = ausgewähltesFahrzeug.cu_Geschwindigkeit
        ' Any value other than "D", including empty, selects analog. Setting Checked here raises
        ' CheckedChanged but not Click, so the stored tank volume is not replaced by the 15/100
        ' defaults.
        If ausgewähltesFahrzeug.Analog_Digital = "D" Then
            rdo_digital.Checked = True
        Else
            rdo_analog.Checked = True
        End If
        ' No best time is read for a vehicle being added, so fz_Bestzeit keeps its placeholder
        ' values.
        If Funktionsart <> "hinzufügen" Then FahrzeugBestzeit_laden(ausgewähltesFahrzeug.ID)

        txt_D_fz_besteZeit.Text = Startscripte.zeitausgabe_aufbereiten(fz_Bestzeit.Zeit)
        txt_D_fz_besteFahrer.Text = fz_Bestzeit.Fahrername
        txt_D_fz_besteDatum.Text = fz_Bestzeit.Datum
        txt_D_fz_besteSpur.Text = fz_Bestzeit.Spurnummer
        If ausgewähltesFahrzeug.Bild <> "" And ausgewähltesFahrzeug.Bild <> "kein Bild" Then
            Form1.fahrzeugbild_laden_nächstes_Rennen(pic_Fahrzeugbild, ausgewähltesFahrzeug.Bild)
            pic_Fahrzeugbild.Visible = True
            lbl_keinBild.Visible = False
        End If
    End Sub
    Private Sub FahrzeugBestzeit_laden(ID_Nr As Integer)
        'Zugehörige Bestzeitliste lesen...
        Dim strBestzeitName As String
        Dim Dateiname As String
        ' The leading backslash means strFahrzeugDatenPfad is joined without its own separator,
        ' e.g. ID 5 gives the path plus \FZ_5.fzb.
        strBestzeitName = "\FZ_" & ID_Nr.ToString & ".fzb"
        Dateiname = strFahrzeugDatenPfad & strBestzeitName
        ' Any error from here on jumps to the handler, which fills fz_Bestzeit with "Fehler"
        ' values. That covers a missing file, fewer than two lines, or a record with too few
        ' fields.
        On Error GoTo Fehlerbehandlung
        ' File number 1 is fixed, so it must not be in use elsewhere while this runs.
        FileOpen(1, Dateiname, OpenMode.Input)
        Dim zeile As String
        ' The first line is read only to skip it.
        zeile = LineInput(1)
        zeile = LineInput(1) 'Die zweite Zeile mit dem Bestzeitdatensatz wird gelesen
        FileClose(1)
        Dim arrTeiledatenzeile() As String
        ' The expected second line is "[Bestzeit]#|#" followed by time, driver name, vehicle name,
        ' lane and date, each separated by "##".
        arrTeiledatenzeile = Split(zeile, "#|#")
        ' A line with a different tag, or an empty record part, leaves fz_Bestzeit as it was.
        If Not arrTeiledatenzeile(0) = "" Then
            If arrTeiledatenzeile(0) = "[Bestzeit]" And arrTeiledatenzeile(1) <> "" Then
                Dim arrTeiledatensatz() As String
                arrTeiledatensatz = Split(arrTeiledatenzeile(1), "##")
                fz_Bestzeit.Zeit = timespan_laden(arrTeiledatensatz(0))
                fz_Bestzeit.Fahrername = arrTeiledatensatz(1)
                fz_Bestzeit.Fahrzeugname = arrTeiledatensatz(2)
                ' Val turns a non-numeric lane entry into 0.
                fz_Bestzeit.Spurnummer = Val(arrTeiledatensatz(3))
                fz_Bestzeit.Datum = arrTeiledatensatz(4)
            End If
        End If
        Exit Sub
Fehlerbehandlung:
        ' File 1 is closed here so it is not left open when the error came after FileOpen.
        FileClose(1)
        fz_Bestzeit.Zeit = nullzeit_59
        fz_Bestzeit.Fahrername = "Fehler"
        fz_Bestzeit.Fahrzeugname = "Fehler"
        fz_Bestzeit.Spurnummer = 0
        fz_Bestzeit.Datum = "Fehler"
    End Sub

    Private Sub textfelder_aktivieren()
        txt_D_fz_ID.ReadOnly = True
        txt_D_fz_Name.ReadOnly = False
        txt_D_fz_Typ.ReadOnly = False
        txt_D_fz_Hersteller.ReadOnly = False
        txt_D_fz_Volumen.ReadOnly = False
        txt_D_fz_Verbrauch.ReadOnly = False
        btn_abbrechen.Visible = True
        btn_Bildauswählen.Visible = True
        btn_Hilfe.Visible = True
        txt_cubremse.ReadOnly = False
        txt_cugeschwindigkeit.ReadOnly = False
        txt_cutankinhalt.ReadOnly = False
        ' In edit mode the analog/digital choice and the further-vehicle button are locked; add
        ' and duplicate offer both.
        If Funktionsart = "bearbeiten" Then
            btn_weiteresFz.Visible = False
            rdo_analog.Enabled = False
            rdo_digital.Enabled = False
        Else
            btn_weiteresFz.Visible = True
            rdo_analog.Enabled = True
            rdo_digital.Enabled = True
        End If
    End Sub
    Private Sub textfelder_deaktivieren()
        txt_D_fz_ID.ReadOnly = True
        txt_D_fz_Name.ReadOnly = True
        txt_D_fz_Typ.ReadOnly = True
        txt_D_fz_Hersteller.ReadOnly = True
        txt_D_fz_Volumen.ReadOnly = True
        txt_D_fz_Verbrauch.ReadOnly = True
        txt_D_fz_besteZeit.ReadOnly = True
        txt_D_fz_besteFahrer.ReadOnly = True
        txt_D_fz_besteDatum.ReadOnly = True
        btn_abbrechen.Visible = False
        btn_Bildauswählen.Visible = False
        btn_weiteresFz.Visible = False
        btn_Hilfe.Visible = False
        txt_cubremse.ReadOnly = True
        txt_cugeschwindigkeit.ReadOnly = True
        txt_cutankinhalt.ReadOnly = True
        rdo_analog.Enabled = False
        rdo_digital.Enabled = False
    End Sub
    Private Sub btn_Bildauswählen_Click(sender As Object, e As EventArgs) Handles btn_Bildauswählen.Click
        Dim orgdateiname As String = ""
        On Error GoTo Fehlerbehandlung

        ' The button text decides the action: "kein Bild" removes the picture, and any other text
        ' opens the file dialog.
        If btn_Bildauswählen.Text = "kein Bild" Then
            'Bild wird gelöscht...
            orgdateiname = "kein Bild"
            ' "kein Bild" is what Bild receives on save. The two emptied paths are equal, so no
            ' file is copied.
            strDateiName_Fahrzeugbild = "kein Bild"
            btn_Bildauswählen.Text = "Bild auswählen"
            pic_Fahrzeugbild.Visible = False
            lbl_keinBild.Visible = True
            strDateiPfad_Fahrzeugbild = ""
            strDateiZiel_Fahrzeugbild = ""

        Else
            OpenFileDialog.Title = "Fahrzeugbild auswählen"
            OpenFileDialog.Filter = "jpg-Dateien|*.jpg|gif-Dateien|*.gif|png-Dateien|*.png"
            OpenFileDialog.InitialDirectory = strFahrzeugbilderPfad
            OpenFileDialog.FileName = ""
            If orgdateiname <> "kein Bild" Then OpenFileDialog.FileName = orgdateiname

            If OpenFileDialog.ShowDialog = DialogResult.OK Then
                ' The chosen file stays in its original place and is only displayed; it is copied
                ' to strDateiZiel_Fahrzeugbild when the form is saved.
                strDateiPfad_Fahrzeugbild = OpenFileDialog.FileName
                strDateiName_Fahrzeugbild = OpenFileDialog.SafeFileName
                'Damit alle Fahrzeugbilder unterschiedliche Namen haben werden die Dateien wie folgt umbenannt:
                Dim Endung As String
                Endung = Startscripte.strRight(strDateiName_Fahrzeugbild, 4)
                ' The new name is FZ_ plus the ID plus what Startscripte.strRight yields for four
                ' characters of the chosen name.
                strDateiName_Fahrzeugbild = "FZ_" & ausgewähltesFahrzeug.ID.ToString & Endung
                strDateiZiel_Fahrzeugbild = strFahrzeugbilderPfad & strDateiName_Fahrzeugbild
                pic_Fahrzeugbild.Load(strDateiPfad_Fahrzeugbild)
                pic_Fahrzeugbild.Visible = True

                orgdateiname = strDateiName_Fahrzeugbild
                btn_Bildauswählen.Text = "kein Bild"
                lbl_keinBild.Visible = False
            End If
        End If
        Exit Sub
Fehlerbehandlung:
        ' Any failure while choosing or loading ends in this message, and the path variables keep
        ' whatever was set before the failing step.
        msgAusgabe("Es ist ein Fehler beim Laden/Kopieren der Fahrzeug-Bilddatei aufgetreten.", "OKError", "Fehler #0013")
    End Sub

    Private Sub Fahrzeugwerte_in_Klasse_übernehmen()
        ' Val with the implicit Integer conversion turns non-numeric text into 0 and rounds
        ' decimals, so "12.7" becomes 13.
        Dim ftankvolumen As Integer = Val(txt_D_fz_Volumen.Text)
        Dim fverbrauch As Integer = Val(txt_D_fz_Verbrauch.Text)
        Dim cu_tankinhalt As Integer = Val(txt_cutankinhalt.Text)
        Dim cu_bremse As Integer = Val(txt_cubremse.Text)
        Dim cu_geschwindigkeit As Integer = Val(txt_cugeschwindigkeit.Text)
        Dim fanalog_digital As String = ""
        If rdo_digital.Checked = True Then
            fanalog_digital = "D"
        Else
            fanalog_digital = "A"
        End If

        ' The checks do not stop at the first failure: each failing check shows its own message,
        ' and any one of them sets "abbruch".
        If txt_D_fz_Name.Text = "" Then
            msgAusgabe("Es fehlt ein Name für das Fahrzeug.", "OKError", "unzulässige Fahrzeugwerte")
            Funktionsergebnis = "abbruch"
        End If
        If fanalog_digital = "A" Then
            ' Analog needs consumption and volume of at least 1, with the volume larger than the
            ' consumption: 100 and 5 pass, 5 and 5 fail.
            If fverbrauch < 1 Or ftankvolumen < 1 Or ftankvolumen <= fverbrauch Then
                msgAusgabe("Der Verbrauchswert oder das Tankvolumen des Fahrzeugs ist unzulässig. Der Verbrauchswert muss größer 1 und kleiner als das Tankvolumen sein.", "OKError", "unzulässige Fahrzeugwerte")
                Funktionsergebnis = "abbruch"
            End If
        End If
        If fanalog_digital = "D" Then
            ' Digital ranges are tank 1-15, fill 1-7, and brake and speed 0-15; consumption is not
            ' checked for digital.
            If ftankvolumen < 1 Or ftankvolumen > 15 Then
                msgAusgabe("Das Tankvolumen/Tankgröße liegt außerhalb des gültigen Bereichs (1-15) der Control Unit.", "OKError", "unzulässige Fahrzeugwerte")
                Funktionsergebnis = "abbruch"
            End If
            If cu_tankinhalt < 1 Or cu_tankinhalt > 7 Then
                msgAusgabe("Der Tankinhalt liegt außerhalb des gültigen Bereichs (1-7; 7=voll) der Control Unit.", "OKError", "unzulässige Fahrzeugwerte")
                Funktionsergebnis = "abbruch"
            End If
            If cu_bremse < 0 Or cu_bremse > 15 Then
                msgAusgabe("Der Bremswert liegt außerhalb des gültigen Bereichs (0-15) der Control Unit.", "OKError", "unzulässige Fahrzeugwerte")
                Funktionsergebnis = "abbruch"
            End If
            If cu_geschwindigkeit < 0 Or cu_geschwindigkeit > 15 Then
                msgAusgabe("Der Geschwindigkeitswert liegt außerhalb des gültigen Bereichs (0-15) der Control Unit.", "OKError", "unzulässige Fahrzeugwerte")
                Funktionsergebnis = "abbruch"
            End If
        End If
        'Bei Funktionsergebnis="abbruch", kann das Formular nicht geschlossen werden, der Fehler muss erst behoben werden
        If Funktionsergebnis <> "abbruch" Then
            ' "anzeigen" never gets here, because btn_OK_Click closes first, so only the editing
            ' modes write back.
            If Funktionsart = "hinzufügen" Or Funktionsart = "bearbeiten" Or Funktionsart = "duplizieren" Then
                ausgewähltesFahrzeug.Name = txt_D_fz_Name.Text
                ausgewähltesFahrzeug.Typ = txt_D_fz_Typ.Text
                ausgewähltesFahrzeug.Hersteller = txt_D_fz_Hersteller.Text
                ausgewähltesFahrzeug.Tankvolumen = ftankvolumen
                ausgewähltesFahrzeug.Verbrauch = fverbrauch
                ausgewähltesFahrzeug.Bild = strDateiName_Fahrzeugbild
                ausgewähltesFahrzeug.Analog_Digital = fanalog_digital
                ausgewähltesFahrzeug.cu_Tankinhalt = cu_tankinhalt
                ausgewähltesFahrzeug.cu_Bremse = cu_bremse
                ausgewähltesFahrzeug.cu_Geschwindigkeit = cu_geschwindigkeit
                'Fahrzeugbild wird kopiert:
                Form1.fahrzeugbild_laden_nächstes_Rennen(pic_Fahrzeugbild, "NIX")
                ' Source and destination are equal when no picture is pending (both empty) or the
                ' picture already has its target name; in that case nothing is copied.
                If strDateiPfad_Fahrzeugbild <> strDateiZiel_Fahrzeugbild Then
                    FileCopy(strDateiPfad_Fahrzeugbild, strDateiZiel_Fahrzeugbild)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Display mode closes without setting DialogResult.OK, so ShowDialog returns Cancel.
    ''' </summary>
    Private Sub btn_OK_Click(sender As Object, e As EventArgs) Handles btn_OK.Click
        If Funktionsart = "anzeigen" Then
            Me.Close()
            Exit Sub
        End If
        ' Set before validation, so an unchanged "OK" afterwards means every check passed.
        Funktionsergebnis = "OK"
        Call Fahrzeugwerte_in_Klasse_übernehmen()
        If Funktionsergebnis = "OK" Then
            Me.DialogResult = DialogResult.OK
            Me.Close()
        End If
    End Sub

    Private Sub btn_Hilfe_Click(sender As Object, e As EventArgs) Handles btn_Hilfe.Click
        form_Hilfe.Hilfetextname = "Hilfetexte/Hilfetext_Fahrzeug_zufuegen.txt"
        form_Hilfe.ShowDialog()
    End Sub
    Private Sub btn_weiteresFz_Click(sender As Object, e As EventArgs) Handles btn_weiteresFz.Click
        ' Works like OK but with the result "weitere"; both return DialogResult.OK, and only
        ' Funktionsergebnis tells them apart.
        Funktionsergebnis = "weitere"
        Call Fahrzeugwerte_in_Klasse_übernehmen()
        If Funktionsergebnis = "weitere" Then
            Me.DialogResult = DialogResult.OK
            Me.Close()
        End If
    End Sub
    ''' <summary>
    ''' Analog shows the volume and consumption fields and enables volume editing again after
    ''' digital disabled it.
    ''' </summary>
    Private Sub rdo_analog_CheckedChanged(sender As Object, e As EventArgs) Handles rdo_analog.CheckedChanged
        txt_cutankinhalt.Visible = False
        txt_cubremse.Visible = False
        txt_cugeschwindigkeit.Visible = False
        lbl_cutankinhalt.Visible = False
        lbl_cubremse.Visible = False
        lbl_cugeschwindigkeit.Visible = False
        lbl_D_fz_Verbrauch.Visible = True
        txt_D_fz_Verbrauch.Visible = True
        txt_D_fz_Volumen.Visible = True
        lbl_D_fz_Volumen.Visible = True
        txt_D_fz_Volumen.Enabled = True
        lbl_CU_Tankhinweis.Visible = False
    End Sub

    ''' <summary>
    ''' Digital disables volume editing and hides consumption; the control-unit fields stay hidden
    ''' in both handlers.
    ''' </summary>
    Private Sub rdo_digital_CheckedChanged(sender As Object, e As EventArgs) Handles rdo_digital.CheckedChanged
        txt_cutankinhalt.Visible = False
        txt_cubremse.Visible = False
        txt_cugeschwindigkeit.Visible = False
        lbl_cutankinhalt.Visible = False
        lbl_cubremse.Visible = False
        lbl_cugeschwindigkeit.Visible = False
        lbl_CU_Tankhinweis.Visible = True
        txt_D_fz_Volumen.Enabled = False
        lbl_D_fz_Verbrauch.Visible = False
        txt_D_fz_Verbrauch.Visible = False

    End Sub

    Private Sub rdo_digital_pressed(sender As Object, e As EventArgs) Handles rdo_digital.Click
        ' Click is not raised when Checked is set in code, so this default applies only when the
        ' user picks a type; 15 is the top of the digital tank range checked on save.
        txt_D_fz_Volumen.Text = "15"
    End Sub

    Private Sub rdo_analog_pressed(sender As Object, e As EventArgs) Handles rdo_analog.Click
        ' Default analog tank volume, applied only when the user clicks the option.
        txt_D_fz_Volumen.Text = "100"
    End Sub
End Class
