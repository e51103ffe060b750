' A file open/save dialog: on load it scales itself to the screen, optionally applies the global
' colours, and lists the top-level files of verzeichnis that match pattern. Picking a list entry
' or typing fills the name box, and the action button or Enter confirms. On confirm the name gets
' the pattern's extension appended when needed, is checked for bad characters and, if
' vorhanden_prüfen is set, for clashing with a listed file. Callers set the public properties
' before showing the dialog and then read IO_Filename and dlg_Result_OK.
Option Compare Text

Public Class dlg_Dateien_IO
    Public Property grössenanpassung As Boolean = False

    'Festlegen in Aufrufcode
    Public Property verzeichnis As String = ""
    Public Property pattern As String = "*.*"
    Public Property patternbeschriftung As String = "L&T Dateien"
    Public Property IO_Filename As String = ""
    Public Property Button_Name As String = ""
    Public Property Fenstertitel As String = ""
    Public Property dlg_Result_OK As Boolean = False
    Public Property vorhanden_prüfen As Boolean = False

    '=========================dlg_Dateien_IO_Load
    Private Sub dlg_Dateien_IO_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        '-----------------Bildschirm einstellen
        If grössenanpassung = False Then
            ' Setting the flag afterwards keeps a later Load with the same property value from
            ' scaling again, which would compound the factor.
            Me.Bildschirm_einstellen()
            grössenanpassung = True
        End If

        '---------------Bildschirmfarben einstellen
        If Farben > 0 Then Me.farben_einstellen()

        ' Reset on every load, so a reused instance does not report an earlier confirmation.
        dlg_Result_OK = False

        '---------------File IO Variablen 
        Me.btn_IO_ausführen.Text = Button_Name
        Me.txt_Dateityp.Text = Me.patternbeschriftung & " | " & Me.pattern
        Me.lbl_Titel.Text = Me.Fenstertitel
        Me.txt_Dateiname.Text = Me.IO_Filename

        '-------------- Formtext
        Me.Text = Me.Fenstertitel

        '-----------Dateiliste auswählen
        Dim Filename As String

        Me.lst_Dateinamen.Items.Clear()

        ' A trailing backslash is dropped so the prefix cut below is always the folder length plus
        ' exactly one separator.
        If verzeichnis.Substring(verzeichnis.Length - 1, 1) = "\" Then
            verzeichnis = verzeichnis.Substring(0, verzeichnis.Length - 1)
        End If

        ' Each full path has its folder prefix and one separator removed, so the list holds bare
        ' file names in the order GetFiles returns them.
        For Each strFile_loc_ As String In My.Computer.FileSystem.GetFiles(Me.verzeichnis, FileIO.SearchOption.SearchTopLevelOnly, Me.pattern)
            '-----Pfad entfernen
            Filename = strFile_loc_.Substring(verzeichnis.Length + 1, strFile_loc_.Length - verzeichnis.Length - 1)
            Me.lst_Dateinamen.Items.Add(Filename)
        Next strFile_loc_

        '---------------Focus auf Textbox
        Me.txt_Dateiname.Select()
        Me.txt_Dateiname.Focus()
        Me.txt_Dateiname.SelectAll()
    End Sub

    '========================Bildschirm einstellen
    Private Sub Bildschirm_einstellen()
        Dim Breite, Höhe, Breiteneinheit, Höheneinheit, Einheit As Double
        Breite = Screen.FromControl(Me).WorkingArea.Width
        Höhe = Screen.FromControl(Me).WorkingArea.Height
        ' The layout reference is 1920 by 1032. Taking the smaller ratio keeps proportions: a 1280
        ' by 984 working area gives 0.667 and 0.953, so 0.667 is used.
        Breiteneinheit = Breite / 1920
        Höheneinheit = Höhe / 1032

        If Breiteneinheit < Höheneinheit Then
            Einheit = Breiteneinheit
        Else
            Einheit = Höheneinheit
        End If

        If Einheit <> 1 Then
            ' Only direct children of the form are moved and resized; controls nested inside
            ' containers are not touched.
            For Each kontrolle As Control In Me.Controls
                kontrolle.Left = kontrolle.Left * Einheit
                kontrolle.Top = kontrolle.Top * Einheit
                kontrolle.Height = kontrolle.Height * Einheit
                kontrolle.Width = kontrolle.Width * Einheit
                kontrolle.Font = New System.Drawing.Font(kontrolle.Font.Name, kontrolle.Font.Size * Einheit)
            Next

            Me.Width = Me.Width * Einheit
            Me.Height = Me.Height * Einheit
            ' The form is then centred within the working area of its current screen.
            Me.Left = Screen.FromControl(Me).WorkingArea.Left + (Breite - Me.Width) / 2
            Me.Top = Screen.FromControl(Me).WorkingArea.Top + (Höhe - Me.Height) / 2
        End If
    End Sub

    '======================farben einstellen
    Private Sub farben_einstellen()
        For Each kontrolle As Control In Me.Controls
            kontrolle.BackColor = Farbe_Hintergrund
            kontrolle.ForeColor = Farbe_Vordergrund
            ' Buttons first get the general colours and then have them replaced by the button
            ' colours.
            If TypeOf (kontrolle) Is Button Then
                kontrolle.BackColor = Farbe_ButtonHintergrund
                kontrolle.ForeColor = Farbe_ButtonVordergrund
            End If
        Next
        txt_Dateiname.BackColor = Farbe_TextHintergrund
        txt_Dateiname.ForeColor = Farbe_TextVordergrund

        Me.BackColor = Farbe_Hintergrund
    End Sub

    '========================Datei laden 
    Private Sub btn_IO_ausführen_Click(sender As Object, e As EventArgs) Handles btn_IO_ausführen.Click
        Dim Extension As String = ""
        Dim Extension_Eingabe As String = ""
        Dim Filename As String = Me.txt_Dateiname.Text
        ' This is the 1-based position of the first dot, or 0 when the pattern has none. For
        ' "*.lst" it is 2, so the count passed below is 5 - 2 + 1 = 4, the characters from the dot
        ' to the end.
        Dim Extensionslänge As Integer = InStr(Me.pattern, ".")

        If Me.txt_Dateiname.Text = "" Then Exit Sub


        ' With a dotless pattern this raw text stays the result, and neither the extension step
        ' nor the character check runs.
        IO_Filename = Me.txt_Dateiname.Text

        If Extensionslänge > 0 Then
            Extension = strRight(Me.pattern, Me.pattern.Length - Extensionslänge + 1)

            If Filename.Length >= Extension.Length Then
                Extension_Eingabe = strRight(Filename, Extension.Length)
            End If

            ' Option Compare Text makes this comparison case-insensitive, so "Liste.LST" does not
            ' become "Liste.LST.lst".
            ' A wildcard extension such as ".*" is not appended.
            If Extension <> Extension_Eingabe And Extension <> ".*" Then
                Filename = Filename & Extension
            End If

            If IsValidFileName(Filename) = True Then
                IO_Filename = Filename
            Else
                msgAusgabe("Der Dateiname " & Filename & " ist ungültig.", "OKError", "Fehler")
                Exit Sub
            End If
        End If

        If vorhanden_prüfen = True Then
            'prüfung auf bereits vorhandenen Dateinamen
            Dim i As Integer
            For i = 0 To Me.lst_Dateinamen.Items.Count - 1
                ' The candidate, including any appended extension, is compared with every listed
                ' name, case-insensitively under Option Compare Text.
                If Filename = Me.lst_Dateinamen.Items(i).ToString Then
                    msgAusgabe("Der Name " & Me.txt_Dateiname.Text & " existiert bereits. Bitte einen anderen Namen vergeben.", "OKError", "Fehler - Name existiert bereits")
                    Exit Sub
                End If
            Next i
        End If

        dlg_Result_OK = True
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()

    End Sub

    '========================lst_Dateinamen_SelectedIndexChanged
    Private Sub lst_Dateinamen_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lst_Dateinamen.SelectedIndexChanged
        If Me.lst_Dateinamen.SelectedIndex >= 0 Then
            ' Choosing an entry copies its name into the text box, so it is confirmed through the
            ' same path as a typed name.
            Me.txt_Dateiname.Text = Me.lst_Dateinamen.SelectedItems(0).ToString

        End If

    End Sub

    '=======================IsValidFileName
    Public Function IsValidFileName(ByVal name As String) As Boolean
        ' Contains invalid characters? Windows' separators and wildcards count under Mono too.
        If name Is Nothing Then Return False
        ' Union removes duplicates between the platform set and the fixed Windows set.
        Dim badChars As Char() = System.IO.Path.GetInvalidFileNameChars.Union("\/:*?""<>|").ToArray
        Dim ungültiges_Zeichen As Char
        For Each ungültiges_Zeichen In badChars
            If InStr(name, ungültiges_Zeichen) > 0 Then
                Return False
            End If
        Next
        Return True
    End Function

    '=========================Return-Behandlung korrigieren
    Private Sub txt_Dateiname_KeyDown(sender As Object, e As KeyEventArgs) Handles txt_Dateiname.KeyDown
        If e.KeyCode = Keys.Return Then
            ' Every Return key press is swallowed, so the text box never receives it.
            e.SuppressKeyPress = True
        End If
        ' KeyData includes modifiers, so only a plain Enter with a non-empty name triggers the
        ' action button; Shift+Enter is swallowed and does nothing.
        If e.KeyData = Keys.Return And Me.txt_Dateiname.Text <> "" Then
            btn_IO_ausführen.PerformClick()
        End If
    End Sub
End Class
