''' <summary>
''' Displays a custom message dialog whose title, text, visible buttons and icon are set through the
''' public fields before it is shown. On load it rescales, optionally recolours, then hides all
''' icons and shows only the buttons whose flags are True and the icon selected by jb_Bild. Clicks
''' report the choice by writing a word into the shared msgErgebnis variable; OK, Yes and No also
''' close the form. The end-without-saving button additionally clears the shared Ende_mit_speichern
''' flag.
''' </summary>
Public Class form_msgAusgabe
    Public Hinweistext As String
    Public Titel As String
    Public jb_btnYes As Boolean
    Public jb_btnNo As Boolean
    Public jb_btnOK As Boolean
    Public jb_btnCancel As Boolean
    Public jb_Bild As Integer
    Public jb_EO As Boolean
    Public Property grössenanpassung As Boolean = False

    Private Sub form_msgAusgabe_load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' The scaling runs only once per instance, because repeating it would multiply sizes by
        ' the factor again.
        If grössenanpassung = False Then
            Bildschirm_einstellen()
            grössenanpassung = True
        End If

        If farben > 0 Then
            farben_einstellen()
        End If

        ' All icons start hidden, so that at most one appears after the Select Case below.
        pic_Hint.Visible = False
        pic_Question.Visible = False
        pic_Error.Visible = False

        lbl_Titel.Text = Titel
        lbl_text.Text = Hinweistext

        If jb_btnYes = True Then
            btn_ja.Visible = True
        Else
            btn_ja.Visible = False
        End If

        If jb_btnNo = True Then
            btn_nein.Visible = True
        Else
            btn_nein.Visible = False
        End If

        If jb_btnOK = True Then
            btn_ok.Visible = True
        Else
            btn_ok.Visible = False
        End If

        If jb_btnCancel = True Then
            btn_abbruch.Visible = True
        Else
            btn_abbruch.Visible = False
        End If

        If jb_EO = True Then
            btn_ende_ohne_speichern.Visible = True
        Else
            btn_ende_ohne_speichern.Visible = False
        End If

        ' 1 shows the hint icon, 2 the question icon, and 3 the error icon; any other value leaves
        ' the dialog without an icon.
        Select Case jb_Bild
            Case 1
                pic_Hint.Visible = True

            Case 2
                pic_Question.Visible = True

            Case 3
                pic_Error.Visible = True
        End Select
    End Sub

    Private Sub Bildschirm_einstellen()
        Dim Monitorbreite_ As Double = Screen.FromControl(Me).WorkingArea.Width
        Dim Monitorhoehe_ As Double = Screen.FromControl(Me).WorkingArea.Height

        ' The factors are relative to a 1920 x 1032 working area, and the smaller one is used to
        ' keep the aspect ratio.
        Dim faktor_B As Double = Monitorbreite_ / 1920
        Dim faktor_H As Double = Monitorhoehe_ / 1032


        Dim Faktor As Double = 0
        If faktor_B < faktor_H Then
            Faktor = faktor_B
        Else
            Faktor = faktor_H
        End If

        ' A dialog that already fits the screen is not shrunk. For example, on 1280 x 1032 the
        ' factor is 0.667, but if the form is narrower than 1280 the factor becomes 1.
        If Monitorbreite_ >= Me.Width And Monitorhoehe_ >= Me.Height And Faktor < 1 Then
            Faktor = 1
        End If

        ' Unlike the help form, this scaling always runs, even with a factor of 1. Only direct
        ' children of the form are resized, and each font is rebuilt with the scaled size.
        For Each ct As Control In Me.Controls
            ct.Left = ct.Left * Faktor
            ct.Top = ct.Top * Faktor
            ct.Height = ct.Height * Faktor
            ct.Width = ct.Width * Faktor
            ct.Font = New Drawing.Font(ct.Font.Name, ct.Font.Size * Faktor)
        Next

        Me.Width = Me.Width * Faktor
        Me.Height = Me.Height * Faktor
        ' The dialog is centred in the screen's working area after resizing.
        Me.Left = Screen.FromControl(Me).WorkingArea.Left + (Monitorbreite_ - Me.Width) / 2
        Me.Top = Screen.FromControl(Me).WorkingArea.Top + (Monitorhoehe_ - Me.Height) / 2
    End Sub

    Private Sub farben_einstellen()
        For Each ct As Control In Me.Controls
            ct.BackColor = Farbe_Hintergrund
            ct.ForeColor = Farbe_Vordergrund

            ' Buttons override the general background and foreground colours set just above.
            If TypeOf (ct) Is Button Then
                ct.BackColor = Farbe_ButtonHintergrund
                ct.ForeColor = Farbe_ButtonVordergrund
            End If

        Next
        Me.BackColor = Farbe_Hintergrund
    End Sub

    Private Sub btn_ok_Click(sender As Object, e As EventArgs) Handles btn_ok.Click
        ' Callers read the choice from msgErgebnis as one of the words OK, Yes, No or Cancel.
        msgErgebnis = "OK"
        Me.Close()
    End Sub

    Private Sub btn_ja_Click(sender As Object, e As EventArgs) Handles btn_ja.Click
        msgErgebnis = "Yes"
        Me.Close()
    End Sub

    Private Sub btn_nein_Click(sender As Object, e As EventArgs) Handles btn_nein.Click
        msgErgebnis = "No"
        Me.Close()
    End Sub

    Private Sub btn_abbruch_Click(sender As Object, e As EventArgs) Handles btn_abbruch.Click
        ' This handler only records Cancel in msgErgebnis.
        msgErgebnis = "Cancel"
    End Sub

    Private Sub btn_ende_ohne_speichern_Click(sender As Object, e As EventArgs) Handles btn_ende_ohne_speichern.Click
        Ende_mit_speichern = False
        ' The OK handler is reused, so the result is "OK" and the form closes after the flag is
        ' cleared.
        btn_ok_Click(Nothing, Nothing)
    End Sub


End Class
