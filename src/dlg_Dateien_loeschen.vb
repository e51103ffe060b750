' A dialog that lists the files of one folder matching a pattern and closes with OK or Cancel. The
' caller sets the properties before showing it and reads DialogResult afterwards; the dialog
' deletes nothing itself. On Load it sets the texts, scales the layout once to the screen, applies
' the colours when farben is above 0, and fills the list. Option Compare Text makes the string
' comparisons below case-insensitive.
Option Compare Text
Imports System.Windows
Imports System.IO
Public Class dlg_Dateien_löschen
    ''' <summary>
    ''' Set to True after the first scaling, so a second Load does not shrink or grow the controls
    ''' again; a caller can preset True to skip scaling.
    ''' </summary>
    Public Property grössenanpassung As Boolean = False
    Public Property verzeichnis As String = ""
    Public Property pattern As String = "*.*"
    Public Property titel As String = "Dateien löschen"
    Public Property labeltext As String = "zu löschende Datei auswählen:"
    Public Property buttontext As String = "löschen"
    ''' <summary>
    ''' zu löschender Dateiname
    ''' </summary>
    Private Sub Löschen_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_löschen.Click
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub
    ''' <summary>
    ''' Dialog abbrechen
    ''' </summary>
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_abbrechen.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub
    Private Sub Dialog1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Any error jumps to L0, for example a folder that does not exist or an empty verzeichnis,
        ' where Substring gets start -1.
        On Error GoTo L0
        Me.Text = titel
        Label1.Text = labeltext
        btn_löschen.Text = buttontext
        If grössenanpassung = False Then
            Bildschirm_einstellen()
            grössenanpassung = True
        End If
        If farben > 0 Then
            farben_einstellen()
        End If
        lst_Dateinamen.Items.Clear()
        ' Drops one trailing backslash so the cut in the loop removes the folder plus one
        ' separator: "C:\Bilder\" becomes "C:\Bilder", and "C:\Bilder\a.jpg" lists as "a.jpg".
        If verzeichnis.Substring(verzeichnis.Length - 1, 1) = "\" Then
            verzeichnis = verzeichnis.Substring(0, (verzeichnis.Length - 1))
        End If
        For Each Datei As String In My.Computer.FileSystem.GetFiles(verzeichnis, FileIO.SearchOption.SearchTopLevelOnly, pattern)
            Dim dateiname As String = Datei.Substring(verzeichnis.Length + 1, (Datei.Length - verzeichnis.Length - 1))
            lst_Dateinamen.Items.Add(dateiname)
        Next
        ' "*.jpg" also lists gif files. The pattern property is overwritten with "*.gif", so a
        ' later Load lists only gif files.
        If pattern = "*.jpg" Then
            pattern = "*.gif"
            For Each Datei As String In My.Computer.FileSystem.GetFiles(verzeichnis, FileIO.SearchOption.SearchTopLevelOnly, pattern)
                Dim dateiname As String = Datei.Substring(verzeichnis.Length + 1, (Datei.Length - verzeichnis.Length - 1))
                lst_Dateinamen.Items.Add(dateiname)
            Next
        End If


        Exit Sub
L0:
        msgAusgabe("Es ist ein Fehler beim Löschen der Datei aufgetreten.", "OKError", "Fehler #0025")
        Exit Sub
    End Sub
    Private Sub Bildschirm_einstellen()
        ' Uses the working area (screen minus taskbar) of the screen that shows the form.
        Dim l_breite As Double = System.Windows.Forms.Screen.FromControl(Me).WorkingArea.Width
        Dim l_höhe As Double = System.Windows.Forms.Screen.FromControl(Me).WorkingArea.Height             'Bilschirmgröße
        Dim SkalierungX As Double = l_breite / 1920
        Dim SkalierungY As Double = l_höhe / 1032           '(nicht 1080, da Taskleiste)
        Dim Skalierung As Double = 0
        ' The smaller factor wins so the whole form fits: 1366 x 728 gives 0.711 and 0.705, so
        ' 0.705.
        If SkalierungX < SkalierungY Then
            Skalierung = SkalierungX
        Else
            Skalierung = SkalierungY
        End If

        ' Only an exact factor of 1 skips scaling.
        If Skalierung <> 1 Then              'wenn Bildschirm anders als 1920 x 1080
            For Each ctrl As Control In Me.Controls()   'dann alle ändern
                '**********************Bezüge***************************************************************************
                ctrl.Left = CInt(ctrl.Left * Skalierung)    'Abstand zum linken Bildrand
                ctrl.Top = CInt(ctrl.Top * Skalierung)      'Abstand zum oberen Bildrand
                '********************Größe************************************************************************************
                ctrl.Height = CInt(ctrl.Height * Skalierung)    'Höhe
                ctrl.Width = CInt(ctrl.Width * Skalierung)  'Breite
                '*******************Schriftarten***********************************************************************
                ctrl.Font = New Font(ctrl.Font.Name, CSng(ctrl.Font.Size * Skalierung)) 'Schriftgröße
            Next
            Me.Width = CInt(Me.Width * Skalierung)  'Fensterbreite
            Me.Height = CInt(Me.Height * Skalierung)    'Fensterhöhe
            ' Centres the scaled form in the working area.
            Me.Left = Screen.FromControl(Me).WorkingArea.Left + CInt(((l_breite - Me.Width) / 2))   'mittig
            Me.Top = Screen.FromControl(Me).WorkingArea.Top + CInt(((l_höhe - Me.Height) / 2))
        End If

    End Sub
    Private Sub farben_einstellen()
        ' Every control first gets the normal colours; buttons then get the button colours
        ' instead.
        For Each adr As Control In Me.Controls
            adr.BackColor = Farbe_Hintergrund
            adr.ForeColor = Farbe_Vordergrund
            If TypeOf adr Is Button Then
                adr.BackColor = Farbe_ButtonHintergrund
                adr.ForeColor = Farbe_ButtonVordergrund
            End If

        Next
        Me.BackColor = Farbe_Hintergrund
    End Sub

End Class
