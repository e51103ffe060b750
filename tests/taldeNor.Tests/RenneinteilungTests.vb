Imports System.Reflection

''' <summary>
''' The heat plan of the race panel in each schedule mode (menu Rennmodus), built from the selected
''' drivers and the active lanes: four drivers on lanes 1, 3 and 4 (lane 2 off).
''' </summary>
Public Class RenneinteilungTests
    Implements IDisposable

    ReadOnly alterDatenPfad As String = strSystemDatenPfad
    ReadOnly alterSystemPfad As String = strSystemPfad
    ReadOnly alteGruppenfolge As Boolean = gruppe_hintereinander
    ReadOnly altesVerteilen As Boolean = freie_plätze_verteilen
    ReadOnly meldungen As New List(Of String)
    ReadOnly uhr As New Timer With {.Interval = 50}
    ReadOnly f1 As Form1
    ''' <summary>
    ''' Zero-based lane indices: lanes 1, 3 and 4 are active and lane 2 is off.
    ''' </summary>
    ReadOnly aktiv() As Integer = {0, 2, 3}

    Public Sub New()
        strSystemDatenPfad = Path.Combine(NeuerOrdner(), "daten")
        ' Both separators are trimmed, so the path has no trailing separator on either platform.
        strSystemPfad = AppDomain.CurrentDomain.BaseDirectory.TrimEnd("/"c, "\"c)
        Programmstart = True
        rennstatus = "kein"
        ' This timer answers both message boxes and the setup wizard, because the constructor
        ' starts the program without Erster_Start.
        AddHandler uhr.Tick, AddressOf Dialoge_beantworten
        uhr.Start()
        f1 = Formulare.Form1
        f1.Show()
        Dim ende As Date = Date.Now.AddSeconds(20)
        ' The loop pumps messages until the startup clears Programmstart, with a 20-second limit
        ' so a stuck start cannot hang the test.
        Do While Programmstart AndAlso Date.Now < ende
            Application.DoEvents()
        Loop
        f1.chk_Spur3.Checked = True
        f1.chk_Spur4.Checked = True
        f1.chk_Spur2.Checked = False
        f1.btn_Fahrzeuge.PerformClick()
        f1.lsv_FahrzeugGrundliste.Items(2).Selected = True
        f1.btn_Fz_auswählen.PerformClick()
        For i = 2 To 3
            f1.lsV_FahrerGrundliste.Items(i).Selected = True
            ' The double-click handler is private, so it is called by reflection with a Nothing
            ' sender. Together with the drivers already selected, this gives the IDs 1 to 4 that
            ' the assertions expect.
            f1.GetType().GetMethod("lsV_FahrerGrundliste_DoubleClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(f1, {Nothing, EventArgs.Empty})
        Next
        f1.btn_Rennen.PerformClick()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        f1.Close()
        uhr.Dispose()
        strSystemDatenPfad = alterDatenPfad
        strSystemPfad = alterSystemPfad
        gruppe_hintereinander = alteGruppenfolge
        freie_plätze_verteilen = altesVerteilen
        rennstatus = "kein"
    End Sub

    Private Sub Dialoge_beantworten(sender As Object, e As EventArgs)
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If Not f.Visible Then Continue For
            If TypeOf f Is form_msgAusgabe Then
                meldungen.Add(DirectCast(f, form_msgAusgabe).Hinweistext)
                f.Close()
            ElseIf TypeOf f Is form_erster_Programmstart Then
                DirectCast(f, form_erster_Programmstart).btn_Fertig.PerformClick()
            End If
        Next
    End Sub

    ''' <summary>Picks the mode from the menu; returns the plan as driver IDs per heat and lane, checked against the names shown.</summary>
    Private Function Plan(modus As ToolStripMenuItem) As String()()
        modus.PerformClick()
        Assert.True(modus.Checked)
        ' Each row of lsv_Renneinteilung is one heat; its first six subitems are the driver IDs
        ' for lanes 0 to 5, with "0" marking an empty lane.
        Dim ids = f1.lsv_Renneinteilung.Items.Cast(Of ListViewItem).Select(Function(z) Enumerable.Range(0, 6).Select(Function(s) z.SubItems(s).Text).ToArray()).ToArray()
        Assert.Equal(ids.Length, laufanzahl)
        For lauf = 0 To ids.Length - 1
            For spur = 0 To 5
                ' The name list must mirror the ID list: "0" shows as "kein Fahrer", and any other
                ' ID n shows as "Fahrer n".
                Assert.Equal(If(ids(lauf)(spur) = "0", "kein Fahrer", "Fahrer " & ids(lauf)(spur)), f1.lsv_Renneinteilung_Namen.Items(lauf).SubItems(spur).Text)
                If Not aktiv.Contains(spur) Then Assert.Equal("0", ids(lauf)(spur))
            Next
            Dim besetzt = ids(lauf).Where(Function(id) id <> "0").ToArray()
            ' No driver may appear twice in the same heat.
            Assert.Equal(besetzt.Length, besetzt.Distinct().Count())
        Next
        Return ids
    End Function

    Private Shared Function Gruppe(lauf() As String) As String
        ' The non-empty IDs are sorted before joining, so heats differing only in lane order
        ' compare equal. For example, {"2","0","1","0","0","0"} gives "1,2".
        Return String.Join(",", lauf.Where(Function(id) id <> "0").OrderBy(Function(id) id))
    End Function

    <Fact>
    Public Sub Jeder_Rennmodus_setzt_jeden_Fahrer_einmal_auf_jede_aktive_Spur()
        Dim einzeln = Plan(f1.EinzelrennenToolStripMenuItem)
        ' With four drivers and three lanes, a single race needs two heats, and each driver
        ' appears exactly once across them.
        Assert.Equal(2, einzeln.Length)
        Assert.Equal({"1", "2", "3", "4"}, einzeln.SelectMany(Function(z) z).Where(Function(id) id <> "0").OrderBy(Function(id) id).ToArray())
        ' The random mode appears three times so that several draws are each checked against the
        ' same rule.
        For Each modus In {f1.VerteilungNachSchemaToolStripMenuItem, f1.VerteilungKlassischToolStripMenuItem, f1.VerteilungZufällig5ToolStripMenuItem, f1.VerteilungZufällig5ToolStripMenuItem, f1.VerteilungZufällig5ToolStripMenuItem, f1.VerteilungFesteGruppenToolStripMenuItem}
            Dim ids = Plan(modus)
            For Each spur In aktiv
                Assert.Equal({"1", "2", "3", "4"}, ids.Select(Function(z) z(spur)).Where(Function(id) id <> "0").OrderBy(Function(id) id).ToArray())
            Next
        Next
        Assert.Empty(meldungen)
    End Sub

    <Fact>
    Public Sub Feste_Gruppen_bleiben_zusammen_freie_Plätze_verteilt_hintereinander_oder_im_Wechsel()
        freie_plätze_verteilen = True
        gruppe_hintereinander = True
        Dim ids = Plan(f1.VerteilungFesteGruppenToolStripMenuItem)
        ' With free places spread, each group of two runs three heats, one per active lane. Here
        ' the groups run back to back: three heats of "1,2" and then three of "3,4".
        Assert.Equal({"1,2", "1,2", "1,2", "3,4", "3,4", "3,4"}, ids.Select(AddressOf Gruppe).ToArray())
        gruppe_hintereinander = False
        ids = Plan(f1.VerteilungFesteGruppenToolStripMenuItem)
        ' With gruppe_hintereinander off, the same six heats alternate between the two groups.
        Assert.Equal({"1,2", "3,4", "1,2", "3,4", "1,2", "3,4"}, ids.Select(AddressOf Gruppe).ToArray())
        Assert.Empty(meldungen)
    End Sub
End Class
