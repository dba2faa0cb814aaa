Imports System.IO
Imports System.Net
Imports System.Net.Sockets

''' <summary>
''' Each test drives the program's forms through Ui.Run on a separate STA thread, so the default
''' instances under Forms belong to that thread; Boxes collects every message box text shown
''' meanwhile, and Reply answers the next Yes/No box.
''' </summary>
Public Class GameTests
    <Fact>
    Sub Start_opens_Start()
        Dim shown As Form = Nothing
        Run(Sub() RunProgram(Sub()
                                 ' Single throws unless exactly one form is visible once the loop
                                 ' runs, so a second window shown at start also fails the test.
                                 shown = Application.OpenForms.Cast(Of Form).Single(Function(f) f.Visible)
                                 ' Closing the only visible form should let the entry point
                                 ' return; if the loop keeps running, Run throws its
                                 ' TimeoutException after one minute.
                                 shown.Close()
                             End Sub))
        ' The type check needs no live form, so it can run after Run has disposed everything.
        Assert.IsType(Of SSPESQ___Online.Start)(shown)
    End Sub

    <Fact>
    Sub Hosting_opens_the_game_and_the_relay_accepts_player1()
        Run(Sub()
                ' Host returns only once the relay's log shows "1 has joined.", so the checks
                ' below see a connected player 1.
                Dim port = Host()
                Assert.Equal("IP: 127.0.0.1", Forms.Server.ToolStripLabel1.Text)
                Assert.Equal("Port: " & port, Forms.Server.ToolStripLabel2.Text)
                ' Exactly one box so far: the player-number box, answered with OK by the Ui timer.
                Assert.Equal({"Sie sind Spieler1 !"}, Boxes)
                Assert.True(Forms.Server.Visible And Forms.Chat1.Visible And Not Forms.Start.Visible)
                ' The tabs stay disabled until a second player arrives; Play waits for them to
                ' become enabled.
                Assert.False(Forms.Server.TabControl1.Enabled)
                Assert.Equal(5, Forms.Server.ImageList1.Images.Count)
                Assert.NotNull(Forms.Server.RadioButton1.Image)
            End Sub)
    End Sub

    <Fact>
    Sub Joining_connects_player2()
        Run(Sub()
                Play()
                Assert.Contains("Sie sind Spieler2 !", Boxes)
                Assert.True(Forms.LogClient2.clients.Connected)
                Assert.Equal("IP: 127.0.0.1", Forms.Client.ToolStripLabel1.Text)
                Assert.True(Forms.Client.Visible And Forms.Chat2.Visible)
            End Sub)
    End Sub

    <Fact>
    Sub Joining_without_a_host_shows_the_error_and_ends()
        ' FreePort stops its probe before returning, so nothing listens on that port and player
        ' 2's connection fails.
        Run(Sub() RunProgram(Sub() Join(FreePort())))
        ' Only the count and the first text are pinned; the second box follows the failed
        ' connection.
        Assert.Equal(2, Boxes.Count)
        Assert.Equal("Sie sind Spieler2 !", Boxes(0))
    End Sub

    <Fact>
    Sub Join_unlocks_the_hosts_game_and_both_send_gestures_seen_in_the_chat()
        Run(Sub()
                Play()
                Assert.True(Forms.Server.Button1.Enabled)
                ' RadioButton2 is Stein in Pick's numbering, and choosing it must set the picture
                ' at once.
                Forms.Server.RadioButton2.PerformClick()
                Assert.NotNull(Forms.Server.PictureBox1.Image)
                Forms.Server.Button1.PerformClick()
                ' Sending switches the host to the Ergebnis tab before any answer arrives.
                Assert.Same(Forms.Server.Ergebnis, Forms.Server.TabControl1.SelectedTab)
                ' The relay forwards player 1's pick in the form "<player>: SSPES|<gesture>", the
                ' same form the relay test writes.
                WaitFor(Function() Forms.LogClient2.RichTextBox1.Text.Contains("1: SSPES|Stein"), "player 1's gesture on the wire")
                Pick(Forms.Client, 3)
                WaitFor(Function() Forms.Chat1.RichTextBox1.Lines.Contains("Spieler2: Papier"), "player 2's gesture in player 1's chat")
                ' Player 1's chat lists its own pick first as "Du:", then the opponent's as
                ' "Spieler2:".
                Assert.Equal({"Du: Stein", "Spieler2: Papier"}, Forms.Chat1.RichTextBox1.Lines.Take(2))
                WaitFor(Function() Forms.Chat2.RichTextBox1.Lines.Contains("Du: Papier"), "player 2's chat")
                Assert.Contains("Spieler1: Stein", Forms.Chat2.RichTextBox1.Lines)
                Forms.Server.Location = New Drawing.Point(40, 50)
                ' With the game window at X 40, the chat's X of 611 is a fixed offset of 571
                ' pixels, with the same Y.
                Assert.Equal(New Drawing.Point(611, 50), Forms.Chat1.Location)
            End Sub)
    End Sub

    <Fact>
    Sub Relay_decides_by_the_ten_rules_and_draws()
        ' Each entry reads "winner loser"; these ten cover one direction of every unequal pair, so
        ' any other unequal pair is a win for player 2.
        Dim beats = {"Schere Papier", "Papier Stein", "Stein Echse", "Echse Spock", "Spock Schere",
                     "Schere Echse", "Echse Papier", "Papier Spock", "Spock Stein", "Stein Schere"}
        Dim gestures = {"Schere", "Stein", "Papier", "Echse", "Spock"}
        Run(Sub()
                ' LogServer reads Start.Port once when it is created, so the port must be set
                ' before Show creates it.
                Forms.Start.Port = FreePort().ToString()
                Forms.LogServer.Show()
                Dim peer As New TcpClient
                ' Connect is retried because the relay may not be listening yet when Show returns;
                ' a SocketException just means not yet.
                WaitFor(Function()
                            Try
                                peer.Connect("127.0.0.1", CInt(Forms.Start.Port))
                            Catch ex As SocketException
                            End Try
                            Return peer.Connected
                        End Function, "relay listening")
                Dim reader As New StreamReader(peer.GetStream())
                Dim writer As New StreamWriter(peer.GetStream()) With {.AutoFlush = True}
                ' The first line names this peer for the relay's log, which later reports "p has
                ' exit.".
                writer.WriteLine("p")
                For Each eins In gestures
                    For Each zwei In gestures
                        ' Both picks come from one socket, so only the "1:" and "2:" prefixes say
                        ' whose pick each line is.
                        writer.WriteLine("1: SSPES|" & eins)
                        writer.WriteLine("2: SSPES|" & zwei)
                        Dim line As Task(Of String)
                        ' Lines that do not start with "Gewinner=" are read and skipped; WaitFor
                        ' keeps the UI thread pumping meanwhile.
                        Do
                            line = reader.ReadLineAsync()
                            WaitFor(Function() line.IsCompleted, "relay's answer")
                        Loop Until line.Result.StartsWith("Gewinner=")
                        ' Trace: Stein against Schere finds "Stein Schere", giving 1; Schere
                        ' against Stein finds nothing, giving 2; equal gestures give 0.
                        Dim expected = If(eins = zwei, "0", If(beats.Contains(eins & " " & zwei), "1", "2"))
                        ' Prefixing both sides with the pair makes a failure name which of the 25
                        ' pairs went wrong.
                        Assert.Equal(eins & " " & zwei & " Gewinner=" & expected, eins & " " & zwei & " " & line.Result)
                        Forms.LogServer.RichTextBox1.Text = ""
                        Forms.LogServer.Timer1.Start()
                    Next
                Next
                peer.Close() ' while the relay's window is open: it logs the exit there
                WaitFor(Function() Forms.LogServer.RichTextBox1.Text.Contains("p has exit."), "relay's exit line")
            End Sub)
    End Sub

    <Fact>
    Sub Results_of_a_draw_a_win_and_a_loss()
        Run(Sub()
                Play()
                ' Echse (4) against Echse is a draw.
                Pick(Forms.Server, 4)
                Pick(Forms.Client, 4)
                WaitFor(Function() Forms.Client.Result.Text = "Gleichstand !" And Forms.Server.Result.Text = "Gleichstand !", "draw")
                Assert.NotNull(Forms.Client.PictureBox3.Image)
                Assert.Same(Forms.Client.PictureBox1.Image, Forms.Client.PictureBox3.Image)
                WaitFor(Function() Forms.Client.TabControl1.SelectedTab Is Forms.Client.Auswählen And
                            Forms.Server.TabControl1.SelectedTab Is Forms.Server.Auswählen, "back to choosing")
                ' A draw leaves the round counter at 0.
                Assert.Equal("0", Forms.Server.Round.Text)
                ' Host Schere (1) against Spock (5) matches "Spock Schere", so player 2 wins: the
                ' host moves to AntwortFrage and the joiner to Frage.
                Round(1, 5)
                Assert.Equal("Sie haben verloren !", Forms.Server.Result.Text)
                Assert.Equal("Sie haben gewonnen !", Forms.Client.Result.Text)
                Assert.Same(Forms.Server.AntwortFrage, Forms.Server.TabControl1.SelectedTab)
                Assert.Same(Forms.Client.Frage, Forms.Client.TabControl1.SelectedTab)
                Assert.Equal({"1", "1"}, {Forms.Server.Round.Text, Forms.Client.Round.Text})
            End Sub)
    End Sub

    <Fact>
    Sub Answering_right_reaches_both_players_and_the_game_goes_on()
        Run(Sub()
                Play()
                ' Stein (2) beats Schere (1), so player 1 asks.
                Round(2, 1)
                ' The first click has neither field filled, the second only the question, giving
                ' the two boxes checked below.
                Forms.Server.Button2.PerformClick()
                Forms.Server.TextBox1.Text = "Hauptstadt?"
                Forms.Server.Button2.PerformClick()
                Assert.Equal({"Keine Frage gewählt !", "Keine Antwort gewählt !"}, Boxes.Skip(Boxes.Count - 2))
                Forms.Client.Button3.PerformClick()
                Assert.Equal("Keine Antwort gewählt !", Boxes.Last)
                Question("Paris")
                Assert.Contains("Spieler1: Hauptstadt?", Forms.Chat2.RichTextBox1.Lines)
                Assert.Same(Forms.Server.Abwarten, Forms.Server.TabControl1.SelectedTab)
                Assert.Equal("Richtig !", Forms.Server.Ergebnis2.Text)
                ' Punkte is each window's own score and Punkte2 the opponent's, so a right answer
                ' shows as 2 for player 2 in both windows.
                Assert.Equal({"0", "2"}, {Forms.Server.Punkte.Text, Forms.Server.Punkte2.Text})
                Assert.Equal({"2", "0"}, {Forms.Client.Punkte.Text, Forms.Client.Punkte2.Text})
                Assert.Contains("Ihre Antwort war richtig ! Sie bekommen 2 Punkte !", Boxes)
                Forms.Server.Button4.PerformClick()
                ' A further round after Button4 shows the connection survived the question.
                Round(2, 1)
                Assert.DoesNotContain("Verbindung zum Server nicht möglich!", Boxes)
                Assert.Equal("2", Forms.Client.Round.Text)
            End Sub)
    End Sub

    <Fact>
    Sub Second_question_reaches_the_askers_scores_and_a_tie_at_round_5_counts_as_a_win()
        Run(Sub()
                Play()
                Round(2, 1)
                Question("Paris")
                Forms.Server.Button4.PerformClick()
                Round(2, 1)
                Question("Rom")
                ' Trace: after the first question player 2 has 2 and player 1 has 0; the wrong
                ' answer costs player 2 one point and gives player 1 one, so both stand at 1.
                Assert.Equal("Falsch !", Forms.Server.Ergebnis2.Text)
                Assert.Contains("Ihre Antwort war falsch ! Sie verlieren 1 Punkt !", Boxes)
                Assert.Equal({"1", "1"}, {Forms.Client.Punkte.Text, Forms.Client.Punkte2.Text})
                Assert.Equal({"1", "1"}, {Forms.Server.Punkte.Text, Forms.Server.Punkte2.Text})
                Dim game = Forms.Server
                ' Forcing round 5 ends the game on Button4; at 1 against 1 the host's box still
                ' says it won, and its window is disposed.
                game.Round.Text = "5"
                game.Button4.PerformClick()
                Assert.Equal("Das Spiel ist aus ! Sie haben gewonnen !", Boxes.Last)
                Assert.True(game.IsDisposed)
            End Sub)
    End Sub

    <Fact>
    Sub Game_ends_after_round_5_with_the_answerers_verdict_and_the_program_ends()
        Run(Sub()
                Play()
                Dim game = Forms.Client
                For r = 1 To 4
                    ' Schere against Stein is a win for player 2 each time, so the joiner asks and
                    ' the host answers wrongly.
                    Round(1, 2)
                    Question("Rom", hostAsks:=False)
                    Forms.Client.Button4.PerformClick()
                Next
                Assert.Contains("Spieler2: Hauptstadt?", Forms.Chat1.RichTextBox1.Lines)
                Round(2, 1)
                ' This answer ends the game, so Question returns on the answerer's window being
                ' disposed rather than on a result at the asker.
                Question("Rom")
                Assert.Equal("Das Spiel ist aus ! Sie haben gewonnen !", Boxes.Last)
                Assert.True(game.IsDisposed)
            End Sub)
    End Sub

    <Fact>
    Sub Closing_asks_and_Yes_ends_the_program()
        Dim stayed As Boolean
        Run(Sub() RunProgram(Sub()
                                 Host()
                                 Forms.Server.Close()
                                 ' Reply is still No here, so the first exit question is refused
                                 ' and the window must stay visible.
                                 stayed = Forms.Server.Visible
                                 Reply = DialogResult.Yes
                                 Forms.Server.Close()
                             End Sub))
        Assert.True(stayed)
        ' The exit question appears once per Close, the second time answered with Yes.
        Assert.Equal({"Sie sind Spieler1 !", "Wollen Sie das Spiel wirklich beenden ?", "Wollen Sie das Spiel wirklich beenden ?"}, Boxes)
    End Sub

    <Fact>
    Sub Connection_lost_ends_player2_and_the_relay_logs_the_exit()
        Run(Sub()
                Dim port = Host()
                Using peer As New TcpClient("127.0.0.1", port)
                    Dim writer As New StreamWriter(peer.GetStream()) With {.AutoFlush = True}
                    ' Sending "2" as the first line registers the raw peer as player 2, which is
                    ' enough to enable the host's tabs.
                    writer.WriteLine("2")
                    WaitFor(Function() Forms.Server.TabControl1.Enabled, "player 2 at the relay")
                End Using
                WaitFor(Function() Forms.LogServer.RichTextBox1.Text.Contains("2 has exit."), "relay's exit line")
            End Sub)

        ' A bare listener accepts player 2, reads its first line and closes, so the joiner loses
        ' its connection right after connecting.
        Dim fake As New TcpListener(IPAddress.Loopback, 0)
        fake.Start()
        Run(Sub() RunProgram(Sub()
                                 Join(CType(fake.LocalEndpoint, IPEndPoint).Port)
                                 Using player2 = fake.AcceptTcpClient()
                                     Call New StreamReader(player2.GetStream()).ReadLine()
                                 End Using
                             End Sub))
        fake.Stop()
        ' Player 2 sees its number, then the lost-connection text, and the program ends so that
        ' RunProgram returns.
        Assert.Equal({"Sie sind Spieler2 !", "Verbindung zum Server nicht möglich!"}, Boxes)
    End Sub
End Class
