' Lets the user set the chaos penalty time and pick which drivers it applies to, exchanging both
' values with form_Rennbildschirm. On load the form is scaled once to the screen, colours are
' applied when farben is above 0, and the penalty time from aktuelles_Rennen and the flags in
' form_Rennbildschirm.strafcheckbox(1..6) are copied into the controls. Only the checkboxes for
' lanes 1 to Anzahl_Spuren are shown, each labelled with that lane's driver name. Clicking
' btn_Strafzeiten_aus writes the time and all six flags back, makes the race screen's penalty
' button visible and enabled again, and closes the form.
Imports System.Windows.Forms

Public Class form_Strafzeiten

    ''' <summary>
    ''' Guards the scaling so Bildschirm_einstellen runs only once per instance; a second Load on
    ''' the same instance would otherwise multiply sizes by faktor again.
    ''' </summary>
    Public Property grössenanpassung As Boolean = False

    Private Sub form_Strafzeiten_load(sender As Object, e As EventArgs) Handles MyBase.Load
        If grössenanpassung = False Then
            Bildschirm_einstellen()
            grössenanpassung = True
        End If
        If farben > 0 Then
            farben_einstellen()     'Design anpassen
        End If
        txt_Chaosstrafzeit.Text = aktuelles_Rennen.Chaosstrafzeit.ToString
        ' All six are hidden first so the loop below can show only the lanes in use; a lane count
        ' above 6 matches no Case and gets no checkbox.
        chk_Fahrer1.Visible = False : chk_Fahrer2.Visible = False : chk_Fahrer3.Visible = False : chk_Fahrer4.Visible = False
        chk_Fahrer5.Visible = False : chk_Fahrer6.Visible = False
        ' Flags for hidden checkboxes are loaded too, so a selection for an unused lane is written
        ' back unchanged on close.
        If form_Rennbildschirm.strafcheckbox(1) = True Then chk_Fahrer1.Checked = True Else chk_Fahrer1.Checked = False
        If form_Rennbildschirm.strafcheckbox(2) = True Then chk_Fahrer2.Checked = True Else chk_Fahrer2.Checked = False
        If form_Rennbildschirm.strafcheckbox(3) = True Then chk_Fahrer3.Checked = True Else chk_Fahrer3.Checked = False
        If form_Rennbildschirm.strafcheckbox(4) = True Then chk_Fahrer4.Checked = True Else chk_Fahrer4.Checked = False
        If form_Rennbildschirm.strafcheckbox(5) = True Then chk_Fahrer5.Checked = True Else chk_Fahrer5.Checked = False
        If form_Rennbildschirm.strafcheckbox(6) = True Then chk_Fahrer6.Checked = True Else chk_Fahrer6.Checked = False
        Dim t As Integer = aktuelles_Rennen.Anzahl_Spuren
        For zeile = 1 To t
            Select Case zeile
                Case 1 : chk_Fahrer1.Visible = True : chk_Fahrer1.Text = Rennen(zeile).Fahrer.Name
                Case 2 : chk_Fahrer2.Visible = True : chk_Fahrer2.Text = Rennen(zeile).Fahrer.Name
                Case 3 : chk_Fahrer3.Visible = True : chk_Fahrer3.Text = Rennen(zeile).Fahrer.Name
                Case 4 : chk_Fahrer4.Visible = True : chk_Fahrer4.Text = Rennen(zeile).Fahrer.Name
                Case 5 : chk_Fahrer5.Visible = True : chk_Fahrer5.Text = Rennen(zeile).Fahrer.Name
                Case 6 : chk_Fahrer6.Visible = True : chk_Fahrer6.Text = Rennen(zeile).Fahrer.Name
            End Select
        Next
        btn_Strafzeiten_aus.Select()  'damit Fehlerbutton bei Eingabe nicht eine Taste noch mal erkennt
    End Sub

#Region "für alle Programme gleich"

    Private Sub Bildschirm_einstellen()  'Dimensionen anpassen - Grundeinsteleung auf 1920 * 1032
        Dim screenwidth, screenheight As Double
        screenwidth = Screen.FromControl(Me).WorkingArea.Width
        screenheight = Screen.FromControl(Me).WorkingArea.Height
        Dim breite, hoehe As Double
        ' The smaller of the two ratios keeps the layout inside both dimensions and keeps its
        ' proportions, e.g. a 1600 x 900 working area gives breite 0.833 and hoehe 0.872, so
        ' faktor is 0.833.
        breite = screenwidth / 1920 : hoehe = screenheight / 1032  'Umrechnungsfaktor ermitteln
        Dim faktor As Double = 0  'hier wird Vergrößerungsfaktor berechnet
        If breite < hoehe Then faktor = breite Else faktor = hoehe
        ' A factor of exactly 1 only occurs on a 1920 x 1032 working area; centring below still
        ' runs in every case.
        If faktor <> 1 Then    'wenn 1 keine Größenänderung nötig
            grp_ChaosStrafzeiten.Width = grp_ChaosStrafzeiten.Width * faktor
            grp_ChaosStrafzeiten.Height = grp_ChaosStrafzeiten.Height * faktor
            grp_ChaosStrafzeiten.Left = grp_ChaosStrafzeiten.Left * faktor
            grp_ChaosStrafzeiten.Top = grp_ChaosStrafzeiten.Top * faktor
            grp_ChaosStrafzeiten.Font = New System.Drawing.Font(grp_ChaosStrafzeiten.Font.Name, grp_ChaosStrafzeiten.Font.Size * faktor)

            ' Checkboxes inside the group box are only moved, not resized, and neither are the
            ' text box and the label below.
            For Each ctrl As Control In grp_ChaosStrafzeiten.Controls
                If TypeOf ctrl Is CheckBox Then   'Checkboxen anpassen
                    ctrl.Left = ctrl.Left * faktor
                    ctrl.Top = ctrl.Top * faktor
                End If
            Next
            btn_Strafzeiten_aus.Width = btn_Strafzeiten_aus.Width * faktor
            btn_Strafzeiten_aus.Height = btn_Strafzeiten_aus.Height * faktor
            btn_Strafzeiten_aus.Top = btn_Strafzeiten_aus.Top * faktor
            btn_Strafzeiten_aus.Left = btn_Strafzeiten_aus.Left * faktor
            txt_Chaosstrafzeit.Top = txt_Chaosstrafzeit.Top * faktor
            txt_Chaosstrafzeit.Left = txt_Chaosstrafzeit.Left * faktor
            lbl_Strafzeit.Top = lbl_Strafzeit.Top * faktor
            lbl_Strafzeit.Left = lbl_Strafzeit.Left * faktor
        End If

        ' Startposition des Forms anpassen auf Bildschirmmitte
        Me.Left = Screen.FromControl(Me).WorkingArea.Left + (screenwidth - Me.Width) / 2
        Me.Top = Screen.FromControl(Me).WorkingArea.Top + (screenheight - Me.Height) / 2
    End Sub

    Private Sub farben_einstellen()
        Dim thisControl As Control
        ' Colours reach only top-level controls and their direct children; deeper nesting keeps
        ' its colours.
        For Each thisControl In Me.Controls   'alle Buttons und die Labels darauf
            thisControl.BackColor = Farbe_Hintergrund
            thisControl.ForeColor = Farbe_Vordergrund
            If TypeOf thisControl Is Button Then
                thisControl.BackColor = Farbe_ButtonHintergrund
                thisControl.ForeColor = Farbe_ButtonVordergrund
            End If
            'jetzt die Strafcheckboxen
            For Each neuesControl As Control In thisControl.Controls
                neuesControl.BackColor = Farbe_Hintergrund
                neuesControl.ForeColor = Farbe_Vordergrund
                If TypeOf neuesControl Is Button Then
                    neuesControl.BackColor = Farbe_ButtonHintergrund
                    neuesControl.ForeColor = Farbe_ButtonVordergrund
                End If
                ' Text colours are set only at this nested level, so a TextBox placed directly on
                ' the form keeps the general colours.
                If TypeOf neuesControl Is TextBox Then
                    neuesControl.BackColor = Farbe_TextHintergrund
                    neuesControl.ForeColor = Farbe_TextVordergrund
                End If
            Next
        Next
        Me.BackColor = Farbe_Hintergrund
    End Sub

#End Region
    Sub btn_Strafzeiten_aus_Click(sender As Object, e As EventArgs) Handles btn_Strafzeiten_aus.Click
        ' Val reads only the leading number of the text, so "12s" gives 12 and "abc" gives 0;
        ' negative values are then raised to 0.
        form_Rennbildschirm.strafzeit = Val(Me.txt_Chaosstrafzeit.Text)
        If form_Rennbildschirm.strafzeit < 0 Then form_Rennbildschirm.strafzeit = 0
        ' Each flag simply mirrors its checkbox, including hidden ones, whose state was loaded
        ' from the same array.
        If chk_Fahrer1.Checked = True Then form_Rennbildschirm.strafcheckbox(1) = True Else form_Rennbildschirm.strafcheckbox(1) = False
        If chk_Fahrer2.Checked = True Then form_Rennbildschirm.strafcheckbox(2) = True Else form_Rennbildschirm.strafcheckbox(2) = False
        If chk_Fahrer3.Checked = True Then form_Rennbildschirm.strafcheckbox(3) = True Else form_Rennbildschirm.strafcheckbox(3) = False
        If chk_Fahrer4.Checked = True Then form_Rennbildschirm.strafcheckbox(4) = True Else form_Rennbildschirm.strafcheckbox(4) = False
        If chk_Fahrer5.Checked = True Then form_Rennbildschirm.strafcheckbox(5) = True Else form_Rennbildschirm.strafcheckbox(5) = False
        If chk_Fahrer6.Checked = True Then form_Rennbildschirm.strafcheckbox(6) = True Else form_Rennbildschirm.strafcheckbox(6) = False
        ' The race screen's penalty button is made visible and enabled again before this form
        ' closes.
        form_Rennbildschirm.btn_Strafzeiten.Visible = True : form_Rennbildschirm.btn_Strafzeiten.Enabled = True
        Me.Close()  'schließen dieses Forms
    End Sub

End Class
