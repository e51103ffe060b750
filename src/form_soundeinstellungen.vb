' Lets the user choose, edit and manage sound profiles, each a subfolder of the sound root holding
' wave files and a Soundzuordnungen.txt. It also edits the eight sounddatei slots after
' sound_anzahl, which are shown under the "Soundsensoren" entry and kept only in memory. Load
' copies the global paths and those slots into fields, scales and colours the form, and fills the
' profile combo box; a change of its selection fills the event list and the file list. Edits in
' the event list only set sounds_bearbeitet until bearbeiten_beenden writes them, which profile
' switches, profile deletion, creation, duplication and OK call first. OK copies the choices to
' the globals and reloads sounddatei; Cancel only reloads it.
Option Compare Text

Imports System.IO

Public Class form_soundeinstellungen
    ''' <summary>
    ''' Guards Bildschirm_einstellen so a form instance is scaled only once, even if it is shown
    ''' again; a caller can reset it to False to force a new scaling.
    ''' </summary>
    Public Property grössenanpassung As Boolean = False
    ''' <summary>
    ''' File mask for the file list, so only files matching it in the shown profile folder are
    ''' offered.
    ''' </summary>
    Public Property pattern As String = "*.wav"


    ''' <summary>
    ''' Sound root folder, copied from Startscripte on Load; every profile path below is built as
    ''' this plus "\" plus a profile name.
    ''' </summary>
    Dim ein_strSoundPfad As String = ""
    ''' <summary>
    ''' Profile currently shown and edited in the lists. It differs from the global strSoundKurzPfad
    ''' once another entry is selected.
    ''' </summary>
    Dim ein_strSoundKurzPfad As String = ""
    ''' <summary>
    ''' Profile that OK will make active; it changes only through btn_Soundprofil_verwenden.
    ''' </summary>
    Dim verwendetes_Soundprofil As String = ""
    ''' <summary>
    ''' Which list was clicked last: 0 none yet, 1 event list, 2 file list. Preview and unassign use
    ''' it to decide which selection counts.
    ''' </summary>
    Dim Soundabspielen As Integer = 0

    ''' <summary>
    ''' Working copy of the eight slots sound_anzahl+1 to sound_anzahl+8. It is written back to
    ''' sounddatei only by OK.
    ''' </summary>
    Dim soundsensoren2(7) As String
    Dim button_abbrechen_visible = True
    ''' <summary>
    ''' True while the event list holds changes not yet written by bearbeiten_beenden.
    ''' </summary>
    Dim sounds_bearbeitet As Boolean = False

    Private Sub form_soundeinstellungen_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        button_abbrechen_visible = True
        If grössenanpassung = False Then
            Bildschirm_einstellen()
            grössenanpassung = True
        End If
        If farben > 0 Then
            farben_einstellen()
        End If

        ' The local copies let the user browse other profiles without touching the globals, which
        ' change only in OK or when the active profile is deleted.
        ein_strSoundPfad = Startscripte.strSoundPfad
        ein_strSoundKurzPfad = Startscripte.strSoundKurzPfad
        verwendetes_Soundprofil = Startscripte.strSoundKurzPfad

        ' Example: with sound_anzahl = 20, slots 21 to 28 go to soundsensoren2(0) to (7).
        For i = 0 To 7
            soundsensoren2(i) = Startscripte.sounddatei(i + 1 + Startscripte.sound_anzahl)
        Next
        sounds_bearbeitet = False

        ' Runs after the copies above, because selecting the combo entry raises
        ' SelectedIndexChanged, which reads these fields to fill the lists.
        soundprofile_in_cbo_einstellen()

        If sound = True Then
            rdb_Sound.Checked = True
        End If
        If sprache = True Then
            rdb_Sprache.Checked = True
        End If
        If soundsprache = True Then
            rdb_Soundsprache.Checked = True
        End If
    End Sub
    Private Sub soundprofile_in_cbo_einstellen()
        cbo_Soundprofil.Items.Clear()
        Dim strpfad = ein_strSoundPfad & "\"
        ' Each full directory path loses the root plus "\" so only the profile name is listed,
        ' e.g. "C:\S\" and "C:\S\Standard" give "Standard".
        For Each sDir In My.Computer.FileSystem.GetDirectories(strpfad, FileIO.SearchOption.SearchTopLevelOnly)
            Dim sdir2 As String = sDir.Substring(strpfad.Length, sDir.Length - strpfad.Length)
            cbo_Soundprofil.Items.Add(sdir2)
        Next
        ' If the text matches an entry, the combo box selects it and SelectedIndexChanged fills
        ' both lists. The checkbox is then forced on, overriding what that handler set.
        cbo_Soundprofil.Text = Startscripte.strSoundKurzPfad
        chk_Soundprofil_verwenden.Checked = True
    End Sub
    Private Sub Bildschirm_einstellen()
        Dim Breite As Double = Screen.FromControl(Me).WorkingArea.Width
        Dim Höhe As Double = Screen.FromControl(Me).WorkingArea.Height
        ' Scales against a 1920 x 1032 working area and takes the smaller axis factor so the form
        ' keeps its proportions. Example: a 1280 x 1000 area gives 0.667 and 0.969, so 0.667 is
        ' used.
        Dim faktorx As Double = Breite / 1920
        Dim faktory As Double = Höhe / 1032
        Dim faktor As Double = 0
        If faktorx < faktory Then
            faktor = faktorx
        Else
            faktor = faktory
        End If
        ' A form that already fits is never shrunk, so a factor below 1 only applies when the form
        ' is larger than the working area; larger screens still enlarge it, e.g. 3840 x 2064 gives
        ' 2.
        If Breite >= Me.Width And Höhe >= Me.Height And faktor < 1 Then
            faktor = 1
        End If

        ' Walks three levels of nesting; each *= rounds the Double product back to an Integer.
        ' Only the top-level controls get a scaled font, so nested ones keep theirs.
        For Each ctl As Control In Me.Controls
            ctl.Left *= faktor
            ctl.Top *= faktor
            ctl.Height *= faktor
            ctl.Width *= faktor

            ctl.Font = New Font(ctl.Font.Name, ctl.Font.Size * faktor)
            For Each ctl2 As Control In ctl.Controls
                ctl2.Left *= faktor
                ctl2.Top *= faktor
                ctl2.Height *= faktor
                ctl2.Width *= faktor

                For Each ctl3 As Control In ctl2.Controls
                    ctl3.Left *= faktor
                    ctl3.Top *= faktor
                    ctl3.Height *= faktor
                    ctl3.Width *= faktor


                Next
            Next

        Next
        ' The file list and the two event-list columns are scaled separately, since the loops
        ' above resize controls but not their fonts or column widths.
        lst_Dateiliste.Font = New Font(lst_Dateiliste.Font.Name, lst_Dateiliste.Font.Size * faktor)
        lsv_Soundereignisse.Columns(0).Width = lsv_Soundereignisse.Columns(0).Width * faktor
        lsv_Soundereignisse.Columns(1).Width = lsv_Soundereignisse.Columns(1).Width * faktor

        Me.Width = Me.Width * faktor
        Me.Height = Me.Height * faktor

        ' Centers the resized form in the working area, offset by the area's own origin so it also
        ' works on a secondary screen.
        Me.Left = Screen.FromControl(Me).WorkingArea.Left + (Breite - Me.Width) / 2
        Me.Top = Screen.FromControl(Me).WorkingArea.Top + (Höhe - Me.Height) / 2

    End Sub
    ''' <summary>
    ''' Applies the global colour scheme down to three levels of nesting. Buttons and combo boxes
    ''' get their own colour pairs, which overwrite the general ones set just before.
    ''' </summary>
    Private Sub farben_einstellen()
        For Each mycontrol As Control In Me.Controls
            mycontrol.BackColor = Farbe_Hintergrund
            mycontrol.ForeColor = Farbe_Vordergrund
            If TypeOf mycontrol Is Button Then
                mycontrol.BackColor = Farbe_ButtonHintergrund
                mycontrol.ForeColor = Farbe_ButtonVordergrund
            End If
            If TypeOf mycontrol Is ComboBox Then
                mycontrol.BackColor = Farbe_TextHintergrund
                mycontrol.ForeColor = Farbe_TextVordergrund
            End If

            For Each ctl2 As Control In mycontrol.Controls
                ctl2.BackColor = Farbe_Hintergrund
                ctl2.ForeColor = Farbe_Vordergrund
                If TypeOf ctl2 Is Button Then
                    ctl2.BackColor = Farbe_ButtonHintergrund
                    ctl2.ForeColor = Farbe_ButtonVordergrund
                End If
                If TypeOf ctl2 Is ComboBox Then
                    ctl2.BackColor = Farbe_TextHintergrund
                    ctl2.ForeColor = Farbe_TextVordergrund
                End If
                For Each ctl3 As Control In ctl2.Controls
                    ctl3.BackColor = Farbe_Hintergrund
                    ctl3.ForeColor = Farbe_Vordergrund
                    If TypeOf ctl3 Is Button Then
                        ctl3.BackColor = Farbe_ButtonHintergrund
                        ctl3.ForeColor = Farbe_ButtonVordergrund
                    End If
                    If TypeOf ctl3 Is ComboBox Then
                        ctl3.BackColor = Farbe_TextHintergrund
                        ctl3.ForeColor = Farbe_TextVordergrund
                    End If
                Next
            Next
        Next
        Me.BackColor = Farbe_Hintergrund
    End Sub
    Private Sub btn_OK_Click(sender As Object, e As EventArgs) Handles btn_OK.Click
        ' Pending edits are written before the profile is switched, while ein_strSoundKurzPfad
        ' still names the profile they belong to.
        If sounds_bearbeitet = True Then
            bearbeiten_beenden()
        End If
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
        ' The profile chosen with btn_Soundprofil_verwenden becomes active even when a different
        ' one is shown.
        strSoundKurzPfad = verwendetes_Soundprofil
        Dim gelesene_soundversion As String = "#0000"
        ' The eight slots are restored after this call, so whatever the load leaves there is
        ' replaced by this form's values.
        Call sounddateien_laden(strSoundKurzPfad, sounddatei, gelesene_soundversion)
        For i As Integer = 0 To 7
            sounddatei(i + 1 + sound_anzahl) = soundsensoren2(i)
        Next


        Close()
    End Sub

    Private Sub btn_abbrechen_Click(sender As Object, e As EventArgs) Handles btn_abbrechen.Click
        ' Reloads sounddatei for the unchanged global profile, dropping the radio choices and the
        ' soundsensoren2 edits. Mapping files already written by bearbeiten_beenden stay written.
        Dim gelesene_soundversion As String = "#0000"
        Call sounddateien_laden(strSoundKurzPfad, sounddatei, gelesene_soundversion)
        Close()
    End Sub
    ''' <summary>
    ''' Row i-1 of the list is written to slot i, and slot 0 stays empty. The eight rows of the
    ''' Soundsensoren list go to soundsensoren2 instead.
    ''' </summary>
    Private Sub bearbeiten_beenden()
        ' Cleared first, so the flag is reset even on the early exit for Soundsensoren.
        sounds_bearbeitet = False
        If ein_strSoundKurzPfad = "Soundsensoren" Then
            For i As Integer = 0 To 7
                soundsensoren2(i) = lsv_Soundereignisse.Items(i).SubItems(1).Text
            Next
            Exit Sub
        End If
        ' Array of sound_anzahl + 1 entries indexed 0 to sound_anzahl. The event list must hold at
        ' least sound_anzahl rows, as Soundprofil_in_Liste_einstellen builds it.
        Dim in_sounddat(sound_anzahl) As String
        For i As Integer = 0 To sound_anzahl - 1
            in_sounddat(i + 1) = lsv_Soundereignisse.Items(i).SubItems(1).Text
        Next
        Call sounddateien_speichern(ein_strSoundKurzPfad, in_sounddat)
    End Sub

    Private Sub cbo_Soundprofil_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbo_Soundprofil.SelectedIndexChanged
        ' Must run before ein_strSoundKurzPfad is updated, or the edits would be saved under the
        ' newly selected profile.
        If sounds_bearbeitet = True Then
            bearbeiten_beenden()
        End If
        ein_strSoundKurzPfad = cbo_Soundprofil.SelectedItem.ToString
        grp_sounds_ändern.Text = "aktueller Verzeichnispfad:  " & ein_strSoundPfad & "\" & ein_strSoundKurzPfad


        ' Soundsensoren cannot become the active profile, so its controls are disabled and the
        ' list shows soundsensoren2 instead of a mapping file.
        If cbo_Soundprofil.SelectedItem.ToString = "Soundsensoren" Then
            chk_Soundprofil_verwenden.Checked = False
            chk_Soundprofil_verwenden.Enabled = False
            btn_Soundprofil_verwenden.Enabled = False
            Soundsensoren_in_Liste_einstellen()
        Else
            chk_Soundprofil_verwenden.Enabled = True
            btn_Soundprofil_verwenden.Enabled = True
            ' The checkbox shows whether the displayed profile is the one OK will activate;
            ' btn_Profil_löschen refuses to delete it while checked.
            If ein_strSoundKurzPfad = verwendetes_Soundprofil Then
                chk_Soundprofil_verwenden.Checked = True
            Else
                chk_Soundprofil_verwenden.Checked = False
            End If
            Soundprofil_in_Liste_einstellen()
        End If

        Sounddateien_in_Liste_einstellen()
    End Sub
    Private Sub Sounddateien_in_Liste_einstellen()
        lst_Dateiliste.Items.Clear()
        Dim strpfad = ein_strSoundPfad & "\" & ein_strSoundKurzPfad
        Dim sDir2 As String
        For Each sDir As String In My.Computer.FileSystem.GetFiles(strpfad, FileIO.SearchOption.SearchTopLevelOnly, pattern)
            ' Cuts the folder path and its separator, e.g. "C:\S\Standard\start.wav" becomes
            ' "start.wav"; matching is top level only.
            sDir2 = sDir.Substring(strpfad.Length + 1, sDir.Length - strpfad.Length - 1)
            lst_Dateiliste.Items.Add(sDir2)
        Next
    End Sub

    Private Sub Soundsensoren_in_Liste_einstellen()
        lsv_Soundereignisse.Items.Clear()
        For i As Integer = 0 To 7

            ' Shows soundsensoren2 rather than sounddatei, so unsaved sensor edits from this
            ' session stay visible when switching back.
            Dim zeile = lsv_Soundereignisse.Items.Add(Startscripte.sounddatei_Beschreibung(i + 1 + sound_anzahl))
            zeile.SubItems.Add(soundsensoren2(i))

        Next

    End Sub
    Private Sub Soundprofil_in_Liste_einstellen()
        lsv_Soundereignisse.Items.Clear()
        Dim in_sounddat(sound_anzahl) As String
        ' Slots 1 to sound_anzahl are read, and row i-1 shows slot i, the same layout
        ' bearbeiten_beenden writes back.
        Call sounddateien_laden(ein_strSoundKurzPfad, in_sounddat, "#0000")
        For i As Integer = 1 To sound_anzahl
            Dim zeile = lsv_Soundereignisse.Items.Add(Startscripte.sounddatei_Beschreibung(i))
            zeile.SubItems.Add(in_sounddat(i))
        Next

    End Sub

    Private Sub btn_Soundprofil_verwenden_Click(sender As Object, e As EventArgs) Handles btn_Soundprofil_verwenden.Click
        ' Only records the choice; the globals change when OK is pressed.
        verwendetes_Soundprofil = cbo_Soundprofil.SelectedItem.ToString
        chk_Soundprofil_verwenden.Checked = True
    End Sub


    Private Sub btn_sub_anhören_Click(sender As Object, e As EventArgs) Handles btn_sub_anhören.Click

        Dim testsound As String = ""
        ' The last clicked list decides the source, and the other list's selection is cleared so
        ' only one highlighted entry remains.
        If Soundabspielen = 1 And lsv_Soundereignisse.SelectedIndices.Count > 0 Then
            testsound = lsv_Soundereignisse.Items(lsv_Soundereignisse.SelectedIndices(0)).SubItems(1).Text
            lst_Dateiliste.SelectedIndices.Clear()
            lsv_Soundereignisse.Select()
        End If
        If Soundabspielen = 2 And lst_Dateiliste.SelectedIndices.Count > 0 Then
            lsv_Soundereignisse.SelectedIndices.Clear()
            testsound = lst_Dateiliste.SelectedItem
        End If
        ' Any error from playback, such as a missing or unplayable file, ends the handler
        ' silently; an empty name plays nothing. My.Computer.Audio.Play plays in the background by
        ' default.
        On Error GoTo L0
        If testsound <> "" Then
            My.Computer.Audio.Play(ein_strSoundPfad & "\" & ein_strSoundKurzPfad & "\" & testsound)
        End If
L0:
    End Sub

    Private Sub lsv_Soundereignisse_Click(sender As Object, e As EventArgs) Handles lsv_Soundereignisse.Click
        Soundabspielen = 1
    End Sub


    Private Sub lst_Sounddateien_Click(sender As Object, e As EventArgs) Handles lst_Dateiliste.Click
        Soundabspielen = 2

    End Sub

    Private Sub btn_sub_hinzufügen_Click(sender As Object, e As EventArgs) Handles btn_sub_hinzufügen.Click
        ' The dialog starts in the sound root, not in the shown profile folder.
        OpenFileDialog1.InitialDirectory = ein_strSoundPfad
        OpenFileDialog1.FileName = ""
        Dim ergebnis As DialogResult = OpenFileDialog1.ShowDialog
        If ergebnis = DialogResult.OK Then

            Dim gef_sounddatei As String = OpenFileDialog1.FileName
            ' Both paths use "/" and text comparison, so case and separator style don't matter. A
            ' nonzero position means the picked file lies under the shown profile folder; copying
            ' it onto itself would make no sense, so it is rejected.
            Dim istImVerzeichnis As Integer = InStr(gef_sounddatei.Replace("\", "/"), (ein_strSoundPfad & "\" & ein_strSoundKurzPfad).Replace("\", "/"), CompareMethod.Text)
            ' InStrRev is 1-based, so Substring starts just after the last path separator ("\" on
            ' Windows, "/" under Mono). Example: "D:\a\b.wav" gives 5, which yields "b.wav".
            Dim s_pos As Integer = InStrRev(gef_sounddatei, Path.DirectorySeparatorChar, , CompareMethod.Text)
            Dim sounddatei2 As String = gef_sounddatei.Substring(s_pos, gef_sounddatei.Length - s_pos)
            If istImVerzeichnis = 0 Then
                ' A file of the same name in the profile is replaced by the added one.
                My.Computer.FileSystem.CopyFile(gef_sounddatei, ein_strSoundPfad & "\" & ein_strSoundKurzPfad & "\" & sounddatei2, True)
                Sounddateien_in_Liste_einstellen()
            Else
                msgAusgabe("Datei aus dem eigenen Verzeichnis kann nicht hinzugefügt werden!", "OKHint", "Hinweis zum Hinzufügen von Sounddateien")
            End If
        End If
    End Sub

    Private Sub btn_löschen_Click(sender As Object, e As EventArgs) Handles btn_löschen.Click

        If Not lst_Dateiliste.SelectedIndices.Count = 1 Then
            msgAusgabe("Zum Löschen bitte eine Sounddatei auswählen!", "OKHint", "Hinweis zum Löschen von Sounddateien")
        Else
            ' hasencode: 0 for no match, 1 for a file still assigned to an event, 2 once deletion
            ' is confirmed; names are compared without regard to case.
            Dim hasencode As Integer = 0
            For i As Integer = 0 To lsv_Soundereignisse.Items.Count - 1
                If lst_Dateiliste.SelectedItems(0) = lsv_Soundereignisse.Items(i).SubItems(1).Text Then
                    hasencode = 1
                End If
            Next

            If hasencode = 1 Then
                If msgAusgabe("Die Datei '" & lst_Dateiliste.SelectedItems(0) & "' ist noch einem Soundevent zugeordnet. Soll die Datei dennoch gelöscht werden?", "YesNoQuest", "Sounddatei löschen") = "Yes" Then
                    ' Every event using the file is cleared and marked as edited, so the mapping
                    ' is saved without the deleted name later.
                    For i As Integer = 0 To lsv_Soundereignisse.Items.Count - 1
                        If lst_Dateiliste.SelectedItems(0) = lsv_Soundereignisse.Items(i).SubItems(1).Text Then
                            lsv_Soundereignisse.Items(i).SubItems(1).Text = ""
                        End If
                    Next
                    sounds_bearbeitet = True
                    hasencode = 2
                End If
            Else
                If msgAusgabe("Soll die Datei '" & lst_Dateiliste.SelectedItems(0) & "' vom Datenträger gelöscht werden? Diese Aktion kann nicht rückgängig gemacht werden.", "YesNoQuest", "Sounddatei löschen") = "Yes" Then
                    hasencode = 2
                End If
            End If

            If hasencode = 2 Then
                Dim dateilöschen As String = ein_strSoundPfad & "\" & ein_strSoundKurzPfad & "\" & lst_Dateiliste.SelectedItems(0)
                ' The file is deleted for good, as the question says (Mono's recycle-bin overload
                ' throws).
                My.Computer.FileSystem.DeleteFile(dateilöschen)
                Sounddateien_in_Liste_einstellen()
            End If


        End If
    End Sub

    Private Sub btn_sub_neuzuordnen_Click(sender As Object, e As EventArgs) Handles btn_sub_neuzuordnen.Click
        ' Needs a selection in both lists; the chosen file name replaces the event's file column
        ' after confirmation.
        If lsv_Soundereignisse.SelectedIndices.Count > 0 And lst_Dateiliste.SelectedIndices.Count > 0 Then
            Dim msg As String = "Soll dem Soundereignis '"
            msg = msg & lsv_Soundereignisse.SelectedItems(0).SubItems(0).Text & "' der Sound '" & lst_Dateiliste.SelectedItem & "' zugeordnet werden?"
            If msgAusgabe(msg, "YesNoQuest", "Frage") = "Yes" Then
                lsv_Soundereignisse.Items(lsv_Soundereignisse.SelectedIndices(0)).SubItems(1).Text = lst_Dateiliste.SelectedItem
                sounds_bearbeitet = True
            End If
        Else
            msgAusgabe("Bitte Soundereignis und Sounddatei auswählen!", "OKHint", "Hinweis")
        End If
    End Sub

    Private Sub btn_sub_zuordnungaufheben_Click(sender As Object, e As EventArgs) Handles btn_sub_zuordnungaufheben.Click
        Dim testsound As String = ""
        ' Requires that the event list was clicked last, not only that it has a selection.
        If Soundabspielen = 1 And lsv_Soundereignisse.SelectedIndices.Count > 0 Then
            lsv_Soundereignisse.Items(lsv_Soundereignisse.SelectedIndices(0)).SubItems(1).Text = ""
            lst_Dateiliste.SelectedIndices.Clear()
            lsv_Soundereignisse.Select()
            sounds_bearbeitet = True
        Else
            msgAusgabe("Bitte Soundereignis auswählen!", "OKHint", "Hinweis")
        End If
    End Sub

    Private Sub btn_Profil_löschen_Click(sender As Object, e As EventArgs) Handles btn_Profil_löschen.Click
        If sounds_bearbeitet = True Then
            bearbeiten_beenden()
        End If
        ' The Standard and Soundsensoren entries and the profile marked for use are protected. The
        ' edits are already written above, even when deletion is refused.
        If (cbo_Soundprofil.Text = "Standard") Or (cbo_Soundprofil.Text = "Soundsensoren") Or (chk_Soundprofil_verwenden.Checked = True) Then
            msgAusgabe("Dieses Soundprofil kann nicht gelöscht werden.", "OKHint", "Löschen nicht möglich!")
        Else
            If msgAusgabe("Soll das Soundschema '" & cbo_Soundprofil.Text & "' gelöscht werden?", "YesNoQuest", "Löschen Soundschema") = "Yes" Then
                ' The handler covers only the deletion steps; a failure there shows error 0076
                ' instead of throwing.
                On Error GoTo L0
                ' Cancel is disabled from here on, because the folder is removed from disk at
                ' once.
                btn_abbrechen.Enabled = False
                button_abbrechen_visible = False
                Dim verz_dellen As String = ein_strSoundPfad & "\" & ein_strSoundKurzPfad
                My.Computer.FileSystem.DeleteDirectory(verz_dellen, FileIO.DeleteDirectoryOption.DeleteAllContents)
                ' If the globally active profile was deleted, the global falls back to "Standard"
                ' at once, so the refill below selects that entry.
                If ein_strSoundKurzPfad = strSoundKurzPfad Then
                    strSoundKurzPfad = "Standard"
                End If
                soundprofile_in_cbo_einstellen()
            End If
        End If
        Exit Sub
L0:
        msgAusgabe("Es ist ein Fehler beim Löschen des Soundschemas '" & cbo_Soundprofil.Text & "' aufgetreten.", "OKError", "Fehler #0076")
    End Sub

    Private Sub btn_Profil_neu_Click(sender As Object, e As EventArgs) Handles btn_Profil_neu.Click
        ' Any error, including one from the dialog or from the file writes, ends in the 0077
        ' message.
        On Error GoTo L0
        If sounds_bearbeitet = True Then
            bearbeiten_beenden()
        End If
        dlg_Namenseingabe.Titel = "Soundschema hinzufügen"
        dlg_Namenseingabe.labeltext = "Name des neuen Soundschemas:"
        If dlg_Namenseingabe.ShowDialog() = DialogResult.OK Then
            Dim profilname As String = dlg_Namenseingabe.DateiName
            Dim verzeichnis As String = ein_strSoundPfad & "\" & dlg_Namenseingabe.DateiName
            ' An existing profile keeps its mapping file.
            If My.Computer.FileSystem.DirectoryExists(verzeichnis) Then
                msgAusgabe("Ein Soundschema mit diesem Namen besteht bereits.", "OKHint", "Anlegen wird abgebrochen")
                Exit Sub
            End If
            My.Computer.FileSystem.CreateDirectory(verzeichnis)
            ' The new mapping file gets a title line, the profile name and a semicolon-separated
            ' column header, with no assignments. Encoding.Default is the system ANSI code page on
            ' .NET Framework.
            Dim dateiname As String = verzeichnis & "\" & "Soundzuordnungen.txt"
            Dim txtdatei As FileStream = File.Create(dateiname)
            Dim sw As StreamWriter = New StreamWriter(txtdatei, System.Text.Encoding.Default)
            sw.WriteLine("LapTimer - Soundzuordnung")
            sw.WriteLine(profilname)
            sw.WriteLine("ZUORDNUNG;DATEI;BEMERKUNG")
            sw.Close()
            ' Selecting the new entry raises SelectedIndexChanged, which shows the empty profile.
            soundprofile_in_cbo_einstellen()
            For i As Integer = 0 To cbo_Soundprofil.Items.Count - 1
                If cbo_Soundprofil.Items(i) = profilname Then
                    cbo_Soundprofil.SelectedIndex = i
                End If
            Next

        End If
        Exit Sub
L0:
        msgAusgabe("Es ist ein Fehler beim Anlegen des neuen Soundschemas aufgetreten.", "OKError", "Fehler #0077")
    End Sub

    Private Sub btn_duplizieren_Click(sender As Object, e As EventArgs) Handles btn_duplizieren.Click
        On Error GoTo L0
        ' Saving first ensures the copy includes the shown profile's pending edits.
        If sounds_bearbeitet = True Then
            bearbeiten_beenden()
        End If
        dlg_Namenseingabe.Titel = "Soundschema duplizieren"
        dlg_Namenseingabe.labeltext = "Name des Duplikats eingeben:"

        If dlg_Namenseingabe.ShowDialog() = DialogResult.OK Then
            Dim profilname As String = dlg_Namenseingabe.DateiName
            Dim pruefen As Boolean = False
            ' Names are checked against the combo entries, not the disk, and without regard to
            ' case.
            For i As Integer = 0 To cbo_Soundprofil.Items.Count - 1
                If cbo_Soundprofil.Items(i) = profilname Then
                    pruefen = True
                End If
            Next
            If pruefen = True Then
                msgAusgabe("Ein Soundschema mit diesem Namen besteht bereits.", "OKHint", "Duplizieren wird abgebrochen")
            Else
                Dim verzeichnis As String = ein_strSoundPfad & "\" & profilname
                Dim verz_quelle As String = ein_strSoundPfad & "\" & ein_strSoundKurzPfad
                My.Computer.FileSystem.CreateDirectory(verzeichnis)
                ' Copies the shown profile, overwriting files of the same name; the mapping file
                ' is copied unchanged, so its header still carries the source profile's name.
                My.Computer.FileSystem.CopyDirectory(verz_quelle, verzeichnis, True)
                soundprofile_in_cbo_einstellen()
                For i As Integer = 0 To cbo_Soundprofil.Items.Count - 1
                    If cbo_Soundprofil.Items(i) = profilname Then
                        cbo_Soundprofil.SelectedIndex = i
                    End If
                Next
            End If
        End If
        Exit Sub
L0:
        msgAusgabe("Es ist ein Fehler beim Duplizieren in ein neues Soundschema aufgetreten.", "OKError", "Fehler #0078")
    End Sub
End Class
