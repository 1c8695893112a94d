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
        Private ReadOnly listener As New TcpListener(IPAddress.Loopback, 0)
        Private ReadOnly got As New List(Of String)
        Private client As TcpClient
        Friend Connects As Integer

        Sub New()
            listener.Start()
            Dim t As New Thread(AddressOf Serve) With {.IsBackground = True}
            t.Start()
        End Sub

        ReadOnly Property Port As String
            Get
                Return CType(listener.LocalEndpoint, IPEndPoint).Port.ToString()
            End Get
        End Property

        Private Sub Serve()
            Try
                Do
                    Dim c As TcpClient = listener.AcceptTcpClient()
                    client = c
                    Interlocked.Increment(Connects)
                    Dim t As New Thread(Sub()
                                            Try
                                                Dim r As New StreamReader(c.GetStream())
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
                Return got.Any(Function(l) l.StartsWith(start))
            End SyncLock
        End Function

        Sub Send(ParamArray lines As String())
            Dim w As New StreamWriter(client.GetStream()) With {.NewLine = vbCrLf}
            For Each l In lines
                w.WriteLine(l)
            Next
            w.Flush()
        End Sub

        ''' <summary>Drops the connection, as a server that goes away.</summary>
        Sub Drop()
            client.Close()
        End Sub

        Sub Dispose() Implements IDisposable.Dispose
            listener.Stop()
            If client IsNot Nothing Then client.Close()
        End Sub
    End Class

    Private Shared ReadOnly Property Konfig As ixbeDex.Konfig
        Get
            Return ixbeDex.My.MyProject.Forms.Konfig
        End Get
    End Property

    ''' <summary>A store folder with two recordings of May 2024 (WAV, 1 s each).</summary>
    Private Shared Function Store() As String
        Dim s As String = Path.Combine(UI.Home, "linkstore") & "/"
        Directory.CreateDirectory(s & "2024_05")
        For Each n In {"2024_05_14_0930_4711.I.200.wav", "2024_05_15_1012_4712.O.201.wav"}
            Using w As New BinaryWriter(File.Create(s & "2024_05/" & n))
                w.Write("RIFF".ToCharArray()) : w.Write(36 + 16000) : w.Write("WAVEfmt ".ToCharArray())
                w.Write(16) : w.Write(CShort(1)) : w.Write(CShort(1)) : w.Write(8000) : w.Write(16000)
                w.Write(CShort(2)) : w.Write(CShort(16)) : w.Write("data".ToCharArray()) : w.Write(16000)
                For i As Integer = 0 To 7999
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
        Konfig.PlayerName.Text = "Lobby"
        Konfig.RECIPadr.Text = "127.0.0.1"
        Konfig.RECPort.Text = peer.Port
        Konfig.AutoRecon.Checked = True
        f.RecorderPassword = f.AESver("rpw")
        f.NoRecCred = False
        f.LinkOK = False
        f.RecEneabled = True
        Return f
    End Function

    ''' <summary>Lets the 1 s timer serve the recorder link on its next tick (it serves it on every
    ''' 11th) until the condition holds.</summary>
    Private Shared Function Serve(f As ixbeDex.Form1, seconds As Double, condition As Func(Of Boolean)) As Boolean
        Dim until As Date = Date.Now.AddSeconds(seconds)
        Do
            f.RecKeepAlive = 10
            If UI.Pump(1.1, condition) Then Return True
        Loop While Date.Now < until
        Return False
    End Function

    ''' <summary>Ends the link as the program finds a lost one: its keep-alive fails.</summary>
    Private Shared Sub Close(f As ixbeDex.Form1, peer As Peer)
        f.RecEneabled = False
        peer.Dispose()
        UI.Pump(3, Function()
                       f.SendToServer("Player:KA")
                       Return Not f.LinkOK
                   End Function)
    End Sub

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
                           Dim mode As Boolean = f.JustPlayer
                           Konfig.PlStorePath.Text = Store()
                           f.JustPlayer = False
                           f.BrowseTrack("2024_05_14_0930_4711.I.200.wav")
                           f.MainLog.SetSelected(0, True)
                           Dim name As String = f.MainLog.SelectedItems(0).ToString()
                           f.UpdateBut.PerformClick()
                           f.JustPlayer = mode
                           Assert.True(UI.Pump(3, Function() peer.Has("Player:upd=" & name)), "update")
                       Finally
                           Close(f, peer)
                       End Try
                   End Using
               End Sub)
    End Sub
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

    <Fact>
    Sub RecorderTracPlaysTheNamedRecordingAndCommandsWorkThePlayer()
        UI.Run(Sub()
                   Using peer As New Peer()
                       Dim f = Recorder(peer)
                       Dim mode As Boolean = f.JustPlayer
                       Konfig.PlStorePath.Text = Store()
                       f.StoreRoot = Konfig.PlStorePath.Text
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
                           f.ButStop.PerformClick()
                           f.JustPlayer = mode
                           Close(f, peer)
                       End Try
                   End Using
               End Sub)
    End Sub

    <Fact>
    Sub RecorderLinkReconnectsOnlyAsAutoReconSays()
        UI.Run(Sub()
                   Using peer As New Peer()
                       Dim f = Recorder(peer)
                       Try
                           Assert.True(Serve(f, 15, Function() peer.Has("Player:SP")), "connect")
                           Konfig.AutoRecon.Checked = False
                           peer.Drop()
                           Assert.True(Serve(f, 8, Function() Not f.LinkOK), "link lost")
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
End Class
