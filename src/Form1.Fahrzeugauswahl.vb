' Implements the vehicle tab of the main form. Vehicles are moved from a master list
' (lsv_FahrzeugGrundliste) into fixed slots of a selection list (lsv_FahrzeugAuswahl) after checks
' on drivers, lanes, duplicates and the analog/digital type, and the selection can be cleared,
' shuffled, rotated and sorted. Shuffle and rotate work on lsv_FahrzeugZwischenliste as scratch
' space and copy back only columns 2 onward, so columns 0 and 1 of each selection row stay with
' their slot. The two SelectedIndexChanged handlers share bildfehler and boolfz_auswahl: they load
' the selected vehicle's picture, spread a "kein Bild" marker to every list after a failed load,
' and record which list was used last for the best-times dialog. Option Compare Text makes every
' string comparison here ignore case, including ID matching, the "A"/"D" flags and file names.
Option Compare Text

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Checked before a vehicle is added when vehicles are not bound to drivers
    ''' (Startscripte.fahrzeug_an_fahrer is False); a value of 0 blocks the add.
    ''' </summary>
    Public Spuranzahl% 'Anzahl der aktuell zur Wertung vorgesehenen Spuren
    Dim Tankvolumen%
#Region "Teilnehmer"
#Region "Spielerliste"
#End Region
#End Region
#Region "Fahrzeugauswahl"

#End Region

    ''' <summary>
    ''' Cast to SortOrder when sorting, where 1 is Ascending and 2 is Descending;
    ''' lsv_alphabetisch_sortieren flips it after every call, so repeated sorts alternate direction,
    ''' and all lists sorted through that sub share this one value.
    ''' </summary>
    Dim sortierreihenfolge%
    ''' <summary>
    ''' Sorts lsv_Grundliste by column sortierspalte using lsv_Zwischenliste as scratch. A ListView
    ''' sorts only by item Text, so each clone has its Text swapped with the sort column, is sorted,
    ''' then swapped back. Example with sortierspalte 1: a row "7"/"Audi" becomes "Audi"/"7", is
    ''' sorted under "Audi", and returns to "7"/"Audi". Every row must have sortierspalte as a
    ''' subitem; 0 swaps Text with itself, which sorts by Text directly.
    ''' </summary>
    Private Sub lsv_alphabetisch_sortieren(ByRef lsv_Grundliste As ListView, ByRef lsv_Zwischenliste As ListView, ByVal sortierspalte As Integer)

        lsv_Zwischenliste.Visible = True
        lsv_Zwischenliste.Items.Clear()
        Dim i As Integer
        Dim zwischenlistentext1$
        Dim zwischenlistentext2$
        'alle Punkte der Hauptliste in die Zwischenliste übertragen
        For i = 0 To lsv_Grundliste.Items.Count - 1
            ' Clones are needed because a ListViewItem can belong to only one ListView at a time.
            lsv_Zwischenliste.Items.Add(lsv_Grundliste.Items(i).Clone())
        Next i
        'Alle Zwischenlistenpunkte scheinbar vertauschen
        For i = 0 To lsv_Zwischenliste.Items.Count - 1
            'Normalen Eigentschaftstext und Attribut der Spalte verändern
            zwischenlistentext1 = lsv_Zwischenliste.Items(i).Text
            zwischenlistentext2 = lsv_Zwischenliste.Items(i).SubItems(sortierspalte).Text
            lsv_Zwischenliste.Items(i).Text = zwischenlistentext2
            lsv_Zwischenliste.Items(i).SubItems(sortierspalte).Text = zwischenlistentext1
        Next
        'alphabetischsortieren
        lsv_Zwischenliste.Sorting = sortierreihenfolge
        ' The assignment above performs the sort; resetting to None straight away keeps the order
        ' just produced and turns sorting off again for later changes to this list.
        lsv_Zwischenliste.Sorting = SortOrder.None
        'Punkte wieder zurückverschieben
        For i = 0 To lsv_Zwischenliste.Items.Count - 1
            'Gemchte Punkt wieder verschieben
            zwischenlistentext1 = lsv_Zwischenliste.Items(i).Text
            zwischenlistentext2 = lsv_Zwischenliste.Items(i).SubItems(sortierspalte).Text
            lsv_Zwischenliste.Items(i).Text = zwischenlistentext2
            lsv_Zwischenliste.Items(i).SubItems(sortierspalte).Text = zwischenlistentext1
        Next
        'übertragen rückwärts
        If lsv_Grundliste.Columns.Count = lsv_FahrzeugGrundliste.Columns.Count Or lsv_Grundliste.Columns.Count = lsV_FahrerGrundliste.Columns.Count Then
            lsv_Grundliste.Items.Clear()
            For i = 0 To lsv_Zwischenliste.Items.Count - 1
                lsv_Grundliste.Items.Add(lsv_Zwischenliste.Items(i).Clone())
            Next i
        Else
            For i = 0 To lsv_FahrzeugZwischenliste.Items.Count - 1
                For j As Integer = 2 To lsv_FahrzeugZwischenliste.Columns.Count - 1
                    lsv_Grundliste.Items(i).SubItems(j).Text = lsv_FahrzeugZwischenliste.Items(i).SubItems(j).Text
                Next
            Next
        End If
        ' The scratch list is shown only while the sort runs; its items stay until the next call
        ' clears them.
        lsv_Zwischenliste.Visible = False
        ' Direction for the next call: 1 becomes 2, and 2 or the initial 0 becomes 1.
        If sortierreihenfolge = 1 Then
            sortierreihenfolge = 2
        Else
            sortierreihenfolge = 1
        End If
    End Sub

#Region "Fahrzeugauswahl"

#Region "Fahrzeugliste"

    ''' <summary>
    ''' Acts only with exactly one selected row. Passing the button itself as sender tells the
    ''' double-click handler to move the selection one row down after a successful add.
    ''' </summary>
    Private Sub btn_Fz_auswählen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_Fz_auswählen.Click
        ' eine Zeile aus der Fahrzeuggesamtliste zur Auswahlliste hinzufügen
        If lsv_FahrzeugGrundliste.SelectedItems.Count = 1 Then
            lsV_FahrzeugGrundliste_DoubleClick(btn_Fz_auswählen, Nothing)
        End If
    End Sub
    ''' <summary>
    ''' Every check below runs; each failure shows its own message and increments LinesCnt1, so one
    ''' click can produce several hints. The vehicle is added only when the count is still 0 at the
    ''' end.
    ''' </summary>
    Private Sub lsV_FahrzeugGrundliste_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lsv_FahrzeugGrundliste.DoubleClick
        ' eine Zeile aus der Fahrzeuggesamtliste geklickt zur Auswahlliste hinzufügen
        Dim LinesCnt1 As Integer = 0 ' Anzahl der Einträge in der Hauptliste
        ' -1 stands for no selection.
        Dim ListenZeile_selektiert As Integer = -1 ' die aktuell ausgewählte Zeile

        If lsv_FahrzeugGrundliste.SelectedItems.Count > 0 Then
            ListenZeile_selektiert = lsv_FahrzeugGrundliste.SelectedIndices(0)
        End If

        'Fehlerabfrage wenn kein Fahrzeug ausgewählt wurde
        If ListenZeile_selektiert = -1 Then
            Startscripte.msgAusgabe("Bitte ein Fahrzeug zum hinzufügen auswählen", "OKHint", "Hinweis")
            LinesCnt1 = LinesCnt1 + 1
        End If

        'Fehlerabfrage wenn noch kein Spieler ausgewählt wurde
        If lsV_FahrerAuswahlliste.Items.Count = 0 And Startscripte.fahrzeug_an_fahrer = True Then
            Startscripte.msgAusgabe("Es wurde noch kein Fahrer ausgewählt. Bitte zuerst die Fahrer auswählen", "OKHint", "Hinweis")
            LinesCnt1 = LinesCnt1 + 1
        End If
        'Fehlerabfrage wenn noch keine Spuren ausgewählt wurden
        If Spuranzahl = 0 And Not Startscripte.fahrzeug_an_fahrer Then
            Startscripte.msgAusgabe("Es wurde noch keine Spur aktiviert. Bitte zuerst für die Strecke die Spuren auswählen", "OKHint", "Hinweis")
            LinesCnt1 = LinesCnt1 + 1
        End If

        'Prüfung ob Fahrzeug schon vorhanden ist
        For ii = 0 To lsv_FahrzeugAuswahl.Items.Count - 1
            ' The master ID (item Text) is compared with column 2 of each selection row, ignoring
            ' case; every matching row adds its own message.
            If lsv_FahrzeugAuswahl.Items.Item(ii).SubItems(2).Text = lsv_FahrzeugGrundliste.Items.Item(ListenZeile_selektiert).Text Then
                Startscripte.msgAusgabe("Das Fahrzeug ist bereits in der Auswahl enthalten.", "OKHint", "Hinweis")
                LinesCnt1 += 1
            End If
        Next

        ' Column 7 of the master list holds the analog/digital flag: "A" is refused in a digital
        ' race and "D" in an analog one, and any other value passes both checks.
        If Startscripte.digital And lsv_FahrzeugGrundliste.Items.Item(ListenZeile_selektiert).SubItems(7).Text = "A" Then
            Startscripte.msgAusgabe("Ein Analogfahrzeug kann dem Digitalrennen nicht zugefügt werden.", "OKHint", "Hinweis")
            LinesCnt1 += 1
        End If
        If Startscripte.analog And lsv_FahrzeugGrundliste.Items.Item(ListenZeile_selektiert).SubItems(7).Text = "D" Then
            Startscripte.msgAusgabe("Ein Digitalfahrzeug kann dem Analogrennen nicht zugefügt werden.", "OKHint", "Hinweis")
            LinesCnt1 += 1
        End If

        'bei fehlerfreiheit Funktion ausführen
        If LinesCnt1 = 0 Then
            'Subroutine zur Fahrzeugauswahl
            Fahrzeug_zur_Auswahlliste_hinzufügen(lsv_FahrzeugGrundliste.Items.Item(ListenZeile_selektiert).Text, -1)

            'markierten Listeneintrag nach unten verschieben
            'Funktion abhängig machen, ob die alte Sub vom Button- oder DoppelKlick aufgerufen wurde. Wenn Button-> Marker einen Eintrag tiefer setzen
            If sender Is btn_Fz_auswählen And ListenZeile_selektiert < lsv_FahrzeugGrundliste.Items.Count - 1 Then ListenZeile_selektiert = ListenZeile_selektiert + 1
            'Falls eine Zeile ausgewählt war diese wieder markieren
            If ListenZeile_selektiert > -1 Then
                ' Example from the button on a 5-row list: with row 2 selected, row 3 is selected
                ' next; on the last row, 4, the index stays and the same row is selected again.
                lsv_FahrzeugGrundliste.Items.Item(ListenZeile_selektiert).Selected = True
            End If

            ' Refreshes the picture and its error handling for whatever is selected now.
            lsV_FahrzeugGrundliste_SelectedIndexChanged(Nothing, Nothing)
        End If
    End Sub


#End Region


#Region "Auswahlliste"
    ''' <summary>
    ''' Every slot keeps its row, so the row count never changes. Only columns 2 onward are emptied,
    ''' while columns 0 and 1 remain.
    ''' </summary>
    Private Sub btn_Fz_Auswahlleeren_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_Fz_Auswahlleeren.Click
        ' Die ausgewählten Fahrzeuge aus der Auswahlliste entfernen
        For ZeilenAuswahlliste = 0 To lsv_FahrzeugAuswahl.Items.Count - 1
            'nur unsichtbare Spalten löschen (Fahrzeugbezeichnung bleibt also erhalten)
            For i = 2 To lsv_FahrzeugAuswahl.Columns.Count - 1
                lsv_FahrzeugAuswahl.Items.Item(ZeilenAuswahlliste).SubItems(i).Text = ""
            Next i
        Next ZeilenAuswahlliste
        'Fahrzeugfarbe der Grundliste Rückgängig machen, wenn Fahrzeug wieder entfernt wird
        lsV_FahrzeugGrundliste_SelectedIndexChanged(Nothing, Nothing)
    End Sub
    Private Sub btn_Fz_auswahlentfernen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_Fz_auswahlentfernen.Click
        FahrzeugEntfernenToolStripMenuItem1_Click(Nothing, Nothing)
    End Sub
    ''' <summary>
    ''' Empties the single selected slot in place; the rows below do not move up, so slot positions
    ''' are kept. With zero or several selected rows only the picture is hidden.
    ''' </summary>
    Private Sub FahrzeugEntfernenToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles FahrzeugEntfernenToolStripMenuItem1.Click
        pic_Fahrzeugbild.Visible = False
        'falls ein Fahrzeug selektiert ist dieses aus der Liste entfernen
        If lsv_FahrzeugAuswahl.SelectedItems.Count = 1 Then
            Dim ZeilenAuswahlliste As Integer
            ZeilenAuswahlliste = lsv_FahrzeugAuswahl.SelectedItems.Item(0).Index
            'nur unsichtbare Spalten löschen (Bezeichnung bleibt also erhalten)
            For i = 2 To lsv_FahrzeugAuswahl.Columns.Count - 1
                lsv_FahrzeugAuswahl.Items.Item(ZeilenAuswahlliste).SubItems(i).Text = ""
            Next i


            lsV_FahrzeugGrundliste_SelectedIndexChanged(Nothing, Nothing)
        End If
    End Sub
    ''' <summary>
    ''' Shuffles vehicles among the selection slots. Each row of a scratch copy is cloned to a
    ''' random other position and the original is removed; only columns 2 onward are then written
    ''' back, so the slot columns stay put.
    ''' </summary>
    Private Sub btn_Fz_mischen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_Fz_mischen.Click
        ' Die ausgewählten Fahrzeuge vermischen
        Dim Zeile_quelle As Integer
        Dim Zeile_ziel As Integer
        Dim rnd_Zufallstreffer As New Random
        pic_Fahrzeugbild.Visible = False

        ' At least two rows are required: with one row the only possible target equals the source,
        ' and the retry loop below would never end.
        If lsv_FahrzeugAuswahl.Items.Count > 1 Then
            lsv_FahrzeugZwischenliste.Items.Clear()
            For Zeile_quelle = 0 To lsv_FahrzeugAuswahl.Items.Count - 1
                lsv_FahrzeugZwischenliste.Items.Add(lsv_FahrzeugAuswahl.Items(Zeile_quelle).Clone())
            Next

            ' Each index is visited once, but a row already moved can be moved again when a later
            ' index reaches it.
            For Zeile_quelle = 0 To lsv_FahrzeugZwischenliste.Items.Count - 1
                Zeile_ziel = CInt((lsv_FahrzeugZwischenliste.Items.Count - 1) * Rnd())
                Zeile_ziel = rnd_Zufallstreffer.Next(0, lsv_FahrzeugZwischenliste.Items.Count)
                ' Solange einen neuen Zufallstreffer suchen, bis dieser nicht die Ursprungszahl ist
                Do While Zeile_ziel = Zeile_quelle
                    Zeile_ziel = rnd_Zufallstreffer.Next(0, lsv_FahrzeugZwischenliste.Items.Count)
                Loop
                lsv_FahrzeugZwischenliste.Items.Insert(Zeile_ziel, lsv_FahrzeugZwischenliste.Items(Zeile_quelle).Clone())
                ' Example with [A,B,C]: source 0, target 2 gives [A,B,A',C]; the original is still
                ' at 0 and is removed, leaving [B,A',C]. Source 2, target 0 gives [C',A,B,C]; the
                ' original has shifted to source + 1 = 3 and is removed, giving [C',A,B].
                If Zeile_ziel > Zeile_quelle Then
                    lsv_FahrzeugZwischenliste.Items.RemoveAt(Zeile_quelle)
                Else
                    lsv_FahrzeugZwischenliste.Items.RemoveAt(Zeile_quelle + 1)
                End If
            Next
            'Gemischte Fahrzeuge in die Auswahlliste übertragen
            For Zeile_quelle = 0 To lsv_FahrzeugZwischenliste.Items.Count - 1
                For j As Integer = 2 To lsv_FahrzeugZwischenliste.Columns.Count - 1
                    lsv_FahrzeugAuswahl.Items(Zeile_quelle).SubItems(j).Text = lsv_FahrzeugZwischenliste.Items(Zeile_quelle).SubItems(j).Text
                Next
            Next

            ' The scratch list is emptied so it holds nothing between operations.
            lsv_FahrzeugZwischenliste.Items.Clear()

        End If
        ' Runs even when there was nothing to shuffle, so the picture is always refreshed.
        lsV_FahrzeugGrundliste_SelectedIndexChanged(Nothing, Nothing)
    End Sub
    Private Sub AuswahlMischenToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AuswahlMischenToolStripMenuItem.Click
        'Fahrzeugliste mischen
        btn_Fz_mischen_Click(Nothing, Nothing)
    End Sub

    Private Sub lsV_FahrzeugAuswahl_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lsv_FahrzeugAuswahl.DoubleClick
        'Ausgewähltes Fahrzeug entfernen
        FahrzeugEntfernenToolStripMenuItem1_Click(Nothing, Nothing)
    End Sub

#End Region

#Region "Bild anzeigen"

    ''' <summary>
    ''' Shows the picture named in Bilddatei, appended to Startscripte.strFahrzeugbilderPfad; "kein
    ''' Bild" in any case, or an empty name, hides the box. Callers pass a ListView subitem's Text
    ''' property ByRef, and VB writes the value back after the call, so on a load failure the error
    ''' handler turns that list cell into "kein Bild" and sets bildfehler, which tells the caller to
    ''' update the other lists.
    ''' </summary>
    Private Sub FahrzeugBild_anzeigen(ByRef Bilddatei$)

        On Error GoTo Errorhandler
        ' Pfad-Vorgabe für die Fahrzeugbilder
        If Bilddatei = "kein Bild" Or Bilddatei = "" Then
            pic_Fahrzeugbild.Visible = False
        Else
            ' No separator is inserted, so strFahrzeugbilderPfad has to end with one. Any failure
            ' here, such as a missing or unreadable file, jumps to Errorhandler and leaves the
            ' picture box as it was.
            ' Slashes: Mono's image loader (libgdiplus) does not read backslash paths.
            pic_Fahrzeugbild.Load((Startscripte.strFahrzeugbilderPfad + Bilddatei).Replace("\", "/"))
            pic_Fahrzeugbild.Visible = True
        End If
        ' Keeps the normal path from running into the error handler.
        Exit Sub

Errorhandler:
        ' The name "NIX" suppresses the message and leaves the name and bildfehler untouched.
        If Bilddatei <> "NIX" Then
            Startscripte.msgAusgabe("Es ist ein Fehler beim Laden der Fahrzeug-Bilddatei aufgetreten.", "OKError", "Fehler #0019")
            Bilddatei = "kein Bild"
            bildfehler = True
        End If
    End Sub

#End Region

#Region "Bild anzeigen Auswahl"

    ''' <summary>
    ''' The master-list picture is loaded first and the selection-list picture second, so the latter
    ''' is shown when both lists have a selection. bildfehler is reset between the two loads, so
    ''' only a failed selection-list picture reaches the block below.
    ''' </summary>
    Private Sub lsV_FahrzeugAuswahl_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lsv_FahrzeugAuswahl.SelectedIndexChanged
        bildfehler = False

        If lsv_FahrzeugGrundliste.SelectedItems.Count = 0 And lsv_FahrzeugAuswahl.SelectedItems.Count = 0 Then
            pic_Fahrzeugbild.Visible = False
        End If

        With lsv_FahrzeugGrundliste
            'Funktion zur Anzeige eines Bildes, welches in der 5. Spalte definiert ist
            If .SelectedItems.Count = 1 Then FahrzeugBild_anzeigen(lsv_FahrzeugGrundliste.SelectedItems(0).SubItems(4).Text)
        End With
        bildfehler = False

        With lsv_FahrzeugAuswahl
            'Funktion zur Anzeige eines Bildes, welches in der 7. Spalte definiert ist
            If .SelectedItems.Count = 1 Then FahrzeugBild_anzeigen(lsv_FahrzeugAuswahl.SelectedItems(0).SubItems(6).Text)
        End With

        ' Records that the selection list was used last; BestzeitenFZToolStripMenuItem_Click reads
        ' this.
        boolfz_auswahl = True

        'Nach einem Fehler beim Laden des Bildes, den Text in der Liste der Datei zuordnen und im Speziallfall der nachfogenden lsV_FahrzeugGrundliste_SelectedIndexChanged() diesen Anzeigen
        If bildfehler = True Then
            Dim lsv_Integer%

            ' The failed load has already put "kein Bild" into column 6 of the selected row. These
            ' loops put it into column 4 of the row with the same ID in both master lists, so
            ' later selections skip the broken file without another error. Setting the counter to
            ' Count ends each loop after the first match.
            For lsv_Integer = 0 To lsv_FahrzeugGrundliste.Items.Count - 1
                If lsv_FahrzeugAuswahl.SelectedItems(0).SubItems(2).Text = lsv_FahrzeugGrundliste.Items.Item(lsv_Integer).SubItems(0).Text Then
                    lsv_FahrzeugGrundliste.Items.Item(lsv_Integer).SubItems(4).Text = "kein Bild"
                    lsv_Integer = lsv_FahrzeugGrundliste.Items.Count
                End If
            Next

            For lsv_Integer = 0 To lsv_FahrzeugGrundliste2.Items.Count - 1
                If lsv_FahrzeugAuswahl.SelectedItems(0).SubItems(2).Text = lsv_FahrzeugGrundliste2.Items.Item(lsv_Integer).SubItems(0).Text Then
                    lsv_FahrzeugGrundliste2.Items.Item(lsv_Integer).SubItems(4).Text = "kein Bild"
                    lsv_Integer = lsv_FahrzeugGrundliste2.Items.Count
                End If
            Next
        End If

    End Sub
    ''' <summary>
    ''' Works like the selection-list handler with the order reversed: the master-list picture loads
    ''' last and is the one shown. After a failure, column 4 of the master row is already "kein
    ''' Bild", and the loops copy it to column 6 of the matching selection row and column 4 of
    ''' lsv_FahrzeugGrundliste2. Many handlers call this with Nothing just to refresh the picture.
    ''' </summary>
    Private Sub lsV_FahrzeugGrundliste_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lsv_FahrzeugGrundliste.SelectedIndexChanged
        bildfehler = False

        If lsv_FahrzeugGrundliste.SelectedItems.Count = 0 And lsv_FahrzeugAuswahl.SelectedItems.Count = 0 Then
            pic_Fahrzeugbild.Visible = False
        End If

        With lsv_FahrzeugAuswahl
            'Funktion zur Anzeige eines Bildes, welches in der 7. Spalte definiert ist
            If .SelectedItems.Count = 1 Then FahrzeugBild_anzeigen(lsv_FahrzeugAuswahl.SelectedItems(0).SubItems(6).Text)

        End With
        bildfehler = False
        With lsv_FahrzeugGrundliste
            'Funktion zur Anzeige eines Bildes, welches in der 5. Spalte definiert ist
            If .SelectedItems.Count = 1 Then FahrzeugBild_anzeigen(lsv_FahrzeugGrundliste.SelectedItems(0).SubItems(4).Text)
        End With

        ' Marks the master list as the one used last.
        boolfz_auswahl = False
        'Nach einem Fehler beim Laden des Bildes, den Text in der Liste der Datei zuordnen und im Speziallfall der nachfogenden lsV_FahrzeugGrundliste_SelectedIndexChanged() diesen Anzeigen
        If bildfehler = True Then
            Dim lsv_Integer%

            For lsv_Integer = 0 To lsv_FahrzeugAuswahl.Items.Count - 1
                If lsv_FahrzeugGrundliste.SelectedItems(0).SubItems(0).Text = lsv_FahrzeugAuswahl.Items.Item(lsv_Integer).SubItems(2).Text Then
                    lsv_FahrzeugAuswahl.Items.Item(lsv_Integer).SubItems(6).Text = "kein Bild"
                    lsv_Integer = lsv_FahrzeugAuswahl.Items.Count
                End If
            Next

            For lsv_Integer = 0 To lsv_FahrzeugGrundliste2.Items.Count - 1
                If lsv_FahrzeugGrundliste.SelectedItems(0).SubItems(0).Text = lsv_FahrzeugGrundliste2.Items.Item(lsv_Integer).SubItems(0).Text Then
                    lsv_FahrzeugGrundliste2.Items.Item(lsv_Integer).SubItems(4).Text = "kein Bild"
                    lsv_Integer = lsv_FahrzeugGrundliste2.Items.Count
                End If
            Next
        End If

    End Sub

    Private Sub lsv_FahrzeugGrundliste_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lsv_FahrzeugGrundliste.Click
        'Selektiereung einer Auswahl aufheben
        If lsv_FahrzeugAuswahl.SelectedItems.Count > 0 Then lsv_FahrzeugAuswahl.SelectedItems(0).Selected = False
        lsV_FahrzeugGrundliste_SelectedIndexChanged(Nothing, Nothing)
    End Sub
    Private Sub lsv_FahrzeugAuswahl_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lsv_FahrzeugAuswahl.Click
        'Selektion der Grundliste aufheben
        If lsv_FahrzeugGrundliste2.SelectedItems.Count > 0 Then lsv_FahrzeugGrundliste2.SelectedItems(0).Selected = False
        ' Both master lists are cleared, so the refresh shows only the selection-list picture.
        If lsv_FahrzeugGrundliste.SelectedItems.Count > 0 Then lsv_FahrzeugGrundliste.SelectedItems(0).Selected = False
        lsV_FahrzeugAuswahl_SelectedIndexChanged(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Copies the selected vehicle into a kl_Fahrzeug for the details dialog. The selection list
    ''' holds the same fields shifted by two columns, with the ID in column 2 instead of column 0.
    ''' If both lists have one selected row, the master list is read second and wins; with several
    ''' selected rows in a list that block is skipped. Val reads a numeric prefix, so "45 l" gives
    ''' 45 and non-numeric text gives 0.
    ''' </summary>
    Private Sub DetailansichtToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DetailansichtToolStripMenuItem1.Click
        ' markiertes Fahrzeug anzeigen
        If lsv_FahrzeugGrundliste.SelectedItems.Count > 0 Or lsv_FahrzeugAuswahl.SelectedItems.Count > 0 Then
            Dim Fahrzeug As New kl_Fahrzeug(Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)

            If lsv_FahrzeugAuswahl.SelectedItems.Count = 1 Then
                Fahrzeug.ID = lsv_FahrzeugAuswahl.SelectedItems.Item(0).SubItems(2).Text
                Fahrzeug.Name = lsv_FahrzeugAuswahl.SelectedItems.Item(0).SubItems(3).Text
                Fahrzeug.Typ = lsv_FahrzeugAuswahl.SelectedItems.Item(0).SubItems(4).Text
                Fahrzeug.Hersteller = lsv_FahrzeugAuswahl.SelectedItems.Item(0).SubItems(5).Text
                Fahrzeug.Bild = lsv_FahrzeugAuswahl.SelectedItems.Item(0).SubItems(6).Text
                Fahrzeug.Tankvolumen = Val(lsv_FahrzeugAuswahl.SelectedItems.Item(0).SubItems(7).Text)
                Fahrzeug.Verbrauch = Val(lsv_FahrzeugAuswahl.SelectedItems.Item(0).SubItems(8).Text)
                Fahrzeug.Analog_Digital = lsv_FahrzeugAuswahl.SelectedItems.Item(0).SubItems(9).Text
                Fahrzeug.cu_Tankinhalt = lsv_FahrzeugAuswahl.SelectedItems.Item(0).SubItems(10).Text
                Fahrzeug.cu_Bremse = lsv_FahrzeugAuswahl.SelectedItems.Item(0).SubItems(11).Text
                Fahrzeug.cu_Geschwindigkeit = lsv_FahrzeugAuswahl.SelectedItems.Item(0).SubItems(12).Text
            End If

            If lsv_FahrzeugGrundliste.SelectedItems.Count = 1 Then
                Fahrzeug.ID = lsv_FahrzeugGrundliste.SelectedItems.Item(0).Text
                Fahrzeug.Name = lsv_FahrzeugGrundliste.SelectedItems.Item(0).SubItems(1).Text
                Fahrzeug.Typ = lsv_FahrzeugGrundliste.SelectedItems.Item(0).SubItems(2).Text
                Fahrzeug.Hersteller = lsv_FahrzeugGrundliste.SelectedItems.Item(0).SubItems(3).Text
                Fahrzeug.Bild = lsv_FahrzeugGrundliste.SelectedItems.Item(0).SubItems(4).Text
                Fahrzeug.Tankvolumen = Val(lsv_FahrzeugGrundliste.SelectedItems.Item(0).SubItems(5).Text)
                Fahrzeug.Verbrauch = Val(lsv_FahrzeugGrundliste.SelectedItems.Item(0).SubItems(6).Text)
                Fahrzeug.Analog_Digital = lsv_FahrzeugGrundliste.SelectedItems.Item(0).SubItems(7).Text
                Fahrzeug.cu_Tankinhalt = lsv_FahrzeugGrundliste.SelectedItems.Item(0).SubItems(8).Text
                Fahrzeug.cu_Bremse = lsv_FahrzeugGrundliste.SelectedItems.Item(0).SubItems(9).Text
                Fahrzeug.cu_Geschwindigkeit = lsv_FahrzeugGrundliste.SelectedItems.Item(0).SubItems(10).Text
            End If


            form_Fahrzeugdetails.ausgewähltesFahrzeug = Fahrzeug
            form_Fahrzeugdetails.Funktionsart = "anzeigen"
            ' The dialog opens modally in display mode ("anzeigen") with the filled object.
            form_Fahrzeugdetails.ShowDialog()
        Else
            Startscripte.msgAusgabe("Es wurde kein Fahrzeug ausgewählt.", "OKHint", "Hinweis")
        End If

    End Sub
    ''' <summary>
    ''' Header clicks on columns 0 to 3 reuse the sort menu handlers; other columns do nothing.
    ''' </summary>
    Private Sub lsv_FahrzeugGrundliste_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lsv_FahrzeugGrundliste.ColumnClick
        'Sortierfunktion
        Select Case e.Column()
            Case 0
                IDToolStripMenuItem_Click(Nothing, Nothing)
            Case 1
                AlphabetischToolStripMenuItem_Click(Nothing, Nothing)
            Case 2
                TypToolStripMenuItem_Click(Nothing, Nothing)
            Case 3
                HerstellerToolStripMenuItem_Click(Nothing, Nothing)
        End Select
    End Sub
    Private Sub lsv_FahrzeugAuswahl_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lsv_FahrzeugAuswahl.ColumnClick
        'Sortierfunktion
        Select Case CInt(e.Column)
            ' In the selection list only the name column, 3, sorts.
            Case 3
                AlphabetischSortierenToolStripMenuItem2_Click(Nothing, Nothing)
        End Select
    End Sub
    ''' <summary>
    ''' Rotates vehicles one slot up through the scratch list: [A,B,C] becomes [B,C,A]. Only columns
    ''' 2 onward are written back, so slot columns stay. The Count &gt; 0 check avoids reading row 0
    ''' of an empty list, and a single row is rewritten unchanged.
    ''' </summary>
    Private Sub btn_Fz_rotieren_hoch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_Fz_rotieren_hoch.Click
        ' Die ausgewählten Fahrzeuge um eine Stelle nach oben rütteln
        If lsv_FahrzeugAuswahl.Items.Count > 0 Then
            Dim Zeile As Integer
            lsv_FahrzeugZwischenliste.Items.Clear()
            'Andere Zeilen vorziehen
            For Zeile = 1 To lsv_FahrzeugAuswahl.Items.Count - 1
                lsv_FahrzeugZwischenliste.Items.Add(lsv_FahrzeugAuswahl.Items(Zeile).Clone())
            Next
            'Erste Zeile ganz nach hinten
            lsv_FahrzeugZwischenliste.Items.Add(lsv_FahrzeugAuswahl.Items(0).Clone())
            'gemischte in die Auswahlliste übernehmen
            For Zeile = 0 To lsv_FahrzeugZwischenliste.Items.Count - 1
                For j As Integer = 2 To lsv_FahrzeugZwischenliste.Columns.Count - 1
                    lsv_FahrzeugAuswahl.Items(Zeile).SubItems(j).Text = lsv_FahrzeugZwischenliste.Items(Zeile).SubItems(j).Text
                Next
            Next
            'Zwischenliste leeren
            lsv_FahrzeugZwischenliste.Items.Clear()
        End If
    End Sub
    ''' <summary>
    ''' Rotates one slot down the same way: [A,B,C] becomes [C,A,B], moving the last row's vehicle
    ''' into the first slot.
    ''' </summary>
    Private Sub btn_Fz_rotieren_runter_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_Fz_rotieren_runter.Click
        ' Die ausgewählten Fahrzeuge um eine Stelle nach unten rütteln
        If lsv_FahrzeugAuswahl.Items.Count > 0 Then
            Dim Zeile As Integer
            lsv_FahrzeugZwischenliste.Items.Clear()
            'Letzte Zeile ganz nach vorne
            lsv_FahrzeugZwischenliste.Items.Add(lsv_FahrzeugAuswahl.Items(lsv_FahrzeugAuswahl.Items.Count - 1).Clone())
            For Zeile = 0 To lsv_FahrzeugAuswahl.Items.Count - 2
                lsv_FahrzeugZwischenliste.Items.Add(lsv_FahrzeugAuswahl.Items(Zeile).Clone())
            Next
            'gemischte in die Auswahlliste übernehmen
            For Zeile = 0 To lsv_FahrzeugZwischenliste.Items.Count - 1
                For j As Integer = 2 To lsv_FahrzeugZwischenliste.Columns.Count - 1
                    lsv_FahrzeugAuswahl.Items(Zeile).SubItems(j).Text = lsv_FahrzeugZwischenliste.Items(Zeile).SubItems(j).Text
                Next
            Next
            'Zwischenliste leeren
            lsv_FahrzeugZwischenliste.Items.Clear()
        End If
    End Sub


    ''' <summary>
    ''' Deletes the chosen vehicle list files (*.fzl) together with their picture folders. Any
    ''' error, including one from either delete call, jumps to ErrorHandler1, which shows one
    ''' message and ends the sub, so the remaining selected files are not processed.
    ''' </summary>
    Private Sub ListeLöschenToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListeLöschenToolStripMenuItem.Click
        'Funktion zum Löschen von Fahrzeuglisten
        On Error GoTo ErrorHandler1
        ' The DialogResult is stored in a Byte; OK is 1, so the comparison below still holds.
        Dim dialoginhalt As Byte

        dlg_Dateien_löschen.verzeichnis = Startscripte.strFahrzeuglistenPfad
        dlg_Dateien_löschen.pattern = "*.fzl"
        dlg_Dateien_löschen.titel = "Fahrzeugliste löschen"
        dlg_Dateien_löschen.labeltext = "zu löschende Dateien auswählen:"
        dlg_Dateien_löschen.buttontext = "löschen"


        dialoginhalt = dlg_Dateien_löschen.ShowDialog()

        If dialoginhalt = System.Windows.Forms.DialogResult.OK Then
            If dlg_Dateien_löschen.lst_Dateinamen.SelectedItems.Count > 0 Then

                For i = 0 To dlg_Dateien_löschen.lst_Dateinamen.SelectedItems.Count - 1

                    ' The list currently in use is refused, with names compared ignoring case.
                    If Startscripte.strFahrzeuglistenName = dlg_Dateien_löschen.lst_Dateinamen.SelectedItems.Item(i).ToString Then
                        Startscripte.msgAusgabe("Die aktuell genutzte Fahrzeugdatenbank kann nicht gelöscht werden.", "OKError", "Fahrzeugdatenbank kann nicht gelöscht werden")
                    Else

                        Dim strBilderverzeichnis$
                        If Startscripte.msgAusgabe("Soll die Fahrzeugdatenbank " + dlg_Dateien_löschen.lst_Dateinamen.SelectedItems.Item(i).ToString + " vollständig mit allen Bestzeiten und Bildern gelöscht werden?", "YesNoQuest", "Fahrzeugdatenbank löschen") = "Yes" Then

                            Dim Dateiname$ =
                            dlg_Dateien_löschen.verzeichnis + "\" + dlg_Dateien_löschen.lst_Dateinamen.SelectedItems.Item(i).ToString

                            'Bilderverzeichnis entfernen
                            strBilderverzeichnis = dlg_Dateien_löschen.verzeichnis + "\" + dlg_Dateien_löschen.lst_Dateinamen.SelectedItems.Item(i).ToString.Substring(0, dlg_Dateien_löschen.lst_Dateinamen.SelectedItems.Item(i).ToString.Length - 4)
                            ' The picture folder lies beside the file and has its name minus the
                            ' last four characters, so "Rennen.fzl" gives the folder "Rennen". It
                            ' is removed with all its contents before the list file; if that
                            ' removal fails, the list file is kept.
                            My.Computer.FileSystem.DeleteDirectory(strBilderverzeichnis, FileIO.DeleteDirectoryOption.DeleteAllContents)
                            'Fahrzeugliste entfernen
                            ' FileIO.FileSystem is called directly: Mono's My.Computer.FileSystem.DeleteFile
                            ' with these options deletes a folder of that name instead.
                            FileIO.FileSystem.DeleteFile(Dateiname, Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.SendToRecycleBin)


                        End If


                    End If
                Next

            End If

        End If
        Exit Sub
ErrorHandler1:
        Startscripte.msgAusgabe("Es ist ein Fehler beim Löschen der Fahrzeugliste aufgetreten.", "OKError", "Fehler #0027")
    End Sub


    ''' <summary>
    ''' Opens the best-times dialog for one vehicle. A selection-list row is used when it is the
    ''' single selection and either that list was used last (boolfz_auswahl) or nothing is selected
    ''' in the master list. It is then mapped to the master row with the same ID, because the
    ''' dialog's inputs are read from the master list.
    ''' </summary>
    Private Sub BestzeitenFZToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BestzeitenFZToolStripMenuItem.Click
        Dim selection As Boolean = False

        If lsv_FahrzeugAuswahl.SelectedItems.Count = 1 And boolfz_auswahl = True Then
            selection = True
        End If
        If lsv_FahrzeugGrundliste.SelectedItems.Count = 0 And lsv_FahrzeugAuswahl.SelectedItems.Count = 1 Then
            selection = True
        End If


        If selection = True Then
            If lsv_FahrzeugGrundliste.SelectedItems.Count = 1 Then
                lsv_FahrzeugGrundliste.SelectedItems(0).Selected = False
            End If
            ' Selects the master row whose ID matches column 2 of the selection row. With no match
            ' nothing is selected and the hint below is shown.
            For i As Integer = 0 To lsv_FahrzeugGrundliste.Items.Count - 1
                If lsv_FahrzeugAuswahl.SelectedItems(0).SubItems(2).Text = lsv_FahrzeugGrundliste.Items.Item(i).Text Then
                    lsv_FahrzeugGrundliste.Items.Item(i).Selected = True
                End If
            Next
        End If

        If lsv_FahrzeugGrundliste.SelectedItems.Count = 1 Then

            form_Bestzeiten_Detailansicht.Typ = "Fahrzeug"
            ' The file name is built from the ID, e.g. ID "12" gives "FZ_12.fzb"; the heading uses
            ' the name in column 1.
            form_Bestzeiten_Detailansicht.Fahrzeug = "FZ_" + lsv_FahrzeugGrundliste.SelectedItems(0).SubItems(0).Text + ".fzb"
            form_Bestzeiten_Detailansicht.Überschrift = "Fahrzeugbestzeiten bearbeiten: " + lsv_FahrzeugGrundliste.SelectedItems(0).SubItems(1).Text
            form_Bestzeiten_Detailansicht.ShowDialog()
        Else
            Startscripte.msgAusgabe("Bitte zuerst ein Fahrzeug auswählen.", "OKHint", "Anzeige von Fahrzeugbestzeiten")
        End If
    End Sub

#End Region

#End Region

End Class
