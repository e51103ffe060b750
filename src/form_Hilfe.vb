' Shows a help window that fills a text box with the lines of a text file, after fitting its
' layout to the screen and optionally applying shared colours. Load runs the one-time rescale
' first, then either the file load or a placeholder text, then focuses the close button, and
' recolours last if the shared farben switch is positive. Option Compare Text makes string
' comparisons in this file case-insensitive.
Option Compare Text

Public Class form_Hilfe
    Inherits System.Windows.Forms.Form

    Public Property Hilfetextname As String = ""

    Public Property grössenanpassung As Boolean = False

    Private Sub form_Hilfe_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' The flag keeps a second Load on the same instance from scaling controls that are already
        ' scaled.
        If grössenanpassung = False Then
            Bildschirm_einstellen()
            grössenanpassung = True
        End If

        ' An empty name skips file access and shows the placeholder text instead.
        If Hilfetextname <> "" Then
            txt_Hilfetext.Clear()
            Datei_laden()
        Else
            txt_Hilfetext.Text = "kein Hilfetext verfügbar"
        End If

        btn_schließen.Select()

        If farben > 0 Then
            farben_einstellen()
        End If


    End Sub

    Private Sub Bildschirm_einstellen()
        Dim Monitorbreite_ As Double = Screen.FromControl(Me).WorkingArea.Width
        Dim Monitorhoehe_ As Double = Screen.FromControl(Me).WorkingArea.Height

        ' The reference size is 1920 x 1032, so a 1366 x 728 working area gives 0.711 and 0.705.
        Dim faktor_B As Double = Monitorbreite_ / 1920
        Dim faktor_H As Double = Monitorhoehe_ / 1032


        Dim Faktor As Double = 0
        ' The smaller factor wins, so the form keeps its proportions and fits both dimensions; in
        ' the example above it is 0.705.
        If faktor_B < faktor_H Then
            Faktor = faktor_B
        Else
            Faktor = faktor_H
        End If


        ' With a factor of exactly 1, nothing is resized or moved.
        If Faktor <> 1 Then
            For Each ct As Control In Me.Controls
                ct.Left = ct.Left * Faktor
                ct.Top = ct.Top * Faktor
                ct.Height = ct.Height * Faktor
                ct.Width = ct.Width * Faktor
                ct.Font = New Drawing.Font(ct.Font.Name, ct.Font.Size * Faktor)
            Next

            Me.Width = Me.Width * Faktor
            Me.Height = Me.Height * Faktor
            ' The window is centred in the working area, offset by its origin so that a secondary
            ' monitor works too.
            Me.Left = Screen.FromControl(Me).WorkingArea.Left + (Monitorbreite_ - Me.Width) / 2
            Me.Top = Screen.FromControl(Me).WorkingArea.Top + (Monitorhoehe_ - Me.Height) / 2
        End If
    End Sub

    Private Sub farben_einstellen()
        For Each ct As Control In Me.Controls
            ct.BackColor = Farbe_Hintergrund
            ct.ForeColor = Farbe_Vordergrund

            ' Buttons get their own colour pair, which replaces the general colours set just
            ' above.
            If TypeOf (ct) Is Button Then
                ct.BackColor = Farbe_ButtonHintergrund
                ct.ForeColor = Farbe_ButtonVordergrund
            End If

        Next
        Me.BackColor = Farbe_Hintergrund
    End Sub

    Private Sub Datei_laden()

        On Error GoTo Fehler

        ' File number 1 is fixed, and both exits close it.
        FileOpen(1, Hilfetextname, OpenMode.Input)
        Do While Not EOF(1)
            ' LineInput strips the line ending, so CRLF is added back to keep the lines apart.
            txt_Hilfetext.AppendText(LineInput(1) & vbCrLf)
        Loop
        FileClose(1)
        Exit Sub
Fehler:
        FileClose(1)
        msgAusgabe("Hilfedatei konnte nicht geladen werden.", "OKError", "Fehler #0057")

    End Sub

    Private Sub btn_schließen_Click(sender As Object, e As EventArgs) Handles btn_schließen.Click
        Me.Close()
    End Sub


End Class
