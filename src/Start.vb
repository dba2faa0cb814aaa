Public Class Start
    ' Server, LogServer and LogClient1 read IP and Port (Spieler1, der Host), Client and LogClient2
    ' read IP2 and Port2 (Spieler2), each once when the form is created.
    Public IP, Port, IP2, Port2 As String

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click   'Spiel erstellen: Server, Relay und Spieler1 starten
        IP = TextBox1.Text
        Port = TextBox2.Text
        Server.Show()
        Chat1.Show()
        Hide()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click   'Spiel beitreten: als Spieler2 verbinden
        IP2 = TextBox3.Text
        Port2 = TextBox4.Text
        Client.Show()
        Chat2.Show()
        Hide()
    End Sub
End Class
