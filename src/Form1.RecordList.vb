' Lists recorded call files for the chosen period, archive, favourites or browse folder, and
' manages the playlist built from the rows the user selects. BrowseRecords and BrowseTrack fill
' MainLog with file names, and BrowseRecords also builds the formatted LBschoen rows that sit
' beside it. DateHeader.Tag chooses the sort direction for both: "" means ascending and "1" means
' descending. Playdump copies the selection into Playlist, and the next and previous handlers then
' step RecCNT within PlistCnt. CodDec reverses its own scrambling of a file in place, and
' rSendToServer writes a line to the server link.
Imports System.IO
Imports WMPLib
Imports WMPLib.WMPPlayState

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads at most 32000 bytes into CodeArr(1..aa), XORs each with &amp;HF, swaps neighbour pairs
    ''' and writes the bytes back over the start of the same file. FileMode.Open does not truncate,
    ''' so bytes after aa keep their value. For a 10-byte file, aa is 9: nine bytes are processed,
    ''' byte 9 has no partner and is not swapped, and the tenth byte is left as it is. The return
    ''' value is untyped: True on success, False after an error has been reported.
    ''' </summary>
    Public Function CodDec(ByVal FileName As String)
        Dim MyStrRead As System.IO.BinaryReader
        Dim ByMy As Byte
        Dim CodeArr() As Byte
        Dim a, b, c As Integer
        Dim MyFileStrR As System.IO.FileStream
        Dim aa As Integer
        Dim MyStrWrite As System.IO.BinaryWriter
        Dim MyFileStrW As System.IO.FileStream
        Try
            '------------------------------------read file to code --------------------------------------
            MyFileStrR = New System.IO.FileStream(FileName, System.IO.FileMode.Open)
            MyStrRead = New System.IO.BinaryReader(MyFileStrR)
            If MyFileStrR.Length > 32000 Then
                aa = 32000
            Else
                aa = MyFileStrR.Length - 1
            End If
            ' Index 0 is never used. ReDim with upper bound aa gives slots 0..aa, and the loops
            ' run from 1 to aa.
            ReDim CodeArr(aa)
            For a = 1 To aa
                CodeArr(a) = MyStrRead.ReadByte() Xor &HF
            Next a


            ' Swaps neighbours (1,2), (3,4), … after the XOR; an odd last byte stays. Each pair
            ' swaps back on the next pass.
            For b = 1 To aa - 1 Step 2
                ByMy = CodeArr(b)
                CodeArr(b) = CodeArr(b + 1)
                CodeArr(b + 1) = ByMy
            Next b


            MyStrRead.Close()
            MyFileStrR.Close()


            '------------------------------------- file write-----------------------------------
            MyFileStrW = New System.IO.FileStream(FileName, System.IO.FileMode.Open)
            MyStrWrite = New System.IO.BinaryWriter(MyFileStrW)
            For c = 1 To aa
                MyStrWrite.Write(CodeArr(c))
            Next c
            MyStrWrite.Close()
            MyFileStrW.Close()
            Return True
        Catch ex As Exception
            ' Either stream can still be open here, because the failure may happen before or after
            ' the read stream was closed.
            If MyFileStrR IsNot Nothing Then MyFileStrR.Close()
            If MyFileStrW IsNot Nothing Then MyFileStrW.Close()
            Meldung("Error" & Err.Number.ToString & " in coding/decoding file " & FileName, True)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Flips the sort direction and then rebuilds the list so the new order shows.
    ''' </summary>
    Private Sub AbisZ_Click(sender As Object, e As EventArgs)
        AZex()
        BrowseRecords()
    End Sub


    ''' <summary>
    ''' Outside player mode, switches DateHeader.Tag between "" (ascending) and "1" (descending). In
    ''' player mode the order is left alone and only the IOin image and the IOout border colour are
    ''' reset.
    ''' </summary>
    Private Sub AZex()
        If Not JustPlayer Then
            If DateHeader.Tag = "" Then
                DateHeader.Tag = "1"
            Else
                DateHeader.Tag = ""
            End If
        Else
            IOin.BackgroundImage = My.Resources.hoerer_grau_in
            IOout.FlatAppearance.BorderColor = Color.DarkGray
        End If
    End Sub

    ''' <summary>
    ''' Shows the files in the period folder that match track. The folder name is the first 7
    ''' characters of the name. The name is used as a GetFiles pattern, so it can match several
    ''' files.
    ''' </summary>
    Public Sub BrowseTrack(ByVal track As String)
        If Konfig.PlStorePath.Text = "" Then Exit Sub
        Dim dirF As System.IO.FileInfo()
        Dim RecDir As DirectoryInfo
        Dim qryUp, qryDown As IOrderedEnumerable(Of FileInfo)
        Try
            Periode = Mid(track, 1, 7)
            RecDir = New DirectoryInfo(Konfig.PlStorePath.Text & Periode & "\")

            ' A .PCAP track that is gone may have been converted already. Mid up to InStr keeps
            ' the dot, so "X.PCAP" becomes "X.wav", then "X.mp3", the name searched for below. If
            ' neither exists, DirEmpty is set and the list is left unchanged.
            If InStr(track, ".PCAP") > 0 AndAlso Not My.Computer.FileSystem.FileExists(Konfig.PlStorePath.Text & Periode & "\" & track) Then
                If My.Computer.FileSystem.FileExists(Konfig.PlStorePath.Text & Periode & "\" & Mid(track, 1, InStr(track, ".PCAP")) & "wav") Then
                    track = Mid(track, 1, InStr(track, ".PCAP")) & "wav"
                ElseIf My.Computer.FileSystem.FileExists(Konfig.PlStorePath.Text & Periode & "\" & Mid(track, 1, InStr(track, ".PCAP")) & "mp3") Then
                    track = Mid(track, 1, InStr(track, ".PCAP")) & "mp3"
                Else
                    DirEmpty = True
                    Exit Sub
                End If
            End If

            ' If nothing matches, MainLog ends up empty, and KeinFile then sets DirEmpty and shows
            ' NoFiles.
            dirF = RecDir.GetFiles(track)


            If DateHeader.Tag = "" Then
                qryUp = From fi In dirF Order By fi.ToString Ascending
                MainLog.DataSource = New List(Of String)(From fi In qryUp Select fi.Name)
            Else
                qryDown = From fi In dirF Order By fi.ToString Descending
                MainLog.DataSource = New List(Of String)(From fi In qryDown Select fi.Name)
            End If
            LabEintr.Text = MainLog.Items.Count.ToString
            KeinFile()
            Exit Sub
        Catch ex As Exception
            Meldung("Error in browsing records", True)
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Keeps DirEmpty and the NoFiles label in step with the number of items in MainLog. Every
    ''' browse path that fills the list calls this.
    ''' </summary>
    Private Sub KeinFile()
        If MainLog.Items.Count = 0 Then
            DirEmpty = True
            NoFiles.Visible = True
        Else
            DirEmpty = False
            NoFiles.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Resolves the folder to list, normalises old file names, builds a wildcard pattern from the
    ''' filter controls and fills MainLog. It also fills LBschoen with one readable row per item,
    ''' holding the date, time, direction, parties and size.
    ''' </summary>
    Public Sub BrowseRecords()

        '-----No Selected TEL
        If Not LastPlay And Not mFavPlay And Not FavPlay Then
            ' These early exits apply only when no favourites or last-played list is active. A
            ' missing store path, an empty Periode or a cleared showDirflag stops the listing. An
            ' empty Periode also clears MainLog first.
            If Konfig.PlStorePath.Text = "" And Not JustPlayer Then Exit Sub
            If Not ArchievEin And Not JustPlayer Then
                If Periode = "" Then
                    MainLog.DataSource = Nothing
                    KeinFile()
                    Exit Sub
                End If
                If showDirflag = False Then Exit Sub
            End If
        End If
        Dim strW As String
        Dim FilterAname, FilterBname, IOname, Tagname, IOrich As String
        Dim UpOrdown As Boolean
        Dim dirFIO(), dirF() As System.IO.FileInfo
        Dim laenge, br, mycnt As Integer
        Dim TANname As String
        Dim fsize As String
        Dim dateORG As String
        Dim Tmm As Double
        Dim cc As Long
        Dim ActPath As String
        Dim arrT() As Object
        Dim DevsE, DevsA As String
        Dim RecDir As DirectoryInfo
        Dim qryUp, qryDown As IOrderedEnumerable(Of FileInfo)
        Try
            ' The first true flag wins. Last-played comes first, then the two favourites lists,
            ' then archive, slave and period folders outside player mode, and finally BrowseDir in
            ' player mode.
            If LastPlay Then
                ActPath = MyLNS
            ElseIf mFavPlay Then
                ActPath = MyFAV
            ElseIf FavPlay Then
                ActPath = SysFAV
            ElseIf Not JustPlayer Then
                If ArchievEin Then
                    ActPath = Konfig.BUPath.Text
                ElseIf BeAslave Then
                    ActPath = MySHD
                    FileTrans = False
                Else
                    ActPath = Konfig.PlStorePath.Text & Periode & "\"
                End If
            Else
                ActPath = BrowseDir.Text
            End If
            RecDir = New DirectoryInfo(ActPath)
            If Not JustPlayer AndAlso Konfig.HttpServer.Checked = False Then
                ' Names in the form DD_MM_YYYY_rest are renamed to YYYY_MM_DD_rest by taking the
                ' characters at 7–11, 4–6, 1–3 and then from 12 onward. This makes them match the
                ' pattern built below. One failed rename ends the loop.
                dirFIO = RecDir.GetFiles("??_??_????_*.*")
                If dirFIO.Count <> 0 Then

                    Try
                        For aa = 0 To dirFIO.Count - 1
                            dateORG = Mid(dirFIO(aa).Name, 7, 5) & Mid(dirFIO(aa).Name, 4, 3) & Mid(dirFIO(aa).Name, 1, 3) & Mid(dirFIO(aa).Name, 12, 1000)
                            My.Computer.FileSystem.RenameFile(ActPath & dirFIO(aa).Name, dateORG)
                        Next
                    Catch ey As Exception
                        Meldung("Error in nename bad filemnames", True)
                    End Try
                End If
            End If
            ActDir = ActPath

            FilterAname = "*"
            IOname = "*"
            FilterBname = "*"
            ' These defaults match any name. Each filter control that is not empty replaces its
            ' part of the pattern.
            Tagname = "??"


            DevsA = "????"
            DevsE = "??"
            If IOdir <> "" Then IOname = IOdir
            If AFilter.Text = "" Then
                FilterAname = "*"
            Else
                FilterAname = AFilter.Text
            End If

            If BFilter.Text = "" Then
                FilterBname = "*"
            Else
                FilterBname = BFilter.Text
            End If
            If TagFilter.Text <> "" Then Tagname = TagFilter.Text


            ' Only archive browsing lets Period and S_Monat narrow the first two fields of the
            ' name.
            If ArchievEin Then
                If Period.Text <> "" Then DevsA = Period.Text
                If S_Monat.Text <> "" Then DevsE = S_Monat.Text
            End If


            ' Player mode lists every file in the folder that extFilter accepts, with no name
            ' pattern or LBschoen rows. formatTyp 0 admits .wav, .mp3 and .wma, and any other
            ' value admits only .pcap. The video extensions are replaced by empty strings before
            ' they are used.
            If JustPlayer Then
                Dim extFilter As New ExtensionFilter
                Dim A_ext, M_ext, WMA_ext As String
                If formatTyp = 0 Then
                    A_ext = ".wav"
                    M_ext = ".mp3"
                    WMA_ext = ".wma"
                Else
                    A_ext = ".pcap"
                    M_ext = ""
                    WMA_ext = ""
                End If
                Dim AVI_ext, WMV_ext, MP4_ext, MPG_ext As String
                AVI_ext = ".avi"
                WMV_ext = ".wmv"
                MP4_ext = ".mp4"
                MPG_ext = ".mpg"
                AVI_ext = ""
                WMV_ext = ""
                MP4_ext = ""
                MPG_ext = ""
                strW = "*.*"
                extFilter.Extensions = {A_ext, M_ext, WMA_ext, AVI_ext, WMV_ext, MP4_ext, MPG_ext}
                Dim allFiles() As String
                allFiles = System.IO.Directory.GetFiles(ActPath)
                Dim vFiles() As String = Array.FindAll(allFiles, AddressOf extFilter.Matches)
                ' Only the file name is listed, cut at 188 characters.
                For br = 0 To vFiles.Count - 1
                    vFiles(br) = Mid(Path.GetFileName(vFiles(br)), 1, 188)
                Next
                MainLog.DataSource = vFiles

                LabEintr.Text = MainLog.Items.Count.ToString
                KeinFile()
                Exit Sub
            End If


            LBschoen.Items.Clear()
            If formatTyp = 0 Then
                IOrich = ".wav"
            ElseIf formatTyp = 1 Then
                IOrich = ".mp3"
            Else
                IOrich = ".pcap"
            End If
            If TANtext.Text <> "" Then
                TANname = "*" & "T" & TANtext.Text
            Else
                TANname = "*"
            End If
            ' With no filters set, the pattern is "????_??_??_*_*.*.**.wav" for formatTyp 0. That
            ' is four underscore-separated fields, then the caller, direction and callee separated
            ' by dots, then an optional "*T<TAN>" and the extension.
            strW = DevsA & "_" & DevsE & "_" & Tagname & "_" & "*" & "_" & FilterAname & "." & IOname & "." & FilterBname & TANname & IOrich

            dirF = RecDir.GetFiles(strW).OrderBy(Function(fi) fi.ToString).ToArray
            ReDim arrT(10)


            mycnt = 0
            If DateHeader.Tag = "" Then
                qryUp = From fi In dirF Order By fi.ToString Ascending
                MainLog.DataSource = New List(Of String)(From fi In qryUp Select fi.Name)
                UpOrdown = False
            Else
                qryDown = From fi In dirF Order By fi.ToString Descending
                MainLog.DataSource = New List(Of String)(From fi In qryDown Select fi.Name)
                UpOrdown = True
            End If
            ' mycnt starts one past the last index of dirF, so the descending walk reads
            ' dirF(mycnt - 1) and counts down.
            laenge = MainLog.DataSource.Count - 1
            mycnt = laenge + 1
            ' The sizes are taken from dirF by position, not from the listed item. So the list
            ' order must be dirF order (sorted ascending above), and descending walks dirF from
            ' the end.
            For cc = 0 To laenge
                arrT = MainLog.Items(cc).ToString.Split("_"c)
                fsize = ""
                If UpOrdown Then
                    ' Sizes are shown in whole thousands of bytes. A 1234567-byte file gives Tmm
                    ' 1234.
                    Tmm = Int(dirF(mycnt - 1).Length / 1000)
                    fsize = Tmm.ToString
                    mycnt = mycnt - 1
                Else
                    Tmm = Int(dirF(cc).Length / 1000)
                    fsize = Tmm.ToString
                End If
                ' For four or more digits, a dot is put before the last three. 1234 becomes
                ' "1.234", and 56 stays "56".
                If Len(fsize) > 3 Then fsize = Mid(fsize, 1, Len(fsize) - 3) & "." & Mid(fsize, Len(fsize) - 2, 80)
                ' Pads to 20 spaces plus the number and then drops four spaces, leaving 16 spaces
                ' in front to right-align the column.
                fsize = Space(20) & fsize
                fsize = Mid(fsize, 5, Len(fsize) - 4)
                If arrT.Count > 3 Then
                    ' Times of three digits get a leading zero, so "930" becomes "0930" and then
                    ' "09:30". The date is shown as field 2, field 1 and field 0 of the name,
                    ' joined by "-".
                    If Len(arrT(3)) = 3 Then arrT(3) = "0" + arrT(3)
                    dateORG = Space(1) + arrT(2) + "-" + arrT(1) + "-" + arrT(0) + Space(2) + Mid(arrT(3), 1, 2) + ":" + Mid(arrT(3), 3, 2) + Space(5)
                    ' The rest after the time is caller.direction.callee. "i" or "I" is shown as
                    ' incoming "<-", anything else as "->". The caller is padded or cut to 22 characters.
                    arrT = arrT(4).Split(".")
                Else
                    ' Names with four or fewer underscore parts are shown unformatted.
                    dateORG = MainLog.Items(cc).ToString
                End If

                If arrT.Count > 1 Then
                    dateORG = dateORG + Mid(arrT(0) + Space(22), 1, 22) + vbTab
                    If LCase(arrT(1)) = "i" Then dateORG = dateORG + "<-  " Else dateORG = dateORG + "->  "
                    dateORG = dateORG + arrT(2)
                Else
                    ' If the part after the time has no dot, the raw name replaces the partly
                    ' built row.
                    dateORG = MainLog.Items(cc).ToString
                End If
                ' Val skips the leading spaces, so a file under 1000 bytes gives 0 and gets no
                ' size column. Otherwise the text is padded and cut to 80 characters before the
                ' tab and size.
                If Val(fsize) <> 0 Then
                    dateORG = Mid(dateORG + Space(30), 1, 80)
                    dateORG = dateORG + vbTab & fsize
                End If
                LBschoen.Items.Add(dateORG)
            Next
            LabEintr.Text = MainLog.Items.Count.ToString
            KeinFile()
            Exit Sub
        Catch ex As Exception
            Meldung("Error in browsing records", True)
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Stores the chosen period for the other browse code. It reloads only when a period is set and
    ''' showDirflag allows listing, and in slave mode it calls Http_Anfrage("SD", "") first.
    ''' </summary>
    Private Sub Period_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Period.SelectedIndexChanged
        Periode = Period.Text
        If Periode <> "" AndAlso showDirflag = True Then
            If BeAslave Then Http_Anfrage("SD", "")
            BrowseRecords()
        End If
    End Sub
    Private Sub S_Monat_SelectedIndexChanged(sender As Object, e As EventArgs) Handles S_Monat.SelectedIndexChanged
        BrowseRecords()
    End Sub

    Private Sub Period_MouseHover(sender As Object, e As EventArgs) Handles Period.MouseHover
        Cursor.Current = System.Windows.Forms.Cursors.Hand
    End Sub
    Private Sub Period_MouseLeave(sender As Object, e As EventArgs) Handles Period.MouseLeave
        Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub

    Private Sub Period_MouseMove(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles Period.MouseMove
        Cursor.Current = System.Windows.Forms.Cursors.Hand
    End Sub

    ''' <summary>
    ''' The filter text is applied only when Enter is pressed, not on every keystroke.
    ''' </summary>
    Private Sub AFilter_Enter(sender As Object, e As KeyEventArgs) Handles AFilter.KeyDown
        If e.KeyCode = Keys.Enter Then
            BrowseRecords()
        End If
    End Sub

    Private Sub bFilter_Enter(sender As Object, e As KeyEventArgs) Handles BFilter.KeyDown
        If e.KeyCode = Keys.Enter Then
            BrowseRecords()
        End If
    End Sub

    ''' <summary>
    ''' Same slave-mode request as a period change, but it reloads even when showDirflag is off.
    ''' </summary>
    Private Sub TagFilter_SelectedIndexChanged1(sender As Object, e As EventArgs) Handles TagFilter.SelectedIndexChanged
        If BeAslave Then Http_Anfrage("SD", "")
        BrowseRecords()
    End Sub

    Private Sub TagFilter_MouseHover(sender As Object, e As EventArgs) Handles TagFilter.MouseHover
        Cursor.Current = System.Windows.Forms.Cursors.Hand
    End Sub
    Private Sub TagFilter_MouseLeave(sender As Object, e As EventArgs) Handles TagFilter.MouseLeave
        Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub

    Private Sub TagFilter_MouseMove(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles TagFilter.MouseMove
        Cursor.Current = System.Windows.Forms.Cursors.Hand
    End Sub

    ''' <summary>
    ''' MLmall.Tag toggles between select-all and deselect-all on LBschoen. The row count comes from
    ''' MainLog, so this relies on LBschoen holding one row per MainLog item, as BrowseRecords
    ''' builds it.
    ''' </summary>
    Private Sub MLmall_Click(sender As System.Object, e As System.EventArgs) Handles MLmall.Click
        Try
            If MLmall.Tag = Nothing Then
                MLmall.Tag = "1"
                For j = 0 To MainLog.Items.Count - 1
                    LBschoen.SetSelected(j, True)
                Next
            Else
                MLmall.Tag = Nothing
                For s = 0 To MainLog.Items.Count - 1
                    LBschoen.SetSelected(s, False)
                Next
            End If
        Catch ex As Exception
            Meldung("Error " & Err.Number.ToString & " in mark all", True)
        End Try
    End Sub
    ''' <summary>
    ''' Fills Playlist from the MainLog selection. Playlist(0) holds the count as text and slots 1
    ''' to count hold the file names, with at most 99 entries. With nothing selected, the count is
    ''' set to "0" and the counters are left untouched.
    ''' </summary>
    Public Sub Playdump()
        Dim counts As Integer
        If MainLog.SelectedItems.Count = 0 Then
            Playlist(0) = "0"
            Exit Sub
        End If
        Try
            Playlist(0) = "0"
            counts = MainLog.SelectedItems.Count
            If counts > 99 Then counts = 99
            Dim pcc As String
            Dim cut As Integer
            For i = 1 To counts
                If JustPlayer Then
                    If InStr(MainLog.SelectedItems(i - 1).ToString, ".pcap") > 0 Then
                        '----------------------------------------normal file to track play--------------------------------------

                        pcc = RTrim(BrowseDir.Text) + MainLog.SelectedItems(i - 1).ToString
                        ' In player mode a selected .pcap is passed to Konvert first. The playlist
                        ' then takes the same name with "wav" after the dot, because Mid up to
                        ' InStr keeps the dot.
                        Konvert(pcc, True)
                        Playlist(i) = Mid(MainLog.SelectedItems(i - 1), 1, InStr(MainLog.SelectedItems(i - 1), ".pcap")) & "wav"
                    Else
                        Playlist(i) = MainLog.SelectedItems(i - 1).ToString
                    End If
                Else
                    Playlist(i) = MainLog.SelectedItems(i - 1).ToString
                End If
                ' Playlist(0) + 1 adds numerically, and Str writes it back with a leading space
                ' that Val ignores. Three selections leave cut at 3 and PlistCnt at "03".
                cut = Val(Playlist(0) + 1)
                If cut > 99 Then Exit For
                Playlist(0) = Str(cut)
            Next

            PlistCnt.Text = cut.ToString("00")

            ' RecCNT starts at the first entry. The counters appear only when there is more than
            ' one entry, and in that case Looping1 is clicked if its Tag is "1".
            If cut > 0 Then RecCNT.Text = "01" Else RecCNT.Text = "00"
            If cut > 1 Then
                PlistCnt.Visible = True
                RecCNT.Visible = True

                If Looping1.Tag = "1" Then
                    Looping1.PerformClick()
                End If
            Else
                PlistCnt.Visible = False
                RecCNT.Visible = False
            End If
        Catch ex As Exception
            Meldung("Error in Playlist " & Err.Number.ToString, True)
        End Try
    End Sub
    ''' <summary>
    ''' Ignored while FileTrans or HttpJob is set. A one-entry playlist moves through the list with
    ''' NextIndexPlay instead. When the player is stopped or Looping1.Tag is "", NRecPlay advances
    ''' the counter. Otherwise the player is only stopped.
    ''' </summary>
    Private Sub NextRecord_Click(sender As Object, e As EventArgs) Handles NextRecord.Click
        On Error Resume Next
        If FileTrans Or HttpJob Then Exit Sub
        If Val(PlistCnt.Text) = 1 Then NextIndexPlay() : Exit Sub
        If MediaPlayer1.playState = wmppsStopped Then
            NRecPlay()
        Else
            If Looping1.Tag = "" Then
                NRecPlay()
            Else
                MediaPlayer1.Ctlcontrols.stop()
            End If
        End If
    End Sub
    Private Sub NextRecord_MouseHover(sender As Object, e As EventArgs) Handles NextRecord.MouseHover
        Cursor.Current = System.Windows.Forms.Cursors.Hand
    End Sub
    Private Sub NextRecord_MouseLeave(sender As Object, e As EventArgs) Handles NextRecord.MouseLeave
        Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub

    Private Sub NextRecord_MouseMove(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles NextRecord.MouseMove
        Cursor.Current = System.Windows.Forms.Cursors.Hand
    End Sub

    ''' <summary>
    ''' Moves RecCNT to the next entry while PLTimer is held off. Past the end it wraps to 1: with
    ''' RecCNT "03" and PlistCnt "03", Du is 4, which becomes 1. A step that does not wrap also
    ''' resets the Auss1A/Auss1B tags, calls stellAussDa and turns off the GLNAussLoop loop.
    ''' </summary>
    Private Sub NRecPlay()
        On Error Resume Next
        PLTimer.Enabled = False
        If Val(PlistCnt.Text) = 0 Then PLTimer.Enabled = True : Exit Sub

        Dim Du As Integer

        Du = Val(RecCNT.Text) + 1
        If Du > Val(PlistCnt.Text) Then
            Du = 1
        Else
            Auss1A.Tag = "0"
            Auss1B.Tag = "0"
            stellAussDa()
            DoAussLoop = False
            GLNAussLoop.Visible = False
        End If
        RecCNT.Text = Du.ToString("00")
        ' Lets the new counter text paint before PLTimer runs again.
        Application.DoEvents()

        PLTimer.Enabled = True
    End Sub

    ''' <summary>
    ''' Steps RecCNT back and wraps from the first entry to the last, so "01" becomes PlistCnt. A
    ''' one-entry list uses PrevIndexPlay, an empty one does nothing, and here the player is only
    ''' stopped.
    ''' </summary>
    Private Sub PrevRecord_Click(sender As Object, e As EventArgs) Handles PrevRecord.Click
        On Error Resume Next
        If FileTrans Or HttpJob Then Exit Sub
        If Val(PlistCnt.Text) = 0 Then Exit Sub
        If Val(PlistCnt.Text) = 1 Then PrevIndexPlay() : Exit Sub
        Dim du As Integer
        du = Val(RecCNT.Text) - 1
        If du <= 0 Then du = Val(PlistCnt.Text)
        RecCNT.Text = du.ToString("00")
        MediaPlayer1.Ctlcontrols.stop()
    End Sub

    Private Sub PrevRecord_MouseHover(sender As Object, e As EventArgs) Handles PrevRecord.MouseHover
        Cursor.Current = System.Windows.Forms.Cursors.Hand
    End Sub
    Private Sub PrevRecord_MouseLeave(sender As Object, e As EventArgs) Handles PrevRecord.MouseLeave
        Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub

    Private Sub PrevRecord_MouseMove(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles PrevRecord.MouseMove
        Cursor.Current = System.Windows.Forms.Cursors.Hand
    End Sub

    '################################################## Slave:SD Server senden ####################################################
    Public Sub rSendToServer(ByVal SendMess As String)

        ' A successful write and flush clears the SRVtry indicator. Any exception marks the link
        ' as down through rLinkOK and rlinkDown, and nothing is retried.
        Try
            rstreamw.WriteLine(SendMess)
            rstreamw.Flush()
            SRVtry.Visible = False
            SRVtry.BackColor = Color.Transparent
        Catch

            rLinkOK = False
            rlinkDown()

        End Try

    End Sub
End Class
