' This file holds three separate Form1 routines, and none of them calls the others. The first
' rescales the whole layout to the current screen's working area, then resizes and centres the
' form. The second applies the configured color scheme down the control tree, with overrides by
' control type and per lane. The third processes a reset list file: it copies data folders from
' strSystemPfad to strSystemDatenPfad, then deletes the list. Option Compare Text makes every
' string comparison in this file case-insensitive.
Option Compare Text

Partial Public Class Form1
    Inherits Form

    ''' <summary>
    ''' Uniform scaling: the factor is the smaller of the two ratios (working area divided by form
    ''' size), so the scaled form fits both ways without distortion. Example: a working area of
    ''' 1920x1040 and a form of 1600x900 give ratios 1.2 and 1.156, so w_h = 1.156 and every Left,
    ''' Top, Width and Height grows by about 15.6 percent. A factor below 1 shrinks the layout the
    ''' same way. Values are multiplied in place, so a second call starts from the already scaled
    ''' sizes, where one ratio is already close to 1.
    ''' </summary>
    Private Sub Bildschirm_einstellen()
        'Anpassung der Formulargröße an die Anforderungen des Benutzerbildschirms (Erhöhen des Kontrolles Form Top und Left nach manuelle Größenänderung)
        Dim rechts As Double = Screen.FromControl(Me).WorkingArea.Width
        Dim unten As Double = Screen.FromControl(Me).WorkingArea.Height
        Dim w_neu As Double = rechts / Me.Width
        Dim h_neu As Double = unten / Me.Height
        Dim w_h As Double = 1
        Dim schrift As Double = 1

        If w_neu < h_neu Then
            w_h = w_neu
        Else
            w_h = h_neu
        End If
        ' Fonts follow the layout factor. Most controls get a base size of 14 points times this
        ' factor, regardless of their design-time size, e.g. 14 * 1.156 ≈ 16.2 points.
        schrift = w_h

        Dim eFL As Single

        ' Only an exact ratio of 1 skips the work. Any other value, larger or smaller, rescales
        ' the whole layout.
        If w_h <> 1 Then
            '1. Ebene
            'box_Strecke
            box_Strecke.Left = box_Strecke.Left * w_h
            ' The products are Doubles assigned to Integer properties, so each is rounded to a
            ' whole pixel, e.g. Top 50 * 1.156 = 57.8 becomes 58.
            box_Strecke.Top = box_Strecke.Top * w_h
            box_Strecke.Height = box_Strecke.Height * w_h
            box_Strecke.Width = box_Strecke.Width * w_h
            box_Strecke.Font = New Font(box_Strecke.Font.Name, 14 * schrift)
            '1a. Unterebene
            For Each item As Control In box_Strecke.Controls
                item.Left = item.Left * w_h
                item.Top = item.Top * w_h
                item.Height = item.Height * w_h
                item.Width = item.Width * w_h
                item.Font = New Font(item.Font.Name, 14 * schrift)
                For Each item0 As Control In item.Controls
                    item0.Left = item0.Left * w_h
                    item0.Top = item0.Top * w_h
                    item0.Height = item0.Height * w_h
                    item0.Width = item0.Width * w_h
                    item0.Font = New Font(item0.Font.Name, 14 * schrift)
                Next
            Next
            'box_Fahrer
            box_Fahrer.Left = box_Fahrer.Left * w_h
            box_Fahrer.Top = box_Fahrer.Top * w_h
            box_Fahrer.Height = box_Fahrer.Height * w_h
            box_Fahrer.Width = box_Fahrer.Width * w_h
            box_Fahrer.Font = New Font(box_Fahrer.Font.Name, 14 * schrift)
            '1b. Unterebene
            For Each item As Control In box_Fahrer.Controls
                item.Left = item.Left * w_h
                item.Top = item.Top * w_h
                item.Height = item.Height * w_h
                item.Width = item.Width * w_h
                item.Font = New Font(item.Font.Name, 14 * schrift)
            Next
            ' The loop variable is typed ToolStripMenuItem, so every top-level item of this strip
            ' is cast to it. Only the fonts of these items change; they are not moved or resized.
            For Each item1 As ToolStripMenuItem In MenuStripFahrer.Items
                item1.Font = New Font(item1.Font.Name, 14 * schrift)
            Next
            ' Grid column widths are not Controls, so the child loops do not reach them and they
            ' are scaled here by name.
            col_FahrerGrundID.Width = col_FahrerGrundID.Width * w_h
            col_FahrerGrundName.Width = col_FahrerGrundName.Width * w_h
            col_FahrerAuswahlID.Width = col_FahrerAuswahlID.Width * w_h
            col_FahrerAuswahlName.Width = col_FahrerAuswahlName.Width * w_h
            'box_Fahrzeuge
            box_Fahrzeuge.Left = box_Fahrzeuge.Left * w_h
            box_Fahrzeuge.Top = box_Fahrzeuge.Top * w_h
            box_Fahrzeuge.Height = box_Fahrzeuge.Height * w_h
            box_Fahrzeuge.Width = box_Fahrzeuge.Width * w_h
            box_Fahrzeuge.Font = New Font(box_Fahrzeuge.Font.Name, 14 * schrift)
            '2b. Unterebene
            For Each item As Control In box_Fahrzeuge.Controls
                item.Left = item.Left * w_h
                item.Top = item.Top * w_h
                item.Height = item.Height * w_h
                item.Width = item.Width * w_h
                item.Font = New Font(item.Font.Name, 14 * schrift)
            Next
            For Each item1 As ToolStripMenuItem In MenuStripFahrzeuge.Items
                item1.Font = New Font(item1.Font.Name, 14 * schrift)
            Next
            col_FzGrundName.Width = col_FzGrundName.Width * w_h
            col_FzGrundTyp.Width = col_FzGrundTyp.Width * w_h
            col_FzGrundHersteller.Width = col_FzGrundHersteller.Width * w_h
            col_FzGrundID.Width = col_FzGrundID.Width * w_h
            col_FzAuswahlZuordnung.Width = col_FzAuswahlZuordnung.Width * w_h
            col_FzAuswahlName.Width = col_FzAuswahlName.Width * w_h
            'box_Rennen
            box_Rennen.Left = box_Rennen.Left * w_h
            box_Rennen.Top = box_Rennen.Top * w_h
            box_Rennen.Height = box_Rennen.Height * w_h
            box_Rennen.Width = box_Rennen.Width * w_h
            box_Rennen.Font = New Font(box_Rennen.Font.Name, 14 * schrift)
            '1b. Unterebene
            For Each item As Control In box_Rennen.Controls
                item.Left = item.Left * w_h
                item.Top = item.Top * w_h
                item.Height = item.Height * w_h
                item.Width = item.Width * w_h
                item.Font = New Font(item.Font.Name, 14 * schrift)
            Next
            '2. Unterebene box_Rennen
            For Each item As Control In grp_Dauer_festlegen.Controls
                item.Left = item.Left * w_h
                item.Top = item.Top * w_h
                item.Height = item.Height * w_h
                item.Width = item.Width * w_h
                item.Font = New Font(item.Font.Name, 14 * schrift)
            Next
            For Each item1 As ToolStripMenuItem In MenuStripRennen.Items
                item1.Font = New Font(item1.Font.Name, 14 * schrift)
            Next
            ' These stored height values are multiplied by the same factor, so they stay in
            ' proportion with the resized controls.
            hoehe_lbl_nächstes_Rennen_mitFzB = hoehe_lbl_nächstes_Rennen_mitFzB * w_h
            hoehe_lbl_nächstes_Rennen_ohneFzB = hoehe_lbl_nächstes_Rennen_ohneFzB * w_h
            hoehe_lbl_Fahrer_mitFzB = hoehe_lbl_Fahrer_mitFzB * w_h
            hoehe_lbl_Fahrer_ohneFzB = hoehe_lbl_Fahrer_ohneFzB * w_h
            hoehe_pic_Fahrer_mitFzB = hoehe_pic_Fahrer_mitFzB * w_h
            hoehe_pic_Fahrer_ohneFzB = hoehe_pic_Fahrer_ohneFzB * w_h
            'box_Auswertung
            box_Auswertung.Left = box_Auswertung.Left * w_h
            box_Auswertung.Top = box_Auswertung.Top * w_h
            box_Auswertung.Height = box_Auswertung.Height * w_h
            box_Auswertung.Width = box_Auswertung.Width * w_h
            box_Auswertung.Font = New Font(box_Auswertung.Font.Name, 14 * schrift)
            '2b. Unterebene
            For Each item As Control In box_Auswertung.Controls
                item.Left = item.Left * w_h
                item.Top = item.Top * w_h
                item.Height = item.Height * w_h
                item.Width = item.Width * w_h
                item.Font = New Font(item.Font.Name, 14 * schrift)
            Next
            For Each item1 As ToolStripMenuItem In MenuStripAuswertung.Items
                item1.Font = New Font(item1.Font.Name, 14 * schrift)
            Next
            ' Only the first column of dgv_Auswertung is widened. The grid needs at least one
            ' column here, or Columns.Item(0) throws.
            dgv_Auswertung.Columns.Item(0).Width = dgv_Auswertung.Columns.Item(0).Width * w_h
            'box_Einstellungen
            box_Einstellungen.Left = box_Einstellungen.Left * w_h
            box_Einstellungen.Top = box_Einstellungen.Top * w_h
            box_Einstellungen.Height = box_Einstellungen.Height * w_h
            box_Einstellungen.Width = box_Einstellungen.Width * w_h
            box_Einstellungen.Font = New Font(box_Einstellungen.Font.Name, 14 * schrift)
            '2b. Unterebene
            For Each item As Control In box_Einstellungen.Controls
                item.Left = item.Left * w_h
                item.Top = item.Top * w_h
                item.Height = item.Height * w_h
                item.Width = item.Width * w_h
                item.Font = New Font(item.Font.Name, 14 * schrift)
            Next
            '3b. Unterebenen
            For Each item As Control In pan_Tanken_digital.Controls
                item.Left = item.Left * w_h
                item.Top = item.Top * w_h
                item.Height = item.Height * w_h
                item.Width = item.Width * w_h
                item.Font = New Font(item.Font.Name, 14 * schrift)
            Next
            For Each item As Control In pan_Tanken_analog.Controls
                item.Left = item.Left * w_h
                item.Top = item.Top * w_h
                item.Height = item.Height * w_h
                item.Width = item.Width * w_h
                item.Font = New Font(item.Font.Name, 14 * schrift)
            Next
            For Each item As Control In pan_Frühstart_analog.Controls
                item.Left = item.Left * w_h
                item.Top = item.Top * w_h
                item.Height = item.Height * w_h
                item.Width = item.Width * w_h
                item.Font = New Font(item.Font.Name, 14 * schrift)
            Next
            For Each item As Control In pan_Frühstart_digital.Controls
                item.Left = item.Left * w_h
                item.Top = item.Top * w_h
                item.Height = item.Height * w_h
                item.Width = item.Width * w_h
                item.Font = New Font(item.Font.Name, 14 * schrift)
            Next
            For Each item As Control In pan_Chaos_digital.Controls
                item.Left = item.Left * w_h
                item.Top = item.Top * w_h
                item.Height = item.Height * w_h
                item.Width = item.Width * w_h
                item.Font = New Font(item.Font.Name, 14 * schrift)
            Next
            For Each item As Control In pan_Chaos_analog.Controls
                item.Left = item.Left * w_h
                item.Top = item.Top * w_h
                item.Height = item.Height * w_h
                item.Width = item.Width * w_h
                item.Font = New Font(item.Font.Name, 14 * schrift)
            Next
            '2b. Unterebenen Buttonliste
            pan_Buttonleiste.Left = pan_Buttonleiste.Left * w_h
            pan_Buttonleiste.Top = pan_Buttonleiste.Top * w_h
            pan_Buttonleiste.Height = pan_Buttonleiste.Height * w_h
            pan_Buttonleiste.Width = pan_Buttonleiste.Width * w_h
            pan_Buttonleiste.Font = New Font(pan_Buttonleiste.Font.Name, 14 * schrift)
            For Each item As Control In pan_Buttonleiste.Controls
                item.Left = item.Left * w_h
                item.Top = item.Top * w_h
                item.Height = item.Height * w_h
                item.Width = item.Width * w_h
                item.Font = New Font(item.Font.Name, 14 * schrift)
            Next
            '3. Unterebene
            '------------ Überschrift-------------------------------------------------------------------------------
            lbl_dortatec_taldenor.Top = lbl_dortatec_taldenor.Top * w_h
            lbl_dortatec_taldenor.Left = lbl_dortatec_taldenor.Left * w_h
            ' The heading gets a fixed base of 21 points times the factor and is forced to bold
            ' italic, e.g. 21 * 1.156 ≈ 24.3 points.
            eFL = 21 * schrift
            lbl_dortatec_taldenor.Font = New Font(lbl_dortatec_taldenor.Font.Name, eFL,
                FontStyle.Bold Or FontStyle.Italic)
            ' Unlike the boxes, these labels keep their own font size times the factor. Only their
            ' position is scaled, not their Width or Height.
            lbl_Copyright.Top = lbl_Copyright.Top * w_h
            lbl_Copyright.Left = lbl_Copyright.Left * w_h
            lbl_Copyright.Font = New Font(lbl_Copyright.Font.Name, lbl_Copyright.Font.Size * schrift)
            lbl_Versionsinfo.Top = lbl_Versionsinfo.Top * w_h
            lbl_Versionsinfo.Left = lbl_Versionsinfo.Left * w_h
            lbl_Versionsinfo.Font = New Font(lbl_Versionsinfo.Font.Name, lbl_Versionsinfo.Font.Size * schrift)
            lbl_Hardwareart.Top = lbl_Hardwareart.Top * w_h
            lbl_Hardwareart.Left = lbl_Hardwareart.Left * w_h
            lbl_Hardwareart.Font = New Font(lbl_Hardwareart.Font.Name, lbl_Hardwareart.Font.Size * schrift)
            '----------------- 1. Ebene ----letzte noch einmal im Vergleich
            Me.Width = Me.Width * w_h
            Me.Height = Me.Height * w_h
            ' Centres the form in the working area. With a width of 1920 and a new form width of
            ' 1850, Left becomes the working area's left edge plus 35.
            Me.Left = Screen.FromControl(Me).WorkingArea.Left + (rechts - Me.Width) / 2
            Me.Top = Screen.FromControl(Me).WorkingArea.Top + (unten - Me.Height) / 2

        End If

    End Sub

    ''' <summary>
    ''' Colors are assigned top-down over four levels of nested controls. Each visited control first
    ''' gets the general background and foreground; a Button then gets the button colors, and a
    ''' TextBox or ComboBox the text colors. MenuStrips are skipped, with everything inside them, at
    ''' the first two levels; from the third level on no type is excluded.
    ''' </summary>
    Private Sub farben_einstellen()
        For Each Item As Control In Me.Controls
            If TypeOf Item IsNot MenuStrip Then
                Item.BackColor = Farbe_Hintergrund
                Item.ForeColor = Farbe_Vordergrund
                If TypeOf Item Is Button Then
                    Item.BackColor = Farbe_ButtonHintergrund
                    Item.ForeColor = Farbe_ButtonVordergrund
                End If
                If TypeOf Item Is TextBox Then
                    Item.BackColor = Farbe_TextHintergrund
                    Item.ForeColor = Farbe_TextVordergrund
                End If
                If TypeOf Item Is ComboBox Then
                    Item.BackColor = Farbe_TextHintergrund
                    Item.ForeColor = Farbe_TextVordergrund
                End If
                For Each Item1 As Control In Item.Controls
                    If TypeOf Item1 IsNot MenuStrip Then
                        Item1.BackColor = Farbe_Hintergrund
                        Item1.ForeColor = Farbe_Vordergrund
                        If TypeOf Item1 Is Button Then
                            Item1.BackColor = Farbe_ButtonHintergrund
                            Item1.ForeColor = Farbe_ButtonVordergrund
                        End If
                        If TypeOf Item1 Is TextBox Then
                            Item1.BackColor = Farbe_TextHintergrund
                            Item1.ForeColor = Farbe_TextVordergrund
                        End If
                        If TypeOf Item1 Is ComboBox Then
                            Item1.BackColor = Farbe_TextHintergrund
                            Item1.ForeColor = Farbe_TextVordergrund
                        End If
                        For Each Item2 As Control In Item1.Controls
                            Item2.BackColor = Farbe_Hintergrund
                            Item2.ForeColor = Farbe_Vordergrund
                            If TypeOf Item2 Is Button Then
                                Item2.BackColor = Farbe_ButtonHintergrund
                                Item2.ForeColor = Farbe_ButtonVordergrund
                            End If
                            If TypeOf Item2 Is TextBox Then
                                Item2.BackColor = Farbe_TextHintergrund
                                Item2.ForeColor = Farbe_TextVordergrund
                            End If
                            If TypeOf Item2 Is ComboBox Then
                                Item2.BackColor = Farbe_TextHintergrund
                                Item2.ForeColor = Farbe_TextVordergrund
                            End If
                            For Each Item3 As Control In Item2.Controls
                                Item3.BackColor = Farbe_Hintergrund
                                Item3.ForeColor = Farbe_Vordergrund
                                If TypeOf Item3 Is Button Then
                                    Item3.BackColor = Farbe_ButtonHintergrund
                                    Item3.ForeColor = Farbe_ButtonVordergrund
                                End If
                                If TypeOf Item3 Is TextBox Then
                                    Item3.BackColor = Farbe_TextHintergrund
                                    Item3.ForeColor = Farbe_TextVordergrund
                                End If
                                If TypeOf Item3 Is ComboBox Then
                                    Item3.BackColor = Farbe_TextHintergrund
                                    Item3.ForeColor = Farbe_TextVordergrund
                                End If
                            Next
                        Next
                    End If
                Next
            End If
        Next
        ' This must follow the loop, which already gave this panel the general background; setting
        ' opaque black here overrides it.
        pan_Buttonleiste.BackColor = Color.FromArgb(255, 0, 0, 0)

        'Menüstreifen
        MenuStripStrecke.ForeColor = Color.FromArgb(255, 0, 0, 0)
        MenuStripFahrer.ForeColor = Color.FromArgb(255, 0, 0, 0)
        MenuStripFahrzeuge.ForeColor = Color.FromArgb(255, 0, 0, 0)
        MenuStripRennen.ForeColor = Color.FromArgb(255, 0, 0, 0)
        MenuStripAuswertung.ForeColor = Color.FromArgb(255, 0, 0, 0)
        MenuStripEinstellungen.ForeColor = Color.FromArgb(255, 0, 0, 0)

        ' The button arrays are zero-based, while Strecke is read at indexes 1 to 6, so Strecke(i)
        ' colors button i - 1, e.g. Strecke(1) goes to btn_Spurfarbe(0). Each array needs at least
        ' six entries. Both buttons of a lane show the same pair of lane color and text color.
        For intIIIbuttonFarbe As Integer = 1 To 6
            btn_Spurfarbe(intIIIbuttonFarbe - 1).BackColor = Strecke(intIIIbuttonFarbe).Farbe
            btn_Spurfarbe(intIIIbuttonFarbe - 1).ForeColor = Strecke(intIIIbuttonFarbe).Schriftfarbe
            btn_SchriftfarbeSpur(intIIIbuttonFarbe - 1).BackColor = Strecke(intIIIbuttonFarbe).Farbe
            btn_SchriftfarbeSpur(intIIIbuttonFarbe - 1).ForeColor = Strecke(intIIIbuttonFarbe).Schriftfarbe
        Next intIIIbuttonFarbe

        ' The grid's background follows the scheme, but its text is set to black, replacing
        ' whatever the loop assigned.
        dgv_Auswertung.BackgroundColor = Farbe_Hintergrund
        dgv_Auswertung.ForeColor = Color.Black
        Me.BackColor = Farbe_Hintergrund
    End Sub

    ''' <summary>
    ''' Reads a reset list file from the data path. The first line is read and discarded; each
    ''' further line names a folder to restore from strSystemPfad into strSystemDatenPfad. Once all
    ''' lines succeed, the list file is deleted and a confirmation is shown. On a copy failure the
    ''' file is kept, so the list remains for a later run.
    ''' </summary>
    Private Sub LapTimerResetzms_auswerten_und_Verzeichnisse_kopieren()
        ' If the file cannot be opened, for example because it does not exist, control jumps to
        ' L1. L1 closes channel 1 and returns without any message.
        On Error GoTo L1
        FileOpen(1, strSystemDatenPfad & "\LapTimerReset.zms", OpenMode.Input)
        Dim strLine As String
        ' The first line is consumed before the loop and never evaluated.
        strLine = LineInput(1)
        Do While Not EOF(1)
            ' From the first loop pass on, errors go to L0 instead. If the file has only one line,
            ' L1 stays active, so a failure while deleting the file also ends silently.
            On Error GoTo L0
            strLine = LineInput(1)
            ' Because of Option Compare Text, this also matches other casings such as "ALLE;t". A
            ' matching line triggers a full recreation of the data folders instead of a per-folder
            ' copy.
            If strLine = "alle;T" Then
                'Neue Datenordner erstellen
                Call Datenpfad_erstellen_und_Dateien_kopieren()
            Else
                ' A line such as "Ordner;X" splits into a folder name and a flag. A line without a
                ' semicolon has no element 1, which raises an error that ends in L0.
                Dim arrWorte() As String = Split(strLine, ";")
                ' A flag that equals E, compared without case, copies without overwrite;
                ' My.Computer.FileSystem.CopyDirectory then raises an IOException when a target
                ' file already exists, which also leads to L0. Any other flag replaces existing
                ' files in the target.
                If arrWorte(1) <> "E" Then
                    My.Computer.FileSystem.CopyDirectory(strSystemPfad & "\" & arrWorte(0), strSystemDatenPfad & "\" & arrWorte(0), True)
                Else
                    My.Computer.FileSystem.CopyDirectory(strSystemPfad & "\" & arrWorte(0), strSystemDatenPfad & "\" & arrWorte(0), False)
                End If
            End If
        Loop
        FileClose(1)
        ' The list file is deleted only after every line has succeeded, so a completed list is
        ' processed once.
        My.Computer.FileSystem.DeleteFile(strSystemDatenPfad & "\LapTimerReset.zms")
        msgAusgabe(
        "Die ausgewählten Speicherverzeichnisse unter {ProgramData}\LapTimer wurden neu erstellt und damit auf die Ausgangseinstellungen zurückgesetzt.",
        "OKHint", "Zurücksetzen von Speicherverzeichnissen")

        Exit Sub
' A copy error closes the file and reports it; the list file is not deleted.
L0:
        FileClose(1)
        msgAusgabe("Es ist ein Fehler beim Kopieren der LapTimer-Datenverzeichnisse aufgetreten.", "OKError", "Schwerer Fehler: #0093")
        Exit Sub
' This is the silent exit path for a missing or unreadable list file.
L1:
        FileClose(1)
    End Sub

End Class
