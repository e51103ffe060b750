' Lets the user view or enter the four-part license key for Carrera Control Unit mode and writes
' it to the shared CU_Lizenz and CU_Lizenz_gültig values. On load the form scales itself to the
' screen once, saves the current license state and fills four text boxes from the dash-separated
' key. OK joins the boxes, has CU_Lizenz_prüfen set the validity flag and updates Form1's hardware
' label. Button1 puts the saved state back before closing.
Option Compare Text
Public Class form_CU_Lizenz
    Public Property grössenanpassung As Boolean = False
    Dim Lizenzteil() As String
    ''' <summary>
    ''' Copy of the shared license state taken at load, so Button1 can undo changes made while the
    ''' form was open, including a clear by btn_löschen.
    ''' </summary>
    Dim ein_CU_Lizenz_gültig = False
    Dim ein_CU_Lizenz As String = ""
    Private Sub form_CU_Lizenz_load(sender As Object, e As EventArgs) Handles Me.Load
        ' If the key has fewer than four dash-separated parts, indexing Lizenzteil raises an
        ' error; this setting skips those lines, so the remaining boxes stay unfilled instead of
        ' the load stopping.
        On Error Resume Next
        ' The flag keeps repeated loads of the same instance from scaling the controls again.
        If Not grössenanpassung Then
            Call Bildschirm_einstellen()
            grössenanpassung = True
        End If
        ein_CU_Lizenz_gültig = CU_Lizenz_gültig
        ein_CU_Lizenz = CU_Lizenz
        Lizenzteil = Split(CU_Lizenz, "-")
        ' A length of 27 matches four 6-character parts plus three dashes (4×6+3).
        If CU_Lizenz_gültig And CU_Lizenz.Length = 27 Then
            lbl_lizenz_top1.Text = "LapTimer Lizenzschlüssel für Carrera Conrol Unit"
            lbl_lizenz_top2.Text = "Dein Lizenzschlüssel lautet:"
        Else
            lbl_lizenz_top1.Text = "Der Lizenzschlüssel fehlt oder ist fehlerhaft!"
            lbl_lizenz_top2.Text = "Bitte einen gültigen Lizenzschlüssel eingeben:"
        End If
        txt_LizenzTeil1.Text = Lizenzteil(0)
        txt_LizenzTeil2.Text = Lizenzteil(1)
        txt_LizenzTeil3.Text = Lizenzteil(2)
        txt_LizenzTeil4.Text = Lizenzteil(3)

    End Sub

    ''' <summary>
    ''' Scales the layout from a 1920×1032 reference working area to the current screen. Positions,
    ''' sizes and fonts of top-level controls are scaled, and positions and sizes of their direct
    ''' children.
    ''' </summary>
    Private Sub Bildschirm_einstellen()
        Dim screen_width As Double = Screen.FromControl(Me).WorkingArea.Width
        Dim screen_height As Double = Screen.FromControl(Me).WorkingArea.Height
        Dim verhältnis_x As Double = screen_width / 1920.0
        Dim verhältnis_y As Double = screen_height / 1032.0
        Dim verhältnis As Double = 0
        ' The smaller ratio keeps the form inside both dimensions. For a 1366×728 area, x is 0.711
        ' and y is 0.705, so 0.705 is used.
        If verhältnis_x < verhältnis_y Then
            verhältnis = verhältnis_x
        Else
            verhältnis = verhältnis_y
        End If
        If verhältnis <> 1 Then
            For Each ctl As Control In Me.Controls
                ctl.Left = CInt(ctl.Left * verhältnis)
                ctl.Top = CInt(ctl.Top * verhältnis)
                ctl.Height = CInt(ctl.Height * verhältnis)
                ctl.Width = CInt(ctl.Width * verhältnis)
                ctl.Font = New Font(ctl.Font.Name, ctl.Font.Size * verhältnis)

                For Each sub_ctl As Control In ctl.Controls
                    sub_ctl.Left = CInt(sub_ctl.Left * verhältnis)
                    sub_ctl.Top = CInt(sub_ctl.Top * verhältnis)
                    sub_ctl.Height = CInt(sub_ctl.Height * verhältnis)
                    sub_ctl.Width = CInt(sub_ctl.Width * verhältnis)
                Next sub_ctl
            Next ctl
        End If
        ' The form is resized and centred even when the ratio is exactly 1.
        Me.Width = CInt(Me.Width * verhältnis)
        Me.Height = CInt(Me.Height * verhältnis)
        Me.Left = CInt((screen_width - Me.Width) / 2.0)
        Me.Top = CInt((screen_height - Me.Height) / 2.0)

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        ' Restores the state saved at load, because btn_löschen changes the shared values before
        ' the form is closed.
        CU_Lizenz = ein_CU_Lizenz
        CU_Lizenz_gültig = ein_CU_Lizenz_gültig
        Me.Close()
    End Sub

    Private Sub btn_OK_Click(sender As Object, e As EventArgs) Handles btn_OK.Click


        ' If all four boxes are empty, the license is removed and marked invalid without running
        ' the check.
        If (txt_LizenzTeil1.Text = "" And txt_LizenzTeil2.Text = "" And txt_LizenzTeil3.Text = "" And txt_LizenzTeil4.Text = "") Then
            CU_Lizenz = ""
            CU_Lizenz_gültig = False
            Form1.lbl_Hardwareart.Text = "Lizenz ungültig!"
            Me.Close()
        Else
            CU_Lizenz = txt_LizenzTeil1.Text + "-" + txt_LizenzTeil2.Text + "-" + txt_LizenzTeil3.Text + "-" + txt_LizenzTeil4.Text
            Call CU_Lizenz_prüfen()
            If CU_Lizenz_gültig Then
                Form1.lbl_Hardwareart.Text = "Carrera CU"
                Me.Close()
            Else
                ' On an invalid key the form stays open, and CU_Lizenz keeps the key that was
                ' typed in.
                Call msgAusgabe("Bitte gebe eine gültige Lizenz ein.", "OKHint", "ungültiger Lizenzschlüssel")
            End If
        End If

    End Sub

    Private Sub btn_löschen_Click(sender As Object, e As EventArgs) Handles btn_löschen.Click
        txt_LizenzTeil1.Text = ""
        txt_LizenzTeil2.Text = ""
        txt_LizenzTeil3.Text = ""
        txt_LizenzTeil4.Text = ""
        CU_Lizenz = ""
        CU_Lizenz_gültig = False
    End Sub

    Private Sub txt_LizenzTeil1_TextChanged(sender As Object, e As EventArgs) Handles txt_LizenzTeil1.TextChanged
        ' Moves focus on once a part reaches 6 characters, so the whole key can be typed without
        ' tabbing.
        If txt_LizenzTeil1.Text.Length = 6 Then txt_LizenzTeil2.Focus()
    End Sub

    Private Sub txt_LizenzTeil2_TextChanged(sender As Object, e As EventArgs) Handles txt_LizenzTeil2.TextChanged
        If txt_LizenzTeil2.Text.Length = 6 Then txt_LizenzTeil3.Focus()
    End Sub

    Private Sub txt_LizenzTeil3_TextChanged(sender As Object, e As EventArgs) Handles txt_LizenzTeil3.TextChanged
        If txt_LizenzTeil3.Text.Length = 6 Then txt_LizenzTeil4.Focus()
    End Sub

    Private Sub txt_LizenzTeil4_TextChanged(sender As Object, e As EventArgs) Handles txt_LizenzTeil4.TextChanged
        If txt_LizenzTeil4.Text.Length = 6 Then btn_OK.Focus()
    End Sub


End Class
