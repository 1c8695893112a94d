' Handles replies queued from the recorder's HTTP interface and the file actions on selected
' records. LeseHTTP drains the rArbeitsbuffer queue one item at a time. It writes files under
' MySHD, fills Period and the Sec* fields, and clears the HttpJob and FileTrans flags that mark
' pending requests. Before any server-supplied name is joined to MySHD, IstRelativerName checks
' it. CopyUndPaste, deleterecords and pcaptoWavConvert work on the MainLog selection, resolving
' each entry against StoreRoot plus Periode or against BrowseDir depending on JustPlayer, and
' carry the .xml and .txt companions of a .wav or .mp3 record along. Record actions can append to
' a log held open on file number 1, while LeseHTTP and loescheSecDaten share file number 99.
Imports AxWMPLib
Imports CoreAudioApi
Imports System.Xml
Imports WMPLib
Imports System.IO
Imports System.Text
Imports System.Net.Sockets
Imports System.Xml.Serialization
Imports System.DirectoryServices


Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Drains rArbeitsbuffer from the front: each pass handles item 0, removes it, and returns once
    ''' the list is empty, so it expects at least one queued item on entry. Items starting with
    ''' 'iREC:' carry a two-letter code at positions 6-7 and a payload from position 8. Any other
    ''' non-empty item is taken as Base64 content of the file named in OrgUrl.
    ''' </summary>
    Public Sub LeseHTTP()
        ' -----------------------------------------------------------------------------------------------------------------
        '       evaluates datas from iREC http server interface
        ' -----------------------------------------------------------------------------------------------------------------
        Try
            Do While True
                ' Once an SP reply has set noCredential, every later item is removed without being
                ' read.
                If noCredential = False Then    'no worry as long you can handle the password in setup as right  
                    Dim Code As String
                    Dim PointerB As Integer
                    Dim sec As String
                    If Mid(rArbeitsbuffer.Items.Item(0), 1, 5) = "iREC:" Then
                        Code = Mid(rArbeitsbuffer.Items.Item(0), 6, 2)
                        ' ED ends the HTTP job that HttpJob marks as running.
                        If Code = "ED" Then
                            HttpJob = False
                        ElseIf Code = "SL" Then
                            ' SL payload: its first seven characters are added to Period.
                            Period.Items.Add(Mid(rArbeitsbuffer.Items.Item(0), 8, 7))
                        ElseIf Code = "SD" Then
                            If IstRelativerName(Mid(rArbeitsbuffer.Items.Item(0), 8, 100)) Then
                                ' SD only creates an empty file under MySHD: opening for Append
                                ' makes it if missing and leaves an existing file's content
                                ' unchanged.
                                FileClose(99)
                                FileOpen(99,
                                            MySHD + Mid(rArbeitsbuffer.Items.Item(0), 8, 100),
                                            OpenMode.Append, OpenAccess.ReadWrite, OpenShare.Default, -1)
                                FileClose(99)
                            End If
                        ElseIf Code = "SX" Then   'xml file received
                            ' SX payload is up to 15000 characters: a relative name ending in
                            ' '.xml' followed by the file content.
                            xmldatei = Mid(rArbeitsbuffer.Items.Item(0), 8, 15000)
                            PointerB = InStr(xmldatei, ".xml")     'iRECORDER Encoding like "Download=Periode\208914074-ext-XC13.xml!xml file content"
                            ' The name runs through the 'l' of the first '.xml', i.e. PointerB+3
                            ' characters. If '.xml' starts at position 20, the name is characters
                            ' 1-23 and the text from position 24 on is appended as one line.
                            If PointerB > 0 AndAlso IstRelativerName(Mid(xmldatei, 1, PointerB + 3)) Then
                                FileClose(99)
                                FileOpen(99,
                                        MySHD + Mid(xmldatei, 1, PointerB + 3),
                                        OpenMode.Append, OpenAccess.ReadWrite, OpenShare.Default, -1)
                                PrintLine(99, Mid(xmldatei, PointerB + 4, 15000))
                                FileClose(99)
                            End If
                        ElseIf Code = "SN" Then   'secure data received
                            sec = Mid(rArbeitsbuffer.Items.Item(0), 8, 1000)   'iRECORDER Encoding like "Download=Periode\208914074-ext-XC13.xml!file length!file created!file changed!file content"
                            If sec <> "" Then
                                PointerB = InStr(sec, ".xml")
                                ' The companion name keeps everything through the dot of '.xml'
                                ' and adds 'txt', so a payload starting 'Periode\a.xml' gives
                                ' 'Periode\a.txt'. Output mode replaces any earlier content of
                                ' that file.
                                If PointerB > 0 AndAlso IstRelativerName(Mid(sec, 1, PointerB) + "txt") Then
                                    FileClose(99)
                                    FileOpen(99,
                                        MySHD + Mid(sec, 1, PointerB) + "txt",
                                        OpenMode.Output, OpenAccess.Write, OpenShare.Shared, -1)
                                    ' From here PointerB points at the final 'l' of '.xml', and
                                    ' the fields that follow are fixed width. With '.xml' at 20
                                    ' (PointerB 23), length is read from 24-32, created 33-41,
                                    ' changed 42-50, status 51-59 and the name from 60. They are
                                    ' written in the order name, length, created, changed, status.
                                    PointerB = PointerB + 3
                                    Print(99, Mid(sec, PointerB + 37, 300) & vbNewLine)  'file name
                                    Print(99, Mid(sec, PointerB + 1, 9) & vbNewLine)   'length
                                    Print(99, Mid(sec, PointerB + 10, 9) & vbNewLine)   'set created date as string
                                    Print(99, Mid(sec, PointerB + 19, 9) & vbNewLine)   'set change date
                                    Print(99, Mid(sec, PointerB + 28, 9) & vbNewLine)   'flag client status
                                    FileClose(99)
                                End If
                            End If
                        ElseIf Code = "SI" Then  'secure information received
                            ' SI payload is fixed width: 10 characters for SecFL, then 20 for
                            ' SecFW, 20 for SecFC and up to 200 for SecFN, each with trailing
                            ' spaces trimmed.
                            SecFL = RTrim(Mid(rArbeitsbuffer.Items.Item(0), 8, 10))
                            SecFW = RTrim(Mid(rArbeitsbuffer.Items.Item(0), 18, 20))
                            SecFC = RTrim(Mid(rArbeitsbuffer.Items.Item(0), 38, 20))
                            SecFN = RTrim(Mid(rArbeitsbuffer.Items.Item(0), 58, 200))
                        ElseIf Code = "SF" Then   'Message from Recorder to GUI
                            ' The message answers a file request in place of the file, so the
                            ' wait for it ends.
                            SysStatus.Text = Mid(rArbeitsbuffer.Items.Item(0), 8, 100)
                            FileTrans = False
                        ElseIf Code = "SP" Then 'Check for Right Password from Recorder server
                            ' Only the literal 'NOK' rejects the password; any other SP payload
                            ' changes nothing.
                            If Mid(rArbeitsbuffer.Items.Item(0), 8, 3) = "NOK" Then
                                noCredential = True
                                MsgBox("run setup (tab Source) and start-up again", MsgBoxStyle.Information, "http Server: wrong password")
                                oeffnesetup()
                            End If
                        End If
                    ElseIf rArbeitsbuffer.Items.Item(0) <> "" AndAlso IstRelativerName(OrgUrl.Text) Then   'received logfile or data
                        ' The target file is truncated, or created, before the FileTrans check, so
                        ' this happens for every non-empty non-iREC item, whether or not a
                        ' transfer is pending.
                        FileClose(99)
                        FileOpen(99,
                                MySHD + OrgUrl.Text,
                                OpenMode.Output, OpenAccess.Write, OpenShare.Shared, -1)
                        FileClose(99)
                        If FileTrans = True Then
                            ' The item is decoded from Base64 and appended to the just-emptied
                            ' file; an invalid Base64 string throws and lands in the Catch.
                            My.Computer.FileSystem.WriteAllBytes(MySHD + OrgUrl.Text,
                                                                    System.Convert.FromBase64String(rArbeitsbuffer.Items.Item(0)), True)
                            SysStatus.Text = ""
                            FileTrans = False
                        End If
                    End If
                End If
                ' Removing only after handling keeps the current item at index 0 for all the Mid
                ' calls above.
                rArbeitsbuffer.Items.RemoveAt(0)
                If rArbeitsbuffer.Items.Count <= 0 Then
                    Exit Sub
                End If
            Loop
        Catch ex As Exception
            ' On any failure the item being handled is dropped and both wait flags are cleared;
            ' the remaining queued items stay in the list for a later call.
            rArbeitsbuffer.Items.RemoveAt(0)
            FileTrans = False
            HttpJob = False
        End Try
    End Sub

    ''' <summary>
    ''' Accepts a server-supplied name only if it can be appended to MySHD without leaving it: not
    ''' empty, no invalid path characters, not rooted, no colon, and no path segment made only of
    ''' dots and spaces. For example 'Periode\a.xml' passes, while 'Periode\..\a.xml' and 'C:\a.xml'
    ''' fail.
    ''' </summary>
    Private Shared Function IstRelativerName(name As String) As Boolean
        If String.IsNullOrEmpty(name) OrElse name.IndexOfAny(Path.GetInvalidPathChars()) >= 0 Then Return False
        If Path.IsPathRooted(name) OrElse name.Contains(":") Then Return False
        For Each teil As String In name.Split("\"c, "/"c)
            ' Empty segments, as from a doubled separator, are allowed; segments such as '..', '.'
            ' or ' . ' trim to nothing and are rejected.
            If teil.Length > 0 AndAlso teil.Trim(" "c, "."c).Length = 0 Then Return False
        Next
        Return True
    End Function

    ''' <summary>
    ''' Plays a track when a remote message is addressed to this player. The first five characters
    ''' are dropped and the rest is split at the first '!': for '12345Desk1!a.wav' the target is
    ''' 'Desk1' and the track 'a.wav'. Messages without '!' or naming another player are ignored.
    ''' </summary>
    Private Sub PlayDatensatz(Satz As String)
        Dim S2 As Integer
        Satz = Mid(Satz, 6, 255)
        S2 = InStr(Satz, "!")
        If S2 > 0 Then
            If Mid(Satz, 1, S2 - 1) = Konfig.PlayerName.Text Then
                If showDirflag = True Then
                    Normlist.BackgroundImage = My.Resources.rufliste_inaktiv
                End If
                If JustPlayer = True Then
                    JustPlayer = False
                    ' Leaving player-only mode rebuilds the record list before BrowseTrack looks
                    ' the track up.
                    BrowseRecords()    'build searchlist
                End If
                BrowseTrack(Mid(Satz, S2 + 1, 255))
                EE.PerformClick()
                PlayRC.Visible = True
                ButPlay.PerformClick()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Stops playback and selects the record named in OrgUrl. The index found in MainLog is
    ''' selected in LBschoen, so both lists have to hold the records in the same order. If OrgUrl is
    ''' not in MainLog, playback is still stopped and nothing is selected.
    ''' </summary>
    Private Sub Gepinnt()
        Try
            ButPlay.FlatAppearance.BorderColor = Color.DarkGray
            GLButPlay.Visible = False
            GL2ButPlay.Visible = False
            GLswitch(True)
            NAussLoop.Enabled = False
            AussB1.Enabled = False
            AussB2.Enabled = False
            PlayerManualStop = True
            MediaPlayer1.Ctlcontrols.stop()
            MainLog.SelectedItems.Clear()
            For j As Integer = 0 To MainLog.Items.Count - 1
                If MainLog.Items.Item(j).ToString() = OrgUrl.Text Then
                    MainLog.ClearSelected()
                    LBschoen.ClearSelected()
                    LBschoen.SetSelected(j, True)
                    SysStatus.Text = "Record selected"
                    RecCNT.Text = "01"
                    PlistCnt.Text = "01"
                    Selected = True
                    RecCNT.Visible = False
                    PlistCnt.Visible = False
                    Exit For
                End If
            Next
        Catch ex As Exception
            ' Any error is reported through Meldung with the VB error number.
            Meldung("Error " & Err.Number.ToString() & " in pinning a record", True)
        End Try
    End Sub

    Private Sub MLcopy_Click(sender As Object, e As EventArgs)
        ' copy records
        '---------------------------------------------------------------------------------------------------
        CopyUndPaste(0)
    End Sub

    ''' <summary>
    ''' Each selected MainLog entry gets its source from StoreRoot and Periode, or from BrowseDir in
    ''' player-only mode, and its target from the chosen folder. A .xml container and .txt
    ''' secure-data file next to a .wav or .mp3 record go along with it, but only when they exist at
    ''' the source. The first exception ends the whole batch; records handled before it stay copied
    ''' or moved.
    ''' </summary>
    Private Sub CopyUndPaste(job As Integer)
        '
        '       job = 0 copy ; = 1 move ; == 3 convert from xRec pcap in wav
        ' copy/move records singular or combined with xml container
        ' get target direktory by interface modus 
        '---------------------------------------------------------------------------------------------------
        Dim result As DialogResult
        Dim Fname As String
        Dim pointer01 As Integer
        Dim Quelle As String
        Dim Ziel As String
        Dim AffixX As String = ""
        Dim AffixZ As String = ""
        Dim AffixXI As String = ""
        Dim AffixZI As String = ""
        Try
            If MainLog.SelectedItems.Count = 0 Then
                Exit Sub
            End If
            ' Conversion needs no target folder, so result keeps its default and only job = 3 lets
            ' the loop run.
            If job <> 3 Then
                result = FolderBrowserDialog1.ShowDialog()
            End If
            If result = DialogResult.OK Or job = 3 Then
                ' The manipulation log stays open on file number 1 for the whole batch and is
                ' closed after the loop or in the Catch.
                If Konfig.RecManLog.Checked = True Then  'Record manipulation Log
                    FileClose(1)
                    FileOpen(1,
                               StoreRoot + "TMP\iREC_Player_Log.txt",
                               OpenMode.Append, OpenAccess.ReadWrite, OpenShare.Default, -1)
                End If
                For i As Integer = 1 To MainLog.SelectedItems.Count
                    SysStatus.Text = Str(i) & " copied/moved files"
                    Ziel = FolderBrowserDialog1.SelectedPath & "\" & MainLog.SelectedItems.Item(i - 1).ToString
                    If JustPlayer = False Then
                        Quelle = StoreRoot + Periode + "\" + MainLog.SelectedItems.Item(i - 1).ToString
                    Else
                        Quelle = BrowseDir.Text & "\" + MainLog.SelectedItems.Item(i - 1).ToString
                    End If
                    Fname = ""
                    AffixX = ""
                    AffixZ = ""
                    AffixXI = ""
                    AffixZI = ""
                    ' The first '.wav', or failing that '.mp3', anywhere in the path is used.
                    ' Keeping the dot and appending the new extension turns 'C:\Rec\P1\a.wav' into
                    ' 'C:\Rec\P1\a.xml' and 'C:\Rec\P1\a.txt'.
                    pointer01 = InStr(Quelle, ".wav")    'changing file extension wav or mp3 and backon
                    If pointer01 = 0 Then
                        pointer01 = InStr(Quelle, ".mp3")
                    End If
                    If pointer01 > 0 Then
                        AffixX = Mid(Quelle, 1, pointer01) + "xml"      'xml container file name
                        Dim fileXX As New System.IO.FileInfo(AffixX)
                        If fileXX.Exists = False Then
                            AffixX = ""
                        End If
                        AffixZ = Mid(Quelle, 1, pointer01) + "txt"      'secure data text file name
                        Dim fileXZ As New System.IO.FileInfo(AffixZ)
                        If fileXZ.Exists = False Then
                            AffixZ = ""
                        End If
                    End If
                    pointer01 = InStr(Ziel, ".wav")    'changing file extension wav or mp3 and backon
                    If pointer01 = 0 Then
                        pointer01 = InStr(Ziel, ".mp3")
                    End If
                    ' If the target path has no .wav or .mp3, the source companions are cleared
                    ' too, so only the record itself is handled.
                    If pointer01 > 0 Then
                        AffixXI = Mid(Ziel, 1, pointer01) + "xml"      'xml container file name
                    Else
                        AffixX = ""
                    End If
                    If pointer01 > 0 Then
                        AffixZI = Mid(Ziel, 1, pointer01) + "txt"      'secure data text file name
                    Else
                        AffixZ = ""
                    End If
                    Select Case job
                        Case 0 'copy
                            ' CopyFile without overwrite throws when the target already exists,
                            ' which ends the batch in the Catch.
                            My.Computer.FileSystem.CopyFile(Quelle, Ziel)
                            Fname = " COPY record "
                            If AffixZ <> "" Then  'there is a secure data file
                                My.Computer.FileSystem.CopyFile(AffixZ, AffixZI)
                            End If
                            If AffixX <> "" Then  'there is a xml container
                                My.Computer.FileSystem.CopyFile(AffixX, AffixXI)
                            End If
                        Case 1  'move
                            ' A move is only done while EE's border shows MyColorON. Otherwise the
                            ' batch stops at this record with 'Record in Use!', and the check
                            ' after the loop keeps that status.
                            If EE.FlatAppearance.BorderColor = MyColorON Then
                                My.Computer.FileSystem.MoveFile(Quelle, Ziel)
                                Fname = " MOVE record "
                                If AffixX <> "" Then  'there is a xml container
                                    My.Computer.FileSystem.MoveFile(AffixX, AffixXI)
                                End If
                                If AffixZ <> "" Then  'there is a secure data file
                                    My.Computer.FileSystem.MoveFile(AffixZ, AffixZI)
                                End If
                            Else
                                SysStatus.Text = "Record in Use!"
                                My.Computer.Audio.PlaySystemSound(System.Media.SystemSounds.Exclamation)
                                FileClose(1)
                                Exit For
                            End If
                        Case 3 ' convert pcap to wav
                            Me.Cursor = Cursors.WaitCursor
                            ' Conversion works on the source only; Ziel is used just for the log
                            ' line, where Fname stays empty.
                            pcaptoWavConvert(Quelle)
                            Me.Cursor = Cursors.Default
                    End Select
                    ' Val turns the text into a number before adding 1, so '4' becomes 5.
                    LabProc.Text = Val(LabProc.Text) + 1.ToString
                    If Konfig.RecManLog.Checked = True Then  'Record manipulation Log
                        PrintLine(1, Now & " Player Name: " & Konfig.PlayerName.Text & Fname & Quelle & " to " & Ziel)
                    End If
                Next
                ' The log is closed and the list refreshed whether the loop finished or stopped at
                ' a record in use.
                FileClose(1)
                BrowseRecords()    'update play list
                If SysStatus.Text <> "Record in Use!" Then
                    SysStatus.Text = "Ready"
                End If
            End If
        Catch ex As Exception
            ' Err.Number 57 is shown as an existing record; any other error is reported through
            ' Meldung with a message chosen by job.
            If Err.Number = 57 Then
                MsgBox("Record already exist", MsgBoxStyle.OkOnly, "Error: File exist!")
            Else
                Select Case job
                    Case 0
                        Meldung("Error in Filecopy " & Err.Number.ToString(), True)
                    Case 1
                        Meldung("Error in File move " & Err.Number.ToString(), True)
                    Case Else
                        Meldung("Error " & Err.Number.ToString(), True)
                End Select
            End If
            FileClose(1)
        End Try
    End Sub

    ''' <summary>
    ''' Converts one pcap recording through Konvert with AESflag cleared first. PKstatus starts
    ''' True; if it is False afterwards, ResourceURL is cleared. Otherwise everything through the
    ''' dot of the first '.pcap' is kept and 'wav' appended, so 'rec\a.pcap' becomes 'rec\a.wav'.
    ''' Without '.pcap' in ResourceURL the result is just 'wav'.
    ''' </summary>
    Public Sub pcaptoWavConvert(Sourcedir As String)
        Dim PKstatus As Boolean = True
        AESflag = False
        Konvert(Sourcedir, PKstatus)
        If PKstatus = False Then
            ResourceURL = ""
        Else
            ResourceURL = Mid(ResourceURL, 1, InStr(ResourceURL, ".pcap")) & "wav"
        End If
    End Sub

    ''' <summary>
    ''' Blanks the secure-data references in an XML container. In every 'summary' element, the
    ''' SecFN, SecFL, SecFW and SecFC children have their same-named attribute set to empty, and the
    ''' document is saved back to Ziel.
    ''' </summary>
    Private Sub loescheSecDaten(Ziel As String)
        ' delete secure data if exist
        Dim xmlFile As XmlDocument
        Dim node As XmlNode
        Dim summaries As XmlNodeList
        Dim cnode As XmlNode

        Try
            xmlFile = New XmlDocument()
            xmlFile.Load(Ziel)
            ' A summary lacking any of the four nodes makes this throw. Nothing is saved, and the
            ' error goes on to the event log below.
            Try
                summaries = xmlFile.GetElementsByTagName("summary")
                For Each cnode In summaries
                    node = cnode.SelectSingleNode("SecFN")
                    node.Attributes("SecFN").Value = ""
                    node = cnode.SelectSingleNode("SecFL")
                    node.Attributes("SecFL").Value = ""
                    node = cnode.SelectSingleNode("SecFW")
                    node.Attributes("SecFW").Value = ""
                    node = cnode.SelectSingleNode("SecFC")
                    node.Attributes("SecFC").Value = ""
                Next
                xmlFile.Save(Ziel)
            Catch ex As Exception
                ' Rethrown so the outer handler writes the event log entry.
                Throw
            End Try
        Catch ex As Exception
            ' Load and save failures, such as a missing file, only go to the event log under Pfad.
            If Err.Number <> 0 Then
                'if file not exist
                FileOpen(99, Pfad & "iRecorder_Event_Log.txt", OpenMode.Append, OpenAccess.ReadWrite, OpenShare.Default, -1)
                PrintLine(99, Now & " Warning:" & Str(Err.Number) & " error in access to sec data")
                FileClose(99)
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Two paths. When a favourites or last-played list is active, the selected files are removed
    ''' from its folder with no confirmation, log or server notice. Otherwise the user must confirm,
    ''' and each record is deleted locally with its .xml and .txt companions. A 'Player:del='
    ''' message goes to the server first while linked and not in player-only mode.
    ''' </summary>
    Private Sub deleterecords()
        ' delete records on recorder server
        '------------------------------------------------------
        Dim Quelle As String
        Dim pointer01 As Integer
        Dim result As MsgBoxResult
        Dim Mvar As String
        Dim i As Integer
        Dim f1 As FileInfo
        Dim f2 As FileInfo
        Try
            If MainLog.SelectedItems.Count = 0 Then
                Exit Sub
            End If
            Mvar = ""
            ' The later checks win: FavPlay overrides mFavPlay, which overrides LastPlay.
            If LastPlay Then Mvar = MyLNS
            If mFavPlay Then Mvar = MyFAV
            If FavPlay Then Mvar = SysFAV
            If Mvar <> "" Then
                For i = 1 To MainLog.SelectedItems.Count
                    ' EE's border color is checked per record; a record in use stops the batch,
                    ' and earlier deletions stay done.
                    If Not EE.FlatAppearance.BorderColor = MyColorON Then
                        SysStatus.Text = "Record in Use!"
                        My.Computer.Audio.PlaySystemSound(System.Media.SystemSounds.Exclamation)
                        Exit Sub
                    Else
                        SysStatus.Text = (Str(i) & " deleted files")
                        Quelle = Mvar & MainLog.SelectedItems.Item(i - 1).ToString
                        My.Computer.FileSystem.DeleteFile(Quelle)
                        LabProc.Text = Val(LabProc.Text) + 1.ToString
                    End If
                Next
                BrowseRecords()    'update play list
                SysStatus.Text = "Ready"
                Exit Sub
            End If
            ' Without a link to the recorder, deletion in recorder mode is refused unless DelOR is
            ' checked.
            If (JustPlayer = False) And LinkOK = False Then
                If Konfig.DelOR.Checked = False Then
                    result = MsgBox("No connection to Recorder - Delete not possibile", MsgBoxStyle.OkOnly, "WARNING!")
                    SysStatus.Text = "Ready"
                    Exit Sub
                End If
            End If
            result = MsgBox("All selected records will be deleted! Are you Shure?", MsgBoxStyle.YesNo, "WARNING!")
            If result = MsgBoxResult.Yes Then
                If Konfig.RecManLog.Checked = True Then  'Record manipulation Log
                    FileClose(1)
                    FileOpen(1,
                               StoreRoot + "TMP\iREC_Player_Log.txt",
                               OpenMode.Append, OpenAccess.ReadWrite, OpenShare.Default, -1)
                End If
                For i = 1 To MainLog.SelectedItems.Count
                    If Not EE.FlatAppearance.BorderColor = MyColorON Then
                        SysStatus.Text = "Record in Use!"
                        My.Computer.Audio.PlaySystemSound(System.Media.SystemSounds.Exclamation)
                        FileClose(1)
                        Exit Sub
                    Else
                        SysStatus.Text = (Str(i) & " deleted files")
                        If JustPlayer = False Then
                            Quelle = StoreRoot + Periode + "\" + MainLog.SelectedItems.Item(i - 1).ToString
                        Else
                            Quelle = BrowseDir.Text & "\" + MainLog.SelectedItems.Item(i - 1).ToString
                        End If
                        If (JustPlayer = False) And (LinkOK = False) And Konfig.DelOR.Checked = False Then
                            result = MsgBox("No connection to Recorder - Delete not possibile", MsgBoxStyle.OkOnly, "WARNING!")
                            Exit For
                        End If
                        If LinkOK And JustPlayer = False Then
                            ' The server is told about each record before the local file is
                            ' removed.
                            SendToServer("Player:del=" + MainLog.SelectedItems.Item(i - 1).ToString)
                        End If
                        My.Computer.FileSystem.DeleteFile(Quelle)
                        If Konfig.RecManLog.Checked = True Then  'Record manipulation Log
                            PrintLine(1, Now & " Player Name: " & Konfig.PlayerName.Text & " DELETE record " & Quelle)
                        End If
                        LabProc.Text = Val(LabProc.Text) + 1.ToString
                        pointer01 = InStr(Quelle, ".wav")
                        If pointer01 = 0 Then
                            pointer01 = InStr(Quelle, ".mp3")
                        End If
                        If pointer01 > 0 Then
                            'changing file extension wav or mp3
                            Quelle = Mid(Quelle, 1, pointer01) + "xml"    'xml container file name
                            f1 = New System.IO.FileInfo(Quelle)
                            If f1.Exists Then
                                My.Computer.FileSystem.DeleteFile(Quelle)
                            End If
                            ' Quelle now holds the .xml name, but its first pointer01 characters
                            ' are unchanged, so the same prefix still yields the .txt name.
                            Quelle = Mid(Quelle, 1, pointer01) + "txt"      'secure data text file name
                            f2 = New System.IO.FileInfo(Quelle)
                            If f2.Exists Then
                                My.Computer.FileSystem.DeleteFile(Quelle)
                            End If
                        End If
                    End If
                Next
                FileClose(1)
                BrowseRecords()    'update play list
                SysStatus.Text = "Ready"
            End If
        Catch ex As Exception
            ' An error ends the batch without refreshing the list; records deleted before it stay
            ' deleted.
            Meldung("Error in File delete " & Err.Number.ToString(), True)
            FileClose(1)
        End Try
    End Sub

End Class
