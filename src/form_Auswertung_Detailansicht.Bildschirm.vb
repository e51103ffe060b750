' Shows a per-lane detail view of a race's results in up to six side-by-side group boxes, each
' holding a lap list view and add/delete buttons. Load runs in a fixed order: it sets visibility
' from the shared flags, sizes the form to the screen, lays out the boxes for the driver count,
' rescales every control from a 1920x1080 design size, optionally recolours, and then fills the
' lists. The layout must come before scaling because the list-view widths are taken from the final
' group box width. The six list views are also stored in the shared lsv_Runden array, which is
' filled before any values are written.
Partial Public Class form_Auswertung_Detailansicht
    Inherits System.Windows.Forms.Form



    Private Sub form_Auswertung_Detailansicht_Load(sender As Object, e As EventArgs) Handles MyBase.Load 'ruft die Auswertung auf und welche Fahrer fahren konnten



        zwischenzeiten = False
        ' With no sectors there are no split times to show, so the split-time button is hidden;
        ' zwischenzeiten is reset beforehand so every opening starts in the normal view.
        If aktuelles_Rennen.Anzahl_Sektoren = 0 Then
            btn_zwischenzeiten.Visible = False
        Else
            btn_zwischenzeiten.Visible = True
        End If

        lsv_Runden1.Items.Clear()
        lsv_Runden2.Items.Clear()
        lsv_Runden3.Items.Clear()
        lsv_Runden4.Items.Clear()
        lsv_Runden5.Items.Clear()
        lsv_Runden6.Items.Clear()

        ' The array lets later code address a lane's list view by index 0 to 5 instead of by name.
        lsv_Runden(0) = lsv_Runden1
        lsv_Runden(1) = lsv_Runden2
        lsv_Runden(2) = lsv_Runden3
        lsv_Runden(3) = lsv_Runden4
        lsv_Runden(4) = lsv_Runden5
        lsv_Runden(5) = lsv_Runden6

        ' The add and delete buttons of all six boxes are shown only when runden_zu_ab allows
        ' changing laps.
        If runden_zu_ab = False Then
            btn_löschen1.Visible = False
            btn_löschen2.Visible = False
            btn_löschen3.Visible = False
            btn_löschen4.Visible = False
            btn_löschen5.Visible = False
            btn_löschen6.Visible = False
            btn_zufügen1.Visible = False
            btn_zufügen2.Visible = False
            btn_zufügen3.Visible = False
            btn_zufügen4.Visible = False
            btn_zufügen5.Visible = False
            btn_zufügen6.Visible = False
        Else
            btn_löschen1.Visible = True
            btn_löschen2.Visible = True
            btn_löschen3.Visible = True
            btn_löschen4.Visible = True
            btn_löschen5.Visible = True
            btn_löschen6.Visible = True
            btn_zufügen1.Visible = True
            btn_zufügen2.Visible = True
            btn_zufügen3.Visible = True
            btn_zufügen4.Visible = True
            btn_zufügen5.Visible = True
            btn_zufügen6.Visible = True
        End If

        ' Leaves a 5-pixel margin on every side of the screen.
        Me.Top = 5
        Me.Left = 5
        Me.Width = bildschirmbreite - 10
        Me.Height = bildschirmhöhe - 10

        bildschirm_anpassen_an_Anzahl_Fahrer()
        bildschirm_anpassen()


        ' Recolouring is applied only when farben is 2; otherwise the designer colours stay.
        If farben = 2 Then farben_einstellen()

        werte_anzeigen()
    End Sub

    ''' <summary>
    ''' Box width uses at least 4 slots, so with fewer drivers the boxes keep a quarter-screen width
    ''' and the leftover space goes into the gaps. Example at width 1920 with 3 drivers: offset 3.84
    ''' rounds to 4, width = 480 - 8 = 472, right margin = 1920 - 1416 = 504, gap = 504 / 4 = 126.
    ''' </summary>
    Private Sub bildschirm_anpassen_an_Anzahl_Fahrer()
        Dim offset As Long
        offset = bildschirmbreite / 1000 * 2

        Dim anzahl_Fahrer_Fenster_bestimmung As Integer
        anzahl_Fahrer_Fenster_bestimmung = anzahl

        If anzahl_Fahrer_Fenster_bestimmung < 4 Then
            anzahl_Fahrer_Fenster_bestimmung = 4
        End If

        grp_Ergebnisse1.Width = bildschirmbreite / anzahl_Fahrer_Fenster_bestimmung - offset * 2
        Dim Rand_rechts As Long
        ' The gap is taken from the real driver count, so the space left after all visible boxes
        ' is split evenly between the anzahl + 1 gaps around them.
        Rand_rechts = bildschirmbreite - anzahl * grp_Ergebnisse1.Width
        offset = Rand_rechts / (anzahl + 1)

        grp_Ergebnisse1.Left = offset

        If anzahl < 2 Then
            grp_Ergebnisse2.Visible = False
        Else
            grp_Ergebnisse2.Visible = True
        End If
        ' Each box is placed one gap to the right of the previous box, and hidden boxes are still
        ' positioned so the chain stays consistent.
        grp_Ergebnisse2.Left = grp_Ergebnisse1.Left + grp_Ergebnisse1.Width + offset
        grp_Ergebnisse2.Width = grp_Ergebnisse1.Width

        If anzahl < 3 Then
            grp_Ergebnisse3.Visible = False
        Else
            grp_Ergebnisse3.Visible = True
        End If
        grp_Ergebnisse3.Left = grp_Ergebnisse2.Left + grp_Ergebnisse2.Width + offset
        grp_Ergebnisse3.Width = grp_Ergebnisse2.Width

        If anzahl < 4 Then
            grp_Ergebnisse4.Visible = False
        Else
            grp_Ergebnisse4.Visible = True
        End If
        grp_Ergebnisse4.Left = grp_Ergebnisse3.Left + grp_Ergebnisse3.Width + offset
        grp_Ergebnisse4.Width = grp_Ergebnisse3.Width

        If anzahl < 5 Then
            grp_Ergebnisse5.Visible = False
        Else
            grp_Ergebnisse5.Visible = True
        End If
        grp_Ergebnisse5.Left = grp_Ergebnisse4.Left + grp_Ergebnisse4.Width + offset
        grp_Ergebnisse5.Width = grp_Ergebnisse4.Width

        If anzahl < 6 Then
            grp_Ergebnisse6.Visible = False
        Else
            grp_Ergebnisse6.Visible = True
        End If
        grp_Ergebnisse6.Left = grp_Ergebnisse5.Left + grp_Ergebnisse5.Width + offset
        grp_Ergebnisse6.Width = grp_Ergebnisse5.Width
    End Sub

    ''' <summary>
    ''' Sizes are multiplied in place, so this must run only once per form instance, or the scaling
    ''' would compound.
    ''' </summary>
    Private Sub bildschirm_anpassen()
        Dim x As Double
        Dim y As Double
        Dim grösse As Double
        x = bildschirmbreite / 1920
        y = bildschirmhöhe / 1080
        grösse = 0
        ' The smaller of the two ratios drives widths, lefts and fonts so text keeps its
        ' proportions. Example: on a 1280x1024 screen x is 0.667 and y is 0.948, so grösse is
        ' 0.667 while heights still use 0.948.
        If x < y Then grösse = x Else grösse = y

        ' Only top-level controls and the direct children of group boxes are scaled; deeper
        ' nesting is not visited.
        For Each element As Control In Me.Controls
            element.Height = element.Height * y
            If TypeOf element Is GroupBox Then
                For Each element_in_GroupBox As Control In element.Controls
                    element_in_GroupBox.Left = element_in_GroupBox.Left * grösse
                    element_in_GroupBox.Top = element_in_GroupBox.Top * y
                    If TypeOf element_in_GroupBox Is ListView Then
                        element_in_GroupBox.Height = element_in_GroupBox.Height * y


                        ' List views ignore their designer width and fill the box with equal
                        ' margins left and right, using the width set by
                        ' bildschirm_anpassen_an_Anzahl_Fahrer.
                        element_in_GroupBox.Width = grp_Ergebnisse1.Width - element_in_GroupBox.Left * 2


                    Else
                        element_in_GroupBox.Height = element_in_GroupBox.Height * y
                        element_in_GroupBox.Width = element_in_GroupBox.Width * grösse
                    End If
                    element_in_GroupBox.Font = New Font(element_in_GroupBox.Font.Name, element_in_GroupBox.Font.Size * grösse)
                Next
            End If
        Next

        ' Column widths scale with grösse so the columns track the narrowed or widened list.
        For Each element In lsv_Runden1.Columns
            element.width = element.width * grösse
        Next

        For Each element In lsv_Runden2.Columns
            element.width = element.width * grösse
        Next

        For Each element In lsv_Runden3.Columns
            element.width = element.width * grösse
        Next

        For Each element In lsv_Runden4.Columns
            element.width = element.width * grösse
        Next

        For Each element In lsv_Runden5.Columns
            element.width = element.width * grösse
        Next

        For Each element In lsv_Runden6.Columns
            element.width = element.width * grösse
        Next


        Dim offset As Integer
        ' Centres the buttons vertically in the strip below the list. Example: box height 600,
        ' list top 40 and height 400, button height 30 gives 440 + (600 - 440 - 30) / 2 = 505.
        offset = lsv_Runden1.Top + lsv_Runden1.Height + ((grp_Ergebnisse1.Height - lsv_Runden1.Top - lsv_Runden1.Height - btn_zufügen1.Height) / 2)
        btn_zufügen1.Top = offset
        btn_zufügen2.Top = offset
        btn_zufügen3.Top = offset
        btn_zufügen4.Top = offset
        btn_zufügen5.Top = offset
        btn_zufügen6.Top = offset

        btn_löschen1.Top = offset
        btn_löschen2.Top = offset
        btn_löschen3.Top = offset
        btn_löschen4.Top = offset
        btn_löschen5.Top = offset
        btn_löschen6.Top = offset

        ' The close button's height was already scaled in the loop above, so only width, font and
        ' position are adjusted here.
        btn_schliessen.Width = btn_schliessen.Width * grösse
        btn_schliessen.Font = New Font(btn_schliessen.Font.Name, btn_schliessen.Font.Size * grösse)
        btn_schliessen.Top = btn_schliessen.Top * y
        btn_schliessen.Left = btn_schliessen.Left * grösse

        ' The split-time button shares the close button's row.
        btn_zwischenzeiten.Top = btn_schliessen.Top
        btn_zwischenzeiten.Left = btn_zwischenzeiten.Left * grösse
        btn_zwischenzeiten.Width = btn_zwischenzeiten.Width * grösse
        btn_zwischenzeiten.Font = New Font(btn_zwischenzeiten.Font.Name, btn_zwischenzeiten.Font.Size * grösse)
    End Sub

    Private Sub farben_einstellen()
        For Each Element As Control In Me.Controls
            ' Menu strips keep their own colours; only two levels of controls are recoloured, and
            ' buttons get the separate button colours.
            If TypeOf Element Is MenuStrip = True Then Continue For
            Element.BackColor = Farbe_Hintergrund
            Element.ForeColor = Farbe_Vordergrund
            If TypeOf Element Is Button Then
                Element.BackColor = Farbe_ButtonHintergrund
                Element.ForeColor = Farbe_ButtonVordergrund
            End If
            For Each untergeordnetes_Element As Control In Element.Controls
                If TypeOf untergeordnetes_Element Is MenuStrip = True Then Continue For
                untergeordnetes_Element.BackColor = Farbe_Hintergrund
                untergeordnetes_Element.ForeColor = Farbe_Vordergrund
                If TypeOf untergeordnetes_Element Is Button Then
                    untergeordnetes_Element.BackColor = Farbe_ButtonHintergrund
                    untergeordnetes_Element.ForeColor = Farbe_ButtonVordergrund
                End If
            Next
        Next
        ' Set last so the form background uses the race colour rather than the general background.
        Me.BackColor = Farbe_HintergrundRennen
    End Sub

    Private Sub werte_anzeigen()
        Dim Spur As Integer = 0
        ' Padding with zeros guarantees that the six single-character Substring calls never run
        ' past the end, and missing positions read as 0.
        Spuren = Spuren & "0000000"
        For Spurnummer = 1 To 6
            ' Val returns 0 for a non-digit, so such positions are skipped like 0. Example: "31"
            ' becomes "310000000", which writes lane 3 at position 1 and lane 1 at position 2 and
            ' skips the rest.
            Spur = Val(Spuren.Substring(Spurnummer - 1, 1))
            If Spur >= 1 And Spur <= 6 Then
                Ausgabe_der_Spur_schreiben(Spur, Spurnummer)
            End If
        Next
        Platzierung_ermiteln()
    End Sub


End Class
