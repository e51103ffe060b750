''' <summary>
''' Shows a progress bar that advances by 10 on each timer tick and closes the dialog once the count
''' passes 100. Loading resets the bar and counter and starts the timer. Separate routines scale
''' controls and fonts to the screen's working area and apply the shared color settings.
''' </summary>
Public Class dlg_AT_Start_Wartebalken


    ''' <summary>
    ''' The Load handler resets this counter and the tick handler advances it. At 10 per tick it
    ''' reaches 100 on the tenth tick, and the eleventh tick closes the dialog.
    ''' </summary>
    Dim fortschritt As Integer = 0

    Private Sub form_AT_Start_Wartebalken_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        prb_Wartebalken_AT_Start.Value = 0
        fortschritt = 0
        tmr_Wartebalken.Enabled = True
    End Sub

    Private Sub Bildschirm_einstellen()
        Dim Bildschirmbreite As Double = Screen.FromControl(Me).WorkingArea.Width
        Dim Bildschirmhoehe As Double = Screen.FromControl(Me).WorkingArea.Height
        Dim f_breite As Double = Bildschirmbreite / 1920
        Dim f_hoehe As Double = Bildschirmhoehe / 1032
        Dim faktor As Double = 0

        ' The smaller ratio keeps the proportions. For example, a 1280x1032 area gives 0.667 and
        ' 1.0, so faktor is 0.667.
        If f_breite < f_hoehe Then
            faktor = f_breite
        Else : faktor = f_hoehe
        End If

        ' Shrinking is skipped when the form already fits the working area.
        If ((Bildschirmbreite >= Me.Width) And (Bildschirmhoehe >= Me.Height) And (faktor < 1)) Then faktor = 1

        If Not faktor = 1 Then
            Dim c As Control
            For Each c In Controls
                c.Left = c.Left * faktor
                c.Top = c.Top * faktor
                c.Height = c.Height * faktor
                c.Width = c.Width * faktor
                c.Font = New Font(c.Font.Name, c.Font.Size * faktor)
            Next c

            Width = Width * faktor
            Height = Height * faktor
            Left = (Bildschirmbreite - Width) / 2
            Top = (Bildschirmhoehe - Height) / 2
        End If

        Label2.Font = New Font(Label2.Font, FontStyle.Bold)

    End Sub

    Private Sub farben_einstellen()

        For Each c As Control In Controls
            c.BackColor = Farbe_Hintergrund
            c.ForeColor = Farbe_Vordergrund
            If TypeOf c Is Button Then
                ' Buttons override the general colors just set.
                c.BackColor = Farbe_ButtonHintergrund
                c.ForeColor = Farbe_ButtonVordergrund
            End If
        Next

        BackColor = Farbe_Hintergrund

    End Sub

    Private Sub tmr_Wartebalken_Tick(sender As Object, e As EventArgs) Handles tmr_Wartebalken.Tick
        fortschritt = fortschritt + 10
        If Not fortschritt > 100 Then
            prb_Wartebalken_AT_Start.Value = fortschritt
        Else
            tmr_Wartebalken.Enabled = False
            Me.Close()
        End If
    End Sub
End Class
