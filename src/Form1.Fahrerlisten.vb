Option Compare Text

Imports Microsoft.VisualBasic.FileIO

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

   ' Dateipfad für Fahrerbilder
   ' Dateipfad für Fahrerlisten
   ' Dateiname der aktuellsten Fahrerliste
   ' Fahrerauswahlliste ist deaktiviert (bei Programmstart oder beim Laden einer Datei)
   ' Die neue Fahrerauswahlliste umfast alle Fahrer (true) oder erhält feste Fahrerzuweisungen (false)

#Region "Fahrer-Spur & Fahrer-Auswahlliste"

   ' Fahrer aus der Grundliste per Button in die Auswahlliste tauschen
   Private Sub btn_Fahrer_tauschen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_Fahrer_tauschen.Click

      Dim AuswahllisteHasStr2 As Boolean = False

      pic_Fahrerbild.Visible = False

      ' Fahrer der Grundliste im Objekt lsV_FahrerZwischenliste sammeln, wenn sie noch nicht in der Auswahlliste sind
      lsV_FahrerZwischenliste.Items.Clear()

      Dim i, counter As Integer
      For counter = 0 To lsV_FahrerGrundliste.Items.Count - 1 Step 1
         AuswahllisteHasStr2 = False
         ' 1. Suche nach dem Fahrnamen in der Auswahlliste
         For i = 0 To lsV_FahrerAuswahlliste.Items.Count - 1 Step 1
            ' Drivers are matched by subitem 1 here. Because of Option Compare Text, "max" and
            ' "Max" count as the same driver.
            If lsV_FahrerAuswahlliste.Items(i).SubItems(1).Text = lsV_FahrerGrundliste.Items(counter).SubItems(1).Text Then
               AuswahllisteHasStr2 = True
            End If
         Next

         If AuswahllisteHasStr2 = False Then
            ' Fahrer in Zwischenliste hinzufügen
            lsV_FahrerZwischenliste.Items.Add(lsV_FahrerGrundliste.Items(counter).Clone)
         End If
      Next

      ' Fahrer von Zwischenliste zu Auswahlliste hinzufügen
      lsV_FahrerAuswahlliste.Items.Clear()
      For i = 0 To lsV_FahrerZwischenliste.Items.Count - 1 Step 1
         ' Clones are added because a ListViewItem can belong to only one ListView at a time. In
         ' the end the Auswahl holds every Grundliste driver that was not in it before, and the
         ' drivers that were in it are removed.
         lsV_FahrerAuswahlliste.Items.Add(lsV_FahrerZwischenliste.Items(i).Clone)
      Next
      lsV_FahrerZwischenliste.Items.Clear()
      ' The Label shows the number of drivers in the Auswahl. It must be updated after every
      ' change to that list.
      lbl_anzahl_Fahrer.Text = lsV_FahrerAuswahlliste.Items.Count

      FahrerGrundliste_deaktivieren()
   End Sub

   Private Sub FahrerGrundliste_deaktivieren()
      ' Sorgt dafür, dass die Grundliste NACH dem Hineintauschen NICHT belegt erscheint.
      If lsV_FahrerGrundliste.SelectedItems.Count > 0 Then
         ' Only the first selected item is deselected.
         lsV_FahrerGrundliste.SelectedItems.Item(0).Selected = False
      End If
   End Sub

   ' Click in der Auswahlliste führt zum Anzeigen des Fahrerbildes und effektiver Klick auf den Grundfahrer
   Private Sub lsV_FahrerAuswahlliste_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lsV_FahrerAuswahlliste.Click
      If lsV_FahrerAuswahlliste.SelectedItems.Count = 1 Then
         FahrerBild_anzeigen(lsV_FahrerAuswahlliste)
      End If

      If lsV_FahrerGrundliste.SelectedItems.Count = 1 Then
         lsV_FahrerGrundliste.SelectedItems.Item(0).Selected = False
      End If

      txt_Fahrereingabe.Text = ""
   End Sub


   ' Click in der Grundliste führt zum Anzeigen des Fahrerbildes und effektiver Klick auf den Fahrer in Auswahlliste
   Private Sub lsV_FahrerGrundliste_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lsV_FahrerGrundliste.Click
      If lsV_FahrerGrundliste.SelectedItems.Count = 1 Then
         FahrerBild_anzeigen(lsV_FahrerGrundliste)
      End If

      If lsV_FahrerAuswahlliste.SelectedItems.Count = 1 Then
         lsV_FahrerAuswahlliste.SelectedItems.Item(0).Selected = False
      End If

      If lsV_FahrerGrundliste.SelectedItems.Count > 0 Then
         txt_Fahrereingabe.Text = lsV_FahrerGrundliste.SelectedItems(0).SubItems(1).Text
      End If

   End Sub


   Private Sub FahrerBild_anzeigen(ByVal sender As Object)
      'Anzeige des FahrerBilds
      Dim strFahrerbild As String = sender.SelectedItems(0).SubItems(2).Text

      On Error GoTo L0
      ' strFahrerbilderPfad is joined without a separator, so it must end with a backslash. The
      ' list path, in contrast, is joined with Chr(92). sender must have at least one selected
      ' item. On a load error the picture keeps its previous visibility.
      ' Slashes: Mono's image loader (libgdiplus) does not read backslash paths.
      pic_Fahrerbild.Load((strFahrerbilderPfad & strFahrerbild).Replace("\", "/"))
      pic_Fahrerbild.Visible = True
      Exit Sub
L0:
      Startscripte.msgAusgabe("Es ist ein Fehler beim Laden der Fahrer-Bilddatei aufgetreten.", "OKError", "Fehler #0006")
   End Sub

   ' Overload bringt keinen set Index auf 0
   Private Sub lsV_FahrerGrundliste_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lsV_FahrerGrundliste.SelectedIndexChanged
      ' Clears the name box when the Grundliste selection is removed, including when another
      ' handler deselects the item.
      If lsV_FahrerGrundliste.SelectedItems.Count = 0 Then ' wenn Item der Grundliste aufgehoben wurde
         txt_Fahrereingabe.Text = ""
         Exit Sub
      End If
   End Sub

   Private Sub FahrerbildEntfernenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FahrerbildEntfernenToolStripMenuItem.Click

      Dim GewählterFahrer As ListViewItem
      Dim counter As Integer

      ' Fahrer in Grundliste markieren
      If lsV_FahrerAuswahlliste.SelectedItems.Count = 1 Then
         GewählterFahrer = lsV_FahrerAuswahlliste.SelectedItems(0)
         For counter = 0 To lsV_FahrerGrundliste.Items.Count - 1 Step 1
            ' Here drivers are matched by subitem 0, not by subitem 1 as in
            ' btn_Fahrer_tauschen_Click. If this leaves more than one Grundliste item selected,
            ' the hint below is shown and nothing changes.
            If GewählterFahrer.SubItems(0).Text = lsV_FahrerGrundliste.Items(counter).SubItems(0).Text Then
               lsV_FahrerGrundliste.Items(counter).Selected = True
            End If
         Next
      End If

      If lsV_FahrerGrundliste.SelectedItems.Count <> 1 Then
         Startscripte.msgAusgabe("Bitte einen Fahrer in der Grundliste auswählen.", "OKHint", "Hinweis")
         Exit Sub
      End If

      ' Grundliste
      lsV_FahrerGrundliste.Items(lsV_FahrerGrundliste.SelectedIndices(0)).SubItems(2).Text = "kein Bild.jpg"
      FahrerBild_anzeigen(lsV_FahrerGrundliste)

      ' Auswahlliste
      GewählterFahrer = lsV_FahrerGrundliste.SelectedItems(0)
      For counter = 0 To lsV_FahrerAuswahlliste.Items.Count - 1 Step 1
         If GewählterFahrer.SubItems(0).Text = lsV_FahrerAuswahlliste.Items(counter).SubItems(0).Text Then
            lsV_FahrerAuswahlliste.Items(counter).SubItems(2).Text = "kein Bild.jpg"   ' weil es überhaupt kein Bild gab. So kann kein Bild zu kein Bild eingefügt werden.
         End If
      Next
   End Sub


   ''' <summary>
   ''' The current list is saved under its old name before the dialog opens, so it is saved even
   ''' when the dialog is cancelled.
   ''' </summary>
   Private Sub VorhandeneListeÖffnenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VorhandeneListeÖffnenToolStripMenuItem.Click
      ' Sichert die Liste unter altem Namen und Pfad
      On Error GoTo L0
      ' Liste unter altem Namen und Pfad sichern
      Fahrerliste_speichern(lsV_FahrerGrundliste, strFahrerlistenPfad & Chr(92) & strFahrerlistenName)

      ' Liste laden
      dlg_Dateien_IO.verzeichnis = strFahrerlistenPfad
      dlg_Dateien_IO.pattern = "*.lst"
      dlg_Dateien_IO.patternbeschriftung = "L&T Fahrerlisten"
      dlg_Dateien_IO.IO_Filename = ""
      dlg_Dateien_IO.Button_Name = "Öffnen"
      dlg_Dateien_IO.Fenstertitel = "Fahrerliste öffnen"
      dlg_Dateien_IO.vorhanden_prüfen = False

      If dlg_Dateien_IO.ShowDialog() = DialogResult.OK Then
         ' Items aus Grundliste und Auswahlliste deaktivieren, da neue geladen werden.
         FahrerGrundliste_deaktivieren()
         pic_Fahrerbild.Visible = False
         lsV_FahrerAuswahlliste.Items.Clear()
         txt_Fahrereingabe.Text = ""

         strFahrerlistenName = dlg_Dateien_IO.IO_Filename
         lbl_aktuelle_Fahrerliste.Text = strFahrerlistenName
         Fahrerliste_laden(lsV_FahrerGrundliste, strFahrerlistenPfad & Chr(92) & strFahrerlistenName)
      End If

      lbl_anzahl_Fahrer.Text = lsV_FahrerAuswahlliste.Items.Count
      Exit Sub

L0:
      Startscripte.msgAusgabe("Es ist ein Fehler beim Laden der Fahrerliste aufgetreten.", "OKError", "Fehler #0007")
      lbl_anzahl_Fahrer.Text = lsV_FahrerAuswahlliste.Items.Count
   End Sub


   Private Sub AktuelleListeSpeichernToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AktuelleListeSpeichernToolStripMenuItem.Click
      On Error GoTo L0
      dlg_Dateien_IO.verzeichnis = strFahrerlistenPfad
      dlg_Dateien_IO.pattern = "*.lst"
      dlg_Dateien_IO.patternbeschriftung = "L&T Fahrerlisten"
      dlg_Dateien_IO.IO_Filename = strFahrerlistenName
      dlg_Dateien_IO.Button_Name = "Speichern"
      dlg_Dateien_IO.Fenstertitel = "Fahrerliste speichern"
      dlg_Dateien_IO.vorhanden_prüfen = False

      If dlg_Dateien_IO.ShowDialog() = DialogResult.OK Then
         ' Liste unter neuem Namen und Pfad speichern
         strFahrerlistenName = dlg_Dateien_IO.IO_Filename
         lbl_aktuelle_Fahrerliste.Text = strFahrerlistenName
         Fahrerliste_speichern(lsV_FahrerGrundliste, strFahrerlistenPfad & Chr(92) & strFahrerlistenName)
      End If
      Exit Sub

L0:
      Startscripte.msgAusgabe("Es ist ein Fehler beim Speichern der Fahrerliste aufgetreten.", "OKError", "Fehler #0008")
   End Sub


   Private Sub NeueListeAnlegenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NeueListeAnlegenToolStripMenuItem.Click
      ' Sichert die Liste unter altem Namen und Pfad
      On Error GoTo L0
      ' Liste unter altem Namen und Pfad sichern
      Fahrerliste_speichern(lsV_FahrerGrundliste, strFahrerlistenPfad & Chr(92) & strFahrerlistenName)

      ' Neue Liste anlegen
      dlg_Dateien_IO.verzeichnis = strFahrerlistenPfad
      dlg_Dateien_IO.pattern = "*.lst"
      dlg_Dateien_IO.patternbeschriftung = "L&T Fahrerlisten"
      dlg_Dateien_IO.IO_Filename = ""
      dlg_Dateien_IO.Button_Name = "Neu"
      dlg_Dateien_IO.Fenstertitel = "neue Fahrerliste anlegen"
      dlg_Dateien_IO.vorhanden_prüfen = True

      If dlg_Dateien_IO.ShowDialog() = DialogResult.OK Then
         ' Items aus Grundliste und Auswahlliste deaktivieren, da neue entstehen.
         FahrerGrundliste_deaktivieren()
         pic_Fahrerbild.Visible = False
         lsV_FahrerAuswahlliste.Items.Clear()
         txt_Fahrereingabe.Text = ""

         strFahrerlistenName = dlg_Dateien_IO.IO_Filename
         lbl_aktuelle_Fahrerliste.Text = strFahrerlistenName
         lsV_FahrerGrundliste.Items.Clear()
      End If

      lbl_anzahl_Fahrer.Text = lsV_FahrerAuswahlliste.Items.Count
      Exit Sub

L0:
      Startscripte.msgAusgabe("Es ist ein Fehler beim Anlegen einer neuen Fahrerliste aufgetreten.", "OKError", "Fehler #0009")
      lbl_anzahl_Fahrer.Text = lsV_FahrerAuswahlliste.Items.Count
   End Sub

   Private Sub AuswahllisteNeueGrundToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AuswahllisteNeueGrundlisteToolStripMenuItem.Click
      Dim i As Integer

      On Error GoTo L0
      dlg_Dateien_IO.verzeichnis = strFahrerlistenPfad
      dlg_Dateien_IO.pattern = "*.lst"
      dlg_Dateien_IO.patternbeschriftung = "L&T Fahrerlisten"
      dlg_Dateien_IO.IO_Filename = ""
      dlg_Dateien_IO.Button_Name = "Neu"
      dlg_Dateien_IO.Fenstertitel = "Auswahlliste als neue FahrerGrundliste anlegen"
      dlg_Dateien_IO.vorhanden_prüfen = True

      ' Unlike Neue Liste and Öffnen, the old Grundliste is saved only after OK. The new file is
      ' written from the Auswahl before the Grundliste is refilled from it.
      If dlg_Dateien_IO.ShowDialog() = DialogResult.OK Then
         ' alte Grundliste sichern
         Fahrerliste_speichern(lsV_FahrerGrundliste, strFahrerlistenPfad & Chr(92) & strFahrerlistenName)

         ' neue Grundliste anlegen und sichern
         strFahrerlistenName = dlg_Dateien_IO.IO_Filename
         lbl_aktuelle_Fahrerliste.Text = strFahrerlistenName
         Fahrerliste_speichern(lsV_FahrerAuswahlliste, strFahrerlistenPfad & Chr(92) & strFahrerlistenName)

         ' Neue Grundliste von Auswahlliste füllen
         FahrerGrundliste_deaktivieren()
         pic_Fahrerbild.Visible = False
         lsV_FahrerGrundliste.Items.Clear()
         txt_Fahrereingabe.Text = ""

         For i = 0 To lsV_FahrerAuswahlliste.Items.Count - 1 Step 1
            lsV_FahrerGrundliste.Items.Add(lsV_FahrerAuswahlliste.Items(i).Clone)
         Next

         lsV_FahrerAuswahlliste.Items.Clear()
         lbl_anzahl_Fahrer.Text = lsV_FahrerAuswahlliste.Items.Count
      End If

      ' keine Liste laden !!
      Exit Sub

L0:
      Startscripte.msgAusgabe("Es ist ein Fehler beim Anlegen der Fahrerliste aufgetreten.", "OKError", "Fehler #0010")
   End Sub


   ' Fahrerliste laden
   Private Sub Fahrerliste_laden(ByRef lstView As ListView, ByVal Dateipfad_und_name As String)
      Dim strEinzelSpalten As String
      Dim lstReadStrings() As String
      Dim lvitemNamen As ListViewItem
      Dim ZellenzahlListview, itemcount As Integer

      On Error GoTo L0

      ' Only column 0 through this index are read from a line; extra fields are ignored. A line
      ' with fewer fields than the ListView has columns raises an error and jumps to L0, and the
      ' rows read before it stay in the list.
      ZellenzahlListview = lstView.Columns.Count - 1
      lstView.Items.Clear()

      ' Datei öffnen
      FileOpen(1, Dateipfad_und_name, OpenMode.Input, OpenAccess.Default, OpenShare.Default, -1)

      ' Dateikopfzeile einlesen
      strEinzelSpalten = LineInput(1)

      ' The first line was read above only to skip the header that Fahrerliste_speichern writes;
      ' its content is not checked.
      With lstView.Items
         Do While Not EOF(1)
            ' einzelne Zeile einlesen
            strEinzelSpalten = LineInput(1)
            ' die einzelnen Kategorien in ein Array schreiben
            lstReadStrings = Split(strEinzelSpalten, "##")

            ' Fahrer in erste Spalte der List-View schreiben
            lvitemNamen = .Add(lstReadStrings(0))
            ' Übrige Spaltenwerte in spalten 2 bis letzte Spalte auffüllen
            For itemcount = 1 To ZellenzahlListview Step 1
               lvitemNamen.SubItems.Add(lstReadStrings(itemcount))
            Next
         Loop
      End With

      FileClose(1)

      lbl_aktuelle_Fahrerliste.Text = strFahrerlistenName
      Exit Sub

L0:
      ' File number 1 is fixed, so it must be closed on the error path too, or the next
      ' FileOpen(1, ...) fails.
      FileClose(1)
      Pfad_und_Namen_für_Grunddateien_setzen(3)

      Startscripte.msgAusgabe("Es ist ein Fehler beim Laden der Fahrerliste aufgetreten.", "OKError", "Fehler #0011")
   End Sub


   ' Fahrerliste speichern
   Private Sub Fahrerliste_speichern(ByVal lstView As ListView, ByVal dateipfad_und_name As String)
      Dim strEinzelSpalten As String
      Dim strSchreibstring As String
      Dim strAktuelleZeile As String
      Dim Fahrerdatei As IO.FileStream
      Dim Schreiber As IO.StreamWriter
      Dim z, s As Integer

      On Error GoTo L0

      strEinzelSpalten = ""
      ' File.Create overwrites an existing file of the same name.
      Fahrerdatei = IO.File.Create(dateipfad_und_name)
      ' Encoding.Default is the ANSI code page on .NET Framework. The file must be read back with
      ' the same encoding, as FileOpen and LineInput in Fahrerliste_laden do.
      Schreiber = New IO.StreamWriter(Fahrerdatei, System.Text.Encoding.Default)
      strSchreibstring = "Dortatec's Light and Time - Fahrerliste"
      Schreiber.WriteLine(strSchreibstring)

      ' mit der Schleife alle Zeilen durchlaufen
      For z = 0 To lstView.Items.Count - 1 Step 1
         strEinzelSpalten = ""

         ' Each subitem is written followed by "##", so every line ends with an empty field. For
         ' example "Max", "3", "kein Bild.jpg" is written as "Max##3##kein Bild.jpg##". The loader
         ' reads only up to Columns.Count - 1, so it ignores that last empty field.
         For s = 0 To lstView.Items(z).SubItems.Count - 1 Step 1
            strEinzelSpalten = strEinzelSpalten & lstView.Items(z).SubItems(s).Text & "##"
         Next

         strAktuelleZeile = strEinzelSpalten
         Schreiber.WriteLine(strAktuelleZeile)

      Next

      ' Schreiber schließen
      Schreiber.Close()
      Exit Sub

L0:
      If Schreiber IsNot Nothing Then Schreiber.Close()
      Pfad_und_Namen_für_Grunddateien_setzen(3)

      Startscripte.msgAusgabe("Es ist ein Fehler beim Speichern der Fahrerliste aufgetreten.", "OKError", "Fehler #0012")
   End Sub

#End Region

#Region "Fahrerbildzuordnung"


   ' Bilddatei zuweisen
   Private Sub FahrerbildZuordnenToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FahrerbildZuordnenToolStripMenuItem1.Click

      Dim strQuelldatei As String
      Dim strZieldateiName As String
      Dim strZieldateiPfadUndName As String
      Dim GewählterFahrer As ListViewItem
      Dim counter As Integer

      On Error GoTo L0

      ' Fahrer in Grundliste markieren
      If lsV_FahrerAuswahlliste.SelectedItems.Count = 1 Then
         GewählterFahrer = lsV_FahrerAuswahlliste.SelectedItems(0)
         For counter = 0 To lsV_FahrerGrundliste.Items.Count - 1 Step 1
            If GewählterFahrer.SubItems(0).Text = lsV_FahrerGrundliste.Items(counter).SubItems(0).Text Then
               lsV_FahrerGrundliste.Items(counter).Selected = True
            End If
         Next
      End If

      If lsV_FahrerGrundliste.SelectedItems.Count <> 1 Then
         Startscripte.msgAusgabe("Bitte einen Fahrer in der Grundliste auswählen.", "OKHint", "Hinweis")
         Exit Sub
      End If


      ' Quelldatei = etwas.bmp
      ' Zielpfad = strFahrerbilderPfad : Quellpfad und Ziel lpad sind i.d.R. nicht identisch

      ' Dialogbox öffnen
      OpenFileDialog.Title = "Fahrerbild auswählen"
      OpenFileDialog.Filter = "jpg-Dateien|*.jpg|gif-Dateien|*.gif|png-Dateien|*.png"
      OpenFileDialog.InitialDirectory = strFahrerbilderPfad
      OpenFileDialog.FileName = ""

      ' Dialogbox aufrufen, warten aufs Ergebnis
      If OpenFileDialog.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub

      strQuelldatei = OpenFileDialog.FileName
      strZieldateiName = OpenFileDialog.SafeFileName
      strZieldateiPfadUndName = strFahrerbilderPfad & strZieldateiName

      ' A file picked from inside the picture folder is not copied onto itself. The list only
      ' stores the file name, so the picture must be in strFahrerbilderPfad.
      If strQuelldatei <> strZieldateiPfadUndName Then
         FileCopy(strQuelldatei, strZieldateiPfadUndName)
      End If

      ' neue Bilddatei öffnen
      pic_Fahrerbild.Load(strZieldateiPfadUndName.Replace("\", "/"))
      pic_Fahrerbild.Visible = True

      ' Grundliste
      lsV_FahrerGrundliste.Items(lsV_FahrerGrundliste.SelectedIndices(0)).SubItems(2).Text = strZieldateiName

      ' Auswahlliste
      GewählterFahrer = lsV_FahrerGrundliste.SelectedItems(0)
      For counter = 0 To lsV_FahrerAuswahlliste.Items.Count - 1 Step 1
         If GewählterFahrer.SubItems(0).Text = lsV_FahrerAuswahlliste.Items(counter).SubItems(0).Text Then
            lsV_FahrerAuswahlliste.Items(counter).SubItems(2).Text = strZieldateiName
         End If
      Next
      Exit Sub

L0:
      Startscripte.msgAusgabe("Es ist ein Fehler beim Laden/Kopieren der Bilddatei aufgetreten.", "OKError", "Fehler")
   End Sub

#End Region

#Region "Fahrerauswahlliste füllen"

   ' Fahrer in Auswahlliste kopieren
   Private Sub btn_Fahrer_inAuswahlliste_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Fahrer_inAuswahlliste.Click
      If lsV_FahrerGrundliste.SelectedItems.Count <> 1 Then Exit Sub
      boolFahrerauswahlart = True
      ' The handler is called with Nothing, so it must not use sender or e. boolFahrerauswahlart
      ' must be set before the call. The Click call afterwards shows the picture and the name of
      ' the driver.
      lsV_FahrerGrundliste_DoubleClick(Nothing, Nothing)
      lsV_FahrerGrundliste_Click(Nothing, Nothing)
   End Sub


   Private Sub AktuelleListeLeerenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AktuelleListeLeerenToolStripMenuItem.Click
      ' Saving first means the file keeps the drivers. The empty list exists only in memory until
      ' it is saved again.
      If Startscripte.msgAusgabe("Soll die Fahrerliste wirklich geleert werden?", "YesNoQuest", "Frage") = "Yes" Then
         Fahrerliste_speichern(lsV_FahrerGrundliste, (strFahrerlistenPfad & "\" & strFahrerlistenName))
         lsV_FahrerGrundliste.Items.Clear()
         lsV_FahrerAuswahlliste.Items.Clear()
      End If

      lbl_anzahl_Fahrer.Text = lsV_FahrerAuswahlliste.Items.Count
   End Sub


   Private Sub ListeLöschenToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListeLöschenToolStripMenuItem1.Click
      On Error GoTo L0
      dlg_Dateien_löschen.verzeichnis = strFahrerlistenPfad
      dlg_Dateien_löschen.pattern = "*.lst"
      dlg_Dateien_löschen.titel = "Fahrerliste löschen"
      dlg_Dateien_löschen.labeltext = "zu löschende Dateien auswählen:"
      dlg_Dateien_löschen.buttontext = "löschen"

      If dlg_Dateien_löschen.ShowDialog() = DialogResult.OK Then
         If dlg_Dateien_löschen.lst_Dateinamen.SelectedItems.Count > 0 Then
            Dim indexcounter As Integer
            For indexcounter = 0 To dlg_Dateien_löschen.lst_Dateinamen.SelectedItems.Count - 1 Step 1
               Dim strDateiquelle As String = dlg_Dateien_löschen.verzeichnis & "\" &
                     dlg_Dateien_löschen.lst_Dateinamen.SelectedItems.Item(indexcounter).ToString

               ' Files go to the recycle bin. Errors show a system dialog, and the loop continues
               ' only if no exception is raised. FileIO.FileSystem is called directly: Mono's
               ' My.Computer.FileSystem.DeleteFile with these options deletes a folder instead.
               FileIO.FileSystem.DeleteFile(strDateiquelle, UIOption.OnlyErrorDialogs,
                RecycleOption.SendToRecycleBin)
            Next
         End If
      End If
      Exit Sub

L0:
      Startscripte.msgAusgabe("Es ist ein Fehler beim Löschen der Fahrerliste aufgetreten.", "OKError", "Fehler beim Löschen #0023")
      lbl_anzahl_Fahrer.Text = lsV_FahrerAuswahlliste.Items.Count
   End Sub

   Private Sub FahrerbildLöschenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FahrerbildLöschenToolStripMenuItem.Click
      Dim bildname As String = ""
      On Error GoTo L0
      dlg_Dateien_löschen.verzeichnis = strFahrerbilderPfad
      dlg_Dateien_löschen.pattern = "*.jpg"
      dlg_Dateien_löschen.titel = "Fahrerbild löschen"
      dlg_Dateien_löschen.labeltext = "zu löschende Dateien auswählen:"
      dlg_Dateien_löschen.buttontext = "löschen"

      If dlg_Dateien_löschen.ShowDialog() = DialogResult.OK Then
         If dlg_Dateien_löschen.lst_Dateinamen.SelectedItems.Count > 0 Then
            Dim indexcounter As Integer
            For indexcounter = 0 To dlg_Dateien_löschen.lst_Dateinamen.SelectedItems.Count - 1 Step 1
               bildname = dlg_Dateien_löschen.lst_Dateinamen.SelectedItems(indexcounter).ToString
               ' These two pictures must stay in the folder because list entries point to them,
               ' for example after a picture is removed. Option Compare Text makes this check
               ' case-insensitive.
               If bildname = "kein Bild.jpg" Or bildname = "kein Fahrer.jpg" Then
                  Startscripte.msgAusgabe("Das Bild '" & bildname & "' darf nicht gelöscht werden!", "OKHint", "Hinweis: Systembild")
               Else
                  Dim strDateiquelle As String = dlg_Dateien_löschen.verzeichnis & "\" &
                                                 dlg_Dateien_löschen.lst_Dateinamen.SelectedItems.Item(indexcounter).ToString
                  FileIO.FileSystem.DeleteFile(strDateiquelle, UIOption.OnlyErrorDialogs,
                                                    RecycleOption.SendToRecycleBin)
               End If

            Next
         End If
      End If
      Exit Sub

L0:
      Startscripte.msgAusgabe("Es ist ein Fehler beim Löschen des Fahrerbildes aufgetreten.", "OKError", "Fehler #0024")
      lbl_anzahl_Fahrer.Text = lsV_FahrerAuswahlliste.Items.Count
   End Sub
#End Region

#Region "Spur / Fahrer"
   Private Sub fahrzeug_einstellungen_übernehmen(ByVal einlesezeile As String, ByRef Errorcode As String)

      'Einstellungen aus Einlesezeile zuweisen:
      '     0 Ist das Fahrzeug an einen Fahrer hängend?

      Dim strTrenn() As String

      On Error GoTo L0
      ' Field 0 is the car-to-driver flag and field 1 is the show-pictures flag. A missing field
      ' or text that CBool cannot read sets Errorcode to "#0002"; on success Errorcode is left as
      ' it was. If only field 1 fails, the menu and the Auswahl table have already been switched.
      strTrenn = Split(einlesezeile, "##")

      'Übergabeparameter an Arrays
      Startscripte.fahrzeug_an_fahrer = CBool(strTrenn(0))

      If Startscripte.fahrzeug_an_fahrer = True Then
         FahrerToolStripMenuItem.Checked = True
         SpurToolStripMenuItem.Checked = False
         Fahrzeuge_an_Fahrer_Auswahlliste_vorbereiten()
      Else
         FahrerToolStripMenuItem.Checked = False
         SpurToolStripMenuItem.Checked = True
         Fahrzeuge_an_Spur_Auswahlliste_vorbereiten()
      End If

      Startscripte.Fahrzeugbilder_anzeigen = CBool(strTrenn(1))
      ImRennenAnzeigenToolStripMenuItem.Checked = Startscripte.Fahrzeugbilder_anzeigen

      Exit Sub
L0:
      Errorcode = "#0002"
   End Sub

   ''' <summary>
   ''' Puts the car with ID fz_ID into a row of the Auswahl. Its ID goes to subitem 2 and its other
   ''' columns follow it. The car is only taken if its column 7 ("A"/"D") matches the analog or
   ''' digital mode, or if neither mode is set. Otherwise nothing changes and no message is shown.
   ''' If the ID occurs more than once, each match overwrites the same row.
   ''' </summary>
   Private Sub Fahrzeug_zur_Auswahlliste_hinzufügen(ByVal fz_ID As String, ByVal index As Integer)
      Dim spaltecount, countOnlyforExit As Integer

      'Falls nur zur Spur zugewiesen werden soll, kann das Item die Markierung verlieren,
      'wenn eine neue Zuordnung vorgenommen wird.
      If lsv_FahrzeugAuswahl.SelectedItems.Count = 1 And index = -1 Then
         ' With index -1 and exactly one row selected, that row is used and replaced, and it is
         ' deselected so the next call fills the first free row instead.
         index = lsv_FahrzeugAuswahl.SelectedItems.Item(0).Index
         lsv_FahrzeugAuswahl.SelectedItems(0).Selected = False
      End If

      'Index steht, wenn über Doppelklick auf Grundliste zugewiesen wird, auf -1
      If index = -1 Then
         ' Finds the first row whose subitem 2 is empty. The loop stops at the last row at the
         ' latest, so the index never goes past the end of the list.
         countOnlyforExit = 0

         'Wartet tland darauf, dass leeres Feld erreicht wird oder negativ aus dem Ruder läuft.
         Do While lsv_FahrzeugAuswahl.Items.Item(countOnlyforExit).SubItems(2).Text <> "" _
            And countOnlyforExit < lsv_FahrzeugAuswahl.Items.Count - 1
            countOnlyforExit = countOnlyforExit + 1
         Loop

         'index wird gesetzt
         index = countOnlyforExit

         'Falls als positive Abbruchbedingung die Listenvollheit vorliegt, wird index wieder auf -1 gesetzt.
         If index = lsv_FahrzeugAuswahl.Items.Count - 1 _
            And lsv_FahrzeugAuswahl.Items.Item(index).SubItems(2).Text <> "" Then
            ' The last row was reached and it is also taken, so no row is free. While
            ' Programmstart_abfangen is set, the "list is full" message below is not shown.
            index = -1
         End If

      End If

      'Wenn trotz alledem keine freie Fahrzeugstelle gefunden wurde:
      If index = -1 Then
         ' als Parameter werden mitgeliefert
         ' - ID
         ' - Index
         If Not Programmstart_abfangen Then Startscripte.msgAusgabe("Die Fahrzeugliste ist bereits voll.", "OKHint", "Hinweis")
         Exit Sub
      End If

      'Schleife angelehnt an Geschwindigkeitsmessung
      For counterGrundliste = 0 To lsv_FahrzeugGrundliste.Items.Count - 1 Step 1
         'Fahzeug ID in GrundListe gefunden
         If lsv_FahrzeugGrundliste.Items.Item(counterGrundliste).Text = fz_ID Then
            'Prüfung der Digitalisierung
            'Bei laufendem Dortatec's Light and Time wird digital/analog aus der Liste entnommen und aus zeit_einstellung_übernehmen
            If (lsv_FahrzeugGrundliste.Items.Item(counterGrundliste).SubItems(7).Text = "A" And Startscripte.analog) Or _
            (lsv_FahrzeugGrundliste.Items.Item(counterGrundliste).SubItems(7).Text = "D" And Startscripte.digital) _
            Or (Not Startscripte.analog And (Not Startscripte.digital)) Then

               'Hier werden Parameter aus Auswahlliste angepasst.
               lsv_FahrzeugAuswahl.Items.Item(index).SubItems(2).Text = lsv_FahrzeugGrundliste.Items.Item(counterGrundliste).Text

               'Von dort aus werden die Parameter aus der Grundliste in die Fahrzeugauswahlliste übernommen.
               'Aus Suchgründen jedoch NICHT der Parameter Spalte 8)!
               For spaltecount = 1 To lsv_FahrzeugGrundliste.Columns.Count - 1 Step 1
                  ' Grundliste column n goes to Auswahl subitem n + 2, so column 1 lands in
                  ' subitem 3. Rows built by Fahrzeuge_an_Spur_Auswahlliste_vorbereiten have
                  ' subitems 0 to 13, so the Grundliste may have at most 12 columns.
                  lsv_FahrzeugAuswahl.Items.Item(index).SubItems(spaltecount + 2).Text = _
                  lsv_FahrzeugGrundliste.Items(counterGrundliste).SubItems(spaltecount).Text
               Next spaltecount

               lsv_FahrzeugAuswahl.EnsureVisible(index)
            End If
         End If
      Next counterGrundliste
   End Sub

   Private Sub Fahrzeuge_an_Spur_Auswahlliste_vorbereiten()
      Dim counter, ItemCounter As Integer
      counter = 0
      lsv_FahrzeugAuswahl.Items.Clear()

      ' The header of column 1 follows Basis_Name, so it changes when Basis_Name changes.
      lsv_FahrzeugAuswahl.Columns.Item(1).Text = Startscripte.Basis_Name & "bindung"

      ' Only active lanes get a row, so the row index differs from the lane number. For example,
      ' if lanes 1 and 3 are active, rows 0 and 1 hold lanes 1 and 3. Each row gets 14 subitems:
      ' lane, label, and 12 empty cells.
      For spurNummer As Integer = 1 To 6
         If Startscripte.Strecke(spurNummer).Aktiv Then
            ' Spalten:
            '       1  Spur nach Nummer
            lsv_FahrzeugAuswahl.Items.Add(spurNummer)
            '       2  Fahrzeugwahl
            lsv_FahrzeugAuswahl.Items.Item(counter).SubItems.Add(Startscripte.Basis_Name & " " & spurNummer)
            '       3-14  Rundenzeiten und -zähler
            For ItemCounter = 2 To 13 Step 1
               lsv_FahrzeugAuswahl.Items.Item(counter).SubItems.Add("")
            Next ItemCounter

            counter = counter + 1
         End If
      Next spurNummer
   End Sub

#End Region

End Class
