' Fills the record-detail area of the form for the recording named in OrgUrl.Text, and keeps its
' note file and the last-played list. StringDisplay is the entry point. In player mode it shows
' only file facts. Otherwise it parses the file name into direction, date, caller, called number,
' duration and ID, and works out the size. It then calls XMLabfragen, which finds and decrypts the
' XML call record, hands it to XMLDecoder and then to Lesenote, which loads the note text and the
' four snap pairs into SNAP and the Auss tags. OrgPeriode picks the month folder for both lookups,
' and WriteLNS records a played recording.
Imports System.IO
Imports System.Collections.ObjectModel
#Disable Warning IDE1006 ' Naming Styles
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Empties the four record labels and their Tags, then resets the volume tooltips; the Dictate
    ''' tooltips are set after the clearing, so they become empty too.
    ''' </summary>
    Private Sub LabClear()
        LabID.Text = ""
        LabTTA.Text = ""
        LabCalled.Text = ""
        LabCaller.Text = ""
        LabID.Tag = ""
        LabTTA.Tag = ""
        LabCalled.Tag = ""
        LabCaller.Tag = ""
        ToolTip1.SetToolTip(LeftVolume2, "Left")
        ToolTip1.SetToolTip(VPB2, "Left")
        ToolTip1.SetToolTip(RightVolume2, "Right")
        ToolTip1.SetToolTip(VPB3, "Right")
        Dictate.TT1.SetToolTip(Dictate.RC, LabCaller.Text)
        Dictate.TT1.SetToolTip(Dictate.LC, LabCalled.Text)
    End Sub

    ''' <summary>
    ''' An exception is only logged, so a failure leaves the labels partly filled from this
    ''' recording and partly cleared.
    ''' </summary>
    Private Sub StringDisplay()
        Try
            Dim i As Integer
            Dim s As String
            Dim t As String
            Dim fi As FileInfo
            Dim nenner As String
            ' Player mode: the file is BrowseDir plus OrgUrl, no name parsing is done, and the
            ' Exit Sub below skips XMLabfragen, so no call record or note is loaded.
            TrackTime = 0

            'hier prüfen ob Name passt : xml player
            If HttpView = True Then
                checkhttpXML()
            End If

            If JustPlayer = True Then
                Dim Justfi = New FileInfo(BrowseDir.Text & OrgUrl.Text)
                If Justfi.Exists = True Then
                    'für Forme1
                    LabID.Text = LTrim(Justfi.Name)
                    ToolTip1.SetToolTip(LeftVolume2, "Left")
                    ToolTip1.SetToolTip(VPB2, "Left")
                    ToolTip1.SetToolTip(RightVolume2, "Right")
                    ToolTip1.SetToolTip(VPB3, "Right")
                    Dictate.TT1.SetToolTip(Dictate.RC, LabCaller.Text)
                    Dictate.TT1.SetToolTip(Dictate.LC, LabCalled.Text)
                    If Justfi.Extension = ".mp3" Then
                        Dim id3 = New MP3ID3v1(BrowseDir.Text & OrgUrl.Text)
                        DateLab.Text = id3(MP3ID3v1.FrameTypes.Year)
                        ToolTip1.SetToolTip(LeftVolume2, "Left")
                        ToolTip1.SetToolTip(VPB2, "Left")
                        ToolTip1.SetToolTip(RightVolume2, "Right")

                        ' For MP3 files the ID3v1 tag gives the year for the date label and "track
                        ' - title" for the ID label.
                        LabID.Text = id3(MP3ID3v1.FrameTypes.Track) & " - " & id3(MP3ID3v1.FrameTypes.Title)
                    Else
                        DateLab.Text = Justfi.CreationTime.ToString
                        LabCaller.Text = ""
                        LabCalled.Text = ""
                        LabTTA.Text = ""
                    End If
                    ' Size in thousands of bytes with a dot before the last three digits: 12345678
                    ' bytes gives Int(12345.678) = 12345, shown as "12.345"; 999 bytes gives "0".
                    If My.Computer.FileSystem.FileExists(BrowseDir.Text & OrgUrl.Text) = True Then
                        Dim xSIZE As FileInfo = My.Computer.FileSystem.GetFileInfo(BrowseDir.Text & OrgUrl.Text)
                        SecFL = xSIZE.Length
                        Dim nenner2 As Double = Int(SecFL / 1000)
                        nenner = nenner2.ToString
                        If Len(nenner) > 3 Then
                            FDim.Text = Mid(nenner, 1, Len(nenner) - 3) & "." & Mid(nenner, Len(nenner) - 2, 80)
                        Else
                            FDim.Text = nenner
                        End If
                    End If
                End If
                Exit Sub
            End If

            LabClear()
            ' n is the position of the direction marker: ".O." chooses PfeilU, otherwise ".I."
            ' chooses PfeilO; with neither marker n stays 0 and the ".U." branch below is used.
            Dim n As Integer = InStr(UCase(OrgUrl.Text), ".O.")
            Dim tel As String = ""
            If n = 0 Then
                n = InStr(UCase(OrgUrl.Text), ".I.")
                Richtpic.BackgroundImage = My.Resources.PfeilO
            Else
                Richtpic.BackgroundImage = My.Resources.PfeilU
            End If

            ' The date comes from fixed positions: year 1-4, month 6-7, day 9-10, time from 12. If
            ' characters 12-15 hold an underscore the hour has one digit, so "YYYY-MM-DD_930_"
            ' gives "09:30" through Val and the "00" format.
            DateLab.Text = Mid(OrgUrl.Text, 12, 4)
            If InStr(DateLab.Text, "_") > 0 Then
                DateLab.Text = " " & Mid(OrgUrl.Text, 9, 2) & "." & Mid(OrgUrl.Text, 6, 2) & "." & Mid(OrgUrl.Text, 1, 4) & "  " & Val(Mid(OrgUrl.Text, 12, 1)).ToString("00") & ":" & Mid(OrgUrl.Text, 13, 2)
            Else
                DateLab.Text = " " & Mid(OrgUrl.Text, 9, 2) & "." & Mid(OrgUrl.Text, 6, 2) & "." & Mid(OrgUrl.Text, 1, 4) & "  " & Mid(OrgUrl.Text, 12, 2) & ":" & Mid(OrgUrl.Text, 14, 2)
            End If

            DateLab.Text = LTrim(DateLab.Text)
            ' Walks back from the marker to the nearest underscore before it; the text between is
            ' the caller, so "_4711.O.0815_12_ID.wav" gives caller "4711". Without such an
            ' underscore the caller stays empty.
            If n > 0 Then
                For i = n To 1 Step -1
                    s = Mid(OrgUrl.Text, i - 1, 1)
                    If s = "_" Then
                        'erstes blank
                        LabCaller.Text = Mid(OrgUrl.Text, i, n - i)
                        LabCaller.Tag = Mid(OrgUrl.Text, i, n - i)
                        ToolTip1.SetToolTip(LeftVolume2, LabCaller.Text)
                        ToolTip1.SetToolTip(VPB2, LabCaller.Text)
                        Exit For
                    End If
                Next
                ' After the three-character marker come the called number, the duration in seconds
                ' and the ID, separated by underscores: "0815_12_ID.wav" gives "0815", "12 s." and
                ' "ID". When an underscore is missing, n is 0 and Mid keeps tel whole, so the next
                ' field is searched in the same text.
                tel = Mid(OrgUrl.Text, n + 3, 100)
                n = InStr(tel, "_")
                If n > 0 Then
                    LabCalled.Text = Mid(tel, 1, n - 1)
                    LabCalled.Tag = Mid(tel, 1, n - 1)
                    Dictate.TT1.SetToolTip(Dictate.RC, LabCalled.Text)
                End If
                tel = Mid(tel, n + 1, 100)
                n = InStr(tel, "_")
                If n > 0 Then
                    TTRpic.Visible = False
                    LabTTA.Text = Mid(tel, 1, n - 1) & " s."
                End If
                tel = Mid(tel, n + 1, 100)
                n = InStr(tel, ".wav")
                If n <= 0 Then
                    n = InStr(tel, ".mp3")
                    If n <= 0 Then
                        n = InStr(tel, ".pcap")
                    End If
                End If
                If n > 0 Then
                    tel = Mid(tel, 1, n - 1)
                    LabID.Text = tel
                End If
            Else
                ' Unknown direction: the labels show "?", and the ID is taken from character 25
                ' on, behind a leading space, up to ".wav" only.
                n = InStr(UCase(OrgUrl.Text), ".U.")
                If n > 0 Then
                    LabTTA.Text = " ?"
                    LabCaller.Text = " ?"
                    LabCalled.Text = " ?"
                    LabCaller.Tag = "?"
                    LabCalled.Tag = "?"
                    ToolTip1.SetToolTip(LeftVolume2, "Left")
                    ToolTip1.SetToolTip(VPB2, "Left")
                    ToolTip1.SetToolTip(RightVolume2, "Right")
                    ToolTip1.SetToolTip(VPB3, "Right")
                    Dictate.TT1.SetToolTip(Dictate.RC, LabCaller.Text)
                    Dictate.TT1.SetToolTip(Dictate.LC, LabCalled.Text)

                    tel = " " & Mid(OrgUrl.Text, 25, 100)
                    n = InStr(tel, ".wav")
                    If n > 0 Then
                        tel = Mid(tel, 1, n - 1)
                        LabID.Text = tel
                    End If
                End If
            End If

            'hier das File wieder status L oder U
            '* V S A sowie Filegröße und Aufnahmedatum
            If ArchievEin = True Then
                ' Archive mode looks directly under StoreRoot with no month folder; FDim and the
                ' SecF values change only when the file is found.
                If My.Computer.FileSystem.FileExists(StoreRoot & OrgUrl.Text) = True Then
                    fi = My.Computer.FileSystem.GetFileInfo(StoreRoot & OrgUrl.Text)
                    SecFN = fi.Name
                    SecFL = fi.Length
                    SecFW = fi.LastWriteTime
                    SecFC = fi.CreationTime

                    Dim nenner2 As Double = Int(SecFL / 1000)
                    s = nenner2.ToString
                    If Len(s) > 3 Then
                        FDim.Text = Mid(s, 1, Len(s) - 3) & "." & Mid(s, Len(s) - 2, 80)
                    Else
                        FDim.Text = s
                    End If
                End If
            Else
                ' Cleared first, so a recording that is not found shows no size of another one.
                SecFL = 0
                ' In HTTP view the size is asked of the server with "SI"; with PlayerManualStop
                ' set the request is sent twice.
                If HttpView = True Then
                    If PlayerManualStop = True Then
                        Http_Anfrage("SI", OrgUrl.Text)
                    End If
                    Http_Anfrage("SI", OrgUrl.Text)
                Else
                    t = StoreRoot & OrgPeriode() & "\" & OrgUrl.Text
                    If My.Computer.FileSystem.FileExists(t) = True Then
                        fi = My.Computer.FileSystem.GetFileInfo(t)
                        SecFN = fi.Name
                        SecFL = fi.Length
                        SecFW = fi.LastWriteTime
                        SecFC = fi.CreationTime
                    End If
                End If
                Dim nenner2 As Double = Int(SecFL / 1000)
                nenner = nenner2.ToString
                If Len(nenner) > 3 Then
                    FDim.Text = Mid(nenner, 1, Len(nenner) - 3) & "." & Mid(nenner, Len(nenner) - 2, 80)
                Else
                    FDim.Text = nenner
                End If
                ' Overrides the computed size shown for a favourite played through mFavPlay.
                If mFavPlay = True Then
                    FDim.Text = "999"
                End If
            End If

            'xml agent fragen
            XMLabfragen()
        Catch ex As Exception
            ' Err.Number is read from the Visual Basic Err object, which a Catch block fills for
            ' the caught exception.
            Meldung("Error " & Err.Number.ToString & " in Display Record", True)
        End Try
    End Sub

    ''' <summary>
    ''' The month folder of the recording in OrgUrl. The favourite and last-played lists hold
    ''' recordings of any month, each in the month of its first seven characters, as BrowseTrack
    ''' takes it; the other lists show the month of Periode.
    ''' </summary>
    Private Function OrgPeriode() As String
        If LastPlay Or mFavPlay Or FavPlay Then Return Mid(OrgUrl.Text, 1, 7)
        Return Periode
    End Function

    ''' <summary>
    ''' Locates the XML call record of the current recording, decrypts and decodes it, then loads
    ''' its note file; with no XML the note controls are disabled.
    ''' </summary>
    Private Sub XMLabfragen()
        'xml file decoder agent
        Try
            Dim Url001 As String = OrgUrl.Text
            Dim Note As String
            Dim i As Integer
            Dim t As String
            ' Changed marks are saved first, with the note text, into the note file of the
            ' recording they were set on; a recording without a call record has none.
            If SnapFlag And NoteDatei <> "" Then NoteSchreiben()
            ' Reset before Lesenote sets NoteDatei again, so marks of the previous recording
            ' cannot be written into another recording's note file.
            SnapFlag = False
            NoteDatei = ""
            MyXMLString = ""

            'pruefen ob Tan 6 stellen sonst leer, sowie Uhrzeit
            Try
                ' The TAN is kept only if it parses as a whole number of exactly six digits; CLng
                ' drops leading zeros, so "012345" becomes "12345" and is cleared.
                TANtext.Text = CLng(TANtext.Text).ToString
            Catch ex As Exception
                TANtext.Text = ""
            End Try
            TANtext.Text = LTrim(RTrim(TANtext.Text))
            If Len(TANtext.Text) <> 6 Then
                TANtext.Text = ""
            End If
            'wenn in Url "T" dann wenn TAN nummer keine letzten 6 Ziffern
            'zurückheckseln, da bei Anrufumleitungen mehrere TAN
            If InStr(Url001, "T") > 0 Then
                Try
                    t = CLng(Mid(Url001, InStr(Url001, "T") + 1, 6)).ToString
                Catch ex As Exception
                    t = ""
                End Try
                t = LTrim(RTrim(t))
                If Len(t) = 6 Then
                    'nur 6 Ziffern
                    Url001 = Mid(Url001, 1, InStr(Url001, "T") - 1) + Mid(Url001, InStr(Url001, "T") + 7, 10)
                End If
                t = ""
            End If

            'wenn .wav oder .mp3 oder pcap raus
            i = InStr(Url001, ".wav")
            t = ""
            If i = 0 Then
                i = InStr(Url001, ".mp3")
            End If
            If i = 0 Then
                i = InStr(Url001, ".pcap")
            End If
            If i > 0 Then
                XMLFileName = Mid(Url001, 1, i) & "txt"
                ' The XML is looked for in the archive root, in MySHD for the HTTP view, or else
                ' in the month folder from OrgPeriode.
                If ArchievEin = True Then
                    t = StoreRoot & Mid(Url001, 1, i) & "xml"
                ElseIf HttpView = True Then
                    t = MySHD & Mid(Url001, 1, i) & "xml"
                Else
                    t = StoreRoot & OrgPeriode() & "\" & Mid(Url001, 1, i) & "xml"
                End If
            Else
                Exit Sub
            End If
            Dim xmlfi = New FileInfo(t)
            NoteText.Text = ""
            ' Lesenote is not reached here, so NoteDatei stays empty and no marks are saved for
            ' this recording.
            If xmlfi.Exists = False Then
                ListView1.Items.Clear()
                NoteText.Text = "no note possible"
                Aussrec.Visible = False
                EditNote.Visible = False
                ManiStatus.Text = "unknown"
                ManiStatus.BackColor = Color.Transparent
                Exit Sub
            End If

            ' EditNote is shown only when the user is not locked, PlessCDR.Tag is empty and note
            ' editing is enabled in Konfig; it is hidden only in the no-XML branch above.
            If UserLock = False And PlessCDR.Tag = "" Then
                If Konfig.NoteEdit.Checked = True Then
                    EditNote.Visible = True
                End If
            End If
            Note = My.Computer.FileSystem.ReadAllText(t)

            If Note <> "" Then
                Note = AESent(Note)
            End If

            ' AESnoGo is checked even when the file was empty and AESent did not run.
            If AESnoGo = True Then
                SysStatus.Text = "XML can not be decrypted"
                Exit Sub
            End If

            'dann alle XML Felder lesen und online darstellen
            xmldatei = Mid(Url001, 1, i) & "xml"

            'hier muss Änderungsdatum geprüft werden
            XMLDecoder(Note)

            'und falls File ändere Note prüfen
            If t <> "" Then
                ' t is never empty here, so the note file is always read once the XML was decoded.
                Lesenote(t)
            End If
        Catch ex As Exception
            SysStatus.Text = "Error in XML decoding"
        End Try

    End Sub

    ''' <summary>
    ''' Lights the snap button for SnapPointer 1 to 3 with MyColorON; any other value, 0 included,
    ''' lights Snap1.
    ''' </summary>
    Private Sub SnapLed()

        Snap1.FlatAppearance.BorderColor = Color.DarkGray
        Snap2.FlatAppearance.BorderColor = Color.DarkGray
        Snap3.FlatAppearance.BorderColor = Color.DarkGray
        Snap4.FlatAppearance.BorderColor = Color.DarkGray
        Select Case SnapPointer
            Case 1 : Snap2.FlatAppearance.BorderColor = MyColorON
            Case 2 : Snap3.FlatAppearance.BorderColor = MyColorON
            Case 3 : Snap4.FlatAppearance.BorderColor = MyColorON
            Case Else : Snap1.FlatAppearance.BorderColor = MyColorON
        End Select
    End Sub


    ''' <summary>
    ''' Reads the .txt note file next to the given .xml path. Lines containing "SNAP" carry an index
    ''' and two values, so "SNAP20512" sets SNAP(2,0)=5 and SNAP(2,1)=12. Any other line becomes the
    ''' note text, the last one winning. An index outside 0 to 3 throws, so the remaining lines and
    ''' the tags are skipped.
    ''' </summary>
    Private Sub Lesenote(Datei As String)
        Try
            Dim i As Integer
            Dim sn As Integer
            Dim f As FileInfo
            Dim ReadNext As String
            'hier vor der neusortierung alle aktuellen notes speichern
            SnapLed()
            'SNAP contents aktualisieren
            For i = 0 To 3
                ' All pairs are zeroed first, so a missing file or a missing SNAP line shows as 0
                ' and 0.
                SNAP(i, 0) = 0
                SNAP(i, 1) = 0
            Next
            If InStr(Datei, ".xml") > 0 Then
                'krumme umweg üner t, dafür brauchen wir heute
                Datei = Mid(Datei, 1, Len(Datei) - 4) + ".txt"
                ' NoteDatei is set even when the .txt does not exist yet, so a later NoteSchreiben
                ' can create it.
                NoteDatei = Datei
                f = New FileInfo(Datei)
                If f.Exists = True Then
                    ' Read as code page 1252, so non-ASCII note text must be stored in that
                    ' encoding.
                    Using noteReader As StreamReader = My.Computer.FileSystem.OpenTextFileReader(Datei, System.Text.Encoding.GetEncoding(1252))
                        'lines einzeln lesen
                        Do
                            ReadNext = noteReader.ReadLine
                            ' At the end ReadLine returns Nothing, which Visual Basic treats as
                            ' equal to "", so the last pass does nothing and the loop ends.
                            If ReadNext <> "" Then
                                If InStr(ReadNext, "SNAP") = 0 Then
                                    ' ist keine SNAP zeile sondern es text, könnte mehrfach sein aber nicht als Snap kennzeichnung
                                    NoteText.Text = ReadNext
                                Else
                                    sn = Val(Mid(ReadNext, 5, 1))
                                    SNAP(sn, 0) = Val(Mid(ReadNext, 6, 2))
                                    SNAP(sn, 1) = Val(Mid(ReadNext, 8, 2))
                                End If
                            End If
                        Loop Until ReadNext Is Nothing
                        noteReader.Close()
                    End Using
                End If
            End If
            ' The tags hold the pairs as strings for stellAussDa, which runs once for each
            ' SnapPointer value 0 to 3.
            Auss1A.Tag = SNAP(0, 0).ToString
            Auss1B.Tag = SNAP(0, 1).ToString
            Auss2A.Tag = SNAP(1, 0).ToString
            Auss2B.Tag = SNAP(1, 1).ToString
            Auss3A.Tag = SNAP(2, 0).ToString
            Auss3B.Tag = SNAP(2, 1).ToString
            Auss4A.Tag = SNAP(3, 0).ToString
            Auss4B.Tag = SNAP(3, 1).ToString

            For SnapPointer = 0 To 3
                stellAussDa()
            Next
            ' The For loop leaves SnapPointer at 4, so it is set back to the first snap.
            SnapPointer = 0
        Catch ex As Exception
            SysStatus.Text = "Error in Notes decoding"
        End Try
    End Sub

    ''' <summary>
    ''' Logs the playing of orgurl and keeps MyLNS as a capped folder with one file per recording,
    ''' each holding resUrl. A ShowLast of 0 turns the folder off but not the activity log.
    ''' </summary>
    Private Sub WriteLNS(resUrl As String, orgurl As String)
        Try
            'letzte 500 aufnahmen replay
            If StoreActivity = True Then
                If HttpView = True Then
                    Http_Anfrage("TL", orgurl)
                Else
                    ' Closing file number 77 first avoids an error from FileOpen if that number
                    ' was left open.
                    FileClose(77)
                    FileOpen(77, PlayerLog, OpenMode.Append, OpenAccess.ReadWrite)
                    PrintLine(77, Now & ",Version + " & Build & "," & orgurl)
                    FileClose(77)
                End If
            End If
            If Val(Konfig.ShowLast.Text) = 0 Then
                Exit Sub
            End If
            Dim l1 As String = MyLNS & orgurl
            Dim fc As ReadOnlyCollection(Of String) = My.Computer.FileSystem.GetFiles(MyLNS)
            ' At the cap, one file with the oldest LastWriteTime is deleted before the new one is
            ' added. Because the name order comes first and LINQ ordering is stable, equal times
            ' fall back to the full name.
            If fc.Count >= Val(Konfig.ShowLast.Text) Then
                'mehr als 500 also löschen älteste
                Dim di As New IO.DirectoryInfo(MyLNS)
                Dim aryFi As IO.FileInfo() = di.GetFiles("*.*", SearchOption.AllDirectories)
                Dim fils = From fi As FileInfo In aryFi Order By fi.FullName Select fi
                Dim fnames = From fi As FileInfo In fils Order By fi.LastWriteTime Select fi.Name, fi.LastWriteTime
                My.Computer.FileSystem.DeleteFile(MyLNS & fnames.First.Name)
            End If
            Dim LNSfi = New FileInfo(l1)
            ' An existing entry is left unchanged and keeps its old write time.
            If LNSfi.Exists = False Then
                FileClose(99)
                FileOpen(99, l1, OpenMode.Append, OpenAccess.ReadWrite)
                PrintLine(99, resUrl)
                FileClose(99)
            End If
        Catch ex As Exception
            Meldung("Error " & Err.Number.ToString & " in LNS routine", True)
        End Try


    End Sub

End Class
#Enable Warning IDE1006 ' Naming Styles
