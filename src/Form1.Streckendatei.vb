' Loads a track file into the lane settings and keeps the track controls of the main form in step
' with shared state: lane colours, lengths, sector lengths, active lanes, sector count, warm-up
' mode and race division. Streckendatei_laden reads tagged lines and hands each value to a helper
' chosen by its tag, then calls Sektoren_im_Menü_einstellen, which syncs the sector menu and calls
' Zwischenzeiten_ein_ausschalten to enable the right sector boxes. Edits in the lane and sector
' boxes write straight into Strecke, which is indexed by lane from 1. Option Compare Text makes
' every string comparison here case-insensitive.
Option Compare Text

Imports System.Speech.Synthesis

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Expects this layout: one line that is read and ignored, one line with the track display
    ''' name, then any number of "tag#|#value" lines. Any runtime error, or any helper that leaves
    ''' Fehlernummer other than "#0000", ends in Lesefehler, which closes the file and reports the
    ''' code.
    ''' </summary>
    Private Sub Streckendatei_laden(ByVal Dateipfad_und_name As String)

        Dim Zeile As String

        Dim Hinweis As String
        Dim Einlesezeile() As String
        Dim Fehlernummer As String = "#0000"

        ' Reset first, so a file without a [Sektoren] line loads with sectors switched off.
        Anzahl_Sektoren = 0

        On Error GoTo Lesefehler

        ' Uses file number 1; both the normal path and the Lesefehler path close it again.
        FileOpen(1, Dateipfad_und_name, OpenMode.Input)

        Zeile = LineInput(1)

        ' The label shows strStreckenName, which is set outside this method and is not read from
        ' the file.
        lbl_aktuelleStreckendatei.Text = strStreckenName
        Hinweis = LineInput(1)
        txt_Streckenname.Text = Hinweis

        Do While Not EOF(1)
            Zeile = LineInput(1)
            ' For "[Sektoren]#|#2", index 0 holds "[Sektoren]" and index 1 holds "2". A line
            ' without "#|#" yields only index 0.
            Einlesezeile = Split(Zeile, "#|#")
            ' VB's And evaluates both sides, so Einlesezeile(1) is read for every line whatever
            ' its tag. A line with no separator, even a blank one, raises an index error and ends
            ' the load through Lesefehler.
            If Einlesezeile(0) = "[Spur]" And Einlesezeile(1) <> "" Then
                Spurwerte_nach_Laden_Übernehmen(Einlesezeile(1), Fehlernummer)
            End If
            If Einlesezeile(0) = "[Sektoren]" And Einlesezeile(1) <> "" Then
                ' Val reads the leading number, so "2abc" gives 2 and "abc" gives 0.
                Anzahl_Sektoren = Val(Einlesezeile(1))
            End If
            ' Checked on every line, not just [Sektoren] lines, so any count outside 0 to 2 falls
            ' back to 0, meaning no sectors.
            If Anzahl_Sektoren < 0 Or Anzahl_Sektoren > 2 Then
                Anzahl_Sektoren = 0
            End If
            If Einlesezeile(0) = "[Sektor]" And Einlesezeile(1) <> "" Then
                Sektorwerte_nach_Laden_Übernehmen(Einlesezeile(1), Fehlernummer)
            End If
            If Einlesezeile(0) = "[Bestzeit]" And Einlesezeile(1) <> "" Then
                Streckenrekorde_nach_Laden_übernehmen(Einlesezeile(1), Fehlernummer)
            End If
            ' The helpers receive Fehlernummer; if one of them set a code, the load stops at this
            ' line instead of reading further lines.
            If Fehlernummer <> "#0000" Then
                GoTo Lesefehler
            End If
        Loop
        FileClose(1)

        Sektoren_im_Menü_einstellen()

        Exit Sub

' Reached by a runtime error or by the GoTo above. The menu is still synced so that it matches
' whatever sector count was loaded before the failure.
Lesefehler:

        FileClose(1)

        Pfad_und_Namen_für_Grunddateien_setzen(2)

        ' "#0061" is the code for a failure that no helper reported, for example a missing file or
        ' a line without a separator.
        If Fehlernummer = "#0000" Then
            Fehlernummer = "#0061"
        End If

        Sektoren_im_Menü_einstellen()

        msgAusgabe("Es ist ein Fehler beim Laden der Streckendatei aufgetreten.", "OKError", " " & Fehlernummer)

    End Sub

    ''' <summary>
    ''' Sets the sector group, the three sector menu checks and the sector text boxes from
    ''' Anzahl_Sektoren. Unlike the menu click handlers, it leaves txt_Sektorhinweis unchanged.
    ''' </summary>
    Private Sub Sektoren_im_Menü_einstellen()

        If Anzahl_Sektoren > 0 Then
            grp_Sektoren.Enabled = True
        Else
            grp_Sektoren.Enabled = False
        End If

        ' All items are cleared, then the one for the current count is set.
        AusToolStripMenuItem1.Checked = False
        SektorenToolStripMenuItem1.Checked = False
        SektorenToolStripMenuItem2.Checked = False
        If Anzahl_Sektoren = 0 Then
            AusToolStripMenuItem1.Checked = True
        End If
        If Anzahl_Sektoren = 1 Then
            SektorenToolStripMenuItem1.Checked = True
        End If
        If Anzahl_Sektoren = 2 Then
            SektorenToolStripMenuItem2.Checked = True
        End If

        Zwischenzeiten_ein_ausschalten()

    End Sub


    ''' <summary>
    ''' One handler serves all seven lane colour buttons. The chosen colour becomes the button's
    ''' background, the background of the matching text-colour button, and the Farbe of that lane.
    ''' </summary>
    Private Sub btn_Spurfarbe1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Spurfarbe1.Click, btn_Spurfarbe2.Click, btn_Spurfarbe3.Click, btn_Spurfarbe4.Click, btn_Spurfarbe5.Click, btn_Spurfarbe6.Click, btn_Spurfarbe7.Click


        Dim Spurnummer As Integer
        Select Case True
            Case sender Is btn_Spurfarbe1
                Spurnummer = 1
            Case sender Is btn_Spurfarbe2
                Spurnummer = 2
            Case sender Is btn_Spurfarbe3
                Spurnummer = 3
            Case sender Is btn_Spurfarbe4
                Spurnummer = 4
            Case sender Is btn_Spurfarbe5
                Spurnummer = 5
            Case sender Is btn_Spurfarbe6
                Spurnummer = 6
            Case sender Is btn_Spurfarbe7
                Spurnummer = 7
        End Select

        ' sender is typed as Object, so BackColor is resolved by late binding at run time.
        ColorDialogSpur.Color = sender.Backcolor
        If ColorDialogSpur.ShowDialog() = Windows.Forms.DialogResult.OK Then
            sender.BackColor = ColorDialogSpur.Color
            ' btn_SchriftfarbeSpur is indexed from 0, so lane 3 uses element 2. This lets each
            ' text-colour button preview its lane colour.
            btn_SchriftfarbeSpur(Spurnummer - 1).BackColor = sender.backcolor
        End If
        ' Also runs when the dialog is cancelled; the button colour is then unchanged, so the lane
        ' keeps the same value.
        Strecke(Spurnummer).Farbe = sender.Backcolor


    End Sub

    ''' <summary>
    ''' Mirror of the lane colour handler. The chosen text colour goes to this button's ForeColor,
    ''' to the ForeColor of the matching lane colour button (btn_Spurfarbe is indexed from 0) and to
    ''' the lane's Schriftfarbe.
    ''' </summary>
    Private Sub btn_SchriftfarbeSpur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_SchriftfarbeSpur1.Click, btn_SchriftfarbeSpur2.Click, btn_SchriftfarbeSpur3.Click, btn_SchriftfarbeSpur4.Click, btn_SchriftfarbeSpur5.Click, btn_SchriftfarbeSpur6.Click, btn_SchriftfarbeSpur7.Click

        Dim Spurnummer As Integer
        Select Case True
            Case sender Is btn_SchriftfarbeSpur1
                Spurnummer = 1
            Case sender Is btn_SchriftfarbeSpur2
                Spurnummer = 2
            Case sender Is btn_SchriftfarbeSpur3
                Spurnummer = 3
            Case sender Is btn_SchriftfarbeSpur4
                Spurnummer = 4
            Case sender Is btn_SchriftfarbeSpur5
                Spurnummer = 5
            Case sender Is btn_SchriftfarbeSpur6
                Spurnummer = 6
            Case sender Is btn_SchriftfarbeSpur7
                Spurnummer = 7
        End Select

        ColorDialogSpur.Color = sender.Forecolor
        If ColorDialogSpur.ShowDialog() = Windows.Forms.DialogResult.OK Then
            sender.forecolor = ColorDialogSpur.Color
            btn_Spurfarbe(Spurnummer - 1).ForeColor = sender.forecolor
        End If
        Strecke(Spurnummer).Schriftfarbe = sender.forecolor

    End Sub

    ''' <summary>
    ''' Normalises a typed lane length when focus leaves the box, stores it in Strecke and writes
    ''' the cleaned number back into the box.
    ''' </summary>
    Private Sub txt_Spurlänge1_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_Spurlänge1.Leave, txt_Spurlänge2.Leave, txt_Spurlänge3.Leave, txt_Spurlänge4.Leave, txt_Spurlänge5.Leave, txt_Spurlänge6.Leave, txt_Spurlänge7.Leave

        Dim Laenge As Double = 0
        Dim Spurnummer As Integer = 0

        Dim zwischenwert As String
        Select Case True
            Case sender Is txt_Spurlänge1
                ' Here Spurnummer counts from 0, unlike the other handlers, which is why Strecke
                ' is indexed with Spurnummer + 1.
                Spurnummer = 0
            Case sender Is txt_Spurlänge2
                Spurnummer = 1
            Case sender Is txt_Spurlänge3
                Spurnummer = 2
            Case sender Is txt_Spurlänge4
                Spurnummer = 3
            Case sender Is txt_Spurlänge5
                Spurnummer = 4
            Case sender Is txt_Spurlänge6
                Spurnummer = 5
            Case sender Is txt_Spurlänge7
                Spurnummer = 6
        End Select
        zwischenwert = sender.text
        ' Val only accepts "." as a decimal point, so the comma is swapped first: "12,5" becomes
        ' "12.5" and gives 12.5. Text with no leading number, such as "abc", gives 0.
        zwischenwert = zwischenwert.Replace(",", ".")
        Laenge = Val(zwischenwert)
        ' A negative entry becomes 1 and anything above 10000 becomes 10000; for example, "-3" is
        ' stored as 1 and "20000" as 10000.
        If Laenge < 0 Then
            Laenge = 1
        End If
        If Laenge > 10000 Then
            Laenge = 10000
        End If
        Strecke(Spurnummer + 1).Länge = Laenge
        ' The Double is converted back to text using the current culture, so the box may show a
        ' comma again; the Replace above handles that on the next Leave.
        sender.text = Laenge

    End Sub

    ''' <summary>
    ''' Handles the three sector boxes of lanes 1 to 6. The sector length is normalised like a lane
    ''' length, stored, and the lane length is then replaced by the sum of its three sectors.
    ''' </summary>
    Private Sub txt_Sektor_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_Sektor1_1.Leave, txt_Sektor1_2.Leave, txt_Sektor1_3.Leave, txt_Sektor2_1.Leave, txt_Sektor2_2.Leave, txt_Sektor2_3.Leave, txt_Sektor3_1.Leave, txt_Sektor3_2.Leave, txt_Sektor3_3.Leave, txt_Sektor4_1.Leave, txt_Sektor4_2.Leave, txt_Sektor4_3.Leave, txt_Sektor5_1.Leave, txt_Sektor5_2.Leave, txt_Sektor5_3.Leave, txt_Sektor6_1.Leave, txt_Sektor6_2.Leave, txt_Sektor6_3.Leave

        ' Encodes "lane,sector" as single digits. If no box matches, "0,0" remains and lane 0,
        ' sector 0 are written.
        Dim Sektorwert As String = "0,0"
        Dim Laenge As Double = 0
        Dim Spurnummer As Integer
        Dim Sektornummer As Integer
        Dim zwischenwert As String
        Dim gesamtlänge As Double

        Select Case True
            Case sender Is txt_Sektor1_1
                Sektorwert = "1,1"
            Case sender Is txt_Sektor1_2
                Sektorwert = "1,2"
            Case sender Is txt_Sektor1_3
                Sektorwert = "1,3"
            Case sender Is txt_Sektor2_1
                Sektorwert = "2,1"
            Case sender Is txt_Sektor2_2
                Sektorwert = "2,2"
            Case sender Is txt_Sektor2_3
                Sektorwert = "2,3"
            Case sender Is txt_Sektor3_1
                Sektorwert = "3,1"
            Case sender Is txt_Sektor3_2
                Sektorwert = "3,2"
            Case sender Is txt_Sektor3_3
                Sektorwert = "3,3"
            Case sender Is txt_Sektor4_1
                Sektorwert = "4,1"
            Case sender Is txt_Sektor4_2
                Sektorwert = "4,2"
            Case sender Is txt_Sektor4_3
                Sektorwert = "4,3"
            Case sender Is txt_Sektor5_1
                Sektorwert = "5,1"
            Case sender Is txt_Sektor5_2
                Sektorwert = "5,2"
            Case sender Is txt_Sektor5_3
                Sektorwert = "5,3"
            Case sender Is txt_Sektor6_1
                Sektorwert = "6,1"
            Case sender Is txt_Sektor6_2
                Sektorwert = "6,2"
            Case sender Is txt_Sektor6_3
                Sektorwert = "6,3"
        End Select
        zwischenwert = sender.text
        zwischenwert = zwischenwert.Replace(",", ".")
        Laenge = Val(zwischenwert)
        If Laenge < 0 Then
            Laenge = 1
        End If
        If Laenge > 10000 Then
            Laenge = 10000
        End If
        sender.text = Laenge
        ' Implicit String-to-Integer conversion of single characters: for "4,3" the lane is 4 and
        ' the sector is 3.
        Spurnummer = Sektorwert.Substring(0, 1)
        Sektornummer = Sektorwert.Substring(2, 1)
        Strecke(Spurnummer).Sektorlänge(Sektornummer) = Laenge
        gesamtlänge = 0
        ' All three sectors are summed even when only one or two are enabled. For example, 10 +
        ' 12.5 + 0 gives a lane length of 22.5.
        For Sektornummern As Integer = 1 To 3
            gesamtlänge += Strecke(Spurnummer).Sektorlänge(Sektornummern)
        Next
        ' The sum overwrites any lane length typed earlier, both in the box (indexed from 0) and
        ' in Strecke.
        txt_Spurlänge(Spurnummer - 1).Text = gesamtlänge
        Strecke(Spurnummer).Länge = gesamtlänge

    End Sub

    ''' <summary>
    ''' Stores the new checked state of one lane checkbox in that lane's Aktiv flag, recounts the
    ''' active lanes and updates which sector boxes are enabled.
    ''' </summary>
    Private Sub chk_Spur1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_Spur1.CheckedChanged, chk_Spur2.CheckedChanged, chk_Spur3.CheckedChanged, chk_Spur4.CheckedChanged, chk_Spur5.CheckedChanged, chk_Spur6.CheckedChanged, chk_Spur7.CheckedChanged

        Dim Spurnummer As Integer

        Select Case True
            Case sender Is chk_Spur1
                Spurnummer = 1
            Case sender Is chk_Spur2
                Spurnummer = 2
            Case sender Is chk_Spur3
                Spurnummer = 3
            Case sender Is chk_Spur4
                Spurnummer = 4
            Case sender Is chk_Spur5
                Spurnummer = 5
            Case sender Is chk_Spur6
                Spurnummer = 6
            Case sender Is chk_Spur7
                Spurnummer = 7
        End Select

        Strecke(Spurnummer).Aktiv = sender.checked
        Spuranzahl = 0
        ' The count covers lanes 1 to 6, so Spuranzahl is between 0 and 6.
        For Spurnummern As Integer = 1 To 6
            If Strecke(Spurnummern).Aktiv Then
                Spuranzahl += 1
            End If
        Next
        Zwischenzeiten_ein_ausschalten()

    End Sub

    ''' <summary>
    ''' Lets the user pick *.str files in the track folder and, after a yes/no confirmation, sends
    ''' each selected file to the recycle bin, skipping the track that is currently loaded.
    ''' </summary>
    Private Sub StreckeLöschenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StreckeLöschenToolStripMenuItem.Click

        Dim Dateiname As String
        Dim geloeschte_datei As String
        Dim von_pfad As String

        On Error GoTo Löschfehler

        ' The dialog is configured by properties before each showing, so one dialog instance can
        ' be reused for other file types.
        dlg_Dateien_löschen.verzeichnis = strStreckenPfad
        dlg_Dateien_löschen.pattern = "*.str"
        dlg_Dateien_löschen.Text = "Strecke löschen"
        dlg_Dateien_löschen.titel = "Strecke löschen"
        dlg_Dateien_löschen.labeltext = "zu löschende Dateien auswählen:"
        dlg_Dateien_löschen.buttontext = "löschen"

        If dlg_Dateien_löschen.ShowDialog = Windows.Forms.DialogResult.OK Then
            If msgAusgabe("Soll die Strecke mit allen Streckenrekorden gelöscht werden?", "YesNoQuest", "Strecke löschen") = "Yes" Then

                If dlg_Dateien_löschen.lst_Dateinamen.SelectedItems.Count > 0 Then
                    For select_nummer As Integer = 0 To dlg_Dateien_löschen.lst_Dateinamen.SelectedItems.Count - 1
                        Dateiname = dlg_Dateien_löschen.lst_Dateinamen.SelectedItems.Item(select_nummer).ToString
                        ' The list entry includes the extension and is compared with
                        ' strStreckenName without regard to case, because of Option Compare Text.
                        If Dateiname = strStreckenName Then
                            msgAusgabe("Die aktuelle Strecke kann nicht gelöscht werden!", "OKHint", "löschen der aktuellen Strecke")
                        Else
                            ' Drops the last four characters, for example "Bahn1.str" becomes
                            ' "Bahn1", and prefixes the folder.
                            geloeschte_datei = dlg_Dateien_löschen.verzeichnis & "\" & Dateiname.Substring(0, Dateiname.Length - 4)
                            von_pfad = dlg_Dateien_löschen.verzeichnis & "\" & Dateiname
                            ' Files go to the recycle bin. The first failure jumps to Löschfehler,
                            ' and the files after it are not processed. FileIO.FileSystem is called
                            ' directly: Mono's My.Computer.FileSystem.DeleteFile with these options
                            ' deletes a folder of that name instead.
                            FileIO.FileSystem.DeleteFile(von_pfad, Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, _
                                                              Microsoft.VisualBasic.FileIO.RecycleOption.SendToRecycleBin)

                        End If
                    Next
                End If

            End If
        End If
        Exit Sub

Löschfehler:

        ' Reached from any failure in the setup, the dialog or a deletion; the message always
        ' shows code #0063.
        msgAusgabe("Es ist ein Fehler beim Löschen der Streckendatei aufgetreten.", "OKError", "Fehler #0063")

    End Sub


    ''' <summary>
    ''' Turns sectors off. Unlike Sektoren_im_Menü_einstellen, this also hides txt_Sektorhinweis.
    ''' The sector lengths already stored are kept.
    ''' </summary>
    Private Sub AusToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AusToolStripMenuItem1.Click

        grp_Sektoren.Enabled = False
        txt_Sektorhinweis.Visible = False
        AusToolStripMenuItem1.Checked = True
        SektorenToolStripMenuItem1.Checked = False
        SektorenToolStripMenuItem2.Checked = False
        Anzahl_Sektoren = 0
        Zwischenzeiten_ein_ausschalten()

    End Sub

    ''' <summary>
    ''' One split point: the first two sector boxes of each checked lane are enabled and the third
    ''' is disabled.
    ''' </summary>
    Private Sub SektorenToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SektorenToolStripMenuItem1.Click

        grp_Sektoren.Enabled = True
        txt_Sektorhinweis.Visible = True
        AusToolStripMenuItem1.Checked = False
        SektorenToolStripMenuItem1.Checked = True
        SektorenToolStripMenuItem2.Checked = False
        Anzahl_Sektoren = 1
        Zwischenzeiten_ein_ausschalten()

    End Sub

    ''' <summary>
    ''' Two split points: all three sector boxes of each checked lane are enabled.
    ''' </summary>
    Private Sub SektorenToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SektorenToolStripMenuItem2.Click

        grp_Sektoren.Enabled = True
        txt_Sektorhinweis.Visible = True
        AusToolStripMenuItem1.Checked = False
        SektorenToolStripMenuItem1.Checked = False
        SektorenToolStripMenuItem2.Checked = True
        Anzahl_Sektoren = 2
        Zwischenzeiten_ein_ausschalten()

    End Sub


    ''' <summary>
    ''' The help file name is a relative path, so it is resolved against the working directory.
    ''' </summary>
    Private Sub HilfeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HilfeToolStripMenuItem.Click

        form_Hilfe.Hilfetextname = "Hilfetexte/Hilfetext_Strecke.txt"
        form_Hilfe.ShowDialog()

    End Sub

    ''' <summary>
    ''' Enables sector boxes from each lane checkbox's Checked state and Anzahl_Sektoren. Boxes 1
    ''' and 2 need at least one split and box 3 needs two; for example, count 1 with lane 2 checked
    ''' enables txt_Sektor2_1 and txt_Sektor2_2 only. Lanes 1 to 6 are covered.
    ''' </summary>
    Private Sub Zwischenzeiten_ein_ausschalten()

        If chk_Spur1.Checked And Anzahl_Sektoren > 0 Then
            txt_Sektor1_1.Enabled = True
        Else
            txt_Sektor1_1.Enabled = False
        End If
        If chk_Spur2.Checked And Anzahl_Sektoren > 0 Then
            txt_Sektor2_1.Enabled = True
        Else
            txt_Sektor2_1.Enabled = False
        End If
        If chk_Spur3.Checked And Anzahl_Sektoren > 0 Then
            txt_Sektor3_1.Enabled = True
        Else
            txt_Sektor3_1.Enabled = False
        End If
        If chk_Spur4.Checked And Anzahl_Sektoren > 0 Then
            txt_Sektor4_1.Enabled = True
        Else
            txt_Sektor4_1.Enabled = False
        End If
        If chk_Spur5.Checked And Anzahl_Sektoren > 0 Then
            txt_Sektor5_1.Enabled = True
        Else
            txt_Sektor5_1.Enabled = False
        End If
        If chk_Spur6.Checked And Anzahl_Sektoren > 0 Then
            txt_Sektor6_1.Enabled = True
        Else
            txt_Sektor6_1.Enabled = False
        End If
        If chk_Spur1.Checked And Anzahl_Sektoren > 0 Then
            txt_Sektor1_2.Enabled = True
        Else
            txt_Sektor1_2.Enabled = False
        End If
        If chk_Spur2.Checked And Anzahl_Sektoren > 0 Then
            txt_Sektor2_2.Enabled = True
        Else
            txt_Sektor2_2.Enabled = False
        End If
        If chk_Spur3.Checked And Anzahl_Sektoren > 0 Then
            txt_Sektor3_2.Enabled = True
        Else
            txt_Sektor3_2.Enabled = False
        End If
        If chk_Spur4.Checked And Anzahl_Sektoren > 0 Then
            txt_Sektor4_2.Enabled = True
        Else
            txt_Sektor4_2.Enabled = False
        End If
        If chk_Spur5.Checked And Anzahl_Sektoren > 0 Then
            txt_Sektor5_2.Enabled = True
        Else
            txt_Sektor5_2.Enabled = False
        End If
        If chk_Spur6.Checked And Anzahl_Sektoren > 0 Then
            txt_Sektor6_2.Enabled = True
        Else
            txt_Sektor6_2.Enabled = False
        End If
        ' The third sector exists only with two split points, hence "= 2" here rather than "> 0".
        If chk_Spur1.Checked And Anzahl_Sektoren = 2 Then
            txt_Sektor1_3.Enabled = True
        Else
            txt_Sektor1_3.Enabled = False
        End If
        If chk_Spur2.Checked And Anzahl_Sektoren = 2 Then
            txt_Sektor2_3.Enabled = True
        Else
            txt_Sektor2_3.Enabled = False
        End If
        If chk_Spur3.Checked And Anzahl_Sektoren = 2 Then
            txt_Sektor3_3.Enabled = True
        Else
            txt_Sektor3_3.Enabled = False
        End If
        If chk_Spur4.Checked And Anzahl_Sektoren = 2 Then
            txt_Sektor4_3.Enabled = True
        Else
            txt_Sektor4_3.Enabled = False
        End If
        If chk_Spur5.Checked And Anzahl_Sektoren = 2 Then
            txt_Sektor5_3.Enabled = True
        Else
            txt_Sektor5_3.Enabled = False
        End If
        If chk_Spur6.Checked And Anzahl_Sektoren = 2 Then
            txt_Sektor6_3.Enabled = True
        Else
            txt_Sektor6_3.Enabled = False
        End If


    End Sub

    ''' <summary>
    ''' Maps the info button to its lane and shows that lane's first Bestzeit entry in the
    ''' quick-view dialog.
    ''' </summary>
    Private Sub btn_BestzeitInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_BestzeitInfo1.Click, btn_BestzeitInfo2.Click, btn_BestzeitInfo3.Click, btn_BestzeitInfo4.Click, btn_BestzeitInfo5.Click, btn_BestzeitInfo6.Click

        Dim Spurnummer As Integer
        Select Case True
            Case sender Is btn_BestzeitInfo1
                Spurnummer = 1
            Case sender Is btn_BestzeitInfo2
                Spurnummer = 2
            Case sender Is btn_BestzeitInfo3
                Spurnummer = 3
            Case sender Is btn_BestzeitInfo4
                Spurnummer = 4
            Case sender Is btn_BestzeitInfo5
                Spurnummer = 5
            Case sender Is btn_BestzeitInfo6
                Spurnummer = 6
            Case sender Is btn_BestzeitInfo7
                Spurnummer = 7
        End Select

        ' The dialog opens only when the stored time differs from nullzeit_59; otherwise the click
        ' does nothing.
        If Strecke(Spurnummer).Bestzeit(0).Zeit <> nullzeit_59 Then
            ' The heading is Basis_Name followed by "rekord".
            form_Bestzeit_Schnellanzeige.Überschrift = Basis_Name & "rekord"
            form_Bestzeit_Schnellanzeige.Art = ""
            form_Bestzeit_Schnellanzeige.Bestzeit = Strecke(Spurnummer).Bestzeit(0)
            form_Bestzeit_Schnellanzeige.ShowDialog()
        End If

    End Sub


    ''' <summary>
    ''' Opens the best-time editor in "Strecke" mode as a modal dialog.
    ''' </summary>
    Private Sub BestzeitenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BestzeitenToolStripMenuItem.Click

        form_Bestzeiten_Detailansicht.Überschrift = "Streckenrekorde bearbeiten"
        form_Bestzeiten_Detailansicht.Typ = "Strecke"
        form_Bestzeiten_Detailansicht.ShowDialog()

    End Sub

    ''' <summary>
    ''' Parses "mode##laps##minutes", for example "runden##3##12": the mode is runden, the laps are
    ''' 3, and the minutes are 5 because 12 is out of range. Any exception, such as a missing field,
    ''' sets errorcode to "#0091" and keeps the values already assigned. Menu checks are not updated
    ''' here.
    ''' </summary>
    Private Sub Einfahreinstellungen_übernehmen(ByVal speicherwert As String, ByRef errorcode As String)

        On Error GoTo falscher_Einfahr_Wert

        Dim Einlesewerte() As String
        Dim Zwischenwert As Integer

        Einlesewerte = Split(speicherwert, "##")

        ' The match ignores case; any other text, including an empty one, turns warm-up off.
        If Einlesewerte(0) = "runden" Or Einlesewerte(0) = "minuten" Then
            einfahren = Einlesewerte(0)
        Else
            einfahren = "aus"
        End If
        ' The Double from Val is rounded into an Integer, so "2.5" becomes 2 and "abc" becomes 0,
        ' which is in range and is therefore kept.
        Zwischenwert = Val(Einlesewerte(1))
        If Zwischenwert >= 0 And Zwischenwert <= 10 Then
            einfahren_runden = Zwischenwert
        Else
            einfahren_runden = 5
        End If
        Zwischenwert = Val(Einlesewerte(2))
        If Zwischenwert >= 0 And Zwischenwert <= 10 Then
            einfahren_minuten = Zwischenwert
        Else
            einfahren_minuten = 5
        End If

        Exit Sub

falscher_Einfahr_Wert:

        errorcode = "#0091"


    End Sub


    ''' <summary>
    ''' The selected index is used directly as the lap count, so list position 0 means 0 laps. An
    ''' index of -1, meaning nothing is selected, is stored as is.
    ''' </summary>
    Private Sub mnu_einfahren_rundendauerChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnu_einfahren_rundendauer.SelectedIndexChanged
        einfahren_runden = mnu_einfahren_rundendauer.SelectedIndex
        ' Closes the parent drop-down once a value is picked.
        EinfahrenToolStripMenuItem.HideDropDown()

    End Sub

    Private Sub mnu_einfahren_minutendauerChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnu_einfahren_minutendauer.SelectedIndexChanged
        einfahren_minuten = mnu_einfahren_minutendauer.SelectedIndex
        EinfahrenToolStripMenuItem.HideDropDown()

    End Sub

    ''' <summary>
    ''' The three warm-up menu items act as a radio group: each handler checks itself, clears the
    ''' other two and sets einfahren to the matching text.
    ''' </summary>
    Private Sub mnu_Einfahren_aus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnu_Einfahren_aus.Click

        mnu_Einfahren_aus.Checked = True
        mnu_Einfahren_Runden.Checked = False
        mnu_Einfahren_Minuten.Checked = False
        einfahren = "aus"
    End Sub

    Private Sub mnu_Einfahren_Runden_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnu_Einfahren_Runden.Click

        mnu_Einfahren_aus.Checked = False
        mnu_Einfahren_Runden.Checked = True
        mnu_Einfahren_Minuten.Checked = False
        einfahren = "runden"
    End Sub
    Private Sub mnu_Einfahren_Zeit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnu_Einfahren_Minuten.Click

        mnu_Einfahren_aus.Checked = False
        mnu_Einfahren_Runden.Checked = False
        mnu_Einfahren_Minuten.Checked = True
        einfahren = "minuten"
    End Sub

    ''' <summary>
    ''' Parses "mode##scheme##groupsInSequence##distributeFreeSeats" and applies the mode through
    ''' the matching menu handler, so menu checks, the race division and the race abort all follow.
    ''' Fewer than four fields raise an index error and end in the fallback below.
    ''' </summary>
    Private Sub renneinteilung_aus_einstellungen_übernehmen(ByVal einlesestring As String, ByRef Errorcode As String)

        On Error GoTo fehlerhafte_Renneinteilung

        Dim einstellungen() As String

        einstellungen = Split(einlesestring, "##")

        renneinteilung = Val(einstellungen(0))

        ' Mode 4 is stored and applied as mode 5.
        If renneinteilung = 4 Then

            renneinteilung = 5

        End If

        ' The scheme is taken only if it has 1 to 7 characters; otherwise the previous
        ' wechselschema stays.
        If einstellungen(1) <> "" And Len(einstellungen(1)) <= 7 Then
            wechselschema = einstellungen(1)
        End If

        ' A mode outside 1, 2, 3, 5 and 6, such as 0 from unreadable text, calls no handler, so
        ' the menus keep their previous checks.
        Select Case renneinteilung

            Case 1
                VerteilungNachSchemaToolStripMenuItem_Click(Nothing, Nothing)
            Case 2
                EinzelrennenToolStripMenuItem_Click(Nothing, Nothing)
            Case 3
                VerteilungKlassischToolStripMenuItem_Click(Nothing, Nothing)
            Case 5
                VerteilungZufällig5ToolStripMenuItem_Click(Nothing, Nothing)
            Case 6
                VerteilungFesteGruppenToolStripMenuItem_Click(Nothing, Nothing)
        End Select

        ' Only "True", ignoring case, counts as true; any other text gives False.
        If einstellungen(2) = "True" Then
            gruppe_hintereinander = True
        Else
            gruppe_hintereinander = False
        End If

        If einstellungen(3) = "True" Then
            freie_plätze_verteilen = True
        Else
            freie_plätze_verteilen = False
        End If

        Exit Sub

' The fallback sets mode 2 and a default scheme but calls no menu handler, so the menu checks are
' not changed here.
fehlerhafte_Renneinteilung:
        Errorcode = "#0021"
        wechselschema = "1350246"
        renneinteilung = 2

    End Sub


    ''' <summary>
    ''' Each race-division handler sets its mode number, makes its own item the only checked one,
    ''' redoes the division unless Programmstart_abfangen is set, and then always calls the
    ''' race-abort handler.
    ''' </summary>
    Private Sub EinzelrennenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EinzelrennenToolStripMenuItem.Click
        renneinteilung = 2
        VerteilungNachSchemaToolStripMenuItem.Checked = False
        VerteilungKlassischToolStripMenuItem.Checked = False
        VerteilungZufällig5ToolStripMenuItem.Checked = False
        EinzelrennenToolStripMenuItem.Checked = True
        VerteilungFesteGruppenToolStripMenuItem.Checked = False

        ' The division is skipped while Programmstart_abfangen is True; the abort call below still
        ' runs.
        If Programmstart_abfangen = False Then
            Renneinteilung_vornehmen()
        End If
        btn_Rennen_abbrechen_Click(Nothing, Nothing)

    End Sub

    ''' <summary>
    ''' Mode 1, with the same steps as the other division handlers.
    ''' </summary>
    Private Sub VerteilungNachSchemaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VerteilungNachSchemaToolStripMenuItem.Click
        renneinteilung = 1
        EinzelrennenToolStripMenuItem.Checked = False
        VerteilungKlassischToolStripMenuItem.Checked = False
        VerteilungZufällig5ToolStripMenuItem.Checked = False
        VerteilungNachSchemaToolStripMenuItem.Checked = True
        VerteilungFesteGruppenToolStripMenuItem.Checked = False

        If Programmstart_abfangen = False Then
            Renneinteilung_vornehmen()
        End If
        btn_Rennen_abbrechen_Click(Nothing, Nothing)

    End Sub

    ''' <summary>
    ''' Mode 3, with the same steps as the other division handlers.
    ''' </summary>
    Private Sub VerteilungKlassischToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VerteilungKlassischToolStripMenuItem.Click
        renneinteilung = 3
        EinzelrennenToolStripMenuItem.Checked = False
        VerteilungNachSchemaToolStripMenuItem.Checked = False
        VerteilungZufällig5ToolStripMenuItem.Checked = False
        VerteilungKlassischToolStripMenuItem.Checked = True
        VerteilungFesteGruppenToolStripMenuItem.Checked = False

        If Programmstart_abfangen = False Then
            Renneinteilung_vornehmen()
        End If

        btn_Rennen_abbrechen_Click(Nothing, Nothing)

    End Sub


End Class
