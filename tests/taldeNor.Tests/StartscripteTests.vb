''' <summary>
''' The rules of the module Startscripte that the jobs rest on: time formats, serial message
''' splitting, CU commands, ranking, the message box and the licence check.
''' </summary>
Public Class StartscripteTests

    <Fact>
    Public Sub Zeitformate_gehen_hin_und_zurück()
        Dim zeit As New TimeSpan(0, 1, 2, 5, 123)
        ' With hours present the hour is unpadded, while minutes and seconds take two digits and
        ' milliseconds three, so 1 h 2 min 5 s 123 ms reads 1:02:05.123.
        Assert.Equal("1:02:05.123", zeitausgabe_aufbereiten(zeit).ToString)
        ' Without hours the hour part is left out entirely, while minutes still show as 00.
        Assert.Equal("00:07.050", zeitausgabe_aufbereiten(New TimeSpan(0, 0, 0, 7, 50)).ToString)
        ' Saving and then loading must give back the identical TimeSpan, milliseconds included.
        Assert.Equal(zeit, timespan_laden(timespan_speichern(zeit)))
        Assert.Equal(New TimeSpan(0, 0, 0, 7, 50), timespan_laden("00:07.050"))
        Assert.Throws(Of FormatException)(Function() timespan_laden("keine Zeit"))
    End Sub

    <Fact>
    Public Sub CU_Befehl_ergibt_den_Befehl_des_Rennbildschirms()
        Dim befehl As String = ""
        CU_Befehl_berechnen("6", "0", "9", "1", befehl)
        Assert.Equal("""J60910$", befehl)
        ' Controller 7 lies in the high bits: word 17, address 7 gives b = 17 + 224 = 241.
        CU_Befehl_berechnen("17", "7", "3", "1", befehl)
        ' The expected check character is computed here as 48 plus the low four bits of the sum of
        ' the four payload character codes.
        Assert.Equal("""J1?31" & Chr(48 + ((Asc("1") + Asc("?") + Asc("3") + Asc("1")) And 15)) & "$", befehl)
    End Sub

    <Fact>
    Public Sub Sensordaten_werden_Meldung_für_Meldung_zerlegt()
        ' The buffer holds junk before the first colon, one complete message ending in a
        ' semicolon, a line break and then a fragment with no terminator.
        RxData = "xx:S13,1000;" & vbCrLf & ":S2"
        RxData_zerlegen()
        Assert.Equal(":S13,1000;", RxData2)
        RxData_zerlegen()
        ' The fragment has no semicolon yet, so nothing is returned and the fragment stays in
        ' RxData.
        Assert.Equal("", RxData2)
        RxData &= ",20;"
        RxData_zerlegen()
        Assert.Equal(":S2,20;", RxData2)
        Assert.Equal("", RxData)
    End Sub

    <Fact>
    Public Sub CU_Antworten_werden_zerlegt_und_Fehler_verworfen()
        RxDataCU = """?:01234567890A1B2C$"
        RxDataCU_zerlegen()
        Assert.Equal("?:01234567890A1B2C", RxDataCU2)
        ' The first answer is broken off by the hash before any dollar sign, so the first call
        ' yields nothing and the second call yields the next answer.
        RxDataCU = "?1xx#?2ABCDEFGH1$"
        RxDataCU_zerlegen()
        Assert.Equal("", RxDataCU2)
        RxDataCU_zerlegen()
        Assert.Equal("?2ABCDEFGH1", RxDataCU2)
    End Sub

    ''' <summary>
    ''' Builds a race with runden + 1 timestamps, one per second from 0 to runden, an end time of
    ''' ende seconds and the given disqualification flag.
    ''' </summary>
    Private Shared Function Lauf(runden As Integer, ende As Double, Optional disq As Boolean = False) As kl_laufendes_Rennen
        Dim r As New kl_laufendes_Rennen(False, New List(Of TimeSpan), New List(Of TimeSpan), New List(Of TimeSpan), 0, TimeSpan.Zero, TimeSpan.Zero, TimeSpan.FromSeconds(ende), TimeSpan.Zero, 0, 0,
                                         New kl_Fahrer("1", "A", "", 0), Nothing, Nothing, 0, disq, False, TimeSpan.Zero, TimeSpan.Zero, 0, 0, 0, New List(Of TimeSpan), New List(Of TimeSpan))
        For i = 0 To runden
            r.Timestamp.Add(TimeSpan.FromSeconds(i))
        Next
        Return r
    End Function

    <Fact>
    Public Sub Rangfolge_nach_Runden_dann_Zeit_Disqualifizierte_zuletzt()
        ' Slot 0 stays empty, so the runs sit at 1 to 4.
        Dim liste As New List(Of kl_laufendes_Rennen) From {Nothing, Lauf(5, 50), Lauf(7, 70, True), Lauf(6, 61), Lauf(6, 60)}
        Dim reihenfolge(6) As Integer
        For i = 1 To 4
            reihenfolge(i) = i
        Next
        Dim parameter As kl_RennenGrundangaben = aktuelles_Rennen
        parameter.Rennauswertung_nach = 0
        rennende_auswerten(reihenfolge, parameter, liste)
        ' Run 4 beats run 3 on equal laps by time. Run 2 has the most laps but is placed last
        ' because it is disqualified. Slots 0, 5 and 6 stay 0.
        Assert.Equal({0, 4, 3, 1, 2, 0, 0}, reihenfolge)
    End Sub

    <Fact>
    Public Sub Meldung_gibt_den_gedrückten_Knopf_zurück()
        Dim antwort As String = ""
        MitAntwort(Of form_msgAusgabe)(Sub() antwort = msgAusgabe("Frage?", "YesNoQuest", "Titel"),
                                       Sub(f) f.btn_nein.PerformClick())
        Assert.Equal("No", antwort)
        MitAntwort(Of form_msgAusgabe)(Sub() antwort = msgAusgabe("Hinweis", "OKCancelHint", "Titel"),
                                       Sub(f) f.Close())
        Assert.Equal("Cancel", antwort)
    End Sub

    <Fact>
    Public Sub Lizenz_wird_immer_abgelehnt()
        For Each schlüssel In {"", "abc", "ABCDEF-123456-ABCDEF-123456"}
            CU_Lizenz = schlüssel
            ' The flag is preset to True so that the assertion proves the check itself cleared it.
            CU_Lizenz_gültig = True
            CU_Lizenz_prüfen()
            Assert.False(CU_Lizenz_gültig)
        Next
    End Sub
End Class
