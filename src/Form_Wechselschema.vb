' Lets the user inspect and replace a seven-digit Wechselschema and two option flags, all held in
' shared variables outside this class. Load scales and colours the form once, copies the shared
' values into the ein_ fields, and shows the current schema one digit per box in reverse order.
' Each new-entry box accepts only a single digit 0–6 not already used in another box. OK writes
' the values back and sets neuverteilung when any of the three values differs from its copy taken
' at load. Option Compare Text makes string comparisons here case-insensitive.
Option Compare Text

Public Class form_Wechselschema

    ''' <summary>
    ''' Reset on each Load and set to True only by OK, so a caller can read it after the form closes
    ''' to learn whether the schema or a flag changed.
    ''' </summary>
    Public Property neuverteilung As Boolean = False
    ''' <summary>
    ''' Stays True once the first Load has scaled the controls, so later loads of the same instance
    ''' do not shrink or grow them a second time.
    ''' </summary>
    Public Property grössenanpassung As Boolean = False
    ''' <summary>
    ''' Copies of the shared values taken at Load, so OK can detect a change.
    ''' </summary>
    Dim ein_gruppe_hintereinander As Boolean = False
    Dim ein_freie_plätze_verteilen As Boolean = False
    Dim ein_wechselschema As String

    Private Sub form_Wechselschema_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        neuverteilung = False
        If grössenanpassung = False Then
            Call Bildschirm_einstellen()
            grössenanpassung = True
        End If
        If farben > 0 Then
            Call farben_einstellen()
        End If
        ein_gruppe_hintereinander = gruppe_hintereinander
        If ein_gruppe_hintereinander Then
            chk_GruppeRennenHintereinander.Checked = True
        Else
            chk_GruppeRennenHintereinander.Checked = False
        End If
        ein_freie_plätze_verteilen = freie_plätze_verteilen
        If ein_freie_plätze_verteilen Then
            chk_Plätze_verteilen.Checked = True
        Else
            chk_Plätze_verteilen.Checked = False
        End If
        ' The schema must hold at least seven characters, or the Substring calls that follow
        ' throw.
        ein_wechselschema = wechselschema
        Call txt_neu_Eingabefelder_löschen()
        Call wechselschema_auf_Textblöcke_aufteilen()
    End Sub

    Private Sub Bildschirm_einstellen()
        ' an die Größe des Bildschirms anpassen, möglichst Groß gegenüber 1920x1032
        ' Faktoren und Breite/Höhe bestimmen
        Dim WBreite As Double = System.Windows.Forms.Screen.FromControl(Me).WorkingArea.Width
        Dim WHöhe As Double = System.Windows.Forms.Screen.FromControl(Me).WorkingArea.Height
        ' The scale factor is the smaller of the two ratios, so the layout fits both ways. For a
        ' 1366×728 working area the ratios are 0.711 and 0.705, so 0.705 is used.
        Dim faktorBreite As Double = WBreite / 1920
        Dim faktorHöhe As Double = WHöhe / 1032
        Dim faktor As Double = 0
        If faktorBreite < faktorHöhe Then
            faktor = faktorBreite
        Else
            faktor = faktorHöhe
        End If
        'Anpassung der Größe und Position der Controls des Formulars (+ Unter-Controls) 
        If faktor <> 1 Then
            For Each ctrl As Control In Me.Controls
                ctrl.Left = ctrl.Left * faktor
                ctrl.Top = ctrl.Top * faktor
                ctrl.Height = ctrl.Height * faktor
                ctrl.Width = ctrl.Width * faktor
                ' Only first-level controls get a scaled font; nested controls have only their
                ' bounds scaled.
                ctrl.Font = New Font(ctrl.Font.Name, ctrl.Font.Size * faktor)
                For Each unter_ctrl As Control In ctrl.Controls
                    unter_ctrl.Left = unter_ctrl.Left * faktor
                    unter_ctrl.Top = unter_ctrl.Top * faktor
                    unter_ctrl.Height = unter_ctrl.Height * faktor
                    unter_ctrl.Width = unter_ctrl.Width * faktor
                Next
            Next
        End If
        ' Anpassung der Größe und Position des Formulars
        Me.Width = Me.Width * faktor
        Me.Height = Me.Height * faktor
        ' Centres the resized form within the working area of its screen.
        Me.Left = Screen.FromControl(Me).WorkingArea.Left + (WBreite - Me.Width) / 2
        Me.Top = Screen.FromControl(Me).WorkingArea.Top + (WHöhe - Me.Height) / 2
    End Sub

    Private Sub farben_einstellen()
        ' Walks two levels of controls. Every control first gets the general colours, then
        ' buttons, combo boxes and text boxes override them with their own pairs.
        For Each ctrl As Control In Me.Controls
            ctrl.BackColor = Farbe_Hintergrund
            ctrl.ForeColor = Farbe_Vordergrund
            If TypeOf ctrl Is Button Then
                ctrl.BackColor = Farbe_ButtonHintergrund
                ctrl.ForeColor = Farbe_ButtonVordergrund
            End If
            If TypeOf (ctrl) Is ComboBox Then
                ctrl.BackColor = Farbe_TextHintergrund
                ctrl.ForeColor = Farbe_TextVordergrund
            End If
            If TypeOf (ctrl) Is TextBox Then
                ctrl.BackColor = Farbe_TextHintergrund
                ctrl.ForeColor = Farbe_TextVordergrund
            End If
            For Each Unterctrl As Control In ctrl.Controls
                Unterctrl.BackColor = Farbe_Hintergrund
                Unterctrl.ForeColor = Farbe_Vordergrund
                If TypeOf Unterctrl Is Button Then
                    Unterctrl.BackColor = Farbe_ButtonHintergrund
                    Unterctrl.ForeColor = Farbe_ButtonVordergrund
                End If
                If TypeOf (Unterctrl) Is ComboBox Then
                    Unterctrl.BackColor = Farbe_TextHintergrund
                    Unterctrl.ForeColor = Farbe_TextVordergrund
                End If
                If TypeOf (Unterctrl) Is TextBox Then
                    Unterctrl.BackColor = Farbe_TextHintergrund
                    Unterctrl.ForeColor = Farbe_TextVordergrund
                End If
            Next
        Next
        Me.BackColor = Farbe_Hintergrund
    End Sub

    Private Sub txt_neu_Eingabefelder_löschen()
        txt_neu_1.Text = ""
        txt_neu_2.Text = ""
        txt_neu_3.Text = ""
        txt_neu_4.Text = ""
        txt_neu_5.Text = ""
        txt_neu_6.Text = ""
        txt_neu_7.Text = ""
    End Sub

    ''' <summary>
    ''' Box n shows the character at index 7−n, so the leftmost character of the schema appears in
    ''' box 7.
    ''' </summary>
    Private Sub wechselschema_auf_Textblöcke_aufteilen()
        txt_alt_1.Text = ein_wechselschema.Substring(6, 1)
        txt_alt_2.Text = ein_wechselschema.Substring(5, 1)
        txt_alt_3.Text = ein_wechselschema.Substring(4, 1)
        txt_alt_4.Text = ein_wechselschema.Substring(3, 1)
        txt_alt_5.Text = ein_wechselschema.Substring(2, 1)
        txt_alt_6.Text = ein_wechselschema.Substring(1, 1)
        txt_alt_7.Text = ein_wechselschema.Substring(0, 1)
    End Sub

    Private Sub btn_Standardschema_Click(sender As Object, e As EventArgs) Handles btn_Standardschema.Click
        ' The boxes are cleared first; otherwise, filling them one at a time could hit a digit
        ' still sitting in another box, and the duplicate check would show a message and empty the
        ' box.
        Call txt_neu_Eingabefelder_löschen()
        ' Using the same mapping, box 1 gets "1", box 4 gets "0" and box 7 gets "6". OK later
        ' rebuilds the same "6420531".
        Dim standardschema As String = "6420531"
        txt_neu_1.Text = standardschema.Substring(6, 1)
        txt_neu_2.Text = standardschema.Substring(5, 1)
        txt_neu_3.Text = standardschema.Substring(4, 1)
        txt_neu_4.Text = standardschema.Substring(3, 1)
        txt_neu_5.Text = standardschema.Substring(2, 1)
        txt_neu_6.Text = standardschema.Substring(1, 1)
        txt_neu_7.Text = standardschema.Substring(0, 1)
    End Sub

    Private Sub txt_neu_TextChanged(sender As Object, e As EventArgs) Handles txt_neu_7.TextChanged, txt_neu_6.TextChanged, txt_neu_5.TextChanged, txt_neu_4.TextChanged, txt_neu_3.TextChanged, txt_neu_2.TextChanged, txt_neu_1.TextChanged
        Dim txt_Wert As String = sender.text
        ' Anything other than one digit 0–6 is erased, including multi-character text. An empty
        ' box also lands here, so empty boxes never count as duplicates.
        If txt_Wert <> "0" And txt_Wert <> "1" And txt_Wert <> "2" And txt_Wert <> "3" And txt_Wert <> "4" And txt_Wert <> "5" And txt_Wert <> "6" Then
            sender.text = ""
        Else
            Dim bereits_vorhanden As Boolean = False
            ' txt_Wert is reused to hold the sender's own box number, so the checks below skip
            ' comparing the box with itself.
            If sender.Equals(txt_neu_1) Then txt_Wert = "1"
            If sender.Equals(txt_neu_2) Then txt_Wert = "2"
            If sender.Equals(txt_neu_3) Then txt_Wert = "3"
            If sender.Equals(txt_neu_4) Then txt_Wert = "4"
            If sender.Equals(txt_neu_5) Then txt_Wert = "5"
            If sender.Equals(txt_neu_6) Then txt_Wert = "6"
            If sender.Equals(txt_neu_7) Then txt_Wert = "7"
            ' If box 1 already holds "3" and "3" is typed into box 4, this comparison matches: the
            ' message appears and box 4 is emptied.
            If txt_Wert <> "1" And sender.text = txt_neu_1.Text Then
                bereits_vorhanden = True
            End If
            If txt_Wert <> "2" And sender.text = txt_neu_2.Text Then
                bereits_vorhanden = True
            End If
            If txt_Wert <> "3" And sender.text = txt_neu_3.Text Then
                bereits_vorhanden = True
            End If
            If txt_Wert <> "4" And sender.text = txt_neu_4.Text Then
                bereits_vorhanden = True
            End If
            If txt_Wert <> "5" And sender.text = txt_neu_5.Text Then
                bereits_vorhanden = True
            End If
            If txt_Wert <> "6" And sender.text = txt_neu_6.Text Then
                bereits_vorhanden = True
            End If
            If txt_Wert <> "7" And sender.text = txt_neu_7.Text Then
                bereits_vorhanden = True
            End If
            If bereits_vorhanden Then
                Call msgAusgabe("Nummer bereits im Wechselschema vorhanden", "OKHint", "Hinweis")
                sender.text = ""
            End If
        End If
    End Sub

    Private Sub btn_Eingaben_löschen_Click(sender As Object, e As EventArgs) Handles btn_Eingaben_löschen.Click
        Call txt_neu_Eingabefelder_löschen()
    End Sub

    Private Sub btn_OK_Click(sender As Object, e As EventArgs) Handles btn_OK.Click
        Dim txt_als_vorgabe As Boolean = False
        ' OK accepts only two states: all boxes empty, which keeps the current schema, or all
        ' seven filled. A partly filled schema is refused.
        If txt_neu_1.Text = "" And txt_neu_2.Text = "" And txt_neu_3.Text = "" And txt_neu_4.Text = "" And txt_neu_5.Text = "" And txt_neu_6.Text = "" And txt_neu_7.Text = "" Then
            txt_als_vorgabe = True
        End If
        If txt_neu_1.Text <> "" And txt_neu_2.Text <> "" And txt_neu_3.Text <> "" And txt_neu_4.Text <> "" And txt_neu_5.Text <> "" And txt_neu_6.Text <> "" And txt_neu_7.Text <> "" Then
            txt_als_vorgabe = True
        End If

        If txt_als_vorgabe = False Then
            Call msgAusgabe("Wechselschema bitte vollständig ausfüllen oder Eingaben löschen.", "OKError", "unvollständiges Wechselschema")
        Else
            If chk_GruppeRennenHintereinander.Checked Then
                gruppe_hintereinander = True
            Else
                gruppe_hintereinander = False
            End If
            If chk_Plätze_verteilen.Checked Then
                freie_plätze_verteilen = True
            Else
                freie_plätze_verteilen = False
            End If
            ' Testing box 1 is enough, because the checks above guarantee that all boxes are
            ' either empty or filled.
            If txt_neu_1.Text <> "" Then
                ' Reverses the display mapping: box 7 supplies the first character and box 1 the
                ' last.
                wechselschema = txt_neu_7.Text + txt_neu_6.Text + txt_neu_5.Text + txt_neu_4.Text + txt_neu_3.Text + txt_neu_2.Text + txt_neu_1.Text
            End If
            ' Any difference from the values copied at Load sets neuverteilung; leaving everything
            ' unchanged keeps it False.
            If ein_gruppe_hintereinander <> gruppe_hintereinander Or
               ein_wechselschema <> wechselschema Or
               ein_freie_plätze_verteilen <> freie_plätze_verteilen Then
                neuverteilung = True
            End If
            Me.Close()
        End If
    End Sub

    Private Sub btn_Hilfe_Schema_Click(sender As Object, e As EventArgs) Handles btn_Hilfe_Schema.Click
        ' The help form reads this path when it is shown modally, so the path must be set before
        ' ShowDialog.
        form_Hilfe.Hilfetextname = "Hilfetexte/Hilfetext_Wechselschema.txt"
        form_Hilfe.ShowDialog()
    End Sub

    Private Sub btn_Hilfe_Gruppen_Click(sender As Object, e As EventArgs) Handles btn_Hilfe_Gruppen.Click
        ' Same pattern as the schema help button, with the text on fixed groups.
        form_Hilfe.Hilfetextname = "Hilfetexte/Hilfetext_festeGruppen.txt"
        form_Hilfe.ShowDialog()
    End Sub

End Class
