Imports System.IO
Imports System.Net.Sockets
Imports System.Threading

Public Class LogClient2
        ''' <summary>
        ''' IP2 and Port2 are copied from Start once, when the form is constructed.
        ''' </summary>
        Dim IP As String = Start.IP2
        Dim Port As String = Start.Port2
        Public stream As NetworkStream
        Public streamw As StreamWriter
        Public streamr As StreamReader
        Public clients As New TcpClient
        ''' <summary>
        ''' Listen reads streamr, so the thread is started only after the streams are created, and
        ''' only once. As a background thread it does not keep the program running once its windows
        ''' are closed.
        ''' </summary>
        Public t As New Thread(AddressOf Listen) With {.IsBackground = True}
        Public nick As String = "2"
        Public pic As String
        Public picindex As Integer
        Delegate Sub DAddItem(ByVal s As String)
        Sub AddItem(ByVal s As String)                                                      'Hinzufügen von Items(also auch Nachrichten) zur RichtTextBox
            RichTextBox1.AppendText(s + vbCrLf)                                             'Daten in der RichtTextBox hinzufügen
            ' Here "1:" is the opponent and "2:" is this player, mirrored from LogClient1. Both
            ' tests run, and a tagged line without "|" stays out of the chat; of the opponent's
            ' question the chat shows only the part before "#", not its answer.
            If s.Contains("1:") And s.Contains("|") Then
                Chat2.RichTextBox1.AppendText("Spieler1: " + s.Split("|")(1).Split("#")(0) + vbCrLf)      'damit das Format übereinstimmt, wird der String gesplittet und der Text spricht 1 sagt...
            End If
            If s.Contains("2:") And s.Contains("|") Then
                Chat2.RichTextBox1.AppendText("Du: " + s.Split("|")(1) + vbCrLf)
            End If

        End Sub
        Sub LogClient2_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown

        nick = "2"
        MsgBox("Sie sind Spieler2 !")
        Try
            clients.Connect(IP, Port)                                                       'Verbinden
            If clients.Connected Then                                                       'wenn die verbindung steht
                stream = clients.GetStream()                                                'abspeichern des stream
                streamw = New StreamWriter(stream)                                          'neuen StreamWriter erstellen
                streamr = New StreamReader(stream)
                ' Sending "2" as the first line registers this window as player two with the
                ' server.
                streamw.WriteLine(nick)                                                     'dem server aufteilen, dass es nun noch einen spieler gibt
                streamw.Flush()
                t.Start()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Application.Exit()
        End Try

    End Sub

    Sub Listen()                                                                        'Methode zum Empfangen von Nachrichten
            ' ReadLine blocks this background thread; Invoke moves AddItem onto the UI thread and
            ' waits, and any exception ends the application.
            While clients.Connected                                                     'Wenn Client1, dann empfange 
                Try
                    Invoke(New DAddItem(AddressOf AddItem), streamr.ReadLine)           'Invoke ist gut, das es nicht den prozess überfordert
                Catch When Not Environment.HasShutdownStarted                           'das Beenden des Programms ist kein Verbindungsfehler
                    MessageBox.Show("Verbindung zum Server nicht möglich!")                'wenn das nicht geht: Meldung, Client+Server Close
                    Application.Exit()
                    Exit While
                Catch                                                                   'beim Beenden wird der Thread abgebrochen: keine Meldung mehr
            End Try
            End While
        End Sub

    Private Sub LogClient2_Load(sender As Object, e As EventArgs) Handles MyBase.Load   'Start des Timers für das auslesen
        Timer1.Start()
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick       'methode für den wert vom timer und ausgeben text, ich enthält kommentar von client 1
        For Each line In RichTextBox1.Lines
            ' Only lines from player one set the opponent picture. An unknown pick keeps the
            ' previous picindex, and the indices must follow the order in Client.ImageList1.
            If line.Contains("1: SSPES|") Then
                pic = line.Split("|")(1)
                If pic = "Schere" Then
                    picindex = 0
                End If
                If pic = "Echse" Then
                    picindex = 1
                End If
                If pic = "Papier" Then
                    picindex = 2
                End If
                If pic = "Spock" Then
                    picindex = 3
                End If
                If pic = "Stein" Then
                    picindex = 4
                End If
                Client.PictureBox3.Image = Client.ImageList1.Images(picindex)
            End If
            ' The winner numbers are mirrored: "Gewinner=2" means this player won. The timer
            ' stops, but the rest of this pass is still checked.
            If line = "Gewinner=2" Then                                                 'Wenn der String Gewinner=2 enthälts, kann Lable1.Text auf Sie haben gewonnen gestzt werden
                Timer1.Stop()
                Client.Result.Text = "Sie haben gewonnen !"
                Client.Result.Visible = True
                Client.Timer1.Start()
                Client.ProgressBar1.Visible = True
            End If
            If line = "Gewinner=1" Then
                Timer1.Stop()
                Client.Result.Text = "Sie haben verloren !"
                Client.Result.Visible = True
                Client.Timer1.Start()
                Client.ProgressBar1.Visible = True
            End If
            If line = "Gewinner=0" Then
                Timer1.Stop()
                Client.Result.Text = "Gleichstand !"
                Client.Result.Visible = True
                Client.PictureBox3.Image = Client.PictureBox1.Image
                Client.Timer1.Start()
                Client.ProgressBar1.Visible = True
            End If

        Next
    End Sub

End Class
