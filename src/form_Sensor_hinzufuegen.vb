Option Compare Text
Public Class form_Sensor_hinzufuegen
    '##################################################### Klassenvariabeln #######
    Public Property grössenanpassung As Boolean = False           'Schalter zum Skalieren der Größe des Formulars
    '##################################################################################################################################################################################
    Private Sub form_Sensor_hinzufuegen_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Scaling multiplies the current sizes, so running it twice would shrink or grow the form
        ' again. The flag limits it to once.
        If grössenanpassung = False Then                                        'Skalierung des Bildschirms ausführen
            Bildschirm_einstellen()
            grössenanpassung = True
        End If
        ' With farben at 0 the designer colours stay unchanged.
        If farben > 0 Then                                                      'wenn Farbauswahl:01 oder größer, dann wird die entsprechende (andere) Farbauswahl über die Routine "Farben_Einstellen" übernommen
            farben_einstellen()
        End If

        cbo_Sensor_hinzufügen.Items.Clear()
        ' The sensor types 1 to 45, the numbers the list stores. The earlier Clear stops entries
        ' from doubling on another load.
        For i = 1 To 45
            cbo_Sensor_hinzufügen.Items.Add(analog_Sensorart(i))
        Next
    End Sub
    Private Sub Bildschirm_einstellen()
        '############################################################ Bildschirmauflösung ermitteln #############
        Dim Bildschirmbreite, Bildschirmhoehe As Double
        Bildschirmbreite = Screen.FromControl(Me).WorkingArea.Width             'Bildschirmauflösung über alle Monitor in der Breite ermitteln
        Bildschirmhoehe = Screen.FromControl(Me).WorkingArea.Height             ' _ " _ in der Höhe ermitteln
        '################################################################### aktuelle Bildschirmgröße an Programmauflösung anpassen ############################################################################
        '########### automatische Formgrößenanpassung auf den Bildschirm ###########################################################################################
        Dim Gr_Vgl_Breite, Gr_Vgl_Hoehe As Double
        Dim Gr_Vgl As Double
        ' 1920 x 1032 is the reference working area. For example, 1366 x 728 gives 0.7115 and
        ' 0.7054, and 0.7054 is used.
        Gr_Vgl_Breite = Bildschirmbreite / 1920.0                               'Vergleichswert ermitteln
        Gr_Vgl_Hoehe = Bildschirmhoehe / 1032.0                                 'Vergleichswert ermitteln

        Gr_Vgl = 0.0
        ' The smaller factor keeps the whole form on screen in both directions.
        If Gr_Vgl_Breite < Gr_Vgl_Hoehe Then                                    'den kleinsten Vergleichswert ermitteln
            Gr_Vgl = Gr_Vgl_Breite
        Else
            Gr_Vgl = Gr_Vgl_Hoehe
        End If
        '############################################################### Anpassung bis auf 100 % hochskalieren ########################################
        If Gr_Vgl <> 1.0 Then
            ' Only controls directly on the form are scaled. Each result is rounded when it is
            ' stored as an Integer.
            For Each ctl1 As Control In Me.Controls
                ctl1.Left = ctl1.Left * Gr_Vgl                                  'altes Position X
                ctl1.Top = ctl1.Top * Gr_Vgl                                    'altes Position Y
                ctl1.Height = ctl1.Height * Gr_Vgl                              'alter Platzbedarf Y
                ctl1.Width = ctl1.Width * Gr_Vgl                                'neuer Platzbedarf X 
                ctl1.Font = New System.Drawing.Font(ctl1.Font.Name, ctl1.Font.Size * Gr_Vgl)
            Next
        End If
        '##################################################################################################################################
        Me.Width = Me.Width * Gr_Vgl
        Me.Height = Me.Height * Gr_Vgl

        ' Centres the form using the working area width and height.
        Me.Left = Screen.FromControl(Me).WorkingArea.Left + (Bildschirmbreite - Me.Width) / 2
        Me.Top = Screen.FromControl(Me).WorkingArea.Top + (Bildschirmhoehe - Me.Height) / 2
        '###################################################################################################################################
    End Sub

    Private Sub farben_einstellen()
        '############################################################################################ Standartfarben (die anderen) einsetzen ####
        For Each ctl1 As Control In Me.Controls
            ctl1.BackColor = Farbe_Hintergrund
            ctl1.ForeColor = Farbe_Vordergrund
            ' General colours are set first and then overridden by type. Labels keep the general
            ' colours.
            If TypeOf ctl1 Is Button Then
                ctl1.BackColor = Farbe_ButtonHintergrund
                ctl1.ForeColor = Farbe_ButtonVordergrund
            End If
            If TypeOf ctl1 Is TextBox Then
                ctl1.BackColor = Farbe_TextHintergrund
                ctl1.ForeColor = Farbe_TextVordergrund
            End If
            If TypeOf ctl1 Is ComboBox Then
                ctl1.BackColor = Farbe_TextHintergrund
                ctl1.ForeColor = Farbe_TextVordergrund
            End If
        Next
        ' #################################################################################### Formhintergrund in die Standartfarbe einsetzen
        Me.BackColor = Farbe_Hintergrund                                               'Form Hintergrund in die Standart-Hintergrundfarbe einsetzen
    End Sub

    Private Sub zahleneingabe_Keypress(sender As Object, e As KeyPressEventArgs) Handles txt_Sensorpin.KeyPress
        Dim enterencode As Integer

        enterencode = Asc(e.KeyChar)
        ' Only digits 0 to 9 and Backspace (8) get through here. Every other key, Enter (13)
        ' included, falls through to the check below.
        If Not ((enterencode < 48 Or enterencode > 57) And enterencode <> 8) Then     'Enterencode: 48 = 0, 57 = 9, 8 = Backspace, 13 = Enter; nur Zahlen zwischen 0 und 9 und Backspace (8) erlaubt
            Return
        End If
        ' A period (46) is also let through. Val then reads "2.5" as 2.5, and storing that in an
        ' Integer rounds it, so the result is 2.
        If enterencode = 46 Then
            Return
        Else
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Every entry added in this dialog is discarded, and the list is rebuilt from
    ''' lsv_Sensoren_kopie with the type text and the column 1 subitem.
    ''' </summary>
    Private Sub btn_abbrechen_Click(sender As Object, e As EventArgs) Handles btn_abbrechen.Click
        form_Hardwareeinstellungen_AT2560.lsv_Sensoren.Items.Clear()            'Abbrechen, keine Sensorauswahl vornehmen. Es werden die alten Einträge in die Listenansicht zurückgeschrieben.
        For i As Integer = 0 To form_Hardwareeinstellungen_AT2560.lsv_Sensoren_kopie.Items.Count - 1
            form_Hardwareeinstellungen_AT2560.lsv_Sensoren.Items.Add(form_Hardwareeinstellungen_AT2560.lsv_Sensoren_kopie.Items(i).SubItems(0).Text)
            form_Hardwareeinstellungen_AT2560.lsv_Sensoren.Items(form_Hardwareeinstellungen_AT2560.lsv_Sensoren.Items.Count - 1).SubItems.Add(form_Hardwareeinstellungen_AT2560.lsv_Sensoren_kopie.Items(i).SubItems(1)) 'Spaltenposition.SubItems(Spalteninhalt).TextAnhängen
        Next
        ' This runs after the restore, so the restart uses the old list.
        form_Hardwareeinstellungen_AT2560.sensorauswertung_neu_starten()                       'CPU-Programmsegemt neu einschreiben

        Close()
    End Sub

    Private Sub btn_OK_Click(sender As Object, e As EventArgs) Handles btn_OK.Click
        ' Input left in either field goes through the full check before closing. This can show
        ' messages or reject the entry.
        If cbo_Sensor_hinzufügen.Text <> "" Or txt_Sensorpin.Text <> "" Then    'prüfen, ob noch eine Anschlusskonfiguration vorgenommen werden musste
            btn_uebernehmen_Click(Nothing, Nothing)                             'Anschlusskonfiguration durchführen
        End If
        ' This runs even when the check above rejected the entry. The list is then unchanged.
        form_Hardwareeinstellungen_AT2560.sensorauswertung_neu_starten()       'CPU-Programmsegemt neu einschreiben
        Close()
    End Sub

    ''' <summary>
    ''' The checks run in this order: list limit, known type, pin range, type already present, pin
    ''' already present, then the entry is added.
    ''' </summary>
    Private Sub btn_uebernehmen_Click(sender As Object, e As EventArgs) Handles btn_uebernehmen.Click
        Dim sensor_gefunden As Boolean                                         'Sensor Flag
        Dim anschlussnummer As Integer                                         'Sensoranschlussnummer, Rückgabewert für die Funktion Val()
        Dim i As Integer
        Dim nachgefragt As Boolean = False
        '############################################################################################# Grundregeln prüfen, z.B. maximale Anzahl der Sensoren
        If form_Hardwareeinstellungen_AT2560.lsv_Sensoren.Items.Count >= 100 Then                           'Grundregel Sensoren
            msgAusgabe("Die maximale Anzahl an Sensoreintragungen ist erreicht. Es können keine weiteren Sensoren hinzugefügt werden.", "OKHint", "Hinweis")
            Exit Sub
        End If

        '######################################################## ok, noch mögliche Einträge vorhanden, kann weiter gemacht werden
        sensor_gefunden = False
        For i = 0 To cbo_Sensor_hinzufügen.Items.Count - 1
            ' Option Compare Text makes this and the later text comparisons ignore case.
            If cbo_Sensor_hinzufügen.Text = cbo_Sensor_hinzufügen.Items(i).ToString Then
                sensor_gefunden = True
            End If
        Next

        If sensor_gefunden = False Then                                        'Sensortyp nicht bekannt
            msgAusgabe("Sensor nicht bekannt oder ausgewählt, bitte wähle einen Sensor über das Drop-Down-Menü aus.", "OKError", "Sensorauswahl fehlerhaft")
            ' An unknown type clears both fields, while a bad pin clears only the pin field.
            eingabefelder_leeren()
            Exit Sub
        End If

        '############################################################################### Anschlussnummer
        anschlussnummer = Math.Min(Math.Max(Val(txt_Sensorpin.Text), 0.0), 54.0) 'Nur Ganze Werte werden zurück gegeben bzw. umgewandelt

        ' Empty input gives Val 0 and is rejected.
        If anschlussnummer < 2 Or anschlussnummer > 53 Then                    'Anschlussnummer nicht zulässig
            msgAusgabe("Bitte gebe eine gültige Sensoranschlussnummer (Pin-Nummer) ein.", "OKError", "Fehler bei der Sensoranschlussnummer")
            txt_Sensorpin.Text = ""                                            'nur Eingabefeld löschen
            Exit Sub
        End If
        '############################################################################# Sensortyp und Anschlussnummer
        For i = 0 To form_Hardwareeinstellungen_AT2560.lsv_Sensoren.Items.Count - 1
            If cbo_Sensor_hinzufügen.Text = form_Hardwareeinstellungen_AT2560.lsv_Sensoren.Items(i).SubItems(0).Text Then 'Prüfung ob Sensortyp schon vorhanden ist

                ' This compares the parsed number, written out as it is stored, with the stored
                ' column. For example "07" is stored as "7".
                If anschlussnummer.ToString = form_Hardwareeinstellungen_AT2560.lsv_Sensoren.Items(i).SubItems(1).Text Then 'Prüfung ob, Sensoranschlussnummer, bereits mit diesem Sensortyp vorhanden ist.
                    msgAusgabe("Der Sensoreintrag ist bereits vorhanden.", "OKHint", "Hinweis") 'ist bereits drin
                    eingabefelder_leeren()
                    Exit Sub
                Else 'Sensortyp ist bereits vorhanden aber nicht mit dieser Anschlussnummer
                    If nachgefragt Then Continue For
                    Dim hinweis As String
                    ' Any answer other than "No" counts as yes.
                    hinweis = msgAusgabe("Der Sensoreintrag ist bereits vorhanden, soll er dennoch hinzugefügt werden?", "YesNoQuest", "Frage")
                    If hinweis = "No" Then
                        eingabefelder_leeren()
                        Exit Sub                                                'zurück ohne etwas zu tun
                    Else
                        ' The flag makes the question be asked only once, even when the type
                        ' appears several times, while later entries are still checked.
                        nachgefragt = True
                    End If
                End If
            End If
        Next
        '#################################################################### jetzt erfolgt die Prüfung, ob die Anschlussnummer bereits mit einem anderen Sensor verwendet wird
        For i = 0 To form_Hardwareeinstellungen_AT2560.lsv_Sensoren.Items.Count - 1
            If anschlussnummer.ToString = form_Hardwareeinstellungen_AT2560.lsv_Sensoren.Items(i).SubItems(1).Text Then 'Prüfung ob die Sensoranschlussnummer bereits verwendet wird.
                Dim hinweis As String
                hinweis = msgAusgabe("Die Sensoranschlussnummer (Pin-Nummer) wird bereits verwendet, dennoch hinzugefügen?", "YesNoQuest", "Frage")
                If hinweis = "No" Then
                    eingabefelder_leeren()
                    Exit Sub                                                    'zurück ohne etwas zu tun
                Else
                    ' Setting the counter to the last index ends the loop, so the pin question is
                    ' asked only once, however many entries use this pin.
                    i = form_Hardwareeinstellungen_AT2560.lsv_Sensoren.Items.Count - 1
                End If
            End If
        Next
        '############################################################################ den Sensortyp eintragen
        form_Hardwareeinstellungen_AT2560.lsv_Sensoren.Items.Add(cbo_Sensor_hinzufügen.Text) 'Sensortyp hinzufügen
        ' Column 1 takes the parsed number, not the typed text, so "07" becomes "7".
        form_Hardwareeinstellungen_AT2560.lsv_Sensoren.Items(form_Hardwareeinstellungen_AT2560.lsv_Sensoren.Items.Count - 1).SubItems.Add(anschlussnummer.ToString) 'Sensoranschlussnummer hinzufügen
        form_Hardwareeinstellungen_AT2560.Refresh()                                              'neu laden

        eingabefelder_leeren()

    End Sub
    Private Sub eingabefelder_leeren()
        cbo_Sensor_hinzufügen.Text = ""                                        'Eingabefelder leeren
        txt_Sensorpin.Text = ""
    End Sub
End Class
