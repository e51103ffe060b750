' Shows one best-time record read-only, and when Art is "S" or "F" lets the user edit it and
' writes the changes back into the passed Bestzeit object on OK. Load fills the fields from
' Bestzeit, may switch to the split hour/minute/second/millisecond inputs, scales the layout to
' the screen and applies the configured colours. The caller must set Bestzeit (and Art and
' Überschrift) before the form loads, because Load reads them directly. With Option Compare Text,
' the Art comparisons ignore case, so "s" works like "S".
Option Compare Text

Public Class form_Bestzeit_Schnellanzeige
    Public Property grössenanpassung As Boolean = False
    Public Property Überschrift As String
    Public Property Art As String = ""
    Public Property Bestzeit As kl_Bestzeiten
    ''' <summary>
    ''' Set by textfelder_prüfen and read by btn_OK_Click to decide whether the edited time is kept.
    ''' </summary>
    Dim ungültig As Boolean = False
    ''' <summary>
    ''' Formular laden
    ''' Felder füllen, positionieren, Farben aktualisieren.
    ''' </summary>
    Private Sub form_Bestzeit_Schnellanzeige_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Label6.Text = Startscripte.Basis_Name & ":"
        lbl_Überschrift.Text = Überschrift
        txt_Datum.Text = Bestzeit.Datum
        txt_Fahrer.Text = Bestzeit.Fahrername
        txt_Fahrzeug.Text = Bestzeit.Fahrzeugname
        txt_Spur.Text = Bestzeit.Spurnummer.ToString
        ' Read-only mode shows the formatted time in a single field; edit mode hides it and uses
        ' the four component fields instead.
        txt_Zeit.Text = Startscripte.zeitausgabe_aufbereiten(Bestzeit.Zeit)
        btn_abbrechen.Visible = False

        txt_Datum.ReadOnly = True
        txt_Fahrer.ReadOnly = True
        txt_Fahrzeug.ReadOnly = True
        txt_Datum.ReadOnly = True
        txt_Spur.ReadOnly = True
        txt_Zeit.ReadOnly = True

        txt_std.Visible = False
        txt_min.Visible = False
        txt_sec.Visible = False
        txt_milli.Visible = False

        lbl_std.Visible = False
        lbl_min.Visible = False
        lbl_sec.Visible = False
        lbl_milli.Visible = False
        txt_Zeit.Visible = True

        ' In "S" mode everything except the lane is editable; in "F" mode everything except the
        ' vehicle is editable.
        If Art = "S" Then
            Bearbeitungsfelder_einstellen()
            txt_Spur.ReadOnly = True
        End If

        ' Formularregion: Fahrzeug
        If Art = "F" Then
            Bearbeitungsfelder_einstellen()
            txt_Fahrzeug.ReadOnly = True
        End If


        ' Scaling runs only while this flag is False and then sets it, so a caller can set it True
        ' beforehand to skip scaling, and a repeated call does not shrink the layout again.
        If grössenanpassung = False Then
            Bildschirm_einstellen()
            grössenanpassung = True
        End If

        If Startscripte.farben > 0 Then farben_einstellen()

    End Sub

    Private Sub Bearbeitungsfelder_einstellen()
        txt_Zeit.Visible = False
        txt_Fahrer.ReadOnly = False
        txt_Fahrzeug.ReadOnly = False
        txt_Datum.ReadOnly = False
        txt_Spur.ReadOnly = False
        btn_abbrechen.Visible = True
        txt_std.Visible = True
        txt_min.Visible = True
        txt_sec.Visible = True
        txt_milli.Visible = True

        lbl_std.Visible = True
        lbl_min.Visible = True
        lbl_sec.Visible = True
        lbl_milli.Visible = True

        ' Splits the stored TimeSpan into its components so btn_OK_Click can rebuild it from the
        ' same four fields.
        txt_std.Text = Bestzeit.Zeit.Hours.ToString
        txt_min.Text = Bestzeit.Zeit.Minutes.ToString
        txt_sec.Text = Bestzeit.Zeit.Seconds.ToString
        txt_milli.Text = Bestzeit.Zeit.Milliseconds.ToString
    End Sub

    Private Sub Bildschirm_einstellen()
        Dim screenX As Double = Screen.FromControl(Me).WorkingArea.Width
        Dim screenY As Double = Screen.FromControl(Me).WorkingArea.Height
        ' The layout is designed for a 1920×1032 working area, and taking the smaller ratio keeps
        ' the form on screen. Example: 1366×728 gives x≈0.711 and y≈0.705, so r≈0.705 and a
        ' control at Left 100 moves to about 71.
        Dim x As Double = screenX / 1920
        Dim y As Double = screenY / 1032
        Dim r As Double = 0

        ' Ermittle den kleineren Ratio (kleineren Faktor)
        If x < y Then
            r = x
        Else
            r = y
        End If

        ' On a working area of exactly the design size r is 1, so nothing is changed.
        If r <> 1 Then
            ' elemente durchgehen
            For Each ctrl As Control In Me.Controls
                ' Linke obere Ecke
                ctrl.Left *= r
                ctrl.Top *= r

                ' Größe anpassen
                ctrl.Height *= r
                ctrl.Width *= r

                ' Schrift passend anpassen
                ctrl.Font = New Drawing.Font(ctrl.Font.Name, CSng(ctrl.Font.Size * r), ctrl.Font.Style)
            Next

            ' Fensterbreite anpassen
            Me.Width *= r
            Me.Height *= r

            ' Mittig positionieren
            Me.Left = Screen.FromControl(Me).WorkingArea.Left + ((screenX - Me.Width) / 2)
            Me.Top = Screen.FromControl(Me).WorkingArea.Top + ((screenY - Me.Height) / 2)
        End If
    End Sub
    ''' <summary>
    ''' Allgemeine Farbanpassung laut der Definition in
    ''' den Programemoptionen (Farben)
    ''' </summary>
    Private Sub farben_einstellen()
        ' Only direct children of the form are recoloured. Each control first gets the base
        ' colours, and then buttons, text boxes and combo boxes get their own colours on top.
        For Each element As Control In Me.Controls
            ' Standard
            element.BackColor = Startscripte.Farbe_Hintergrund
            element.ForeColor = Startscripte.Farbe_Vordergrund

            ' Buttons
            If TypeOf element Is Button Then
                element.BackColor = Startscripte.Farbe_ButtonHintergrund
                element.ForeColor = Startscripte.Farbe_ButtonVordergrund
            End If

            ' TextBoxen
            If TypeOf element Is TextBox Then
                element.BackColor = Startscripte.Farbe_TextHintergrund
                element.ForeColor = Startscripte.Farbe_TextVordergrund
            End If

            ' ComboBoxen
            If TypeOf element Is ComboBox Then
                element.BackColor = Startscripte.Farbe_TextHintergrund
                element.ForeColor = Startscripte.Farbe_TextVordergrund
            End If

        Next

        ' Formular
        Me.BackColor = Startscripte.Farbe_Hintergrund
    End Sub

    ''' <summary>
    ''' Eingabefeld für Zeiten
    ''' </summary>
    Private Sub zahleneingabe_Keypress(sender As Object, e As KeyPressEventArgs) Handles txt_Zeit.KeyPress, txt_std.KeyPress, txt_min.KeyPress, txt_sec.KeyPress, txt_milli.KeyPress
        Dim KeyAsc As Integer = Asc(e.KeyChar)
        ' Only the digits 0–9 (codes 48–57) and Backspace (8) get through; every other key is
        ' swallowed.
        If (KeyAsc < 48 OrElse KeyAsc > 57) AndAlso KeyAsc <> 8 Then
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Prüfen ob die Zeit stimmt und in den zulässigen Grenzen liegt
    ''' </summary>
    Private Sub textfelder_prüfen()
        ' Reset first, so an earlier failed check does not block a later corrected entry.
        ungültig = False

        If Val(txt_std.Text) < 0 Or Val(txt_std.Text) > 23 Then ungültig = True
        If Val(txt_min.Text) < 0 Or Val(txt_min.Text) > 59 Then ungültig = True
        If Val(txt_sec.Text) < 0 Or Val(txt_sec.Text) > 59 Then ungültig = True

        If ungültig = True Then
            msgAusgabe("Ungültige Zeitwerte werden nicht übernommen! (Std 0-23, Min 0-59, Sek 0-59)",
                       "OKError",
                       "Fehler bei der Zeiteingabe")
        End If
    End Sub
    ''' <summary>
    ''' Formular Bestätigen und übergenen
    ''' </summary>
    Private Sub btn_OK_Click(sender As Object, e As EventArgs) Handles btn_OK.Click
        If Art = "S" Or Art = "F" Then
            ' These fields are saved before the time is checked, so they change even when the time
            ' entry is rejected.
            Bestzeit.Datum = txt_Datum.Text
            Bestzeit.Fahrername = txt_Fahrer.Text
            Bestzeit.Fahrzeugname = txt_Fahrzeug.Text
            Bestzeit.Spurnummer = Val(txt_Spur.Text)
            textfelder_prüfen()
            ' Days are fixed at 0, and Val's results are converted to integers. Example: 0, 1, 23,
            ' 450 gives 1 min 23.450 s. If the check failed, the old Zeit stays.
            If Not ungültig Then Bestzeit.Zeit = New TimeSpan(0, Val(txt_std.Text), Val(txt_min.Text), Val(txt_sec.Text), Val(txt_milli.Text))
        End If
    End Sub

End Class
