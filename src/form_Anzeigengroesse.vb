''' <summary>
''' A dialog for choosing how the display looks for one track and for two tracks. On first load it
''' scales its layout to the screen and, if colours are switched on, applies them. It then copies
''' the shared settings texthochziehen1/2 and Anzeige_einespur/zweispuren into private working
''' fields and shows them in the controls. The change handlers keep those fields in step with the
''' controls. Only btn_OK_Click writes the fields back to the shared settings before closing, so the
''' shared values change only when OK is pressed.
''' </summary>
Public Class form_Anzeigengroesse

#Region " Variablen "

    ''' <summary>
    ''' Guards the one-time scaling in Load. Scaling multiplies the current sizes, so a second run
    ''' on the same form would apply the factor again.
    ''' </summary>
    Public Property grössenanpassung As Boolean = False

    ''' <summary>
    ''' Working copies of the shared settings. The handlers edit them while the dialog is open.
    ''' </summary>
    Private ein_texthochziehen1 As Boolean = False
    Private ein_texthochziehen2 As Boolean = False

    ''' <summary>
    ''' Holds 0 or 1. A value of 1 selects the rdo_..._1 option.
    ''' </summary>
    Private ein_Anzeige_einespur As Integer = 0
    Private ein_Anzeige_zweispuren As Integer = 0

#End Region

#Region " Form laden "

    Private Sub form_Anzeigengroesse_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        '--Abbruch wenn Form schon geladen
        If grössenanpassung = False Then
            Bildschirm_einstellen()
            grössenanpassung = True
        End If

        '--ggf. Farbe einstellen
        If farben > 0 Then
            farben_einstellen()
        End If

        'Einstellungen aus Startscripte übernehmen
        ein_texthochziehen1 = texthochziehen1
        ein_texthochziehen2 = texthochziehen2

        ein_Anzeige_einespur = Anzeige_einespur
        ein_Anzeige_zweispuren = Anzeige_zweispuren

        ' Setting Checked here raises the CheckedChanged handlers, which rewrite the ein_ fields.
        ' The checkboxes are set before the radio buttons, so a radio value of 1 can then force
        ' its checkbox on and disable it.
        If ein_texthochziehen1 = True Then
            chk_hohe_Anzeige1.Checked = True
        Else
            chk_hohe_Anzeige1.Checked = False
        End If

        If ein_texthochziehen2 = True Then
            chk_hohe_Anzeige2.Checked = True
        Else
            chk_hohe_Anzeige2.Checked = False
        End If

        ' Any stored value other than 1, including 2 or -1, shows the _0 option.
        If ein_Anzeige_einespur = 1 Then
            rdo_Anzeige1_1.Checked = True
        Else
            rdo_Anzeige1_0.Checked = True
        End If

        If ein_Anzeige_zweispuren = 1 Then
            rdo_Anzeige2_1.Checked = True
        Else
            rdo_Anzeige2_0.Checked = True
        End If

    End Sub

#End Region

#Region " Bildschirm einstellen "

    '--Layout an Bildschirm anpassen
    Private Sub Bildschirm_einstellen()
        Dim Bildschirm_Breite As Double
        Dim Bildschirm_Hoehe As Double

        '--Bildschirmauflösung
        Bildschirm_Breite = Screen.FromControl(Me).WorkingArea.Width
        Bildschirm_Hoehe = Screen.FromControl(Me).WorkingArea.Height

        ' The reference layout is 1920x1032. The smaller ratio is used so the form fits in both
        ' dimensions. For example, a 1366x728 working area gives 0.711 and 0.705, so Prozent is
        ' 0.705.
        Dim Prozent_Breite As Double = Bildschirm_Breite / 1920
        Dim Prozent_Hoehe As Double = Bildschirm_Hoehe / 1032
        Dim Prozent As Double = 0

        If Prozent_Breite < Prozent_Hoehe Then
            Prozent = Prozent_Breite
        Else
            Prozent = Prozent_Hoehe
        End If

        '--GroupBox
        GroupBox1.Width = GroupBox1.Width * Prozent
        GroupBox1.Height = GroupBox1.Height * Prozent
        GroupBox2.Width = GroupBox2.Width * Prozent
        GroupBox2.Height = GroupBox2.Height * Prozent

        ' Only the font name and the scaled size are passed, so the new font gets the default
        ' style.
        GroupBox1.Font = New Font(GroupBox1.Font.Name, GroupBox1.Font.Size * Prozent)
        GroupBox2.Font = New Font(GroupBox2.Font.Name, GroupBox2.Font.Size * Prozent)

        GroupBox1.Left = GroupBox1.Left * Prozent
        GroupBox2.Left = GroupBox2.Left * Prozent

        GroupBox1.Top = GroupBox1.Top * Prozent
        GroupBox2.Top = GroupBox2.Top * Prozent

        ' For the controls inside the group boxes, only Top and Left are scaled; their size and
        ' font keep the designer values.
        rdo_Anzeige1_0.Top = rdo_Anzeige1_0.Top * Prozent
        rdo_Anzeige1_1.Top = rdo_Anzeige1_1.Top * Prozent
        chk_hohe_Anzeige1.Top = chk_hohe_Anzeige1.Top * Prozent

        rdo_Anzeige1_0.Left = rdo_Anzeige1_0.Left * Prozent
        rdo_Anzeige1_1.Left = rdo_Anzeige1_1.Left * Prozent
        chk_hohe_Anzeige1.Left = chk_hohe_Anzeige1.Left * Prozent

        rdo_Anzeige2_0.Top = rdo_Anzeige2_0.Top * Prozent
        rdo_Anzeige2_1.Top = rdo_Anzeige2_1.Top * Prozent
        chk_hohe_Anzeige2.Top = chk_hohe_Anzeige2.Top * Prozent

        rdo_Anzeige2_0.Left = rdo_Anzeige2_0.Left * Prozent
        rdo_Anzeige2_1.Left = rdo_Anzeige2_1.Left * Prozent
        chk_hohe_Anzeige2.Left = chk_hohe_Anzeige2.Left * Prozent

        '--Buttons
        btn_abbrechen.Left = btn_abbrechen.Left * Prozent
        btn_abbrechen.Top = btn_abbrechen.Top * Prozent
        btn_abbrechen.Width = btn_abbrechen.Width * Prozent
        btn_abbrechen.Height = btn_abbrechen.Height * Prozent

        btn_abbrechen.Font = New Font(btn_abbrechen.Font.Name, btn_abbrechen.Font.Size * Prozent)

        btn_OK.Left = btn_OK.Left * Prozent
        btn_OK.Top = btn_OK.Top * Prozent
        btn_OK.Width = btn_OK.Width * Prozent
        btn_OK.Height = btn_OK.Height * Prozent

        btn_OK.Font = New Font(btn_OK.Font.Name, btn_OK.Font.Size * Prozent)

        '--Form
        Me.Width = Me.Width * Prozent
        Me.Height = Me.Height * Prozent
        ' Centres the form in the working area. Adding WorkingArea.Left and WorkingArea.Top keeps
        ' it on the current screen when that screen does not start at 0,0.
        Me.Left = Screen.FromControl(Me).WorkingArea.Left + (Bildschirm_Breite - Me.Width) / 2
        Me.Top = Screen.FromControl(Me).WorkingArea.Top + (Bildschirm_Hoehe - Me.Height) / 2
    End Sub

    Private Sub farben_einstellen()
        ' Walks only the form's direct children. A Button first gets the general colours and then
        ' has them overwritten with the button colours.
        For Each control As Control In Me.Controls
            control.BackColor = Farbe_Hintergrund
            control.ForeColor = Farbe_Vordergrund

            If TypeOf (control) Is Button Then
                control.BackColor = Farbe_ButtonHintergrund
                control.ForeColor = Farbe_ButtonVordergrund
            End If
        Next

        Me.BackColor = Farbe_Hintergrund
    End Sub

#End Region

#Region " Untermenüs "

    ''' <summary>
    ''' Choosing option 1 forces the high display on and locks the checkbox. Choosing option 0
    ''' unlocks the checkbox but keeps its current checked state.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(sender As Object, e As EventArgs) Handles rdo_Anzeige1_0.CheckedChanged, rdo_Anzeige1_1.CheckedChanged
        If rdo_Anzeige1_0.Checked Then
            ein_Anzeige_einespur = 0
            chk_hohe_Anzeige1.Enabled = True
        End If

        If rdo_Anzeige1_1.Checked Then
            ein_Anzeige_einespur = 1
            chk_hohe_Anzeige1.Checked = True
            ein_texthochziehen1 = True
            chk_hohe_Anzeige1.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Also runs when Checked is set from code in Load or in the radio handler, so the field always
    ''' mirrors the checkbox.
    ''' </summary>
    Private Sub chk_hohe_Anzeige1_CheckedChanged(sender As Object, e As EventArgs) Handles chk_hohe_Anzeige1.CheckedChanged
        If chk_hohe_Anzeige1.Checked = True Then
            ein_texthochziehen1 = True
        Else
            ein_texthochziehen1 = False
        End If
    End Sub

    Private Sub RadioButton2_CheckedChanged(sender As Object, e As EventArgs) Handles rdo_Anzeige2_0.CheckedChanged, rdo_Anzeige2_1.CheckedChanged
        If rdo_Anzeige2_0.Checked Then
            ein_Anzeige_zweispuren = 0
            chk_hohe_Anzeige2.Enabled = True
        End If

        If rdo_Anzeige2_1.Checked Then
            ein_Anzeige_zweispuren = 1
            chk_hohe_Anzeige2.Checked = True
            ein_texthochziehen2 = True
            chk_hohe_Anzeige2.Enabled = False
        End If
    End Sub

    Private Sub chk_hohe_Anzeige2_CheckedChanged(sender As Object, e As EventArgs) Handles chk_hohe_Anzeige2.CheckedChanged
        If chk_hohe_Anzeige2.Checked = True Then
            ein_texthochziehen2 = True
        Else
            ein_texthochziehen2 = False
        End If
    End Sub

    ''' <summary>
    ''' Copies the working fields to the shared settings and then closes the form.
    ''' </summary>
    Private Sub btn_OK_Click(sender As Object, e As EventArgs) Handles btn_OK.Click
        texthochziehen1 = ein_texthochziehen1
        texthochziehen2 = ein_texthochziehen2

        Anzeige_einespur = ein_Anzeige_einespur
        Anzeige_zweispuren = ein_Anzeige_zweispuren

        Me.Close()
    End Sub

#End Region

End Class
