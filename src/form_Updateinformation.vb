' Shows the installed version, downloads a remote version file and compares it with Version, and
' stores the user's auto-check choice on OK. When the form is opened at program start with
' auto-check on, Load queues a click on the check button. The check sets autoende whenever there
' is nothing to act on, and the click handler then triggers OK to close the form. Option Compare
' Text makes the version comparison case-insensitive.
Option Compare Text

Imports System.Net
Imports System.IO

Public Class form_Updateinformation
    ''' <summary>
    ''' When False, Load scales the form and then sets it to True, so the scaling runs once per
    ''' instance.
    ''' </summary>
    Public Property grössenanpassung As Boolean = False
    Public Property Programmstart As Boolean = False

    ''' <summary>
    ''' Set True on a download failure, a missing file or a matching version, so that a start-up
    ''' check can close the dialog on its own.
    ''' </summary>
    Dim autoende As Boolean = False

    Private Sub form_Updateinformation_load(sender As Object, e As EventArgs) Handles MyBase.Load
        If grössenanpassung = False Then
            Call Bildschirm_einstellen()
            grössenanpassung = True
        End If

        If Farben > 0 Then
            Call farben_einstellen()
        End If

        lbl_version.Text = Version

        lbl_Versionshinweis.Visible = False
        lbl_version_neu.Visible = False
        lbl_version_vortext.Visible = False

        If Version_autoprüfen = True Then
            chk_autoprüfen.Checked = True
            If Programmstart = True Then

                ' BeginInvoke queues the click so the check runs after Load returns, not inside
                ' it.
                Me.BeginInvoke(New MethodInvoker(AddressOf btn_prüfen.PerformClick))
            End If
        Else
            chk_autoprüfen.Checked = False
        End If
    End Sub
    Private Sub Bildschirm_einstellen()
        'Bildschirmwerte ermitteln
        Dim Bildschirm_breite As Double = Screen.FromControl(Me).WorkingArea.Width
        Dim Bildschirm_hoehe As Double = Screen.FromControl(Me).WorkingArea.Height

        Dim faktor1920 As Double = Bildschirm_breite / 1920
        Dim faktor1032 As Double = Bildschirm_hoehe / 1032

        Dim anpassungsfaktor As Double = 0

        ' Takes the smaller ratio to keep the proportions. Example: a 1280x1000 working area gives
        ' 0.667 and 0.969, so the factor is 0.667.
        If faktor1920 < faktor1032 Then
            anpassungsfaktor = faktor1920
        Else
            anpassungsfaktor = faktor1032
        End If
        ' Shrinking is skipped when the form already fits on screen, so a small screen never
        ' shrinks a form that fits. A 3840x2064 area still enlarges everything by 2.
        If (Bildschirm_breite >= Me.Width And Bildschirm_hoehe >= Me.Height) And anpassungsfaktor < 1 Then
            anpassungsfaktor = 1
        End If

        For Each ctl As Control In Me.Controls
            ctl.Left *= anpassungsfaktor
            ctl.Top *= anpassungsfaktor
            ctl.Height *= anpassungsfaktor
            ctl.Width *= anpassungsfaktor
            ctl.Font = New Font(ctl.Font.Name, ctl.Font.Size * anpassungsfaktor)
        Next

        Me.Width *= anpassungsfaktor
        Me.Height *= anpassungsfaktor

        ' Centres the scaled form inside the working area, offset by the area's own Left and Top.
        Me.Left = Screen.FromControl(Me).WorkingArea.Left + (Bildschirm_breite - Me.Width) / 2
        Me.Top = Screen.FromControl(Me).WorkingArea.Top + (Bildschirm_hoehe - Me.Height) / 2
    End Sub
    Private Sub farben_einstellen()
        For Each ctl As Control In Me.Controls
            ctl.BackColor = Farbe_Hintergrund
            ctl.ForeColor = Farbe_Vordergrund

            ' Buttons first get the general colours and then have them replaced by the button
            ' colours.
            If TypeOf (ctl) Is Button Then
                ctl.BackColor = Farbe_ButtonHintergrund
                ctl.ForeColor = Farbe_ButtonVordergrund
            End If
        Next

        Me.BackColor = Farbe_Hintergrund
    End Sub

    Private Sub btn_internet_Click(sender As Object, e As EventArgs) Handles btn_internet.Click
        System.Diagnostics.Process.Start("https://download.example/?page_id=140")
    End Sub

    Private Sub btn_prüfen_Click(sender As Object, e As EventArgs) Handles btn_prüfen.Click
        lbl_Versionshinweis.Text = "Prüfe Versionsnummer..."
        lbl_Versionshinweis.Visible = True

        Call version_aus_internet_abrufen()

        ' The automatic close happens only for a start-up check with auto-check enabled. A manual
        ' check leaves the dialog open.
        If autoende = True And Programmstart = True And Version_autoprüfen = True Then
            btn_ok.PerformClick()
        End If
    End Sub
    Private Sub version_aus_internet_abrufen()
        ' The old file is deleted first, so the later File.Exists check only sees a file from this
        ' download.
        Dim pfad_version_internet As String = Path.Combine(strSystemDatenPfad, "laptimer_version.zms")
        If File.Exists(pfad_version_internet) Then
            File.Delete(pfad_version_internet)
        End If

        Using request As New WebClient
            Try
                request.DownloadFile(New Uri(My.Settings.Updateadresse & "laptimer_version.zms"), pfad_version_internet)
            Catch
                lbl_Versionshinweis.Text = "Keine Verbindung zum Server, Fehlernummer #0087."
                ' Returning here skips the file evaluation, which would otherwise report #0088 as
                ' well.
                autoende = True
                Return
            End Try
        End Using

        If File.Exists(pfad_version_internet) Then
            Dim inhalt_io As String = File.ReadAllText(pfad_version_internet)

            ' Strips a trailing CRLF so that a file such as "1.2.3" plus a line break compares
            ' equal to Version.
            If inhalt_io.Length > 2 Then
                If inhalt_io.Substring(inhalt_io.Length - 2) = vbCrLf Then
                    inhalt_io = strLeft(inhalt_io, inhalt_io.Length - 2)
                End If
            End If

            lbl_version_vortext.Visible = True
            lbl_version_neu.Visible = True
            lbl_version_neu.Text = inhalt_io

            ' Any difference at all counts as a new version, including an older remote number.
            If inhalt_io <> Version Then
                lbl_Versionshinweis.Text = "Es liegt eine neue Version zur Installation vor:"
            Else
                lbl_Versionshinweis.Text = "Es ist keine neue LapTimer-Version verfügbar:"
                autoende = True
            End If
        Else
            lbl_Versionshinweis.Text = "Versionsinformation nicht verfügbar, Fehlernummer #0088."
            autoende = True
        End If

    End Sub

    Private Sub btn_ok_Click(sender As Object, e As EventArgs) Handles btn_ok.Click
        ' The choice is saved into Version_autoprüfen, which Load reads the next time to preset
        ' the checkbox and decide on the start-up check.
        If chk_autoprüfen.Checked Then
            Version_autoprüfen = True
        Else
            Version_autoprüfen = False
        End If

        Me.Close()
    End Sub
End Class
