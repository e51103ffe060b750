''' <summary>
''' The start and end of the program: the first start creates the data folder and shows the
''' setup wizard, ending saves, a second start loads what was saved.
''' </summary>
Public Class ProgrammstartTests

    <Fact>
    Public Sub Erster_Start_legt_Daten_an_Ende_speichert_zweiter_Start_lädt()
        Dim altePfade() As String = {strSystemPfad, strSystemDatenPfad}
        Dim daten As String = Path.Combine(NeuerOrdner(), "daten")
        strSystemPfad = AppDomain.CurrentDomain.BaseDirectory.TrimEnd("/"c)
        strSystemDatenPfad = daten
        Try
            Erster_Start()
            Assert.False(Programmstart)
            Assert.True(File.Exists(Path.Combine(daten, "Einstellungen", "einstellungen.ini")))
            Assert.True(Formulare.Form1.lsV_FahrerGrundliste.Items.Count > 0)
            Formulare.Form1.cbo_Programmstart.SelectedIndex = 1
            Formulare.Form1.Close()
            Assert.Contains("{Programmstart}0", File.ReadAllText(Path.Combine(daten, "LapTimer.zms")))

            Programmstart = True
            Formulare.Form1.Show()
            Assert.False(Programmstart)
            Assert.True(Formulare.Form1.box_Fahrer.Visible)
            Formulare.Form1.Close()
        Finally
            strSystemPfad = altePfade(0)
            strSystemDatenPfad = altePfade(1)
        End Try
    End Sub
End Class
