''' <summary>
''' A dialog that shows a driver name, a hint text and a path, which the caller sets through its
''' properties before the form loads. On load it scales its layout to the current screen once,
''' applies the shared color scheme when farben is above zero, and then copies the three property
''' values into its labels and text box. Scaling and coloring both reach only the form's direct
''' controls and their immediate children, so controls nested deeper are left unchanged.
''' </summary>
Public Class dlg_Treiberinstallation_nicht_automatisch

    Public Property grössenanpassung As Boolean = False
    Public Property Treibername As String = ""
    Public Property Hinweistext As String = ""
    Public Property Pfad As String = ""

    Private Sub dlg_Treiberinstallation_nicht_automatisch_load(sender As Object, e As EventArgs) Handles Me.Load
        ' The flag keeps a reloaded instance from being scaled a second time, and a caller that
        ' sets it to True beforehand skips scaling entirely.
        If grössenanpassung = False Then
            Bildschirm_einstellen()
            grössenanpassung = True
        End If

        If farben > 0 Then
            farben_einstellen()
        End If

        lbl_treibername.Text = Treibername
        lbl_hinweistext.Text = Hinweistext
        txt_pfadangabe.Text = Pfad
    End Sub

    Private Sub Bildschirm_einstellen()
        Dim pcw As Double = Screen.FromControl(Me).WorkingArea.Width
        Dim pch As Double = Screen.FromControl(Me).WorkingArea.Height
        Dim pcx As Integer = Screen.FromControl(Me).WorkingArea.Left
        Dim pcy As Integer = Screen.FromControl(Me).WorkingArea.Top
        ' The working area is compared with a 1920x1032 reference, and the smaller factor wins so
        ' the whole layout fits. For example, 1280x984 gives fw 0.667 and fh 0.953, so f is 0.667.
        Dim fw = pcw / 1920
        Dim fh = pch / 1032
        Dim f = 0.0
        If fw < fh Then
            f = fw
        Else
            f = fh
        End If
        ' A form that already fits is not shrunk, but a factor above 1 still enlarges it.
        If pcw >= Me.Width And pch >= Me.Height And f < 1 Then
            f = 1
        End If
        For Each ctl As Control In Me.Controls
            ctl.Left = CInt(ctl.Left * f)
            ctl.Top = CInt(ctl.Top * f)
            ctl.Height = CInt(ctl.Height * f)
            ctl.Width = CInt(ctl.Width * f)
            ctl.Font = New Font(ctl.Font.Name, CSng(ctl.Font.Size * f), ctl.Font.Style)
            For Each sctl As Control In ctl.Controls
                sctl.Left = CInt(sctl.Left * f)
                sctl.Top = CInt(sctl.Top * f)
                sctl.Height = CInt(sctl.Height * f)
                sctl.Width = CInt(sctl.Width * f)
                ' A child that inherits its parent's font returns the parent's new, already scaled
                ' Font object, so it is skipped to avoid scaling it twice.
                If sctl.Font IsNot ctl.Font Then sctl.Font = New Font(sctl.Font.Name, CSng(sctl.Font.Size * f), sctl.Font.Style)
            Next
        Next
        Me.Width = CInt(Me.Width * f)
        Me.Height = CInt(Me.Height * f)
        ' The offsets centre the form within the working area, which matters on monitors whose
        ' area does not start at 0,0.
        Me.Left = pcx + CInt((pcw - Me.Width) / 2)
        Me.Top = pcy + CInt((pch - Me.Height) / 2)
    End Sub

    Private Sub farben_einstellen()
        For Each ctl As Control In Me.Controls
            ctl.BackColor = Farbe_Hintergrund
            ctl.ForeColor = Farbe_Vordergrund
            ' Buttons get their own color pair, which replaces the general colors set just above.
            If TypeOf ctl Is Button Then
                ctl.BackColor = Farbe_ButtonHintergrund
                ctl.ForeColor = Farbe_ButtonVordergrund
            End If
            For Each sctl As Control In ctl.Controls
                sctl.BackColor = Farbe_Hintergrund
                sctl.ForeColor = Farbe_Vordergrund
                If TypeOf sctl Is Button Then
                    sctl.BackColor = Farbe_ButtonHintergrund
                    sctl.ForeColor = Farbe_ButtonVordergrund
                End If
            Next
        Next
        Me.BackColor = Farbe_Hintergrund
    End Sub
End Class
