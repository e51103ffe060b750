' Shows and edits best-time tables in a list view, either the per-lane track records held in the
' shared Strecke array or the records of one vehicle stored in a file. On load, lanes 1..6 are
' each copied into the private Bestzeiten list (vehicle records go to index 0), and ausgabe_spur
' fills the list view from one entry. Delete and edit change only the list view;
' wert_von_Anzeige_nach_Bestzeiten copies it back into Bestzeiten(spur) before a lane switch and
' on OK, so spur must still name the shown lane at those moments. OK then writes every lane back
' to Strecke, or the vehicle rows to the file. Option Compare Text makes the Typ checks and the
' "[Bestzeit]" tag comparison case-insensitive.
Option Compare Text
Imports System.IO
Imports System
Public Class form_Bestzeiten_Detailansicht
    ''' <summary>
    ''' Set to True after the first scaling, so opening the same form instance again does not scale
    ''' the controls a second time.
    ''' </summary>
    Property grössenanpassung As Boolean = False

    Property Überschrift As String
    Property Typ As String
    Property Fahrzeug As String
    ''' <summary>
    ''' Working copies: index 0 is the filler (Strecke) or the vehicle list (Fahrzeug), indices 1..6
    ''' hold the lanes, so edits reach Strecke only through btn_OK.
    ''' </summary>
    Private Bestzeiten As New List(Of kl_Bestzeitanzeige)

    ''' <summary>
    ''' Index into Bestzeiten of the table currently shown in the list view; it stays 0 while
    ''' loading.
    ''' </summary>
    Private spur As Integer = 0

    Private Sub form_Bestzeiten_Detailansicht_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        clm_Spur.Text = Basis_Name
        lbl_Spurwahl.Text = Basis_Name & " auswählen:"

        cbo_Spurwahl.Items.Clear()
        ' Combo index 0..5 maps to lane 1..6 in cbo_Spurwahl_SelectedIndexChanged.
        For i = 1 To 6
            cbo_Spurwahl.Items.Add(Basis_Name & " " & i.ToString)
        Next

        lbl_Überschrift.Text = Überschrift
        If grössenanpassung = False Then
            Bildschirm_einstellen()
            grössenanpassung = True
        End If

        If farben > 0 Then farben_einstellen()

        Bestzeiten.Clear()

        If Typ = "Strecke" Then
            lbl_Spurwahl.Visible = True
            cbo_Spurwahl.Visible = True
            Bestzeiten.Add(New kl_Bestzeitanzeige(1, New List(Of kl_Bestzeiten)))
            ' Index 0 is a filler, so lanes 1..6 sit at their own index. On the first lane
            ' selection it takes the list view left from an earlier opening.
            Bestzeiten(0).Bestzeit.Add(New kl_Bestzeiten(nullzeit_59, "Fahrername", "Fahrzeugname", 0, "01.01.2000"))

            ' Lanes are copied one by one after their slot is added, so bestzeiten_übernehmen(i)
            ' always finds Bestzeiten(i).
            For i = 1 To 6
                Bestzeiten.Add(New kl_Bestzeitanzeige(1, New List(Of kl_Bestzeiten)))
                bestzeiten_übernehmen(i)
            Next
            spur = 0
            ' Setting the index raises SelectedIndexChanged while spur is still 0, so the list
            ' view content is stored into the filler before lane 1 is displayed.
            cbo_Spurwahl.SelectedIndex = 0
        End If

        If Typ = "Fahrzeug" Then
            lbl_Spurwahl.Visible = False
            cbo_Spurwahl.Visible = False
            Bestzeiten.Add(New kl_Bestzeitanzeige(1, New List(Of kl_Bestzeiten)))

            ' Vehicle records are appended to Bestzeiten(0), which was just created empty, and
            ' shown directly because there is no lane choice.
            FahrzeugBestzeit_laden(Fahrzeug)
            spur = 0
            ausgabe_spur(spur)

        End If
    End Sub
    Private Sub Bildschirm_einstellen()
        'Skalierung berechnen und an die Bildschirmauflösung anpassen
        Dim b As Double = Screen.FromControl(Me).WorkingArea.Width
        Dim h As Double = Screen.FromControl(Me).WorkingArea.Height
        ' The reference size is 1920 x 1032 and the smaller ratio wins, e.g. a 1280 x 1024 working
        ' area gives 0.667 and 0.992, so every control is scaled by 0.667 and keeps its
        ' proportions.
        Dim value_w As Double = b / 1920
        Dim value_h As Double = h / 1032
        Dim value_s As Double = 0
        If value_w < value_h Then
            value_s = value_w
        Else
            value_s = value_h
        End If

        If value_s <> 1 Then
            ' Only direct children of the form are moved and resized; the Double results are
            ' rounded when assigned back to the Integer properties.
            For Each item As Control In Me.Controls
                item.Left = item.Left * value_s
                item.Top = item.Top * value_s
                item.Height = item.Height * value_s
                item.Width = item.Width * value_s
                item.Font = New System.Drawing.Font(item.Font.Name, item.Font.Size * value_s)
            Next
            me.Width=me.Width * value_s
            Me.Height = Me.Height * value_s
            ' Centres the scaled form inside the working area of its screen.
            Me.Left = Screen.FromControl(Me).WorkingArea.Left + (b - Me.Width) / 2
            Me.Top = Screen.FromControl(Me).WorkingArea.Top + (h - Me.Height) / 2
        End If
    End Sub
    Private Sub farben_einstellen()

        For Each item As Control In Controls
            'Hintergrund
            item.BackColor = Farbe_Hintergrund
            item.ForeColor = Farbe_Vordergrund

            ' Type-specific colours overwrite the general ones set just above for buttons, text
            ' boxes and combo boxes.
            If TypeOf item Is Button Then
                item.BackColor = Farbe_ButtonHintergrund
                item.ForeColor = Farbe_ButtonVordergrund
            End If

            If TypeOf item Is TextBox Then
                item.BackColor = Farbe_TextHintergrund
                item.ForeColor = Farbe_TextVordergrund
            End If

            If TypeOf item Is ComboBox Then
                item.BackColor = Farbe_TextHintergrund
                item.ForeColor = Farbe_TextVordergrund
            End If
        Next

        cbo_Spurwahl.ForeColor = Farbe_TextVordergrund
        cbo_Spurwahl.BackColor = Farbe_TextHintergrund

        Me.BackColor = Farbe_Hintergrund
    End Sub

    Private Sub bestzeiten_übernehmen(spur As Integer)
        ' Count - 2 leaves out the last entry, the trailing placeholder that btn_OK appends to
        ' every lane; with 4 entries indices 0..2 are copied, and an empty list copies nothing.
        For i = 0 To Strecke(spur).Bestzeit.Count - 2
            ' A new object is added and its fields filled, so editing the copy never changes the
            ' object held in Strecke.
            Bestzeiten(spur).Bestzeit.Add(New kl_Bestzeiten(nullzeit_59, "Fahrername", "Fahrzeugname", spur, "01.01.2000"))
            Bestzeiten(spur).Bestzeit(i).Zeit = Strecke(spur).Bestzeit(i).Zeit
            Bestzeiten(spur).Bestzeit(i).Fahrername = Strecke(spur).Bestzeit(i).Fahrername
            Bestzeiten(spur).Bestzeit(i).Fahrzeugname = Strecke(spur).Bestzeit(i).Fahrzeugname
            Bestzeiten(spur).Bestzeit(i).Spurnummer = Strecke(spur).Bestzeit(i).Spurnummer
            Bestzeiten(spur).Bestzeit(i).Datum = Strecke(spur).Bestzeit(i).Datum
        Next
    End Sub
    Private Sub ausgabe_spur(spur As Integer)
        lsv_Detailansicht.Items.Clear()
        ' Columns are driver, vehicle, lane number, formatted time and date; the other methods
        ' read SubItems 0 to 4 in this order.
        For i = 0 To Bestzeiten(spur).Bestzeit.Count - 1
            lsv_Detailansicht.Items.Add(Bestzeiten(spur).Bestzeit(i).Fahrername)
            lsv_Detailansicht.Items(i).SubItems.Add(Bestzeiten(spur).Bestzeit(i).Fahrzeugname)
            lsv_Detailansicht.Items(i).SubItems.Add(Bestzeiten(spur).Bestzeit(i).Spurnummer)
            lsv_Detailansicht.Items(i).SubItems.Add(zeitausgabe_aufbereiten(Bestzeiten(spur).Bestzeit(i).Zeit))
            lsv_Detailansicht.Items(i).SubItems.Add(Bestzeiten(spur).Bestzeit(i).Datum)
        Next
    End Sub

    Private Sub cbo_Spurwahl_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbo_Spurwahl.SelectedIndexChanged
        ' Saves the list view into the previously shown lane before spur changes, otherwise edits
        ' to that lane would be lost.
        wert_von_Anzeige_nach_Bestzeiten()
        spur = cbo_Spurwahl.SelectedIndex + 1
        ausgabe_spur(spur)
    End Sub

    Private Sub btn_wiederherstellen_Click(sender As Object, e As EventArgs) Handles btn_wiederherstellen.Click
        If Typ = "Strecke" Then
            lsv_Detailansicht.Items.Clear()
            ' Discards the working copy of the shown lane and copies it again from Strecke.
            Bestzeiten(spur).Bestzeit.Clear()
            bestzeiten_übernehmen(spur)
            ausgabe_spur(spur)
        End If

        If Typ = "Fahrzeug" Then
            ' Cleared first because FahrzeugBestzeit_laden appends to the existing list.
            Bestzeiten(0).Bestzeit.Clear()
            FahrzeugBestzeit_laden(Fahrzeug)
            ausgabe_spur(0)
        End If
    End Sub
    Private Sub btn_löschen_Click(sender As Object, e As EventArgs) Handles btn_löschen.Click
        Dim Antwort As String
        If lsv_Detailansicht.SelectedItems.Count = 0 Then
            msgAusgabe("Eintrag zum Löschen auswählen!", "OKHint", "Löschen von Bestzeiten")
        Else
            Antwort = msgAusgabe("Sollen die markierten Einträge gelöscht werden?", "OKCancelQuest", "Löschen von Bestzeiten")
            If Antwort = "OK" Then
                ' Runs backwards because each Remove shrinks SelectedItems; Bestzeiten picks up
                ' the removal only on the next lane switch or OK.
                For i = Me.lsv_Detailansicht.SelectedItems.Count - 1 To 0 Step -1
                    Me.lsv_Detailansicht.SelectedItems(i).Remove()
                Next
            End If
        End If
    End Sub

    Private Sub btn_alleLöschen_Click(sender As Object, e As EventArgs) Handles btn_alleLöschen.Click
        ' Deletes without asking, from both the list view and the working copy of the shown table.
        lsv_Detailansicht.Items.Clear()
        Bestzeiten(spur).Bestzeit.Clear()
    End Sub
    ''' <summary>
    ''' Parses a displayed time right to left: the part after "." first, then seconds, minutes and
    ''' hours separated by ":"; missing parts stay 0 and an empty string gives a zero TimeSpan.
    ''' </summary>
    Private Sub Zeitstring_in_Tinmespanwandeln(TString As String, ByRef TSpan As TimeSpan)
        Dim Zehntel As Integer = 0
        Dim Sekunden As Integer = 0
        Dim Minuten As Integer = 0
        Dim Stunden As Integer = 0

        Dim i As Integer = 0

        i = InStr(TString, ".")
        If i > 0 Then
            ' InStr is 1-based, so Substring(i) starts right after the dot and Substring(0, i - 1)
            ' keeps the text before it.
            Zehntel = Val(TString.Substring(i, TString.Length - i))
            TString = TString.Substring(0, i - 1)
        End If

        i = InStrRev(TString, ":")
        If i > 0 Then
            Sekunden = Val(TString.Substring(i, TString.Length - i))
            TString = TString.Substring(0, i - 1)
        Else
            If TString.Length > 0 Then
                Sekunden = Val(TString)
                TString = ""
            End If
        End If

        ' Each further step runs only if text remains; at the hours step anything left of its
        ' colon is dropped, e.g. "1:2:3:4" gives 2 hours, 3 minutes, 4 seconds.
        If TString.Length > 0 Then
            i = InStrRev(TString, ":")
            If i > 0 Then
                Minuten = Val(TString.Substring(i, TString.Length - i))
                TString = TString.Substring(0, i - 1)
            Else
                If TString.Length > 0 Then
                    Minuten = Val(TString)
                    TString = ""
                End If
            End If
        End If

        If TString.Length > 0 Then
            i = InStrRev(TString, ":")
            If i > 0 Then
                Stunden = Val(TString.Substring(i, TString.Length - i))
                TString = TString.Substring(0, i - 1)
            Else
                If TString.Length > 0 Then
                    Stunden = Val(TString)
                    TString = ""
                End If
            End If
        End If
        ' The digits after the dot are passed as the milliseconds argument, e.g. "1:23.4" gives 0
        ' h, 1 min, 23 s and 4 ms.
        TSpan = New TimeSpan(0, Stunden, Minuten, Sekunden, Zehntel)
    End Sub

    Private Sub btn_bearbeiten_Click(sender As Object, e As EventArgs) Handles btn_bearbeiten.Click
        If lsv_Detailansicht.SelectedItems.Count = 0 Then
            msgAusgabe("Eintrag zum Bearbeiten auswählen!", "OKHint", "Bearbeiten von Bestzeiten")
            Return
        End If

        Dim index As Integer = 0
        Dim alteBestzeit = New kl_Bestzeiten(Nullzeit, "Fahrername", "Fahrzeugname", 0, "01.01.2000")
        Dim zeit As New TimeSpan
        ' Only the first selected row is edited, even when several are selected.
        index = lsv_Detailansicht.SelectedIndices(0)
        zeit = Nullzeit
        alteBestzeit.Fahrername = lsv_Detailansicht.Items(index).SubItems(0).Text
        alteBestzeit.Fahrzeugname = lsv_Detailansicht.Items(index).SubItems(1).Text
        alteBestzeit.Spurnummer = Val(lsv_Detailansicht.Items(index).SubItems(2).Text)
        Zeitstring_in_Tinmespanwandeln(lsv_Detailansicht.Items(index).SubItems(3).Text, zeit)
        alteBestzeit.Zeit = zeit
        alteBestzeit.Datum = lsv_Detailansicht.Items(index).SubItems(4).Text

        If Typ = "Strecke" Then
            form_Bestzeit_Schnellanzeige.Überschrift = "Streckenrekord bearbeiten"
            form_Bestzeit_Schnellanzeige.Art = "S"
        End If

        If Typ = "Fahrzeug" Then
            form_Bestzeit_Schnellanzeige.Überschrift = "Fahrzeugbestzeit bearbeiten"
            form_Bestzeit_Schnellanzeige.Art = "F"
        End If

        form_Bestzeit_Schnellanzeige.Bestzeit = alteBestzeit
        ' The dialog edits a record rebuilt from the row's text; on OK only the list view row is
        ' updated, and it reaches Bestzeiten or the file later.
        If form_Bestzeit_Schnellanzeige.ShowDialog = DialogResult.OK Then
            lsv_Detailansicht.Items(index).SubItems(0).Text = form_Bestzeit_Schnellanzeige.Bestzeit.Fahrername
            lsv_Detailansicht.Items(index).SubItems(1).Text = form_Bestzeit_Schnellanzeige.Bestzeit.Fahrzeugname
            lsv_Detailansicht.Items(index).SubItems(2).Text = form_Bestzeit_Schnellanzeige.Bestzeit.Spurnummer.ToString
            lsv_Detailansicht.Items(index).SubItems(3).Text = zeitausgabe_aufbereiten(form_Bestzeit_Schnellanzeige.Bestzeit.Zeit)
            lsv_Detailansicht.Items(index).SubItems(4).Text = form_Bestzeit_Schnellanzeige.Bestzeit.Datum
        End If
    End Sub
    Private Sub wert_von_Anzeige_nach_Bestzeiten()
        Dim Timespan As New TimeSpan
        Timespan = Nullzeit
        ' Rebuilds the table for the current spur from the list view rows; the placeholder lane
        ' number i is overwritten from column 2.
        Bestzeiten(spur).Bestzeit.Clear()
        For i = 0 To lsv_Detailansicht.Items.Count - 1
            Bestzeiten(spur).Bestzeit.Add(New kl_Bestzeiten(nullzeit_59, "Fahrername", "Fahrzeugnahme", i, "01.01.2000"))
            Bestzeiten(spur).Bestzeit(i).Fahrername = lsv_Detailansicht.Items(i).SubItems(0).Text
            Bestzeiten(spur).Bestzeit(i).Fahrzeugname = lsv_Detailansicht.Items(i).SubItems(1).Text
            Bestzeiten(spur).Bestzeit(i).Spurnummer = Val(lsv_Detailansicht.Items(i).SubItems(2).Text)

            ' The ByRef TimeSpan is always fully reassigned by the parser, so reusing it for each
            ' row carries nothing over.
            Zeitstring_in_Tinmespanwandeln(lsv_Detailansicht.Items(i).SubItems(3).Text, Timespan)
            Bestzeiten(spur).Bestzeit(i).Zeit = Timespan

            Bestzeiten(spur).Bestzeit(i).Datum = lsv_Detailansicht.Items(i).SubItems(4).Text
        Next
    End Sub
    Private Sub btn_OK_Click(sender As Object, e As EventArgs) Handles btn_OK.Click

        If Typ = "Strecke" Then
            wert_von_Anzeige_nach_Bestzeiten()
            ' The table shown last was saved just above; every lane in Strecke is then replaced by
            ' fresh copies.
            For s = 1 To 6
                Strecke(s).Bestzeit.Clear()
                For i = 0 To Bestzeiten(s).Bestzeit.Count - 1
                    Strecke(s).Bestzeit.Add(New kl_Bestzeiten(nullzeit_59, "Fahrername", "Fahrzeugnahme", s, "01.01.2000"))
                    Strecke(s).Bestzeit(i).Zeit = Bestzeiten(s).Bestzeit(i).Zeit
                    Strecke(s).Bestzeit(i).Fahrername = Bestzeiten(s).Bestzeit(i).Fahrername
                    Strecke(s).Bestzeit(i).Fahrzeugname = Bestzeiten(s).Bestzeit(i).Fahrzeugname
                    Strecke(s).Bestzeit(i).Datum = Bestzeiten(s).Bestzeit(i).Datum
                    Strecke(s).Bestzeit(i).Spurnummer = Bestzeiten(s).Bestzeit(i).Spurnummer
                Next
                ' Every lane ends with a placeholder entry, which bestzeiten_übernehmen skips when
                ' copying back.
                Strecke(s).Bestzeit.Add(New kl_Bestzeiten(nullzeit_59, "Fahrername", "Fahrzeugnahme", s, "01.01.2000"))
            Next
        End If

        If Typ = "Fahrzeug" Then
            FahrzeugBestzeiten_schreiben(Fahrzeug)
        End If

        Me.Close()
    End Sub

    Private Sub FahrzeugBestzeiten_schreiben(ID As String)
        ' Any failure jumps to Fehler, which closes the writer if one exists and reports error
        ' #0074.
        On Error GoTo Fehler

        Dim zeile As String = ""
        Dim Dateistrom As FileStream
        Dim Textform As StreamWriter
        Dim Zeit As New TimeSpan
        Dim i As Integer = 0
        Zeit = Nullzeit
        ' File.Create overwrites an existing file named after the vehicle ID.
        Dateistrom = File.Create(strFahrzeugDatenPfad & "\" & ID)
        Textform = New StreamWriter(Dateistrom, System.Text.Encoding.Default)
        Textform.WriteLine("Max's Light and Time - Fahrzeugbestzeiten")

        For i = 0 To lsv_Detailansicht.Items.Count - 1
            Zeitstring_in_Tinmespanwandeln(lsv_Detailansicht.Items(i).SubItems(3).Text, Zeit)
            zeile = "[Bestzeit]#|#"
            ' Line format: "[Bestzeit]#|#" then time, driver, vehicle, lane and date, each
            ' followed by "##"; the time comes first here although it is the fourth column on
            ' screen.
            zeile = zeile & timespan_speichern(Zeit) & "##"
            zeile = zeile & lsv_Detailansicht.Items(i).SubItems(0).Text & "##"
            zeile = zeile & lsv_Detailansicht.Items(i).SubItems(1).Text & "##"
            zeile = zeile & lsv_Detailansicht.Items(i).SubItems(2).Text & "##"
            zeile = zeile & lsv_Detailansicht.Items(i).SubItems(4).Text & "##"
            Textform.WriteLine(zeile)
        Next
        Textform.Close()

        Return

Fehler:
        If Textform IsNot Nothing Then Textform.Close()
        msgAusgabe(ID & " Bestzeiten konnten nicht gespeichert werden.", "OKError", "Fehler beim Schreiben der Bestzeiten: #0074")
    End Sub
    Private Sub FahrzeugBestzeit_laden(ID As String)
        On Error GoTo Fehler

        FileOpen(1, strFahrzeugDatenPfad & "\" & ID, OpenMode.Input)

        ' The first line is a header and is read only to be skipped.
        Dim zeile As String = LineInput(1)
        Dim zerlegung() As String
        While Not EOF(1)
            On Error GoTo Fehler

            zeile = LineInput(1)
            If zeile <> "" Then
                zerlegung = Split(zeile, "#|#")
                If zerlegung(0) <> "" Then
                    ' Only lines tagged "[Bestzeit]" with a non-empty field part are parsed;
                    ' others are ignored.
                    If zerlegung(0) = "[Bestzeit]" And zerlegung(1) <> "" Then
                        bestzeiten_für_Fz_aufteilen(zerlegung(1))
                    End If
                End If
            End If
        End While
        FileClose(1)

        Return

Fehler:
        FileClose(1)
        msgAusgabe(ID & " Bestzeiten konnten nicht geladen werden.", "OKError", "Fehler beim Laden der Bestzeiten: #0073")
    End Sub
    Private Sub bestzeiten_für_Fz_aufteilen(zerlegung As String)

        Dim z() As String
        Dim i As Integer
        ' The count before Add is the index the new entry will get.
        i = Bestzeiten(0).Bestzeit.Count

        ' When a line has fewer fields, the failing assignments are skipped and the new entry
        ' keeps its placeholder values; the empty piece after the last "##" is never read.
        On Error Resume Next
        z = Split(zerlegung, "##")
        Bestzeiten(0).Bestzeit.Add(New kl_Bestzeiten(nullzeit_59, "Fahrername", "Fahrzeugname", 0, "01.01.2000"))
        Bestzeiten(0).Bestzeit(i).Zeit = timespan_laden(z(0))
        Bestzeiten(0).Bestzeit(i).Fahrername = z(1)
        Bestzeiten(0).Bestzeit(i).Fahrzeugname = z(2)
        Bestzeiten(0).Bestzeit(i).Spurnummer = Val(z(3))
        Bestzeiten(0).Bestzeit(i).Datum = z(4)
    End Sub
End Class
