''' <summary>
''' Lets the user choose eight interface colors, either from three fixed schemes or one at a time
''' through a color dialog, and previews them on this form's own controls. On load the current
''' colors are copied from Startscripte into private working fields, the layout is optionally
''' rescaled to the screen, and the form is repainted when Startscripte.farben is above zero. Each
''' change writes the working fields and then calls farben_einstellen to repaint. Only btn_OK copies
''' the fields back into Startscripte, but scheme buttons and dialog picks set Startscripte.farben
''' at once, so that flag changes even if the user later cancels.
''' </summary>
Public Class form_Farben
    ''' <summary>
    ''' Guards the scaling so it runs at most once per instance: Load sets it True after scaling, so
    ''' loading the same instance again does not multiply the sizes a second time. A caller can set
    ''' it True beforehand to skip scaling entirely.
    ''' </summary>
    Public Property grössenanpassung As Boolean = False
    Private ein_Stimme As Integer = 0
    Private ein_Stimmlautstärke As Integer = 10
    ''' <summary>
    ''' Gates the combo box handler. It is False while Load sets the initial selection and becomes
    ''' False again after OK or cancel, so index changes at those times open no dialog.
    ''' </summary>
    Private Farbauswahlfenster_anzeigen As Boolean = False
    ''' <summary>
    ''' Working copies of the eight colors. All edits land here and reach Startscripte only through
    ''' btn_OK_Click.
    ''' </summary>
    Private ein_Farbe_Hintergrund As Color
    Private ein_Farbe_Hintergrund2 As Color
    Private ein_Farbe_HintergrundRennen As Color
    Private ein_Farbe_ButtonHintergrund As Color
    Private ein_Farbe_Vordergrund As Color
    Private ein_Farbe_ButtonVordergrund As Color
    Private ein_Farbe_TextHintergrund As Color
    Private ein_Farbe_TextVordergrund As Color



    Private Sub form_Farben_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If grössenanpassung = False Then
            Call Bildschirm_einstellen()
            grössenanpassung = True
        End If
        ein_Farbe_Hintergrund = Startscripte.Farbe_Hintergrund
        ein_Farbe_Hintergrund2 = Startscripte.Farbe_Hintergrund2
        ein_Farbe_HintergrundRennen = Startscripte.Farbe_HintergrundRennen
        ein_Farbe_ButtonHintergrund = Startscripte.Farbe_ButtonHintergrund
        ein_Farbe_Vordergrund = Startscripte.Farbe_Vordergrund
        ein_Farbe_ButtonVordergrund = Startscripte.Farbe_ButtonVordergrund
        ein_Farbe_TextHintergrund = Startscripte.Farbe_TextHintergrund
        ein_Farbe_TextVordergrund = Startscripte.Farbe_TextVordergrund
        ' The selection is set while the gate flag is still False, so the SelectedIndexChanged
        ' event this may raise opens no color dialog.
        cbo_Auswahl.SelectedIndex = 0
        Farbauswahlfenster_anzeigen = True
        ' Values 1 and 2 are set in this form. With 0 the controls keep their designer colors.
        If Startscripte.farben > 0 Then
            Call farben_einstellen()
        End If

    End Sub

    Private Sub Bildschirm_einstellen()
        'Bestimmung des Bildschirms
        Dim fkt_Skalierung As Double
        Dim Bild_x As Double
        Dim Bild_y As Double
        Bild_x = Screen.FromControl(Me).WorkingArea.Width()
        Bild_y = Screen.FromControl(Me).WorkingArea.Height
        Dim Quotient_1 As Double
        Dim Quotient_2 As Double
        ' The reference size is 1920 by 1032. For a 1280 by 984 working area the ratios are 0.667
        ' and 0.953, and the smaller one, 0.667, is used, so the form keeps its proportions and
        ' fits both dimensions.
        Quotient_1 = Bild_x / 1920
        Quotient_2 = Bild_y / 1032  '1032   abzüglich Taskleiste
        Dim gesamt_Quotient As Double = 0
        If Quotient_1 < Quotient_2 Then gesamt_Quotient = Quotient_1 Else gesamt_Quotient = Quotient_2
        ' A form that already fits the screen is never shrunk: a factor below 1 is raised to 1. A
        ' factor above 1 still enlarges it on larger screens.
        If Bild_x >= Me.Width And Bild_y >= Me.Height And gesamt_Quotient < 1 Then gesamt_Quotient = 1

        ' Only three levels of nesting are scaled. Controls nested deeper keep their designer size
        ' and position. Each product is stored into an integer property, so it is rounded.
        For Each Obj As Windows.Forms.Control In Me.Controls
            Obj.Left = Obj.Left * gesamt_Quotient
            Obj.Top = Obj.Top * gesamt_Quotient
            Obj.Height = Obj.Height * gesamt_Quotient
            Obj.Width = Obj.Width * gesamt_Quotient
            Obj.Font = New Drawing.Font(Obj.Font.Name, Obj.Font.Size * gesamt_Quotient)

            For Each sub_Obj As Windows.Forms.Control In Obj.Controls
                sub_Obj.Left = sub_Obj.Left * gesamt_Quotient
                sub_Obj.Top = sub_Obj.Top * gesamt_Quotient
                sub_Obj.Height = sub_Obj.Height * gesamt_Quotient
                sub_Obj.Width = sub_Obj.Width * gesamt_Quotient
                ' A child without its own font returns its parent's font object, which was just
                ' rescaled. The reference test skips such children so their text is not scaled
                ' twice.
                If sub_Obj.Font IsNot Obj.Font Then sub_Obj.Font = New Drawing.Font(sub_Obj.Font.Name, sub_Obj.Font.Size * gesamt_Quotient)
                For Each sub_sub_Obj As Windows.Forms.Control In sub_Obj.Controls
                    sub_sub_Obj.Left = sub_sub_Obj.Left * gesamt_Quotient
                    sub_sub_Obj.Top = sub_sub_Obj.Top * gesamt_Quotient
                    sub_sub_Obj.Height = sub_sub_Obj.Height * gesamt_Quotient
                    sub_sub_Obj.Width = sub_sub_Obj.Width * gesamt_Quotient
                    If sub_sub_Obj.Font IsNot sub_Obj.Font Then sub_sub_Obj.Font = New Drawing.Font(sub_sub_Obj.Font.Name, sub_sub_Obj.Font.Size * gesamt_Quotient)
                Next
            Next
        Next

        Me.Width = Me.Width * gesamt_Quotient
        Me.Height = Me.Height * gesamt_Quotient
        ' Centering uses the new size, so it must follow the resize. The working-area offset keeps
        ' the form on the same monitor.
        Me.Left = Screen.FromControl(Me).WorkingArea.Left + (Bild_x - Me.Width) / 2
        Me.Top = Screen.FromControl(Me).WorkingArea.Top + (Bild_y - Me.Height) / 2
    End Sub
    Private Sub farben_einstellen()
        ' Every control up to three levels deep first gets the general colors, and buttons are
        ' then overridden with the button colors.
        For Each Obj As Windows.Forms.Control In Me.Controls
            Obj.BackColor = ein_Farbe_Hintergrund
            Obj.ForeColor = ein_Farbe_Vordergrund
            If TypeOf Obj Is Button Then
                Obj.BackColor = ein_Farbe_ButtonHintergrund
                Obj.ForeColor = ein_Farbe_ButtonVordergrund
            End If
            For Each sub_Obj As Windows.Forms.Control In Obj.Controls
                sub_Obj.BackColor = ein_Farbe_Hintergrund
                sub_Obj.ForeColor = ein_Farbe_Vordergrund
                If TypeOf sub_Obj Is Button Then
                    sub_Obj.BackColor = ein_Farbe_ButtonHintergrund
                    sub_Obj.ForeColor = ein_Farbe_ButtonVordergrund
                End If
                For Each sub_sub_Obj As Windows.Forms.Control In sub_Obj.Controls
                    sub_sub_Obj.BackColor = ein_Farbe_Hintergrund
                    sub_sub_Obj.ForeColor = ein_Farbe_Vordergrund
                    If TypeOf sub_sub_Obj Is Button Then
                        sub_sub_Obj.BackColor = ein_Farbe_ButtonHintergrund
                        sub_sub_Obj.ForeColor = ein_Farbe_ButtonVordergrund
                    End If
                Next
            Next
        Next
        ' These assignments must come after the loops, or the general colors set there would
        ' overwrite them.
        pan_Rennbildschirm.BackColor = ein_Farbe_HintergrundRennen
        pan_Ampel.BackColor = ein_Farbe_Hintergrund2
        pic_ampel1.BackColor = ein_Farbe_Hintergrund2
        pic_Ampel2.BackColor = ein_Farbe_Hintergrund2
        pic_Ampel3.BackColor = ein_Farbe_Hintergrund2
        pic_Ampel4.BackColor = ein_Farbe_Hintergrund2
        pic_Ampel5.BackColor = ein_Farbe_Hintergrund2
        txt_Beispiel.BackColor= ein_Farbe_TextHintergrund
        txt_Beispiel.ForeColor = ein_Farbe_TextVordergrund
        cbo_Auswahl.BackColor = ein_Farbe_TextHintergrund
        cbo_Auswahl.ForeColor = ein_Farbe_TextVordergrund
        Me.BackColor = ein_Farbe_Hintergrund
    End Sub

    Private Sub btn_dunkel_Click(sender As Object, e As EventArgs) Handles btn_dunkel.Click
        ' The flag is written immediately, even though the colors reach Startscripte only if OK is
        ' pressed.
        Startscripte.farben = 2
        ein_Farbe_Hintergrund = System.Drawing.Color.FromArgb((255), (50), (50), (50))
        ein_Farbe_Hintergrund2 = System.Drawing.Color.FromArgb((255), (120), (120), (120))
        ein_Farbe_HintergrundRennen = System.Drawing.Color.FromArgb((255), (80), (80), (80))
        ein_Farbe_ButtonHintergrund = System.Drawing.Color.FromArgb((255), (105), (105), (105))
        ein_Farbe_Vordergrund = System.Drawing.Color.FromArgb((255), (240), (240), (240))
        ein_Farbe_ButtonVordergrund = System.Drawing.Color.FromArgb((255), (200), (200), (200))
        ' In this scheme, text boxes and the combo box share the general background and foreground
        ' colors.
        ein_Farbe_TextHintergrund = ein_Farbe_Hintergrund
        ein_Farbe_TextVordergrund = ein_Farbe_Vordergrund
        Call farben_einstellen()
    End Sub

    Private Sub btn_hell_Click(sender As Object, e As EventArgs) Handles btn_hell.Click
        Startscripte.farben = 2
        ein_Farbe_Hintergrund = System.Drawing.Color.FromArgb((255), (240), (240), (240))
        ein_Farbe_Hintergrund2 = System.Drawing.Color.FromArgb((255), (105), (105), (105))
        ein_Farbe_HintergrundRennen = System.Drawing.Color.FromArgb((255), (160), (160), (160))
        ein_Farbe_ButtonHintergrund = System.Drawing.Color.FromArgb((255), (253), (253), (253))
        ein_Farbe_Vordergrund = System.Drawing.Color.FromArgb((255), (0), (0), (0))
        ein_Farbe_ButtonVordergrund = System.Drawing.Color.FromArgb((255), (50), (50), (50))
        ein_Farbe_TextHintergrund = System.Drawing.Color.FromArgb((255), (253), (253), (253))
        ein_Farbe_TextVordergrund = System.Drawing.Color.FromArgb((255), (0), (0), (0))
        Call farben_einstellen()
    End Sub

    Private Sub btn_classic_Click(sender As Object, e As EventArgs) Handles btn_classic.Click
        Startscripte.farben = 2
        ein_Farbe_Hintergrund = System.Drawing.Color.FromArgb((255), (0), (0), (192))
        ein_Farbe_Hintergrund2 = System.Drawing.Color.FromArgb((255), (128), (128), (255))
        ein_Farbe_HintergrundRennen = System.Drawing.Color.FromArgb((255), (80), (80), (255))
        ein_Farbe_ButtonHintergrund = System.Drawing.Color.FromArgb((255), (80), (80), (255))
        ein_Farbe_Vordergrund = System.Drawing.Color.FromArgb((255), (255), (255), (0))
        ein_Farbe_ButtonVordergrund = System.Drawing.Color.FromArgb((255), (255), (255), (255))
        ein_Farbe_TextHintergrund = ein_Farbe_Hintergrund
        ein_Farbe_TextVordergrund = ein_Farbe_Vordergrund
        Call farben_einstellen()
    End Sub

    Private Sub cbo_Auswahl_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbo_Auswahl.SelectedIndexChanged
        If Farbauswahlfenster_anzeigen = True Then
            ' The dialog opens whenever the selection changes, so picking an entry is itself the
            ' action. Choosing the already selected entry raises no event and opens nothing. If
            ' the dialog is cancelled, nothing changes.
            If Farbauswahl.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                ' Indexes 0 to 7 map to the eight color slots in this order, so the combo box
                ' items must stay in the same order.
                If cbo_Auswahl.SelectedIndex = 0 Then ein_Farbe_Hintergrund = Farbauswahl.Color
                If cbo_Auswahl.SelectedIndex = 1 Then ein_Farbe_Hintergrund2 = Farbauswahl.Color
                If cbo_Auswahl.SelectedIndex = 2 Then ein_Farbe_HintergrundRennen = Farbauswahl.Color
                If cbo_Auswahl.SelectedIndex = 3 Then ein_Farbe_ButtonHintergrund = Farbauswahl.Color
                If cbo_Auswahl.SelectedIndex = 4 Then ein_Farbe_Vordergrund = Farbauswahl.Color
                If cbo_Auswahl.SelectedIndex = 5 Then ein_Farbe_ButtonVordergrund = Farbauswahl.Color
                If cbo_Auswahl.SelectedIndex = 6 Then ein_Farbe_TextHintergrund = Farbauswahl.Color
                If cbo_Auswahl.SelectedIndex = 7 Then ein_Farbe_TextVordergrund = Farbauswahl.Color
                Startscripte.farben = 2
                Call farben_einstellen()
            End If
        End If
    End Sub

    Private Sub btn_OK_Click(sender As Object, e As EventArgs) Handles btn_OK.Click
        Startscripte.Farbe_Hintergrund = ein_Farbe_Hintergrund
        Startscripte.Farbe_Hintergrund2 = ein_Farbe_Hintergrund2
        Startscripte.Farbe_HintergrundRennen = ein_Farbe_HintergrundRennen
        Startscripte.Farbe_ButtonHintergrund = ein_Farbe_ButtonHintergrund
        Startscripte.Farbe_Vordergrund = ein_Farbe_Vordergrund
        Startscripte.Farbe_ButtonVordergrund = ein_Farbe_ButtonVordergrund
        Startscripte.Farbe_TextHintergrund = ein_Farbe_TextHintergrund
        Startscripte.Farbe_TextVordergrund = ein_Farbe_TextVordergrund
        ' Clearing the gate stops later selection changes from opening the dialog.
        Farbauswahlfenster_anzeigen = False
    End Sub

    Private Sub btn_Standardfarben_Click(sender As Object, e As EventArgs) Handles btn_Standardfarben.Click
        ' Reuses the light scheme handler to fill the working colors, then overrides the flag
        ' value 2 that it set with 1. As with the other schemes, the colors are saved only if OK
        ' is pressed.
        Call btn_hell_Click(Nothing, Nothing)
        Startscripte.farben = 1
        Startscripte.msgAusgabe("Die Änderung wird erst nach einem Programmneustart vollständig aktiv, solange wird hilfsweise das helle Farbschema aktiviert", "OKHint", "Hinweis")
    End Sub

    Private Sub btn_abbrechen_Click(sender As Object, e As EventArgs) Handles btn_abbrechen.Click
        ' Cancelling simply leaves Startscripte's colors untouched, because the working fields are
        ' not copied back. Any flag value set by a scheme button or a dialog pick stays in place.
        Farbauswahlfenster_anzeigen = False
    End Sub
End Class
