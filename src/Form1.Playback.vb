' Drives playback of the selected recording and shows its call data in the main form.
' StarteWiedergabe picks the window layout and builds ResourceURL for the active mode. It turns
' packet captures into WAV files through Konvert, then hands the player either that file or the
' copy named in Mydecriptfile. XMLDecoder turns the HttpView answer into rows of Rdata and fills
' ListView1. It also sets ManiStatus by comparing the answer with SecFN, SecFL and SecFW through
' DatTimVer, and sets TrackTime, which StarteWiedergabe reads to choose the counter mode. The
' rewind and fast-forward handlers move the position slider in tenths, and PosSichern writes the
' window position to a text file.
Imports WMPLib
Imports CoreAudioApi
Imports System.IO 'Namespace fürs Filehandling
Imports System.Security.Cryptography 'Namespaces fürs AES Decrypt
Imports System.Runtime.InteropServices
Imports System.Xml
Imports ColorSlider

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Prepares and starts playback of the current playlist entry: sets the window height,
    ''' refreshes the display, builds ResourceURL, then gives the player either that path, a
    ''' converted WAV or the file in Mydecriptfile. Any exception ends the method with only the
    ''' error number in SysStatus.
    ''' </summary>
    Private Sub StarteWiedergabe()
        Try
            ' In HttpView mode the status request goes out first, even when the record turns out
            ' to be empty below.
            If HttpView = True Then Http_Anfrage("SF", OrgUrl.Text) 'Dir Status Request senden
            NotifyIcon1.Icon = My.Resources.PlPlay01
            NotifyIcon1.Text = "pelvovo Player" & vbCr & "Play"
            Dim extr As String
            Dim PKstatus As Boolean
            VideoSwitch = False
            If JustPlayer = True Then
                TTRpic.Visible = False
                ' The extension is taken from the first dot onward, at most 10 characters:
                ' "clip.avi" gives ".avi" and counts as video, while "a.b.avi" gives ".b.avi" and
                ' does not. A name without a dot makes Mid start at 0, which throws and ends in
                ' the Catch.
                extr = Mid(OrgUrl.Text, InStr(OrgUrl.Text, "."), 10)
                Select Case extr
                    Case ".avi"
                        VideoSwitch = True
                    Case ".wmv"
                        VideoSwitch = True
                    Case ".mp4"
                        VideoSwitch = True
                    Case ".mpg"
                        VideoSwitch = True
                    Case Else
                        VideoSwitch = False
                End Select
            End If
            ' Video gets the player surface without its own controls at VideoHeight; audio hides
            ' it, and outside JustPlayer the height is only reset while PlessCDR.Tag is empty.
            If VideoSwitch = True Then
                MediaPlayer1.uiMode = "none"
                MediaPlayer1.Visible = True
                Me.Height = VideoHeight
            Else
                MediaPlayer1.Visible = False
                If JustPlayer = True Then
                    Me.Height = myHalfH
                Else
                    If PlessCDR.Tag = "" Then
                        Me.Height = myHight
                    End If

                End If

            End If
            StringDisplay() 'Plist füllen
            CntPunkte(True)
            ' A TrackTime of zero means no start time was parsed, so the counter counts down and
            ' the timestamp display is switched off; XMLDecoder is where TrackTime is taken from
            ' the record's time field.
            If TrackTime = 0 Then
                DownCNT = True
                noStoric = True
                StoricTS = False
            Else
                noStoric = False
                StoricTS = True
            End If
            ' A zero in FDim marks an empty record: nothing is loaded, and the next entry is
            ' triggered only if the playlist holds more than one.
            If Val(FDim.Text) = 0 Then
                SysStatus.Text = "Record empty - no load"
                If Val(PlistCnt.Text) > 1 Then
                    NextRecord.PerformClick()
                End If
                Exit Sub
            Else
                If JustPlayer = False Then
                    ' Path sources in order: archive browsing, then the HttpView prefix MySHD,
                    ' then drive plus store path plus period folder. While jetztklar is True none
                    ' of these run, so ResourceURL keeps its earlier value, such as the WAV
                    ' produced below.
                    If ArchievEin = True Then
                        ResourceURL = BrowseDir.Text & "\" & OrgUrl.Text
                    Else
                        If jetztklar = False Then
                            If HttpView = True Then
                                ResourceURL = MySHD & OrgUrl.Text
                            Else
                                ResourceURL = PlayerDrive & Konfig.PlStorePath.Text & OrgPeriode() & "\" & OrgUrl.Text
                            End If
                        End If
                    End If
                    WriteLNS(ResourceURL, ActualClip)
                Else
                    ' In JustPlayer mode BrowseDir is joined to the name without adding a
                    ' separator.
                    ResourceURL = BrowseDir.Text & OrgUrl.Text
                End If
                PlayerStart = True
                If JustPlayer = False Then
                    ' A capture is converted only while jetztklar is False; setting it afterwards
                    ' blocks a second path build and a second conversion on the next call.
                    If InStr(OrgUrl.Text, ".pcap") > 0 Then
                        If jetztklar = False Then
                            ' Konvert only ever sets PKstatus to False, so it has to be True
                            ' before each call for a success to show.
                            PKstatus = True
                            ' When IstClear reports False, Audioentschl runs first and a non-empty
                            ' Mydecriptfile is converted instead of the original; otherwise the
                            ' original capture is converted.
                            If IstClear(ResourceURL) = False Then
                                Audioentschl(ResourceURL, OrgUrl.Text)
                                If Mydecriptfile <> "" Then
                                    AESflag = True
                                    Konvert(Mydecriptfile, PKstatus)
                                    If PKstatus = False Then
                                        ResourceURL = ""
                                    Else
                                        ' The WAV name keeps everything up to and including the
                                        ' dot: for "call.pcap" InStr returns 5, Mid yields "call."
                                        ' and the result is "call.wav". A failed conversion
                                        ' empties ResourceURL instead.
                                        ResourceURL = Mid(Mydecriptfile, 1, InStr(Mydecriptfile, ".pcap")) & "wav"
                                    End If
                                    LabEnc.Visible = True
                                Else
                                    AESflag = False
                                    Konvert(ResourceURL, PKstatus)
                                    If PKstatus = False Then
                                        ResourceURL = ""
                                    Else
                                        ResourceURL = Mid(ResourceURL, 1, InStr(ResourceURL, ".pcap")) & "wav"
                                    End If
                                End If
                            Else
                                AESflag = False
                                Konvert(ResourceURL, PKstatus)
                                If PKstatus = False Then
                                    ResourceURL = ""
                                Else
                                    ResourceURL = Mid(ResourceURL, 1, InStr(ResourceURL, ".pcap")) & "wav"
                                End If
                            End If
                            jetztklar = True
                        End If
                    End If

                    ' The file is checked again only when the target differs from what the player
                    ' already holds; an unchanged URL leaves AESflag as it was for the branch
                    ' below.
                    If ResourceURL <> MediaPlayer1.URL Then  'Filename aus Holler
                        If IstClear(ResourceURL) = False Then
                            Audioentschl(ResourceURL, OrgUrl.Text)
                            If Mydecriptfile <> "" Then
                                AESflag = True
                                LabEnc.Visible = True
                            Else
                                AESflag = False
                            End If
                        Else
                            AESflag = False
                        End If
                    End If
                    ' A recording that could not be decrypted (AESflag with AESnoGo) stops playback
                    ' and clears the player URL before anything else is loaded.
                    If AESflag = True And AESnoGo = True Then
                        MediaPlayer1.URL = ""
                        Exit Sub
                    Else
                        ' With AESflag set the player gets Mydecriptfile rather than ResourceURL,
                        ' and if that name is empty no new URL is assigned.
                        If AESflag = True Then
                            If Mydecriptfile <> "" Then
                                MediaPlayer1.URL = Mydecriptfile
                                LabEnc.Visible = True
                            End If
                        Else
                            If Len(ResourceURL) < 33 Then
                                MediaPlayer1.URL = ResourceURL
                            End If
                            MediaPlayer1.URL = ResourceURL
                        End If
                    End If
                Else
                    If Len(ResourceURL) < 33 Then
                        MediaPlayer1.URL = ResourceURL
                    End If
                    MediaPlayer1.URL = ResourceURL
                End If
                ' These toggles mirror ExportFlag and the visibility of the two lists, and they
                ' are refreshed on each start that gets this far.
                If ExportFlag = True Then
                    Export.Visible = True
                Else
                    Export.Visible = False
                End If
                If MyFavList.Visible = True Then
                    SMyFavList.Visible = True
                Else
                    SMyFavList.Visible = False
                End If
                If SysFlist.Visible = True Then
                    SSysFlist.Visible = True
                Else
                    SSysFlist.Visible = False
                End If
            End If
        Catch ex As Exception
            ' Err.Number is the Visual Basic error code of the caught exception; the message
            ' itself is not shown.
            SysStatus.Text = "Error " & Err.Number.ToString
        End Try
    End Sub
    ''' <summary>
    ''' Konvertiert eine pcap Datei in ein WAV File mit PCap2Wav
    ''' </summary>
    ''' <param name="MyFile2conv">Die zu konvertierende Datei</param>
    ''' <param name="PKstatus">Info, ob konvertiert werden konnte oder gescheitert ist.</param>
    ''' <remarks></remarks>
    Public Sub Konvert(ByVal MyFile2conv As String, ByRef PKstatus As Boolean)
        ' Runs the converter executable from Pfad on one file and waits for it. During the wait,
        ' window messages keep flowing through Application.DoEvents, so the form stays responsive
        ' but other event handlers can run meanwhile. A non-zero exit code or a failure to start
        ' sets PKstatus to False.
        Dim prcs As New Process
        Dim exec As String = Pfad & "pcap2wav.exe"
        Try
            prcs.StartInfo.FileName = exec
            ' The path is wrapped in quotes so a path containing spaces reaches the converter as a
            ' single argument.
            prcs.StartInfo.Arguments = """" & MyFile2conv & """"
            prcs.StartInfo.WindowStyle = ProcessWindowStyle.Hidden
            SysStatus.Text = "Converting..."
            prcs.Start()
            Do
                Application.DoEvents()
            Loop Until prcs.HasExited
            SysStatus.Text = ""
            If prcs.ExitCode <> 0 Then
                PKstatus = False
            End If
        Catch ex As Exception
            SysStatus.Text = "Error " & Err.Number.ToString
            PKstatus = False
        Finally
            ' Disposing in Finally releases the process handle on both the normal and the error
            ' path.
            prcs.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' Dekodiert das XML von HttpView
    ''' </summary>
    ''' <param name="Mystring">Das HttpView XML</param>
    ''' <remarks></remarks>
    Public Sub XMLDecoder(ByVal Mystring As String)
        ' Loads the HttpView answer and fills Rdata with one row per record and per flow entry. It
        ' then compares the summary with SecFN, SecFL and SecFW to set ManiStatus, lists up to 20
        ' rows in ListView1 and takes TrackTime from the first row's time.
        Dim index As Integer
        Dim records As XmlNodeList
        Try

            MyXMLString = Mystring 'Xml file for varible
            SysStatus.Text = ""
            ListView1.Items.Clear()
            Dim listWidth As Integer = ListView1.Width
            ' The eight widths add up to 100 percent of the list width; at 800 pixels they are
            ' 120, 120, 40, 40, 208, 32, 32 and 208.
            Dim Col1 As Integer = CInt(listWidth * 0.15)
            Dim Col2 As Integer = CInt(listWidth * 0.15)
            Dim Col3 As Integer = CInt(listWidth * 0.05)
            Dim Col4 As Integer = CInt(listWidth * 0.05)
            Dim Col5 As Integer = CInt(listWidth * 0.26)
            Dim Col6 As Integer = CInt(listWidth * 0.04)
            Dim Col7 As Integer = CInt(listWidth * 0.04)
            Dim Col8 As Integer = CInt(listWidth * 0.26)
            With Me.ListView1 'Listview Columns füllen.
                .Columns.Clear()
                .Items.Clear()
                .Columns.Add("    Date", Col1, HorizontalAlignment.Left)
                .Columns.Add("Object", Col2, HorizontalAlignment.Left)
                .Columns.Add("Dur", Col3, HorizontalAlignment.Center)
                .Columns.Add("Alert", Col4, HorizontalAlignment.Center)
                .Columns.Add("Left", Col5, HorizontalAlignment.Left)
                .Columns.Add("Dir", Col6, HorizontalAlignment.Center)
                .Columns.Add("Stat", Col7, HorizontalAlignment.Center)
                .Columns.Add("Right", Col8, HorizontalAlignment.Left)
            End With
            Dim XCDR As XmlDocument = New XmlDocument() 'XmlDocument zur Bearbeitung der Anfrage- Antwort.
            ' Without a resolver, LoadXml does not fetch external DTDs or entities that the answer
            ' refers to.
            XCDR.XmlResolver = Nothing
            XCDR.LoadXml(Mystring)
            records = XCDR.GetElementsByTagName("record") 'suche nach record...

            Do
                index = 0
                ' The first index is the field (0 id, 1 called text, 2 caller text, 3 status, 5
                ' direction, 6 alert duration, 7 object, 8 time, 9 call duration) and the second
                ' is the row, filled from 1 to 99; the ReDim clears all earlier results.
                ReDim Rdata(10, 99)
                For Each node As XmlNode In records
                    index += 1 'zählen XML nodes.
                    If index > 99 Then Exit For ' ab Orig 99.
                    ' SelectSingleNode returns Nothing for a missing element, so a record lacking
                    ' any of these fields throws and ends the whole decoding in the outer Catch.
                    Rdata(0, index) = node.SelectSingleNode("descendant::id").InnerText 'sys ID
                    Rdata(6, index) = node.SelectSingleNode("descendant::alert-duration").InnerXml
                    Rdata(9, index) = node.SelectSingleNode("descendant::call-duration").InnerXml
                    Rdata(7, index) = node.SelectSingleNode("descendant::obj").InnerText 'Name, Objekt etc.
                    Rdata(8, index) = node.SelectSingleNode("descendant::time").InnerXml 'Uhrzeit
                    Rdata(5, index) = node.SelectSingleNode("descendant::dir").InnerText 'Call direction
                    ' Direction "o" is shown as ">", every other value as "<".
                    If Rdata(5, index) <> "o" Then Rdata(5, index) = "<" Else Rdata(5, index) = ">"
                    Dim nods As XmlNode = node.SelectSingleNode("flow")
                    ' Each child of flow fills the current row and then moves on, copying the id
                    ' into the next row first. The row after a record's last flow entry keeps only
                    ' that id; its status stays empty, so the listing skips it. A record without a
                    ' flow element throws here and ends in the outer Catch.
                    For Each secNode As XmlNode In nods
                        ' The flow entries fill rows up to 99 as well; further entries are left out.
                        If index >= 99 Then Exit For
                        Try
                            ' These tests look for the text anywhere in the element's XML, not for
                            ' the attribute itself. If the text appears only elsewhere, Attributes
                            ' returns Nothing and .Value throws; the inner Catch reports the node,
                            ' and the row is still advanced.
                            If InStr(secNode.OuterXml, "status") > 0 Then
                                Rdata(3, index) = secNode.Attributes("status").Value.Replace(Chr(34), "")
                            End If
                            Dim CalledOb As String = ""
                            Dim CalledTel As String = ""
                            Dim CallerOb As String = ""
                            Dim CallerTel As String = ""
                            If InStr(secNode.OuterXml, "ep1_number") > 0 Then ' the called 
                                CallerOb = secNode.Attributes("ep1_number").Value.Replace(Chr(34), "") 'Called B-it
                                CalledOb = "" : CalledTel = ""
                                If InStr(secNode.OuterXml, "ep1_name") > 0 Then
                                    CalledOb = secNode.Attributes("ep1_name").Value.Replace(Chr(34), "") ' called name
                                End If
                                If InStr(secNode.OuterXml, "ep1_dn") > 0 Then
                                    CalledTel = secNode.Attributes("ep1_dn").Value.Replace(Chr(34), "") ' called  Tel nr
                                End If
                                ' When name or directory number is missing the parts are joined by
                                ' spaces; otherwise the number goes in brackets. Name "Desk",
                                ' number "12" and dn "555" give "Desk (12) 555", and without the
                                ' dn the result is "Desk 12 ".
                                If CalledTel = "" Or CalledOb = "" Then
                                    Rdata(1, index) = CalledOb & " " & CallerOb & " " & CalledTel 'Called String
                                Else
                                    Rdata(1, index) = CalledOb & " (" & CallerOb & ") " & CalledTel
                                End If
                                If InStr(secNode.OuterXml, "type") > 0 Then
                                    ' The type is put in front of the called text, while for the
                                    ' caller text below it is appended.
                                    Rdata(1, index) = "<" & secNode.Attributes("type").Value.Replace(Chr(34), "") & ">" & Rdata(1, index)
                                End If
                                If LabCalled.Tag = CallerOb Then
                                    LabCalled.Text = CallerOb & " " & CalledTel
                                End If
                                If LabCaller.Tag = CallerTel Then
                                    LabCaller.Text = CallerTel & " " & CalledOb
                                End If
                            End If
                            If InStr(secNode.OuterXml, "ep2_number") > 0 Then 'The caller
                                CallerTel = secNode.Attributes("ep2_number").Value.Replace(Chr(34), "") 'caller number
                                CalledOb = "" : CalledTel = ""
                                If InStr(secNode.OuterXml, "ep2_name") > 0 Then
                                    CalledOb = secNode.Attributes("ep2_name").Value.Replace(Chr(34), "") ' caller name
                                End If
                                If InStr(secNode.OuterXml, "ep2_dn") > 0 Then
                                    CalledTel = secNode.Attributes("ep2_dn").Value.Replace(Chr(34), "") ' caller Tel nr
                                End If
                                If CalledTel = "" Or CalledOb = "" Then
                                    Rdata(2, index) = CalledOb & " " & CallerTel & " " & CalledTel
                                Else
                                    Rdata(2, index) = CalledOb & " (" & CallerTel & ") " & CalledTel
                                End If
                                If InStr(secNode.OuterXml, "type") > 0 Then
                                    Rdata(2, index) = Rdata(2, index) & "<" & secNode.Attributes("type").Value.Replace(Chr(34), "") & ">"
                                End If
                                If LabCaller.Tag = CallerTel Then
                                    LabCaller.Text = CallerTel & " " & CalledTel
                                End If
                            End If
                            Me.ToolTip1.SetToolTip(LeftVolume2, LabCaller.Text)
                            Me.ToolTip1.SetToolTip(VPB2, LabCaller.Text)
                            Me.ToolTip1.SetToolTip(RightVolume2, LabCalled.Text)
                            Me.ToolTip1.SetToolTip(VPB3, LabCalled.Text)
                            Dictate.TT1.SetToolTip(Dictate.RC, LabCaller.Text)
                            Dictate.TT1.SetToolTip(Dictate.LC, LabCalled.Text)
                            ' The caption leaves room for the called label: with a 12-character
                            ' LabCalled the caller is cut to 12 characters, and from 20 characters
                            ' on strlen is fixed at 4. The whole caption is then cut to 26
                            ' characters.
                            Dim strlen As Integer = 24 - Len(LabCalled.Text)
                            If strlen < 5 Then strlen = 4
                            Dictate.Text = Mid(Mid(LabCaller.Text, 1, strlen) & " -" & LabCalled.Text, 1, 26)
                        Catch ex As Exception
                            SysStatus.Text = "XML Node decoding failure"
                        End Try
                        Rdata(0, index + 1) = Rdata(0, index) 'System ID
                        index += 1
                    Next secNode
                Next node
                Exit Do
            Loop

            ' Each summary is compared with SecFN, SecFL and SecFW. Allevents keeps the outcome: 0
            ' for a match, 5 or 4 for a name mismatch, 7 for a length mismatch, 8 for a time
            ' mismatch and 3 when reading a summary fails.
            Dim summaries As XmlNodeList = XCDR.GetElementsByTagName("summary")
            Dim Allevents As Integer = 0
            Dim filnam As String = ""
            Try
                For Each ssnod As XmlNode In summaries
                    filnam = ssnod.SelectSingleNode("SecFN").Attributes("SecFN").Value.Replace(Chr(34), "")
                    If InStr(filnam, ".pcap") > 0 Then
                        ' When both names are captures they must be identical. Otherwise the
                        ' stems, dot included, are compared with SecFN cut before ".wav", ".mp3"
                        ' or ".pcap", so "call.pcap" matches "call.wav". An extension missing from
                        ' SecFN gives InStr 0 and an empty stem, which does not match.
                        If InStr(SecFN, ".pcap") > 0 Then
                            If filnam <> SecFN Then
                                Allevents = 5
                                Exit For
                            End If
                        Else
                            If Mid(filnam, 1, InStr(filnam, ".pcap")) <> Mid(SecFN, 1, InStr(SecFN, ".wav")) Then
                                If Mid(filnam, 1, InStr(filnam, ".pcap")) <> Mid(SecFN, 1, InStr(SecFN, ".mp3")) Then
                                    If Mid(filnam, 1, InStr(filnam, ".pcap")) <> Mid(SecFN, 1, InStr(SecFN, ".pcap")) Then
                                        Allevents = 4
                                        Exit For
                                    End If
                                End If
                            End If
                        End If
                    Else
                        ' For other summary names the length is checked only when SecFL is
                        ' non-zero. A time mismatch sets 8 without leaving the loop, so a later
                        ' summary can still replace it.
                        If SecFL <> 0 Then
                            If CDbl(ssnod.SelectSingleNode("SecFL").Attributes("SecFL").Value.Replace(Chr(34), "")) <> SecFL Then
                                Allevents = 7
                                Exit For
                            End If
                        End If
                        If DatTimVer(ssnod.SelectSingleNode("SecFW").Attributes("SecFW").Value.Replace(Chr(34), ""), Format(SecFW, "dd.MM.yyyy HH:mm:ss")) = False Then
                            Allevents = 8
                        End If
                    End If
                Next
            Catch ex As Exception
                Allevents = 3
                Meldung("Security - Error: " & Err.Number.ToString, True)
            End Try
            Select Case Allevents
                Case 0

                    ManiStatus.Text = "original"
                    ManiStatus.BackColor = Color.Transparent
                ' A time mismatch alone is not marked as manipulation: the label shows SecFW with
                ' no red background.
                Case 8
                    ManiStatus.Text = Format(SecFW, "dd.MM.yyyy HH:mm:ss")
                    ManiStatus.BackColor = Color.Transparent
                Case Else
                    ManiStatus.Text = "manipulated!"
                    ManiStatus.BackColor = Color.Red
                    Meldung("Security - Filename: " & filnam & " SecFN: " & SecFN & " allev: " & Allevents.ToString, True)
            End Select
            ' Only rows 1 to 20 are listed, and only those with both an id and a status. Columns
            ' are filled as Date from time, Object from obj, Dur from call duration, Alert from
            ' alert duration, Left from called text, then Dir, Stat, and Right from caller text.
            For j As Integer = 1 To 20
                If Rdata(0, j) <> "" Then
                    If Rdata(3, j) <> "" Then
                        CDRnib(0) = Rdata(8, j)
                        CDRnib(1) = Rdata(7, j)
                        CDRnib(2) = Rdata(9, j)
                        CDRnib(3) = Rdata(6, j)
                        CDRnib(4) = Rdata(1, j)
                        CDRnib(5) = Rdata(5, j)
                        CDRnib(6) = Rdata(3, j)
                        CDRnib(7) = Rdata(2, j)
                        itm = New ListViewItem(CDRnib)
                        ListView1.Items.Add(itm)
                    End If
                End If
            Next j
            Rdata(8, 1) = RTrim(LTrim(Rdata(8, 1)))
            ' The time needs colons at positions 14 and 17, as in the "dd.MM.yyyy HH:mm:ss"
            ' layout. Hours, minutes and seconds become seconds of the day, so 14:05:30 gives
            ' 14*3600 + 5*60 + 30 = 50730. Any other layout leaves TrackTime unchanged.
            If Mid(Rdata(8, 1), 14, 1) = ":" And Mid(Rdata(8, 1), 17, 1) = ":" Then
                TrackTime = CInt(Val(Mid(Rdata(8, 1), 12, 2)) * 3600 + Val(Mid(Rdata(8, 1), 15, 2)) * 60 + Val(Mid(Rdata(8, 1), 18, 2)))
            End If
        Catch ex As Exception
            SysStatus.Text = "XML decoding failure"
        End Try
    End Sub
    ''' <summary>
    ''' Vergleicht zwei datum/zeit Strings auf Gleichheit
    ''' </summary>
    ''' <param name="d1">Datum/Zeit1</param>
    ''' <param name="d2">Datum/Zeit2</param>
    ''' <returns>True=gleich, False=ungleich oder Fehler</returns>
    ''' <remarks></remarks>
    Public Function DatTimVer(d1 As String, d2 As String)
        ' Compares day, month, year and hour by position in the "dd.MM.yyyy HH" layout. Minutes
        ' and seconds are not compared, so two times within the same hour count as equal. For
        ' short strings Mid returns shorter or empty pieces, which match only if both strings lack
        ' them.
        Try
            If Mid(d1, 1, 2) <> Mid(d2, 1, 2) Then Return False
            If Mid(d1, 4, 2) <> Mid(d2, 4, 2) Then Return False
            If Mid(d1, 7, 4) <> Mid(d2, 7, 4) Then Return False
            If Mid(d1, 12, 2) <> Mid(d2, 12, 2) Then Return False
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    Private Sub ButREV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        PressRW()
    End Sub
    ''' <summary>
    ''' Moves RecPosition2 back by one tenth of its Maximum, repositions through Slidepos and
    ''' mirrors the value into Dictate.TrackBar2. With Maximum 250 the step is 25: from 30 it goes
    ''' to 5, and from 20 it stays put because the result would be negative. "--" in RecCNT stops
    ''' any move.
    ''' </summary>
    Private Sub PressRW()
        Try
            If RecCNT.Text = "--" Then Exit Sub
            ' Maximum / 10 is a Double; assigning it to Value converts it back to an Integer with
            ' rounding.
            If RecPosition2.Value - (RecPosition2.Maximum / 10) >= 0 Then
                RecPosition2.Value = RecPosition2.Value - (RecPosition2.Maximum / 10)
                Slidepos()
                Dictate.TrackBar2.Value = RecPosition2.Value
            End If
        Catch ex As Exception
            Meldung("Error " & Err.Number.ToString & " in Press Rewind", True)
        End Try
    End Sub
    Private Sub ButFF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        PressFF()
    End Sub
    ''' <summary>
    ''' Works like PressRW in the other direction, bounded so Value never passes Maximum: with
    ''' Maximum 250, a value of 230 stays put because 255 would exceed it.
    ''' </summary>
    Private Sub PressFF()
        Try
            If RecCNT.Text = "--" Then Exit Sub
            If RecPosition2.Value + (RecPosition2.Maximum / 10) <= RecPosition2.Maximum Then
                RecPosition2.Value = RecPosition2.Value + (RecPosition2.Maximum / 10)
                Slidepos()
            End If
        Catch ex As Exception
            Meldung("Error " & Err.Number.ToString & " in Press FF", True)
        End Try
    End Sub
    ''' <summary>
    ''' Saves the window position to PlayerPos.txt in Pfad, X and Y on separate lines, overwriting
    ''' any earlier file. Windows reports -32000 as the X of a minimized window, so that position is
    ''' not stored.
    ''' </summary>
    Private Sub PosSichern()
        If Location.X <> -32000 Then
            ' Closing file number 88 first means FileOpen does not fail if that number is still
            ' open from an earlier call.
            FileClose(88)
            FileOpen(88, Pfad & "PlayerPos.txt", OpenMode.Output)
            PrintLine(88, Location.X)
            PrintLine(88, Location.Y)
            FileClose(88)
        End If
    End Sub
End Class
