' Shows vehicle rows and manages the track (Strecke) of this form. The full vehicle list sits in
' lsv_FahrzeugGrundliste2, and every view mode (all, analog, digital, text filter) clears
' lsv_FahrzeugGrundliste and copies matching rows back from that list. The track is held in the
' Strecke list: index 0 is a placeholder, lanes 1 to 7 follow, and each lane keeps its best-time
' entries and sector lengths. The lanes are saved to a track file of "[Tag]#|#field##field##"
' lines, and single lines are read back by the loader subs here. Strecke_vorbereiten must run
' before any lane is saved or loaded. The new and open handlers first save the current track to
' strStreckenPfad plus strStreckenName.
Option Compare Text
Imports System.IO
Imports System.Text
Imports System.Windows.Forms.VisualStyles.VisualStyleElement

Partial Public Class Form1
    Inherits System.Windows.Forms.Form


#Region " --- Fahrzeugliste - Methoden ------------------------------------------------------------------------------------"

    ''' <summary>
    ''' Rebuilds the visible list from lsv_FahrzeugGrundliste2, keeping only rows whose column 7
    ''' holds "A". Each copied source row needs at least eleven columns (the text plus subitems 1 to
    ''' 10), or the SubItems index throws.
    ''' </summary>
    Private Sub Analog_anzeigen()

        'Listview mit analogen Fahrzeugen füllen
        Dim n As Integer = 0
        Dim ist_analog As Boolean = False

        lsv_FahrzeugGrundliste.Items.Clear()

        For n1 = 0 To lsv_FahrzeugGrundliste2.Items.Count - 1
            ist_analog = False
            ' Because of Option Compare Text this = test is case-insensitive, so "a" in column 7
            ' also counts as analog.
            If lsv_FahrzeugGrundliste2.Items.Item(n1).SubItems(7).Text = "A" Then
                ist_analog = True
            End If

            If ist_analog Then
                'in der Liste steht ein analoges Fahrzeug - also übertragen...
                lsv_FahrzeugGrundliste.Items.Add(lsv_FahrzeugGrundliste2.Items.Item(n1).Text)
                ' A new row is always appended last, so Count - 1 is its index. Subitems are added
                ' in order 1 to 10, so the copy keeps the source column layout.
                n = lsv_FahrzeugGrundliste.Items.Count - 1

                lsv_FahrzeugGrundliste.Items.Item(n).SubItems.Add(lsv_FahrzeugGrundliste2.Items.Item(n1).SubItems(1).Text)
                lsv_FahrzeugGrundliste.Items.Item(n).SubItems.Add(lsv_FahrzeugGrundliste2.Items.Item(n1).SubItems(2).Text)
                lsv_FahrzeugGrundliste.Items.Item(n).SubItems.Add(lsv_FahrzeugGrundliste2.Items.Item(n1).SubItems(3).Text)
                lsv_FahrzeugGrundliste.Items.Item(n).SubItems.Add(lsv_FahrzeugGrundliste2.Items.Item(n1).SubItems(4).Text)
                lsv_FahrzeugGrundliste.Items.Item(n).SubItems.Add(lsv_FahrzeugGrundliste2.Items.Item(n1).SubItems(5).Text)
                lsv_FahrzeugGrundliste.Items.Item(n).SubItems.Add(lsv_FahrzeugGrundliste2.Items.Item(n1).SubItems(6).Text)
                lsv_FahrzeugGrundliste.Items.Item(n).SubItems.Add(lsv_FahrzeugGrundliste2.Items.Item(n1).SubItems(7).Text)
                lsv_FahrzeugGrundliste.Items.Item(n).SubItems.Add(lsv_FahrzeugGrundliste2.Items.Item(n1).SubItems(8).Text)
                lsv_FahrzeugGrundliste.Items.Item(n).SubItems.Add(lsv_FahrzeugGrundliste2.Items.Item(n1).SubItems(9).Text)
                lsv_FahrzeugGrundliste.Items.Item(n).SubItems.Add(lsv_FahrzeugGrundliste2.Items.Item(n1).SubItems(10).Text)

            End If
        Next

    End Sub

    ''' <summary>
    ''' Works like Analog_anzeigen but keeps rows marked "D". Calling either one drops any text
    ''' filter shown before, because the list is cleared first.
    ''' </summary>
    Private Sub Digital_anzeigen()

        'Listview mit digitalen Fahrzeugen füllen
        Dim n As Integer = 0
        Dim ist_digital As Boolean = False

        lsv_FahrzeugGrundliste.Items.Clear()

        For n1 = 0 To lsv_FahrzeugGrundliste2.Items.Count - 1
            ist_digital = False
            If lsv_FahrzeugGrundliste2.Items.Item(n1).SubItems(7).Text = "D" Then
                ist_digital = True
            End If

            If ist_digital Then
                'in der Liste steht ein digitales Fahrzeug - also übertragen...
                lsv_FahrzeugGrundliste.Items.Add(lsv_FahrzeugGrundliste2.Items.Item(n1).Text)
                n = lsv_FahrzeugGrundliste.Items.Count - 1

                lsv_FahrzeugGrundliste.Items.Item(n).SubItems.Add(lsv_FahrzeugGrundliste2.Items.Item(n1).SubItems(1).Text)
                lsv_FahrzeugGrundliste.Items.Item(n).SubItems.Add(lsv_FahrzeugGrundliste2.Items.Item(n1).SubItems(2).Text)
                lsv_FahrzeugGrundliste.Items.Item(n).SubItems.Add(lsv_FahrzeugGrundliste2.Items.Item(n1).SubItems(3).Text)
                lsv_FahrzeugGrundliste.Items.Item(n).SubItems.Add(lsv_FahrzeugGrundliste2.Items.Item(n1).SubItems(4).Text)
                lsv_FahrzeugGrundliste.Items.Item(n).SubItems.Add(lsv_FahrzeugGrundliste2.Items.Item(n1).SubItems(5).Text)
                lsv_FahrzeugGrundliste.Items.Item(n).SubItems.Add(lsv_FahrzeugGrundliste2.Items.Item(n1).SubItems(6).Text)
                lsv_FahrzeugGrundliste.Items.Item(n).SubItems.Add(lsv_FahrzeugGrundliste2.Items.Item(n1).SubItems(7).Text)
                lsv_FahrzeugGrundliste.Items.Item(n).SubItems.Add(lsv_FahrzeugGrundliste2.Items.Item(n1).SubItems(8).Text)
                lsv_FahrzeugGrundliste.Items.Item(n).SubItems.Add(lsv_FahrzeugGrundliste2.Items.Item(n1).SubItems(9).Text)
                lsv_FahrzeugGrundliste.Items.Item(n).SubItems.Add(lsv_FahrzeugGrundliste2.Items.Item(n1).SubItems(10).Text)

            End If
        Next

    End Sub


    ''' <summary>
    ''' A row passes the text filter if subitem 1, 2 or 3 contains txt_Filter.Text. String.Contains
    ''' compares ordinally, so unlike the "A"/"D" tests it is case-sensitive and ignores Option
    ''' Compare Text. An empty filter matches every row and gives the whole list.
    ''' </summary>
    Private Sub btn_fz_filtern_Click(sender As System.Object, e As System.EventArgs) Handles btn_fz_filtern.Click
        Dim zeile As Integer = 0
        Dim ist_Filter_passend As Boolean = False

        lsv_FahrzeugGrundliste.Items.Clear()
        For n1 = 0 To lsv_FahrzeugGrundliste2.Items.Count - 1
            ist_Filter_passend = False
            ' The loop goes on after a hit, but the flag only ever changes from False to True, so
            ' each row is copied at most once.
            For n2 = 1 To 3
                If lsv_FahrzeugGrundliste2.Items.Item((n1)).SubItems(n2).Text.Contains(Me.txt_Filter.Text) Then
                    ist_Filter_passend = True
                End If
            Next
            If ist_Filter_passend Then
                lsv_FahrzeugGrundliste.Items.Add(lsv_FahrzeugGrundliste2.Items.Item(n1).Text)
                zeile = lsv_FahrzeugGrundliste.Items.Count - 1
                lsv_FahrzeugGrundliste.Items.Item(zeile).SubItems.Add(lsv_FahrzeugGrundliste2.Items.Item(n1).SubItems(1).Text)
                lsv_FahrzeugGrundliste.Items.Item(zeile).SubItems.Add(lsv_FahrzeugGrundliste2.Items.Item(n1).SubItems(2).Text)
                lsv_FahrzeugGrundliste.Items.Item(zeile).SubItems.Add(lsv_FahrzeugGrundliste2.Items.Item(n1).SubItems(3).Text)
                lsv_FahrzeugGrundliste.Items.Item(zeile).SubItems.Add(lsv_FahrzeugGrundliste2.Items.Item(n1).SubItems(4).Text)
                lsv_FahrzeugGrundliste.Items.Item(zeile).SubItems.Add(lsv_FahrzeugGrundliste2.Items.Item(n1).SubItems(5).Text)
                lsv_FahrzeugGrundliste.Items.Item(zeile).SubItems.Add(lsv_FahrzeugGrundliste2.Items.Item(n1).SubItems(6).Text)
                lsv_FahrzeugGrundliste.Items.Item(zeile).SubItems.Add(lsv_FahrzeugGrundliste2.Items.Item(n1).SubItems(7).Text)
                lsv_FahrzeugGrundliste.Items.Item(zeile).SubItems.Add(lsv_FahrzeugGrundliste2.Items.Item(n1).SubItems(8).Text)
                lsv_FahrzeugGrundliste.Items.Item(zeile).SubItems.Add(lsv_FahrzeugGrundliste2.Items.Item(n1).SubItems(9).Text)
                lsv_FahrzeugGrundliste.Items.Item(zeile).SubItems.Add(lsv_FahrzeugGrundliste2.Items.Item(n1).SubItems(10).Text)
            End If
        Next
    End Sub

    Private Sub btn_filter_löschen_Click(sender As System.Object, e As System.EventArgs) Handles btn_filter_löschen.Click

        ' Resets the view to the full list through the menu handler, which also empties the filter
        ' box. The list is then narrowed by the mode flags.
        AlleFahrzeugeToolStripMenuItem_Click(Nothing, Nothing)
        txt_Filter.Text = ""
        ' If both flags are set, Digital_anzeigen clears the list again, so only digital cars
        ' remain. With neither set (simulation) all cars stay in the list.
        If analog Then
            Analog_anzeigen()
        End If

        If digital Then
            Digital_anzeigen()
        End If

    End Sub

    Private Sub txt_Filter_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txt_Filter.KeyDown

        ' KeyCode ignores modifiers, so Enter is kept from reaching the text box with or without
        ' Shift or Ctrl.
        If e.KeyCode = Keys.Enter Then e.SuppressKeyPress = True

        ' KeyData includes modifiers, so only a plain Enter runs the filter. Shift+Enter, for
        ' example, is suppressed above but does nothing.
        If e.KeyData = Keys.Enter Then
            btn_fz_filtern_Click(Nothing, Nothing)
        End If

    End Sub

#End Region

#Region " --- Menü ---------------------------------------------------------------------------------------------------------"

    'Analog anzeigen --------------------------------------------------------------------------------------------------------
    Private Sub AnalogfahrzeugeToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles AnalogfahrzeugeToolStripMenuItem.Click
        Analog_anzeigen()
    End Sub

    'Digital anzeigen -------------------------------------------------------------------------------------------------------
    Private Sub DigitalfahrzeugeToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles DigitalfahrzeugeToolStripMenuItem.Click
        Digital_anzeigen()
    End Sub

    'Alle anzeigen ----------------------------------------------------------------------------------------------------------
    Private Sub AlleFahrzeugeToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles AlleFahrzeugeToolStripMenuItem.Click

        ' Copies every row without a column test and clears the filter box, so the shown list and
        ' the filter text agree. btn_filter_löschen_Click calls this handler with Nothing
        ' arguments, which works because the body never uses sender or e.
        Dim n As Integer = 0

        'Listview mit Fahrzeugen füllen
        lsv_FahrzeugGrundliste.Items.Clear()

        'Filtertext löschen
        Me.txt_Filter.Text = ""

        'alle Fahrzeuge aus Grundliste übertragen
        For n1 = 0 To lsv_FahrzeugGrundliste2.Items.Count - 1

            'Fahrzeuge übertragen
            lsv_FahrzeugGrundliste.Items.Add(lsv_FahrzeugGrundliste2.Items.Item(n1).Text)
            ' Index of the row just appended.
            n = lsv_FahrzeugGrundliste.Items.Count - 1

            lsv_FahrzeugGrundliste.Items.Item(n).SubItems.Add(lsv_FahrzeugGrundliste2.Items.Item(n1).SubItems(1).Text)
            lsv_FahrzeugGrundliste.Items.Item(n).SubItems.Add(lsv_FahrzeugGrundliste2.Items.Item(n1).SubItems(2).Text)
            lsv_FahrzeugGrundliste.Items.Item(n).SubItems.Add(lsv_FahrzeugGrundliste2.Items.Item(n1).SubItems(3).Text)
            lsv_FahrzeugGrundliste.Items.Item(n).SubItems.Add(lsv_FahrzeugGrundliste2.Items.Item(n1).SubItems(4).Text)
            lsv_FahrzeugGrundliste.Items.Item(n).SubItems.Add(lsv_FahrzeugGrundliste2.Items.Item(n1).SubItems(5).Text)
            lsv_FahrzeugGrundliste.Items.Item(n).SubItems.Add(lsv_FahrzeugGrundliste2.Items.Item(n1).SubItems(6).Text)
            lsv_FahrzeugGrundliste.Items.Item(n).SubItems.Add(lsv_FahrzeugGrundliste2.Items.Item(n1).SubItems(7).Text)
            lsv_FahrzeugGrundliste.Items.Item(n).SubItems.Add(lsv_FahrzeugGrundliste2.Items.Item(n1).SubItems(8).Text)
            lsv_FahrzeugGrundliste.Items.Item(n).SubItems.Add(lsv_FahrzeugGrundliste2.Items.Item(n1).SubItems(9).Text)
            lsv_FahrzeugGrundliste.Items.Item(n).SubItems.Add(lsv_FahrzeugGrundliste2.Items.Item(n1).SubItems(10).Text)

        Next
    End Sub

#Region " - Strecke ------------------------------------------------------------------------------------------------------"

    'vorbereiten Strecke ----------------------------------------------------------------------------------------------------
    Private Sub Strecke_vorbereiten()

        'Strecke laden
        Strecke.Add(New kl_Spur(0, False, Nothing, Nothing, Nothing, Nothing, Nothing))

        ' Must run once on an empty Strecke. Index 0 is a placeholder, so lane n sits at
        ' Strecke.Item(n) while the form's control arrays use n - 1. Lane 7 is the ghost car.
        For n = 1 To 7
            'Spuren mit Bestzeiten und Sektoren übertragen
            Strecke.Add(New kl_Spur(n, chk_Spur(n - 1).Checked, btn_Spurfarbe(n - 1).BackColor, btn_Spurfarbe(n - 1).ForeColor, 25, New List(Of kl_Bestzeiten), New List(Of Double)))
            'Nullzeit vorbereiten...
            Strecke.Item(n).Bestzeit.Add(New kl_Bestzeiten(nullzeit_59, "Fahrername", "Fahrzeugname", n, "01.01.2000"))

            'Sektoren vorbereiten
            For m = 0 To 3
                ' Each lane gets four zero sector lengths, indexes 0 to 3. Saver and loader use
                ' only 1 to 3, and the loader assigns by index, so these entries must exist before
                ' a file is read. Each lane also starts with one Bestzeit seed entry holding
                ' nullzeit_59.
                Strecke.Item(n).Sektorlänge.Add(0)
            Next
        Next

        'Spuren aktivieren...
        chk_Spur1.Checked = True
        chk_Spur2.Checked = True

    End Sub

    'Spurwerte zum Speichern dieser aufbereiten (in Datei schreiben) -------------------------------------------------------
    Private Sub Spurwerte_zum_Speichern_aufbereiten(ByVal spurNr As Integer, ByRef Spurwerte As String, ByRef Sektorwerte As String)

        ' Builds the [Spur] line: lane number, check state, back color, length text and fore
        ' color, each followed by "##". CheckState is concatenated as its number (Checked gives
        ' "1"), and colors are signed ToArgb integers. This order fixes the indexes the loader
        ' reads: 2 back color, 3 length, 4 fore color. Example for checked lane 3 with length 25:
        ' "[Spur]#|#3##1##<argb>##25##<argb>##".
        Spurwerte = "[Spur]#|#"
        Spurwerte = Spurwerte & Trim(spurNr.ToString) & "##"
        Spurwerte = Spurwerte & chk_Spur(spurNr - 1).CheckState & "##"
        Spurwerte = Spurwerte & btn_Spurfarbe(spurNr - 1).BackColor.ToArgb & "##"
        ' The length comes from the text box as it stands, not from Strecke.Item(spurNr).Länge.
        Spurwerte = Spurwerte & txt_Spurlänge(spurNr - 1).Text & "##"
        Spurwerte = Spurwerte & btn_Spurfarbe(spurNr - 1).ForeColor.ToArgb & "##"

        ' The [Sektor] line holds the lane number and Sektorlänge 1 to 3, and index 0 is not
        ' written. The doubles are concatenated in the current culture, so a German system writes
        ' 12,5, which CDbl in the loader reads back under the same culture.
        Sektorwerte = "[Sektor]#|#"
        Sektorwerte = Sektorwerte & Trim(spurNr.ToString) & "##"

        'Sektorlängen abspeichern...
        For n = 1 To 3
            Sektorwerte = Sektorwerte & Strecke.Item(spurNr).Sektorlänge(n) & "##"
        Next

    End Sub

    'Spurwerte nach Laden der Datei entsprechend übertragen... -------------------------------------------------------------
    Private Sub Spurwerte_nach_Laden_Übernehmen(ByVal einlesezeile As String, ByRef Errorcode As String)

        ' Reads one [Spur] record. parts(0) is taken as the lane number, so the line must arrive
        ' without its "[Spur]#|#" prefix. Any failure (too few fields, a non-numeric color, a lane
        ' with no matching control) jumps to Fehler and sets "#0001", and steps done before the
        ' failure stay applied. On success Errorcode is left as the caller passed it.
        On Error GoTo Fehler
        Dim parts() As String = Split(einlesezeile, "##")

        'Spurwerte in Array Einlesen...
        Dim spurNr As Integer = Val(parts(0))

        'Spur aktiv ja/nein
        If parts(1) = "1" Then
            ' Only the text "1" (CheckState.Checked as the saver writes it) activates the lane,
            ' and "0" and "2" both give False.
            Strecke.Item(spurNr).Aktiv = True
        Else
            Strecke.Item(spurNr).Aktiv = False
        End If


        ' The string is converted implicitly to Integer, matching the ToArgb values the saver
        ' writes.
        Strecke.Item(spurNr).Farbe = Color.FromArgb(parts(2))
        Strecke.Item(spurNr).Schriftfarbe = Color.FromArgb(parts(4))
        Strecke.Item(spurNr).Länge = parts(3)

        'Spuren-Nr um eins verschoben...
        chk_Spur(spurNr - 1).Checked = Strecke.Item(spurNr).Aktiv
        ' The color button and the font color button both get the same back and fore color pair.
        btn_Spurfarbe(spurNr - 1).BackColor = Strecke.Item(spurNr).Farbe
        btn_Spurfarbe(spurNr - 1).ForeColor = Strecke.Item(spurNr).Schriftfarbe
        btn_SchriftfarbeSpur(spurNr - 1).BackColor = Strecke.Item(spurNr).Farbe
        btn_SchriftfarbeSpur(spurNr - 1).ForeColor = Strecke.Item(spurNr).Schriftfarbe
        txt_Spurlänge(spurNr - 1).Text = Strecke.Item(spurNr).Länge

        ' Keeps a successful run from falling into the error label.
        Exit Sub
Fehler:
        Errorcode = "#0001"

    End Sub

    'Sektorwerte nach Laden der Datei entsprechend übertragen... ------------------------------------------------------------
    Private Sub Sektorwerte_nach_Laden_Übernehmen(ByVal einlesezeile As String, ByRef Errorcode As String)

        'Zeile in Parts splitten...
        On Error GoTo Fehler

        ' Reads one [Sektor] record: fields 1 to 3 go through CDbl into Sektorlänge(1) to (3). A
        ' failure sets "#0064".
        Dim parts() As String = Split(einlesezeile, "##")

        'Sektoren in Array einlesen...
        Dim spurNr As Integer = Val(parts(0))

        For n = 1 To 3
            Strecke.Item(spurNr).Sektorlänge(n) = CDbl(parts(n))
        Next

        'Sektorwerte ins Formular übertragen...
        Select Case spurNr
            ' Only lanes 1 to 6 have sector boxes. For lane 7 or any other number the values are
            ' kept in Strecke only. Assigning a Double to Text formats it in the current culture.
            Case 1
                txt_Sektor1_1.Text = Strecke.Item(1).Sektorlänge(1)
                txt_Sektor1_2.Text = Strecke.Item(1).Sektorlänge(2)
                txt_Sektor1_3.Text = Strecke.Item(1).Sektorlänge(3)

            Case 2
                txt_Sektor2_1.Text = Strecke.Item(2).Sektorlänge(1)
                txt_Sektor2_2.Text = Strecke.Item(2).Sektorlänge(2)
                txt_Sektor2_3.Text = Strecke.Item(2).Sektorlänge(3)

            Case 3
                txt_Sektor3_1.Text = Strecke.Item(3).Sektorlänge(1)
                txt_Sektor3_2.Text = Strecke.Item(3).Sektorlänge(2)
                txt_Sektor3_3.Text = Strecke.Item(3).Sektorlänge(3)

            Case 4
                txt_Sektor4_1.Text = Strecke.Item(4).Sektorlänge(1)
                txt_Sektor4_2.Text = Strecke.Item(4).Sektorlänge(2)
                txt_Sektor4_3.Text = Strecke.Item(4).Sektorlänge(3)

            Case 5
                txt_Sektor5_1.Text = Strecke.Item(5).Sektorlänge(1)
                txt_Sektor5_2.Text = Strecke.Item(5).Sektorlänge(2)
                txt_Sektor5_3.Text = Strecke.Item(5).Sektorlänge(3)

            Case 6
                txt_Sektor6_1.Text = Strecke.Item(6).Sektorlänge(1)
                txt_Sektor6_2.Text = Strecke.Item(6).Sektorlänge(2)
                txt_Sektor6_3.Text = Strecke.Item(6).Sektorlänge(3)
        End Select

        Exit Sub
Fehler:
        Errorcode = "#0064"

    End Sub

    'Streckenrekorde nach Laden der Datei entsprechend übertragen... --------------------------------------------------------
    Private Sub Streckenrekorde_nach_Laden_übernehmen(ByVal einlesezeile As String, ByRef Errorcode As String)

        On Error GoTo Fehler

        ' Reads one [Bestzeit] record with lane, time, driver, vehicle and date in parts(0) to
        ' parts(4). A failure sets "#0072".
        Dim parts() As String = Split(einlesezeile, "##")

        Dim spurNr As Integer = Val(parts(0))

        ' A default entry is appended, then the entry before it is filled. After a reset the list
        ' is [seed]. Record A: Lastindex 1, list [seed, new], index 0 filled, giving [A,
        ' placeholder]. Record B: Lastindex 2, giving [A, B, placeholder]. So the list always ends
        ' with one default entry, which the saver skips. An empty list gives index -1 and fails
        ' with "#0072".
        Dim Lastindex As Integer = Strecke.Item(spurNr).Bestzeit.Count

        Strecke.Item(spurNr).Bestzeit.Add(New kl_Bestzeiten(nullzeit_59, "Fahrername", "Fahrzeugname", spurNr, "01.01.2000"))

        ' timespan_laden is the counterpart of timespan_speichern used when writing the file.
        Strecke.Item(spurNr).Bestzeit.Item(Lastindex - 1).Zeit = timespan_laden(parts(1))
        Strecke.Item(spurNr).Bestzeit.Item(Lastindex - 1).Fahrername = parts(2)
        Strecke.Item(spurNr).Bestzeit.Item(Lastindex - 1).Fahrzeugname = parts(3)
        Strecke.Item(spurNr).Bestzeit.Item(Lastindex - 1).Spurnummer = parts(0)
        Strecke.Item(spurNr).Bestzeit.Item(Lastindex - 1).Datum = parts(4)

        'Zeiten ins Formular eintragen... (Formular-Spuren-Nr ist um eins verschoben)
        If Strecke.Item(spurNr).Bestzeit.Item(0).Zeit = nullzeit_59 Then
            txt_SpurBestzeit(spurNr - 1).Text = Nullzeit.ToString
        Else
            txt_SpurBestzeit(spurNr - 1).Text = Strecke.Item(spurNr).Bestzeit.Item(0).Zeit.ToString
        End If

        Exit Sub
Fehler:
        Errorcode = "#0072"

    End Sub

    'Neue Strecke in Menü aufrufen ------------------------------------------------------------------------------------------
    Private Sub NeueStreckeToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles NeueStreckeToolStripMenuItem.Click
        'Dialogfeld öffnen und neuen Streckennamen abfragen aktuelle Strecke speichern (vorsichtshalber)
        On Error GoTo Fehler
        ' Saves the current track before the dialog, so it is written even if the user cancels.
        ' Save errors are handled inside Streckendatei_speichern with its own message, so they
        ' don't reach Fehler here.
        Streckendatei_speichern(strStreckenPfad & "\" & strStreckenName)

        'Dialogfenster in Neu-Modus starten...
        dlg_Dateien_IO.verzeichnis = strStreckenPfad
        dlg_Dateien_IO.pattern = "*.str"
        dlg_Dateien_IO.patternbeschriftung = "L&T Streckendatei"
        dlg_Dateien_IO.IO_Filename = ""
        dlg_Dateien_IO.Button_Name = "Neu"
        dlg_Dateien_IO.Fenstertitel = "neue Strecken anlegen"
        dlg_Dateien_IO.vorhanden_prüfen = True

        ' The reset below runs only on OK: first the six lanes' form boxes, then the model.
        If dlg_Dateien_IO.ShowDialog = Windows.Forms.DialogResult.OK Then
            'Formular leeren...
            chk_Spur1.Checked = False
            txt_Spurlänge1.Text = "0"
            txt_SpurBestzeit1.Text = "00:00,000"
            txt_Sektor1_1.Text = "0"
            txt_Sektor1_2.Text = "0"
            txt_Sektor1_3.Text = "0"

            chk_Spur2.Checked = False
            txt_Spurlänge2.Text = "0"
            txt_SpurBestzeit2.Text = "00:00,000"
            txt_Sektor2_1.Text = "0"
            txt_Sektor2_2.Text = "0"
            txt_Sektor2_3.Text = "0"

            chk_Spur3.Checked = False
            txt_Spurlänge3.Text = "0"
            txt_SpurBestzeit3.Text = "00:00,000"
            txt_Sektor3_1.Text = "0"
            txt_Sektor3_2.Text = "0"
            txt_Sektor3_3.Text = "0"

            chk_Spur4.Checked = False
            txt_Spurlänge4.Text = "0"
            txt_SpurBestzeit4.Text = "00:00,000"
            txt_Sektor4_1.Text = "0"
            txt_Sektor4_2.Text = "0"
            txt_Sektor4_3.Text = "0"

            chk_Spur5.Checked = False
            txt_Spurlänge5.Text = "0"
            txt_SpurBestzeit5.Text = "00:00,000"
            txt_Sektor5_1.Text = "0"
            txt_Sektor5_2.Text = "0"
            txt_Sektor5_3.Text = "0"

            chk_Spur6.Checked = False
            txt_Spurlänge6.Text = "0"
            txt_SpurBestzeit6.Text = "00:00,000"
            txt_Sektor6_1.Text = "0"
            txt_Sektor6_2.Text = "0"
            txt_Sektor6_3.Text = "0"

            'Spurdaten loeschen
            For n = 1 To 6
                ' Only lanes 1 to 6 are reset, and lane 7 in Strecke keeps its data.
                Strecke.Item(n).Aktiv = False
                Strecke.Item(n).Länge = "0"
                'Sektordaten loeschen
                For new_s = 1 To 3
                    Strecke.Item(n).Sektorlänge(new_s) = 0
                Next
                'zur Sicherheit eigentlich chk-checked zu false ausreichend...
                Strecke.Item(n).Bestzeit(0).Spurnummer = 0
                'alle bisher gefahrenen Zeiten löschen
                Strecke.Item(n).Bestzeit.Clear()
                ' After Clear each lane holds one seed entry again, the state the record loader
                ' and the saver rely on.
                Strecke.Item(n).Bestzeit.Add(New kl_Bestzeiten(nullzeit_59, "Fahrername", "Fahrzeugname", n, "01.01.2000"))
            Next

            'Fahrzeug- und Fahrerauswahl leeren...
            lsv_FahrzeugAuswahl.Items.Clear()
            lsV_FahrerAuswahlliste.Items.Clear()
            lbl_anzahl_Fahrer.Text = lsV_FahrerAuswahlliste.Items.Count

            'neuen Namen in Feld kopieren...
            txt_Streckenname.Text = dlg_Dateien_IO.IO_Filename.Substring(0, dlg_Dateien_IO.IO_Filename.Length - 4)
            txt_Streckenname.Focus()
            txt_Streckenname.SelectAll()

            'Strecke neu anlegen...
            'pfad und -name komplett aufbereiten...
            strStreckenName = ""
            ' txt_Streckenname was set above, so the file written below carries the new track name
            ' on its second line.
            strStreckenName = dlg_Dateien_IO.IO_Filename

            'speichern...
            lbl_aktuelleStreckendatei.Text = strStreckenName
            ' Writes the emptied track at once, so the new file exists on disk.
            Streckendatei_speichern(strStreckenPfad & "\" & strStreckenName)

        End If
        Exit Sub

Fehler:
        msgAusgabe("Es ist ein Fehler beim Anlegen einer neuen Streckendatei aufgetreten.", "OKError", "Fehler #0062")
    End Sub

    'Strecke Speichern ------------------------------------------------------------------------------------------------------
    Private Sub StreckeSpeichernToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles StreckeSpeichernToolStripMenuItem.Click
        'Dialogfeld öffnen und gewünschten Speicherort erfragen
        On Error GoTo Fehler

        'Dialogfenster in Speichern-Modus starten...
        dlg_Dateien_IO.verzeichnis = strStreckenPfad
        dlg_Dateien_IO.pattern = "*.str"
        dlg_Dateien_IO.patternbeschriftung = "L&T Streckendatei"
        ' The dialog starts with the current file name filled in.
        dlg_Dateien_IO.IO_Filename = strStreckenName
        dlg_Dateien_IO.Button_Name = "Speichern"
        dlg_Dateien_IO.Fenstertitel = "Strecke speichern"
        dlg_Dateien_IO.vorhanden_prüfen = False

        If dlg_Dateien_IO.ShowDialog = Windows.Forms.DialogResult.OK Then
            'Strecke speichern...
            strStreckenName = dlg_Dateien_IO.IO_Filename
            lbl_aktuelleStreckendatei.Text = strStreckenName
            Streckendatei_speichern(strStreckenPfad & "\" & strStreckenName)
        End If
        Exit Sub
Fehler:
        msgAusgabe("Es ist ein Fehler beim Speichern der Streckendatei aufgetreten.", "OKError", "Fehler #0058")

    End Sub

    'Streckendatei speichern (wird bei verlassen des Formulars sowie vor dem neu Anlegen gespeichert)
    Private Sub Streckendatei_speichern(ByVal dateipfad_und_name As String)

        ' Writes the whole track: a header line, the track name, a "[Sektoren]" line with
        ' Anzahl_Sektoren, a [Spur] and a [Sektor] line for each of lanes 1 to 6, then all
        ' [Bestzeit] lines lane by lane. Lane 7 is not written.
        On Error GoTo Fehler

        Dim spurwerte As String = ""
        Dim sektorwerte As String = ""

        'Datei neu anlegen (vorhandene wird überschrieben)...
        Dim neue_Datei As System.IO.FileStream = File.Create(dateipfad_und_name)
        ' File.Create truncates an existing file. The StreamWriter owns the stream, so closing sr
        ' closes the file too. Text is written in Encoding.Default, so names with umlauts read
        ' back correctly only with the same encoding.
        Dim sr As New IO.StreamWriter(neue_Datei, System.Text.Encoding.Default)

        'Anfangswerte in Datei schreiben für jede Spur...
        sr.WriteLine("Dortatec's Light and Time - Streckendatei")
        sr.WriteLine(txt_Streckenname.Text)
        'Anzahl Sektoren festlegen...
        sr.WriteLine("[Sektoren]" & "#|#" & Anzahl_Sektoren.ToString & "##")
        'Spurenfarben und mehr automatisch einlesen lassen

        'Spurendaten vorbereiten...
        For n = 1 To 6
            ' The helper overwrites both strings, so nothing is left over from the previous lane.
            spurwerte = ""
            'Spurdaten zur Reproduktion in Array einlesen...(zum lesen und schreiben anlegen...)
            Spurwerte_zum_Speichern_aufbereiten(n, spurwerte, sektorwerte)

            'Spurwerte in Datei speichern...
            sr.WriteLine(spurwerte)

            'Sektorwerte in Datei speichern...
            sr.WriteLine(sektorwerte)

        Next

        'Rekordzeiten eintragen... für jede Spur (...wurde bereits sortiert)
        For n = 1 To 6

            'weil 2für 1 Zeile 1 Eintrag steht...
            Dim Anzahl_Bestzeiten As Integer = 0
            ' Anzahl_Bestzeiten is the last index to write, not a count. With Count > 1 the
            ' loader's trailing placeholder is skipped: Count 3 writes indexes 0 and 1. With Count
            ' 1 the single seed is written, so each lane gets at least one line and comes back
            ' with an entry.
            If Strecke.Item(n).Bestzeit.Count > 1 Then
                'der Standardeintrag wird nicht mitgezählt (-nullzeit)
                Anzahl_Bestzeiten = Strecke.Item(n).Bestzeit.Count - 2
            Else
                Anzahl_Bestzeiten = Strecke.Item(n).Bestzeit.Count - 1
            End If

            'max. 100 zur Reproduktion...
            If Anzahl_Bestzeiten > 100 Then Anzahl_Bestzeiten = 100

            ' The cap allows indexes 0 to 100, which is at most 101 lines per lane. The lane
            ' number written is the entry's own Spurnummer, and the loader picks the lane by that
            ' field.
            For m = 0 To Anzahl_Bestzeiten
                'Spurerkennung...
                spurwerte = "[Bestzeit]" & "#|#" & Strecke.Item(n).Bestzeit(m).Spurnummer.ToString & "##"
                'Zeit
                spurwerte = spurwerte & timespan_speichern(Strecke.Item(n).Bestzeit(m).Zeit) & "##"
                'Fahrer
                spurwerte = spurwerte & Strecke.Item(n).Bestzeit(m).Fahrername & "##"
                'Fahrzeug
                spurwerte = spurwerte & Strecke.Item(n).Bestzeit(m).Fahrzeugname & "##"
                'Datum
                spurwerte = spurwerte & Strecke.Item(n).Bestzeit(m).Datum & "##"

                ' One "##"-separated record per line, in the field order the loader reads as
                ' parts(0) to parts(4).
                sr.WriteLine(spurwerte)
            Next
        Next

        'Dateistream schließen...
        sr.Close()
        ' Keeps a successful run from falling into the error label.
        Exit Sub

Fehler:
        ' sr is still Nothing when File.Create failed, hence the check. The error is handled here
        ' and is not passed on to the caller.
        If sr IsNot Nothing Then sr.Close()
        Pfad_und_Namen_für_Grunddateien_setzen(2)
        msgAusgabe("Es ist ein Fehler beim Speichern der Streckendatei aufgetreten.", "OKError", "Fehler #0059")

    End Sub

    'Strecke öffnen ---------------------------------------------------------------------------------------------------------
    Private Sub StreckeÖffnenToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles StreckeÖffnenToolStripMenuItem.Click
        ' Saves the current track first, with its errors handled inside the save, then lets the
        ' user pick a file to load. On cancel nothing else changes.
        On Error GoTo Fehler

        'vorher aktuelle Strecke speichern...
        Streckendatei_speichern(strStreckenPfad & "\" & strStreckenName)

        'Dialogfenster in Laden-Modus starten...
        dlg_Dateien_IO.verzeichnis = strStreckenPfad
        dlg_Dateien_IO.pattern = "*.str"
        dlg_Dateien_IO.patternbeschriftung = "L&T Streckendatei"
        dlg_Dateien_IO.IO_Filename = ""
        dlg_Dateien_IO.Button_Name = "Laden"
        dlg_Dateien_IO.Fenstertitel = "Strecke laden"
        dlg_Dateien_IO.vorhanden_prüfen = False

        If dlg_Dateien_IO.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' The chosen name becomes current before the file is read.
            strStreckenName = dlg_Dateien_IO.IO_Filename
            ' The loader appends the file's records, so the previous track's ones go first.
            For n = 1 To 6
                Strecke.Item(n).Bestzeit.Clear()
                ' Same single-seed state as after Strecke_vorbereiten. Lane 7 is not reset.
                Strecke.Item(n).Bestzeit.Add(New kl_Bestzeiten(nullzeit_59, "Fahrername", "Fahrzeugname", n, "01.01.2000"))
            Next

            'Streckendatei laden...
            'passendes Laden-Script...
            Streckendatei_laden(strStreckenPfad & "\" & strStreckenName)

        End If
        Exit Sub

Fehler:
        msgAusgabe("Es ist ein Fehler beim Laden der Streckendatei aufgetreten.", "OKError", "Fehler #0060")

    End Sub

#End Region ' StreckeSpeichern/öffnen/neu...

#End Region ' Menü 

End Class
