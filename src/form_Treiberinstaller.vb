' Lists driver entries read from a text file, filtered by an analog or digital type letter, and
' starts the installation of a selected entry. On load the form scales itself to the screen once,
' recolours itself if requested, then simulates a click on the analog or digital button; each
' button clears the list view and refills it from the file. Each matching line's payload is split
' into five fields that become the list columns. The install button runs the path through cmd when
' the last field is "auto", and otherwise passes the fields to a dialog. Option Compare Text makes
' the type-letter comparison case-insensitive.
Option Compare Text

Public Class form_Treiberinstaller
    Property grössenanpassung As Boolean = False
    Private Sub treiberinfos_load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The property stays True after the first load, so a later Load on the same instance does
        ' not multiply the sizes a second time.
        If grössenanpassung = False Then
            Bildschirm_einstellen()
            grössenanpassung = True
        End If
        ' Colours are applied only when farben is above zero; otherwise the designer colours stay.
        If farben > 0 Then farben_einstellen()


        ' PerformClick runs the matching click handler, so the list is already filled when the
        ' form appears.
        If digital = True Then
            btn_digital.PerformClick
        Else
            btn_analog.PerformClick
        End If
    End Sub

    Private Sub Bildschirm_einstellen()
        Dim BreiteAusgangsbildschirm As Double = Screen.FromControl(Me).WorkingArea.Width
        Dim HöheAusgangsbildschirm As Double = Screen.FromControl(Me).WorkingArea.Height
        ' The design reference is 1920×1032, and the smaller ratio keeps the proportions. For
        ' example, a 1280×984 working area gives 0.667 and 0.953, so the factor is 0.667.
        Dim Verhältnis_ist_zu_Soll_X_Achse As Double = BreiteAusgangsbildschirm / 1920
        Dim Verhältnis_ist_zu_Soll_Y_Achse As Double = HöheAusgangsbildschirm / 1032
        Dim skalierungsfaktor As Double = 0
        If Verhältnis_ist_zu_Soll_X_Achse < Verhältnis_ist_zu_Soll_Y_Achse Then
            skalierungsfaktor = Verhältnis_ist_zu_Soll_X_Achse
        Else
            skalierungsfaktor = Verhältnis_ist_zu_Soll_Y_Achse
        End If
        ' When the form already fits the working area, the factor is raised to at least 1.
        ' Shrinking therefore happens only for a form larger than the screen, while enlarging
        ' still applies on big screens.
        If BreiteAusgangsbildschirm >= Me.Width And HöheAusgangsbildschirm >= Me.Height Then
            If skalierungsfaktor < 1 Then skalierungsfaktor = 1
        End If
        ' Only top-level controls and their direct children are scaled; deeper nested controls
        ' keep their sizes. Each Double product is rounded when it is assigned back to the integer
        ' properties.
        For Each c As Control In Me.Controls

            c.Left = c.Left * skalierungsfaktor
            c.Top = c.Top * skalierungsfaktor
            c.Height = c.Height * skalierungsfaktor
            c.Width = c.Width * skalierungsfaktor
            c.Font = New Font(c.Font.Name, CSng(c.Font.Size * skalierungsfaktor), c.Font.Style)
            For Each d As Control In c.Controls
                d.Left = d.Left * skalierungsfaktor
                d.Top = d.Top * skalierungsfaktor
                d.Height = d.Height * skalierungsfaktor
                d.Width = d.Width * skalierungsfaktor
                ' A child still using its parent's ambient font returns the parent's already
                ' scaled Font object, so the reference check keeps that font from being scaled
                ' twice.
                If d.Font IsNot c.Font Then d.Font = New Font(d.Font.Name, CSng(d.Font.Size * skalierungsfaktor), d.Font.Style)
            Next
        Next
        Me.Width = Me.Width * skalierungsfaktor
        Me.Height = Me.Height * skalierungsfaktor
        ' The working-area Left and Top offsets centre the form on the monitor it is on, not just
        ' on the primary screen.
        Me.Left = Screen.FromControl(Me).WorkingArea.Left + (BreiteAusgangsbildschirm - Me.Width) / 2
        Me.Top = Screen.FromControl(Me).WorkingArea.Top + (HöheAusgangsbildschirm - Me.Height) / 2
    End Sub

    Private Sub farben_einstellen()
        For Each c As Control In Me.Controls
            c.BackColor = Farbe_Hintergrund
            c.ForeColor = Farbe_Vordergrund
            ' Buttons get the button colours, which override the general colours set just above;
            ' the same rule repeats one level down.
            If TypeOf c Is Button Then
                c.BackColor = Farbe_ButtonHintergrund
                c.ForeColor = Farbe_ButtonVordergrund
            End If
            For Each d As Control In c.Controls
                d.BackColor = Farbe_Hintergrund
                d.ForeColor = Farbe_Vordergrund
                If TypeOf d Is Button Then
                    d.BackColor = Farbe_ButtonHintergrund
                    d.ForeColor = Farbe_ButtonVordergrund
                End If
            Next
        Next
        Me.BackColor = Farbe_Hintergrund
    End Sub


    Private Sub HilfeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HilfeToolStripMenuItem.Click
        form_Hilfe.Hilfetextname = "Hilfetexte/Hilfetext_Treiberinstaller.txt"
        form_Hilfe.ShowDialog()
    End Sub


    Private Sub WindowsVersionAnzeigenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles WindowsVersionAnzeigenToolStripMenuItem.Click
        Shell("cmd /c Winver", AppWinStyle.MinimizedFocus)
    End Sub


    Private Sub GerätemanagerÖffnenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles GerätemanagerÖffnenToolStripMenuItem.Click
        Shell("cmd /c devmgmt.msc", AppWinStyle.MinimizedFocus)
    End Sub

    Private Sub btn_analog_Click(sender As Object, e As EventArgs) Handles btn_analog.Click
        lbl_Überschrift.Text = "Treiber für analoge Rennbahnen mit AT-USB Zeitmessung"
        lsv_Treiberliste.Items.Clear()
        Treiberinfos_laden("Treiber/Treiberinfos.zms", "A")
    End Sub

    Private Sub btn_digital_Click(sender As Object, e As EventArgs) Handles btn_digital.Click
        lbl_Überschrift.Text = "Treiber für L&T CU-Anschlusskabel mit Carrera-Digitalbahnen"
        lsv_Treiberliste.Items.Clear()
        Treiberinfos_laden("Treiber/Treiberinfos.zms", "D")
    End Sub



    Private Sub Treiberinfos_laden(dateiname As String, typ As String)

        On Error GoTo Fehlerwarnung
        Dim TextZeile As String
        ' The file number is fixed at 1. The first LineInput discards a header line. An empty or
        ' missing file raises an error that jumps to Fehlerwarnung.
        FileOpen(1, dateiname, OpenMode.Input, OpenAccess.Default)
        TextZeile = LineInput(1)
        While Not EOF(1)
            TextZeile = LineInput(1)
            ' Only fields 0 and 1 of the "##" split are used: field 0 carries the type letter and
            ' field 1 the payload.
            Dim Zwischenspeicher As String() = Split(TextZeile, "##")
            If Zwischenspeicher.Count > 1 Then
                ' The type letter is the second character of the first field, compared
                ' case-insensitively under Option Compare Text. A first field shorter than two
                ' characters is skipped.
                If Mid(Zwischenspeicher(0), 2, 1) = typ And Not Zwischenspeicher(1) = "" Then
                    teilstring_der_Liste_zufügen(Zwischenspeicher(1))
                End If
            End If
        End While
        FileClose(1)
        Exit Sub


Fehlerwarnung:
        ' Entries added before the error stay in the list.
        FileClose(1)
        msgAusgabe("Fehler beim Laden der Treiberübersicht.", "OKError", "Fehler in der Treiberliste #0089")
    End Sub

    Private Sub teilstring_der_Liste_zufügen(Wertestring As String)
        On Error GoTo Fehlerwarnung

        ' Splitting the payload on "#" should give five fields. If there are fewer, the error
        ' handler fires, and the item already added keeps only the subitems added before the
        ' failure, so the install button later rejects it.
        Dim Stringelemente As String() = Split(Wertestring, "#")

        ' Count+1 doubles as the visible number, and lfdNummer-1 is the index of the item just
        ' added.
        Dim lfdNummer As Integer = lsv_Treiberliste.Items.Count + 1 ' hochzählende Nummer
        lsv_Treiberliste.Items.Add(lfdNummer)  ' 0: Nummer
        lsv_Treiberliste.Items(lfdNummer - 1).SubItems.Add(Stringelemente(0))  ' 1: Treibername
        lsv_Treiberliste.Items(lfdNummer - 1).SubItems.Add(Stringelemente(1))  ' 2: Treiberversion
        lsv_Treiberliste.Items(lfdNummer - 1).SubItems.Add(Stringelemente(2))  ' 3: Windows
        lsv_Treiberliste.Items(lfdNummer - 1).SubItems.Add(Stringelemente(3))  ' 4: Treiberpfad
        lsv_Treiberliste.Items(lfdNummer - 1).SubItems.Add(Stringelemente(4))  ' 5: Autoinstall
        Exit Sub

Fehlerwarnung:
        msgAusgabe("Fehlerhafter Treibereintrag bei Listennummer " & lfdNummer.ToString, "OKError", "Fehler in der Treiberliste, #0090")
    End Sub

    Private Sub btn_installieren_Click(sender As Object, e As EventArgs) Handles btn_installieren.Click
        ' SubItems includes the number column, so more than five means all five payload fields are
        ' present.
        If lsv_Treiberliste.SelectedItems.Count = 1 AndAlso lsv_Treiberliste.SelectedItems(0).SubItems.Count > 5 Then
            Dim Installationspfad As String = lsv_Treiberliste.SelectedItems(0).SubItems(4).Text
            If lsv_Treiberliste.SelectedItems(0).SubItems(5).Text = "auto" Then
                ' Embedded quotes are removed and the whole path is wrapped in one pair of quotes,
                ' so a path containing spaces reaches cmd as a single token.
                Installationspfad = ControlChars.Quote & Installationspfad.Replace(ControlChars.Quote, "") & ControlChars.Quote
                Shell("cmd /c" & Installationspfad, AppWinStyle.MinimizedFocus)
            Else
                ' For entries not marked "auto", the last field is shown as the hint text, and the
                ' path is prefixed with strSystemPfad.
                dlg_Treiberinstallation_nicht_automatisch.Treibername = lsv_Treiberliste.SelectedItems(0).SubItems(1).Text
                dlg_Treiberinstallation_nicht_automatisch.Hinweistext = lsv_Treiberliste.SelectedItems(0).SubItems(5).Text
                dlg_Treiberinstallation_nicht_automatisch.Pfad = strSystemPfad & lsv_Treiberliste.SelectedItems(0).SubItems(4).Text
                dlg_Treiberinstallation_nicht_automatisch.ShowDialog()

            End If
        End If
    End Sub

End Class
