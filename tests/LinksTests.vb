Imports System.Net
Imports System.Net.Sockets
Imports System.Threading

''' <summary>The links to the recorder, the player server and the queue server, the recall list and
''' the remote-control port, each against a server or client of the test's own on a free loopback
''' port, or against the stand-in stubs/LinkServers.</summary>
Public Class LinksTests

    ''' <summary>A server of the test's own: takes connections on a free loopback port, keeps every
    ''' line it gets and sends lines to the last connection.</summary>
    Private Class Peer
        Implements IDisposable
        ''' <summary>
        ''' Port 0 lets the system choose a free loopback port; Port reads the chosen number back
        ''' from LocalEndpoint once Start has run.
        ''' </summary>
        Private ReadOnly listener As New TcpListener(IPAddress.Loopback, 0)
        ''' <summary>
        ''' Reader threads add lines while the test thread reads them in Has, so every access is
        ''' made under SyncLock on this list.
        ''' </summary>
        Private ReadOnly got As New List(Of String)
        ''' <summary>
        ''' Holds only the most recently accepted connection, so Send and Drop act on the newest
        ''' link and earlier connections keep only their reader threads. It stays Nothing until a
        ''' first connect.
        ''' </summary>
        Private client As TcpClient
        ''' <summary>
        ''' Raised with Interlocked on the accept thread; the reconnect test reads it to tell a
        ''' second connect from the first.
        ''' </summary>
        Friend Connects As Integer

        Sub New()
            ' The listener starts before the accept thread, so Port is valid as soon as the
            ' constructor returns and early connects wait in the backlog.
            listener.Start()
            ' A background thread, so a test that ends without Dispose does not keep the process
            ' alive.
            Dim t As New Thread(AddressOf Serve) With {.IsBackground = True}
            t.Start()
        End Sub

        ''' <summary>
        ''' Given as text because the tests put it straight into the configuration text boxes.
        ''' </summary>
        ReadOnly Property Port As String
            Get
                Return CType(listener.LocalEndpoint, IPEndPoint).Port.ToString()
            End Get
        End Property

        ''' <summary>
        ''' Accepts connections until Dispose stops the listener. AcceptTcpClient then throws, and
        ''' the empty Catch ends the loop quietly.
        ''' </summary>
        Private Sub Serve()
            Try
                Do
                    Dim c As TcpClient = listener.AcceptTcpClient()
                    client = c
                    Interlocked.Increment(Connects)
                    ' Each connection gets its own reader thread, so the accept loop can take a
                    ' reconnect while an old link is still being read.
                    Dim t As New Thread(Sub()
                                            Try
                                                Dim r As New StreamReader(c.GetStream())
                                                ' ReadLine strips the CR/LF, so stored lines carry
                                                ' no line ends. It gives Nothing when the far side
                                                ' closes, which ends this thread; a reset socket
                                                ' ends it through the Catch.
                                                Dim l As String = r.ReadLine()
                                                While l IsNot Nothing
                                                    SyncLock got
                                                        got.Add(l)
                                                    End SyncLock
                                                    l = r.ReadLine()
                                                End While
                                            Catch ex As Exception
                                            End Try
                                        End Sub) With {.IsBackground = True}
                    t.Start()
                Loop
            Catch ex As Exception
            End Try
        End Sub

        ''' <summary>True once a line that starts with the text has come.</summary>
        Function Has(start As String) As Boolean
            SyncLock got
                ' Matches a prefix against every line received since this Peer was made. The list
                ' is never cleared, so a line from earlier in the same test still counts.
                Return got.Any(Function(l) l.StartsWith(start))
            End SyncLock
        End Function

        Sub Send(ParamArray lines As String())
            ' A fresh writer for each call, and it is never disposed, because disposing a
            ' StreamWriter also closes the underlying network stream and would end the link. Lines
            ' end in CR/LF.
            Dim w As New StreamWriter(client.GetStream()) With {.NewLine = vbCrLf}
            For Each l In lines
                w.WriteLine(l)
            Next
            ' The writer buffers, so nothing reaches the socket before Flush.
            w.Flush()
        End Sub

        ''' <summary>Drops the connection, as a server that goes away.</summary>
        Sub Drop()
            ' Only the client socket closes, not the listener, so the program can connect again
            ' and Connects rises.
            client.Close()
        End Sub

        Sub Dispose() Implements IDisposable.Dispose
            ' Stopping the listener makes AcceptTcpClient throw, which ends Serve. Closing the
            ' last client ends its reader.
            listener.Stop()
            If client IsNot Nothing Then client.Close()
        End Sub
    End Class

    ''' <summary>
    ''' The shared default instance of the configuration form, the one the main form reads its
    ''' settings from.
    ''' </summary>
    Private Shared ReadOnly Property Konfig As ixbeDex.Konfig
        Get
            Return ixbeDex.My.MyProject.Forms.Konfig
        End Get
    End Property

    ''' <summary>A store folder with two recordings of May 2024 (WAV, 1 s each).</summary>
    Private Shared Function Store() As String
        ' Built with "/" separators and a trailing slash, so callers append folder and file names
        ' by plain concatenation.
        Dim s As String = Path.Combine(UI.Home, "linkstore") & "/"
        Directory.CreateDirectory(s & "2024_05")
        ' Two recordings in the 2024_05 period folder, so the period list gets that entry and the
        ' recording list has exactly two rows.
        For Each n In {"2024_05_14_0930_4711.I.200.wav", "2024_05_15_1012_4712.O.201.wav"}
            Using w As New BinaryWriter(File.Create(s & "2024_05/" & n))
                ' Standard PCM WAV header: the RIFF size is 36 header bytes after this field plus
                ' 16000 data bytes. Each Write of an Integer or Short adds 4 or 2 little-endian
                ' bytes.
                w.Write("RIFF".ToCharArray()) : w.Write(36 + 16000) : w.Write("WAVEfmt ".ToCharArray())
                ' fmt chunk of 16 bytes: format 1 (PCM), 1 channel, 8000 samples/s, byte rate
                ' 16000 = 8000 × 1 channel × 2 bytes.
                w.Write(16) : w.Write(CShort(1)) : w.Write(CShort(1)) : w.Write(8000) : w.Write(16000)
                ' Block align 2 and 16 bits per sample. The data size is 16000 bytes = 8000
                ' samples × 2, one second, so each file is 44 + 16000 = 16044 bytes long, the
                ' length the player-server test checks.
                w.Write(CShort(2)) : w.Write(CShort(16)) : w.Write("data".ToCharArray()) : w.Write(16000)
                For i As Integer = 0 To 7999
                    ' A 440 Hz sine at amplitude 8000, well inside the Short range, so the player
                    ' has real audio to start.
                    w.Write(CShort(Math.Sin(i * 2 * Math.PI * 440 / 8000) * 8000))
                Next
            End Using
        Next
        Return s
    End Function

    ''' <summary>The recorder link set as setup_lesen sets it from the Recorder element.</summary>
    Private Shared Function Recorder(peer As Peer) As ixbeDex.Form1
        Dim f = UI.Main()
        Konfig.HttpServer.Checked = False
        ' The tests expect the registration line to begin with "Lobby - ", and a TRAC line
        ' addressed to "Lobby!" is the one that plays.
        Konfig.PlayerName.Text = "Lobby"
        Konfig.RECIPadr.Text = "127.0.0.1"
        Konfig.RECPort.Text = peer.Port
        Konfig.AutoRecon.Checked = True
        ' The password is kept in the AESver form, as the program holds it after reading its
        ' setup.
        f.RecorderPassword = f.AESver("rpw")
        f.NoRecCred = False
        ' LinkOK False makes the link look down, so the next served timer tick opens a new
        ' connection to the peer.
        f.LinkOK = False
        f.RecEnabled = True
        f.RecElemente(True)
        Return f
    End Function

    ''' <summary>Lets the 1 s timer serve the recorder link on its next tick (it serves it on every
    ''' 11th) until the condition holds.</summary>
    Private Shared Function Serve(f As ixbeDex.Form1, seconds As Double, condition As Func(Of Boolean)) As Boolean
        ' The deadline is checked only after each 1.1 s pump, so a call can overrun seconds by up
        ' to one round.
        Dim until As Date = Date.Now.AddSeconds(seconds)
        Do
            ' Setting the counter to 10 makes the next tick the 11th, the one that serves the
            ' link. Resetting it each round serves the link about every 1.1 s instead of every 11
            ' s.
            f.RecKeepAlive = 10
            If UI.Pump(1.1, condition) Then Return True
        Loop While Date.Now < until
        ' False after the deadline; callers put it in an Assert, or ignore it when they only want
        ' ticks to run.
        Return False
    End Function

    ''' <summary>Ends the link as the program finds a lost one: its keep-alive fails.</summary>
    Private Shared Sub Close(f As ixbeDex.Form1, peer As Peer)
        ' Disabled first, so no timer tick reconnects once the peer is gone.
        f.RecEnabled = False
        f.RecElemente(False)
        peer.Dispose()
        ' The condition is polled. Each poll sends a keep-alive over the dead socket until the
        ' failing send clears LinkOK or 3 s pass, so the next test starts with the link down.
        UI.Pump(3, Function()
                       f.SendToServer("Player:KA")
                       Return Not f.LinkOK
                   End Function)
    End Sub

    ''' <summary>The queue link set as setup_lesen sets it from the iQM element, with no recorder.</summary>
    Private Shared Function Queue(peer As Peer) As ixbeDex.Form1
        Dim f = UI.Main()
        Konfig.HttpServer.Checked = False
        ' With no recorder address, only the queue link is served in these tests.
        Konfig.RECIPadr.Text = ""
        f.doNotPing = False
        ' The queue tests wait for a line starting with "Desk1" as the sign of the link's
        ' registration.
        Konfig.CN.Text = "Desk1"
        Konfig.iSSIPadr.Text = "127.0.0.1"
        Konfig.iSSPort.Text = peer.Port
        f.iQMLinkOK = False
        f.iQMPingBoolean = False
        f.iQMEnabled = True
        f.iqmElemente(True)
        Return f
    End Function

    ''' <summary>Lets the timer serve the queue link on its next tick (it does on every 5th).</summary>
    Private Shared Function ServeQueue(f As ixbeDex.Form1, seconds As Double, condition As Func(Of Boolean)) As Boolean
        Dim until As Date = Date.Now.AddSeconds(seconds)
        Do
            ' Set to 4 so the next tick is the 5th, which serves the queue link.
            f.iQMKeepAlive = 4
            If UI.Pump(1.1, condition) Then Return True
        Loop While Date.Now < until
        Return False
    End Function

    Private Shared Sub CloseQueue(f As ixbeDex.Form1, peer As Peer)
        ' Same order as Close: disable, drop the peer, then poll sends until the link flag clears.
        ' The recall list and queue controls are hidden after that, so the next test starts with
        ' neither shown.
        f.iQMEnabled = False
        peer.Dispose()
        UI.Pump(3, Function()
                       f.iqmSendToServer("01SendData00")
                       Return Not f.iQMLinkOK
                   End Function)
        ixbeDex.My.MyProject.Forms.RRliste.Hide()
        f.iqmElemente(False)
    End Sub

    ''' <summary>Starts the remote-control server on a free port, as Form1_Load does when RCport is
    ''' set and UseLH is on; gives the port.</summary>
    Private Shared Function Remote(f As ixbeDex.Form1) As Integer
        ' Binding to port 0 and stopping yields a port that was free a moment ago;
        ' RCListenToNewConnection binds it again on its own thread.
        Dim free As New TcpListener(IPAddress.Loopback, 0)
        free.Start()
        f.RCportN = CType(free.LocalEndpoint, IPEndPoint).Port
        free.Stop()
        f.LocalHost = True
        ' The listener blocks while it waits for connections, so it runs on a background thread,
        ' and the UI thread stays free to pump.
        Dim t As New Thread(AddressOf f.RCListenToNewConnection) With {.IsBackground = True}
        t.Start()
        Return f.RCportN
    End Function

    ''' <summary>A request of another program on its own connection, as a browser sends it.</summary>
    Private Shared Sub Command(port As Integer, ParamArray lines As String())
        Using c As New TcpClient()
            Dim tries As Integer = 0
            ' The listener thread may not be bound yet. A refused connect is retried every 100 ms;
            ' on the 21st failure the When filter is False and the SocketException reaches the
            ' test.
            Do
                Try
                    c.Connect("127.0.0.1", port)
                Catch ex As SocketException When tries < 20
                    tries += 1
                    Thread.Sleep(100)
                End Try
            Loop Until c.Connected
            Dim w As New StreamWriter(c.GetStream()) With {.NewLine = vbCrLf}
            For Each l In lines
                w.WriteLine(l)
            Next
            ' Header lines follow the request line, as a browser sends them.
            w.WriteLine("Host: 127.0.0.1")
            w.WriteLine("Connection: keep-alive")
            w.Flush()
            ' Keeps the connection open for 0.3 s while pumping, so the server reads the lines and
            ' the UI handles them before Using closes the socket.
            UI.Pump(0.3)
        End Using
    End Sub

    Private Shared Sub CloseRemote(f As ixbeDex.Form1)
        ' CloseAdapter is private and takes no arguments, so it is found by reflection with
        ' NonPublic and Instance and invoked with Nothing.
        GetType(ixbeDex.Form1).GetMethod("CloseAdapter", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, Nothing)
        ' Clearing the port leaves the form as it was before Remote set it.
        f.RCportN = 0
    End Sub

    ''' <summary>
    ''' Registers with the recorder, reads a status line into RecOK, channel count, heartbeat and
    ''' colour, sends keep-alives, and reports an update of the selected recording as "Player:upd="
    ''' plus its list text.
    ''' </summary>
    <Fact>
    Sub RecorderLinkRegistersKeepsAliveShowsStatusAndReportsUpdates()
        UI.Run(Sub()
                   Using peer As New Peer()
                       Dim f = Recorder(peer)
                       Try
                           Assert.True(Serve(f, 15, Function() peer.Has("Player:SP")), "connect")
                           Assert.True(peer.Has("Lobby - "))
                           peer.Send("iREC:000N002000000800060000T")
                           Assert.True(UI.Pump(5, Function() f.RecOK AndAlso f.ChinRec.Text = "2"))
                           Assert.Equal("OK", f.Heartbeat.Text)
                           Assert.Equal(Color.YellowGreen, f.FileAct.BackColor)
                           Assert.Equal(1, f.RecLinkStatus)
                           Assert.True(Serve(f, 5, Function() peer.Has("Player:KA")), "keep-alive")
                           ' JustPlayer is saved and restored around the browse, so later tests
                           ' see the mode they started with.
                           Dim mode As Boolean = f.JustPlayer
                           Konfig.PlStorePath.Text = Store()
                           f.JustPlayer = False
                           f.BrowseTrack("2024_05_14_0930_4711.I.200.wav")
                           ' The update line names the first list entry, so it is selected before
                           ' the click and its text is read for the check.
                           f.MainLog.SetSelected(0, True)
                           Dim name As String = f.MainLog.SelectedItems(0).ToString()
                           f.UpdateBut.PerformClick()
                           f.JustPlayer = mode
                           Assert.True(UI.Pump(3, Function() peer.Has("Player:upd=" & name)), "update")
                       Finally
                           ' In Finally, so the link and peer end even when an Assert fails.
                           Close(f, peer)
                       End Try
                   End Using
               End Sub)
    End Sub
    ''' <summary>
    ''' A fault status clears RecOK and greys the file indicator. The "iREC:01" line that follows
    ''' sets the RecRST tooltip to "Last error: " plus its text, and the fault goes back to the
    ''' recorder as "Player:ER".
    ''' </summary>
    <Fact>
    Sub StatusWithAFaultIsReportedAndTheLastErrorShown()
        UI.Run(Sub()
                   Using peer As New Peer()
                       Dim f = Recorder(peer)
                       Try
                           Assert.True(Serve(f, 15, Function() peer.Has("Player:SP")), "connect")
                           peer.Send("iREC:000N000000000800080000F")
                           Assert.True(UI.Pump(5, Function() f.RecOK))
                           peer.Send("iREC:000F000000000800080000F", "iREC:01Disk full")
                           Assert.True(UI.Pump(5, Function() Not f.RecOK AndAlso f.ToolTip1.GetToolTip(f.RecRST) = "Last error: Disk full"))
                           Assert.True(UI.Pump(3, Function() peer.Has("Player:ER")), "fault reported")
                           Assert.Equal(Color.Gray, f.FileAct.BackColor)
                       Finally
                           Close(f, peer)
                       End Try
                   End Using
               End Sub)
    End Sub

    ''' <summary>
    ''' Of two TRAC lines, only the one addressed to this player ("Lobby!") loads. PAUS, PLAY, STOP
    ''' and EJEC then drive the player.
    ''' </summary>
    <Fact>
    Sub RecorderTracPlaysTheNamedRecordingAndCommandsWorkThePlayer()
        UI.Run(Sub()
                   Using peer As New Peer()
                       Dim f = Recorder(peer)
                       Dim mode As Boolean = f.JustPlayer
                       Konfig.PlStorePath.Text = Store()
                       ' StoreRoot is set along with the configured path, because the track is
                       ' looked up under StoreRoot.
                       f.StoreRoot = Konfig.PlStorePath.Text
                       ' The Windows Media Player playState: 3 playing, 2 paused, 1 stopped.
                       Dim state = Function() CInt(f.MediaPlayer1.playState)
                       Try
                           Assert.True(Serve(f, 15, Function() peer.Has("Player:SP")), "connect")
                           peer.Send("TRAC:Other!2024_05_14_0930_4711.I.200.wav", "TRAC:Lobby!2024_05_15_1012_4712.O.201.wav")
                           Assert.True(UI.Pump(5, Function() state() = 3))
                           Assert.EndsWith("2024_05_15_1012_4712.O.201.wav", f.MediaPlayer1.URL)
                           peer.Send("PAUS")
                           Assert.True(UI.Pump(5, Function() state() = 2), "PAUS")
                           peer.Send("PLAY")
                           Assert.True(UI.Pump(5, Function() state() = 3), "PLAY")
                           peer.Send("STOP")
                           Assert.True(UI.Pump(5, Function() state() = 1), "STOP")
                           peer.Send("EJEC")
                           Assert.True(UI.Pump(5, Function() f.NotifyIcon1.Text.EndsWith("No Track")), "EJEC")
                       Finally
                           ' Stops playback before the link closes, so no track keeps playing into
                           ' the next test.
                           f.ButStop.PerformClick()
                           f.JustPlayer = mode
                           Close(f, peer)
                       End Try
                   End Using
               End Sub)
    End Sub

    ''' <summary>
    ''' With AutoRecon off, a dropped link stays down through several served ticks. Once it is
    ''' switched on, a served tick connects again, which the peer counts as its second connect.
    ''' </summary>
    <Fact>
    Sub RecorderLinkReconnectsOnlyAsAutoReconSays()
        UI.Run(Sub()
                   Using peer As New Peer()
                       Dim f = Recorder(peer)
                       Try
                           Assert.True(Serve(f, 15, Function() peer.Has("Player:SP")), "connect")
                           Konfig.AutoRecon.Checked = False
                           peer.Drop()
                           ' Serve sets the counter back to 10 later on, so the -100 holds only
                           ' during this 3 s pump, where the link loss must be seen without a
                           ' keep-alive.
                           f.RecKeepAlive = -100     ' no keep-alive: the listener alone sees the closed link
                           Assert.True(UI.Pump(3, Function() Not f.LinkOK), "link lost")
                           ' Runs about 4 s of served ticks with a condition that never holds,
                           ' giving a reconnect every chance to happen before the count is
                           ' checked.
                           Serve(f, 4, Function() False)
                           Assert.Equal(1, peer.Connects)
                           Konfig.AutoRecon.Checked = True
                           Assert.True(Serve(f, 8, Function() peer.Connects = 2), "reconnect")
                       Finally
                           Close(f, peer)
                       End Try
                   End Using
               End Sub)
    End Sub

    ''' <summary>
    ''' Recall rows arrive as "iQM:70" lines. The count of open rows goes to iQMablist, and the list
    ''' button blinks. The recall list opens at the position saved in iQMRRliste.txt, or docked to
    ''' the right edge of the main form.
    ''' </summary>
    <Fact>
    Sub QueueLinkShowsOpenRecallsBlinksAndOpensTheRecallListInItsPlace()
        UI.Run(Sub()
                   Using peer As New Peer()
                       Dim f = Queue(peer)
                       Dim list = ixbeDex.My.MyProject.Forms.RRliste
                       ' The file holds X and Y on separate lines; 300 and 200 are what the first
                       ' open must use.
                       Dim place As String = UI.Pfad.Replace("\", "/") & "iQMRRliste.txt"
                       File.WriteAllLines(place, {"300", "200"})
                       ' Docking off, so the list opens at the saved place, not beside the form.
                       f.Docking = False
                       Try
                           Assert.True(ServeQueue(f, 10, Function() peer.Has("Desk1")), "connect")
                           peer.Send("iQM:70011+49301111", "iQM:70013", "iQM:70021+49302222", "iQM:70023done",
                                     "iQM:70031+49303333", "iQM:70033", "iQM:7000003")
                           ' Rows 1 and 3 carry a number and no status, and row 2 is "done", so
                           ' two are open: "02". The last line sets start row 3, which puts
                           ' "+49303333" first in the list.
                           Assert.True(UI.Pump(5, Function() f.iQMablist.Text = "02"))
                           Dim seen As New HashSet(Of Color)
                           ' The condition is polled and collects each colour seen, so it passes
                           ' once the button has shown both blink colours.
                           Assert.True(UI.Pump(5, Function()
                                                      seen.Add(f.iQMLIst.BackColor)
                                                      Return seen.Contains(Color.Red) AndAlso seen.Contains(Color.DimGray)
                                                  End Function), "blinks")
                           Assert.True(ServeQueue(f, 5, Function() peer.Has("01SendData03")), "keep-alive")
                           f.iQMLIst.PerformClick()
                           Assert.True(list.Visible)
                           ' The saved 300 and 200 from the file.
                           Assert.Equal(New Point(300, 200), list.Location)
                           Assert.Equal(Color.GreenYellow, f.iQMlistLed.BackColor)
                           Assert.True(UI.Pump(3, Function() peer.Has("70SendRecallList")), "list asked")
                           Assert.Equal("+49303333", list.ListView1.Items(0).Text)
                           list.Location = New Point(350, 250)
                           f.iQMLIst.PerformClick()
                           Assert.False(list.Visible)
                           ' Closing the list writes its new place back to the file. Lines are
                           ' trimmed so spaces around the numbers do not fail the check.
                           Assert.Equal({"350", "250"}, File.ReadAllLines(place).Select(Function(l) l.Trim()).ToArray())
                           f.Docking = True
                           f.iQMLIst.PerformClick()
                           ' Docked, the list's left edge meets the form's right edge at the same
                           ' top. For example, a form at (100, 50) that is 800 wide puts it at
                           ' (900, 50).
                           Assert.Equal(New Point(f.Location.X + f.Width, f.Location.Y), list.Location)
                           f.iQMLIst.PerformClick()
                       Finally
                           ' Reset before CloseQueue, so the next test sees Docking off.
                           f.Docking = False
                           CloseQueue(f, peer)
                       End Try
                   End Using
               End Sub)
    End Sub

    ''' <summary>
    ''' The ring runs from the start row downward and wraps past row 1 to row 20: 2, 1, 20, 19, … 4,
    ''' 3. So B, A, T, S come first and the empty row 3 comes last, at index 19. A, S and T are
    ''' open, giving "03".
    ''' </summary>
    <Fact>
    Sub RecallRowsGoToTheListInRingOrderAndOpenOnesAreCounted()
        UI.Run(Sub()
                   Using peer As New Peer()
                       Dim f = Queue(peer)
                       Dim items = ixbeDex.My.MyProject.Forms.RRliste.ListView1.Items
                       Try
                           Assert.True(ServeQueue(f, 10, Function() peer.Has("Desk1")), "connect")
                           ' Row 1 open, row 2 done, row 3 empty, rows 19 and 20 open; start row 2.
                           peer.Send("iQM:70011A", "iQM:70013", "iQM:70021B", "iQM:70023done", "iQM:70031", "iQM:70033",
                                     "iQM:70191S", "iQM:70193", "iQM:70201T", "iQM:70203", "iQM:7000002")
                           ' Waiting on all three values together ensures the whole batch,
                           ' including the start-row line, has been applied before the order is
                           ' checked.
                           Assert.True(UI.Pump(5, Function() f.iQMablist.Text = "03" AndAlso items.Count = 20 AndAlso items(0).Text = "B"))
                           Assert.Equal({"B", "A", "T", "S"}, Enumerable.Range(0, 4).Select(Function(i) items(i).Text).ToArray())
                           ' Sub-item 2 holds the status text of the row.
                           Assert.Equal("done", items(0).SubItems(2).Text)
                           Assert.Equal("", items(19).Text)
                           Assert.Equal("03", f.iQMLIst.Tag)
                           ' The server closes the link: the listener alone sees it.
                           f.iQMEnabled = False
                           peer.Dispose()
                           Assert.True(UI.Pump(3, Function() Not f.iQMLinkOK), "link lost")
                       Finally
                           CloseQueue(f, peer)
                       End Try
                   End Using
               End Sub)
    End Sub

    ''' <summary>
    ''' A failed queue connect sets the queue status text and leaves PingBoolean, which belongs to
    ''' the recorder link, as it was.
    ''' </summary>
    <Fact>
    Sub QueueLinkFailureClearsOnlyItsOwnFlags()
        UI.Run(Sub()
                   ' A port that was just freed and that nothing listens on, so the connect is
                   ' refused.
                   Dim free As New TcpListener(IPAddress.Loopback, 0)
                   free.Start()
                   Dim closed As String = CType(free.LocalEndpoint, IPEndPoint).Port.ToString()
                   free.Stop()
                   Dim f = UI.Main()
                   Konfig.iSSIPadr.Text = "127.0.0.1"
                   Konfig.iSSPort.Text = closed
                   f.iQMLinkOK = False
                   ' iQMPingBoolean True, as if the queue server answered its ping, so the served
                   ' tick goes on to try the connect.
                   f.iQMPingBoolean = True
                   f.PingBoolean = True      ' the recorder reachable, as its own ping found
                   f.iQMEnabled = True
                   Try
                       Assert.True(ServeQueue(f, 5, Function() f.SysStatus.Text = "Link to iQM fails"))
                       Assert.True(f.PingBoolean)
                   Finally
                       ' Both flags are cleared, so later tests do not inherit a served queue link
                       ' or a reachable recorder.
                       f.iQMEnabled = False
                       f.PingBoolean = False
                   End Try
               End Sub)
    End Sub

    ''' <summary>
    ''' HTTP GET paths beginning "/IPL" on the remote-control port carry the same verbs as the
    ''' recorder link. A TRAC naming a .PCAP plays the .wav of the same base name once that exists.
    ''' </summary>
    <Fact>
    Sub RemoteControlPlaysTheNamedTrackAndWorksThePlayer()
        UI.Run(Sub()
                   Dim f = UI.Main()
                   Dim mode As Boolean = f.JustPlayer
                   Konfig.PlStorePath.Text = Store()
                   f.StoreRoot = Konfig.PlStorePath.Text
                   f.AFilter.Text = ""
                   f.MoreUser.Visible = False
                   Dim state = Function() CInt(f.MediaPlayer1.playState)
                   Dim port As Integer = Remote(f)
                   Try
                       Command(port, "GET /IPLTRAC2024_05_14_0930_4711.I.200.wav HTTP/1.1")
                       Assert.True(UI.Pump(5, Function() state() = 3), "TRAC")
                       Assert.EndsWith("2024_05_14_0930_4711.I.200.wav", f.MediaPlayer1.URL)
                       Command(port, "GET /IPLPAUS HTTP/1.1")
                       Assert.True(UI.Pump(5, Function() state() = 2), "PAUS")
                       Command(port, "GET /IPLPLAY HTTP/1.1")
                       Assert.True(UI.Pump(5, Function() state() = 3), "PLAY")
                       Command(port, "GET /IPLSTOP HTTP/1.1")
                       Assert.True(UI.Pump(5, Function() state() = 1), "STOP")
                       Command(port, "GET /IPLEJEC HTTP/1.1")
                       Assert.True(UI.Pump(5, Function() f.NotifyIcon1.Text.EndsWith("No Track")), "EJEC")
                       ' A capture that was converted already plays from its wav.
                       Command(port, "GET /IPLTRAC2024_05_15_1012_4712.O.201.PCAP HTTP/1.1")
                       Assert.True(UI.Pump(5, Function() state() = 3 AndAlso f.MediaPlayer1.URL.EndsWith("2024_05_15_1012_4712.O.201.wav")), "PCAP")
                   Finally
                       ' The private adapter closes before playback stops and the mode is
                       ' restored, so no remote listener outlives the test.
                       CloseRemote(f)
                       f.ButStop.PerformClick()
                       f.JustPlayer = mode
                   End Try
               End Sub)
    End Sub

    ''' <summary>
    ''' Two PAUS lines on one connection pause only once, and playback stays paused 2.5 s later. A
    ''' single PAUS on a new connection then resumes play, so PAUS toggles.
    ''' </summary>
    <Fact>
    Sub RemoteCommandRepeatedTwiceInARowActsOnce()
        UI.Run(Sub()
                   Dim f = UI.Main()
                   Dim mode As Boolean = f.JustPlayer
                   Konfig.PlStorePath.Text = Store()
                   f.StoreRoot = Konfig.PlStorePath.Text
                   f.AFilter.Text = ""
                   f.MoreUser.Visible = False
                   Dim state = Function() CInt(f.MediaPlayer1.playState)
                   Dim port As Integer = Remote(f)
                   Try
                       Command(port, "GET /IPLTRAC2024_05_15_1012_4712.O.201.wav HTTP/1.1")
                       Assert.True(UI.Pump(5, Function() state() = 3), "TRAC")
                       Command(port, "GET /IPLPAUS HTTP/1.1", "GET /IPLPAUS HTTP/1.1")
                       Assert.True(UI.Pump(5, Function() state() = 2), "PAUS")
                       ' Waits past the point where a late-handled second PAUS would have resumed
                       ' playback.
                       UI.Pump(2.5)
                       Assert.Equal(2, state())
                       Command(port, "GET /IPLPAUS HTTP/1.1")
                       Assert.True(UI.Pump(5, Function() state() = 3), "third PAUS")
                   Finally
                       CloseRemote(f)
                       f.ButStop.PerformClick()
                       f.JustPlayer = mode
                   End Try
               End Sub)
    End Sub
    ''' <summary>
    ''' Runs a separate server process over the store and drives the player-server mode: password
    ''' check, period list, recording list, file fetch with its detail requests, a double-click, a
    ''' recording missing on the server, and loss of the link.
    ''' </summary>
    <Fact>
    Sub PlayerServerModeTakesPeriodsRecordingsDetailsAndContentFromTheServer()
        UI.Run(Sub()
                   Dim f = UI.Main()
                   Dim log As New List(Of String)
                   Dim p As New Process() With {.StartInfo = New ProcessStartInfo(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../../stubs/bin/LinkServers.exe"),
                                                                                   "-srv 0 """ & Store() & """ spw") With {.UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardInput = True}}
                   ' Output lines arrive on a pool thread, so the log is filled and read under a
                   ' lock. A Nothing line marks the end of the stream and is skipped.
                   AddHandler p.OutputDataReceived, Sub(o, e)
                                                        SyncLock log
                                                            If e.Data IsNot Nothing Then log.Add(e.Data)
                                                        End SyncLock
                                                    End Sub
                   Dim has = Function(t As String)
                                 SyncLock log
                                     Return log.Any(Function(l) l.Contains(t))
                                 End SyncLock
                             End Function
                   p.Start()
                   ' OutputDataReceived fires only after BeginOutputReadLine.
                   p.BeginOutputReadLine()
                   Dim mode As Boolean = f.JustPlayer, root As String = f.StoreRoot
                   Try
                       Assert.True(UI.Pump(10, Function() has("listening")))
                       ' Takes the port from the text after the last colon of the first output
                       ' line, which is the line that contains "listening".
                       Dim port As String = log(0).Substring(log(0).LastIndexOf(":") + 1)
                       ' As setup_lesen and Start_up set them for HttpServer on.
                       Konfig.HttpServer.Checked = True
                       Konfig.PlStorePath.Text = "\"
                       Konfig.IPserver.Text = "127.0.0.1"
                       Konfig.PortServer.Text = port
                       f.rEnabled = True
                       f.BeAslave = True
                       f.HttpPassword = f.AESver("spw")
                       ' Fetched files land under MySHD, so the played URL must start with it.
                       f.StoreRoot = f.MySHD
                       f.HttpView = True
                       f.rLinkOK = False
                       f.rKeepAlive = 5
                       Assert.True(UI.Pump(10, Function() has("player server: connected")), "connect")
                       ' Empty filters and the all-directions setting list both recordings of the
                       ' period.
                       f.AFilter.Text = "" : f.BFilter.Text = "" : f.TagFilter.Text = "" : f.IOdir = "*" : f.formatTyp = 0
                       f.Normlist.PerformClick()
                       ' Normlist switches the list view; a second click is made only if the first
                       ' did not leave the directory view on.
                       If Not f.showDirflag Then f.Normlist.PerformClick()
                       Assert.True(has("password fits"))
                       Assert.Contains("2024_05", f.Period.Items.Cast(Of Object).Select(Function(i) i.ToString()))
                       f.Period.SelectedIndex = f.Period.Items.IndexOf("2024_05")
                       Assert.True(UI.Pump(5, Function() f.MainLog.Items.Count = 2), "recordings")
                       f.LBschoen.SetSelected(0, True)
                       f.ButPlay.PerformClick()
                       Assert.True(UI.Pump(10, Function() CInt(f.MediaPlayer1.playState) = 3), "plays")
                       Assert.StartsWith(f.MySHD, f.MediaPlayer1.URL)
                       ' 16044 bytes, the full header and data written by Store, so the whole file
                       ' arrived, not only part of it.
                       Assert.Equal(16044, New FileInfo(f.MediaPlayer1.URL.Replace("\", "/")).Length)
                       ' Playing asks the server for the recording's details, including an SX
                       ' request for the .xml of the same name.
                       Assert.True(has("Player:SI2024_05_14_0930_4711.I.200.wav") AndAlso has("Player:SX2024_05_14_0930_4711.I.200.xml"), "details")
                       Assert.Equal("16", f.FDim.Text)
                       ' A double-click on row 1 plays row 1, and asks for no details of row 0.
                       f.EE.PerformClick()
                       f.LBschoen.ClearSelected()
                       f.LBschoen.SetSelected(1, True)
                       SyncLock log
                           ' Cleared, so a detail request for row 0 made from here on would show
                           ' up in the check below.
                           log.Clear()
                       End SyncLock
                       ' Called directly to stand for the first click of the double-click, as the
                       ' list would raise it.
                       f.LBschoen_SelectedIndexChanged(f.LBschoen, EventArgs.Empty) ' the first click on the selected row
                       ' OnDoubleClick is protected on Control, so it is invoked by reflection to
                       ' raise the list's DoubleClick event.
                       GetType(Control).GetMethod("OnDoubleClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(f.LBschoen, {EventArgs.Empty})
                       Assert.True(UI.Pump(10, Function() f.MediaPlayer1.URL.EndsWith("2024_05_15_1012_4712.O.201.wav")), "row 1 plays")
                       Assert.False(has("Player:SI2024_05_14_0930_4711.I.200.wav"))
                       ' A recording gone from the server: its answer ends the wait for the file.
                       f.EE.PerformClick()
                       ' The file leaves the server's store, and an empty local copy is left in
                       ' its place, so playing has to ask the server with SF.
                       File.Delete(Path.Combine(UI.Home, "linkstore", "2024_05", "2024_05_14_0930_4711.I.200.wav"))
                       File.WriteAllBytes(f.MySHD.Replace("\", "/") & "2024_05_14_0930_4711.I.200.wav", {})
                       f.LBschoen.ClearSelected()
                       f.LBschoen.SetSelected(0, True)
                       f.ButPlay.PerformClick()
                       Assert.True(has("Player:SF2024_05_14_0930_4711.I.200.wav"))
                       ' The server's answer that the file is missing clears FileTrans, so nothing
                       ' keeps waiting for the transfer.
                       Assert.False(f.FileTrans)
                       ' The server goes away: the listener alone sees the closed link.
                       f.rEnabled = False
                       p.Kill()
                       Assert.True(UI.Pump(3, Function() Not f.rLinkOK), "link lost")
                   Finally
                       f.ButStop.PerformClick()
                       f.rEnabled = False
                       If Not p.HasExited Then p.Kill()
                       ' Polled keep-alives over the dead link until the failed send clears
                       ' rLinkOK or 3 s pass.
                       UI.Pump(3, Function()
                                      f.rSendToServer("Player:KA")
                                      Return Not f.rLinkOK
                                  End Function)
                       Konfig.HttpServer.Checked = False
                       f.BeAslave = False
                       f.HttpView = False
                       f.StoreRoot = root
                       f.JustPlayer = mode
                   End Try
               End Sub)
    End Sub

    ''' <summary>
    ''' An unreachable server sets the link-failure status with the link still down. A server that
    ''' reads a file request and never answers ends the wait by timeout, and a link that closes
    ''' mid-answer clears HttpJob.
    ''' </summary>
    <Fact>
    Sub PlayerServerThatFailsLeavesNoLinkUpAndNoWait()
        UI.Run(Sub()
                   Using peer As New Peer()
                       Dim f = UI.Main()
                       Dim name As String = "2024_05_20_0800_4713.I.202.wav"
                       Konfig.HttpServer.Checked = True
                       ' Names under the .invalid domain never resolve, so the ping gets no
                       ' answer.
                       Konfig.IPserver.Text = "ping.invalid"   ' no answer to the ping
                       Konfig.PortServer.Text = peer.Port
                       f.doNotPing = False
                       f.rLinkOK = False
                       ' As if the last ping had answered, so the timer tries the link and sees it
                       ' fail.
                       f.rPingBoolean = True               ' as the ping just before found it
                       f.rKeepAlive = 3
                       f.rEnabled = True
                       Try
                           Assert.True(UI.Pump(5, Function() f.SysStatus.Text = "Link to Record Server fails"))
                           Assert.False(f.rLinkOK)
                           ' A server that takes the file request and never answers: the timeout ends the wait.
                           Konfig.IPserver.Text = "127.0.0.1"
                           f.rKeepAlive = 5
                           Assert.True(UI.Pump(10, Function() peer.Connects = 1 AndAlso f.rLinkOK), "connect")
                           ' Disabled once connected, so the timer does not touch the link while
                           ' the requests below run on this thread.
                           f.rEnabled = False
                           ' An empty local file under MySHD with the requested name, as the
                           ' earlier test leaves before an SF request.
                           File.WriteAllBytes(f.MySHD.Replace("\", "/") & name, {})
                           ' Blocks until its timeout, since the peer never answers. That the call
                           ' returns at all, with FileTrans False, is what this step checks.
                           f.Http_Anfrage("SF", name)
                           Assert.True(peer.Has("Player:SF" & name))
                           Assert.False(f.FileTrans)
                           ' The link drops in the middle of an answer: the wait ends with it.
                           Dim answer As New Thread(Sub()
                                                        SpinWait.SpinUntil(Function() peer.Has("Player:SI" & name), 5000)
                                                        peer.Send("iREC:SI" & "0".PadRight(10) & "2024-05-20 08:00:00 ".PadRight(20) & "2024-05-20 08:00:00 " & name)
                                                        Thread.Sleep(300)
                                                        peer.Drop()
                                                    End Sub)
                           answer.Start()
                           f.Http_Anfrage("SI", name)
                           Assert.False(f.HttpJob)
                           ' Joined before Finally disposes the peer, so Send and Drop never meet
                           ' a closed listener.
                           answer.Join()
                       Finally
                           f.rEnabled = False
                           peer.Dispose()
                           ' Waits until the link flag has dropped, so the next test starts with
                           ' no player-server link.
                           UI.Pump(3, Function() Not f.rLinkOK)
                           File.Delete(f.MySHD.Replace("\", "/") & name)
                           Konfig.HttpServer.Checked = False
                       End Try
                   End Using
               End Sub)
    End Sub
End Class
