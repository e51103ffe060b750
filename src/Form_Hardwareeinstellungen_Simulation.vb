' Lets the user assign keyboard keys to 45 sensor events shown in the list view lsv_Sensoren, then
' writes the chosen keys back to the shared array Taste_Sensorart. On load the form is scaled to
' the screen once, recoloured if a colour scheme is set, filled from analog_Sensorart and
' Taste_Sensorart, and power on track 0 is switched on. Keys are handled at form level: the arrow
' keys move the selection, and other keys edit the key column of the selected row. Button2 saves
' rows 6 to 44 and closes, while Button1 closes without saving.
Option Compare Text

Public Class form_Hardwareeinstellungen_Simulation
    ''' <summary>
    ''' Set after the first scaling so that a repeated Load on the same instance does not multiply
    ''' the sizes a second time.
    ''' </summary>
    Property grössenanpassung As Boolean = False

    Private Sub form_Hardwareeinstellungen_Simulation_Load(sender As Object, e As EventArgs) Handles Me.Load
        If grössenanpassung = False Then
            Bildschirm_einstellen()
            grössenanpassung = True
        End If

        If farben > 0 Then
            farben_einstellen()
        End If

        Werte_für_Einstellungsfenster_übernehmen()

        Call bahnstrom(0, "ein")  'Spannung auf Bahn 0 einschalten
    End Sub

    Private Sub Bildschirm_einstellen()
        Dim b As Double = Screen.FromControl(Me).WorkingArea.Width
        Dim h As Double = Screen.FromControl(Me).WorkingArea.Height
        ' The layout is designed for a 1920 x 1032 working area. The smaller factor is taken so
        ' the form fits both ways and keeps its proportions. For example, 1280 x 1024 gives 0.667
        ' and 0.992, so 0.667 is used.
        Dim Faktor_Breite As Double = b / 1920
        Dim Faktor_Höhe As Double = h / 1032
        Dim Faktor As Double = 0
        If Faktor_Breite < Faktor_Höhe Then
            Faktor = Faktor_Breite
        Else
            Faktor = Faktor_Höhe
        End If

        ' Only direct children of the form are scaled here, not controls nested inside containers.
        For Each x As Control In Me.Controls
            x.Left = x.Left * Faktor
            x.Top = x.Top * Faktor
            x.Height = x.Height * Faktor
            x.Width = x.Width * Faktor
            x.Font = New Font(x.Font.Name, x.Font.Size * Faktor)
        Next

        ' List view columns are not controls, so their widths are scaled separately.
        For x As Integer = 0 To lsv_Sensoren.Columns.Count - 1
            lsv_Sensoren.Columns(x).Width = lsv_Sensoren.Columns(x).Width * Faktor
        Next

        Me.Width = Me.Width * Faktor
        Me.Height = Me.Height * Faktor
        ' Centres the scaled form inside the working area, using the unscaled b and h measured
        ' above.
        Me.Left = Screen.FromControl(Me).WorkingArea.Left + (b - Me.Width) / 2
        Me.Top = Screen.FromControl(Me).WorkingArea.Top + (h - Me.Height) / 2
    End Sub

    Private Sub farben_einstellen()
        For Each steuerelement As Control In Me.Controls
            steuerelement.BackColor = Farbe_Hintergrund
            steuerelement.ForeColor = Farbe_Vordergrund
            ' Buttons get their own colours, which override the general colours set just before.
            If TypeOf steuerelement Is Button Then
                steuerelement.BackColor = Farbe_ButtonHintergrund
                steuerelement.ForeColor = Farbe_ButtonVordergrund
            End If
        Next
        Me.BackColor = Farbe_Hintergrund
    End Sub

    Private Sub Werte_für_Einstellungsfenster_übernehmen()
        lsv_Sensoren.Items.Clear()

        ' Builds 45 rows, indices 0 to 44. Column 1 comes from analog_Sensorart shifted by one (x
        ' + 1). Column 2 shows the assigned key as a character, and 0 means no key.
        For x As Integer = 0 To 44 Step 1
            lsv_Sensoren.Items.Add("")
            lsv_Sensoren.Items(x).SubItems.Add(analog_Sensorart(x + 1))
            If Taste_Sensorart(x) = 0 Then
                lsv_Sensoren.Items(x).SubItems.Add("")
            Else
                lsv_Sensoren.Items(x).SubItems.Add(Chr(Taste_Sensorart(x)))
            End If
        Next
    End Sub

    Private Sub form_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        Dim kennung As Boolean = False
        Dim wert As Integer = 0
        txt_verstecktes_Eingabefeld.Text = ""

        If lsv_Sensoren.SelectedItems.Count > 0 Then
            If e.KeyCode = Keys.Down Then 'Cursor-Runter-Taste gedrückt? 
                wert = lsv_Sensoren.SelectedIndices(0) 'aktuellen Listenindex auslesen, eins erhöhen und den neuen Eintrag markieren
                lsv_Sensoren.Items(wert).Selected = False
                wert = wert + 1
                ' At the last row, Down keeps the selection where it is instead of running past
                ' the end.
                If wert > lsv_Sensoren.Items.Count - 1 Then
                    wert = lsv_Sensoren.Items.Count - 1
                End If
                If wert <= lsv_Sensoren.Items.Count - 1 Then
                    lsv_Sensoren.Items(wert).Selected = True
                End If
                kennung = True
            End If
            If e.KeyCode = Keys.Up Then 'Cursor-Hoch-Taste gedrückt?
                wert = lsv_Sensoren.SelectedIndices(0) 'aktuellen Listenindex auslesen, eins verringern und den neuen Eintrag markieren
                lsv_Sensoren.Items(wert).Selected = False
                wert = wert - 1
                If wert < 0 Then
                    wert = 0
                End If
                If wert >= 0 Then
                    lsv_Sensoren.Items(wert).Selected = True
                End If
                kennung = True
            End If

            If kennung = False Then
                ' The first six rows (lap counting) are locked, matching the range that Button2
                ' saves.
                If lsv_Sensoren.SelectedIndices(0) < 6 Then
                    msgAusgabe("Die Rundenzähl-Tasten können nicht geändert werden.", "OKHint", "Hinweis")
                Else
                    If e.KeyCode = Keys.Delete Or e.KeyCode = Keys.Back Or e.KeyCode = Keys.Space Then
                        lsv_Sensoren.Items(lsv_Sensoren.SelectedIndices(0)).SubItems(2).Text = ""
                    End If
                    ' KeyCode values 48 to 90 equal the ASCII codes of the digits and the
                    ' upper-case letters, so Chr(65) gives "A". The duplicate check covers all 45
                    ' rows, including the selected one, so a key already on this row is also
                    ' reported.
                    If e.KeyCode > 47 And e.KeyCode < 91 Then
                        For x As Integer = 0 To 44
                            If Chr(e.KeyCode) = lsv_Sensoren.Items(x).SubItems(2).Text Then
                                kennung = True
                            End If
                        Next
                        If kennung = True Then
                            msgAusgabe("Die Taste ist schon einem Event zugeordnet.", "OKHint", "Hinweis")
                        Else
                            lsv_Sensoren.Items(lsv_Sensoren.SelectedIndices(0)).SubItems(2).Text = Chr(e.KeyCode)
                        End If
                    End If
                End If
            End If
        End If
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        'Übernahme der neuen Werte in das Sensorfeld
        For x As Integer = 6 To 44 Step 1 'Die ersten 6 Sensoren können nicht geändert werden
            ' Asc reverses the Chr used when filling the list. An empty cell is stored as 0,
            ' meaning unassigned.
            If lsv_Sensoren.Items(x).SubItems(2).Text <> "" Then
                Taste_Sensorart(x) = Asc(lsv_Sensoren.Items(x).SubItems(2).Text)
            Else
                Taste_Sensorart(x) = 0
            End If
        Next

        Me.Close()
    End Sub

    Private Sub lsv_Sensoren_gotfocus(sender As Object, e As EventArgs) Handles lsv_Sensoren.GotFocus
        ' Moves focus off the list view into the hidden text box, which form_KeyDown empties on
        ' every key press.
        txt_verstecktes_Eingabefeld.Text = ""
        txt_verstecktes_Eingabefeld.Focus()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Closes without copying the list back, so any edits are discarded.
        Me.Close()
    End Sub
End Class
