' Stand-in for the three servers that the player links to over plain TCP lines, none of which can
' be had here: the call recorder (Konfig Recorder: RECIPadr, RECPort), the player server (Konfig
' Player: HttpServer, IPserver, PortServer, PSpassword) and the queue server iQM (Konfig iQM:
' iSSIPadr, iSSPort, CN). It listens on 127.0.0.1 on the ports given on its command line:
'
'   mono LinkServers.exe [-rec PORT] [-srv PORT STOREFOLDER PASSWORD] [-iqm PORT RECALLFILE]
'
' Port 0 takes a free port; each server prints "<name> listening on 127.0.0.1:<port>".
' Recorder: logs every line it gets, sends its status "iREC:00..." every second (position 9 "N"
'   = fine, 10-12 channels recording, 28 "T" while recording) and passes on each line typed on
'   standard input (TRAC:<PlayerName>!<file>, PLAY, STOP, EJEC, PAUS, iREC:01<error> ...). A typed
'   "iREC:00..." line becomes the status sent every second from then on (so a fault stays), and
'   "REC <n>" sets the number of channels recording.
' Player server: serves the YYYY_MM folders of STOREFOLDER (SL, SD, SI, SX, SF), checks the
'   password of SP against PASSWORD and logs TN, TL and TA. Each answer but SF ends with iREC:ED.
' Queue server: RECALLFILE holds one recall per line, four columns separated by ";" (an open
'   recall has column 1 and no column 3). The rows fill the ring slots 1-20 in file order, the last
'   row is the start row. On "70SendRecallList", and on "01SendData<NN>" when NN is not the start
'   row, it sends "iQM:70000<start>" and "iQM:70<row><col><value>" for every row and column.
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Security.Cryptography
Imports System.Text
Imports System.Threading

Module LinkServers
    Private ReadOnly recorders As New List(Of StreamWriter)
    Private recStatus As String = ""
    Private store, password, recallFile As String

    Sub Main(args As String())
        Dim i As Integer = 0
        Try
            While i < args.Length
                Select Case args(i)
                    Case "-rec"
                        SetRecording(0)
                        Listen("recorder", CInt(args(i + 1)), AddressOf Recorder)
                        Dim status As New Thread(AddressOf SendStatus) With {.IsBackground = True}
                        status.Start()
                        i += 2
                    Case "-srv"
                        store = args(i + 2)
                        password = args(i + 3)
                        Listen("player server", CInt(args(i + 1)), AddressOf PlayerServer)
                        i += 4
                    Case "-iqm"
                        recallFile = args(i + 2)
                        Listen("queue server", CInt(args(i + 1)), AddressOf QueueServer)
                        i += 3
                    Case Else
                        Throw New ArgumentException(args(i))
                End Select
            End While
        Catch ex As Exception
            Console.Error.WriteLine("usage: LinkServers [-rec PORT] [-srv PORT STOREFOLDER PASSWORD] [-iqm PORT RECALLFILE]")
            Environment.Exit(1)
        End Try
        Dim line As String = Console.ReadLine()
        While line IsNot Nothing
            If line.StartsWith("REC ") Then
                SetRecording(Val(Mid(line, 5)))
            Else
                If line.StartsWith("iREC:00") Then recStatus = line
                SendToRecorders(line)
            End If
            line = Console.ReadLine()
        End While
        Thread.Sleep(Timeout.Infinite)   ' standard input closed: go on serving
    End Sub

    Private Sub Listen(name As String, port As Integer, serve As Action(Of TcpClient))
        Dim server As New TcpListener(IPAddress.Loopback, port)
        server.Start()
        Console.WriteLine(name & " listening on 127.0.0.1:" & CType(server.LocalEndpoint, IPEndPoint).Port)
        Dim accept As New Thread(Sub()
                                     Do
                                         Dim client As TcpClient = server.AcceptTcpClient()
                                         Console.WriteLine(name & ": connected")
                                         Dim t As New Thread(Sub()
                                                                 Try
                                                                     serve(client)
                                                                 Catch ex As Exception
                                                                 End Try
                                                                 client.Close()
                                                                 Console.WriteLine(name & ": disconnected")
                                                             End Sub) With {.IsBackground = True}
                                         t.Start()
                                     Loop
                                 End Sub) With {.IsBackground = True}
        accept.Start()
    End Sub

    Private Function Writer(client As TcpClient) As StreamWriter
        Return New StreamWriter(client.GetStream(), New UTF8Encoding(False)) With {.AutoFlush = True, .NewLine = vbCrLf}
    End Function

    ' ---------------------------------------------------------------- recorder
    Private Sub SetRecording(channels As Integer)
        ' 1-7 "iREC:00", 8 "0", 9 "N" fine, 10-12 channels recording, 13-19 channels in all,
        ' 20-23 channels free, 24-27 "0000", 28 "T" while recording.
        recStatus = "iREC:000N" & channels.ToString("000") & (8).ToString("0000000") &
                    Math.Max(0, 8 - channels).ToString("0000") & "0000" & If(channels > 0, "T", "F")
        Console.WriteLine("recorder: status " & recStatus)
    End Sub

    Private Sub SendToRecorders(line As String)
        SyncLock recorders
            For Each w In recorders.ToArray()
                Try
                    w.WriteLine(line)
                Catch ex As Exception
                    recorders.Remove(w)
                End Try
            Next
        End SyncLock
    End Sub

    Private Sub SendStatus()
        Do
            Thread.Sleep(1000)
            SendToRecorders(recStatus)
        Loop
    End Sub

    Private Sub Recorder(client As TcpClient)
        Dim w As StreamWriter = Writer(client)
        SyncLock recorders
            recorders.Add(w)
        End SyncLock
        Dim r As New StreamReader(client.GetStream())
        Dim line As String = r.ReadLine()
        While line IsNot Nothing
            Console.WriteLine("recorder < " & line)
            line = r.ReadLine()
        End While
        SyncLock recorders
            recorders.Remove(w)
        End SyncLock
    End Sub

    ' ---------------------------------------------------------------- player server
    Private Sub PlayerServer(client As TcpClient)
        Dim w As StreamWriter = Writer(client)
        Dim r As New StreamReader(client.GetStream())
        Dim line As String = r.ReadLine()
        While line IsNot Nothing
            If line.StartsWith("Player:SP") Then Console.WriteLine("player server < Player:SP...") Else Console.WriteLine("player server < " & line)
            If line.StartsWith("Player:") Then
                Dim param As String = Mid(line, 10)
                Select Case Mid(line, 8, 2)
                    Case "SP"
                        If PasswordFits(param) Then
                            Console.WriteLine("player server: password fits")
                        Else
                            Console.WriteLine("player server: wrong password")
                            w.WriteLine("iREC:SPNOK")
                        End If
                        w.WriteLine("iREC:ED")
                    Case "SL"
                        If Directory.Exists(store) Then
                            For Each d In Directory.GetDirectories(store, "????_??").OrderBy(Function(x) x)
                                w.WriteLine("iREC:SL" & Path.GetFileName(d))
                            Next
                        End If
                        w.WriteLine("iREC:ED")
                    Case "SD"
                        Dim folder As String = Path.Combine(store, Left(param, 7))
                        If Directory.Exists(folder) Then
                            For Each f In Directory.GetFiles(folder, param).OrderBy(Function(x) x)
                                Select Case Path.GetExtension(f).ToLower()
                                    Case ".wav", ".mp3", ".pcap"
                                        w.WriteLine("iREC:SD" & Path.GetFileName(f))
                                End Select
                            Next
                        End If
                        w.WriteLine("iREC:ED")
                    Case "SI"
                        Dim f As String = Recording(param)
                        If File.Exists(f) Then
                            Dim fi As New FileInfo(f)
                            w.WriteLine("iREC:SI" & fi.Length.ToString().PadRight(10) &
                                        fi.LastWriteTime.ToString("yyyy-MM-dd HH:mm:ss").PadRight(20) &
                                        fi.CreationTime.ToString("yyyy-MM-dd HH:mm:ss").PadRight(20) & fi.Name)
                        End If
                        w.WriteLine("iREC:ED")
                    Case "SX"
                        Dim f As String = Recording(param)
                        If File.Exists(f) Then w.WriteLine("iREC:SX" & param & File.ReadAllText(f).Replace(vbCr, "").Replace(vbLf, ""))
                        w.WriteLine("iREC:ED")
                    Case "SF"
                        Dim f As String = Recording(param)
                        If File.Exists(f) Then
                            w.WriteLine(Convert.ToBase64String(File.ReadAllBytes(f)))
                        Else
                            w.WriteLine("iREC:SF" & param & " not found")
                        End If
                End Select
            End If
            line = r.ReadLine()
        End While
    End Sub

    ''' <summary>The file of a recording: STOREFOLDER/YYYY_MM/name, the period from the name.</summary>
    Private Function Recording(name As String) As String
        If name = "" OrElse name.Contains("/") OrElse name.Contains("\") OrElse name.Contains("..") Then Return ""
        Return Path.Combine(store, Left(name, 7), name)
    End Function

    ''' <summary>The player sends its password encrypted as Form1.AESver does: base64 of a random IV
    ''' followed by the AES text. The given password is encrypted with that IV and compared; nothing
    ''' is decrypted.</summary>
    Private Function PasswordFits(sent As String) As Boolean
        Try
            Dim data As Byte() = Convert.FromBase64String(sent)
            If data.Length < 32 Then Return False
            Using aes As New RijndaelManaged(), md5 As New MD5CryptoServiceProvider()
                aes.Key = md5.ComputeHash(Encoding.UTF8.GetBytes("<MASTER_KEY>"))
                aes.IV = data.Take(16).ToArray()
                Dim plain As Byte() = Encoding.UTF8.GetBytes(password)
                Dim mine As Byte() = aes.CreateEncryptor().TransformFinalBlock(plain, 0, plain.Length)
                Return mine.SequenceEqual(data.Skip(16))
            End Using
        Catch ex As Exception
            Return False
        End Try
    End Function

    ' ---------------------------------------------------------------- queue server
    Private Sub QueueServer(client As TcpClient)
        Dim w As StreamWriter = Writer(client)
        Dim r As New StreamReader(client.GetStream())
        Dim line As String = r.ReadLine()
        While line IsNot Nothing
            Console.WriteLine("queue server < " & line)
            Dim rows As List(Of String()) = Recalls()
            Dim start As Integer = If(rows.Count = 0, 0, (rows.Count - 1) Mod 20 + 1)
            If line = "70SendRecallList" OrElse (line.StartsWith("01SendData") AndAlso Val(Mid(line, 11)) <> start) Then
                For k As Integer = 0 To rows.Count - 1
                    For c As Integer = 1 To 4
                        w.WriteLine("iQM:70" & (k Mod 20 + 1).ToString("00") & c & rows(k)(c - 1))
                    Next
                Next
                w.WriteLine("iQM:70000" & start.ToString("00"))
                Console.WriteLine("queue server: sent " & rows.Count & " recalls, start row " & start)
            End If
            line = r.ReadLine()
        End While
    End Sub

    Private Function Recalls() As List(Of String())
        Dim rows As New List(Of String())
        If File.Exists(recallFile) Then
            For Each l In File.ReadAllLines(recallFile)
                If l.Trim() = "" Then Continue For
                Dim f As String() = (l & ";;;").Split(";"c)
                rows.Add({f(0).Trim(), f(1).Trim(), f(2).Trim(), f(3).Trim()})
            Next
        End If
        Return rows
    End Function
End Module
