' Lets the user choose to reset either the whole storage directory or selected subdirectories, and
' records that choice in a marker file without deleting anything itself. On load, the form scales
' itself once to the screen, optionally applies the colour scheme, and resets the checkboxes. The
' two main checkboxes exclude each other, and the per-directory boxes are enabled only while the
' "individual directories" box is ticked. On OK, a semicolon-terminated list is built and
' confirmed. It is then stored in Löschpfade and written to the file as one line per entry.
' DialogResult reports OK only when both the confirmation and the write succeed. Option Compare
' Text makes the "Yes" and empty-string comparisons below case-insensitive.
Option Compare Text
Imports System.IO.Directory
Imports System.IO.FileInfo
Imports System.Security.AccessControl
Imports System.Windows.Forms.LinkLabel
Imports System.IO.StreamWriter

Public Class form_Softwarewartung
   ''' <summary>
   ''' Set after the first scaling so that showing the same form instance again does not shrink or
   ''' enlarge its controls a second time.
   ''' </summary>
   Public Property grössenanpassung As Boolean = False
   ''' <summary>
   ''' Semicolon-terminated list such as "alle;" or "Fahrer;Sound;". It is left empty when the user
   ''' cancels or selects nothing.
   ''' </summary>
   Public Property Löschpfade As String = ""

   Private Sub form_Softwarewartung_Load(sender As Object, e As EventArgs) Handles MyBase.Load
      Löschpfade = ""
      If grössenanpassung = False Then
         Bildschirm_einstellen()
         grössenanpassung = True
      End If
      If farben > 0 Then farben_einstellen()
      chk_alle.Checked = False
      chk_einzelneVerzeichnisse.checked = False
      chkboxen_deaktivieren()
   End Sub
   ''' <summary>
   ''' Scales against a 1920x1032 working area and uses the smaller axis factor, which keeps
   ''' proportions. For a 1366x728 area, the factors are 0.711 and 0.705, so 0.705 is used. If the
   ''' form already fits and the factor is below 1, the factor is reset to 1, so the form only
   ''' shrinks when it would not fit.
   ''' </summary>
   Private Sub Bildschirm_einstellen()
      Dim ScreenBreite As Double = Screen.FromControl(Me).WorkingArea.Width
      Dim ScreenHöhe As Double = Screen.FromControl(Me).WorkingArea.Height
      Dim Faktor_Breite As Double = ScreenBreite / 1920
      Dim Faktor_Höhe As Double = ScreenHöhe / 1032
      Dim Verhältnis As Double = 0
      If Faktor_Breite < Faktor_Höhe Then
         Verhältnis = Faktor_Breite
      Else
         Verhältnis = Faktor_Höhe
      End If
      If (ScreenBreite >= Me.Width And ScreenHöhe >= Me.Height And Verhältnis < 1) Then Verhältnis = 1
      ' Walks only three levels of nesting, and fonts are rescaled only at the top level. The
      ' Double results are converted back to whole pixels on assignment.
      For Each ctl As Control In Me.Controls
         ctl.Left = ctl.Left * Verhältnis
         ctl.Top = ctl.Top * Verhältnis
         ctl.Height = ctl.Height * Verhältnis
         ctl.Width = ctl.Width * Verhältnis
         ctl.Font = New Font(ctl.Font.Name, ctl.Font.Size * Verhältnis)
         For Each ctlTeil As Control In ctl.Controls
            ctlTeil.Left = ctlTeil.Left * Verhältnis
            ctlTeil.Top = ctlTeil.Top * Verhältnis
            ctlTeil.Height = ctlTeil.Height * Verhältnis
            ctlTeil.Width = ctlTeil.Width * Verhältnis
            For Each cltTeilteil As Control In ctlTeil.Controls
               cltTeilteil.Left = cltTeilteil.Left * Verhältnis
               cltTeilteil.Top = cltTeilteil.Top * Verhältnis
               cltTeilteil.Height = cltTeilteil.Height * Verhältnis
               cltTeilteil.Width = cltTeilteil.Width * Verhältnis
            Next
         Next
      Next
      Me.Width = Me.Width * Verhältnis
      Me.Height = Me.Height * Verhältnis
      ' Centres the resized form inside the working area of the screen it is on, offset by that
      ' area's origin.
      Me.Left = Screen.FromControl(Me).WorkingArea.Left + (ScreenBreite - Me.Width) / 2
      Me.Top = Screen.FromControl(Me).WorkingArea.Top + (ScreenHöhe - Me.Height) / 2
   End Sub
   ''' <summary>
   ''' Mirrors the three-level walk of the scaling code. Buttons and combo boxes override the
   ''' general colours because their checks run after the general assignment.
   ''' </summary>
   Private Sub farben_einstellen()
      For Each ctrl As Control In Me.Controls
         ctrl.BackColor = Farbe_Hintergrund
         ctrl.ForeColor = Farbe_Vordergrund
         If TypeOf ctrl Is Button Then
            ctrl.BackColor = Farbe_ButtonHintergrund
            ctrl.ForeColor = Farbe_ButtonVordergrund
         End If
         If TypeOf ctrl Is ComboBox Then
            ctrl.BackColor = Farbe_TextHintergrund
            ctrl.ForeColor = Farbe_TextVordergrund
         End If
         For Each c As Control In ctrl.Controls
            c.BackColor = Farbe_Hintergrund
            c.ForeColor = Farbe_Vordergrund
            If TypeOf c Is Button Then
               c.BackColor = Farbe_ButtonHintergrund
               c.ForeColor = Farbe_ButtonVordergrund
            End If
            If TypeOf c Is ComboBox Then
               c.BackColor = Farbe_TextHintergrund
               c.ForeColor = Farbe_TextVordergrund
            End If
            For Each c2 As Control In c.Controls
               c2.BackColor = Farbe_Hintergrund
               c2.ForeColor = Farbe_Vordergrund
               If TypeOf c2 Is Button Then
                  c2.BackColor = Farbe_ButtonHintergrund
                  c2.ForeColor = Farbe_ButtonVordergrund
               End If
               If TypeOf c2 Is ComboBox Then
                  c2.BackColor = Farbe_TextHintergrund
                  c2.ForeColor = Farbe_TextVordergrund
               End If
            Next
         Next
      Next
      Me.BackColor = Farbe_Hintergrund
   End Sub

   Private Sub chk_alle_checkedChanged(ByVal Sender As Object, ByVal e As EventArgs) Handles chk_alle.CheckedChanged
         ' Unticking the other box fires its handler, which clears and disables the per-directory
         ' boxes.
         If chk_alle.Checked = True Then chk_einzelneVerzeichnisse.Checked = False
   End Sub

   Private Sub chk_einzelneVerzeichnisse_CheckedChanged(sender As Object, e As EventArgs) Handles chk_einzelneVerzeichnisse.CheckedChanged
      ' Ticking this box clears chk_alle, so at most one of the two modes is active when OK is
      ' pressed.
      If chk_einzelneVerzeichnisse.Checked = True Then
         chk_Einstellungen.Enabled = True
         chk_Ergebnisse.Enabled = True
         chk_Fahrer.Enabled = True
         chk_Fahrzeuge.Enabled = True
         chk_Hardware.Enabled = True
         chk_Sound.Enabled = True
         chk_Strecken.Enabled = True
         chk_alle.Checked = False
      Else
         chk_Einstellungen.Checked = False
         chk_Ergebnisse.checked = False
         chk_Fahrer.checked = False
         chk_Fahrzeuge.checked = False
         chk_Hardware.checked = False
         chk_Sound.checked = False
         chk_Strecken.checked = False
         chkboxen_deaktivieren()
      End If
   End Sub

   Private Sub chkboxen_deaktivieren()
      chk_Einstellungen.Enabled = False
      chk_Ergebnisse.Enabled = False
      chk_Fahrer.Enabled = False
      chk_Fahrzeuge.Enabled = False
      chk_Hardware.Enabled = False
      chk_Sound.Enabled = False
      chk_Strecken.Enabled = False
   End Sub

   ''' <summary>
   ''' Both mode blocks are checked independently, but the mutual exclusion above means at most one
   ''' of them can apply.
   ''' </summary>
   Private Sub btn_ok_Click(sender As Object, e As EventArgs) Handles btn_ok.Click
      Dim Lösch_Verzeichnisse As String = ""
      If chk_alle.Checked = True Then
         If msgAusgabe("Soll das gesamte LapTimer-Speicherverzeichnis mit allen Einstellungen und Ergebnisse gelöscht werden? Der LapTimer wird anschließend direkt beendet.", "YesNoQuest", "gesamtes LapTimer-Speicherverzeichnis löschen") = "Yes" Then
            Löschpfade = "alle;"
            DialogResult = DialogResult.OK
            löschpfade_schreiben()
         Else
            DialogResult = DialogResult.Cancel
         End If
      End If
      If chk_einzelneVerzeichnisse.Checked = True Then
         'Löschpfade zusammenstellen
         If chk_Einstellungen.Checked = True Then      Lösch_Verzeichnisse = "Einstellungen;"
         If chk_Ergebnisse.Checked = True Then      Lösch_Verzeichnisse = Lösch_Verzeichnisse + "Ergebnisse;"
         If chk_Fahrer.Checked = True Then      Lösch_Verzeichnisse = Lösch_Verzeichnisse + "Fahrer;"
         If chk_Fahrzeuge.Checked = True Then      Lösch_Verzeichnisse = Lösch_Verzeichnisse + "Fahrzeuge;"
         If chk_Hardware.Checked = True Then      Lösch_Verzeichnisse = Lösch_Verzeichnisse + "Hardware;"
         If chk_Sound.Checked = True Then      Lösch_Verzeichnisse = Lösch_Verzeichnisse + "Sound;"
         If chk_Strecken.Checked = True Then      Lösch_Verzeichnisse = Lösch_Verzeichnisse + "Strecken;"
         If Lösch_Verzeichnisse <> "" Then   'es wurde was ausgewählt
            If msgAusgabe("Sollen die ausgewählten Speicherverzeichnisse mit allen enthaltenen Einstellungen, Daten und Dateien gelöscht werden? Der LapTimer wird anschließend direkt beendet.", "YesNoQuest", "ausgewählte Speicherverzeichnisse löschen") = "Yes" Then
               Löschpfade = Lösch_Verzeichnisse
               ' DialogResult is set to OK before writing, so the write's error handler can still
               ' downgrade it to Cancel.
               DialogResult = DialogResult.OK
               löschpfade_schreiben()
            Else
               DialogResult = DialogResult.Cancel
            End If
         Else
            ' In this branch DialogResult is not set before the form closes.
            msgAusgabe("Es wurden keine Speicherpfade ausgewählt, der Vorgang wird beendet.", "OKHint", "kein Speicherpfad ausgewählt")
         End If
      End If
      Me.Close()
   End Sub

   ''' <summary>
   ''' Writes a header line, then one "entry;T" line per selected directory, into a file under
   ''' strSystemDatenPfad. File.Create overwrites any earlier file of the same name.
   ''' Encoding.Default uses the system code page, so umlauts are written in that encoding.
   ''' </summary>
   Private Sub löschpfade_schreiben()
      On Error GoTo Fehler_löschpfadschreiben
      Dim Datei_LapTimerzurücksetzen = IO.File.Create(strSystemDatenPfad + "\LapTimerReset.zms")
      Dim schreibstream = New IO.StreamWriter(Datei_LapTimerzurücksetzen, System.Text.Encoding.Default)
      schreibstream.WriteLine("Dortatec's Light and Time - Zurücksetzen von Speicherverzeichnissen")
      Dim Pfadentrennung As String() = Split(Löschpfade, ";")
      ' Every entry ends with ";", so Split yields a trailing empty element that is skipped. For
      ' example, "Fahrer;Sound;" splits into 3 parts, and only indexes 0 and 1 are written, as
      ' "Fahrer;T" and "Sound;T".
      For I = 0 To Pfadentrennung.Count - 2
         schreibstream.WriteLine(Pfadentrennung(I) + ";" + "T")
      Next
      schreibstream.Close()
      Exit Sub
' Any failure while creating or writing the file lands here. The user is told, and the result
' becomes Cancel, so the caller does not act on a list that was only partly written.
Fehler_löschpfadschreiben:
      msgAusgabe("Es ist ein Fehler beim Schreiben der Datei LapTimerReset.zms aufgetreten.", "OKError", "Fehler #0092")
      DialogResult = DialogResult.Cancel
   End Sub

   Private Sub btn_hilfe_Click(sender As Object, e As EventArgs) Handles btn_hilfe.Click
      ' The help text name must be set before ShowDialog, because the help form reads it when it
      ' opens.
      form_Hilfe.Hilfetextname = "Hilfetexte/Hilfetext_Softwarewartung.txt"
      form_Hilfe.ShowDialog()
   End Sub
End Class
