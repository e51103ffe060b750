' Benutzer Code dieser Oberfläche
Public Class form_spracheinstellungen
    ''' <summary>
    ''' Guards the one-time layout scaling in Load: the form sets it to True after the first
    ''' scaling, so loading again does not shrink or grow the controls a second time.
    ''' </summary>
    Public Property grössenanpassung As Boolean = False
    ''' <summary>
    ''' Working copies of the voice index and volume, edited while the dialog is open and written
    ''' back to Stimme and Stimmlautstärke only by OK. Volume uses a 0–10 scale.
    ''' </summary>
    Dim ein_Stimme As Integer = 0
    Dim ein_Stimmlautstärke As Integer = 10


    Private Sub form_soundeinstellungen_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Copies the stored settings first so that Cancel can discard every change by simply not
        ' writing these copies back.
        ein_Stimme = Stimme
        ein_Stimmlautstärke = Stimmlautstärke
        If grössenanpassung = False Then
            Call Bildschirm_einstellen()
            grössenanpassung = True
        End If
        If farben > 0 Then
            Call farben_einstellen()
        End If
        cbo_Stimmen.Items.Clear()
        For i As Integer = 0 To (Stimmliste.Count - 1)
            cbo_Stimmen.Items.Add(Stimmliste(i))
        Next
        ' The combo was just filled in the same order as Stimmliste, so ein_Stimme must be a valid
        ' index into Stimmliste or this line throws.
        cbo_Stimmen.Text = Stimmliste(ein_Stimme)
        trk_Lautstärke.Value = ein_Stimmlautstärke
        lbl_Stimmen3.Text = ein_Stimmlautstärke.ToString
        If sound = True Then rdb_Sound.Checked = True
        If sprache = True Then rdb_Sprache.Checked = True
        If soundsprache = True Then rdb_Soundsprache.Checked = True
        ' Combo index 0 means results are read aloud and index 1 means they are not; btn_OK_Click
        ' reads it back the same way.
        If sprache_ergebnisse = True Then
            cbo_ergebnisse_vorlesen.SelectedIndex = 0
        Else
            cbo_ergebnisse_vorlesen.SelectedIndex = 1
        End If
    End Sub


    Private Sub Bildschirm_einstellen()
        Dim x As Double = Screen.FromControl(Me).WorkingArea.Width
        Dim y As Double = Screen.FromControl(Me).WorkingArea.Height
        ' Compares the working area with a 1920×1032 reference and takes the smaller ratio so the
        ' form fits on both axes. For example, 1280×1032 gives m_x 0.667 and m_y 1, so faktor is
        ' 0.667.
        Dim m_x As Double = x / 1920
        Dim m_y As Double = y / 1032
        Dim x_faktor As Double = 0
        Dim faktor As Double = 0

        If m_x < m_y Then
            x_faktor = m_x
        Else
            x_faktor = m_y
        End If
        faktor = x_faktor
        ' If the form already fits the working area, it is not shrunk. A factor above 1, such as 2
        ' on 3840×2064, still enlarges it.
        If x >= Me.Width And y >= Me.Height And faktor < 1 Then faktor = 1

        For Each item As Control In Me.Controls
            item.Left = CInt(item.Left * faktor)
            item.Top = CInt(item.Top * faktor)
            item.Height = CInt(item.Height * faktor)
            item.Width = CInt(item.Width * faktor)
            item.Font = New Font(item.Font.Name, CSng(item.Font.Size * faktor))
            ' Only one nesting level is repositioned, and child fonts are left unscaled here.
            For Each item_klein As Control In item.Controls
                item_klein.Left = CInt(item_klein.Left * faktor)
                item_klein.Top = CInt(item_klein.Top * faktor)
                item_klein.Height = CInt(item_klein.Height * faktor)
                item_klein.Width = CInt(item_klein.Width * faktor)
            Next
        Next

        Me.Width = CInt(Me.Width * faktor)
        Me.Height = CInt(Me.Height * faktor)
        ' Centres the resized form inside the working area, offset by the area's own left and top
        ' edge.
        Me.Left = Screen.FromControl(Me).WorkingArea.Left + CInt(((x - Me.Width) / 2))
        Me.Top = Screen.FromControl(Me).WorkingArea.Top + CInt(((y - Me.Height) / 2))
    End Sub
    Private Sub farben_einstellen()
        Dim tet As String = ""
        For Each item As Control In Me.Controls
            item.BackColor = Farbe_Hintergrund
            item.ForeColor = Farbe_Vordergrund
            tet = item.ToString
            ' Buttons and ComboBoxes first get the general colours and then have them overwritten
            ' by their own pair. Nested controls get the same treatment one level deep.
            If TypeOf item Is Button Then
                item.BackColor = Farbe_ButtonHintergrund
                item.ForeColor = Farbe_ButtonVordergrund
            End If
            If TypeOf item Is ComboBox Then
                item.BackColor = Farbe_TextHintergrund
                item.ForeColor = Farbe_TextVordergrund
            End If
            For Each innen As Control In item.Controls
                innen.BackColor = Farbe_Hintergrund
                innen.ForeColor = Farbe_Vordergrund
                If TypeOf innen Is Button Then
                    innen.BackColor = Farbe_ButtonHintergrund
                    innen.ForeColor = Farbe_ButtonVordergrund
                End If
                If TypeOf innen Is ComboBox Then
                    innen.BackColor = Farbe_TextHintergrund
                    innen.ForeColor = Farbe_TextVordergrund
                End If
            Next
        Next
        Me.BackColor = Farbe_Hintergrund
    End Sub

    Private Sub btn_OK_Click(sender As Object, e As EventArgs) Handles btn_OK.Click
        ' Stops any preview speech before the settings are committed.
        syn.SpeakAsyncCancelAll()
        Stimme = ein_Stimme
        Stimmlautstärke = ein_Stimmlautstärke
        If rdb_Sound.Checked = True Then
            sound = True
        Else
            sound = False
        End If
        If rdb_Sprache.Checked = True Then
            sprache = True
        Else
            sprache = False
        End If
        If rdb_Soundsprache.Checked = True Then
            soundsprache = True
        Else
            soundsprache = False
        End If
        If cbo_ergebnisse_vorlesen.SelectedIndex = 0 Then
            sprache_ergebnisse = True
        Else
            sprache_ergebnisse = False
        End If

        Me.Close()
    End Sub

    Private Sub btn_abbrechen_Click(sender As Object, e As EventArgs) Handles btn_abbrechen.Click
        ' The slider and combo change syn immediately for previewing, so Cancel restores the voice
        ' and volume from the unchanged globals.
        syn.SpeakAsyncCancelAll()
        syn.SelectVoice(Stimmliste(Stimme))
        syn.Volume = Stimmlautstärke * 10
        Me.Close()
    End Sub

    Private Sub btn_Stimmen_Click(sender As Object, e As EventArgs) Handles btn_Stimmen.Click
        ' Speak is synchronous, so the dialog does not respond until the sample sentence has
        ' finished.
        syn.Speak("Herzlich willkommen bei Light and Time.")
    End Sub

    Private Sub trk_Lautstärke_Scroll(sender As Object, e As EventArgs) Handles trk_Lautstärke.Scroll
        lbl_Stimmen3.Text = CStr(trk_Lautstärke.Value)
        ein_Stimmlautstärke = trk_Lautstärke.Value
        ' Maps the 0–10 slider scale to the synthesizer's 0–100 volume range, so 7 becomes 70.
        syn.Volume = trk_Lautstärke.Value * 10
    End Sub

    Private Sub cbo_Stimmen_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbo_Stimmen.SelectedIndexChanged
        ' The index matches Stimmliste because Load filled the combo from it in order.
        ein_Stimme = cbo_Stimmen.SelectedIndex
        syn.SelectVoice(cbo_Stimmen.SelectedItem.ToString)
    End Sub
End Class
