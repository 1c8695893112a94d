Imports System
Imports System.IO.Ports
Imports System.IO
Imports System.Threading
Imports System.Net.Sockets
Imports System.Net.NetworkInformation
Imports System.Diagnostics
Imports System.Timers
Imports System.DirectoryServices
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes one line to the recorder link through streamw. RecLinkStatus is 2 after ReclinkDown,
    ''' so the first successful write after a drop sets it back to 1. That write also resets the
    ''' recorder UI once: it hides RECtry, clears RecMessage, and shows ExitRecorder only when
    ''' Konfig.StopRecorder is checked. A failed write marks the link down, so the next successful
    ''' send resets the UI again.
    ''' </summary>
    Public Sub SendToServer(ByVal SendMess As String)
        Try
            streamw.WriteLine(SendMess)
            streamw.Flush()
            If Not RecLinkStatus = 1 Then
                RecLinkStatus = 1
                RECtry.Visible = False
                RecMessage.Text = ""
                If Konfig.StopRecorder.Checked = True Then
                    ExitRecorder.Visible = True
                Else
                    ExitRecorder.Visible = False
                End If
            End If
        Catch ex As Exception

            LinkOK = False
            ReclinkDown()
        End Try
    End Sub
    ''' <summary>
    ''' Writes one line to the iQM link. Every call recolours the link LED: green-yellow when the
    ''' write succeeds and red when it throws. A failure only flags the link down; it does not
    ''' reconnect.
    ''' </summary>
    Public Sub iqmSendToServer(ByVal SendMess As String)
        '*******************************************************************
        ' Sending Messages to Server
        '*******************************************************************

        Try
            iQMstreamw.WriteLine(SendMess)
            iQMstreamw.Flush()
            iQMLinkLed.BackColor = Color.GreenYellow
            iQMLink.ForeColor = Color.White
        Catch ex As Exception
            iQMLinkOK = False
            iQMlinkDown()
            iQMLinkLed.BackColor = Color.Red
            iQMLink.ForeColor = Color.Red
        End Try

    End Sub

    ''' <summary>
    ''' Decides whether a connect attempt may go ahead. When doNotPing is set, it answers True
    ''' without any network traffic. Otherwise it pings Konfig.IPserver if HttpServer is checked, or
    ''' Konfig.RECIPadr if not, waiting up to 1500 ms. Any exception, such as unusable host text,
    ''' gives False.
    ''' </summary>
    Public Function checkServer()
        '*******************************************************************
        ' Ping to pelvovo Player Server
        Try
            If doNotPing = True Then
                Return True
            End If
            If Konfig.HttpServer.Checked = True Then
                If My.Computer.Network.Ping(Konfig.IPserver.Text, 1500) = True Then
                    Return True
                End If
                Return False

            Else
                If My.Computer.Network.Ping(Konfig.RECIPadr.Text, 1500) = True Then
                    Return True
                End If
                Return False

            End If
        Catch ex As Exception
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Connects the r link to Konfig.IPserver on Konfig.PortServer and uses checkServer as its
    ''' gate. If the link was already flagged down, rlinkDown runs first to show SRVtry in red.
    ''' rLinkOK is then set True in advance, and every failure path below sets it back to False.
    ''' </summary>
    Private Sub rServerConnect()
        '*******************************************************************
        ' Establish link Player Server
        '*******************************************************************
        If rLinkOK = False Then
            rlinkDown()
        End If
        rLinkOK = True
        Try
            If checkServer() = True Then

                Me.Cursor = Cursors.WaitCursor
                ' Val turns port text that is not numeric into 0, so Connect then fails and the
                ' Catch block handles it.
                rclient.Connect(Konfig.IPserver.Text, Val(Konfig.PortServer.Text))
                If rclient.Connected Then
                    rstream = rclient.GetStream()
                    rstreamw = New StreamWriter(rstream)
                    rstreamr = New StreamReader(rstream)
                    ' rWarschonmal records that the reader, writer and stream exist, which the
                    ' cleanup in the Catch block depends on.
                    rWarschonmal = True

                    ' The identifying line "PlayerName - OwnTCP - myGUI" is sent only while fewer
                    ' than five listener slots have been used.
                    If rThreadcnt < 5 Then
                        rstreamw.WriteLine(Konfig.PlayerName.Text & " - " & Konfig.OwnTCP.Text & " - " & myGUI)
                        rstreamw.Flush()
                    End If
                    ' A Thread object can be started only once, so each successful connect starts
                    ' the thread in slot rThreadcnt. The counter moves on only when that thread is
                    ' actually started. Example: after two drops rThreadcnt is 2, so rt3 starts
                    ' and the counter becomes 3.
                    Select Case rThreadcnt
                        Case 0
                            If rt.ThreadState <> Threading.ThreadState.Stopped Then
                                rt.Start()
                                rThreadcnt = 1
                            End If
                        Case 1
                            If rt2.ThreadState <> Threading.ThreadState.Stopped Then
                                rt2.Start()
                                rThreadcnt += 1
                            End If
                        Case 2
                            If rt3.ThreadState <> Threading.ThreadState.Stopped Then
                                rt3.Start()
                                rThreadcnt += 1
                            End If
                        Case 3
                            If rt4.ThreadState <> Threading.ThreadState.Stopped Then
                                rt4.Start()
                                rThreadcnt += 1
                            End If
                        Case 4
                            If rt5.ThreadState <> Threading.ThreadState.Stopped Then
                                rt5.Start()
                                rThreadcnt += 1
                            End If
                        ' Once all five slots are used (counter 5), the connection is refused: the
                        ' link is flagged down and rEnabled is cleared.
                        Case Else
                            'Limitation
                            rlinkDown()
                            rLinkOK = False
                            rEnabled = False

                    End Select
                Else
                    rlinkDown()
                End If
            Else
                ' Reached when checkServer answers False; no connect is tried.
                SysStatus.Text = "Link to Record Server fails"
                rLinkOK = False
            End If

            Me.Cursor = Cursors.Default
        Catch ex As Exception
            ' Restores the cursor first, because the exception may come from Connect, after the
            ' wait cursor was set.
            Me.Cursor = Cursors.Default
            SysStatus.Text = "Link to Record Server fails"
            rPingBoolean = False
            ' Closes the reader, writer, stream and client only if an earlier connect created them
            ' and the client is no longer connected. Clearing rWarschonmal keeps the close from
            ' running twice.
            If Not rclient.Connected Then
                If rWarschonmal = True Then
                    rstreamr.Close()
                    rstreamw.Flush()
                    rstreamw.Close()
                    rstream.Close()
                    rclient.Close()
                    rWarschonmal = False
                End If
            End If
            rLinkOK = False

        End Try

    End Sub

    ''' <summary>
    ''' Connects the recorder link. The host is Konfig.RECIPadr when HttpServer is unchecked, or
    ''' Konfig.IPserver when it is checked. The port is always Konfig.RECPort. Unlike the r link, it
    ''' always sends the identifying line, and it uses its own five-slot counter, Threadcnt.
    ''' </summary>
    Private Sub ServerConnect()
        '*******************************************************************
        ' Establish link Recorder
        '*******************************************************************

        LinkOK = True
        Try
            If checkServer() = True Then

                Me.Cursor = Cursors.WaitCursor
                If Konfig.HttpServer.Checked = False Then
                    client.Connect(Konfig.RECIPadr.Text, Val(Konfig.RECPort.Text))
                Else
                    client.Connect(Konfig.IPserver.Text, Val(Konfig.RECPort.Text))
                End If

                If client.Connected Then
                    stream = client.GetStream()
                    streamw = New StreamWriter(stream)
                    streamr = New StreamReader(stream)
                    Warschonmal = True
                    streamw.WriteLine(Konfig.PlayerName.Text & " - " & Konfig.OwnTCP.Text & " - " & myGUI)
                    streamw.Flush()
                    Select Case Threadcnt
                        Case 0
                            If t.ThreadState <> Threading.ThreadState.Stopped Then
                                t.Start()
                                Threadcnt = 1
                            End If
                        Case 1
                            If t2.ThreadState <> Threading.ThreadState.Stopped Then
                                t2.Start()
                                Threadcnt += 1
                            End If
                        Case 2
                            If t3.ThreadState <> Threading.ThreadState.Stopped Then
                                t3.Start()
                                Threadcnt += 1
                            End If
                        Case 3
                            If t4.ThreadState <> Threading.ThreadState.Stopped Then
                                t4.Start()
                                Threadcnt += 1
                            End If
                        Case 4

                            If t5.ThreadState <> Threading.ThreadState.Stopped Then
                                t5.Start()
                                Threadcnt += 1
                            End If
                        ' When all five listener threads have been used, RecMessage asks the user
                        ' to restart the Player, since this link cannot get another listener until
                        ' then.
                        Case Else
                            'Limitation
                            ReclinkDown()
                            LinkOK = False
                            RecEnabled = False
                            RecMessage.Text = "Restart Player"
                    End Select

                Else
                    ReclinkDown()
                End If
            Else
                SysStatus.Text = "Link to Recorder fails"
                LinkOK = False
            End If

            Me.Cursor = Cursors.Default
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            SysStatus.Text = "Link to Recorder fails"
            PingBoolean = False
            ' Same cleanup rule as the player-server link: close only streams that exist, and only
            ' once.
            If Not client.Connected Then
                If Warschonmal = True Then
                    streamr.Close()
                    streamw.Flush()
                    streamw.Close()
                    stream.Close()
                    client.Close()
                    Warschonmal = False
                End If
            End If
            LinkOK = False

        End Try

    End Sub

    ''' <summary>
    ''' Marks the r link down and shows the retry indicator in red. It touches controls, so it must
    ''' run on the UI thread.
    ''' </summary>
    Public Sub rlinkDown()
        rLinkOK = False
        SRVtry.Visible = True
        SRVtry.BackColor = Color.Red
    End Sub
    ''' <summary>
    ''' Marks the recorder link down without touching any control, so the listener thread can call
    ''' it directly. RecLinkStatus 2 is the value SendToServer watches for.
    ''' </summary>
    Private Sub ReclinkDown()
        LinkOK = False
        RecLinkStatus = 2
        PingBoolean = False

    End Sub

    ''' <summary>
    ''' Only clears the flag; callers colour the iQM LED themselves.
    ''' </summary>
    Private Sub iQMlinkDown()
        iQMLinkOK = False

    End Sub
    ''' <summary>
    ''' Connects the iQM link to Konfig.iSSIPadr on Konfig.iSSPort. It always pings first, with a
    ''' 500 ms timeout, and it does not honour doNotPing. Its first line sends Konfig.CN.Text
    ''' instead of the player identification, and listener slots follow iQMThreadcnt.
    ''' </summary>
    Private Sub iQMConnect()
        iQMLinkOK = True
        Try

            If My.Computer.Network.Ping(Konfig.iSSIPadr.Text, 500) = True Then
                iQMclient.Connect(Konfig.iSSIPadr.Text, Val(Konfig.iSSPort.Text))
                If iQMclient.Connected Then
                    iQMstream = iQMclient.GetStream()
                    iQMstreamw = New StreamWriter(iQMstream)
                    iQMstreamr = New StreamReader(iQMstream)
                    iQMWarschonmal = True
                    iQMstreamw.WriteLine(Konfig.CN.Text)
                    iQMstreamw.Flush()
                    Select Case iQMThreadcnt
                        Case 0
                            If iQMt.ThreadState <> Threading.ThreadState.Stopped Then
                                iQMt.Start()

                                iQMThreadcnt = 1
                            End If
                        Case 1
                            If iQMt2.ThreadState <> Threading.ThreadState.Stopped Then
                                iQMt2.Start()
                                iQMThreadcnt += 1
                            End If
                        Case 2
                            If iQMt3.ThreadState <> Threading.ThreadState.Stopped Then
                                iQMt3.Start()
                                iQMThreadcnt += 1
                            End If
                        Case 3
                            If iQMt4.ThreadState <> Threading.ThreadState.Stopped Then
                                iQMt4.Start()
                                iQMThreadcnt += 1
                            End If
                        Case 4
                            If iQMt5.ThreadState <> Threading.ThreadState.Stopped Then
                                iQMt5.Start()
                                iQMThreadcnt += 1
                            End If
                        Case Else
                            iQMlinkDown()
                            iQMLinkOK = False
                            iQMEnabled = False

                    End Select

                Else
                    iQMlinkDown()
                End If

            Else
                ' The message for a failed ping differs from the one for a failed connect in the
                ' Catch block, so the user can tell the two cases apart.
                SysStatus.Text = "Ping to iQM fails"
                iQMLinkOK = False
            End If

        Catch ex As Exception
            SysStatus.Text = "Link to iQM fails"
            iQMPingBoolean = False
            If Not iQMclient.Connected Then
                If iQMWarschonmal = True Then
                    iQMstreamr.Close()
                    iQMstreamw.Flush()
                    iQMstreamw.Close()
                    iQMstream.Close()
                    iQMclient.Close()
                    iQMWarschonmal = False
                End If
            End If
            iQMLinkOK = False
            ' Shows the failure on the iQM LED, which turns green-yellow again on the next
            ' successful send.
            iQMLinkLed.BackColor = Color.Red
            iQMLink.ForeColor = Color.Red


        End Try

    End Sub
    ''' <summary>
    ''' Invoked on the UI thread by rListen for each received line.
    ''' </summary>
    Private Sub rAddItem(ByVal s As String)
        Me.rArbeitsbuffer.Items.Add(s)

    End Sub
    ''' <summary>
    ''' Invoked on the UI thread by Listen for each received line.
    ''' </summary>
    Private Sub AddItem(ByVal s As String)
        Me.Arbeitsbuffer.Items.Add(s)

    End Sub
    ''' <summary>
    ''' Invoked on the UI thread by iQMListen for each received line.
    ''' </summary>
    Private Sub iQMAddItem(ByVal s As String)
        Me.iQMArbeitsbuffer.Items.Add(s)
    End Sub
    ''' <summary>
    ''' Listener body for the r link, run on one of the threads rt to rt5.
    ''' </summary>
    Private Sub rListen()
        '***********************************************************************************
        'Listen procedure Recorder must be the same as in recorder (Future Buffer)
        '***********************************************************************************
        Try
            ' EndOfStream blocks until data arrives or the peer closes. A closed stream or a read
            ' error ends the loop and this thread, which cannot be restarted, so the next connect
            ' uses the next thread slot.
            While rclient.Connected
                If Not rstreamr.EndOfStream Then
                    ' Invoke blocks this thread until the UI thread has appended the line, so
                    ' lines reach rArbeitsbuffer in the order they were received. A line arriving
                    ' means the peer answered, so htttpTimeOut is stopped.
                    Me.Invoke(New xAddItem(AddressOf rAddItem), New Object() {rstreamr.ReadLine()})
                    htttpTimeOut.Enabled = False
                Else
                    Throw New EndOfStreamException()
                End If
            End While
        Catch ex As Exception
            rLinkOK = False
            ' Closes the client, so rclient.Connected is False afterwards and the next
            ' rServerConnect Catch block can clean up.
            rclient.Close()
            rLinkOK = False
            ' A request still waiting for its answer ends with the link.
            HttpJob = False
            FileTrans = False

        End Try

    End Sub
    ''' <summary>
    ''' Listener body for the recorder link, run on one of the threads t to t5.
    ''' </summary>
    Private Sub Listen()
        '***********************************************************************************
        'Listen procedure Recorder must be the same as in recorder (Future Buffer)
        '***********************************************************************************
        Try
            ' A closed stream or any read error leaves the loop for good and flags the link down. A
            ' new listener comes only from the next slot in ServerConnect.
            While client.Connected
                If Not streamr.EndOfStream Then
                    ' Invoke waits for the UI thread, so lines reach Arbeitsbuffer in the order
                    ' they arrived.
                    Me.Invoke(New DAddItem(AddressOf AddItem), New Object() {streamr.ReadLine()})
                Else
                    Throw New EndOfStreamException()
                End If
            End While
        Catch ex As Exception
            LinkOK = False
            ' Closing the client and calling ReclinkDown sets RecLinkStatus to 2, so the next
            ' successful SendToServer resets the recorder UI.
            client.Close()
            ReclinkDown()


        End Try

    End Sub

    ''' <summary>
    ''' Listener body for the iQM link, run on one of the threads iQMt to iQMt5. Here the Try sits
    ''' inside the loop, and Exit While ends it after the first failure.
    ''' </summary>
    Private Sub iQMListen()
        '***********************************************************************************
        'Listen procedure Recorder must be the same as in recorder (Future Buffer)
        '***********************************************************************************

        While iQMclient.Connected
            ' A closed stream or a read error marks the iQM link down, shows it on the UI thread
            ' and ends this thread.
            Try
                If Not iQMstreamr.EndOfStream Then
                    ' Invoke waits until iQMArbeitsbuffer holds the line before the next read
                    ' starts.
                    Me.Invoke(New IAddItem(AddressOf iQMAddItem), New Object() {iQMstreamr.ReadLine()})
                Else
                    Throw New EndOfStreamException()
                End If
            Catch ex As Exception
                iQMLinkOK = False
                iQMlinkDown()
                ' BeginInvoke queues the LED update on the UI thread and returns without waiting,
                ' so this thread ends at once.
                Me.BeginInvoke(Sub()
                                   iQMLinkLed.BackColor = Color.Red
                                   iQMLink.ForeColor = Color.Red
                               End Sub)
                Exit While
            End Try
        End While


    End Sub
End Class
