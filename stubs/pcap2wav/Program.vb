' Stand-in for pcap2wav, the converter that the player runs on a call recorded as a libpcap capture
' (SIP with RTP audio): pcap2wav "<file>.pcap" writes "<file>.wav" beside it. It takes the RTP
' packets carried over UDP with G.711 µ-law (payload type 0) or A-law (payload type 8), decodes them
' to 16-bit PCM and places them by their RTP timestamps in an 8 kHz stereo WAV: the direction of the
' call (sender address and port) whose packets come first goes to the left channel, the other
' direction to the right. Exit code 0 when the WAV is written, non-zero when it cannot convert.
Imports System.IO

Module Program

    Function Main(args As String()) As Integer
        Try
            If args.Length < 1 OrElse Not File.Exists(args(0)) Then Return 1
            Dim channels As List(Of Short)() = ReadCall(File.ReadAllBytes(args(0)))
            If channels Is Nothing Then Return 2
            WriteWave(Path.ChangeExtension(args(0), ".wav"), channels)
            Return 0
        Catch ex As Exception
            Console.Error.WriteLine(ex.Message)
            Return 3
        End Try
    End Function

    ''' <summary>The samples of the two directions, or Nothing when the file is no libpcap capture
    ''' or holds no G.711 RTP.</summary>
    Private Function ReadCall(b As Byte()) As List(Of Short)()
        If b.Length < 24 Then Return Nothing
        Dim swap, nano As Boolean
        Select Case BitConverter.ToUInt32(b, 0)
            Case &HA1B2C3D4UI
            Case &HD4C3B2A1UI : swap = True
            Case &HA1B23C4DUI : nano = True
            Case &H4D3CB2A1UI : swap = True : nano = True
            Case Else : Return Nothing
        End Select
        Dim U32 = Function(p As Integer) As UInteger
                      If swap Then Return CUInt(b(p)) << 24 Or CUInt(b(p + 1)) << 16 Or CUInt(b(p + 2)) << 8 Or b(p + 3)
                      Return BitConverter.ToUInt32(b, p)
                  End Function
        Dim link As UInteger = U32(20)
        Dim senders As New List(Of String)
        Dim channels As List(Of Short)() = {New List(Of Short), New List(Of Short)}
        Dim origins As New Dictionary(Of String, Long())     ' per sender and SSRC: first sample, first timestamp
        Dim start As Double = -1
        Dim found As Boolean = False
        Dim rec As Integer = 24
        While rec + 16 <= b.Length
            Dim time As Double = U32(rec) + U32(rec + 4) / If(nano, 1000000000.0, 1000000.0)
            Dim frame As Integer = rec + 16, frameEnd As Integer = frame + CInt(U32(rec + 8))
            If frameEnd > b.Length Then Exit While
            rec = frameEnd
            ' Link layer: Ethernet (with VLAN tags), Linux cooked v1/v2, BSD loopback, raw IP.
            Dim ip As Integer
            Select Case link
                Case 1
                    ip = frame + 14
                    While ip + 4 <= frameEnd AndAlso b(ip - 2) = &H81 AndAlso b(ip - 1) = 0 : ip += 4 : End While
                Case 113 : ip = frame + 16
                Case 276 : ip = frame + 20
                Case 0, 108 : ip = frame + 4
                Case 12, 14, 101 : ip = frame
                Case Else : Return Nothing
            End Select
            If ip + 40 > frameEnd Then Continue While
            Dim udp As Integer, sender As String
            If b(ip) >> 4 = 4 AndAlso b(ip + 9) = 17 AndAlso (b(ip + 6) And &H3F) = 0 AndAlso b(ip + 7) = 0 Then
                udp = ip + (b(ip) And 15) * 4
                sender = String.Join(".", b(ip + 12), b(ip + 13), b(ip + 14), b(ip + 15))
            ElseIf b(ip) >> 4 = 6 AndAlso b(ip + 6) = 17 Then
                udp = ip + 40
                sender = BitConverter.ToString(b, ip + 8, 16)
            Else
                Continue While
            End If
            If udp + 8 > frameEnd Then Continue While
            sender &= ":" & (CInt(b(udp)) << 8 Or b(udp + 1))
            ' RTP: version 2, payload type 0 or 8, then CSRCs, header extension and padding.
            Dim r As Integer = udp + 8
            Dim rEnd As Integer = Math.Min(frameEnd, udp + (CInt(b(udp + 4)) << 8 Or b(udp + 5)))
            If rEnd - r < 12 OrElse b(r) >> 6 <> 2 Then Continue While
            Dim pt As Integer = b(r + 1) And &H7F
            If pt <> 0 AndAlso pt <> 8 Then Continue While
            Dim payload As Integer = r + 12 + (b(r) And 15) * 4
            If (b(r) And &H10) <> 0 AndAlso payload + 4 <= rEnd Then payload += 4 + (CInt(b(payload + 2)) << 8 Or b(payload + 3)) * 4
            If (b(r) And &H20) <> 0 Then rEnd -= b(rEnd - 1)
            If payload >= rEnd Then Continue While
            Dim stamp As Long = CLng(b(r + 4)) << 24 Or CLng(b(r + 5)) << 16 Or CLng(b(r + 6)) << 8 Or b(r + 7)
            Dim ssrc As Long = CLng(b(r + 8)) << 24 Or CLng(b(r + 9)) << 16 Or CLng(b(r + 10)) << 8 Or b(r + 11)

            If Not senders.Contains(sender) Then
                If senders.Count = 2 Then Continue While
                senders.Add(sender)
            End If
            Dim side As Integer = senders.IndexOf(sender)
            If start < 0 Then start = time
            Dim key As String = side & "/" & ssrc
            If Not origins.ContainsKey(key) Then origins(key) = {CLng(Math.Round((time - start) * 8000)), stamp}
            Dim delta As Long = (stamp - origins(key)(1)) And &HFFFFFFFFL
            If delta >= &H80000000L Then delta -= &H100000000L
            Dim pos As Long = origins(key)(0) + delta
            If pos < 0 Then Continue While
            Dim samples As List(Of Short) = channels(side)
            While samples.Count < pos + rEnd - payload : samples.Add(0) : End While
            For i As Integer = payload To rEnd - 1
                samples(CInt(pos + i - payload)) = If(pt = 0, ULaw(b(i)), ALaw(b(i)))
            Next
            found = True
        End While
        Return If(found, channels, Nothing)
    End Function

    ''' <summary>G.711 µ-law to linear.</summary>
    Private Function ULaw(u As Byte) As Short
        u = Not u
        Dim t As Integer = (((u And 15) << 3) + &H84) << ((u >> 4) And 7)
        Return CShort(If((u And &H80) <> 0, &H84 - t, t - &H84))
    End Function

    ''' <summary>G.711 A-law to linear.</summary>
    Private Function ALaw(a As Byte) As Short
        a = a Xor &H55
        Dim seg As Integer = (a >> 4) And 7
        Dim t As Integer = (a And 15) << 4
        t = If(seg = 0, t + 8, (t + &H108) << (seg - 1))
        Return CShort(If((a And &H80) <> 0, t, -t))
    End Function

    ''' <summary>Writes a 16-bit stereo 8 kHz WAV, left from the first list, right from the second.</summary>
    Private Sub WriteWave(target As String, channels As List(Of Short)())
        Dim frames As Integer = Math.Max(channels(0).Count, channels(1).Count)
        Using w As New BinaryWriter(File.Create(target))
            w.Write(Text.Encoding.ASCII.GetBytes("RIFF")) : w.Write(36 + frames * 4)
            w.Write(Text.Encoding.ASCII.GetBytes("WAVEfmt ")) : w.Write(16)
            w.Write(CShort(1)) : w.Write(CShort(2)) : w.Write(8000) : w.Write(8000 * 4) : w.Write(CShort(4)) : w.Write(CShort(16))
            w.Write(Text.Encoding.ASCII.GetBytes("data")) : w.Write(frames * 4)
            For f As Integer = 0 To frames - 1
                w.Write(If(f < channels(0).Count, channels(0)(f), 0S))
                w.Write(If(f < channels(1).Count, channels(1)(f), 0S))
            Next
        End Using
    End Sub

End Module
