' Manages the vehicle assignment list lsv_FahrzeugAuswahl and the two vehicle master lists. The
' mode menu sets fahrzeug_an_fahrer, which decides whether assignment rows are keyed by driver or
' by lane. Each assignment row holds its key in column 0 and a label in column 1. From column 2 on
' it holds a copy of a master list vehicle row, shifted two columns right. The add and edit
' handlers pass a kl_Fahrzeug object to form_Fahrzeugdetails and, on OK, write its fields into
' lsv_FahrzeugGrundliste and lsv_FahrzeugGrundliste2, and when editing also into matching
' assignment rows. Adding also creates a best-time file per vehicle, and a timer re-enters the add
' handler when the dialog asks for another vehicle.
Option Compare Text

Imports System
Imports System.IO.Ports
Imports System.Text
Imports System.IO
Imports System.Data.OleDb
Imports System.Threading
Imports System.Object



Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    '---------------------------------------------------------------------------------------------
    ' Fahrzeuge zum Anzeigen aufbereiten
    '---------------------------------------------------------------------------------------------
    Private Sub Fahrzeuge_an_Fahrer_Auswahlliste_vorbereiten()
        ' Fahrzeugauswahlliste verbreitern und für Anzeige vorbereiten

        lsv_FahrzeugAuswahl.Items.Clear()

        ' In driver mode column 1 shows the driver's own column 1, so the header is renamed to
        ' match.
        lsv_FahrzeugAuswahl.Columns(1).Text = "Fahrerbindung"
        For i = 0 To lsV_FahrerAuswahlliste.Items.Count - 1
            lsv_FahrzeugAuswahl.Items.Add(lsV_FahrerAuswahlliste.Items(i).SubItems(0).Text)
            ' Each row gets 13 further subitems, columns 1 to 13, of which only column 1 is
            ' filled. The vehicle columns start empty, so any vehicle assignment shown before is
            ' dropped.
            For k = 1 To 13
                If k = 1 Then
                    lsv_FahrzeugAuswahl.Items(i).SubItems.Add(lsV_FahrerAuswahlliste.Items(i).SubItems(1).Text)
                Else
                    lsv_FahrzeugAuswahl.Items(i).SubItems.Add("")
                End If
            Next
        Next
    End Sub


    ''' <summary>
    ''' Rebuilds the driver-mode list from the current driver list while keeping each driver's
    ''' vehicle. It records driver number to vehicle ID from the old rows, recreates one row per
    ''' driver, and then refills the vehicle columns from lsv_FahrzeugGrundliste. Drivers new to the
    ''' list get empty vehicle columns, and assignments of drivers no longer listed are lost.
    ''' </summary>
    Private Sub Fahrzeuge_an_Fahrer_Auswahlliste_prüfen()
        ' Fahrzeug an den Fahrer Auswahlliste vorbereiten und bereits zugewiesenes Fahrzeug wieder anzeigen

        Dim FahrerListe(Startscripte.intMaxFahrerAnzahl) As Integer
        ' The array has intMaxFahrerAnzahl + 1 slots, so every driver number in column 0 must lie
        ' between 0 and intMaxFahrerAnzahl, or the lookups raise an index error.
        For i = 0 To Startscripte.intMaxFahrerAnzahl
            FahrerListe(i) = 0
        Next

        For i = 0 To lsv_FahrzeugAuswahl.Items.Count - 1
            ' Val of an empty column 2 gives 0, so a driver without a vehicle maps to 0, which the
            ' check below treats as no vehicle. If a driver number occurs twice, the later row
            ' wins.
            FahrerListe(Val(lsv_FahrzeugAuswahl.Items(i).SubItems(0).Text)) = Val(lsv_FahrzeugAuswahl.Items(i).SubItems(2).Text)
        Next

        lsv_FahrzeugAuswahl.Items.Clear()

        For i = 0 To lsV_FahrerAuswahlliste.Items.Count - 1
            lsv_FahrzeugAuswahl.Items.Add(lsV_FahrerAuswahlliste.Items(i).Text)
            lsv_FahrzeugAuswahl.Items(i).SubItems.Add(lsV_FahrerAuswahlliste.Items(i).SubItems(1).Text)
            ' Filling the remaining columns with empty text lets the copy loop below write into
            ' them by index.
            For k = 2 To lsv_FahrzeugAuswahl.Columns.Count - 1
                lsv_FahrzeugAuswahl.Items(i).SubItems.Add("")
            Next
        Next

        For i = 0 To lsv_FahrzeugAuswahl.Items.Count - 1
            Dim Fahrer = CType(Val(lsv_FahrzeugAuswahl.Items(i).SubItems(0).Text), Integer)

            If FahrerListe(Fahrer) > 0 Then
                ' Example: if driver 3 had vehicle 5, the master row whose column 0 reads 5 is
                ' found. Its columns 0, 1, 2 and so on go into assignment columns 2, 3, 4 and so
                ' on, restoring ID, name, type and the rest. The master row needs at least
                ' Columns.Count - 2 subitems.
                For k = 0 To lsv_FahrzeugGrundliste.Items.Count - 1
                    If Val(lsv_FahrzeugGrundliste.Items(k).SubItems(0).Text) = FahrerListe(Fahrer) Then
                        For l = 2 To lsv_FahrzeugAuswahl.Columns.Count - 1
                            lsv_FahrzeugAuswahl.Items(i).SubItems(l).Text = lsv_FahrzeugGrundliste.Items(k).SubItems(l - 2).Text
                        Next
                    End If

                Next
            End If
        Next

    End Sub

    ''' <summary>
    ''' Fits the lane-mode list to Spuranzahl rows and labels them with the active lanes in order.
    ''' Rows that survive keep their vehicle columns; only column 0 and column 1 are rewritten.
    ''' </summary>
    Private Sub Fahrzeuge_an_Spur_Auswahlliste_prüfen()
        ' Fahrzeug an die Spur Auswahlliste vorbereiten

        Dim aktive_Spuranzahl As Boolean = False

        Dim Spur As Integer
        ' vorhandene Anzahl
        Spur = Spuranzahl

        ' zuviele - löschen bis passen
        While lsv_FahrzeugAuswahl.Items.Count > Spur
            ' Removing from the end keeps the top rows, together with the vehicles already
            ' assigned to them.
            lsv_FahrzeugAuswahl.Items(lsv_FahrzeugAuswahl.Items.Count - 1).Remove()
        End While

        ' zu wenige - erzeugen bis passen
        While lsv_FahrzeugAuswahl.Items.Count < Spur
            lsv_FahrzeugAuswahl.Items.Add("")
            ' New rows get 12 empty subitems, giving columns 0 to 12, the range the edit handler
            ' reads and writes.
            For k = 1 To 12
                lsv_FahrzeugAuswahl.Items(lsv_FahrzeugAuswahl.Items.Count - 1).SubItems.Add("")
            Next
        End While

        ' Spur is reused as the target row index. Example: with lanes 1, 3 and 4 active and
        ' Spuranzahl 3, rows 0, 1 and 2 get keys 1, 3 and 4, each labelled Basis_Name plus the
        ' lane number. If more of the six lanes are active than there are rows, the index runs
        ' past the list and raises an error.
        Spur = 0
        For i = 1 To 6
            If Strecke(i).Aktiv Then
                lsv_FahrzeugAuswahl.Items(Spur).Text = i
                lsv_FahrzeugAuswahl.Items(Spur).SubItems(1).Text = Basis_Name & " " & i
                Spur += 1
            End If
        Next

    End Sub

    '----------------------------------------------------------------------------------------
    '--- Verknüpfung Fahrer Fahrzeug
    Private Sub SpurToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SpurToolStripMenuItem.Click
        ' Fahrzeug zur Spurauswahl Liste zuweisen

        fahrzeug_an_fahrer = False

        ' The two mode items act as a pair: each handler checks its own item and unchecks the
        ' other, in step with fahrzeug_an_fahrer.
        SpurToolStripMenuItem.Checked = True
        FahrerToolStripMenuItem.Checked = False

        Fahrzeuge_an_Spur_Auswahlliste_vorbereiten()
    End Sub

    Private Sub FahrerToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FahrerToolStripMenuItem.Click
        ' Fahrzeug an Fahrerauswahlliste zuweisen

        fahrzeug_an_fahrer = True
        FahrerToolStripMenuItem.Checked = True
        SpurToolStripMenuItem.Checked = False

        ' Switching to driver mode clears the list and rebuilds it with empty vehicle columns, so
        ' the vehicle assignments shown before are not carried over.
        Fahrzeuge_an_Fahrer_Auswahlliste_vorbereiten()
    End Sub


    '---------------------------------------------------------------------------------------------------------
    '--- Fahrzeuge hinzufügen und bearbeiten
    '---------------------------------------------------------------------------------------------------------
    Private Sub FahrzeugHinzufügenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FahrzeugHinzufügenToolStripMenuItem.Click
        ' Fahrzeugdaten neu anlegen
        ' Daten an die Liste hängen
        ' ID muss zur Liste eindeutig sein

        If (lsv_FahrzeugGrundliste2.Items.Count < intMaxFahrzeugAnzahl) Then
            Dim New_ID As Integer 'ID des neuen Fahrzeugs

            ' ID_erstellen receives the second master list and the range 1 to
            ' intMaxFahrzeugAnzahl. The ID used below is whatever New_ID holds afterwards.
            ID_erstellen(lsv_FahrzeugGrundliste2, 1, intMaxFahrzeugAnzahl, New_ID)

            ' eigene Form für Daten aufrufen
            Dim Fahrzeugdaten As New kl_Fahrzeug(Nothing, Nothing, Nothing, Nothing, Nothing, 0, 0, 0, Nothing, 0, 0, 0) With {.ID = New_ID.ToString, .Name = "", .Typ = "", .Hersteller = "", .Bild = ""}
            ' Defaults depend on the digital setting: digital gets tank volume 15 and "D", analog
            ' takes the global Tankvolumen and "A". Consumption always comes from Tankverbrauch.
            If digital Then
                Fahrzeugdaten.Tankvolumen = 15
            Else
                Fahrzeugdaten.Tankvolumen = Tankvolumen
            End If

            Fahrzeugdaten.Verbrauch = Tankverbrauch
            If digital Then
                Fahrzeugdaten.Analog_Digital = "D"
            Else
                Fahrzeugdaten.Analog_Digital = "A"
            End If
            Fahrzeugdaten.cu_Tankinhalt = "7"
            Fahrzeugdaten.cu_Bremse = "15"
            Fahrzeugdaten.cu_Geschwindigkeit = "15"

            ' The dialog receives this object itself, and the lists are filled from its fields
            ' after OK, so whatever the dialog sets on it is what gets stored.
            form_Fahrzeugdetails.ausgewähltesFahrzeug = Fahrzeugdaten
            form_Fahrzeugdetails.Funktionsart = "hinzufügen"

            If form_Fahrzeugdetails.ShowDialog() = DialogResult.OK Then
                ' neues Fahrzeug an die Liste anfügen

                lsv_FahrzeugGrundliste.Items.Add(Fahrzeugdaten.ID)
                ' Both master lists get the same 11 columns in the same order: ID, name, type,
                ' maker, picture, tank volume, consumption, A/D and then the three cu_ values. The
                ' edit handler and the driver-mode refill both index by this order.
                lsv_FahrzeugGrundliste.Items(lsv_FahrzeugGrundliste.Items.Count - 1).SubItems.Add(Fahrzeugdaten.Name)
                lsv_FahrzeugGrundliste.Items(lsv_FahrzeugGrundliste.Items.Count - 1).SubItems.Add(Fahrzeugdaten.Typ)
                lsv_FahrzeugGrundliste.Items(lsv_FahrzeugGrundliste.Items.Count - 1).SubItems.Add(Fahrzeugdaten.Hersteller)
                lsv_FahrzeugGrundliste.Items(lsv_FahrzeugGrundliste.Items.Count - 1).SubItems.Add(Fahrzeugdaten.Bild)
                lsv_FahrzeugGrundliste.Items(lsv_FahrzeugGrundliste.Items.Count - 1).SubItems.Add(Fahrzeugdaten.Tankvolumen)
                lsv_FahrzeugGrundliste.Items(lsv_FahrzeugGrundliste.Items.Count - 1).SubItems.Add(Fahrzeugdaten.Verbrauch)
                lsv_FahrzeugGrundliste.Items(lsv_FahrzeugGrundliste.Items.Count - 1).SubItems.Add(Fahrzeugdaten.Analog_Digital)
                lsv_FahrzeugGrundliste.Items(lsv_FahrzeugGrundliste.Items.Count - 1).SubItems.Add(Fahrzeugdaten.cu_Tankinhalt)
                lsv_FahrzeugGrundliste.Items(lsv_FahrzeugGrundliste.Items.Count - 1).SubItems.Add(Fahrzeugdaten.cu_Bremse)
                lsv_FahrzeugGrundliste.Items(lsv_FahrzeugGrundliste.Items.Count - 1).SubItems.Add(Fahrzeugdaten.cu_Geschwindigkeit)

                lsv_FahrzeugGrundliste2.Items.Add(Fahrzeugdaten.ID)
                lsv_FahrzeugGrundliste2.Items(lsv_FahrzeugGrundliste2.Items.Count - 1).SubItems.Add(Fahrzeugdaten.Name)
                lsv_FahrzeugGrundliste2.Items(lsv_FahrzeugGrundliste2.Items.Count - 1).SubItems.Add(Fahrzeugdaten.Typ)
                lsv_FahrzeugGrundliste2.Items(lsv_FahrzeugGrundliste2.Items.Count - 1).SubItems.Add(Fahrzeugdaten.Hersteller)
                lsv_FahrzeugGrundliste2.Items(lsv_FahrzeugGrundliste2.Items.Count - 1).SubItems.Add(Fahrzeugdaten.Bild)
                lsv_FahrzeugGrundliste2.Items(lsv_FahrzeugGrundliste2.Items.Count - 1).SubItems.Add(Fahrzeugdaten.Tankvolumen)
                lsv_FahrzeugGrundliste2.Items(lsv_FahrzeugGrundliste2.Items.Count - 1).SubItems.Add(Fahrzeugdaten.Verbrauch)
                lsv_FahrzeugGrundliste2.Items(lsv_FahrzeugGrundliste2.Items.Count - 1).SubItems.Add(Fahrzeugdaten.Analog_Digital)
                lsv_FahrzeugGrundliste2.Items(lsv_FahrzeugGrundliste2.Items.Count - 1).SubItems.Add(Fahrzeugdaten.cu_Tankinhalt)
                lsv_FahrzeugGrundliste2.Items(lsv_FahrzeugGrundliste2.Items.Count - 1).SubItems.Add(Fahrzeugdaten.cu_Bremse)
                lsv_FahrzeugGrundliste2.Items(lsv_FahrzeugGrundliste2.Items.Count - 1).SubItems.Add(Fahrzeugdaten.cu_Geschwindigkeit)

                ' Enabling the timer instead of calling this handler again lets the current call
                ' finish, including the file creation below, before the next add dialog opens.
                If form_Fahrzeugdetails.Funktionsergebnis = "weitere" Then
                    tmr_weitere_FZ_hinzufügen.Enabled = True
                End If

                ' Selecting the new row makes it the current vehicle in the master list.
                lsv_FahrzeugGrundliste.Items(lsv_FahrzeugGrundliste.Items.Count - 1).Selected = True

                ' Anlegen der Datei zur Speicherung der Bestzeit des Fahrzeugs

                On Error GoTo DateiNichtErstellt

                Dim fs As FileStream
                Dim Text_in_Datei As String = ""

                ' File.Create overwrites an existing file of the same name, so a reused ID starts
                ' with a fresh best-time record.
                fs = IO.File.Create(strFahrzeugDatenPfad & "\FZ_" & Fahrzeugdaten.ID.ToString & ".fzb")

                ' Encoding.Default writes text in the system's default code page.
                Dim s_Sw As New IO.StreamWriter(fs, Encoding.Default)
                s_Sw.WriteLine("Dortatec's Light and Time - Fahrzeugbestzeiten")
                ' The record is "[Bestzeit]", then "#|#", then fields each followed by "##". The
                ' fields are the time from timespan_speichern(nullzeit_59), the literal
                ' "Fahrername", the vehicle name, "0" and a fixed date. Code reading these files
                ' must expect this exact layout.
                Text_in_Datei = "[Bestzeit]" & "#|#" & timespan_speichern(nullzeit_59) & "##" & "Fahrername" & "##" & Fahrzeugdaten.Name & "##" & "0" & "##" & "01.01.2000" & "##"
                s_Sw.WriteLine(Text_in_Datei)
                s_Sw.Close()
                ' Exit Sub keeps the normal path out of the error handler below.
                Exit Sub

DateiNichtErstellt:

                ' Closing the writer also closes the stream under it, so the stream is closed
                ' directly only when the writer was never created.
                If s_Sw IsNot Nothing Then
                    s_Sw.Close()
                ElseIf fs IsNot Nothing Then
                    fs.Close()
                End If
                ' After a failure the basic files are reloaded through
                ' Pfad_und_Namen_für_Grunddateien_setzen before the error message is shown.
                Pfad_und_Namen_für_Grunddateien_setzen(4) ' Dateien neu laden
                msgAusgabe("Es ist ein Fehler beim Anlegen der Bestzeitdatei des Fahrzeugs aufgetreten.", "OKError", "Fehler #0071")


            End If
        Else
            ' The limit check counts lsv_FahrzeugGrundliste2 against intMaxFahrzeugAnzahl.
            msgAusgabe("Die Fahrzeugliste ist voll.", "OKHint", "Hinweis")
        End If
    End Sub

    Private Sub tmr_weitere_FZ_hinzufügen_Tick(sender As Object, e As EventArgs) Handles tmr_weitere_FZ_hinzufügen.Tick
        ' neuer Aufruf des Neuanlegens eines Fahrzeuges

        tmr_weitere_FZ_hinzufügen.Enabled = False

        ' Passing Nothing works because the add handler uses neither sender nor e.
        FahrzeugHinzufügenToolStripMenuItem_Click(Nothing, Nothing)

    End Sub


    Private Sub ImRennenAnzeigenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ImRennenAnzeigenToolStripMenuItem.Click
        ' Anzeige der Fahrzeugbilder im Rennen

        ImRennenAnzeigenToolStripMenuItem.Checked = Not (ImRennenAnzeigenToolStripMenuItem.Checked)
        ' The global flag always follows the menu check state after a click.
        Fahrzeugbilder_anzeigen = ImRennenAnzeigenToolStripMenuItem.Checked

    End Sub

    ''' <summary>
    ''' Edits the vehicle selected in either the master list or the assignment list. It then writes
    ''' the result back to every row carrying that vehicle ID in all three lists.
    ''' </summary>
    Private Sub FahrzeugBearbeitenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FahrzeugBearbeitenToolStripMenuItem.Click
        ' ausgewähltes Fahrzeug bearbeiten

        ' Bild zurücksetzen
        pic_Fahrzeugbild.Visible = False
        pic_Fahrzeugbild.Image = Nothing
        FahrzeugBild_anzeigen("NIX")

        ' All six race pictures are reset the same way as the detail picture before the dialog
        ' opens.
        fahrzeugbild_laden_nächstes_Rennen(pic_Fahrzeug1, "NIX")
        fahrzeugbild_laden_nächstes_Rennen(pic_Fahrzeug2, "NIX")
        fahrzeugbild_laden_nächstes_Rennen(pic_Fahrzeug3, "NIX")
        fahrzeugbild_laden_nächstes_Rennen(pic_Fahrzeug4, "NIX")
        fahrzeugbild_laden_nächstes_Rennen(pic_Fahrzeug5, "NIX")
        fahrzeugbild_laden_nächstes_Rennen(pic_Fahrzeug6, "NIX")

        If (lsv_FahrzeugGrundliste.SelectedItems.Count > 0 Or lsv_FahrzeugAuswahl.SelectedItems.Count > 0) Then
            Dim Fahrzeugdaten As New kl_Fahrzeug(Nothing, Nothing, Nothing, Nothing, Nothing, 0, 0, 0, Nothing, 0, 0, 0)

            ' Each list is read only when exactly one of its rows is selected. In the assignment
            ' list the vehicle data start at column 2. If both lists have a single selection, the
            ' master list is read second and its values win. With no single selection in either
            ' list, the dialog opens with the empty object.
            If lsv_FahrzeugAuswahl.SelectedItems.Count = 1 Then
                Fahrzeugdaten.ID = lsv_FahrzeugAuswahl.SelectedItems(0).SubItems(2).Text
                Fahrzeugdaten.Name = lsv_FahrzeugAuswahl.SelectedItems(0).SubItems(3).Text
                Fahrzeugdaten.Typ = lsv_FahrzeugAuswahl.SelectedItems(0).SubItems(4).Text
                Fahrzeugdaten.Hersteller = lsv_FahrzeugAuswahl.SelectedItems(0).SubItems(5).Text
                Fahrzeugdaten.Bild = lsv_FahrzeugAuswahl.SelectedItems(0).SubItems(6).Text
                ' Val reads up to the first character it cannot parse and always uses a period as
                ' the decimal point, so "12,5" gives 12 and empty text gives 0.
                Fahrzeugdaten.Tankvolumen = Val(lsv_FahrzeugAuswahl.SelectedItems(0).SubItems(7).Text)
                Fahrzeugdaten.Verbrauch = Val(lsv_FahrzeugAuswahl.SelectedItems(0).SubItems(8).Text)
                Fahrzeugdaten.Analog_Digital = lsv_FahrzeugAuswahl.SelectedItems(0).SubItems(9).Text
                Fahrzeugdaten.cu_Tankinhalt = lsv_FahrzeugAuswahl.SelectedItems(0).SubItems(10).Text
                Fahrzeugdaten.cu_Bremse = lsv_FahrzeugAuswahl.SelectedItems(0).SubItems(11).Text
                Fahrzeugdaten.cu_Geschwindigkeit = lsv_FahrzeugAuswahl.SelectedItems(0).SubItems(12).Text
            End If

            If lsv_FahrzeugGrundliste.SelectedItems.Count = 1 Then
                Fahrzeugdaten.ID = lsv_FahrzeugGrundliste.SelectedItems(0).Text
                Fahrzeugdaten.Name = lsv_FahrzeugGrundliste.SelectedItems(0).SubItems(1).Text
                Fahrzeugdaten.Typ = lsv_FahrzeugGrundliste.SelectedItems(0).SubItems(2).Text
                Fahrzeugdaten.Hersteller = lsv_FahrzeugGrundliste.SelectedItems(0).SubItems(3).Text
                Fahrzeugdaten.Bild = lsv_FahrzeugGrundliste.SelectedItems(0).SubItems(4).Text
                Fahrzeugdaten.Tankvolumen = Val(lsv_FahrzeugGrundliste.SelectedItems(0).SubItems(5).Text)
                Fahrzeugdaten.Verbrauch = Val(lsv_FahrzeugGrundliste.SelectedItems(0).SubItems(6).Text)
                Fahrzeugdaten.Analog_Digital = lsv_FahrzeugGrundliste.SelectedItems(0).SubItems(7).Text
                Fahrzeugdaten.cu_Tankinhalt = lsv_FahrzeugGrundliste.SelectedItems(0).SubItems(8).Text
                Fahrzeugdaten.cu_Bremse = lsv_FahrzeugGrundliste.SelectedItems(0).SubItems(9).Text
                Fahrzeugdaten.cu_Geschwindigkeit = lsv_FahrzeugGrundliste.SelectedItems(0).SubItems(10).Text
            End If

            form_Fahrzeugdetails.ausgewähltesFahrzeug = Fahrzeugdaten
            form_Fahrzeugdetails.Funktionsart = "bearbeiten"

            ' Rows are matched by ID text, which Option Compare Text makes case-insensitive. Every
            ' matching row is updated, so a vehicle assigned to several drivers or lanes changes
            ' in all of them.
            If form_Fahrzeugdetails.ShowDialog() = DialogResult.OK Then
                ' Daten für das Fahrzeug Details in den Listen anpassen

                ' Grundliste
                ' Liste mit vielen Spalten
                For i = 0 To lsv_FahrzeugGrundliste.Items.Count - 1
                    If lsv_FahrzeugGrundliste.Items(i).SubItems(0).Text = Fahrzeugdaten.ID Then
                        lsv_FahrzeugGrundliste.Items(i).SubItems(1).Text = Fahrzeugdaten.Name
                        lsv_FahrzeugGrundliste.Items(i).SubItems(2).Text = Fahrzeugdaten.Typ
                        lsv_FahrzeugGrundliste.Items(i).SubItems(3).Text = Fahrzeugdaten.Hersteller
                        lsv_FahrzeugGrundliste.Items(i).SubItems(4).Text = Fahrzeugdaten.Bild
                        ' Numeric fields are written back as text through implicit conversion.
                        lsv_FahrzeugGrundliste.Items(i).SubItems(5).Text = Fahrzeugdaten.Tankvolumen
                        lsv_FahrzeugGrundliste.Items(i).SubItems(6).Text = Fahrzeugdaten.Verbrauch
                        lsv_FahrzeugGrundliste.Items(i).SubItems(7).Text = Fahrzeugdaten.Analog_Digital
                        lsv_FahrzeugGrundliste.Items(i).SubItems(8).Text = Fahrzeugdaten.cu_Tankinhalt
                        lsv_FahrzeugGrundliste.Items(i).SubItems(9).Text = Fahrzeugdaten.cu_Bremse
                        lsv_FahrzeugGrundliste.Items(i).SubItems(10).Text = Fahrzeugdaten.cu_Geschwindigkeit
                    End If
                Next

                '------------------------------------------------------------------------
                'lsv_FahrzeugGrundliste2
                '------------------------------------------------------------------------
                ' Liste mit wenig Spalten, die früher zur Auswahl verwendet wurde und nun auch zu anderen Zwecken benötigt wird
                For i = 0 To lsv_FahrzeugGrundliste2.Items.Count - 1
                    If lsv_FahrzeugGrundliste2.Items(i).SubItems(0).Text = Fahrzeugdaten.ID Then
                        lsv_FahrzeugGrundliste2.Items(i).SubItems(1).Text = Fahrzeugdaten.Name
                        lsv_FahrzeugGrundliste2.Items(i).SubItems(2).Text = Fahrzeugdaten.Typ
                        lsv_FahrzeugGrundliste2.Items(i).SubItems(3).Text = Fahrzeugdaten.Hersteller
                        lsv_FahrzeugGrundliste2.Items(i).SubItems(4).Text = Fahrzeugdaten.Bild
                        lsv_FahrzeugGrundliste2.Items(i).SubItems(5).Text = Fahrzeugdaten.Tankvolumen
                        lsv_FahrzeugGrundliste2.Items(i).SubItems(6).Text = Fahrzeugdaten.Verbrauch
                        lsv_FahrzeugGrundliste2.Items(i).SubItems(7).Text = Fahrzeugdaten.Analog_Digital
                        lsv_FahrzeugGrundliste2.Items(i).SubItems(8).Text = Fahrzeugdaten.cu_Tankinhalt
                        lsv_FahrzeugGrundliste2.Items(i).SubItems(9).Text = Fahrzeugdaten.cu_Bremse
                        lsv_FahrzeugGrundliste2.Items(i).SubItems(10).Text = Fahrzeugdaten.cu_Geschwindigkeit

                    End If
                Next


                ' Auswahlliste
                For i = 0 To lsv_FahrzeugAuswahl.Items.Count - 1

                    ' In the assignment list the ID sits in column 2, and name through the cu_
                    ' values sit in columns 3 to 12.
                    If lsv_FahrzeugAuswahl.Items(i).SubItems(2).Text = Fahrzeugdaten.ID Then
                        lsv_FahrzeugAuswahl.Items(i).SubItems(3).Text = Fahrzeugdaten.Name
                        lsv_FahrzeugAuswahl.Items(i).SubItems(4).Text = Fahrzeugdaten.Typ
                        lsv_FahrzeugAuswahl.Items(i).SubItems(5).Text = Fahrzeugdaten.Hersteller
                        lsv_FahrzeugAuswahl.Items(i).SubItems(6).Text = Fahrzeugdaten.Bild
                        lsv_FahrzeugAuswahl.Items(i).SubItems(7).Text = Fahrzeugdaten.Tankvolumen
                        lsv_FahrzeugAuswahl.Items(i).SubItems(8).Text = Fahrzeugdaten.Verbrauch
                        lsv_FahrzeugAuswahl.Items(i).SubItems(9).Text = Fahrzeugdaten.Analog_Digital
                        lsv_FahrzeugAuswahl.Items(i).SubItems(10).Text = Fahrzeugdaten.cu_Tankinhalt
                        lsv_FahrzeugAuswahl.Items(i).SubItems(11).Text = Fahrzeugdaten.cu_Bremse
                        lsv_FahrzeugAuswahl.Items(i).SubItems(12).Text = Fahrzeugdaten.cu_Geschwindigkeit

                    End If
                Next

                ' Calling the master list's selection handler directly re-runs its display logic
                ' with the updated rows.
                lsV_FahrzeugGrundliste_SelectedIndexChanged(Nothing, Nothing)
            End If
        Else
            ' Reached only when neither list has any row selected.
            msgAusgabe("Es wurde kein Fahrzeug ausgewählt.", "OKHint", "Hinweis")
        End If
    End Sub

End Class
