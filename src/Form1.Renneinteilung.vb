' Builds and shows the heat schedule of a multi-lane race. A menu click stores a scheme number in
' renneinteilung, and Renneinteilung_vornehmen runs the matching scheme. That scheme fills
' lsv_Renneinteilung with one row per heat and one driver ID per lane column ("0" for empty), and
' the IDs are then copied as names into lsv_Renneinteilung_Namen. Selecting a heat there shows its
' drivers' pictures and names, and a double click opens the heat's detail dialog. Further subs
' validate the race-duration inputs, start a race and lock or unlock the settings while it runs.
' Option Compare Text makes the = and <> string tests here case-insensitive.
Option Compare Text

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "Globale Variablen"

    'Einstellungen
    'Die Vorgaben für einzelne Verteilungsmuster
#End Region

#Region "Steuerelemente"
#End Region

#Region "Renneinteilung"
    ''' <summary>
    ''' Selects scheme 5 and unchecks the four other scheme items. The schedule is rebuilt only when
    ''' Programmstart_abfangen is False, so setting the menu during program start only records the
    ''' choice. The cancel handler is called directly with Nothing for sender and e in both cases.
    ''' </summary>
    Private Sub VerteilungZufällig5ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VerteilungZufällig5ToolStripMenuItem.Click
        renneinteilung = 5
        EinzelrennenToolStripMenuItem.Checked = False
        VerteilungNachSchemaToolStripMenuItem.Checked = False
        VerteilungKlassischToolStripMenuItem.Checked = False
        VerteilungZufällig5ToolStripMenuItem.Checked = True
        VerteilungFesteGruppenToolStripMenuItem.Checked = False
        If Programmstart_abfangen = False Then Renneinteilung_vornehmen()
        btn_Rennen_abbrechen_Click(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Same as the scheme-5 handler, for scheme 6. The check marks are kept mutually exclusive by
    ''' hand, so adding a scheme item means unchecking it in these handlers too.
    ''' </summary>
    Private Sub VerteilungFesteGruppenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VerteilungFesteGruppenToolStripMenuItem.Click
        renneinteilung = 6
        EinzelrennenToolStripMenuItem.Checked = False
        VerteilungNachSchemaToolStripMenuItem.Checked = False
        VerteilungKlassischToolStripMenuItem.Checked = False
        VerteilungZufällig5ToolStripMenuItem.Checked = False
        VerteilungFesteGruppenToolStripMenuItem.Checked = True
        If Programmstart_abfangen = False Then Renneinteilung_vornehmen()
        btn_Rennen_abbrechen_Click(Nothing, Nothing)
    End Sub

#End Region

#Region "Trainingseinteilung und Anzeige des Trainings"
    ''' <summary>
    ''' Dispatches on renneinteilung. For 4, or a value outside 1 to 6, no scheme runs and
    ''' lsv_Renneinteilung keeps its current rows, which are still turned into names below.
    ''' </summary>
    Private Sub Renneinteilung_vornehmen()
        Select Case renneinteilung
            Case 1
                Renneinteilung_Schema_1() 'Turnierschema
            Case 2
                Renneinteilung_Schema_2() 'Simple Gruppeneinteilung
            Case 3
                Renneinteilung_Schema_3() 'Tabellierte Verteilung
            Case 4
            Case 5
                Renneinteilung_Schema_5() 'Renneinteilung mittels Zufallsgenerator
            Case 6
                renneinteilung_schema_6() 'Feste Gruppen
        End Select

        ' Hides every picture slot first, because the selection handler re-shows only the slots of
        ' active lanes.
        Fahrerbilder_ausblenden()
        Renneinteilung_Namen_schreiben()
        ' Selecting row 0 raises SelectedIndexChanged, which fills the picture slots for the first
        ' heat.
        If lsv_Renneinteilung_Namen.Items.Count > 0 Then lsv_Renneinteilung_Namen.Items(0).Selected = True 'den ersten Lauf auswählen
    End Sub

    ''' <summary>
    ''' Shows a driver picture from strFahrerbilderPfad. "kein Bild" or an empty name hides the box.
    ''' Any load error, for example a missing file, jumps to Fehler and hides it as well, so a bad
    ''' name does not raise.
    ''' </summary>
    Public Sub fahrerbild_nächstes_Rennen(ByRef bild As PictureBox, ByVal Bildname As String)
        On Error GoTo Fehler
        If Bildname <> "kein Bild" And Bildname <> "" Then
            ' Slashes: Mono's image loader (libgdiplus) does not read backslash paths.
            bild.Load((strFahrerbilderPfad & Bildname).Replace("\", "/"))
            bild.Visible = True
        Else
            bild.Visible = False
        End If
        Exit Sub
Fehler:
        bild.Visible = False
    End Sub

    ''' <summary>
    ''' Counterpart of the driver-picture loader for vehicle pictures under strFahrzeugbilderPfad,
    ''' with the same hide-on-empty and hide-on-error behaviour.
    ''' </summary>
    Public Sub fahrzeugbild_laden_nächstes_Rennen(ByRef bild As PictureBox, ByVal Bildname As String)
        On Error GoTo Fehler
        If Bildname <> "kein Bild" And Bildname <> "" Then
            bild.Load((strFahrzeugbilderPfad & Bildname).Replace("\", "/"))
            bild.Visible = True
        Else
            bild.Visible = False
        End If
        Exit Sub
Fehler:
        bild.Visible = False
    End Sub

    ''' <summary>
    ''' Picks the vehicle picture name from column 6 of lsv_FahrzeugAuswahl. With
    ''' fahrzeug_an_fahrer, the row whose ID text equals Fahrer_ID is used; the last match wins, and
    ''' no match leaves "kein Bild", which hides the box. Otherwise zähler is taken directly as the
    ''' row index. An index past the end of the list lands in Fehler.
    ''' </summary>
    Private Sub fahrzeugbild_nächstes_Rennen(ByRef bild As PictureBox, ByVal zähler As Integer, ByRef Fahrer_ID As String)
        On Error GoTo Fehler
        Dim fahrzeugbild_name As String = "kein Bild"
        If fahrzeug_an_fahrer Then
            For sucher As Integer = 0 To lsv_FahrzeugAuswahl.Items.Count - 1
                If lsv_FahrzeugAuswahl.Items(sucher).Text = Fahrer_ID Then
                    fahrzeugbild_name = lsv_FahrzeugAuswahl.Items(sucher).SubItems(6).Text
                End If
            Next
        Else
            ' zähler is the picture slot position passed by the selection handler, not the lane
            ' number, so with lanes 1 and 3 active, lane 3 shows the vehicle in row 1.
            fahrzeugbild_name = lsv_FahrzeugAuswahl.Items(zähler).SubItems(6).Text
        End If
        fahrzeugbild_laden_nächstes_Rennen(bild, fahrzeugbild_name)
        Exit Sub
Fehler:
        bild.Visible = False
    End Sub

    ''' <summary>
    ''' Resets all six slots including the labels, so lanes that are inactive stay hidden after the
    ''' selection handler runs.
    ''' </summary>
    Private Sub Fahrerbilder_ausblenden()
        pic_Fahrer1.Visible = False
        pic_Fahrer2.Visible = False
        pic_Fahrer3.Visible = False
        pic_Fahrer4.Visible = False
        pic_Fahrer5.Visible = False
        pic_Fahrer6.Visible = False
        lbl_Fahrer1.Visible = False
        lbl_Fahrer2.Visible = False
        lbl_Fahrer3.Visible = False
        lbl_Fahrer4.Visible = False
        lbl_Fahrer5.Visible = False
        lbl_Fahrer6.Visible = False
        pic_Fahrzeug1.Visible = False
        pic_Fahrzeug2.Visible = False
        pic_Fahrzeug3.Visible = False
        pic_Fahrzeug4.Visible = False
        pic_Fahrzeug5.Visible = False
        pic_Fahrzeug6.Visible = False
    End Sub

    ''' <summary>
    ''' The click before a double click has already raised SelectedIndexChanged with doppelklick
    ''' False. Setting the flag and calling the handler again reuses its picture refresh and lets it
    ''' open the detail dialog once.
    ''' </summary>
    Private Sub lsv_Renneinteilung_Namen_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lsv_Renneinteilung_Namen.DoubleClick
        doppelklick = True
        lsv_Renneinteilung_Namen_SelectedIndexChanged(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Fills the picture slots for the selected heat. Active lanes are packed into consecutive
    ''' slots: with lanes 1, 3 and 4 active, lane 1 goes to slot 1, lane 3 to slot 2 and lane 4 to
    ''' slot 3. The shown name comes from lsv_Renneinteilung_Namen, while the ID for the picture
    ''' lookup comes from the same row index of lsv_Renneinteilung. This relies on both lists having
    ''' matching rows, as Renneinteilung_Namen_schreiben builds them.
    ''' </summary>
    Private Sub lsv_Renneinteilung_Namen_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lsv_Renneinteilung_Namen.SelectedIndexChanged
        Dim startzeile As Integer = 0
        Dim bildposition As Integer = 0
        Dim fahrerbild_name As String = "kein Bild"


        If lsv_Renneinteilung_Namen.SelectedItems.Count > 0 Then
            startzeile = lsv_Renneinteilung_Namen.SelectedItems(0).Index

            For zähler As Integer = 0 To 5
                If Strecke(1 + zähler).Aktiv Then
                    'richtige Bildnamen suchen und kopieren
                    If lsv_Renneinteilung_Namen.SelectedItems(0).SubItems(zähler).Text = "kein Fahrer" Then
                        ' An empty lane gets a fixed placeholder picture file instead of a driver
                        ' lookup.
                        fahrerbild_name = "kein Fahrer.jpg"
                    Else
                        ' Matches the lane's ID against column 0 of the driver list; column 2 of
                        ' the matching row holds the picture file name.
                        For sucher As Integer = 0 To lsV_FahrerAuswahlliste.Items.Count - 1
                            If lsv_Renneinteilung.Items(startzeile).SubItems(zähler).Text = lsV_FahrerAuswahlliste.Items(sucher).Text Then
                                fahrerbild_name = lsV_FahrerAuswahlliste.Items(sucher).SubItems(2).Text
                            End If
                        Next
                    End If
                    'passendes Bild zuordnen
                    Select Case bildposition
                        Case 0
                            fahrerbild_nächstes_Rennen(pic_Fahrer1, fahrerbild_name)
                            lbl_Fahrer1.Text = lsv_Renneinteilung_Namen.SelectedItems(0).SubItems(zähler).Text
                            lbl_Fahrer1.Visible = True
                            If Fahrzeugbilder_anzeigen = True Then fahrzeugbild_nächstes_Rennen(pic_Fahrzeug1, bildposition, lsv_Renneinteilung.Items(startzeile).SubItems(zähler).Text)
                        Case 1
                            fahrerbild_nächstes_Rennen(pic_Fahrer2, fahrerbild_name)
                            lbl_Fahrer2.Text = lsv_Renneinteilung_Namen.SelectedItems(0).SubItems(zähler).Text
                            lbl_Fahrer2.Visible = True
                            If Fahrzeugbilder_anzeigen = True Then fahrzeugbild_nächstes_Rennen(pic_Fahrzeug2, bildposition, lsv_Renneinteilung.Items(startzeile).SubItems(zähler).Text)
                        Case 2
                            fahrerbild_nächstes_Rennen(pic_Fahrer3, fahrerbild_name)
                            lbl_Fahrer3.Text = lsv_Renneinteilung_Namen.SelectedItems(0).SubItems(zähler).Text
                            lbl_Fahrer3.Visible = True
                            If Fahrzeugbilder_anzeigen = True Then fahrzeugbild_nächstes_Rennen(pic_Fahrzeug3, bildposition, lsv_Renneinteilung.Items(startzeile).SubItems(zähler).Text)
                        Case 3
                            fahrerbild_nächstes_Rennen(pic_Fahrer4, fahrerbild_name)
                            lbl_Fahrer4.Text = lsv_Renneinteilung_Namen.SelectedItems(0).SubItems(zähler).Text
                            lbl_Fahrer4.Visible = True
                            If Fahrzeugbilder_anzeigen = True Then fahrzeugbild_nächstes_Rennen(pic_Fahrzeug4, bildposition, lsv_Renneinteilung.Items(startzeile).SubItems(zähler).Text)
                        Case 4
                            fahrerbild_nächstes_Rennen(pic_Fahrer5, fahrerbild_name)
                            lbl_Fahrer5.Text = lsv_Renneinteilung_Namen.SelectedItems(0).SubItems(zähler).Text
                            lbl_Fahrer5.Visible = True
                            If Fahrzeugbilder_anzeigen = True Then fahrzeugbild_nächstes_Rennen(pic_Fahrzeug5, bildposition, lsv_Renneinteilung.Items(startzeile).SubItems(zähler).Text)
                        Case 5
                            fahrerbild_nächstes_Rennen(pic_Fahrer6, fahrerbild_name)
                            lbl_Fahrer6.Text = lsv_Renneinteilung_Namen.SelectedItems(0).SubItems(zähler).Text
                            lbl_Fahrer6.Visible = True
                            If Fahrzeugbilder_anzeigen = True Then fahrzeugbild_nächstes_Rennen(pic_Fahrzeug6, bildposition, lsv_Renneinteilung.Items(startzeile).SubItems(zähler).Text)
                    End Select

                    ' bildposition advances only for active lanes, which keeps the slots free of
                    ' gaps.
                    bildposition = bildposition + 1
                End If
            Next
        End If

        ' Only the double-click path reaches this. The flag is cleared first so that later plain
        ' selection changes do not reopen the dialog.
        If doppelklick = True Then 'Eine Zeile wurde per Doppelklick aufgerufen
            doppelklick = False 'doppelklick zurücksetzen

            'Detailtabelle aufrufen.
            Dim spuren As Integer = 0 'strSpurenname abhängig von aktiven Spuren erzeugen
            Form_Auswertung_Detailansicht.Spuren = ""
            ' Rennergebnis is indexed by heat from 1, hence startzeile + 1. A lane is listed when
            ' it is active and its driver ID is not 0; for example, drivers on lanes 1, 2 and 4
            ' give Spuren "124" and Anzahl 3.
            For suchen As Integer = 1 To 6
                If Rennergebnis(startzeile + 1, suchen).Spur.Aktiv And Not Val(Rennergebnis(startzeile + 1, suchen).Fahrer.ID) = 0 Then
                    Form_Auswertung_Detailansicht.Spuren &= suchen.ToString
                    spuren += 1
                End If
            Next
            Form_Auswertung_Detailansicht.Anzahl = spuren
            Form_Auswertung_Detailansicht.Laufnummer = startzeile + 1


            ' runden_zu_ab is True for every heat when the tank is refilled each heat and lap
            ' counting restarts. Otherwise it is True only for the row whose zero-based index
            ' equals letzter_Lauf.
            If Tank_für_jeden_Lauf_füllen And Rundenzählung_neu_beginnen Then
                'Am Ende eines jeden Laufes wird der Tank aufgefüllt
                Form_Auswertung_Detailansicht.runden_zu_ab = True 'soll Tankstellenbesuch anzeigen
            Else
                If startzeile = letzter_Lauf Then
                    Form_Auswertung_Detailansicht.runden_zu_ab = True 'soll Tankstellenbesuch anzeigen
                Else
                    Form_Auswertung_Detailansicht.runden_zu_ab = False 'soll keinen Tankstellenbesuch anzeigen
                End If
            End If


            Me.Enabled = False 'dieses Formular deaktivieren
            Form_Auswertung_Detailansicht.ShowDialog() 'die aktuelle Zeileninformation anzeigen
            Me.Enabled = True 'Formular wieder aktivieren
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the names list with one row per row of lsv_Renneinteilung. Each row gets seven
    ''' columns prefilled with "kein Fahrer". Columns 0 to 5 are overwritten with the name in column
    ''' 1 of the driver-list row whose ID in column 0 matches. An ID of "0", or one not in the
    ''' driver list, keeps the placeholder.
    ''' </summary>
    Private Sub Renneinteilung_Namen_schreiben()
        lsv_Renneinteilung_Namen.Items.Clear()

        For lsv_Zeilen As Integer = 0 To lsv_Renneinteilung.Items.Count - 1
            lsv_Renneinteilung_Namen.Items.Add("kein Fahrer")
            For spuren As Integer = 0 To 5
                ' SubItems(0) is the item's own text, so after this lane's subitem is added, index
                ' spuren still addresses the lane's column, and the last pass creates the seventh
                ' column.
                lsv_Renneinteilung_Namen.Items(lsv_Zeilen).SubItems.Add("kein Fahrer")

                If Not lsv_Renneinteilung.Items(lsv_Zeilen).SubItems(spuren).Text = "0" Then
                    For fahrer_liste As Integer = 0 To lsV_FahrerAuswahlliste.Items.Count - 1
                        If lsv_Renneinteilung.Items(lsv_Zeilen).SubItems(spuren).Text = lsV_FahrerAuswahlliste.Items(fahrer_liste).Text Then
                            lsv_Renneinteilung_Namen.Items(lsv_Zeilen).SubItems(spuren).Text = lsV_FahrerAuswahlliste.Items(fahrer_liste).SubItems(1).Text
                        End If
                    Next
                End If
            Next
        Next
        ' Column 6 is the narrow refuel column sized in Renneinteilung_Spalten_vorbereiten; its
        ' placeholder text is blanked here.
        For lsv_Zeilen As Integer = 0 To lsv_Renneinteilung_Namen.Items.Count - 1
            lsv_Renneinteilung_Namen.Items(lsv_Zeilen).SubItems(6).Text = ""
        Next
    End Sub

    ''' <summary>
    ''' Splits the list width among Spuranzahl lanes and hides inactive lanes with width 0. The / is
    ''' a floating division whose result is rounded when stored in the Integer; for example, a 600
    ''' px list with 4 lanes gives 600/4 - 7 + 4 = 147. The names list first sets 50 px aside, and
    ''' the refuel column takes 30. Both lists are cleared afterwards, so a scheme must run again to
    ''' fill them. Spuranzahl must not be 0.
    ''' </summary>
    Private Sub Renneinteilung_Spalten_vorbereiten()

        Dim spurbreite As Integer        'speichert die Breite einer Spur in der Renneinteilung
        spurbreite = (lsv_Renneinteilung.Width / Spuranzahl) - 7 + Spuranzahl
        Dim spurbreite_namen As Integer        'speichert die Breite einer Spur in der Renneinteilung_Namen
        spurbreite_namen = ((lsv_Renneinteilung_Namen.Width() - 50) / Spuranzahl) - 7 + Spuranzahl
        lsv_Renneinteilung_Namen.Columns(6).Width = 30 'Spalte der Tankstellenbesuche festlegen

        For splaten_namen_zeichnen As Integer = 0 To 5
            lsv_Renneinteilung.Columns(splaten_namen_zeichnen).Width = spurbreite
            lsv_Renneinteilung_Namen.Columns(splaten_namen_zeichnen).Width = spurbreite_namen
            If Not Strecke(splaten_namen_zeichnen + 1).Aktiv Then
                lsv_Renneinteilung.Columns(splaten_namen_zeichnen).Width = 0
                lsv_Renneinteilung_Namen.Columns(splaten_namen_zeichnen).Width = 0
            End If
        Next
        lsv_Renneinteilung.Items.Clear()
        lsv_Renneinteilung_Namen.Items.Clear()
    End Sub

    ''' <summary>
    ''' Tournament rotation. Row 0 takes the first qualifying entries on the active lanes, and the
    ''' rest wait in the queue rennliste from index Spuranzahl. Each later row is derived from the
    ''' row above through the lane map tausch_position taken from wechselschema. One driver leaves
    ''' into the queue, the queue head enters, and the others change lanes as the map says. The row
    ''' count is the larger of the driver and lane counts.
    ''' </summary>
    Private Sub Renneinteilung_Schema_1()
        Dim qualifyingliste(intMaxFahrerAnzahl + 10) As Integer 'Fahrerliste aus Qualifying erzeugen
        Dim Berechnen As Integer = 0 'speichert, die im Maximalbedarf ermittelte Anzahl von Zeilen
        Dim zähler As Integer = 0
        Dim anzahl_starter_minimum As Integer
        anzahl_starter_minimum = lsV_FahrerAuswahlliste.Items.Count 'speichert die Mindestanzahl an Startern pro Lauf

        ' A first entry other than 0 marks a prepared qualifying order. The local then refers to
        ' that array instead of one built from the driver-list order.
        If Startscripte.qualifyingliste(0) <> 0 Then qualifyingliste = Startscripte.qualifyingliste Else Call fahrerliste_erstellen(qualifyingliste)
        'neue Rennliste prüfen und checken, ob neue Rennliste aufgestellt werden muss

        Dim anzahl_starter_tournier As Integer = lsV_FahrerAuswahlliste.Items.Count
        Berechnen = anzahl_starter_tournier 'Die Anzahl der Zeilen festlegen
        If Spuranzahl > anzahl_starter_tournier Then 'Die Anzahl der Zeilen festlegen
            Berechnen = Spuranzahl
        End If
        ' At least one place per lane, so with fewer drivers than lanes the surplus places hold 0,
        ' meaning empty lanes.
        If anzahl_starter_minimum < Spuranzahl Then anzahl_starter_minimum = Spuranzahl

        'Feld vorbereiten
        Call leere_lsv_Rennliste_vorbereiten(Berechnen - 1)


        'Prüfung, ob Spuren abgestellt sind
        Dim umverteilung As String = wechselschema
        ' Digits of inactive lanes are removed from the scheme string so the map links only active
        ' lanes.
        For zähler_spuren = 1 To 6
            If Strecke(zähler_spuren).Aktiv = False Then
                umverteilung = umverteilung.Replace(Trim(Str(zähler_spuren)), "")
            End If
        Next

        'Verteilung übernehmen, indem Vorschrift angefertigt worden ist, wohin ein Tausch zu erfolgen hat
        Dim tausch_position(6) As Integer

        'Position des Fahrers Nummer 0 feststellen
        tauschposition_suchen(umverteilung, 0, tausch_position(0))

        'Positionen der einzelnen Spuren feststellen
        For zähler = 1 To 6
            ' Each active lane stores the 1-based lane whose previous-row driver it takes, where 0
            ' means a new driver from the queue. Entry 0 holds the lane whose driver leaves.
            If Strecke(zähler).Aktiv Then
                'Alle Positionen der Spuren suchen
                tauschposition_suchen(umverteilung, zähler, tausch_position(zähler))
            End If
        Next

        'Startzeile in der lsv_Renneinteilung mit der Qualifying-Liste füllen
        Dim quali_position As Integer = 0
        For spuren As Integer = 0 To 5
            If Strecke(spuren + 1).Aktiv Then
                ' quali_position counts only active lanes, so with lanes 2 and 4 inactive, the
                ' first four entries land on lanes 1, 3, 5 and 6.
                lsv_Renneinteilung.Items(0).SubItems(spuren).Text = qualifyingliste(quali_position)
                quali_position = quali_position + 1 'Die nächste Position in der Zeile wählen
            End If
        Next


        'temporäre Liste erzeugen
        Dim rennliste(100) As String
        'Füllung setzen
        For zaehler As Integer = Spuranzahl To anzahl_starter_minimum - 1
            rennliste(zaehler) = qualifyingliste(zaehler)
        Next

        'Zähler für die Reihe in der Renneinteilung
        For zähler = 1 To Berechnen - 1
            'Die obere Zeile wird in die umgeordnete Zeile kopiert
            rennliste(anzahl_starter_minimum) = lsv_Renneinteilung.Items(zähler - 1).SubItems(tausch_position(0) - 1).Text

            'Nummern jetzt umordnen
            For spuren As Integer = 0 To 5
                If tausch_position(spuren + 1) = 0 And Strecke(spuren + 1).Aktiv Then 'Wenn die Spur neu belegt werden soll, dann wird der nächste Fahrer ohne Vorzeichen an diese Stelle gesetzt
                    'erst einmal die versetzte Zeile entsprechend übertragen
                    lsv_Renneinteilung.Items(zähler).SubItems(spuren).Text = rennliste(Spuranzahl)

                    'Und rennliste anpassen
                    For zaehler2 = Spuranzahl To anzahl_starter_minimum - 1
                        rennliste(zaehler2) = rennliste(zaehler2 + 1)
                    Next
                Else
                    ' Otherwise the lane copies the driver that the map names from the row above.
                    ' Inactive lanes keep the "0" written by leere_lsv_Rennliste_vorbereiten.
                    If Strecke(spuren + 1).Aktiv Then lsv_Renneinteilung.Items(zähler).SubItems(spuren).Text = lsv_Renneinteilung.Items(zähler - 1).SubItems(tausch_position(spuren + 1) - 1).Text
                End If
            Next
        Next

    End Sub

    ''' <summary>
    ''' Reads the scheme string as a cycle and returns the digit that follows wert. InStr gives a
    ''' 1-based position, which as a 0-based Substring index points at the next character. A match
    ''' on the last character, or no match (InStr 0), yields the first character. Example for
    ''' "2031": "0" gives 3, "1" wraps to 2, "2" gives 0, "3" gives 1.
    ''' </summary>
    Private Sub tauschposition_suchen(ByVal verteilung As String, ByVal wert As String, ByRef tausch As Integer)
        Dim vorkommen As Integer = InStr(verteilung, wert, CompareMethod.Text)
        If vorkommen = Len(verteilung) Then vorkommen = 0
        tausch = Val(verteilung.Substring(vorkommen, 1))
    End Sub

    ''' <summary>
    ''' Builds the default starting order: the driver IDs in list order, then 0 entries up to index
    ''' Spuranzahl - 1, so row 0 has an entry for each lane even with fewer drivers than lanes. The
    ''' array must be larger than the driver count.
    ''' </summary>
    Private Sub fahrerliste_erstellen(ByRef fahrerliste() As Integer)
        'Fahrerliste aus aufsteigend sortierten Fahrern auffüllen
        For count_liste As Integer = 0 To lsV_FahrerAuswahlliste.Items.Count - 1
            ' The ID text is converted to Integer implicitly, so it must be numeric.
            fahrerliste(count_liste) = lsV_FahrerAuswahlliste.Items(count_liste).Text
        Next
        'Fahrerliste aus nicht anwesenden Fahrern ergänzen
        For zaehler_liste As Integer = lsV_FahrerAuswahlliste.Items.Count To Spuranzahl - 1
            fahrerliste(zaehler_liste) = 0
        Next
    End Sub

    ''' <summary>
    ''' Creates zeilen + 1 rows whose seven columns all read "0", which the names step treats as no
    ''' driver. zeilen = -1 leaves the list empty.
    ''' </summary>
    Private Sub leere_lsv_Rennliste_vorbereiten(ByVal zeilen As Integer)
        'Feld vorbereiten
        lsv_Renneinteilung.Items.Clear()
        'zeilen+1 neue Zeilen anlegen
        For zaehler As Integer = 0 To zeilen 'Startloop, in welchem die Zeilen befüllt werden
            lsv_Renneinteilung.Items.Add(0)
            For zähler_feldanzahl As Integer = 1 To 6 'Die 7 Spalten erfordern 6 weitere Unterelemente
                lsv_Renneinteilung.Items(zaehler).SubItems.Add(0)
            Next
        Next

    End Sub

    ''' <summary>
    ''' Block scheme: the qualifying order is cut into consecutive heats of one entry per active
    ''' lane. The row count is the driver count divided by Spuranzahl, rounded up. For example, 10
    ''' drivers on 4 lanes give 10 \ 4 = 2, plus 1 for the remainder, so 3 rows. The last row holds
    ''' entries 9 and 10, then entries 11 and 12, which are 0 in a list built from the driver list.
    ''' Spuranzahl must not be 0.
    ''' </summary>
    Private Sub Renneinteilung_Schema_2()
        Dim qualifyingliste(intMaxFahrerAnzahl + 10) As Integer 'Fahrerliste aus Qualifying erzeugen
        Dim Berechnen As Integer = 0 'speichert, die im Maximalbedarf ermittelte Anzahl von Zeilen

        ' Same choice of starting order as in the tournament scheme.
        If Startscripte.qualifyingliste(0) <> 0 Then qualifyingliste = Startscripte.qualifyingliste Else Call fahrerliste_erstellen(qualifyingliste)


        'neue Rennliste prüfen und checken, ob neue Rennliste aufgestellt werden muss

        Berechnen = lsV_FahrerAuswahlliste.Items.Count \ Spuranzahl 'Die Anzahl der Zeilen festlegen - ganzzahlige Division, daher kann auch 0 entstehen
        If lsV_FahrerAuswahlliste.Items.Count Mod Spuranzahl <> 0 Then Berechnen += 1

        Call leere_lsv_Rennliste_vorbereiten(Berechnen - 1)

        'Startzeile in der lsv_Renneinteilung mit der Qualifying-Liste füllen
        Dim quali_position As Integer = 0
        For zeile = 0 To Berechnen - 1
            For spuren As Integer = 0 To 5
                If Strecke(spuren + 1).Aktiv Then
                    lsv_Renneinteilung.Items(zeile).SubItems(spuren).Text = qualifyingliste(quali_position)
                    quali_position = quali_position + 1 'Die nächste Position in der Zeile wählen
                Else 'Die Spur liegt brach
                    lsv_Renneinteilung.Items(zeile).SubItems(spuren).Text = "0"
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' Table scheme: builds a heat-by-lane matrix and copies it into the list. The row count is the
    ''' larger of the driver and lane counts. The loop variable fahrer is the heat row. Before the
    ''' checks below, its active lanes continue a cyclic walk through the first
    ''' anzahl_starter_minimum qualifying entries; for example, 5 drivers on 3 lanes give rows A B
    ''' C, D E A, B C D.
    ''' </summary>
    Private Sub Renneinteilung_Schema_3()
        Dim qualifyingliste(intMaxFahrerAnzahl + 10) As Integer 'Fahrerliste aus Qualifying erzeugen
        Dim Berechnen As Integer = 0 'speichert, die im Maximalbedarf ermittelte Anzahl von Zeilen

        If Startscripte.qualifyingliste(0) <> 0 Then qualifyingliste = Startscripte.qualifyingliste Else Call fahrerliste_erstellen(qualifyingliste)


        'neue Rennliste prüfen und checken, ob neue Rennliste aufgestellt werden muss

        Berechnen = lsV_FahrerAuswahlliste.Items.Count 'Die Anzahl der Zeilen festlegen
        If Spuranzahl > Berechnen Then 'Die Anzahl der Zeilen festlegen
            Berechnen = Spuranzahl
        End If
        Call leere_lsv_Rennliste_vorbereiten(Berechnen - 1)


        Dim anzahl_starter_minimum As Integer
        anzahl_starter_minimum = lsV_FahrerAuswahlliste.Items.Count 'speichert die Mindestanzahl an Startern pro Lauf
        If anzahl_starter_minimum < Spuranzahl Then anzahl_starter_minimum = Spuranzahl


        ' Index 0 of both dimensions stays unused because rows and lanes are 1-based, which caps
        ' the scheme at 110 heats.
        Dim tauschmatrix(110, 110) As Integer 'Matix anlegen, die die Fahrer/Spur-Paare enthält
        Dim matrixzaehler As Integer = 0 'zum Zählen der Fahrer durch Matrix
        'Matrix loopen und komplett löschen
        For matrixloescher1 As Integer = 0 To 110
            For matrixloescher2 As Integer = 0 To 110
                tauschmatrix(matrixloescher1, matrixloescher2) = 0
            Next
        Next


        'Fahrernummern der Reihe nach eintragen
        matrixzaehler = 0
        For fahrer = 1 To anzahl_starter_minimum
            For spur = 1 To 6
                If Strecke(spur).Aktiv Then
                    matrixzaehler += 1
                    If matrixzaehler > anzahl_starter_minimum Then matrixzaehler = 1
                    tauschmatrix(fahrer, spur) = qualifyingliste(matrixzaehler - 1)
                End If
            Next
            'Doppelbelegungen prüfen
            If fahrer > 1 Then
                teste_doppel(fahrer - 1, tauschmatrix)
            End If
            'Leere Spuren auffüllen
            For spur As Integer = 1 To 6
                If Strecke(spur).Aktiv Then
                    If tauschmatrix(fahrer, spur) = 0 Then
                        matrixzaehler += 1
                        tauschmatrix(fahrer, spur) = qualifyingliste(matrixzaehler - 1)
                    End If
                End If
            Next
        Next
        'Bei doppelt so vielen Startern wie Spuren die Verteilung optimieren
        If anzahl_starter_minimum = Spuranzahl * 2 Then
            Call verteilen3_optimieren(tauschmatrix)
        End If

        'die Verteilung in der Renneinteilung vornehmen
        For verteilerzeilen As Integer = 0 To (Berechnen - 1)
            For verteiler As Integer = 0 To 5
                lsv_Renneinteilung.Items(verteilerzeilen).SubItems(verteiler).Text = tauschmatrix(verteilerzeilen + 1, verteiler + 1)
            Next
        Next
    End Sub

    ''' <summary>
    ''' Validates the three duration fields and keeps the previous value of any field that is out of
    ''' range. Laps must be 1 to 1000 and hours 0 to 24. Minutes must be 1 to 59, or 0 only when the
    ''' just-accepted hours are above 0. Val reads the leading number, so empty or non-numeric text
    ''' counts as 0. For example, hours "0" and minutes "0" leave Renndauer_Minuten unchanged. The
    ''' fields are then rewritten from the variables, so they show the values in force.
    ''' </summary>
    Private Sub Renndauer_aus_Texteingabe_übernehmen()
        If Val(txt_dauer_runden.Text) >= 1 And Val(txt_dauer_runden.Text) <= 1000 Then Renndauer_Runden = Val(txt_dauer_runden.Text)
        If Val(txt_dauer_std.Text) >= 0 And Val(txt_dauer_std.Text) <= 24 Then Renndauer_Stunden = Val(txt_dauer_std.Text)
        If Val(txt_dauer_min.Text) = 0 And Renndauer_Stunden > 0 Then Renndauer_Minuten = Val(txt_dauer_min.Text) 'wenn Minuten = 0, dann nur mit Stunden erlaubt
        If Val(txt_dauer_min.Text) > 0 And Val(txt_dauer_min.Text) <= 59 Then Renndauer_Minuten = Val(txt_dauer_min.Text) 'wenn minuten <>0, dann zwischen eins und 59

        txt_dauer_runden.Text = Renndauer_Runden.ToString 'Details möglichst immer anzeigen
        txt_dauer_std.Text = Renndauer_Stunden.ToString
        txt_dauer_min.Text = Trim(Str(Renndauer_Minuten))
    End Sub

#End Region

#Region "Rennstart"
    ''' <summary>
    ''' Leaving any one of the three fields re-validates all three.
    ''' </summary>
    Private Sub Renndauer_Texteingabe_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_dauer_runden.LostFocus, txt_dauer_std.LostFocus, txt_dauer_min.LostFocus
        Renndauer_aus_Texteingabe_übernehmen() 'immer von Texteingabe zur Variable übernehmen
    End Sub

    Private Sub btn_Start_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Start.Click
        ' With Messhardware 2, a race starts only when CU_Lizenz_gültig is set; otherwise only the
        ' message is shown.
        If Messhardware = 2 And Not CU_Lizenz_gültig Then
            msgAusgabe("Rennen nicht möglich! Bitte erst Lizenzschlüssel eingeben.", "OKHint", "Lizenz ungültig")
        Else
            ' The selected race type is stored in aktuelles_Rennen before rennen_starten runs.
            aktuelles_Rennen.Rennart2 = cbo_Rennart2.Text
            rennen_starten()
        End If
    End Sub

    ''' <summary>
    ''' Locks the mode, race-type and duration controls during a race and enables the cancel button.
    ''' Menüband_aktivieren reverses exactly these seven settings, so a control added to one belongs
    ''' in the other.
    ''' </summary>
    Private Sub Menüband_deaktivieren()
        cbo_Rennart.Enabled = False
        RennmodusToolStripMenuItem.Enabled = False
        EinfahrenToolStripMenuItem.Enabled = False
        TagesrennenToolStripMenuItem.Enabled = False
        cbo_Rennart2.Enabled = False 'Rennauswahl deaktivieren
        grp_Dauer_festlegen.Enabled = False 'kein Verändern der Zeit möglich
        btn_Rennen_abbrechen.Enabled = True
    End Sub

    Private Sub Menüband_aktivieren()
        cbo_Rennart.Enabled = True 'Ansagemodus festlegen können
        RennmodusToolStripMenuItem.Enabled = True 'Renntyp wählen können
        EinfahrenToolStripMenuItem.Enabled = True
        TagesrennenToolStripMenuItem.Enabled = True
        cbo_Rennart2.Enabled = True 'Rennauswahl aktivieren
        grp_Dauer_festlegen.Enabled = True 'Verändern der Zeit wieder möglich
        btn_Rennen_abbrechen.Enabled = False
    End Sub
#End Region

End Class
