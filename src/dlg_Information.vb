Public Class dlg_Information
    Private Sub dlg_Information_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        lbl_Version.Text = Startscripte.Version
        lbl_Copyright.Text = Startscripte.Copyright
    End Sub

    Private Sub Label4_Click(sender As Object, e As EventArgs) Handles Label4.Click
        Process.Start("https://laptimer.contoso.example")
    End Sub

    Private Sub Label8_Click(sender As Object, e As EventArgs) Handles Label8.Click
        Process.Start("mailto: info@contoso.example")
    End Sub
End Class
