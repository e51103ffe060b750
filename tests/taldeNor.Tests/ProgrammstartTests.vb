''' <summary>
''' The start and end of the program: the first start creates the data folder and shows the
''' setup wizard, ending saves, a second start loads what was saved.
''' </summary>
Public Class ProgrammstartTests
    Implements IDisposable

    ''' <summary>
    ''' The global paths are saved per test instance, since xUnit creates a new instance for each
    ''' test.
    ''' </summary>
    ReadOnly altePfade() As String = {strSystemPfad, strSystemDatenPfad}
    ReadOnly daten As String = Path.Combine(NeuerOrdner(), "daten")

    Public Sub New()
        strSystemPfad = AppDomain.CurrentDomain.BaseDirectory.TrimEnd("/"c)
        strSystemDatenPfad = daten
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Closing the newest forms first ends dialogs before Form1; closing Form1 also saves the
        ' program's state.
        For Each f As Form In Application.OpenForms.Cast(Of Form).Reverse().ToList()
            f.Close()
        Next
        strSystemPfad = altePfade(0)
        strSystemDatenPfad = altePfade(1)
    End Sub

    <Fact>
    Public Sub Erster_Start_legt_Daten_an_Ende_speichert_zweiter_Start_lädt()
        Erster_Start()
        Assert.False(Programmstart)
        Assert.True(File.Exists(Path.Combine(daten, "Einstellungen", "einstellungen.ini")))
        Assert.True(Formulare.Form1.lsV_FahrerGrundliste.Items.Count > 0)
        Formulare.Form1.cbo_Programmstart.SelectedIndex = 1
        Formulare.Form1.Close()
        ' Closing writes the start-panel choice into LapTimer.zms; index 1 is stored as 0.
        Assert.Contains("{Programmstart}0", File.ReadAllText(Path.Combine(daten, "LapTimer.zms")))

        ' Show runs the startup synchronously. No wizard appears on a second start, so
        ' Programmstart is already false when Show returns.
        Programmstart = True
        Formulare.Form1.Show()
        Assert.False(Programmstart)
        Assert.True(Formulare.Form1.box_Fahrer.Visible)
        Formulare.Form1.Close()
    End Sub

    <Fact>
    Public Sub Zweiter_Start_in_Simulation_zeigt_die_Einstellungen_der_Analogbahn()
        Erster_Start()
        Formulare.Form1.Close()
        Dim f As Form1 = Formulare.Form1
        f.Show()
        f.btn_Einstellungen.PerformClick()
        Assert.True(f.chk_Tanken_ein_aus.Visible)
        Assert.False(f.pan_Tanken_digital.Visible)
        Assert.True(f.pan_Frühstart_analog.Visible)
        Assert.True(f.pan_Chaos_analog.Visible)
        f.Close()
    End Sub

    <Fact>
    Public Sub Start_mit_AT2560_und_Auswertung_zeigt_keinen_Fehler()
        ' The wizard's AT2560 choice empties the vehicle selection, so the next start sets up no heats.
        Erster_Start(Sub(w) w.rdb_AT2560.Checked = True)
        Warten(Function() analog)
        Formulare.Form1.cbo_Programmstart.SelectedIndex = 4
        Formulare.Form1.Close()
        Assert.Contains("[Messhardware]#|#1", File.ReadAllText(Path.Combine(daten, "Einstellungen", "einstellungen.ini")))

        ' Rennergebnis is shared state that survives between starts within the test process, so it
        ' is cleared by hand.
        Array.Clear(Rennergebnis, 0, Rennergebnis.Length) ' as a new process starts
        Dim titel As String = ""
        MitAntwort(Of form_msgAusgabe)(Sub() Formulare.Form1.Show(), Sub(m)
                                                                         titel = m.Titel
                                                                         m.Close()
                                                                     End Sub)
        ' titel stays "" if no message box appears at all, so this passes either when there is no
        ' box or when a box has an empty title.
        Assert.Equal("", titel)
        Assert.True(Formulare.Form1.box_Auswertung.Visible)
        Formulare.Form1.Close()
    End Sub
End Class
