Imports System.IO
Imports System.Net.Sockets
Imports System.Threading
Public Class LogClient1
    ''' <summary>
    ''' IP and Port are copied from Start when the form is constructed, so later changes to Start.IP
    ''' or Start.Port do not reach this connection.
    ''' </summary>
    Dim IP As String = Start.IP
    Dim Port As String = Start.Port
    Public stream As NetworkStream
    Public streamw As StreamWriter
    Public streamr As StreamReader
    Public client As New TcpClient
    ''' <summary>
    ''' The thread is created with the form but started only after the streams exist, because Listen
    ''' reads streamr. A Thread can be started only once. As a background thread it does not keep
    ''' the program running once its windows are closed.
    ''' </summary>
    Public t As New Thread(AddressOf Listen) With {.IsBackground = True}
    Public nick As String = "1"
    Public pic As String
    Public picindex As Integer
    Delegate Sub DAddItem(ByVal s As String)

    Sub AddItem(ByVal s As String)                                                      'Hinzufügen von Items(also auch Nachrichten) zur RichtTextBox

        RichTextBox2.AppendText(s + vbCrLf)                                             'hinzufügen in die RichtTextBox
        ' Both tests run, so a line containing both "1:" and "2:" is written to the chat twice.
        ' The chat shows only the text after the first "|", of the opponent's question only the part
        ' before "#" (not its answer); lines without "|" ("1: solved") stay out of the chat.
        If s.Contains("2:") And s.Contains("|") Then                                     'Wenn der String s (= Message) 2 entspricht, dann soll das mit in die ChatBox geschrieben werden
            Chat1.RichTextBox1.AppendText("Spieler2: " + s.Split("|")(1).Split("#")(0) + vbCrLf)      'damit das Format übereinstimmt, wird der String gesplittet und der Text spricht 1 sagt...
        End If
        If s.Contains("1:") And s.Contains("|") Then
            Chat1.RichTextBox1.AppendText("Du: " + s.Split("|")(1) + vbCrLf)
        End If
    End Sub

    Sub Listen()                                                                        'Hörmethode zum Empfangen von Nachrichten
        ' ReadLine blocks this background thread until a whole line arrives. Invoke runs AddItem
        ' on the UI thread, which owns the controls, and waits for it; an exception in either ends
        ' the application.
        While client.Connected                                                          'Wenn die Verbindung zum Client besteht
            Try                                                                         'versuch,folgendes zu tun
                Invoke(New DAddItem(AddressOf AddItem), streamr.ReadLine)               'Invoke ist gut, damit es nicht den Prozess überfordert
            Catch When Not Environment.HasShutdownStarted                               'das Beenden des Programms ist kein Verbindungsfehler
                MessageBox.Show("Verbindung zum Server nicht möglich!")                'wenn das nicht geht: Meldung, Client+Server Close
                Application.Exit()
                Exit While
            Catch                                                                       'beim Beenden wird der Thread abgebrochen: keine Meldung mehr
            End Try
        End While
    End Sub

    Private Sub LogClient1_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown

        nick = "1"
        MsgBox("Sie sind Spieler1 !")

        Try
            ' Port is a String and is converted to the Integer port here; a non-numeric value
            ' throws and lands in the Catch below.
            client.Connect(IP, Port)                                                    'Versuche, mit dem Netzwerk zu verbinden
            If client.Connected Then                                                    'wenn die verbindung steht...
                stream = client.GetStream()                                             'erstelle einen neuen datenstrom
                streamw = New StreamWriter(stream)                                      'neue streams anlegen
                streamr = New StreamReader(stream)
                ' The first line sent is the player number, so the server can tell the two players
                ' apart before any game data arrives.
                streamw.WriteLine(nick)                                                 'dem server mitteilen, dass der spieler1 verbunden ist
                streamw.Flush()
                t.Start()
            Else
                MessageBox.Show("Verbindung zum Server nicht möglich!")               'sonst: Meldung und Close Server + Client
                Application.Exit()
            End If
        Catch ex As Exception
            MessageBox.Show("Verbindung zum Server nicht möglich!")                   'wenn die Verbindung fehlschlägt, Meldung und close
            Application.Exit()
        End Try
    End Sub
    Private Sub LogClient1_Load(sender As Object, e As EventArgs) Handles MyBase.Load   'beim starten des Timers für auslesen des textes
        Timer1.Start()
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick       'methode für den wert vom timer und ausgeben text

        ' Every tick rescans the whole log, so the opponent picture is set again each time; only a
        ' result line stops the timer.
        For Each line In RichTextBox2.Lines                                             'Für alles in RichTextBox suchen
            If line.Contains("2: SSPES|") Then                                          'wenn String SSPES| enthält, soll das Bild wiedergegeben werden
                pic = line.Split("|")(1)
                ' An unknown pick keeps the previous picindex, which starts at 0. These indices
                ' must follow the image order in Server.ImageList1.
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
                Server.PictureBox3.Image = Server.ImageList1.Images(picindex)           'Gibt Bild 1 aus Datei1 aus der Liste nach index aus
            End If

            ' A result line stops the timer, but the remaining lines of this pass are still
            ' checked.
            If line = "Gewinner=1" Then                                                 'Wenn der String Gewinner=1 enthälts, kann Lable1.Text auf Sie haben gewonnen gestzt werden
                Timer1.Stop()
                Server.Result.Text = "Sie haben gewonnen !"                             'Text wird in allen Forms geändert
                Server.Result.Visible = True                                            'Sichtarkeit True
                Server.Timer1.Start()                                                   'Timer wird gestartet
                Server.ProgressBar1.Visible = True                                      'Fortschrittsbalken wird Sichtbar
            End If
            If line = "Gewinner=2" Then
                Timer1.Stop()
                Server.Result.Text = "Sie haben verloren !"
                Server.Result.Visible = True
                Server.Timer1.Start()
                Server.ProgressBar1.Visible = True
            End If
            If line = "Gewinner=0" Then
                Timer1.Stop()
                Server.Result.Text = "Gleichstand !"
                Server.Result.Visible = True
                Server.PictureBox3.Image = Server.PictureBox1.Image
                Server.Timer1.Start()
                Server.ProgressBar1.Visible = True
            End If

        Next

    End Sub

End Class
