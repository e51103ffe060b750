' Lets the user enter a meter value for each lane at the end of a race, in a grid with lane ID,
' driver name and meters. Load fills one grid row per lane from the shared Rennen array, which is
' indexed 1 to aktuelles_Rennen.Anzahl_Spuren while grid rows start at 0. Load may also rescale
' the form to the screen and apply the color scheme. Each finished cell edit turns the text into a
' plain number. OK copies column 2 back into Rennen(r).metereingabe and closes, while Abbruch
' closes without writing anything.
Option Compare Text
Public Class form_Rennende_Metereingabe
    ''' <summary>
    ''' Once True, Load skips screen scaling; it is set after the first scaling so that sizes are
    ''' not multiplied by the factor a second time.
    ''' </summary>
    Public Property grössenanpassung As Boolean = False


    Private Sub btn_abbruch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_abbruch.Click
        Me.Close()
    End Sub


    Private Sub btn_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_OK.Click
        Dim r As Integer

        For r = 1 To aktuelles_Rennen.Anzahl_Spuren
            ' Row r-1 holds lane r. Val reads only the leading number, so an empty cell gives 0
            ' and "12.5m" gives 12.5; a comma would end the number, which is why CellEndEdit turns
            ' commas into dots.
            Rennen(r).metereingabe = Val(dgv_Metereingabe.Rows(r - 1).Cells(2).Value)       ' Eintrag in das Datenfeld übernehmen
        Next

        Me.Close()
    End Sub

    Private Sub form_Rennende_Metereingabe_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Dialog einrichten
        col_Spur.HeaderText = Basis_Name

        ' Bildschirmgröße aendern
        If grössenanpassung = False Then
            Call Bildschirm_einstellen()
            grössenanpassung = True
        End If

        ' ggf. Farben für Bildschirmanzeige einstellen
        If farben > 0 Then Call farben_einstellen()

        Dim r As Integer

        dgv_Metereingabe.Rows.Clear()
        For r = 1 To aktuelles_Rennen.Anzahl_Spuren
            dgv_Metereingabe.Rows.Add()
            Dim zeile As Integer = dgv_Metereingabe.RowCount - 1
            ' The leading spaces only indent the lane ID within its cell.
            dgv_Metereingabe.Rows(zeile).Cells(0).Value = "    " & Rennen(r).Spur.ID.ToString
            dgv_Metereingabe.Rows(zeile).Cells(1).Value = Rennen(r).Fahrer.Name
            ' Str always writes a dot decimal and puts a leading space before non-negative
            ' numbers; Trim removes that space, so 12.5 shows as "12.5".
            dgv_Metereingabe.Rows(zeile).Cells(2).Value = Trim(Str(Rennen(r).metereingabe))
        Next

        'DataGrid updaten
        dgv_Metereingabe.Update()
        dgv_Metereingabe.EndEdit()
        ' Rows(0) must exist here, so at least one lane is expected.
        dgv_Metereingabe.CurrentCell = dgv_Metereingabe.Rows(0).Cells(1)
    End Sub


    Private Sub Bildschirm_einstellen()
        ' ******************************************************************************
        ' die Anzeige soll ohne scrollbar maximal den ganzen Bildschirm fuellen
        ' ******************************************************************************
        Dim breite_screen As Double = Screen.FromControl(Me).WorkingArea.Width
        Dim hoehe_screen As Double = Screen.FromControl(Me).WorkingArea.Height

        ' The layout is designed for a 1920 x 1032 working area, and taking the smaller ratio
        ' keeps both directions on screen: 1366 x 728 gives 0.711 and 0.705, so 0.705 is used.
        Dim faktor_x As Double = breite_screen / 1920
        Dim faktor_y As Double = hoehe_screen / 1032
        Dim faktor As Double = 0

        If faktor_x < faktor_y Then
            faktor = faktor_x
        Else
            faktor = faktor_y
        End If

        ' ------------------------------------------------------------------
        ' Groesse der Controls auf den Bildschirm skalieren
        ' ------------------------------------------------------------------
        For Each controle As Windows.Forms.Control In Me.Controls
            With controle
                .Left = .Left * faktor
                .Top = .Top * faktor
                .Height = .Height * faktor
                .Width = .Width * faktor
                ' Fonts are scaled as well, so that text still fits the resized controls.
                controle.Font = New Drawing.Font(controle.Font.Name, controle.Font.Size * faktor)
            End With
        Next controle

        ' ------------------------------------------------------------------
        ' auch die Groesse der Datagrid diesbezueglich anpassen
        ' ------------------------------------------------------------------

        For Each spaltel As Object In dgv_Metereingabe.Columns
            ' Column widths are not covered by the control loop above, so they are scaled here
            ' through late binding on Object.
            spaltel.width = spaltel.width * faktor
        Next

        ' ------------------------------------------------------------------
        ' Form auf den Bildschirm skalieren
        ' ------------------------------------------------------------------
        Me.Width = Me.Width * faktor
        Me.Height = Me.Height * faktor

        ' ------------------------------------------------------------------
        ' Form in die Mitte positionieren
        ' ------------------------------------------------------------------
        Me.Left = Screen.FromControl(Me).WorkingArea.Left + (breite_screen - Me.Width) / 2
        Me.Top = Screen.FromControl(Me).WorkingArea.Top + (hoehe_screen - Me.Height) / 2

    End Sub

    Private Sub farben_einstellen()
        ' *****************************************************************************************************
        ' die Farben aller Komponenten auf dem Bildschirm einstellen
        ' *****************************************************************************************************



        For Each control1 As System.Windows.Forms.Control In Me.Controls
            control1.BackColor = Farbe_Hintergrund
            control1.ForeColor = Farbe_Vordergrund

            ' Buttons overwrite the general colors that were just set above.
            If TypeOf (control1) Is System.Windows.Forms.Button Then
                control1.BackColor = Farbe_ButtonHintergrund
                control1.ForeColor = Farbe_ButtonVordergrund
            End If
        Next
        dgv_Metereingabe.BackgroundColor = Farbe_Hintergrund
        ' Grid text stays opaque black whatever the palette is.
        dgv_Metereingabe.ForeColor = Color.FromArgb(255, 0, 0, 0)
        Me.BackColor = Farbe_Hintergrund

    End Sub


    Private Sub dgv_Metereingabe_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Metereingabe.CellEndEdit
        Dim eingabetext As String = dgv_Metereingabe.CurrentCell.Value
        Dim textinhalt As Double = 0


        ' An empty or cleared cell becomes 0 instead of staying blank.
        If eingabetext = "" Then eingabetext = "0"

        ' For example, "12,5" becomes "12.5", Val gives 12.5 and the cell shows "12.5"; text with
        ' no leading number, such as "abc", becomes "0".
        eingabetext = eingabetext.Replace(",", ".")
        textinhalt = Val(eingabetext)
        eingabetext = Trim(Str(textinhalt))

        dgv_Metereingabe.CurrentCell.Value = eingabetext
    End Sub

End Class
