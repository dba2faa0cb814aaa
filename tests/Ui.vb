Imports System.Net
Imports System.Net.Sockets
Imports System.Reflection
Imports System.Runtime.ExceptionServices
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs the program's own forms on a UI thread of their own (each thread has its own default
''' instances, as the program does), answers their message boxes and records their texts.
''' </summary>
Module Ui
    Public Boxes As New List(Of String)
    Public Reply As DialogResult
    Private ReadOnly answered As New HashSet(Of Form)

    ReadOnly Property Forms As MyProject.MyForms
        Get
            Return MyProject.Forms
        End Get
    End Property

    Sub Run(body As Action)
        Dim failure As ExceptionDispatchInfo = Nothing
        ' Every game leaves its relay's BackgroundWorker waiting for players on a pool thread.
        ThreadPool.SetMinThreads(64, 64)
        Boxes.Clear()
        Reply = DialogResult.No
        Dim t As New Thread(Sub()
                               Dim answer As New Windows.Forms.Timer With {.Interval = 250} ' about as quick as a player
                               AddHandler answer.Tick, Sub() AnswerBoxes()
                               answer.Start()
                               Try
                                   body()
                               Catch ex As Exception
                                   failure = ExceptionDispatchInfo.Capture(ex)
                               End Try
                               answer.Stop()
                               For Each f In Application.OpenForms.Cast(Of Form).ToList()
                                   f.Dispose()
                               Next
                           End Sub)
        t.SetApartmentState(ApartmentState.STA)
        t.IsBackground = True
        t.Start()
        If Not t.Join(TimeSpan.FromMinutes(1)) Then Throw New TimeoutException("the program did not end; boxes: " & String.Join(" | ", Boxes))
        If failure IsNot Nothing Then failure.Throw()
    End Sub

    ''' <summary>Answers every open message box, on whichever thread shows it: one Yes/No with Reply (then No), others with OK.</summary>
    Sub AnswerBoxes()
        For Each f In Application.OpenForms.Cast(Of Form).ToList()
            If f.GetType().Name <> "MessageBoxForm" OrElse Not f.IsHandleCreated OrElse Not answered.Add(f) Then Continue For
            Dim field = Function(name As String) f.GetType().GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)
            SyncLock Boxes
                Boxes.Add(CStr(field("msgbox_text")))
            End SyncLock
            Dim result = If(CType(field("msgbox_buttons"), MessageBoxButtons) = MessageBoxButtons.YesNo, Reply, DialogResult.OK)
            If result = Reply Then Reply = DialogResult.No
            f.BeginInvoke(New MethodInvoker(Sub() f.DialogResult = result))
        Next
    End Sub

    ''' <summary>Runs the program from its entry point, as a user starts it, and does firstStep once its loop runs; returns when the program ends.</summary>
    Sub RunProgram(firstStep As Action)
        Dim once As New Windows.Forms.Timer With {.Interval = 50}
        AddHandler once.Tick, Sub()
                                  once.Stop()
                                  firstStep()
                              End Sub
        once.Start()
        GetType(SSPESQ___Online.Start).Assembly.EntryPoint.Invoke(Nothing, {New String() {}})
    End Sub

    Sub WaitFor(condition As Func(Of Boolean), what As String)
        Dim deadline = Date.Now.AddSeconds(15)
        While Not condition()
            If Date.Now > deadline Then Throw New TimeoutException(what & "; boxes: " & String.Join(" | ", Boxes))
            Application.DoEvents()
            Thread.Sleep(10)
        End While
    End Sub

    Function FreePort() As Integer
        Dim probe As New TcpListener(IPAddress.Loopback, 0)
        probe.Start()
        FreePort = CType(probe.LocalEndpoint, IPEndPoint).Port
        probe.Stop()
    End Function

    ''' <summary>Player 1 hosts on a free loopback port through the Start form; returns the port.</summary>
    Function Host() As Integer
        Host = FreePort()
        Forms.Start.Show()
        Forms.Start.TextBox1.Text = "127.0.0.1"
        Forms.Start.TextBox2.Text = Host.ToString()
        Forms.Start.Button1.PerformClick()
        WaitFor(Function() Forms.LogServer.RichTextBox1.Text.Contains("1 has joined."), "player 1 at the relay")
    End Function

    ''' <summary>Player 2 joins the given port through the Start form.</summary>
    Sub Join(port As Integer)
        Forms.Start.Show()
        Forms.Start.TextBox3.Text = "127.0.0.1"
        Forms.Start.TextBox4.Text = port.ToString()
        Forms.Start.Button2.PerformClick()
    End Sub

    ''' <summary>Picks a gesture (1 Schere, 2 Stein, 3 Papier, 4 Echse, 5 Spock) in a game window and sends it.</summary>
    Sub Pick(game As Form, gesture As Integer)
        CType(game.Controls.Find("RadioButton" & gesture, True)(0), RadioButton).PerformClick()
        CType(game.Controls.Find("Button1", True)(0), Button).PerformClick()
    End Sub

    ''' <summary>One round: both players send, and both windows leave the Ergebnis tab about 3 s later.</summary>
    Sub Round(host As Integer, join As Integer)
        Pick(Forms.Server, host)
        Pick(Forms.Client, join)
        WaitFor(Function() Forms.Server.TabControl1.SelectedTab IsNot Forms.Server.Ergebnis And
                    Forms.Client.TabControl1.SelectedTab IsNot Forms.Client.Ergebnis, "end of the round")
    End Sub

    ''' <summary>After the winner's round (player 1's unless hostAsks is False): the winner asks, the other answers, and the winner sees the result, unless that answer ended the game.</summary>
    Sub Question(answer As String, Optional hostAsks As Boolean = True)
        Dim asker As Form = If(hostAsks, CType(Forms.Server, Form), Forms.Client)
        Dim answerer As Form = If(hostAsks, CType(Forms.Client, Form), Forms.Server)
        Dim item = Function(game As Form, name As String) game.Controls.Find(name, True)(0)
        item(asker, "TextBox1").Text = "Hauptstadt?"
        item(asker, "TextBox2").Text = "Paris"
        CType(item(asker, "Button2"), Button).PerformClick()
        WaitFor(Function() item(answerer, "TextBox3").Text = "Hauptstadt?", "question at the answerer")
        item(answerer, "TextBox4").Text = answer
        CType(item(answerer, "Button3"), Button).PerformClick()
        WaitFor(Function() answerer.IsDisposed OrElse item(asker, "Ergebnis2").Text <> "...", "result at the asker")
    End Sub

    ''' <summary>Both players in one game, the host's window unlocked by the join.</summary>
    Sub Play()
        Join(Host())
        WaitFor(Function() Boxes.Any(Function(b) b.StartsWith("Spieler2 ist bei getreten !")), "join message")
        WaitFor(Function() Forms.Server.TabControl1.Enabled, "host's game unlocked")
    End Sub
End Module
