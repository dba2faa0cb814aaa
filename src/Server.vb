''' <summary>
''' Runs one player's window in a two-player game of hand signs, with a question round after each
''' decided round. Outgoing messages go through LogClient1.streamw with a "1:" prefix. Incoming "2:"
''' messages are found by Timer2 and Timer3, which poll the lines of LogClient1.RichTextBox2. Timer1
''' counts down after a round and reads Result.Text: the winner writes a question and answer, and
''' the loser answers. Button3 scores this player's own answer and Timer3 scores the other player's,
''' while Button4 resets for the next round. Points live in P and P2, and the game ends once
''' Round.Text reads "5".
''' </summary>
Public Class Server
    ''' <summary>
    ''' IP and Port are read from Start once, when the form is constructed, and are only shown in
    ''' the tool strip labels.
    ''' </summary>
    Dim IP As String = Start.IP
    Dim Port As String = Start.Port
    ''' <summary>
    ''' R counts decided rounds and feeds Round.Text. P is this player's score and P2 the other
    ''' player's, and both are changed only through the scoring steps below.
    ''' </summary>
    Dim R As Integer
    Dim P As Integer
    Dim P2 As Integer
    ''' <summary>
    ''' Holds the sign last set by a radio button handler. Button1 sends it exactly as it stands.
    ''' </summary>
    Dim A As String
    ''' <summary>
    ''' Frage1 and Antwort1 are filled by Timer2 from the other player's question message. Button3
    ''' checks TextBox4 against Antwort1 with a plain string equality.
    ''' </summary>
    Dim Frage1 As String
    Dim Antwort1 As String
    Dim Ergebnis1 As String

    Private Sub Server_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Closing is blocked by default and only allowed after the user confirms; Application.Exit
        ' then also closes the log windows opened in Load, and raises this event again, which needs
        ' no second question.
        If e.CloseReason = CloseReason.ApplicationExitCall Then Return
        e.Cancel = True
        If MsgBox("Wollen Sie das Spiel wirklich beenden ?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            e.Cancel = False
            Application.Exit()
        End If
    End Sub

    Private Sub Server_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ToolStripLabel1.Text = "IP: " + IP
        ToolStripLabel2.Text = "Port: " + Port
        LogServer.Show()
        LogClient1.Show()
        Timer2.Start()
        Timer3.Start()
        ' Only controls placed directly on the form are disabled here. Nested controls follow
        ' their container's Enabled state.
        For Each ctrl As Control In Controls
            ctrl.Enabled = False
        Next
    End Sub

    ''' <summary>
    ''' None of these handlers tests Checked, so each also runs when its button is unchecked. Each
    ''' shows the button's image in both preview boxes.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton1.CheckedChanged
        PictureBox1.Image = RadioButton1.Image
        A = "Schere"
        PictureBox2.Image = RadioButton1.Image
    End Sub

    Private Sub RadioButton2_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton2.CheckedChanged
        PictureBox1.Image = RadioButton2.Image
        A = "Stein"
        PictureBox2.Image = RadioButton2.Image
    End Sub

    Private Sub RadioButton3_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton3.CheckedChanged
        PictureBox1.Image = RadioButton3.Image
        A = "Papier"
        PictureBox2.Image = RadioButton3.Image
    End Sub

    Private Sub RadioButton4_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton4.CheckedChanged
        PictureBox1.Image = RadioButton4.Image
        A = "Echse"
        PictureBox2.Image = RadioButton4.Image
    End Sub

    Private Sub RadioButton5_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton5.CheckedChanged
        PictureBox1.Image = RadioButton5.Image
        A = "Spock"
        PictureBox2.Image = RadioButton5.Image
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Sends a wire line such as "1: SSPES|Stein". Flush pushes it out of the writer at once
        ' instead of leaving it in the buffer.
        LogClient1.streamw.WriteLine("1: SSPES|" + A)
        LogClient1.streamw.Flush()
        TabControl1.SelectedTab = Ergebnis
    End Sub


    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' Each tick adds 1, so with a Maximum of 100 the result stays on screen for 100 ticks
        ' before anything is decided.
        ProgressBar1.Increment(1)
        If ProgressBar1.Value = ProgressBar1.Maximum Then
            Timer1.Stop()
            ' The outcome text chooses the next tab. A win goes to Frage and a loss to
            ' AntwortFrage, and each of these counts a round. A tie returns to Auswählen without
            ' raising R.
            If Result.Text = "Sie haben gewonnen !" Then
                TabControl1.SelectedTab = Frage
                ' The logs must be cleared here because Timer2 and Timer3 rescan every line on
                ' every tick. Any line left over would be read again in the next round.
                LogClient1.RichTextBox2.Text = ""
                LogServer.RichTextBox1.Text = ""
                PictureBox1.Image = Nothing
                PictureBox2.Image = Nothing
                PictureBox3.Image = Nothing
                ProgressBar1.Value = 0
                LogClient1.Timer1.Start()
                LogServer.Timer1.Start()
                R += 1
                ' The integer is converted to text here, so an R of 3 becomes "3". That text is
                ' what the round-5 checks compare against.
                Round.Text = R
            End If

            If Result.Text = "Sie haben verloren !" Then
                TabControl1.SelectedTab = AntwortFrage
                LogClient1.RichTextBox2.Text = ""
                LogServer.RichTextBox1.Text = ""
                PictureBox1.Image = Nothing
                PictureBox2.Image = Nothing
                PictureBox3.Image = Nothing
                ProgressBar1.Value = 0
                LogClient1.Timer1.Start()
                LogServer.Timer1.Start()
                R += 1
                Round.Text = R

            End If
            If Result.Text = "Gleichstand !" Then
                LogServer.RichTextBox1.Text = ""
                LogClient1.RichTextBox2.Text = ""
                PictureBox1.Image = Nothing
                PictureBox2.Image = Nothing
                PictureBox3.Image = Nothing
                ProgressBar1.Value = 0
                LogClient1.Timer1.Start()
                LogServer.Timer1.Start()
                TabControl1.SelectedTab = Auswählen
            End If

        End If
    End Sub


    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        If TextBox1.Text = "" Then
            MsgBox("Keine Frage gewählt !")
        ElseIf TextBox2.Text = "" Then
            MsgBox("Keine Antwort gewählt !")
        Else
            ' Produces a line such as "1: SSPESFrage|Hauptstadt?#Berlin". The "|" and "#"
            ' separators are what Timer2 splits on.
            LogClient1.streamw.WriteLine("1: SSPESFrage|" + TextBox1.Text + "#" + TextBox2.Text)
            LogClient1.streamw.Flush()
            TabControl1.SelectedTab = Abwarten
        End If
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        If TextBox4.Text = "" Then
            MsgBox("Keine Antwort gewählt !")
        ElseIf TextBox4.Text = Antwort1 Then
            LogClient1.streamw.WriteLine("1: solved")
            LogClient1.streamw.Flush()
            ' A right answer gives this player 2 points. A wrong one costs this player 1 point and
            ' gives the other player 1. Timer3 applies the same rules when the other player
            ' answers.
            P = P + 2
            Punkte.Text = P
            MsgBox("Ihre Antwort war richtig ! Sie bekommen 2 Punkte !")
            LogClient1.RichTextBox2.Text = ""
            LogServer.RichTextBox1.Text = ""
            PictureBox1.Image = Nothing
            PictureBox2.Image = Nothing
            PictureBox3.Image = Nothing
            ProgressBar1.Value = 0
            LogClient1.Timer1.Start()
            LogServer.Timer1.Start()
            TextBox1.Text = ""
            TextBox2.Text = ""
            TextBox3.Text = ""
            TextBox4.Text = ""
            TabControl1.SelectedTab = Auswählen
            Result.Visible = False
            ProgressBar1.Visible = False
            Button4.Enabled = False
            Ergebnis2.Text = "..."
            ' Round.Text is compared as a string, so the game ends only when it reads exactly "5".
            ' A tie in points falls to the Else branch and counts as a win. The host does not end here:
            ' its relay still serves player 2, who is yet to see this result and the verdict.
            If Round.Text = "5" Then
                ' Opacity 0 hides the window behind the verdict message box without closing it.
                Me.Opacity = 0
                If CInt(Punkte.Text) < CInt(Punkte2.Text) Then
                    MsgBox("Das Spiel ist aus ! Sie haben verloren !")
                Else
                    MsgBox("Das Spiel ist aus ! Sie haben gewonnen !")
                End If
            End If

        Else
            LogClient1.streamw.WriteLine("1: unsolved")
            LogClient1.streamw.Flush()
            P = P - 1
            Punkte.Text = P
            P2 = P2 + 1
            Punkte2.Text = P2
            MsgBox("Ihre Antwort war falsch ! Sie verlieren 1 Punkt !")
            LogClient1.RichTextBox2.Text = ""
            LogServer.RichTextBox1.Text = ""
            PictureBox1.Image = Nothing
            PictureBox2.Image = Nothing
            PictureBox3.Image = Nothing
            ProgressBar1.Value = 0
            LogClient1.Timer1.Start()
            LogServer.Timer1.Start()
            TextBox1.Text = ""
            TextBox2.Text = ""
            TextBox3.Text = ""
            TextBox4.Text = ""
            TabControl1.SelectedTab = Auswählen
            Result.Visible = False
            ProgressBar1.Visible = False
            Button4.Enabled = False
            Ergebnis2.Text = "..."
            If Round.Text = "5" Then
                Me.Opacity = 0
                If CInt(Punkte.Text) < CInt(Punkte2.Text) Then
                    MsgBox("Das Spiel ist aus ! Sie haben verloren !")
                Else
                    MsgBox("Das Spiel ist aus ! Sie haben gewonnen !")
                End If
            End If
        End If
    End Sub

    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        ' Given the line "2: SSPESFrage|Hauptstadt?#Berlin", Split("|")(1).Split("#")(0) gives
        ' "Hauptstadt?" and Split("#")(1) gives "Berlin". Every matching line is handled, so the
        ' last one in the log wins.
        For Each line As String In LogClient1.RichTextBox2.Lines
            If line.Contains("2: SSPESFrage|") Then
                Frage1 = line.Split("|")(1).Split("#")(0)
                TextBox3.Text = Frage1
            End If
            If line.Contains("2: SSPESFrage|") Then
                Antwort1 = line.Split("#")(1)
            End If
        Next
        ' The question box is enabled only once some question text has arrived.
        If TextBox3.Text = "" Then

        Else
            TextBox3.Enabled = True
        End If
    End Sub


    Private Sub Timer3_Tick(sender As Object, e As EventArgs) Handles Timer3.Tick
        For Each f As String In LogClient1.RichTextBox2.Lines
            ' Stopping the timer keeps later ticks from scoring the same log line again. Button4
            ' restarts it after the logs are cleared.
            If f.Contains("2: solved") Then
                Timer3.Stop()
                P2 = P2 + 2
                Punkte2.Text = P2
                Ergebnis2.Text = "Richtig !"
            End If
            If f.Contains("2: unsolved") Then
                Timer3.Stop()
                ' The other player answered wrongly, so the other player loses 1 point and this
                ' player gains 1. This mirrors the Else branch of Button3.
                P = P + 1
                P2 = P2 - 1
                Punkte.Text = P
                Punkte2.Text = P2
                Ergebnis2.Text = "Falsch !"
            End If
        Next
    End Sub

    Private Sub Ergebnis2_TextChanged(sender As Object, e As EventArgs) Handles Ergebnis2.TextChanged
        ' The result written by Timer3 is what lets the player move on through Button4.
        Button4.Enabled = True
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        ' Button4 is the continue step after watching the other player answer. It repeats the
        ' reset from Button3 and also restarts Timer3.
        LogClient1.RichTextBox2.Text = ""
        LogServer.RichTextBox1.Text = ""
        PictureBox1.Image = Nothing
        PictureBox2.Image = Nothing
        PictureBox3.Image = Nothing
        ProgressBar1.Value = 0
        LogClient1.Timer1.Start()
        LogServer.Timer1.Start()
        Timer3.Start()
        TextBox1.Text = ""
        TextBox2.Text = ""
        TextBox3.Text = ""
        TextBox4.Text = ""
        TabControl1.SelectedTab = Auswählen
        Result.Visible = False
        ProgressBar1.Visible = False
        Ergebnis2.Text = "..."
        Button4.Enabled = False ' after the reset, whose TextChanged enables Button4
        ' Only this path ends the program at round 5. It shows the verdict first and then exits.
        If Round.Text = "5" Then
            Me.Opacity = 0
            If CInt(Punkte.Text) < CInt(Punkte2.Text) Then
                MsgBox("Das Spiel ist aus ! Sie haben verloren !")
                Application.Exit()
            Else
                MsgBox("Das Spiel ist aus ! Sie haben gewonnen !")
                Application.Exit()
            End If
        End If
    End Sub

    Private Sub Server_LocationChanged(sender As Object, e As EventArgs) Handles Me.LocationChanged
        ' Keeps Chat1 571 pixels to the right of this form, at the same top edge. A form at (100,
        ' 50) puts Chat1 at (671, 50).
        Chat1.Location = New Point(Location.X + 571, Location.Y)
    End Sub
End Class
