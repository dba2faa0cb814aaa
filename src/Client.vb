''' <summary>
''' Runs one player's side of a Schere-Stein-Papier-Echse-Spock match with a question phase, writing
''' lines prefixed "2: " to LogClient2.streamw and polling LogClient2.RichTextBox1 for the
''' opponent's "1: " lines. Button1 sends the chosen sign, and Timer1 then fills the bar and routes
''' by the text of Result: a win leads to setting a question, a loss to answering one, and a tie
''' back to picking. Timer2 collects the opponent's question and answer, Timer3 its verdict, and
''' Button3 or Button4 reset the round. Scores live in P and P2, mirrored into Punkte and Punkte2,
''' which the game-end check reads back once Round shows 5.
''' </summary>
Public Class Client

    ''' <summary>
    ''' Copied from Start when this form instance is created, so later changes there are not seen
    ''' here; in this class they are only shown in the tool strip by Load.
    ''' </summary>
    Dim IP2 As String = Start.IP2
    Dim Port2 As String = Start.Port2

    ''' <summary>
    ''' R counts decided rounds, with ties left out. P and P2 are own and opponent points. A holds
    ''' the sign name that Button1 sends.
    ''' </summary>
    Dim R As Integer
    Dim P As Integer
    Dim P2 As Integer
    Dim A As String

    ''' <summary>
    ''' Frage1 and Antwort1 hold the opponent's latest question and expected answer, filled by
    ''' Timer2 and compared in Button3.
    ''' </summary>
    Dim Frage1 As String
    Dim Antwort1 As String
    Dim Ergebnis1 As String

    Private Sub Client_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        ' Closing is blocked first and allowed only after Yes. Application.Exit then ends the
        ' whole program, not just this form; the close it makes is not asked about again.
        If e.CloseReason = CloseReason.ApplicationExitCall Then Return
        e.Cancel = True

        If MsgBox("Wollen Sie das Spiel wirklich beenden ?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            e.Cancel = False
            Application.Exit()
        End If
    End Sub
    ''' <summary>
    ''' Timer2 and Timer3 poll the log from the start. Timer3 stops itself after a verdict, and
    ''' Button4 restarts it.
    ''' </summary>
    Private Sub Client_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ToolStripLabel1.Text = "IP: " & IP2
        ToolStripLabel2.Text = "Port: " & Port2
        LogClient2.Show()
        Timer2.Start()
        Timer3.Start()
    End Sub
    ''' <summary>
    ''' Each sign handler puts its image in both PictureBox1 and PictureBox2 and sets A. With no
    ''' sign chosen, A stays Nothing, and Button1 sends a line that ends at the bar.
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
    ''' <summary>
    ''' Sends the sign as one line, e.g. "2: SSPES|Echse". Flush pushes it out at once rather than
    ''' leaving it in the writer's buffer.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        LogClient2.streamw.WriteLine("2: SSPES|" & A)
        LogClient2.streamw.Flush()
        TabControl1.SelectedTab = Ergebnis
    End Sub
    ''' <summary>
    ''' Advances the bar one step per tick. At Maximum the timer stops and the exact text of Result
    ''' picks the next tab. Any other text leaves the bar full and the tab unchanged.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ProgressBar1.Increment(1)
        If ProgressBar1.Value = ProgressBar1.Maximum Then
            Timer1.Stop()

            If Result.Text = "Sie haben gewonnen !" Then
                TabControl1.SelectedTab = Frage
                ' Clearing the log drops lines already seen, so Timer2 and Timer3 do not match
                ' them again next round.
                LogClient2.RichTextBox1.Text = ""
                PictureBox1.Image = Nothing
                PictureBox2.Image = Nothing
                PictureBox3.Image = Nothing
                ProgressBar1.Value = 0
                LogClient2.Timer1.Start()
                ' Only a win or a loss counts as a round; the tie branch leaves R alone. For
                ' example, two ties and one win give Round 1.
                R = R + 1
                Round.Text = R
            End If
            If Result.Text = "Sie haben verloren !" Then
                TabControl1.SelectedTab = AntwortFrage
                LogClient2.RichTextBox1.Text = ""
                PictureBox1.Image = Nothing
                PictureBox2.Image = Nothing
                PictureBox3.Image = Nothing
                ProgressBar1.Value = 0
                LogClient2.Timer1.Start()
                R = R + 1
                Round.Text = R
            End If
            ' A draw goes straight back to picking, with no question phase and no round counted.
            If Result.Text = "Gleichstand !" Then
                LogClient2.RichTextBox1.Text = ""
                PictureBox1.Image = Nothing
                PictureBox2.Image = Nothing
                PictureBox3.Image = Nothing
                ProgressBar1.Value = 0
                LogClient2.Timer1.Start()
                TabControl1.SelectedTab = Auswählen
            End If
        End If
    End Sub
    ''' <summary>
    ''' Both boxes must be filled. Question and answer travel in one line joined by '#', e.g. "2:
    ''' SSPESFrage|Hauptstadt?#Berlin", the same shape Timer2 parses from the opponent.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        If TextBox1.Text = "" Then
            MsgBox("Keine Frage gewählt !")
        ElseIf TextBox2.Text = "" Then
            MsgBox("Keine Antwort gewählt !")
        Else
            LogClient2.streamw.WriteLine("2: SSPESFrage|" & TextBox1.Text & "#" & TextBox2.Text)
            LogClient2.streamw.Flush()
            TabControl1.SelectedTab = Abwarten
        End If
    End Sub
    ''' <summary>
    ''' Compares the typed answer with Antwort1 as exact text, so case and spaces must match. A
    ''' right answer adds 2 own points. A wrong one takes 1 from P and gives 1 to P2, so P 3 and P2
    ''' 2 become 2 and 3.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        If TextBox4.Text = "" Then
            MsgBox("Keine Antwort gewählt !")
        Else
            If TextBox4.Text = Antwort1 Then
                LogClient2.streamw.WriteLine("2: solved")
                LogClient2.streamw.Flush()
                P = P + 2
                Punkte.Text = P
                MsgBox("Ihre Antwort war richtig ! Sie bekommen 2 Punkte !")
                LogClient2.RichTextBox1.Text = ""
                PictureBox1.Image = Nothing
                PictureBox2.Image = Nothing
                PictureBox3.Image = Nothing
                ProgressBar1.Value = 0
                LogClient2.Timer1.Start()
                TextBox1.Text = ""
                TextBox2.Text = ""
                TextBox3.Text = ""
                TextBox4.Text = ""
                TabControl1.SelectedTab = Auswählen
                Result.Visible = False
                ProgressBar1.Visible = False
                Button4.Enabled = False
                Ergebnis2.Text = "..."

                ' The scores are read back from the labels. A tie counts as a win here, because
                ' only fewer points than the opponent lose.
                ' Round is compared as text, so the game ends only when the label reads exactly
                ' "5".
                If Round.Text = "5" Then
                    ' Opacity 0 hides the window for the verdict; Application.Exit then ends the
                    ' program, and FormClosing does not ask again for that close.
                    Me.Opacity = 0
                    If CInt(Punkte.Text) < CInt(Punkte2.Text) Then
                        MsgBox("Das Spiel ist aus ! Sie haben verloren !")
                    Else
                        MsgBox("Das Spiel ist aus ! Sie haben gewonnen !")
                    End If
                    Application.Exit()
                End If
            Else
                LogClient2.streamw.WriteLine("2: unsolved")
                LogClient2.streamw.Flush()
                P = P - 1
                Punkte.Text = P
                P2 = P2 + 1
                Punkte2.Text = P2
                MsgBox("Ihre Antwort war falsch ! Sie verlieren 1 Punkt !")
                LogClient2.RichTextBox1.Text = ""
                PictureBox1.Image = Nothing
                PictureBox2.Image = Nothing
                PictureBox3.Image = Nothing
                ProgressBar1.Value = 0
                LogClient2.Timer1.Start()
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
                    Application.Exit()
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' On each tick, scans every log line. For "1: SSPESFrage|Hauptstadt?#Berlin", Frage1 becomes
    ''' "Hauptstadt?" and Antwort1 "Berlin", the text between the first and second '#'. The last
    ''' matching line wins, and a matching line with no '#' makes Split("#")(1) throw.
    ''' </summary>
    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        For Each x In LogClient2.RichTextBox1.Lines
            If x.Contains("1: SSPESFrage|") Then
                Frage1 = x.Split("|")(1).Split("#")(0)
                TextBox3.Text = Frage1
            End If
            If x.Contains("1: SSPESFrage|") Then
                Antwort1 = x.Split("#")(1)
            End If
        Next
        ' TextBox3 is enabled once a question has arrived.
        If TextBox3.Text <> "" Then
            TextBox3.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Waits for the verdict on the question this side set. "1: solved" gives the opponent 2
    ''' points, and "1: unsolved" moves one point from the opponent to this side. Stop only halts
    ''' later ticks; this pass still goes through every line, so each matching line counts.
    ''' </summary>
    Private Sub Timer3_Tick(sender As Object, e As EventArgs) Handles Timer3.Tick
        For Each x In LogClient2.RichTextBox1.Lines
            If x.Contains("1: solved") Then
                Timer3.Stop()
                P2 = P2 + 2
                Punkte2.Text = P2
                Ergebnis2.Text = "Richtig !"
            End If
            If x.Contains("1: unsolved") Then
                Timer3.Stop()
                P = P + 1
                P2 = P2 - 1
                Punkte.Text = P
                Punkte2.Text = P2
                Ergebnis2.Text = "Falsch !"
            End If
        Next
    End Sub
    ''' <summary>
    ''' Any change of Ergebnis2 enables Button4, so Timer3 writing "Richtig !" or "Falsch !" lets
    ''' this player go on.
    ''' </summary>
    Private Sub Ergebnis2_TextChanged(sender As Object, e As EventArgs) Handles Ergebnis2.TextChanged
        Button4.Enabled = True
    End Sub
    ''' <summary>
    ''' Resets the round after the verdict on this side's question and restarts Timer3 for the next
    ''' one. It then runs the same game-end check as Button3.
    ''' </summary>
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        LogClient2.RichTextBox1.Text = ""
        PictureBox1.Image = Nothing
        PictureBox2.Image = Nothing
        PictureBox3.Image = Nothing
        ProgressBar1.Value = 0
        LogClient2.Timer1.Start()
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

        If Round.Text = "5" Then
            Me.Opacity = 0
            If CInt(Punkte.Text) < CInt(Punkte2.Text) Then
                MsgBox("Das Spiel ist aus ! Sie haben verloren !")
            Else
                MsgBox("Das Spiel ist aus ! Sie haben gewonnen !")
            End If
            Application.Exit()
        End If
    End Sub
    ''' <summary>
    ''' Keeps Chat2 docked 571 pixels right of this window's left edge, with the same top.
    ''' </summary>
    Private Sub Client_LocationChanged(sender As Object, e As EventArgs) Handles Me.LocationChanged
        Chat2.Location = New Point(Location.X + 571, Location.Y)
    End Sub
End Class
