' Fits the race screen to the monitor the form is on, colours its controls, and records penalty
' durations per lane. Bildschirm_einstellen turns the 1920x1080 design layout into the current
' screen size. It then applies extra layout rules for one lane, for more than one lane and for two
' lanes, all read from aktuelles_Rennen.Anzahl_Spuren. farben_einstellen reads the shared Farbe_*
' colour values. Strafzeiten_übertragen updates the per-lane arrays Stromstrafdauer,
' Stromstrafzähler and Bahnstromtimer, which are indexed by lane number.
Imports System.Speech
Imports System.Speech.Synthesis

Imports System.Runtime.InteropServices
Imports System.Windows

Partial Public Class form_Rennbildschirm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each size is multiplied by a factor on top of its current value, so this method expects the
    ''' controls to still have their design-time sizes. A second call would scale everything again.
    ''' Lane panels 1 to 6 are all resized, whatever the lane count. The lane-count blocks at the
    ''' end then override some of the positions set here.
    ''' </summary>
    Private Sub Bildschirm_einstellen()

        ' A statement that throws is skipped and the next line runs. A single failure therefore
        ' leaves the remaining layout in place without any error being reported.
        On Error Resume Next

        Dim screen_Breite As Double = Screen.FromControl(Me).Bounds.Width
        Dim screen_Höhe As Double = Screen.FromControl(Me).Bounds.Height
        ' Ratios of the real screen to the design size. For example, 1280x1024 gives 0.667 and
        ' 0.948.
        Dim faktor_Breite As Double = screen_Breite / 1920
        Dim faktor_Höhe As Double = screen_Höhe / 1080
        Dim faktor_schriftgröße As Double = 0
        ' The smaller of the two ratios is used for fonts and for uniformly scaled parts, so they
        ' fit in both directions. With 1280x1024 it is 0.667.
        If faktor_Breite < faktor_Höhe Then
            faktor_schriftgröße = faktor_Breite
        Else
            faktor_schriftgröße = faktor_Höhe
        End If

        ' The factor is zero only if the screen reports a zero width or height. The whole scaling
        ' block is then skipped, but the lane-count adjustments below still run.
        If Not faktor_schriftgröße = 0 Then

            ' The traffic-light panel is scaled uniformly so its aspect ratio is kept, then
            ' centred on the screen. Its picture boxes get the same factor for size and offset, so
            ' the arrangement inside stays proportional.
            pan_Ampel.Width = pan_Ampel.Width * faktor_schriftgröße
            pan_Ampel.Height = pan_Ampel.Height * faktor_schriftgröße
            pan_Ampel.Left = (screen_Breite - pan_Ampel.Width) / 2
            pan_Ampel.Top = (screen_Höhe - pan_Ampel.Height) / 2
            For Each ctl As PictureBox In pan_Ampel.Controls
                ctl.Width = ctl.Width * faktor_schriftgröße
                ctl.Height = ctl.Height * faktor_schriftgröße
                ctl.Top = ctl.Top * faktor_schriftgröße
                ctl.Left = ctl.Left * faktor_schriftgröße
            Next
            ' The clock panel is stretched on each axis separately and centred horizontally. Its
            ' children's fonts use the smaller factor, so the text stays inside the stretched
            ' boxes.
            pan_Uhr.Width = pan_Uhr.Width * faktor_Breite
            pan_Uhr.Height = pan_Uhr.Height * faktor_Höhe
            pan_Uhr.Left = (screen_Breite - pan_Uhr.Width) / 2
            pan_Uhr.Top = pan_Uhr.Top * faktor_Höhe
            For Each ctl As Control In pan_Uhr.Controls
                ctl.Width = ctl.Width * faktor_Breite
                ctl.Height = ctl.Height * faktor_Höhe
                ctl.Top = ctl.Top * faktor_Höhe
                ctl.Font = New Font(ctl.Font.Name, ctl.Font.Size * faktor_schriftgröße)
            Next
            lbl_uhr2.Left = lbl_uhr2.Left * faktor_schriftgröße
            ' Places lbl_uhr flush with the right edge of the resized clock panel.
            lbl_uhr.Left = pan_Uhr.Width - lbl_uhr.Width

            pan_Buttonleiste.Width = pan_Buttonleiste.Width * faktor_Breite
            pan_Buttonleiste.Height = pan_Buttonleiste.Height * faktor_Höhe
            pan_Buttonleiste.Top = pan_Buttonleiste.Top * faktor_Höhe
            pan_Buttonleiste.Left = (screen_Breite - pan_Buttonleiste.Width) / 2
            ' Keeps the button bar fully on screen when scaling its top pushes its bottom edge
            ' past the screen height.
            If pan_Buttonleiste.Top + pan_Buttonleiste.Height > screen_Höhe Then
                pan_Buttonleiste.Top = screen_Höhe - pan_Buttonleiste.Height
            End If
            For Each ctl As Control In pan_Buttonleiste.Controls
                ctl.Width = ctl.Width * faktor_Breite
                ctl.Height = ctl.Height * faktor_Höhe
                ctl.Top = ctl.Top * faktor_Höhe
                ctl.Left = ctl.Left * faktor_Breite
                ctl.Font = New Font(ctl.Font.Name, ctl.Font.Size * faktor_schriftgröße)
            Next

            ' The free height between the clock's bottom and the button bar's top, minus all lanes
            ' at their scaled height, divided by the lane count twice. Example: bar top 900, clock
            ' bottom 200, lane height 100, factor 1, four lanes gives (900-200-400)/4/4 = 18.75,
            ' stored as 19. pan_Spur1.Height is still unscaled here, hence the multiplication by
            ' faktor_Höhe. This line must stay before lane 1 is resized.
            Dim pan_spurabstand As Integer = (pan_Buttonleiste.Top - (pan_Uhr.Top + pan_Uhr.Height) - pan_Spur1.Height * faktor_Höhe * aktuelles_Rennen.Anzahl_Spuren) / aktuelles_Rennen.Anzahl_Spuren / aktuelles_Rennen.Anzahl_Spuren
            ' No extra spacing is added for a single lane or for more than four lanes.
            If aktuelles_Rennen.Anzahl_Spuren = 1 Or aktuelles_Rennen.Anzahl_Spuren > 4 Then pan_spurabstand = 0

            pan_Spur1.Width = pan_Spur1.Width * faktor_Breite
            pan_Spur1.Top = pan_Spur1.Top * faktor_Höhe
            ' Each lane grows by the spacing. Lane 1 keeps its scaled top, and lane k is moved
            ' down by (k-1) times the spacing, so the lanes stay stacked without overlapping.
            pan_Spur1.Height = pan_Spur1.Height * faktor_Höhe + pan_spurabstand
            pan_Spur1.Left = (screen_Breite - pan_Spur1.Width) / 2
            pan_Spur1.Font = New Font(pan_Spur1.Font.Name, pan_Spur1.Font.Size * faktor_schriftgröße)
            For Each ctl As Control In pan_Spur1.Controls
                ctl.Width = ctl.Width * faktor_schriftgröße
                ctl.Height = ctl.Height * faktor_Höhe
                ctl.Top = ctl.Top * faktor_Höhe
                ctl.Left = ctl.Left * faktor_schriftgröße
                ctl.Font = New Font(ctl.Font.Name, ctl.Font.Size * faktor_schriftgröße)
            Next
            ' The picture strip fills the full lane height, and each picture is centred vertically
            ' in it.
            pan_spurbilder1.Top = 0
            pan_spurbilder1.Height = pan_Spur1.Height
            For Each ctl As Control In pan_spurbilder1.Controls
                ctl.Width = ctl.Width * faktor_schriftgröße
                ctl.Height = ctl.Height * faktor_Höhe
                ctl.Top = (pan_spurbilder1.Height - ctl.Height) / 2
                ctl.Left = ctl.Left * faktor_schriftgröße
            Next
            ' The display panel and its counter, fuel, last-lap and position labels take the full
            ' lane height.
            pan_spuranzeige1.Top = 0
            pan_spuranzeige1.Height = pan_Spur1.Height
            lbl_zähler1.Height = pan_Spur1.Height
            lbl_tank1.Height = pan_Spur1.Height
            lbl_letzteRunde1.Height = pan_Spur1.Height
            lbl_pos1.Height = pan_Spur1.Height
            ' Centres the best-lap label in the lower half and the driver name in the upper half.
            ' Example: lane height 120 and label height 20 give tops of 80 (centre 90) and 20
            ' (centre 30).
            Dim hälfte_spur As Double = pan_Spur1.Height / 2
            lbl_besteRunde1.Top = hälfte_spur + (pan_Spur1.Height - hälfte_spur - lbl_besteRunde1.Height) / 2
            lbl_Fahrername1.Top = hälfte_spur - (pan_Spur1.Height - hälfte_spur - lbl_Fahrername1.Height) / 2 - lbl_Fahrername1.Height

            pan_Spur2.Width = pan_Spur2.Width * faktor_Breite
            pan_Spur2.Height = pan_Spur2.Height * faktor_Höhe + pan_spurabstand
            pan_Spur2.Top = pan_Spur2.Top * faktor_Höhe + pan_spurabstand
            pan_Spur2.Left = (screen_Breite - pan_Spur2.Width) / 2
            pan_Spur2.Font = New Font(pan_Spur2.Font.Name, pan_Spur2.Font.Size * faktor_schriftgröße)
            For Each ctl As Control In pan_Spur2.Controls
                ctl.Width = ctl.Width * faktor_Breite
                ctl.Height = ctl.Height * faktor_Höhe
                ctl.Top = ctl.Top * faktor_Höhe
                ctl.Left = ctl.Left * faktor_schriftgröße
                ctl.Font = New Font(ctl.Font.Name, ctl.Font.Size * faktor_schriftgröße)
            Next
            pan_spurbilder2.Top = 0
            pan_spurbilder2.Height = pan_Spur2.Height
            For Each ctl As Control In pan_spurbilder2.Controls
                ctl.Width = ctl.Width * faktor_Breite
                ctl.Height = ctl.Height * faktor_Höhe
                ctl.Top = (pan_spurbilder2.Height - ctl.Height) / 2
                ctl.Left = ctl.Left * faktor_schriftgröße
            Next
            pan_spuranzeige2.Top = 0
            pan_spuranzeige2.Height = pan_Spur2.Height
            lbl_zähler2.Height = pan_Spur2.Height
            lbl_tank2.Height = pan_Spur2.Height
            lbl_letzteRunde2.Height = pan_Spur2.Height
            lbl_pos2.Height = pan_Spur2.Height
            ' The tops are copied from lane 1, so they line up only while every lane panel has the
            ' same height as lane 1.
            lbl_besteRunde2.Top = lbl_besteRunde1.Top
            lbl_Fahrername2.Top = lbl_Fahrername1.Top

            pan_Spur3.Width = pan_Spur3.Width * faktor_Breite
            pan_Spur3.Height = pan_Spur3.Height * faktor_Höhe + pan_spurabstand
            pan_Spur3.Top = pan_Spur3.Top * faktor_Höhe + pan_spurabstand * 2
            pan_Spur3.Left = (screen_Breite - pan_Spur3.Width) / 2
            pan_Spur3.Font = New Font(pan_Spur3.Font.Name, pan_Spur3.Font.Size * faktor_schriftgröße)
            For Each ctl As Control In pan_Spur3.Controls
                ctl.Width = ctl.Width * faktor_Breite
                ctl.Height = ctl.Height * faktor_Höhe
                ctl.Top = ctl.Top * faktor_Höhe
                ctl.Left = ctl.Left * faktor_schriftgröße
                ctl.Font = New Font(ctl.Font.Name, ctl.Font.Size * faktor_schriftgröße)
            Next
            pan_spurbilder3.Top = 0
            pan_spurbilder3.Height = pan_Spur3.Height
            For Each ctl As Control In pan_spurbilder3.Controls
                ctl.Width = ctl.Width * faktor_Breite
                ctl.Height = ctl.Height * faktor_Höhe
                ctl.Top = (pan_spurbilder3.Height - ctl.Height) / 2
                ctl.Left = ctl.Left * faktor_schriftgröße
            Next
            pan_spuranzeige3.Top = 0
            pan_spuranzeige3.Height = pan_Spur3.Height
            lbl_zähler3.Height = pan_Spur3.Height
            lbl_tank3.Height = pan_Spur3.Height
            lbl_letzteRunde3.Height = pan_Spur3.Height
            lbl_pos3.Height = pan_Spur3.Height
            lbl_besteRunde3.Top = lbl_besteRunde1.Top
            lbl_Fahrername3.Top = lbl_Fahrername1.Top

            pan_Spur4.Width = pan_Spur4.Width * faktor_Breite
            pan_Spur4.Height = pan_Spur4.Height * faktor_Höhe + pan_spurabstand
            pan_Spur4.Top = pan_Spur4.Top * faktor_Höhe + pan_spurabstand * 3
            pan_Spur4.Left = (screen_Breite - pan_Spur4.Width) / 2
            pan_Spur4.Font = New Font(pan_Spur4.Font.Name, pan_Spur4.Font.Size * faktor_schriftgröße)
            For Each ctl As Control In pan_Spur4.Controls
                ctl.Width = ctl.Width * faktor_Breite
                ctl.Height = ctl.Height * faktor_Höhe
                ctl.Top = ctl.Top * faktor_Höhe
                ctl.Left = ctl.Left * faktor_schriftgröße
                ctl.Font = New Font(ctl.Font.Name, ctl.Font.Size * faktor_schriftgröße)
            Next
            pan_spurbilder4.Top = 0
            pan_spurbilder4.Height = pan_Spur4.Height
            For Each ctl As Control In pan_spurbilder4.Controls
                ctl.Width = ctl.Width * faktor_Breite
                ctl.Height = ctl.Height * faktor_Höhe
                ctl.Top = (pan_spurbilder4.Height - ctl.Height) / 2
                ctl.Left = ctl.Left * faktor_schriftgröße
            Next
            pan_spuranzeige4.Top = 0
            pan_spuranzeige4.Height = pan_Spur4.Height
            lbl_zähler4.Height = pan_Spur4.Height
            lbl_tank4.Height = pan_Spur4.Height
            lbl_letzteRunde4.Height = pan_Spur4.Height
            lbl_pos4.Height = pan_Spur4.Height
            lbl_besteRunde4.Top = lbl_besteRunde1.Top
            lbl_Fahrername4.Top = lbl_Fahrername1.Top

            pan_Spur5.Width = pan_Spur5.Width * faktor_Breite
            pan_Spur5.Height = pan_Spur5.Height * faktor_Höhe + pan_spurabstand
            pan_Spur5.Top = pan_Spur5.Top * faktor_Höhe + pan_spurabstand * 4
            pan_Spur5.Left = (screen_Breite - pan_Spur5.Width) / 2
            pan_Spur5.Font = New Font(pan_Spur5.Font.Name, pan_Spur5.Font.Size * faktor_schriftgröße)
            For Each ctl As Control In pan_Spur5.Controls
                ctl.Width = ctl.Width * faktor_Breite
                ctl.Height = ctl.Height * faktor_Höhe
                ctl.Top = ctl.Top * faktor_Höhe
                ctl.Left = ctl.Left * faktor_schriftgröße
                ctl.Font = New Font(ctl.Font.Name, ctl.Font.Size * faktor_schriftgröße)
            Next
            pan_spurbilder5.Top = 0
            pan_spurbilder5.Height = pan_Spur5.Height
            For Each ctl As Control In pan_spurbilder5.Controls
                ctl.Width = ctl.Width * faktor_Breite
                ctl.Height = ctl.Height * faktor_Höhe
                ctl.Top = (pan_spurbilder5.Height - ctl.Height) / 2
                ctl.Left = ctl.Left * faktor_schriftgröße
            Next
            pan_spuranzeige5.Top = 0
            pan_spuranzeige5.Height = pan_Spur5.Height
            lbl_zähler5.Height = pan_Spur5.Height
            lbl_tank5.Height = pan_Spur5.Height
            lbl_letzteRunde5.Height = pan_Spur5.Height
            lbl_pos5.Height = pan_Spur5.Height
            lbl_besteRunde5.Top = lbl_besteRunde1.Top
            lbl_Fahrername5.Top = lbl_Fahrername1.Top

            pan_Spur6.Width = pan_Spur6.Width * faktor_Breite
            pan_Spur6.Height = pan_Spur6.Height * faktor_Höhe + pan_spurabstand
            pan_Spur6.Top = pan_Spur6.Top * faktor_Höhe + pan_spurabstand * 5
            pan_Spur6.Left = (screen_Breite - pan_Spur6.Width) / 2
            pan_Spur6.Font = New Font(pan_Spur6.Font.Name, pan_Spur6.Font.Size * faktor_schriftgröße)
            For Each ctl As Control In pan_Spur6.Controls
                ctl.Width = ctl.Width * faktor_Breite
                ctl.Height = ctl.Height * faktor_Höhe
                ctl.Top = ctl.Top * faktor_Höhe
                ctl.Left = ctl.Left * faktor_schriftgröße
                ctl.Font = New Font(ctl.Font.Name, ctl.Font.Size * faktor_schriftgröße)
            Next
            pan_spurbilder6.Top = 0
            pan_spurbilder6.Height = pan_Spur6.Height
            For Each ctl As Control In pan_spurbilder6.Controls
                ctl.Width = ctl.Width * faktor_Breite
                ctl.Height = ctl.Height * faktor_Höhe
                ctl.Top = (pan_spurbilder6.Height - ctl.Height) / 2
                ctl.Left = ctl.Left * faktor_schriftgröße
            Next
            pan_spuranzeige6.Top = 0
            pan_spuranzeige6.Height = pan_Spur6.Height
            lbl_zähler6.Height = pan_Spur6.Height
            lbl_tank6.Height = pan_Spur6.Height
            lbl_letzteRunde6.Height = pan_Spur6.Height
            lbl_pos6.Height = pan_Spur6.Height
            lbl_besteRunde6.Top = lbl_besteRunde1.Top
            lbl_Fahrername6.Top = lbl_Fahrername1.Top

        End If

        ' With one lane, that lane is centred vertically on the screen and its pictures and
        ' best-lap label are enlarged to fill the space.
        If aktuelles_Rennen.Anzahl_Spuren = 1 Then
            pan_Spur1.Top = (screen_Höhe - pan_Spur1.Height) / 2
            lbl_Fahrername1.Top = 0
            ' Moves the last-lap label up by a fifth of the lane height.
            lbl_letzteRunde1.Top = lbl_letzteRunde1.Top - pan_Spur1.Height / 5

            lbl_besteRunde1.Font = New Font(lbl_besteRunde1.Font.Name, lbl_besteRunde1.Font.Size * 1.5)
            ' Places the enlarged best-lap label just right of the fuel label, with a gap of a
            ' tenth of the fuel label's width.
            lbl_besteRunde1.Left = lbl_tank1.Left + lbl_tank1.Width + lbl_tank1.Width / 10
            lbl_besteRunde1.Top = lbl_besteRunde1.Top - lbl_besteRunde1.Height / 4
            lbl_besteRunde1.Height = lbl_besteRunde1.Height * 2
            lbl_besteRunde1.Width = lbl_besteRunde1.Width * 2

            pan_spurbilder1.Width = pan_spurbilder1.Width * 1.5
            pic_Fahrer1.Width = pic_Fahrer1.Width * 2
            pic_Fahrer1.Height = pic_Fahrer1.Height * 2
            pic_Fahrer1.Top = (pan_spurbilder1.Height - pic_Fahrer1.Height) / 2
            ' Centres the doubled driver picture horizontally in the picture strip, which was
            ' widened by 1.5.
            pic_Fahrer1.Left = pan_spurbilder1.Width / 2 - pic_Fahrer1.Width / 2
            pic_Fahrzeug1.Width = pic_Fahrzeug1.Width * 2
            pic_Fahrzeug1.Height = pic_Fahrzeug1.Height * 2
            pic_Fahrzeug1.Top = (pan_spurbilder1.Height - pic_Fahrzeug1.Height) / 2
            ' Centres the vehicle picture between the strip's right edge and the counter label's
            ' left edge. Example: strip left 0, width 150, counter left 450, picture width 100
            ' gives (450-150)/2 - 50 + 150 = 250, so the picture spans 250 to 350, around the
            ' midpoint 300.
            pic_Fahrzeug1.Left = (lbl_zähler1.Left - pan_spurbilder1.Left - pan_spurbilder1.Width) / 2 - pic_Fahrzeug1.Width / 2 + pan_spurbilder1.Left + pan_spurbilder1.Width

            lbl_Fahrername1.Left = pan_spurbilder1.Left
        End If

        ' Centres the race-type label within the clock panel, in the panel's own coordinates.
        lbl_Rennart.Left = (pan_Uhr.Width - lbl_Rennart.Width) / 2

        ' With several lanes, each driver picture becomes a square 10 smaller than the lane height
        ' with a 5 margin above. Each picture strip becomes as wide as its lane is tall. This is
        ' applied to all six lanes.
        If aktuelles_Rennen.Anzahl_Spuren > 1 Then

            pic_Fahrer1.Width = pan_Spur1.Height - 10
            pic_Fahrer1.Height = pan_Spur1.Height - 10
            pic_Fahrer1.Top = 5

            pan_spurbilder1.Width = pan_Spur1.Height
            ' Centres the vehicle picture vertically at its current size.
            pic_Fahrzeug1.Top = (pan_Spur1.Height - pic_Fahrzeug1.Height) / 2
            pic_Fahrer1.Left = pan_spurbilder1.Width / 2 - pic_Fahrer1.Width / 2

            pic_Fahrer2.Width = pan_Spur2.Height - 10
            pic_Fahrer2.Height = pan_Spur2.Height - 10
            pic_Fahrer2.Top = 5

            pan_spurbilder2.Width = pan_Spur2.Height
            pic_Fahrzeug2.Top = (pan_Spur2.Height - pic_Fahrzeug2.Height) / 2
            pic_Fahrer2.Left = pan_spurbilder2.Width / 2 - pic_Fahrer2.Width / 2

            pic_Fahrer3.Width = pan_Spur3.Height - 10
            pic_Fahrer3.Height = pan_Spur3.Height - 10
            pic_Fahrer3.Top = 5

            pan_spurbilder3.Width = pan_Spur3.Height
            pic_Fahrzeug3.Top = (pan_Spur3.Height - pic_Fahrzeug3.Height) / 2
            pic_Fahrer3.Left = pan_spurbilder3.Width / 2 - pic_Fahrer3.Width / 2

            pic_Fahrer4.Width = pan_Spur4.Height - 10
            pic_Fahrer4.Height = pan_Spur4.Height - 10
            pic_Fahrer4.Top = 5

            pan_spurbilder4.Width = pan_Spur4.Height
            pic_Fahrzeug4.Top = (pan_Spur4.Height - pic_Fahrzeug4.Height) / 2
            pic_Fahrer4.Left = pan_spurbilder4.Width / 2 - pic_Fahrer4.Width / 2

            pic_Fahrer5.Width = pan_Spur5.Height - 10
            pic_Fahrer5.Height = pan_Spur5.Height - 10
            pic_Fahrer5.Top = 5

            pan_spurbilder5.Width = pan_Spur5.Height
            pic_Fahrzeug5.Top = (pan_Spur5.Height - pic_Fahrzeug5.Height) / 2
            pic_Fahrer5.Left = pan_spurbilder5.Width / 2 - pic_Fahrer5.Width / 2

            pic_Fahrer6.Width = pan_Spur6.Height - 10
            pic_Fahrer6.Height = pan_Spur6.Height - 10
            pic_Fahrer6.Top = 5

            pan_spurbilder6.Width = pan_Spur6.Height
            pic_Fahrzeug6.Top = (pan_Spur6.Height - pic_Fahrzeug6.Height) / 2
            pic_Fahrer6.Left = pan_spurbilder6.Width / 2 - pic_Fahrer6.Width / 2
        End If

        ' With two lanes there is more height per lane. The vehicle grows by 1.2, sits 10 right of
        ' the picture strip and 20 above the lane bottom, and the labels move to fixed fractions
        ' of the lane height.
        If aktuelles_Rennen.Anzahl_Spuren = 2 Then
            pic_Fahrzeug1.Width = pic_Fahrzeug1.Width * 1.2
            pic_Fahrzeug1.Height = pic_Fahrzeug1.Height * 1.2
            pic_Fahrzeug1.Left = pan_spurbilder1.Left + pan_spurbilder1.Width + 10
            pic_Fahrzeug1.Top = pan_Spur1.Height - (pic_Fahrzeug1.Height) - 20
            lbl_besteRunde1.Top = pan_Spur1.Height / 3
            lbl_Fahrername1.Top = pan_Spur1.Height / 10

            pic_Fahrzeug2.Width = pic_Fahrzeug2.Width * 1.2
            pic_Fahrzeug2.Height = pic_Fahrzeug2.Height * 1.2
            pic_Fahrzeug2.Left = pan_spurbilder2.Left + pan_spurbilder2.Width + 10
            pic_Fahrzeug2.Top = pan_Spur2.Height - (pic_Fahrzeug2.Height) - 20
            lbl_besteRunde2.Top = pan_Spur2.Height / 3
            lbl_Fahrername2.Top = pan_Spur2.Height / 10
        End If
    End Sub
    ''' <summary>
    ''' Gives every control on the form, and each control directly inside one, the foreground and
    ''' background colours. Buttons get the button colours instead, and MenuStrips are left alone.
    ''' </summary>
    Private Sub farben_einstellen()
        For Each ctl As Control In Me.Controls
            If TypeOf (ctl) IsNot MenuStrip Then
                ctl.BackColor = Farbe_Hintergrund
                ctl.ForeColor = Farbe_Vordergrund
                If TypeOf ctl Is Button Then
                    ctl.BackColor = Farbe_ButtonHintergrund
                    ctl.ForeColor = Farbe_ButtonVordergrund
                End If
                ' Goes only one level down. Controls nested more deeply keep whatever colour they
                ' already had.
                For Each ctl2 As Control In ctl.Controls
                    If TypeOf (ctl2) IsNot MenuStrip Then
                        ctl2.BackColor = Farbe_Hintergrund
                        ctl2.ForeColor = Farbe_Vordergrund
                        If TypeOf ctl2 Is Button Then
                            ctl2.BackColor = Farbe_ButtonHintergrund
                            ctl2.ForeColor = Farbe_ButtonVordergrund
                        End If
                    End If
                Next
            End If
        Next
        ' These assignments come after the loop so they override the general background it set on
        ' the traffic light and its pictures.
        pan_Ampel.BackColor = Farbe_Hintergrund2
        pic_ampel1.BackColor = Farbe_Hintergrund2
        pic_ampel2.BackColor = Farbe_Hintergrund2
        pic_ampel3.BackColor = Farbe_Hintergrund2
        pic_ampel4.BackColor = Farbe_Hintergrund2
        pic_ampel5.BackColor = Farbe_Hintergrund2
        ' The form's own background is set last and separately, because the loop covers only its
        ' child controls.
        Me.BackColor = Farbe_HintergrundRennen
    End Sub
    ''' <summary>
    ''' Spur 0 or a negative lane number is ignored. A running penalty is lengthened only when the
    ''' new interval is longer than the time left, so penalties do not add up.
    ''' </summary>
    Private Sub Strafzeiten_übertragen(spur As Integer, interval As Integer)
        If spur > 0 Then
            ' The time left is Stromstrafdauer minus Stromstrafzähler. Example: a duration of 5000
            ' and a count of 3000 leave 2000. An interval of 3000 then sets the duration to 6000,
            ' so 3000 remains. An interval of 1000 changes nothing.
            If Bahnstromtimer(spur).Enabled And interval > (Stromstrafdauer(spur) - Stromstrafzähler(spur)) Then
                Stromstrafdauer(spur) = interval + Stromstrafzähler(spur)
            End If
            ' When the lane's timer is not running, the duration is simply set to the interval.
            ' The block above does not change Enabled, so at most one of the two branches applies.
            If Bahnstromtimer(spur).Enabled = False Then
                Stromstrafdauer(spur) = interval
            End If
        End If
    End Sub

End Class
