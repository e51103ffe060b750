' Manages choosing drivers and starting the race setup on a Windows Forms form. Drivers live in a
' base list with ID, name and picture-file columns. They are copied as clones into a selection
' list, which can be reordered, rotated and shuffled through the work list
' lsV_FahrerZwischenliste. Both lists share IDs, so renames and single deletions are carried over
' by ID. The race button checks lanes, selected drivers and chosen vehicles and sends the user to
' the first incomplete screen; otherwise it builds the heat division and fills the Rennergebnis
' grid per heat and lane. Option Compare Text makes every string comparison here ignore case.
Option Compare Text
Imports System.Speech.Synthesis

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Lane headers, label layout and run-in menu are refreshed on every click. A new race setup is
    ''' built only when the race box is hidden or rennstatus is "rennabbruch" or "kein"; in any
    ''' other state nothing else changes.
    ''' </summary>
    Private Sub btn_Rennen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Rennen.Click
        Dim anzahlausgewählterFahrzeuge As Integer

        clm_spur1.Text = Basis_Name & " 1"
        clm_spur2.Text = Basis_Name & " 2"
        clm_spur3.Text = Basis_Name & " 3"
        clm_spur4.Text = Basis_Name & " 4"
        clm_spur5.Text = Basis_Name & " 5"
        clm_spur6.Text = Basis_Name & " 6"

        anzahlausgewählterFahrzeuge = 0
        ' A vehicle counts as chosen when its third column (SubItems(2)) holds any text; empty
        ' text means not chosen.
        For i = 0 To lsv_FahrzeugAuswahl.Items.Count - 1
            If lsv_FahrzeugAuswahl.Items(i).SubItems(2).Text <> "" Then
                anzahlausgewählterFahrzeuge += 1
            End If
        Next

        ' Two sets of top positions exist: the _mitFzB heights when vehicle pictures are shown and
        ' the _ohneFzB heights otherwise, applied to the heading, all six name labels and all six
        ' pictures.
        If Fahrzeugbilder_anzeigen Then
            lbl_nächstes_Rennen.Top = hoehe_lbl_nächstes_Rennen_mitFzB
            lbl_Fahrer1.Top = hoehe_lbl_Fahrer_mitFzB
            lbl_Fahrer2.Top = hoehe_lbl_Fahrer_mitFzB
            lbl_Fahrer3.Top = hoehe_lbl_Fahrer_mitFzB
            lbl_Fahrer4.Top = hoehe_lbl_Fahrer_mitFzB
            lbl_Fahrer5.Top = hoehe_lbl_Fahrer_mitFzB
            lbl_Fahrer6.Top = hoehe_lbl_Fahrer_mitFzB
            pic_Fahrer1.Top = hoehe_pic_Fahrer_mitFzB
            pic_Fahrer2.Top = hoehe_pic_Fahrer_mitFzB
            pic_Fahrer3.Top = hoehe_pic_Fahrer_mitFzB
            pic_Fahrer4.Top = hoehe_pic_Fahrer_mitFzB
            pic_Fahrer5.Top = hoehe_pic_Fahrer_mitFzB
            pic_Fahrer6.Top = hoehe_pic_Fahrer_mitFzB
        Else
            lbl_nächstes_Rennen.Top = hoehe_lbl_nächstes_Rennen_ohneFzB
            lbl_Fahrer1.Top = hoehe_lbl_Fahrer_ohneFzB
            lbl_Fahrer2.Top = hoehe_lbl_Fahrer_ohneFzB
            lbl_Fahrer3.Top = hoehe_lbl_Fahrer_ohneFzB
            lbl_Fahrer4.Top = hoehe_lbl_Fahrer_ohneFzB
            lbl_Fahrer5.Top = hoehe_lbl_Fahrer_ohneFzB
            lbl_Fahrer6.Top = hoehe_lbl_Fahrer_ohneFzB
            pic_Fahrer1.Top = hoehe_pic_Fahrer_ohneFzB
            pic_Fahrer2.Top = hoehe_pic_Fahrer_ohneFzB
            pic_Fahrer3.Top = hoehe_pic_Fahrer_ohneFzB
            pic_Fahrer4.Top = hoehe_pic_Fahrer_ohneFzB
            pic_Fahrer5.Top = hoehe_pic_Fahrer_ohneFzB
            pic_Fahrer6.Top = hoehe_pic_Fahrer_ohneFzB
        End If

        mnu_Einfahren_aus.Checked = False
        mnu_Einfahren_Runden.Checked = False
        mnu_Einfahren_Minuten.Checked = False
        ' All three entries are cleared first, so exactly one ends up checked. The match on
        ' "runden" and "minuten" ignores case, and any other value, including empty, checks the
        ' off entry.
        Select Case einfahren
            Case "runden"
                mnu_Einfahren_Runden.Checked = True
            Case "minuten"
                mnu_Einfahren_Minuten.Checked = True
            Case Else
                mnu_Einfahren_aus.Checked = True
        End Select
        ' Values outside 0 to 10 leave the dropdown's current selection as it is.
        If (einfahren_runden >= 0) And (einfahren_runden <= 10) Then mnu_einfahren_rundendauer.SelectedIndex = einfahren_runden
        If (einfahren_minuten >= 0) And (einfahren_minuten <= 10) Then mnu_einfahren_minutendauer.SelectedIndex = einfahren_minuten

        If (box_Rennen.Visible = False) Or (rennstatus = "rennabbruch") Or (rennstatus = "kein") Then
            Menüband_aktivieren()
            ' Checks run in the order lanes, drivers, vehicles. The first failing check shows a
            ' hint, unless Programmstart_abfangen is set, and calls that setup screen's click
            ' handler, so no race setup is built.
            If Spuranzahl = 0 Then
                If Not Programmstart_abfangen Then msgAusgabe("Es wurden keine Spuren ausgewählt.", "OKHint", "Hinweis")
                btn_Strecke_Click(Nothing, Nothing)
            ElseIf lsV_FahrerAuswahlliste.Items.Count = 0 Then
                If Not Programmstart_abfangen Then msgAusgabe("Es wurden keine Fahrer ausgewählt.", "OKHint", "Hinweis")
                btn_Fahrer_Click(Nothing, Nothing)
            ElseIf Not ((anzahlausgewählterFahrzeuge >= Spuranzahl) And (fahrzeug_an_fahrer = False) Or
                        (anzahlausgewählterFahrzeuge >= lsV_FahrerAuswahlliste.Items.Count) And fahrzeug_an_fahrer) Then
                ' The condition groups as (A And B) Or (C And D), because And binds tighter than
                ' Or. Without fahrzeug_an_fahrer there must be at least as many chosen vehicles as
                ' lanes; with it, at least as many as selected drivers. Example: 4 lanes, 6
                ' drivers and 5 vehicles pass without the assignment but fail with it.
                If Not Programmstart_abfangen Then msgAusgabe("Es wurde nicht für jede Spur/Fahrer ein Fahrzeug ausgewählt.", "OKHint", "Hinweis")
                btn_Fahrzeuge_Click(Nothing, Nothing)
            Else
                ' Columns are prepared and the division is made before laufanzahl is read, because
                ' the heat count is taken from the rows of lsv_Renneinteilung_Namen.
                Renneinteilung_Spalten_vorbereiten()
                Renneinteilung_vornehmen()

                box_umschalten(5)
                laufanzahl = lsv_Renneinteilung_Namen.Items.Count
                ' Array.Clear counts elements row by row over the whole two-dimensional array.
                ' Every cell from (0,0) to (100,6) is replaced by the loops below anyway.
                Array.Clear(Rennergebnis, 0, 100)
                ' ReDim without Preserve gives a fresh array with indices 0 to intMaxFahrerAnzahl
                ' and drops earlier contents.
                ReDim Rennfortsetzung_letzter_lauf_fahrer(intMaxFahrerAnzahl)
                ' Called before the heat loop because that loop reads Fahrerliste.
                fahrerliste_erstellen()
                ' Every cell for heats 0 to 100 and columns 0 to 6 gets its own placeholder: an
                ' empty driver, an empty vehicle, new lists and a Spur copied from Strecke(j).
                ' Column j of Rennergebnis therefore stands for Strecke(j).
                For i = 0 To 100
                    For j = 0 To 6
                        'Standardwerte festlegen für ungenutzte Fahrzeuge
                        Rennergebnis(i, j) = New kl_laufendes_Rennen(False, New List(Of TimeSpan), New List(Of TimeSpan), New List(Of TimeSpan), 0, New TimeSpan, New TimeSpan, New TimeSpan, New TimeSpan, 0, 0,
                                                                     New kl_Fahrer("", "", "", 0), New kl_Fahrzeug("", "", "", "", "", 0, 0, 0, "", 0, 0, 0),
                                                                     New kl_Spur(Strecke(j).ID, Strecke(j).Aktiv, Strecke(j).Farbe, Strecke(j).Schriftfarbe, Strecke(j).Länge, Strecke(j).Bestzeit, Strecke(j).Sektorlänge),
                                                                     0, False, False, New TimeSpan(0, 0, 0, 0, 0), New TimeSpan(0, 0, 0, 0, 0), 0, 0, 0, New List(Of TimeSpan), New List(Of TimeSpan))
                        Rennergebnis(i, j).Spur.Aktiv = Strecke(j).Aktiv
                    Next
                Next

                ' Heat i is read from row i - 1 of both heat list views, and lane column j lands
                ' in Rennergebnis column j + 1. Row 0 and column 0 keep their placeholders.
                ' Example: the third entry of the first heat row goes to Rennergebnis(1, 3).
                For i = 1 To laufanzahl
                    For j = 0 To 5
                        If i <= laufanzahl Then
                            ' The name comes from lsv_Renneinteilung_Namen and the ID from
                            ' lsv_Renneinteilung at the same row and column, so the two lists must
                            ' stay aligned.
                            Rennergebnis(i, j + 1).Fahrer.Name = lsv_Renneinteilung_Namen.Items(i - 1).SubItems(j).Text
                            Rennergebnis(i, j + 1).Fahrer.ID = lsv_Renneinteilung.Items(i - 1).SubItems(j).Text
                            ' The heat ID is matched against the selection list's first column to
                            ' find row k. The driver object is then replaced by Fahrerliste(k +
                            ' 1), so Fahrerliste is read one index higher than the selection-list
                            ' row. When no row matches, the placeholder keeps the name and ID from
                            ' the heat lists.
                            For k = 0 To lsV_FahrerAuswahlliste.Items.Count - 1
                                If lsV_FahrerAuswahlliste.Items(k).Text = Rennergebnis(i, j + 1).Fahrer.ID Then
                                    Rennergebnis(i, j + 1).Fahrer.Bild = lsV_FahrerAuswahlliste.Items(k).SubItems(2).Text
                                    Rennergebnis(i, j + 1).Fahrer = Fahrerliste(k + 1)
                                End If
                            Next
                        End If
                    Next
                Next

                rennergebnis_liegt_vor = True
                Fahrzeugliste_erstellen()
                fahrerliste_erstellen()
                Fahrzeugwerte_für_Rennen()
            End If
        End If
    End Sub


    ''' <summary>
    ''' Copies the selected base-list driver into the selection list as a clone, because a
    ''' ListViewItem can belong to only one ListView at a time. Duplicates are detected by the ID in
    ''' the first column.
    ''' </summary>
    Private Sub lsV_FahrerGrundliste_DoubleClick(sender As Object, e As EventArgs) Handles lsV_FahrerGrundliste.DoubleClick
        Dim schonvorhanden As Boolean
        Dim select_index As Integer

        schonvorhanden = False
        select_index = -1
        ' Only the first selected index is used; -1 means nothing is selected, and then nothing is
        ' copied.
        If lsV_FahrerGrundliste.SelectedItems.Count > 0 Then select_index = lsV_FahrerGrundliste.SelectedIndices(0)

        For i = 0 To lsV_FahrerAuswahlliste.Items.Count - 1
            If select_index > -1 AndAlso lsV_FahrerAuswahlliste.Items(i).SubItems(0).Text = lsV_FahrerGrundliste.Items(select_index).SubItems(0).Text Then schonvorhanden = True
        Next

        If schonvorhanden = False Then
            If select_index > -1 Then
                lsV_FahrerAuswahlliste.Items.Add(lsV_FahrerGrundliste.Items(select_index).Clone)
                lsV_FahrerAuswahlliste.EnsureVisible(lsV_FahrerAuswahlliste.Items.Count - 1)
            End If
        Else
            msgAusgabe("Der Fahrer ist bereits in der Auswahl enthalten.", "OKHint", "Hinweis")
        End If

        ' With boolFahrerauswahlart set, the selection moves to the next row, stopping at the last
        ' row. With nothing selected, -1 becomes 0 and the first row is selected. The flag is
        ' reset right after, so it affects one double-click only.
        If (boolFahrerauswahlart = True) And (select_index < lsV_FahrerGrundliste.Items.Count - 1) Then select_index += 1
        If select_index > -1 Then lsV_FahrerGrundliste.Items(select_index).Selected = True

        boolFahrerauswahlart = False

        txt_Fahrereingabe.Text = ""

        lbl_anzahl_Fahrer.Text = lsV_FahrerAuswahlliste.Items.Count
    End Sub


    ''' <summary>
    ''' Double-clicking removes the selected rows through the same handler the context menu uses.
    ''' </summary>
    Private Sub lsV_FahrerAuswahlliste_DoubleClick(sender As Object, e As EventArgs) Handles lsV_FahrerAuswahlliste.DoubleClick
        FahrerEntfernenToolStripMenuItem1_Click(Nothing, Nothing)
        lbl_anzahl_Fahrer.Text = lsV_FahrerAuswahlliste.Items.Count
    End Sub


    ''' <summary>
    ''' Enter either renames the selected base-list driver or, with nothing selected, adds a new
    ''' driver; other keys pass through.
    ''' </summary>
    Private Sub txt_Fahrereingabe_KeyDown(sender As Object, e As KeyEventArgs) Handles txt_Fahrereingabe.KeyDown
        Dim übernehmen As Boolean
        Dim indexneuerZugang As Integer
        Dim select_index As Integer

        select_index = -1
        If lsV_FahrerGrundliste.SelectedItems.Count > 0 Then select_index = lsV_FahrerGrundliste.SelectedIndices(0)

        ' SuppressKeyPress keeps Enter from reaching the text box even with modifiers. The action
        ' below, however, compares KeyData, so it needs Enter without modifiers.
        If e.KeyCode = Keys.Enter Then e.SuppressKeyPress = True

        If (e.KeyData = Keys.Enter) And (txt_Fahrereingabe.Text <> "") Then
            übernehmen = True
            ' The capacity check runs first, so once the list holds intMaxFahrerAnzahl entries,
            ' even renaming a selected driver is refused.
            If lsV_FahrerGrundliste.Items.Count >= intMaxFahrerAnzahl Then
                msgAusgabe("Die Fahrerliste ist voll.", "OKHint", "Hinweis")
            Else
                ' Names are compared in the second column, skipping the selected row so a driver
                ' can keep its own name. OK sets i to Count, which ends the loop. Cancel clears
                ' übernehmen but the scan goes on, and each further match asks again, so the last
                ' answer decides. Example: two other rows with the same name, Cancel then OK, and
                ' the name is taken.
                For i = 0 To lsV_FahrerGrundliste.Items.Count - 1
                    If lsV_FahrerGrundliste.Items(i).SubItems(1).Text = txt_Fahrereingabe.Text And (i <> select_index) Then
                        If msgAusgabe("Fahrername bereits vorhanden - trotzdem übernehmen?", "OKCancelHint", "Hinweis") = "OK" Then
                            übernehmen = True
                            i = lsV_FahrerGrundliste.Items.Count
                        Else
                            übernehmen = False
                        End If
                    End If
                Next

                If übernehmen Then
                    ' A selected row is renamed in place and deselected, and every selection-list
                    ' row with the same ID gets the new name too.
                    If select_index > -1 And lsV_FahrerGrundliste.SelectedItems.Count > 0 Then
                        lsV_FahrerGrundliste.Items(select_index).SubItems(1).Text = txt_Fahrereingabe.Text
                        lsV_FahrerGrundliste.Items(select_index).Selected = False

                        For i = 0 To lsV_FahrerAuswahlliste.Items.Count - 1
                            If lsV_FahrerGrundliste.Items(select_index).SubItems(0).Text = lsV_FahrerAuswahlliste.Items(i).SubItems(0).Text Then
                                lsV_FahrerAuswahlliste.Items(i).SubItems(1).Text = lsV_FahrerGrundliste.Items(select_index).SubItems(1).Text
                            End If
                        Next
                    Else
                        ' A new driver gets the lowest free ID in the range 1 to
                        ' intMaxFahrerAnzahl, the typed name and the picture name "kein Bild.jpg",
                        ' in the column order ID, name, picture that the rest of this file reads.
                        indexneuerZugang = 0
                        ID_erstellen(lsV_FahrerGrundliste, 1, intMaxFahrerAnzahl, indexneuerZugang)
                        lsV_FahrerGrundliste.Items.Add(indexneuerZugang)
                        lsV_FahrerGrundliste.Items(lsV_FahrerGrundliste.Items.Count - 1).SubItems.Add(txt_Fahrereingabe.Text)
                        lsV_FahrerGrundliste.Items(lsV_FahrerGrundliste.Items.Count - 1).SubItems.Add("kein Bild.jpg")
                        lsV_FahrerGrundliste.EnsureVisible(lsV_FahrerGrundliste.Items.Count - 1)
                    End If
                    txt_Fahrereingabe.Text = ""
                End If
            End If
        End If
    End Sub


    ''' <summary>
    ''' Returns in ID the lowest number from A_start upward that no item of lsv_Basis has as its
    ''' first-column text; the comparison is on the number's text.
    ''' </summary>
    Private Sub ID_erstellen(ByVal lsv_Basis As ListView, ByVal A_start As Integer, ByVal A_ende As Integer, ByRef ID As Integer)
        Dim Anfang As Integer
        Dim Ende As Integer
        Dim i As Integer
        Dim j As Integer
        Dim schonvorhanden As Boolean
        Anfang = A_start
        Ende = A_ende

        i = Anfang - 1
        schonvorhanden = False
        ' The flag is flipped after each check: a free i sets it to True, which ends the loop, and
        ' a taken i sets it to False, which continues. Example: IDs 1, 2 and 4 with A_start 1 try
        ' 1, 2, 3 and return 3. If every number through A_ende is taken, i reaches A_ende + 1, the
        ' loop ends there and that value is returned.
        While (i <= Ende) And (schonvorhanden = False)
            i += 1
            For j = 0 To lsv_Basis.Items.Count - 1
                If i.ToString = lsv_Basis.Items(j).SubItems(0).Text Then schonvorhanden = True
            Next
            If schonvorhanden = False Then
                schonvorhanden = True
            Else
                schonvorhanden = False
            End If
        End While
        ID = i
    End Sub


    ''' <summary>
    ''' Replaces the selection with clones of every base-list driver, in base-list order.
    ''' </summary>
    Private Sub btn_alle_Fahrer_auswählen_Click(sender As Object, e As EventArgs) Handles btn_alle_Fahrer_auswählen.Click
        pic_Fahrerbild.Visible = False
        lsV_FahrerAuswahlliste.Items.Clear()
        txt_Fahrereingabe.Text = ""
        For i = 0 To lsV_FahrerGrundliste.Items.Count - 1
            lsV_FahrerAuswahlliste.Items.Add(lsV_FahrerGrundliste.Items(i).Clone)
        Next
        FahrerGrundliste_deaktivieren()
        lbl_anzahl_Fahrer.Text = lsV_FahrerAuswahlliste.Items.Count
    End Sub


    ''' <summary>
    ''' Empties only the selection list; the base list stays unchanged.
    ''' </summary>
    Private Sub btn_Auswahl_Leeren_Click(sender As Object, e As EventArgs) Handles btn_Auswahl_Leeren.Click
        pic_Fahrerbild.Visible = False
        lsV_FahrerAuswahlliste.Items.Clear()
        FahrerGrundliste_deaktivieren()
        lbl_anzahl_Fahrer.Text = lsV_FahrerAuswahlliste.Items.Count
    End Sub


    ''' <summary>
    ''' Menu entry that runs the clear-selection handler.
    ''' </summary>
    Private Sub SpeichernAlsNeueGrundlisteToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AuswahlLeerenToolStripMenuItem.Click
        btn_Auswahl_Leeren_Click(Nothing, Nothing)
    End Sub


    ''' <summary>
    ''' Shuffles the selection list inside lsV_FahrerZwischenliste, then copies the result back as
    ''' clones.
    ''' </summary>
    Private Sub btn_AuswahlMischen_Click(sender As Object, e As EventArgs) Handles btn_AuswahlMischen.Click
        Dim pos As Integer
        Dim pos_neu As Integer
        Dim randomZahlengenerator As New Random
        pic_Fahrerbild.Visible = False
        ' At least two rows are required: with one row the only random position equals pos, and
        ' the retry loop below would never end.
        If lsV_FahrerAuswahlliste.Items.Count > 1 Then
            lsV_FahrerZwischenliste.Items.Clear()
            For pos = 0 To lsV_FahrerAuswahlliste.Items.Count - 1
                lsV_FahrerZwischenliste.Items.Add(lsV_FahrerAuswahlliste.Items(pos).Clone)
            Next
            lsV_FahrerAuswahlliste.Items.Clear()

            For pos = 0 To lsV_FahrerZwischenliste.Items.Count - 1
                ' Each step moves the item at pos to a different random position. The length stays
                ' the same, because one clone is inserted and one original removed.
                pos_neu = randomZahlengenerator.Next(0, lsV_FahrerZwischenliste.Items.Count)
                While pos_neu = pos
                    pos_neu = randomZahlengenerator.Next(0, lsV_FahrerZwischenliste.Items.Count)
                End While
                lsV_FahrerZwischenliste.Items.Insert(pos_neu, lsV_FahrerZwischenliste.Items(pos).Clone)
                ' Inserting at or before pos pushes the original down to pos + 1. Example:
                ' [A,B,C], pos 0, pos_neu 2 gives [A,B,A',C], and removing at 0 leaves [B,A',C].
                ' With pos 2 and pos_neu 0, [X,Y,Z] becomes [Z',X,Y,Z], and removing at 3 leaves
                ' [Z',X,Y].
                If pos_neu > pos Then '(Entfernung um eine Stelle korrigieren)
                    lsV_FahrerZwischenliste.Items.RemoveAt(pos)
                Else
                    lsV_FahrerZwischenliste.Items.RemoveAt(pos + 1)
                End If
            Next

            For pos = 0 To lsV_FahrerZwischenliste.Items.Count - 1
                lsV_FahrerAuswahlliste.Items.Add(lsV_FahrerZwischenliste.Items(pos).Clone)
            Next
            lsV_FahrerZwischenliste.Items.Clear()
        End If
        FahrerGrundliste_deaktivieren()
    End Sub


    Private Sub AlphabetischSortierenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AlphabetischSortierenToolStripMenuItem.Click
        ' Both sort entries set sortierreihenfolge to 1 and pass 1 to lsv_alphabetisch_sortieren
        ' with lsV_FahrerZwischenliste as the work list. One entry sorts the base list and the
        ' other the selection list.
        sortierreihenfolge = 1
        lsv_alphabetisch_sortieren(lsV_FahrerGrundliste, lsV_FahrerZwischenliste, 1)
    End Sub

    Private Sub AlphabetischSortierenToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles AlphabetischSortierenToolStripMenuItem1.Click
        sortierreihenfolge = 1
        lsv_alphabetisch_sortieren(lsV_FahrerAuswahlliste, lsV_FahrerZwischenliste, 1)
    End Sub


    ''' <summary>
    ''' Menu entry that runs the shuffle handler.
    ''' </summary>
    Private Sub LeerenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AuswahllisteMischenToolStripMenuItem.Click
        btn_AuswahlMischen_Click(Nothing, Nothing)
    End Sub


    ''' <summary>
    ''' Rotates down by one through the work list: the last driver moves to the top, so [A,B,C]
    ''' becomes [C,A,B].
    ''' </summary>
    Private Sub btn_AuswahlRotierenRunter_Click(sender As Object, e As EventArgs) Handles btn_AuswahlRotierenRunter.Click
        pic_Fahrerbild.Visible = False
        If lsV_FahrerAuswahlliste.Items.Count > 0 Then
            lsV_FahrerZwischenliste.Items.Clear()
            lsV_FahrerZwischenliste.Items.Add(lsV_FahrerAuswahlliste.Items(lsV_FahrerAuswahlliste.Items.Count - 1).Clone)
            For i = 0 To lsV_FahrerAuswahlliste.Items.Count - 2
                lsV_FahrerZwischenliste.Items.Add(lsV_FahrerAuswahlliste.Items(i).Clone)
            Next
            lsV_FahrerAuswahlliste.Items.Clear()
            For i = 0 To lsV_FahrerZwischenliste.Items.Count - 1
                lsV_FahrerAuswahlliste.Items.Add(lsV_FahrerZwischenliste.Items(i).Clone)
            Next
            lsV_FahrerZwischenliste.Items.Clear()
            FahrerGrundliste_deaktivieren()
        End If
    End Sub


    ''' <summary>
    ''' Rotates up by one through the work list: the first driver moves to the end, so [A,B,C]
    ''' becomes [B,C,A].
    ''' </summary>
    Private Sub btn_AuswahlRotierenHoch_Click(sender As Object, e As EventArgs) Handles btn_AuswahlRotierenHoch.Click
        pic_Fahrerbild.Visible = False
        If lsV_FahrerAuswahlliste.Items.Count > 0 Then
            lsV_FahrerZwischenliste.Items.Clear()
            For i = 1 To lsV_FahrerAuswahlliste.Items.Count - 1
                lsV_FahrerZwischenliste.Items.Add(lsV_FahrerAuswahlliste.Items(i).Clone)
            Next
            lsV_FahrerZwischenliste.Items.Add(lsV_FahrerAuswahlliste.Items(0).Clone)
            lsV_FahrerAuswahlliste.Items.Clear()
            For i = 0 To lsV_FahrerZwischenliste.Items.Count - 1
                lsV_FahrerAuswahlliste.Items.Add(lsV_FahrerZwischenliste.Items(i).Clone)
            Next
            lsV_FahrerZwischenliste.Items.Clear()
            FahrerGrundliste_deaktivieren()
        End If
    End Sub


    ''' <summary>
    ''' Moves the selected driver up one place by inserting a clone and removing the original; from
    ''' the top it wraps to the bottom.
    ''' </summary>
    Private Sub btn_AuswahlHoch_Click(sender As Object, e As EventArgs) Handles btn_AuswahlHoch.Click
        Dim zielindex As Integer
        Dim guttemindex As Integer
        Dim startselection As Integer

        If lsV_FahrerAuswahlliste.Items.Count > 1 Then
            If lsV_FahrerAuswahlliste.SelectedItems.Count > 0 Then startselection = lsV_FahrerAuswahlliste.SelectedIndices(0) Else startselection = -1
            If startselection > -1 Then
                ' At the top the clone is appended and the original at 0 is removed. zielindex is
                ' taken after the append, so Count - 2 is the final last index. Example with 3
                ' rows: Count is 4 after Add, so the clone ends at 2.
                If startselection = 0 Then
                    guttemindex = startselection
                    lsV_FahrerAuswahlliste.Items.Add(lsV_FahrerAuswahlliste.Items(startselection).Clone)
                    zielindex = lsV_FahrerAuswahlliste.Items.Count - 2
                Else
                    ' Inserting at startselection - 1 pushes the original to startselection + 1.
                    ' Example: [A,B,C] with B selected gives [B',A,B,C]; removing index 2 leaves
                    ' [B',A,C], and index 0 is selected.
                    zielindex = startselection - 1
                    guttemindex = startselection + 1
                    lsV_FahrerAuswahlliste.Items.Insert(zielindex, lsV_FahrerAuswahlliste.Items(startselection).Clone)
                End If
                lsV_FahrerAuswahlliste.Items(guttemindex).Remove()
                lsV_FahrerAuswahlliste.Items(startselection).Selected = False
                lsV_FahrerAuswahlliste.Items(zielindex).Selected = True
                lsV_FahrerAuswahlliste.EnsureVisible(zielindex)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Moves the selected driver down one place; from the bottom it wraps to the top.
    ''' </summary>
    Private Sub btn_AuswahlRunter_Click(sender As Object, e As EventArgs) Handles btn_AuswahlRunter.Click
        Dim zielindex As Integer
        Dim guttemindex As Integer
        Dim startselection As Integer

        If lsV_FahrerAuswahlliste.Items.Count > 1 Then
            If lsV_FahrerAuswahlliste.SelectedItems.Count > 0 Then startselection = lsV_FahrerAuswahlliste.SelectedIndices(0) Else startselection = -1
            If startselection > -1 Then
                ' In the wrap case zielindex is never assigned and keeps its initial 0, which is
                ' where the clone now sits. The insert at 0 shifted the original to startselection
                ' + 1.
                If startselection = lsV_FahrerAuswahlliste.Items.Count - 1 Then
                    guttemindex = 1
                    lsV_FahrerAuswahlliste.Items.Insert(0, lsV_FahrerAuswahlliste.Items(startselection).Clone)
                    lsV_FahrerAuswahlliste.Items(startselection + 1).Remove()
                Else
                    ' The clone goes in after the next row, at startselection + 2, and removing
                    ' the original shifts it back by one. Example: [A,B,C] with A selected gives
                    ' [A,B,A',C], then [B,A',C] with index 1 selected.
                    zielindex = startselection + 2
                    guttemindex = startselection
                    lsV_FahrerAuswahlliste.Items.Insert(zielindex, lsV_FahrerAuswahlliste.Items(startselection).Clone)
                    lsV_FahrerAuswahlliste.Items(guttemindex).Remove()
                    zielindex = zielindex - 1
                End If
                lsV_FahrerAuswahlliste.Items(startselection).Selected = False
                lsV_FahrerAuswahlliste.Items(zielindex).Selected = True
                lsV_FahrerAuswahlliste.EnsureVisible(zielindex)
            End If
        End If
    End Sub


    ''' <summary>
    ''' Deletes all selected base-list drivers. Only when exactly one row is selected is its match
    ''' in the selection list, found by ID, removed as well.
    ''' </summary>
    Private Sub FahrerlöschenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FahrerLöschenToolStripMenuItem.Click, btn_Fahrer_löschen.Click
        Dim itm As ListViewItem
        Dim itm_Ind As Integer
        Dim compare_itm As ListViewItem

        If lsV_FahrerGrundliste.SelectedItems.Count = 1 Then
            compare_itm = lsV_FahrerGrundliste.SelectedItems(0)
            For itm_Ind = 0 To lsV_FahrerAuswahlliste.Items.Count - 1
                If compare_itm.SubItems(0).Text = lsV_FahrerAuswahlliste.Items(itm_Ind).SubItems(0).Text Then
                    lsV_FahrerAuswahlliste.Items.RemoveAt(itm_Ind)
                    ' Moving the index past the end stops the For loop after the first match. Its
                    ' upper bound was fixed before RemoveAt shortened the list.
                    itm_Ind = lsV_FahrerAuswahlliste.Items.Count
                End If
            Next
        End If

        For Each itm In lsV_FahrerGrundliste.SelectedItems
            lsV_FahrerGrundliste.Items.Remove(itm)
        Next

        FahrerGrundliste_deaktivieren()
        txt_Fahrereingabe.Text = ""
        lbl_anzahl_Fahrer.Text = lsV_FahrerAuswahlliste.Items.Count
    End Sub


    ''' <summary>
    ''' Removes every selected row from the selection list; the driver picture is hidden only when
    ''' exactly one row was selected.
    ''' </summary>
    Private Sub FahrerEntfernenToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles FahrerEntfernenToolStripMenuItem1.Click
        Dim itm As ListViewItem

        If lsV_FahrerAuswahlliste.SelectedItems.Count = 1 Then
            pic_Fahrerbild.Visible = False
        End If

        For Each itm In lsV_FahrerAuswahlliste.SelectedItems
            lsV_FahrerAuswahlliste.Items.Remove(itm)
        Next
        lbl_anzahl_Fahrer.Text = lsV_FahrerAuswahlliste.Items.Count
    End Sub


    ''' <summary>
    ''' Button that runs the same removal as the context menu entry.
    ''' </summary>
    Private Sub btn_Auswahl_löschen_Click(sender As Object, e As EventArgs) Handles btn_Auswahl_löschen.Click
        FahrerEntfernenToolStripMenuItem1_Click(Nothing, Nothing)
    End Sub


End Class
