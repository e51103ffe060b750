''' <summary>
''' The update check of form_Updateinformation reads the version file at the address in the
''' setting Updateadresse (default: the program's download address; here a folder).
''' </summary>
Public Class EinstellungenTests

    <Fact>
    Public Sub Updateprüfung_liest_die_Versionsdatei_der_eingestellten_Adresse()
        Dim alterPfad As String = strSystemDatenPfad
        Dim ordner As String = NeuerOrdner()
        strSystemDatenPfad = ordner
        Dim server As String = NeuerOrdner()
        File.WriteAllText(Path.Combine(server, "laptimer_version.zms"), "9.9.9" & vbCrLf)
        Dim einstellungen = taldeNor.My.MySettings.Default
        Try
            einstellungen("Updateadresse") = New Uri(server & "/").AbsoluteUri
            Dim u As form_Updateinformation = Formulare.form_Updateinformation
            u.Programmstart = False
            u.Show()
            u.btn_prüfen.PerformClick()
            Assert.Equal("9.9.9", u.lbl_version_neu.Text)
            Assert.StartsWith("Es liegt eine neue Version", u.lbl_Versionshinweis.Text)
            einstellungen("Updateadresse") = New Uri(Path.Combine(server, "fehlt") & "/").AbsoluteUri
            u.btn_prüfen.PerformClick()
            Assert.StartsWith("Keine Verbindung", u.lbl_Versionshinweis.Text)
            u.Close()
        Finally
            einstellungen("Updateadresse") = "https://download.example/download/"
            strSystemDatenPfad = alterPfad
        End Try
    End Sub
End Class
