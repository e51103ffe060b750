' Asks the user for a file name. On load it scales the layout to the screen once, applies the
' colour scheme when farben is positive, and takes the caption and prompt from Titel and
' labeltext. Pressing Enter or clicking OK checks the name for invalid file-name characters. A
' valid name closes the dialog with OK and DateiName holds it; an invalid name shows a message and
' sets Cancel.
Option Compare Text
Public Class dlg_Namenseingabe
    ''' <summary>
    ''' Scaling runs only while this is False and is then set to True, so a reused instance is not
    ''' shrunk again on its next load.
    ''' </summary>
    Public Property grössenanpassung() As Boolean = False
    Public Property Titel() As String = ""
    Public Property labeltext() As String = ""
    Public Property DateiName() As String = ""
    Private Sub dlg_Dateien_IO_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If Not grössenanpassung Then
            Bildschirm_einstellen()
            grössenanpassung = True
        End If
        If farben > 0 Then farben_einstellen()
        Text = Titel
        lbl_Name.Text = labeltext
        txt_Name.Text = ""
        ' Clearing DateiName on every load means a caller reads only what the current OK click
        ' stored.
        DateiName = ""
    End Sub
    Private Sub Bildschirm_einstellen()
        Dim breite As Double = Screen.FromControl(Me).WorkingArea.Width
        Dim höhe As Double = Screen.FromControl(Me).WorkingArea.Height
        ' The layout was designed for 1920x1032, and the smaller ratio keeps the aspect: a
        ' 1366x728 work area gives 0.711 and 0.705, so 0.705 is used.
        Dim zoomfactor1 As Double = breite / 1920
        Dim zoomfactor2 As Double = höhe / 1032
        Dim zoomfaktor As Double = 0
        If zoomfactor1 < zoomfactor2 Then
            zoomfaktor = zoomfactor1
        Else
            zoomfaktor = zoomfactor2
        End If

        If zoomfaktor <> 1 Then
            ' Only top-level controls are scaled, so children inside containers keep their
            ' unscaled positions and sizes.
            For Each kontenr As Control In Me.Controls
                kontenr.Left = kontenr.Left * zoomfaktor             'linke Position anpassen
                kontenr.Top = kontenr.Top * zoomfaktor               'obere Position anpassen
                kontenr.Height = kontenr.Height * zoomfaktor         'Höhe anpassen
                kontenr.Width = kontenr.Width * zoomfaktor           'Breite anpassen
                kontenr.Font = New System.Drawing.Font(kontenr.Font.Name, kontenr.Font.Size * zoomfaktor)        'Schriftart anpassen
            Next
            Me.Width = Me.Width * zoomfaktor        'Fenster skalieren
            Me.Height = Me.Height * zoomfaktor      'Fenster skalieren
            ' The work area's Left and Top are added so the window is centred on the current
            ' monitor.
            Me.Left = Screen.FromControl(Me).WorkingArea.Left + (breite - Me.Width) / 2
            Me.Top = Screen.FromControl(Me).WorkingArea.Top + (höhe - Me.Height) / 2
        End If
    End Sub
    Private Sub farben_einstellen()
        For Each kontenr As Control In Me.Controls
            kontenr.BackColor = Farbe_Hintergrund
            kontenr.ForeColor = Farbe_Vordergrund
            ' Buttons override the general colours assigned just above, so that order matters.
            If TypeOf kontenr Is System.Windows.Forms.Button Then 'Wenn der Typ ein Button ist
                kontenr.BackColor = Farbe_ButtonHintergrund
                kontenr.ForeColor = Farbe_ButtonVordergrund
            End If
        Next
        ' The text box gets its own colours after the loop has overwritten them.
        txt_Name.BackColor = Farbe_TextHintergrund
        txt_Name.ForeColor = Farbe_TextVordergrund
        Me.BackColor = Farbe_Hintergrund
    End Sub
    Public Function IsValidFileName(name As String) As Boolean
        'prüfen, ob der Name ungültige Zeichen enthält
        If name Is Nothing Then Return False
        ' Vergleichen des Namens mit den Dateinamenzeichen
        For Each c In System.IO.Path.GetInvalidFileNameChars.Union("\/:*?""<>|")
            ' Nothing and any character from GetInvalidFileNameChars or Windows' separators and
            ' wildcards (under Mono too) give False; an empty string passes.
            If InStr(name, c) > 0 Then Return False
        Next
        Return True
    End Function

    Private Sub txt_Name_ENTER(sender As Object, e As KeyEventArgs) Handles txt_Name.KeyDown
        ' The Enter key is always swallowed, but OK is only triggered when the field is not empty
        ' and Enter is pressed without modifier keys.
        If e.KeyCode = Keys.Enter Then e.SuppressKeyPress = True
        If e.KeyData = Keys.Enter And txt_Name.Text <> "" Then 'Wenn die Entertaste betätigt wurde
            btn_OK.PerformClick()
        End If
    End Sub

    Private Sub btn_OK_Click(sender As Object, e As EventArgs) Handles btn_OK.Click
        DateiName = txt_Name.Text 'wenn der Name gültige Zeichen enthält, wird das Dialogergebnis OK
        If IsValidFileName(DateiName) Then
            DialogResult = System.Windows.Forms.DialogResult.OK
        Else
            msgAusgabe("Der Name '" & DateiName & "' ist ungültig. Bitte nur gültige Zeichen verwenden.", "OKError", "ungültige Zeichen")
            ' Cancel closes a modally shown dialog, so the caller must check DialogResult before
            ' using DateiName.
            DialogResult = System.Windows.Forms.DialogResult.Cancel
        End If


    End Sub
End Class
