Imports System.ComponentModel
Imports System.IO
Imports System.Net
Imports System.Net.Sockets

''' <summary>
''' A Windows Forms window that runs the game server. It accepts TCP clients, relays each line a
''' client sends to every connected client, and decides the round from the move lines that collect
''' in RichTextBox1.
''' </summary>
Public Class LogServer
	Dim IP As String = Start.IP
	Dim Port As String = Start.Port
	Dim listener As TcpListener
	Dim client As New TcpClient
	''' <summary>
	''' Listens on every local interface. The port is parsed with CInt when the form is created, so
	''' a non-numeric Start.Port throws at that point.
	''' </summary>
	Dim ipendpoint As New IPEndPoint(IPAddress.Any, CInt(Port))
	Dim list As New List(Of Connection)
	Public eins, zwei, lose, win As String

	''' <summary>
	''' Connection is a value type, so list.Remove(con) finds the matching entry by comparing its
	''' fields. The copy handed to the reader thread holds the same stream references, so it still
	''' matches.
	''' </summary>
	Private Structure Connection
		Public stream As NetworkStream
		Public streamw As StreamWriter
		Public streamr As StreamReader
		Public nick As String
	End Structure

    ' Die Liste wird von mehreren Threads benutzt: Senden, Beitreten und Verlassen nur unter SyncLock list.
    Public Sub SendToAllClients(ByVal s As String)
        SyncLock list
            For Each con In list
                Try
                    ' A failed write to one client is swallowed so that the remaining clients
                    ' still get the message.
                    con.streamw.WriteLine(s)
                    con.streamw.Flush()

                Catch
                End Try
            Next con
        End SyncLock
    End Sub

	Private Sub LogServer_Load(sender As Object, e As EventArgs) Handles MyBase.Load
		' Timer1 polls the log for moves on the UI thread while BackgroundWorker1 runs the
		' blocking accept loop.
		Timer1.Start()
		BackgroundWorker1.RunWorkerAsync()
	End Sub

	' Die RichTextBox gehört dem UI-Thread: die Threads des Servers schreiben über Invoke hinein (Mono zeichnet nur dort sicher).
	Private Sub AppendLog(ByVal text As String)
		Invoke(New MethodInvoker(Sub() RichTextBox1.AppendText(text)))
	End Sub

	Private Sub ListenToConnection(ByVal con As Connection)
		While True
			Try
				Dim s = con.streamr.ReadLine
				' The end of the stream is turned into an exception so that a normal disconnect
				' takes the same removal path as a broken connection.
				If s Is Nothing Then Throw New EndOfStreamException() ' Verbindung vom Spieler beendet

				AppendLog(s & vbNewLine)
				' The line goes back to every client, including the one that sent it.
				SendToAllClients(s)
			Catch When Not Environment.HasShutdownStarted
				SyncLock list
					list.Remove(con)
				End SyncLock
				AppendLog(con.nick + " has exit.")
				Exit While
			Catch ' beim Beenden des Programms wird der Thread abgebrochen: nichts mehr zu melden
			End Try
		End While
	End Sub

	Private Sub BackgroundWorker1_DoWork(sender As Object, e As DoWorkEventArgs) Handles BackgroundWorker1.DoWork
		Control.CheckForIllegalCrossThreadCalls = False
		AppendLog("Der Server läuft !" & vbNewLine)
		listener = New TcpListener(ipendpoint)
		listener.Start()
		While True
			' The client's first line is read as its nickname before it joins the list. The accept
			' loop therefore waits for that line before it can accept the next client.
			client = listener.AcceptTcpClient
			Dim con As New Connection()
			con.stream = client.GetStream
			con.streamr = New StreamReader(con.stream)
			con.streamw = New StreamWriter(con.stream)
			con.nick = con.streamr.ReadLine
			' The connection is added before its reader thread starts, so it already receives
			' broadcasts from that point.
			SyncLock list
				list.Add(con)
			End SyncLock
			AppendLog(con.nick + " has joined." & vbNewLine)
			Dim t As New Threading.Thread(AddressOf Me.ListenToConnection) With {.IsBackground = True}
			t.Start(con)
		End While
	End Sub

	Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
		' The first log line containing "1: SSPES|" and the first containing "2: SSPES|" supply
		' the two gestures. Each gesture is the text after the first "|". For example, "1:
		' SSPES|Stein" and "2: SSPES|Schere" give eins=Stein and zwei=Schere, which sets win to
		' "1".
		For Each line1 As String In RichTextBox1.Lines
			If line1.Contains("1: SSPES|") Then
				eins = line1.Split("|"c)(1)
				For Each line2 As String In RichTextBox1.Lines
					If line2.Contains("2: SSPES|") Then
						zwei = line2.Split("|"c)(1)
						' The timer stops as soon as both moves are found, so only one decision is
						' made per round.
						Timer1.Stop()
						If eins = "Schere" And zwei = "Papier" Then
							lose = "2"
							win = "1"
						End If
						If eins = "Papier" And zwei = "Schere" Then
							lose = "1"
							win = "2"
						End If
						If eins = "Papier" And zwei = "Stein" Then
							lose = "2"
							win = "1"
						End If
						If eins = "Stein" And zwei = "Papier" Then
							lose = "1"
							win = "2"
						End If
						If eins = "Stein" And zwei = "Echse" Then
							lose = "2"
							win = "1"
						End If
						If eins = "Echse" And zwei = "Stein" Then
							lose = "1"
							win = "2"
						End If
						If eins = "Echse" And zwei = "Spock" Then
							lose = "2"
							win = "1"
						End If
						If eins = "Spock" And zwei = "Echse" Then
							lose = "1"
							win = "2"
						End If
						If eins = "Spock" And zwei = "Schere" Then
							lose = "2"
							win = "1"
						End If
						If eins = "Schere" And zwei = "Spock" Then
							lose = "1"
							win = "2"
						End If
						If eins = "Schere" And zwei = "Echse" Then
							lose = "2"
							win = "1"
						End If
						If eins = "Echse" And zwei = "Schere" Then
							lose = "1"
							win = "2"
						End If
						If eins = "Echse" And zwei = "Papier" Then
							lose = "2"
							win = "1"
						End If

						If eins = "Papier" And zwei = "Echse" Then
							lose = "1"
							win = "2"
						End If

						If eins = "Papier" And zwei = "Spock" Then
							lose = "2"
							win = "1"
						End If
						If eins = "Spock" And zwei = "Papier" Then
							lose = "1"
							win = "2"
						End If

						If eins = "Spock" And zwei = "Stein" Then
							lose = "2"
							win = "1"
						End If
						If eins = "Stein" And zwei = "Spock" Then
							lose = "1"
							win = "2"
						End If

						If eins = "Stein" And zwei = "Schere" Then
							lose = "2"
							win = "1"
						End If
						If eins = "Schere" And zwei = "Stein" Then
							lose = "1"
							win = "2"
						End If

						' Equal gestures set win to "0" and leave lose unchanged.
						If eins = zwei Then
							win = "0"
						End If
						Dim message As String = "Gewinner=" & win

						SendToAllClients(message)
						' Timer ticks run on the UI thread, so the log can be written directly
						' here without Invoke.
						RichTextBox1.AppendText(message)
						Exit Sub ' eine Entscheidung je Runde, auch wenn das Log mehrere Züge eines Spielers hält
					End If
				Next
			End If

		Next
	End Sub

	Private Sub RichTextBox1_TextChanged(sender As Object, e As EventArgs) Handles RichTextBox1.TextChanged
		' Once the second player's join message appears, the log is cleared and every control on
		' the Server form is enabled. Clearing fires TextChanged again, but the message is gone by
		' then, so this block does not run twice.
		If RichTextBox1.Text.Contains("2 has joined.") Then
			RichTextBox1.Clear()
			For Each ControlToEnable As Control In Server.Controls
				ControlToEnable.Enabled = True
			Next
			MsgBox("Spieler2 ist bei getreten !" & vbNewLine & vbNewLine & "Das Spiel beginnt jetzt, wähle eine Geste aus !")
		End If
	End Sub
End Class
