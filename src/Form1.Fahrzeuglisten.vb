' Menu handlers that manage the vehicle database through two list views. lsv_FahrzeugGrundliste2
' holds the rows that are written to the .fzl list file, and lsv_FahrzeugGrundliste holds the rows
' that are shown and sorted. Duplicating and deleting change both lists; deleting also clears the
' matching row in lsv_FahrzeugAuswahl and removes the vehicle's .fzb, .jpg and .gif files.
' Creating or opening a list first saves the current list, then points strFahrzeugDatenPfad and
' strFahrzeugbilderPfad at a folder named after the new list file. Option Compare Text makes the
' string comparisons here case-insensitive, for example the ID matches and the "weitere" check.
Option Compare Text
Imports System.IO

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Disable Warning BC42105 ' Funktion endet nicht mit einem Rückgabewert
#Disable Warning BC42105 ' Funktion endet nicht mit einem Rückgabewert
    ''' <summary>
    ''' Builds a new vehicle from the single selected row and lets form_Fahrzeugdetails edit it. On
    ''' OK it appends the vehicle to both lists and creates its best-time file. The 11 sub-items
    ''' added to each row (ID plus 10 fields) follow the same column order that Fahrzeugliste_laden
    ''' reads back.
    ''' </summary>
    Private Sub FahrzeugDuplizierenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FahrzeugDuplizierenToolStripMenuItem.Click
        Dim neueID As Integer = 0
        ' Counts the full list rather than the visible one, so the limit intMaxFahrzeugAnzahl
        ' holds for the whole database.
        If lsv_FahrzeugGrundliste2.Items.Count < intMaxFahrzeugAnzahl Then
            ' fz.ID takes whatever neueID holds after this call. The range passed is 1 to
            ' intMaxFahrzeugAnzahl, and lsv_FahrzeugGrundliste2 is the list passed in.
            ID_erstellen(lsv_FahrzeugGrundliste2, 1, intMaxFahrzeugAnzahl, neueID)
            If (lsv_FahrzeugGrundliste.SelectedItems.Count > 0) Or (lsv_FahrzeugAuswahl.SelectedItems.Count > 0) Then
                Dim fz As New kl_Fahrzeug(Nothing, Nothing, Nothing, Nothing, Nothing, 0, 0, 0, Nothing, 0, 0, 0)
                fz.ID = neueID
                ' In lsv_FahrzeugAuswahl the vehicle data starts two columns later than in the
                ' database list. The ID is in column 2 (see the delete handler) and the name is in
                ' column 3, against columns 0 and 1 in lsv_FahrzeugGrundliste.
                If lsv_FahrzeugAuswahl.SelectedItems.Count = 1 Then
                    fz.Name = lsv_FahrzeugAuswahl.SelectedItems(0).SubItems(3).Text
                    fz.Typ = lsv_FahrzeugAuswahl.SelectedItems(0).SubItems(4).Text
                    fz.Hersteller = lsv_FahrzeugAuswahl.SelectedItems(0).SubItems(5).Text
                    fz.Bild = lsv_FahrzeugAuswahl.SelectedItems(0).SubItems(6).Text
                    ' Val turns non-numeric text into 0. CInt on the next lines needs text that
                    ' converts to a whole number, and no error handler is active yet at this
                    ' point.
                    fz.Tankvolumen = Val(lsv_FahrzeugAuswahl.SelectedItems(0).SubItems(7).Text)
                    fz.Verbrauch = Val(lsv_FahrzeugAuswahl.SelectedItems(0).SubItems(8).Text)
                    fz.Analog_Digital = lsv_FahrzeugAuswahl.SelectedItems(0).SubItems(9).Text
                    fz.cu_Tankinhalt = CInt(lsv_FahrzeugAuswahl.SelectedItems(0).SubItems(10).Text)
                    fz.cu_Bremse = CInt(lsv_FahrzeugAuswahl.SelectedItems(0).SubItems(11).Text)
                    fz.cu_Geschwindigkeit = CInt(lsv_FahrzeugAuswahl.SelectedItems(0).SubItems(12).Text)
                End If
                ' Applied after the selection list, so when both lists have a selected row, the
                ' database row's values overwrite the ones copied above.
                If lsv_FahrzeugGrundliste.SelectedItems.Count = 1 Then
                    fz.Name = lsv_FahrzeugGrundliste.SelectedItems(0).SubItems(1).Text
                    fz.Typ = lsv_FahrzeugGrundliste.SelectedItems(0).SubItems(2).Text
                    fz.Hersteller = lsv_FahrzeugGrundliste.SelectedItems(0).SubItems(3).Text
                    fz.Bild = lsv_FahrzeugGrundliste.SelectedItems(0).SubItems(4).Text
                    fz.Tankvolumen = Val(lsv_FahrzeugGrundliste.SelectedItems(0).SubItems(5).Text)
                    fz.Verbrauch = Val(lsv_FahrzeugGrundliste.SelectedItems(0).SubItems(6).Text)
                    fz.Analog_Digital = lsv_FahrzeugGrundliste.SelectedItems(0).SubItems(7).Text
                    fz.cu_Tankinhalt = CInt(lsv_FahrzeugGrundliste.SelectedItems(0).SubItems(8).Text)
                    fz.cu_Bremse = CInt(lsv_FahrzeugGrundliste.SelectedItems(0).SubItems(9).Text)
                    fz.cu_Geschwindigkeit = CInt(lsv_FahrzeugGrundliste.SelectedItems(0).SubItems(10).Text)
                End If
                ' The rows below are built from fz after the dialog closes, so any changes the
                ' dialog makes to this object appear in them. Cancelling adds nothing.
                form_Fahrzeugdetails.ausgewähltesFahrzeug = fz
                form_Fahrzeugdetails.Funktionsart = "duplizieren"
                If form_Fahrzeugdetails.ShowDialog = Windows.Forms.DialogResult.OK Then
                    lsv_FahrzeugGrundliste.Items.Add(fz.ID)
                    lsv_FahrzeugGrundliste.Items(lsv_FahrzeugGrundliste.Items.Count - 1).SubItems.Add(fz.Name)
                    lsv_FahrzeugGrundliste.Items(lsv_FahrzeugGrundliste.Items.Count - 1).SubItems.Add(fz.Typ)
                    lsv_FahrzeugGrundliste.Items(lsv_FahrzeugGrundliste.Items.Count - 1).SubItems.Add(fz.Hersteller)
                    lsv_FahrzeugGrundliste.Items(lsv_FahrzeugGrundliste.Items.Count - 1).SubItems.Add(fz.Bild)
                    lsv_FahrzeugGrundliste.Items(lsv_FahrzeugGrundliste.Items.Count - 1).SubItems.Add(CStr(fz.Tankvolumen))
                    lsv_FahrzeugGrundliste.Items(lsv_FahrzeugGrundliste.Items.Count - 1).SubItems.Add(CStr(fz.Verbrauch))
                    lsv_FahrzeugGrundliste.Items(lsv_FahrzeugGrundliste.Items.Count - 1).SubItems.Add(fz.Analog_Digital)
                    lsv_FahrzeugGrundliste.Items(lsv_FahrzeugGrundliste.Items.Count - 1).SubItems.Add(CStr(fz.cu_Tankinhalt))
                    lsv_FahrzeugGrundliste.Items(lsv_FahrzeugGrundliste.Items.Count - 1).SubItems.Add(CStr(fz.cu_Bremse))
                    lsv_FahrzeugGrundliste.Items(lsv_FahrzeugGrundliste.Items.Count - 1).SubItems.Add(CStr(fz.cu_Geschwindigkeit))

                    ' The same row goes into lsv_FahrzeugGrundliste2 because that is the list
                    ' Fahrzeugliste_speichern writes. Without it, the duplicate would be lost at
                    ' the next save.
                    lsv_FahrzeugGrundliste2.Items.Add(fz.ID)
                    lsv_FahrzeugGrundliste2.Items(lsv_FahrzeugGrundliste2.Items.Count - 1).SubItems.Add(fz.Name)
                    lsv_FahrzeugGrundliste2.Items(lsv_FahrzeugGrundliste2.Items.Count - 1).SubItems.Add(fz.Typ)
                    lsv_FahrzeugGrundliste2.Items(lsv_FahrzeugGrundliste2.Items.Count - 1).SubItems.Add(fz.Hersteller)
                    lsv_FahrzeugGrundliste2.Items(lsv_FahrzeugGrundliste2.Items.Count - 1).SubItems.Add(fz.Bild)
                    lsv_FahrzeugGrundliste2.Items(lsv_FahrzeugGrundliste2.Items.Count - 1).SubItems.Add(CStr(fz.Tankvolumen))
                    lsv_FahrzeugGrundliste2.Items(lsv_FahrzeugGrundliste2.Items.Count - 1).SubItems.Add(CStr(fz.Verbrauch))
                    lsv_FahrzeugGrundliste2.Items(lsv_FahrzeugGrundliste2.Items.Count - 1).SubItems.Add(fz.Analog_Digital)
                    lsv_FahrzeugGrundliste2.Items(lsv_FahrzeugGrundliste2.Items.Count - 1).SubItems.Add(CStr(fz.cu_Tankinhalt))
                    lsv_FahrzeugGrundliste2.Items(lsv_FahrzeugGrundliste2.Items.Count - 1).SubItems.Add(CStr(fz.cu_Bremse))
                    lsv_FahrzeugGrundliste2.Items(lsv_FahrzeugGrundliste2.Items.Count - 1).SubItems.Add(CStr(fz.cu_Geschwindigkeit))
                    ' Compared case-insensitively because of Option Compare Text. The timer only
                    ' gets enabled here; what it does happens elsewhere.
                    If form_Fahrzeugdetails.Funktionsergebnis = "weitere" Then
                        tmr_weitere_FZ_hinzufügen.Enabled = True
                    End If

                    lsv_FahrzeugGrundliste.Items(lsv_FahrzeugGrundliste.Items.Count - 1).Selected = True
                    ' The handler only covers the file writing. Both list rows already exist, so
                    ' if the file fails they stay in place while the error is reported.
                    On Error GoTo ErrorBlock1
                    Dim writer As FileStream
                    Dim speicherstring As String = ""
                    Dim sw As StreamWriter
                    ' The file name is the data folder plus "\FZ_" plus the ID. For example, ID 12
                    ' gives "<data folder>\FZ_12.fzb". File.Create overwrites an existing file of
                    ' that name.
                    writer = File.Create(strFahrzeugDatenPfad & "\FZ_" & fz.ID.ToString & ".fzb")
                    sw = New StreamWriter(writer, System.Text.Encoding.Default)

                    sw.WriteLine("Dortatec's Light and Time - Fahrzeugbestzeiten")

                    ' Writes a single placeholder best time: the "[Bestzeit]#|#" marker, then
                    ' fields each followed by "##". The fields are the saved form of nullzeit_59,
                    ' the driver name text "Fahrername", the vehicle name, 0 and the date
                    ' 01.01.2000.
                    speicherstring = "[Bestzeit]#|#" & timespan_speichern(nullzeit_59) & "##" & _
                        "Fahrername" & "##" & _
                        fz.Name & "##" & _
                        "0" & "##" & _
                        "01.01.2000" & "##"
                    sw.WriteLine(speicherstring)
                    sw.Close()
                    ' Leaves before the error block, which would otherwise also run after a
                    ' successful save.
                    Exit Sub
' sw is still Nothing if File.Create failed, hence the check.
' Pfad_und_Namen_für_Grunddateien_setzen(4) is called on this path, as in the list load and save
' error blocks.
ErrorBlock1:
                    If sw IsNot Nothing Then sw.Close()
                    Pfad_und_Namen_für_Grunddateien_setzen(4)
                    msgAusgabe("Es ist ein Fehler beim Anlegen der Bestzeitdatei des Fahrzeugs aufgetreten.", "OKError", "Fehler #0071")

                End If
            Else
                msgAusgabe("Es wurde kein Fahrzeug ausgewählt", "OKHint", "Hinweis")
            End If
        Else
            msgAusgabe("Die Fahrzeugliste ist voll.", "OKHint", "Hinweis")
        End If
    End Sub

    ''' <summary>
    ''' Works only with exactly one row selected in the database list; rows in the selection list
    ''' cannot be deleted directly. After confirmation, the vehicle is cleared from the selection
    ''' list, its files are deleted and its rows leave both database lists.
    ''' </summary>
    Private Sub FahrzeugEntfernenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FahrzeugEntfernenToolStripMenuItem.Click
        Dim itm As ListViewItem
        Dim itm2 As ListViewItem
        Dim fz_ID As String = ""
        If lsv_FahrzeugGrundliste.SelectedItems.Count = 1 Then
            If msgAusgabe("Soll das Fahrzeug " + lsv_FahrzeugGrundliste.SelectedItems(0).SubItems(1).Text + " vollständig mit allen Bestzeiten aus der Datenbank gelöscht werden?", "YesNoQuest", "Fahrzeug aus der Datenbank löschen") = "Yes" Then
                Dim Pfad As String
                Dim Dateiname As String
                ' Every picture box is reset with "NIX" before the vehicle's image files are
                ' deleted below.
                FahrzeugBild_anzeigen("NIX")
                Call fahrzeugbild_laden_nächstes_Rennen(pic_Fahrzeug1, "NIX")
                Call fahrzeugbild_laden_nächstes_Rennen(pic_Fahrzeug2, "NIX")
                Call fahrzeugbild_laden_nächstes_Rennen(pic_Fahrzeug3, "NIX")
                Call fahrzeugbild_laden_nächstes_Rennen(pic_Fahrzeug4, "NIX")
                Call fahrzeugbild_laden_nächstes_Rennen(pic_Fahrzeug5, "NIX")
                Call fahrzeugbild_laden_nächstes_Rennen(pic_Fahrzeug6, "NIX")
                itm = lsv_FahrzeugGrundliste.SelectedItems(0)
                fz_ID = lsv_FahrzeugGrundliste.SelectedItems(0).SubItems(0).Text
                ' The ID of the deleted vehicle is compared with column 2 of each selection row;
                ' only the first match is cleared.
                For i As Integer = 0 To lsv_FahrzeugAuswahl.Items.Count - 1

                    If itm.SubItems(0).Text = lsv_FahrzeugAuswahl.Items(i).SubItems(2).Text Then
                        Fahrzeug_Auswahlliste_leeren(i)
                        ' Setting i to Count ends the loop after Next adds 1, so later rows are
                        ' not checked.
                        i = lsv_FahrzeugAuswahl.Items.Count
                    End If
                Next

                'Fahrzeug aus der Liste aus der Datenbank entfernen: 
                'Fahrzeugdatei löschen: 
                On Error Resume Next
                ' Because of Resume Next, a missing .fzb, .jpg or .gif file does not stop the list
                ' entry from being removed. Deleted files go to the Recycle Bin. FileIO.FileSystem
                ' is called directly: Mono's My.Computer.FileSystem.DeleteFile with these options
                ' deletes a folder of that name instead.
                Pfad = strFahrzeugDatenPfad & "\FZ_" & lsv_FahrzeugGrundliste.SelectedItems(0).SubItems(0).Text & ".fzb"
                FileIO.FileSystem.DeleteFile(Pfad, FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.SendToRecycleBin)

                'Fahrzeugbild löschen: 
                Dateiname = strFahrzeugbilderPfad & "FZ_" & lsv_FahrzeugGrundliste.SelectedItems(0).SubItems(0).Text & ".jpg"
                FileIO.FileSystem.DeleteFile(Dateiname, FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.SendToRecycleBin)
                'Fahrzeugbild löschen: 
                Dateiname = strFahrzeugbilderPfad & "FZ_" & lsv_FahrzeugGrundliste.SelectedItems(0).SubItems(0).Text & ".gif"
                FileIO.FileSystem.DeleteFile(Dateiname, FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.SendToRecycleBin)

                fz_ID = lsv_FahrzeugGrundliste.SelectedItems(0).SubItems(0).Text

                ' With exactly one row selected this removes just that row. fz_ID keeps its ID for
                ' the lsv_FahrzeugGrundliste2 search below.
                For Each itm2 In lsv_FahrzeugGrundliste.SelectedItems
                    lsv_FahrzeugGrundliste.Items.Remove(itm2)
                Next

            End If

            ' Runs whether or not deletion was confirmed. If it was declined, fz_ID is still "",
            ' so only a row with empty ID text would match. On Error Resume Next is still active
            ' here after a confirmed delete.
            For i As Integer = 0 To lsv_FahrzeugGrundliste2.Items.Count - 1

                If fz_ID = lsv_FahrzeugGrundliste2.Items(i).SubItems(0).Text Then
                    lsv_FahrzeugGrundliste2.Items.RemoveAt(i)
                    ' The For bound was fixed at the old Count - 1. After RemoveAt, Count equals
                    ' that bound, so Next pushes i past it and the loop stops.
                    i = lsv_FahrzeugGrundliste2.Items.Count
                End If

            Next
        Else
            msgAusgabe("Bitte ein Fahrzeug aus der Datenbankliste auswählen. Fahrzeuge können nicht direkt aus der Auswahlliste gelöscht werden.", "OKHint", "Löschen von Fahrzeugen")

        End If
    End Sub
#Enable Warning BC42105 ' Funktion endet nicht mit einem Rückgabewert
#Enable Warning BC42105 ' Funktion endet nicht mit einem Rückgabewert

    ''' <summary>
    ''' Blanks the vehicle columns, from column 2 onward, of one row or of all rows in
    ''' lsv_FahrzeugAuswahl. Columns 0 and 1 stay as they are. zeile = -1 means every row.
    ''' </summary>
    Private Sub Fahrzeug_Auswahlliste_leeren(ByVal zeile As Integer)
        If zeile = -1 Then
            For i As Integer = 0 To lsv_FahrzeugAuswahl.Items.Count - 1
                For a As Integer = 2 To lsv_FahrzeugAuswahl.Columns.Count - 1
                    lsv_FahrzeugAuswahl.Items(i).SubItems(a).Text = ""
                Next
            Next
        Else
            For a As Integer = 2 To lsv_FahrzeugAuswahl.Columns.Count - 1
                ' Indices other than -1 that are outside the list do nothing. For example, zeile =
                ' 5 with 3 rows leaves everything unchanged.
                If zeile >= 0 And zeile <= lsv_FahrzeugAuswahl.Items.Count - 1 Then
                    lsv_FahrzeugAuswahl.Items(zeile).SubItems(a).Text = ""
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Saves the current list, asks for a new .fzl name and switches to an empty list with its own
    ''' data and image folders. vorhanden_prüfen = True is set for this dialog, whereas opening sets
    ''' it to False.
    ''' </summary>
    Private Sub NeueListeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NeueListeToolStripMenuItem.Click
#Disable Warning BC42105 ' Funktion endet nicht mit einem Rückgabewert
#Disable Warning BC42105 ' Funktion endet nicht mit einem Rückgabewert
        On Error GoTo ErrorBlock1
        ' Fahrzeugliste_speichern reports its own errors, so ErrorBlock1 here only catches
        ' failures in the steps that follow.
        Fahrzeugliste_speichern(lsv_FahrzeugGrundliste2, strFahrzeuglistenPfad & "\" & strFahrzeuglistenName)
#Enable Warning BC42105 ' Funktion endet nicht mit einem Rückgabewert
#Enable Warning BC42105 ' Funktion endet nicht mit einem Rückgabewert
        txt_Filter.Text = ""
        dlg_Dateien_IO.verzeichnis = strFahrzeuglistenPfad
        dlg_Dateien_IO.pattern = "*.fzl"
        dlg_Dateien_IO.patternbeschriftung = "L&T Fahrzeugdatenbank"
        dlg_Dateien_IO.IO_Filename = ""
        dlg_Dateien_IO.Button_Name = "Neu"
        dlg_Dateien_IO.Fenstertitel = "neue Datenbank anlegen"
        dlg_Dateien_IO.vorhanden_prüfen = True
        If dlg_Dateien_IO.ShowDialog = Windows.Forms.DialogResult.OK Then
            pic_Fahrzeugbild.Visible = False
            Fahrzeug_Auswahlliste_leeren(-1)
            strFahrzeuglistenName = dlg_Dateien_IO.IO_Filename
            lbl_aktuelle_Fahrzeugliste.Text = strFahrzeuglistenName
            ' Drops the last four characters of the file name (the ".fzl") to name the folder.
            ' "Rennen.fzl" gives "<system data>\Fahrzeuge\Rennen" with images in
            ' "...\Rennen\Fahrzeugbilder\". A name shorter than four characters makes Substring
            ' throw.
            strFahrzeugDatenPfad = strSystemDatenPfad & "\Fahrzeuge\" & strFahrzeuglistenName.Substring(0, strFahrzeuglistenName.Length - 4)
            strFahrzeugbilderPfad = strFahrzeugDatenPfad & "\Fahrzeugbilder\"
            My.Computer.FileSystem.CreateDirectory(strFahrzeugDatenPfad)
            My.Computer.FileSystem.CreateDirectory(strFahrzeugbilderPfad)
            ' Both lists are emptied. No .fzl file is written here; it is created by the next save
            ' of lsv_FahrzeugGrundliste2.
            lsv_FahrzeugGrundliste.Items.Clear()
            lsv_FahrzeugGrundliste2.Items.Clear()
        End If
        Exit Sub
ErrorBlock1:
        msgAusgabe("Es ist ein Fehler beim Anlegen einer neuen Fahrzeugliste aufgetreten.", "OKError", "Fehler #0014")
    End Sub

    Private Sub ListeSpeichernToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ListeSpeichernToolStripMenuItem.Click
        On Error GoTo ErrorBlock1
        ' Only the full list is saved, so sorting the visible list never changes the file order.
        Fahrzeugliste_speichern(lsv_FahrzeugGrundliste2, strFahrzeuglistenPfad & "\" & strFahrzeuglistenName)
        Exit Sub
ErrorBlock1:
        msgAusgabe("Es ist ein Fehler beim Speichern der Fahrzeugliste aufgetreten.", "OKError", "Fehler #0015")
    End Sub

    ''' <summary>
    ''' Replaces the rows of lstView with the contents of a .fzl file. The first line is the header,
    ''' and each later line holds fields each followed by "##", with the ID first.
    ''' </summary>
    Private Sub Fahrzeugliste_laden(ByRef lstView As ListView, ByVal Dateipfad_und_name As String)
#Disable Warning BC42105 ' Funktion endet nicht mit einem Rückgabewert
#Disable Warning BC42105 ' Funktion endet nicht mit einem Rückgabewert
        On Error GoTo ErrorBlock

        Dim i As String
        Dim x() As String
        Dim y As ListViewItem
        Dim zaehler As Integer
        ' Highest sub-item column the view can hold; extra fields in a line are ignored.
        zaehler = lstView.Columns.Count - 1
        lstView.Items.Clear()

        ' Uses the fixed file number 1, which the error block closes too, so no other file 1 may
        ' be open while this runs.
        FileOpen(1, Dateipfad_und_name, OpenMode.Input)

        'Dateikopfzeile überspringen: 
        i = LineInput(1)

        With lstView.Items
            Do Until EOF(1)

                'Zeile auslesen
                i = LineInput(1)
                'Zeile zerlegen und jeweils in Listen- bzw. Spaltenwert eintragen: 
                x = Split(i, "##")
                'Itemtext (=ID) setzen: 
                y = .Add(x(0))
                'Fahrzeugdaten einsetzen: 
                Dim anzahlSpalten As Integer = (x.Count() - 1)
                ' Because every field is followed by "##", Split returns one empty element more
                ' than the fields, which Count - 1 drops. Example: an 11-field line gives 12
                ' elements and anzahlSpalten 11, capped to 10 for an 11-column view, so x(1) to
                ' x(10) are added.
                If anzahlSpalten > zaehler Then
                    anzahlSpalten = zaehler
                End If
                For i1 As Integer = 1 To anzahlSpalten
                    ' A line whose column 7 is empty, such as an older 7-field line
                    ' "3##N##T##H##B##50##1.2##" (x(7) = ""), gets default values. Those are D or
                    ' A depending on digital, then 7, 15 and 15 for the three cu_ columns.
                    If i1 = 7 And x(i1) = "" Then
                        'Standardwerte eintragen: 
                        'Digital / Analog
                        If digital = True Then
                            x(i1) = "D"
                        Else
                            x(i1) = "A"
                        End If
                        y.SubItems.Add(x(i1))
                        'Tankinhalt: 
                        y.SubItems.Add("7")
                        'Bremsen: 
                        y.SubItems.Add("15")
                        'Max. Geschwindigkeit: 
                        y.SubItems.Add("15")
                        ' Ends the loop once the defaults are added, so any fields after column 7
                        ' in that line are skipped.
                        i1 = anzahlSpalten
                    Else
                        y.SubItems.Add(x(i1))
                    End If
                Next

            Loop
        End With
        lbl_aktuelle_Fahrzeugliste.Text = strFahrzeuglistenName
        FileClose(1)
        Exit Sub


ErrorBlock:
        FileClose(1)
        ' The reload below only runs when the failed path differs from the current list path after
        ' this call. If the current list itself fails to load, the method does not call itself
        ' again.
        Pfad_und_Namen_für_Grunddateien_setzen(4)
        msgAusgabe("Es ist ein Fehler beim Laden der Fahrzeugliste aufgetreten.", "OKError", "Fehler #0017")
        ' The list was emptied above; the standard database is now current, so its cars are shown.
        If Dateipfad_und_name <> strFahrzeuglistenPfad & "\" & strFahrzeuglistenName Then Fahrzeugliste_laden(lstView, strFahrzeuglistenPfad & "\" & strFahrzeuglistenName)

#Enable Warning BC42105 ' Funktion endet nicht mit einem Rückgabewert
#Enable Warning BC42105 ' Funktion endet nicht mit einem Rückgabewert
    End Sub


    ''' <summary>
    ''' Writes a header line and then one line per row. Each sub-item, ID first, is followed by
    ''' "##", so every line ends with "##", which is the format Fahrzeugliste_laden splits. The text
    ''' uses the system's default ANSI encoding.
    ''' </summary>
    Private Sub Fahrzeugliste_speichern(ByVal lstView As ListView, ByVal dateipfad_und_name As String)

#Disable Warning BC42105 ' Funktion endet nicht mit einem Rückgabewert
#Disable Warning BC42105 ' Funktion endet nicht mit einem Rückgabewert
        On Error GoTo ErrorBlock
        Dim speicherstring As String = ""
        Dim writer As FileStream
        ' File.Create truncates an existing list, so a failure partway through leaves a shortened
        ' file.
        writer = File.Create(dateipfad_und_name)
        Dim sw As New StreamWriter(writer, System.Text.Encoding.Default)
        sw.WriteLine("Dortatec's Light and Time - Fahrzeugliste")
        For i As Integer = 0 To lstView.Items.Count - 1
            speicherstring = ""
            ' Writes every sub-item a row has, not a fixed count, so rows with fewer sub-items
            ' produce shorter lines.
            For x As Integer = 0 To lstView.Items(i).SubItems.Count - 1
                speicherstring = speicherstring & lstView.Items(i).SubItems(x).Text & "##"
            Next
            sw.WriteLine(speicherstring)
        Next
        sw.Close()
        Exit Sub

ErrorBlock:
        ' Closes the underlying stream so the file is not left open; text buffered in sw but not
        ' yet flushed is not written.
        If writer IsNot Nothing Then writer.Close()
        Pfad_und_Namen_für_Grunddateien_setzen(4)
        msgAusgabe("Es ist ein Fehler beim Speichern der Fahrzeugliste aufgetreten.", "OKError", "Fehler #0016")

#Enable Warning BC42105 ' Funktion endet nicht mit einem Rückgabewert
#Enable Warning BC42105 ' Funktion endet nicht mit einem Rückgabewert
    End Sub

    ''' <summary>
    ''' Saves the current list, lets the user pick another .fzl file, loads it into the full list
    ''' and copies it into the visible list.
    ''' </summary>
    Private Sub ListeÖffnenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ListeÖffnenToolStripMenuItem.Click
#Disable Warning BC42105 ' Funktion endet nicht mit einem Rückgabewert
#Disable Warning BC42105 ' Funktion endet nicht mit einem Rückgabewert
        On Error GoTo ErrorBlock1
        Fahrzeugliste_speichern(lsv_FahrzeugGrundliste2, strFahrzeuglistenPfad & "\" & strFahrzeuglistenName)
#Enable Warning BC42105 ' Funktion endet nicht mit einem Rückgabewert
#Enable Warning BC42105 ' Funktion endet nicht mit einem Rückgabewert
        txt_Filter.Text = ""
        dlg_Dateien_IO.verzeichnis = strFahrzeuglistenPfad
        dlg_Dateien_IO.pattern = "*.fzl"
        dlg_Dateien_IO.patternbeschriftung = "L&T FahrzeugDatenbanken"
        dlg_Dateien_IO.IO_Filename = ""
        dlg_Dateien_IO.Button_Name = "verwenden"
        dlg_Dateien_IO.Fenstertitel = "Fahrzeugdatenbank wechseln"
        ' Unlike creating a list, the dialog is configured here with vorhanden_prüfen = False.
        dlg_Dateien_IO.vorhanden_prüfen = False
        If dlg_Dateien_IO.ShowDialog = Windows.Forms.DialogResult.OK Then
            pic_Fahrzeugbild.Visible = False
            Fahrzeug_Auswahlliste_leeren(-1)
            strFahrzeuglistenName = dlg_Dateien_IO.IO_Filename
            lbl_aktuelle_Fahrzeugliste.Text = strFahrzeuglistenName
            ' Same folder naming as for a new list: the list name minus ".fzl", below
            ' "\Fahrzeuge\".
            strFahrzeugDatenPfad = strSystemDatenPfad & "\Fahrzeuge\" & strFahrzeuglistenName.Substring(0, strFahrzeuglistenName.Length - 4)
            strFahrzeugbilderPfad = strFahrzeugDatenPfad & "\Fahrzeugbilder\"
            Call Fahrzeugliste_laden(lsv_FahrzeugGrundliste2, strFahrzeuglistenPfad & "\" & strFahrzeuglistenName)
            lsv_FahrzeugGrundliste.Items.Clear()
            For i As Integer = 0 To lsv_FahrzeugGrundliste2.Items.Count - 1
#Disable Warning BC42016 ' Konvertierung von "Object" in "ListViewItem" impliziert.
                ' Clone gives the visible list its own items, because a ListViewItem can belong to
                ' only one ListView. Later changes to one list's items do not touch the other's.
                lsv_FahrzeugGrundliste.Items.Add(lsv_FahrzeugGrundliste2.Items(i).Clone)
#Enable Warning BC42016 ' Konvertierung von "Object" in "ListViewItem" impliziert.
            Next
        End If
        Exit Sub
ErrorBlock1:
        msgAusgabe("Es ist ein Fehler beim Laden der Fahrzeugliste aufgetreten.", "OKError", "Fehler #00")
    End Sub

    ''' <summary>
    ''' Sorts the visible list by ID in numeric order and switches direction on each click. IDs are
    ''' left-padded with zeros to five characters so text order matches number order, sorted, then
    ''' stripped again.
    ''' </summary>
    Private Sub IDToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles IDToolStripMenuItem.Click
        For i As Integer = 0 To lsv_FahrzeugGrundliste.Items.Count - 1
            ' Example: "7" and "12" become "00007" and "00012", which sort correctly as text,
            ' whereas "12" sorts before "7". IDs of five or more characters stay unchanged.
            Do Until lsv_FahrzeugGrundliste.Items(i).Text.Length >= 5
                lsv_FahrzeugGrundliste.Items(i).Text = "0" & lsv_FahrzeugGrundliste.Items(i).Text
            Loop
        Next
        ' Setting Sorting sorts the items at once. Resetting it to None keeps rows added later,
        ' such as duplicates, at the end rather than sorted in.
        lsv_FahrzeugGrundliste.Sorting = sortierreihenfolge
        lsv_FahrzeugGrundliste.Sorting = SortOrder.None
        For i As Integer = 0 To lsv_FahrzeugGrundliste.Items.Count - 1
            Dim itmtext As String = lsv_FahrzeugGrundliste.Items(i).Text
            ' Removes every leading zero again, so "00012" goes back to "12".
            Do While itmtext.Substring(0, 1) = "0"
                itmtext = itmtext.Substring(1, itmtext.Length - 1)
            Loop
            lsv_FahrzeugGrundliste.Items(i).Text = itmtext
        Next
        ' The direction for the next click is the opposite of the one just used.
        If sortierreihenfolge = SortOrder.Ascending Then
            sortierreihenfolge = SortOrder.Descending
        Else
            sortierreihenfolge = SortOrder.Ascending
        End If
    End Sub

    Private Sub AlphabetischToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AlphabetischToolStripMenuItem.Click
#Disable Warning BC42016 ' Konvertierung von "ListView" in "ByRef"-Argument impliziert.
        ' Sorts the visible database list by column 1, the vehicle name, with
        ' lsv_FahrzeugZwischenliste passed as the second list.
        Call lsv_alphabetisch_sortieren(lsv_FahrzeugGrundliste, lsv_FahrzeugZwischenliste, 1)
#Enable Warning BC42016 ' Konvertierung von "ListView" in "ByRef"-Argument impliziert.
    End Sub

#Disable Warning BC42105 ' Funktion endet nicht mit einem Rückgabewert
#Enable Warning BC42105 ' Funktion endet nicht mit einem Rückgabewert
    Private Sub TypToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TypToolStripMenuItem.Click
#Disable Warning BC42016 ' Konvertierung von "ListView" in "ByRef"-Argument impliziert.
        ' Same as the name sort, but on column 2, the type.
        Call lsv_alphabetisch_sortieren(lsv_FahrzeugGrundliste, lsv_FahrzeugZwischenliste, 2)
#Enable Warning BC42016 ' Konvertierung von "ListView" in "ByRef"-Argument impliziert.
    End Sub

#Disable Warning BC42105 ' Funktion endet nicht mit einem Rückgabewert
#Enable Warning BC42105 ' Funktion endet nicht mit einem Rückgabewert
    Private Sub HerstellerToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HerstellerToolStripMenuItem.Click
#Disable Warning BC42016 ' Konvertierung von "ListView" in "ByRef"-Argument impliziert.
        ' Same as the name sort, but on column 3, the manufacturer.
        Call lsv_alphabetisch_sortieren(lsv_FahrzeugGrundliste, lsv_FahrzeugZwischenliste, 3)
#Enable Warning BC42016 ' Konvertierung von "ListView" in "ByRef"-Argument impliziert.
    End Sub

    Private Sub AlphabetischSortierenToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles AlphabetischSortierenToolStripMenuItem2.Click
#Disable Warning BC42016 ' Konvertierung von "ListView" in "ByRef"-Argument impliziert.
        ' Column 3 of lsv_FahrzeugAuswahl holds the vehicle name (see the duplicate handler), so
        ' this sorts the selection list by name.
        Call lsv_alphabetisch_sortieren(lsv_FahrzeugAuswahl, lsv_FahrzeugZwischenliste, 3)
#Enable Warning BC42016 ' Konvertierung von "ListView" in "ByRef"-Argument impliziert.
    End Sub
End Class
