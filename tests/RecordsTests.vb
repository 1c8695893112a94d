Imports System.Text
Imports ixbeDex

''' <summary>Jobs on recordings: note, last played, favourites, export, copy/move/delete, TAN, archive.
''' Each test writes its own store, sets the settings as setup_lesen and Start_up set them, and works
''' through the main window's controls.</summary>
Public Class RecordsTests
    ''' <summary>
    ''' Month folder that Laden creates and selects in Period. A and B must start with it, because
    ''' every recording Laden writes goes into this folder.
    ''' </summary>
    Private Const Monat As String = "2024_05"
    ''' <summary>
    ''' Recording stems without extension. Aufnahme reads the call time from fixed character
    ''' positions in them, and Waehle looks each one up in MainLog as stem &amp; ".wav".
    ''' </summary>
    Private Const A As String = "2024_05_03_1015_201.I.0301"
    Private Const B As String = "2024_05_07_0930_202.O.0402"
    ''' <summary>
    ''' Code page 1252 stores each umlaut as a single byte. The note test compares raw file bytes,
    ''' so a note written in another encoding would not match.
    ''' </summary>
    Private Shared ReadOnly Win As Encoding = Encoding.GetEncoding(1252)

    ''' <summary>
    ''' Returns the Konfig form instance from My.Forms. The settings Form1 reads are controls on
    ''' that form, so tests set them by checking boxes and setting text there.
    ''' </summary>
    Private Shared ReadOnly Property K As Konfig
        Get
            Return ixbeDex.My.MyProject.Forms.Konfig
        End Get
    End Property

    ''' <summary>Runs a test on the main window; afterwards the player is ejected and the settings,
    ''' fields and list mode the test changed are put back as the other tests found them.</summary>
    Private Shared Sub Pruefe(test As Action(Of Form1))
        ' Everything is passed to UI.Run as one delegate: the snapshot, the test and the restore,
        ' so all of them touch the form there.
        UI.Run(Sub()
                   Dim f = UI.Main()
                   ' Values are saved before the test runs. The Finally block writes them back by
                   ' the same array index, so boxes(i) gets war(i) again.
                   Dim boxes = {K.NoteEdit, K.MarkPersonal, K.PublicMark, K.AllowDecrCopy, K.AlCopy, K.AlDelete, K.AllCutOut, K.DelOR, K.RecManLog}
                   Dim war = boxes.Select(Function(b) b.Checked).ToArray()
                   Dim texte = {K.ShowLast.Text, K.BUPath.Text, K.PlStorePath.Text}
                   Dim felder = {f.StoreRoot, f.SysFAV, f.PlayerLog, f.StoreRTtmp}
                   Dim flags = {f.StoreActivity, f.TanSupport, f.AllowBackup}
                   Try
                       ' Assertion failures propagate out of this call, and the Finally block
                       ' still puts the shared form back for the next test.
                       test(f)
                   Finally
                       ' The player is ejected first, so nothing is playing from a store folder
                       ' when the store fields are reset below.
                       f.EE.PerformClick()
                       ' A second click on Archiv switches the archive off again, as the archive
                       ' test checks through ArchievEin.
                       If f.ArchievEin Then f.Archiv.PerformClick()
                       ' A non-Nothing Tag is taken to mean mark-all was left on, and one more
                       ' click switches it off.
                       If f.MLmall.Tag IsNot Nothing Then f.MLmall.PerformClick()
                       For i = 0 To boxes.Length - 1 : boxes(i).Checked = war(i) : Next
                       K.ShowLast.Text = texte(0) : K.BUPath.Text = texte(1) : K.PlStorePath.Text = texte(2)
                       f.StoreRoot = felder(0) : f.SysFAV = felder(1) : f.PlayerLog = felder(2) : f.StoreRTtmp = felder(3)
                       f.StoreActivity = flags(0) : f.TanSupport = flags(1) : f.AllowBackup = flags(2)
                       ' TANtext is cleared rather than restored from the snapshot.
                       f.TANtext.Text = ""
                       ' Runs last, so the list reloads with the settings and fields that were
                       ' just put back.
                       Normalliste(f)
                   End Try
               End Sub)
    End Sub

    ''' <summary>Clicks the normal list on, as from any other list mode.</summary>
    Private Shared Sub Normalliste(f As Form1)
        ' Normlist toggles on each click. When its Tag is "1" and its border has the on colour,
        ' the list is already on. The extra click turns it off, so the click below always turns it
        ' on and reloads.
        If f.Normlist.Tag = "1" And f.Normlist.FlatAppearance.BorderColor = f.MyColorON Then f.Normlist.PerformClick()
        f.Normlist.PerformClick()
    End Sub

    ''' <summary>A fresh store holding the recordings, settings as setup_lesen/Start_up set them, and
    ''' the month chosen in the normal list.</summary>
    Private Shared Function Laden(f As Form1, ParamArray namen() As String) As String
        ' The first eight hex digits of a new GUID give each test its own store folder. The
        ' trailing "/" lets later code append subfolder and file names directly.
        Dim store = Path.Combine(UI.Home, "store" & Guid.NewGuid().ToString("N").Substring(0, 8)) & "/"
        ' Other code reads these folders: FAV holds public favourites, LOG gets PlayerLog.txt and
        ' TMP gets iREC_Player_Log.txt.
        For Each d In {Monat, "FAV", "LOG", "TMP"}
            Directory.CreateDirectory(store & d)
        Next
        ' Each name becomes a .wav and .xml pair in the month folder.
        For Each n In namen
            Aufnahme(f, store & Monat & "/" & n)
        Next
        ' The store path is set both in the settings and on the form.
        K.PlStorePath.Text = store
        f.StoreRoot = store
        ' Public favourites and the player log point into this store, so the tests can read them
        ' back under store & "FAV" and store & "LOG".
        f.SysFAV = store & "FAV\"
        f.PlayerLog = store & "LOG\PlayerLog.txt"
        ' With this on, the note test expects EditNote to be visible once a recording is selected.
        K.NoteEdit.Checked = True
        f.PlessCDR.Tag = "" ' record details shown, as PlessCDR toggles them
        f.AFilter.Text = "" : f.BFilter.Text = "" : f.TagFilter.Text = "" : f.TANtext.Text = "" : f.IOdir = "*" : f.formatTyp = 0 ' no filters
        ' The normal list is switched on before the month is chosen, so choosing it loads that
        ' month's recordings into MainLog.
        Normalliste(f)
        ' Waehle relies on the list this selection fills.
        f.Period.SelectedItem = Monat
        Return store
    End Function

    ''' <summary>One second of 8 kHz 16-bit audio, with its call record encrypted as the recorder does.</summary>
    Private Shared Sub Aufnahme(f As Form1, stem As String, Optional zeit As String = Nothing)
        ' Writes a 44-byte PCM header. RIFF size 36 + 16000 covers the rest of the header plus the
        ' data. The fmt chunk is 16 bytes: format 1, 1 channel, 8000 Hz, byte rate 8000 × 2 =
        ' 16000, block align 2 and 16 bits. The data chunk holds 16000 bytes. The file is 44 +
        ' 16000 = 16044 bytes, the SecFL value below.
        Using w As New BinaryWriter(File.Create(stem & ".wav"))
            w.Write(Encoding.ASCII.GetBytes("RIFF")) : w.Write(36 + 16000) : w.Write(Encoding.ASCII.GetBytes("WAVEfmt "))
            w.Write(16) : w.Write(1S) : w.Write(1S) : w.Write(8000) : w.Write(16000) : w.Write(2S) : w.Write(16S)
            w.Write(Encoding.ASCII.GetBytes("data")) : w.Write(16000)
            ' There are 8000 samples of a sine at amplitude 3000, which stays within the Short
            ' range. At 8000 Hz this is exactly one second.
            For i = 1 To 8000
                w.Write(CShort(3000 * Math.Sin(i / 5)))
            Next
        End Using
        ' n is the stem without its folder, so the positions below index into the name alone.
        Dim n = Path.GetFileName(stem)
        ' Takes characters 9–10 as the day, 6–7 as the month, 1–4 as the year, 12–13 as the hour
        ' and 14–15 as the minute, with seconds 00, in dd.MM.yyyy HH:mm:ss form. The export test
        ' looks for exactly this text. Passing zeit gives the call record a time that differs from
        ' the name, as the redating test needs.
        If zeit Is Nothing Then zeit = Mid(n, 9, 2) & "." & Mid(n, 6, 2) & "." & Mid(n, 1, 4) & " " & Mid(n, 12, 2) & ":" & Mid(n, 14, 2) & ":00"
        ' The record goes through the form's own AESver before it is written. SecFW takes the
        ' .wav's last write time, so it must be read after the Using block has closed the file.
        File.WriteAllText(stem & ".xml", f.AESver("<cdr><record><id>1</id><alert-duration>2</alert-duration><call-duration>1</call-duration><obj>Test</obj><time>" &
            zeit & "</time><dir>i</dir><flow><e status=""co"" ep1_number=""201"" ep2_number=""0301""/></flow></record><summary><SecFN SecFN=""" & n &
            ".wav""/><SecFL SecFL=""16044""/><SecFW SecFW=""" & File.GetLastWriteTime(stem & ".wav").ToString("dd.MM.yyyy HH:mm:ss") &
            """/><SecFC SecFC=""""/></summary><Build Build=""10""/></cdr>"))
    End Sub

    ''' <summary>Selects the named recordings in the list, as a user clicks them.</summary>
    Private Shared Sub Waehle(f As Form1, ParamArray namen() As String)
        ' Clearing first makes the selection exactly the named recordings.
        f.LBschoen.ClearSelected()
        For Each n In namen
            ' The index comes from MainLog but is applied to LBschoen, which relies on both lists
            ' having the same order. A name not in the list gives -1, and SetSelected throws
            ' ArgumentOutOfRangeException, which fails the test here.
            f.LBschoen.SetSelected(f.MainLog.Items.IndexOf(n & ".wav"), True)
        Next
    End Sub

    ''' <summary>
    ''' Returns MainLog's entries as strings in list order. Tests compare them to expected arrays,
    ''' so order matters.
    ''' </summary>
    Private Shared Function Liste(f As Form1) As String()
        Return f.MainLog.Items.Cast(Of Object).Select(Function(o) o.ToString).ToArray()
    End Function

    ''' <summary>Plays the selected recording and waits until the player runs.</summary>
    Private Shared Sub Spiele(f As Form1)
        f.ButPlay.PerformClick()
        ' Pump gets 5 and a condition and returns whether the condition held. The failure message
        ' includes SysStatus so the player's own status is shown.
        Assert.True(UI.Pump(5, Function() f.MediaPlayer1.playState = WMPLib.WMPPlayState.wmppsPlaying), "plays " & f.SysStatus.Text)
    End Sub

    ''' <summary>Runs the action; a modal dialog it opens is answered as a user would, choosing the
    ''' folder where one is given. Returns the captions of the dialogs seen.</summary>
    Private Shared Function Dialog(f As Form1, action As Action, antwort As DialogResult, Optional ordner As String = Nothing) As List(Of String)
        ' Captions are collected in the order the dialogs are seen.
        Dim gesehen As New List(Of String)
        ' This is a Windows Forms timer, whose Tick runs on the UI message loop, including the
        ' nested loop of a modal dialog. That lets the handler answer dialogs while action() is
        ' still blocked inside ShowDialog.
        Using t As New Timer With {.Interval = 100}
            AddHandler t.Tick, Sub()
                                   ' ToList copies the open forms first, because closing a form
                                   ' while enumerating OpenForms would change the collection.
                                   For Each fo In Application.OpenForms.Cast(Of Form).Where(Function(x) x.Modal).ToList()
                                       gesehen.Add(fo.Text)
                                       ' The folder is placed on FolderBrowserDialog1 before the
                                       ' answer is given, so code that reads SelectedPath after OK
                                       ' gets the test's folder.
                                       If ordner IsNot Nothing Then f.FolderBrowserDialog1.SelectedPath = ordner
                                       ' Setting DialogResult on a modal form closes it. A dialog
                                       ' opened afterwards, such as "No File Export" or "Error:
                                       ' File exist!", is caught on a later tick and gets the same
                                       ' answer.
                                       fo.DialogResult = antwort
                                   Next
                               End Sub
            ' Started before action, so a dialog shown during action is answered. Disposing at End
            ' Using stops the timer.
            t.Start()
            action()
        End Using
        Return gesehen
    End Function

    ''' <summary>Right-clicks the list and clicks the item of ActionCM, if the menu shows it.</summary>
    Private Shared Function Menue(f As Form1, item As ToolStripItem) As Boolean
        ' Opens the menu at (5, 5) in the list's client coordinates. The form's own menu code
        ' decides which items are visible, so item.Visible is read only after showing it.
        f.ActionCM.Show(f.LBschoen, New Point(5, 5))
        UI.Pump(0.2)
        ' Returns False for an item the settings hide, after closing the menu.
        ' DeleteAndMoveAreNotOffered relies on this.
        If Not item.Visible Then f.ActionCM.Close() : Return False
        ' The click point is five pixels inside the item's bounds, in the menu's own coordinates.
        Dim e As New MouseEventArgs(MouseButtons.Left, 1, item.Bounds.X + 5, item.Bounds.Y + 5, 0)
        ' ToolStrip's protected OnMouseMove, OnMouseDown and OnMouseUp are invoked by reflection
        ' in that order. The item is hovered before it is pressed and released, as with a real
        ' click, so its click action runs.
        For Each m In {"OnMouseMove", "OnMouseDown", "OnMouseUp"}
            GetType(ToolStrip).GetMethod(m, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(f.ActionCM, {e})
        Next
        Return True
    End Function

    <Fact>
    Sub NoteWithUmlautsAndMarksIsWrittenInTheWindowsCodePageAndReadBack()
        Pruefe(Sub(f)
                   Dim store = Laden(f, A)
                   Waehle(f, A)
                   Assert.True(f.EditNote.Visible)
                   f.NoteText.Text = "Rückruf: Größe ändern"
                   ' Mark tags "12" and "34" are expected to give the line "SNAP1" & "12" & "34" =
                   ' "SNAP11234". The other SNAP lines stay at 0000.
                   f.Auss2A.Tag = "12" : f.Auss2B.Tag = "34"
                   f.EditNote.PerformClick()
                   ' The expected bytes are built with code page 1252 and CRLF after every line,
                   ' so both the encoding and the line endings are checked.
                   Assert.Equal(Win.GetBytes("Rückruf: Größe ändern" & vbCrLf & "SNAP00000" & vbCrLf & "SNAP11234" & vbCrLf & "SNAP20000" & vbCrLf & "SNAP30000" & vbCrLf),
                                File.ReadAllBytes(store & Monat & "/" & A & ".txt"))
                   ' Blanking the fields and selecting again proves the values are reloaded from
                   ' the .txt file.
                   f.NoteText.Text = "" : f.Auss2A.Tag = ""
                   Waehle(f, A)
                   Assert.Equal("Rückruf: Größe ändern", f.NoteText.Text)
                   Assert.Equal("12", f.Auss2A.Tag)
                   ' The stored 34 comes back as the text "00:34" in Auss2B, while Auss2A's Tag
                   ' comes back as "12".
                   Assert.Equal("00:34", f.Auss2B.Text)
               End Sub)
    End Sub

    <Fact>
    Sub PlayedRecordingIsNotedListedAndPlayedFromLastPlayed()
        Pruefe(Sub(f)
                   K.ShowLast.Text = "5"
                   f.StoreActivity = True
                   ' MyLNS holds one file per last-played recording. It is emptied so only this
                   ' test's entries count.
                   For Each d In Directory.GetFiles(f.MyLNS) : File.Delete(d) : Next
                   Dim store = Laden(f, A, B)
                   Waehle(f, A)
                   Spiele(f)
                   f.EE.PerformClick()
                   ' The last-played entry is named after the recording and holds its full path,
                   ' with a backslash before the file name.
                   Assert.Equal(store & Monat & "\" & A & ".wav", File.ReadAllText(f.MyLNS & A & ".wav").TrimEnd())
                   ' The player log line contains a comma followed by the recording's file name.
                   Assert.Contains("," & A & ".wav", File.ReadAllText(store & "LOG/PlayerLog.txt"))
                   f.LastNR.PerformClick()
                   Assert.Equal({A & ".wav"}, Liste(f))
                   Waehle(f, A)
                   Spiele(f)
                   Assert.EndsWith(A & ".wav", f.MediaPlayer1.URL)
               End Sub)
    End Sub

    <Fact>
    Sub LastPlayedKeepsAtMostShowLastDroppingTheOldest()
        Pruefe(Sub(f)
                   ' ShowLast 2 with two entries already present, so playing A must drop one.
                   K.ShowLast.Text = "2"
                   For Each d In Directory.GetFiles(f.MyLNS) : File.Delete(d) : Next
                   Dim store = Laden(f, A)
                   For Each n In {"2024_05_01_0800_203.I.0501", "2024_05_02_0800_204.I.0502"}
                       File.WriteAllText(f.MyLNS & n & ".wav", store & Monat & "\" & n & ".wav" & vbCrLf)
                   Next
                   ' The 0501 entry is set one hour old and the 0502 entry two hours old. The
                   ' oldest, 0502, is dropped, leaving 0501 and A, which are sorted by name for
                   ' the comparison.
                   File.SetLastWriteTime(f.MyLNS & "2024_05_01_0800_203.I.0501.wav", Now.AddHours(-1))
                   File.SetLastWriteTime(f.MyLNS & "2024_05_02_0800_204.I.0502.wav", Now.AddHours(-2))
                   Waehle(f, A)
                   Spiele(f)
                   Assert.Equal({"2024_05_01_0800_203.I.0501.wav", A & ".wav"}, Directory.GetFiles(f.MyLNS).Select(Function(p) Path.GetFileName(p)).OrderBy(Function(p) p))
               End Sub)
    End Sub

    <Fact>
    Sub FavouritesAreMarkedListedCopiedToPublicAndPlayed()
        Pruefe(Sub(f)
                   K.MarkPersonal.Checked = True
                   K.PublicMark.Checked = True
                   For Each d In Directory.GetFiles(f.MyFAV) : File.Delete(d) : Next
                   Dim store = Laden(f, A, B)
                   Waehle(f, A)
                   Spiele(f)
                   ' With A playing, SMyFavList marks it as a personal favourite and SSysFlist as
                   ' a public one. B later gets only the personal mark.
                   f.SMyFavList.PerformClick()
                   f.SSysFlist.PerformClick()
                   f.EE.PerformClick()
                   Waehle(f, B)
                   Spiele(f)
                   f.SMyFavList.PerformClick()
                   f.EE.PerformClick()
                   ' A personal favourite entry holds just the file name, unlike a last-played
                   ' entry, which holds the full path.
                   Assert.Equal(B & ".wav", File.ReadAllText(f.MyFAV & B & ".wav").TrimEnd())
                   ' Only A reaches the public FAV folder in the store.
                   Assert.Equal({A & ".wav"}, Directory.GetFiles(store & "FAV").Select(Function(p) Path.GetFileName(p)))
                   f.MyFavList.PerformClick()
                   Assert.Equal({A & ".wav", B & ".wav"}, Liste(f))
                   Waehle(f, B)
                   ' Copies the selected personal favourite into the public FAV folder, so B
                   ' appears in the public list too.
                   f.CopyMyToSys.PerformClick()
                   Assert.True(File.Exists(store & "FAV/" & B & ".wav"))
                   f.SysFlist.PerformClick()
                   Assert.Equal({A & ".wav", B & ".wav"}, Liste(f))
                   Waehle(f, A)
                   Spiele(f)
                   Assert.EndsWith(A & ".wav", f.MediaPlayer1.URL)
               End Sub)
    End Sub

    <Fact>
    Sub ExportCopiesThePlayingRecordingWithItsCallRecord()
        Pruefe(Sub(f)
                   K.AllowDecrCopy.Checked = True
                   Dim store = Laden(f, A, B)
                   ' Without its .xml, B stands for a recording that has no call record.
                   File.Delete(store & Monat & "/" & B & ".xml")
                   Dim ziel = Directory.CreateDirectory(store & "export").FullName
                   Waehle(f, A)
                   Spiele(f)
                   ' Export during playback opens exactly one folder dialog, answered OK with
                   ' ziel.
                   Assert.Equal({"Browse For Folder"}, Dialog(f, AddressOf f.Export.PerformClick, DialogResult.OK, ziel))
                   Assert.Equal(File.ReadAllBytes(store & Monat & "/" & A & ".wav"), File.ReadAllBytes(ziel & "/" & A & ".wav"))
                   ' The call record is written next to the .wav as .txt. It keeps the time from
                   ' Aufnahme and leaves out the summary's file name.
                   Dim cdr = File.ReadAllText(ziel & "/" & A & ".txt")
                   Assert.Contains("<time>03.05.2024 10:15:00</time>", cdr)
                   Assert.DoesNotContain("SecFN", cdr)
                   ' Again into another folder: the call record goes with it again.
                   Dim zweit = Directory.CreateDirectory(store & "export2").FullName
                   Dialog(f, AddressOf f.Export.PerformClick, DialogResult.OK, zweit)
                   Assert.Equal(cdr, File.ReadAllText(zweit & "/" & A & ".txt"))
                   ' A recording without a call record goes without one.
                   f.EE.PerformClick()
                   Waehle(f, B)
                   Spiele(f)
                   Dialog(f, AddressOf f.Export.PerformClick, DialogResult.OK, ziel)
                   Assert.True(File.Exists(ziel & "/" & B & ".wav"))
                   Assert.False(File.Exists(ziel & "/" & B & ".txt"))
                   ' A recording gone from the store is not exported, and the user is told.
                   File.Delete(store & Monat & "/" & B & ".wav")
                   ' With the .wav gone, the folder is still asked for, and then a "No File
                   ' Export" message follows.
                   Assert.Equal({"Browse For Folder", "No File Export"}, Dialog(f, AddressOf f.Export.PerformClick, DialogResult.OK, zweit))
               End Sub)
    End Sub

    <Fact>
    Sub ChangedMarksAreSavedWithTheNoteOfTheirOwnRecording()
        Pruefe(Sub(f)
                   Dim store = Laden(f, A, B)
                   File.Delete(store & Monat & "/" & B & ".xml")
                   File.WriteAllText(store & Monat & "/" & A & ".txt", "Notiz" & vbCrLf)
                   ' The recordings last one second: each is paused as soon as it plays.
                   Dim pause = Sub(n As String)
                                   Assert.True(UI.Pump(3, Function() f.MediaPlayer1.URL.EndsWith(n & ".wav") AndAlso f.MediaPlayer1.playState = WMPLib.WMPPlayState.wmppsPlaying))
                                   f.ButPlay.PerformClick()
                               End Sub
                   ' Both are selected so NextRecord and PrevRecord step between them.
                   Waehle(f, A, B)
                   Spiele(f)
                   pause(A)
                   f.AussB1.PerformClick()
                   f.ButPlay.PerformClick() ' play on
                   ' A mark set while A is paused is added to A's note file after its text as a
                   ' SNAP0 line.
                   Assert.StartsWith("Notiz" & vbCrLf & "SNAP0", File.ReadAllText(store & Monat & "/" & A & ".txt", Win))
                   pause(A)
                   f.NextRecord.PerformClick()
                   pause(B)
                   ' B, whose call record was deleted, shows "no note possible".
                   Assert.Equal("no note possible", f.NoteText.Text)
                   f.AussB1.PerformClick()
                   f.PrevRecord.PerformClick()
                   Assert.True(UI.Pump(3, Function() f.MediaPlayer1.URL.EndsWith(A & ".wav")))
                   Assert.Equal("Notiz", f.NoteText.Text)
                   Assert.StartsWith("Notiz" & vbCrLf, File.ReadAllText(store & Monat & "/" & A & ".txt", Win))
                   ' The mark set on B is not written anywhere: no .txt appears for B, and A's
                   ' file still starts with its note.
                   Assert.False(File.Exists(store & Monat & "/" & B & ".txt"))
               End Sub)
    End Sub

    <Fact>
    Sub FavouritesAndLastPlayedPlayFromTheirOwnMonth()
        Pruefe(Sub(f)
                   K.MarkPersonal.Checked = True
                   K.PublicMark.Checked = True
                   K.ShowLast.Text = "5"
                   Dim store = Laden(f, A)
                   ' This recording lies in another month's folder, with its own note, so each
                   ' list must play and read it from there.
                   Const Juni As String = "2024_06_02_1100_207.I.0701"
                   Directory.CreateDirectory(store & "2024_06")
                   Aufnahme(f, store & "2024_06/" & Juni)
                   File.WriteAllText(store & "2024_06/" & Juni & ".txt", "Juni" & vbCrLf)
                   For Each d In Directory.GetFiles(f.MyFAV).Concat(Directory.GetFiles(f.MyLNS)) : File.Delete(d) : Next
                   ' Personal and public favourite entries hold only the file name, while the
                   ' last-played entry holds the full path.
                   File.WriteAllText(f.MyFAV & Juni & ".wav", Juni & ".wav" & vbCrLf)
                   File.WriteAllText(store & "FAV/" & Juni & ".wav", Juni & ".wav" & vbCrLf)
                   File.WriteAllText(f.MyLNS & Juni & ".wav", store & "2024_06\" & Juni & ".wav" & vbCrLf)
                   ' Each list button is clicked to show the list and clicked again to leave it.
                   ' After leaving, Periode and the Period text must both be back at the month
                   ' Laden chose.
                   For Each knopf In {f.MyFavList, f.SysFlist, f.LastNR}
                       knopf.PerformClick()
                       Waehle(f, Juni)
                       Assert.Equal("Juni", f.NoteText.Text)
                       Spiele(f)
                       Assert.Equal(store & "2024_06\" & Juni & ".wav", f.MediaPlayer1.URL)
                       f.EE.PerformClick()
                       knopf.PerformClick()
                       Assert.Equal({Monat, Monat}, {f.Periode, f.Period.Text})
                   Next
               End Sub)
    End Sub

    <Fact>
    Sub CopyOfAllMarkedRecordingsTakesTheirCompanionsAndIsLogged()
        Pruefe(Sub(f)
                   K.AlCopy.Checked = True
                   K.RecManLog.Checked = True
                   Dim store = Laden(f, A, B)
                   File.WriteAllText(store & Monat & "/" & A & ".txt", "Notiz" & vbCrLf)
                   Dim ziel = Directory.CreateDirectory(store & "kopie").FullName
                   ' Mark-all selects both recordings in MainLog.
                   f.MLmall.PerformClick()
                   Assert.Equal(2, f.MainLog.SelectedItems.Count)
                   ' The Assert runs inside the dialog action, so a hidden copy item fails the
                   ' test.
                   Dialog(f, Sub() Assert.True(Menue(f, f.MLcopy1)), DialogResult.OK, ziel)
                   ' The copy takes every file of a stem: A's note, audio and call record, and B's
                   ' audio and call record.
                   Assert.Equal({A & ".txt", A & ".wav", A & ".xml", B & ".wav", B & ".xml"}, Directory.GetFiles(ziel).Select(Function(p) Path.GetFileName(p)).OrderBy(Function(p) p))
                   Assert.Equal(5, Directory.GetFiles(store & Monat).Length)
                   ' The log in TMP gets one COPY line per recording, so there are two here.
                   Assert.Equal(2, File.ReadAllLines(store & "TMP/iREC_Player_Log.txt").Count(Function(l) l.Contains(" COPY record ")))
               End Sub)
    End Sub

    <Fact>
    Sub CopyIntoAFolderThatHoldsTheRecordingKeepsItAndSaysSo()
        Pruefe(Sub(f)
                   K.AlCopy.Checked = True
                   Dim store = Laden(f, A)
                   Dim ziel = Directory.CreateDirectory(store & "kopie").FullName
                   File.WriteAllText(ziel & "/" & A & ".wav", "alt")
                   Waehle(f, A)
                   ' The existing .wav is kept as "alt" and an error dialog follows. A's .xml is
                   ' not copied either.
                   Assert.Equal({"Browse For Folder", "Error: File exist!"}, Dialog(f, Sub() Menue(f, f.MLcopy1), DialogResult.OK, ziel))
                   Assert.Equal("alt", File.ReadAllText(ziel & "/" & A & ".wav"))
                   Assert.False(File.Exists(ziel & "/" & A & ".xml"))
               End Sub)
    End Sub

    <Fact>
    Sub MoveTakesTheRecordingWithItsCompanionsOutOfTheStore()
        Pruefe(Sub(f)
                   K.AllCutOut.Checked = True
                   Dim store = Laden(f, A, B)
                   File.WriteAllText(store & Monat & "/" & A & ".txt", "Notiz" & vbCrLf)
                   Dim ziel = Directory.CreateDirectory(store & "weg").FullName
                   Waehle(f, A)
                   ' Move takes all three of A's files. B's files stay and the list shrinks to B.
                   Dialog(f, Sub() Assert.True(Menue(f, f.MLauss1)), DialogResult.OK, ziel)
                   Assert.Equal({A & ".txt", A & ".wav", A & ".xml"}, Directory.GetFiles(ziel).Select(Function(p) Path.GetFileName(p)).OrderBy(Function(p) p))
                   Assert.Equal({B & ".wav", B & ".xml"}, Directory.GetFiles(store & Monat).Select(Function(p) Path.GetFileName(p)).OrderBy(Function(p) p))
                   Assert.Equal({B & ".wav"}, Liste(f))
               End Sub)
    End Sub

    <Fact>
    Sub DeleteAfterConfirmationRemovesTheRecordingWithItsCompanions()
        Pruefe(Sub(f)
                   K.AlDelete.Checked = True
                   K.DelOR.Checked = True
                   K.RecManLog.Checked = True
                   Dim store = Laden(f, A, B)
                   File.WriteAllText(store & Monat & "/" & A & ".txt", "Notiz" & vbCrLf)
                   Waehle(f, A)
                   ' Delete asks once with "WARNING!", answered Yes, and removes A's .txt, .wav
                   ' and .xml.
                   Assert.Equal({"WARNING!"}, Dialog(f, Sub() Assert.True(Menue(f, f.MLdel1)), DialogResult.Yes))
                   Assert.Equal({B & ".wav", B & ".xml"}, Directory.GetFiles(store & Monat).Select(Function(p) Path.GetFileName(p)).OrderBy(Function(p) p))
                   Assert.Equal({B & ".wav"}, Liste(f))
                   Assert.Contains(" DELETE record ", File.ReadAllText(store & "TMP/iREC_Player_Log.txt"))
                   ' Plain player mode needs no recorder link, with DelOR off too.
                   K.DelOR.Checked = False
                   ' Player mode lists the folder in BrowseDir through BrowseRecords and selects
                   ' through MainLog directly, not through Waehle.
                   f.LinkOK = False
                   Dim browsed As String = f.BrowseDir.Text
                   f.BrowseDir.Text = store & Monat & "\"
                   f.JustPlayer = True
                   Try
                       f.BrowseRecords()
                       f.MainLog.ClearSelected()
                       f.MainLog.SetSelected(f.MainLog.Items.IndexOf(B & ".wav"), True)
                       Assert.Equal({"WARNING!"}, Dialog(f, Sub() Assert.True(Menue(f, f.MLdel1)), DialogResult.Yes))
                       Assert.False(File.Exists(store & Monat & "/" & B & ".wav"))
                   Finally
                       f.JustPlayer = False
                       f.BrowseDir.Text = browsed
                   End Try
               End Sub)
    End Sub

    <Fact>
    Sub DeleteAndMoveAreNotOfferedWhenTheSettingsForbidThem()
        Pruefe(Sub(f)
                   K.AlDelete.Checked = False
                   K.AllCutOut.Checked = False
                   K.AlCopy.Checked = True
                   Dim store = Laden(f, A)
                   Waehle(f, A)
                   ' With delete and move off, both items are hidden. Copy stays available and the
                   ' store keeps both of A's files.
                   Assert.False(Menue(f, f.MLdel1))
                   Assert.False(Menue(f, f.MLauss1))
                   Assert.True(f.MLcopy1.Available)
                   Assert.Equal(2, Directory.GetFiles(store & Monat).Length)
               End Sub)
    End Sub

    <Fact>
    Sub TanRenamesTheSelectedRecordingAndTheTanFilterFindsIt()
        Pruefe(Sub(f)
                   f.TanSupport = True
                   Dim store = Laden(f, A, B)
                   File.WriteAllText(store & Monat & "/" & A & ".txt", "Notiz" & vbCrLf)
                   Waehle(f, A)
                   f.TANtext.Text = "123456"
                   ' The TAN is appended to the stem as "T123456". The note file is renamed with
                   ' it, since the note still loads.
                   f.StoreTAN.PerformClick()
                   Assert.True(File.Exists(store & Monat & "/" & A & "T123456.wav"))
                   Assert.Equal({A & "T123456.wav"}, Liste(f))
                   Waehle(f, A & "T123456")
                   Assert.Equal("Notiz", f.NoteText.Text)
               End Sub)
    End Sub

    <Fact>
    Sub TanOfTheWrongLengthIsRefused()
        Pruefe(Sub(f)
                   f.TanSupport = True
                   Dim store = Laden(f, A)
                   Waehle(f, A)
                   ' Five digits is refused: the field is cleared and the file keeps its name.
                   f.TANtext.Text = "12345"
                   f.StoreTAN.PerformClick()
                   Assert.Equal("", f.TANtext.Text)
                   Assert.True(File.Exists(store & Monat & "/" & A & ".wav"))
               End Sub)
    End Sub

    <Fact>
    Sub ManiStatusDoubleClickReDatesRecordingsByTheirCallRecord()
        Pruefe(Sub(f)
                   Dim store = Laden(f)
                   ' A is created after Laden chose the month, with a call-record time in the next
                   ' month that differs from its name.
                   Aufnahme(f, store & Monat & "/" & A, "04.06.2024 10:15:00")
                   File.WriteAllText(store & Monat & "/" & A & ".txt", "Notiz" & vbCrLf)
                   ' Clearing and reselecting the month reloads the list so that A is in it.
                   f.Period.SelectedItem = Nothing
                   f.Period.SelectedItem = Monat
                   ' OnDoubleClick is protected and is invoked by reflection to double-click
                   ' ManiStatus.
                   GetType(Control).GetMethod("OnDoubleClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(f.ManiStatus, {EventArgs.Empty})
                   ' The name's first ten characters are replaced by the call record's day, and
                   ' everything from character 11 ("_1015_201.I.0301") is kept.
                   Dim neu = "2024_06_04" & Mid(A, 11)
                   ' All three companions move into the folder of the call record's month, and the
                   ' old month folder is left empty.
                   Assert.Equal({neu & ".txt", neu & ".wav", neu & ".xml"}, Directory.GetFiles(store & "2024_06").Select(Function(p) Path.GetFileName(p)).OrderBy(Function(p) p))
                   Assert.Empty(Directory.GetFiles(store & Monat))
               End Sub)
    End Sub

    <Fact>
    Sub ArchiveBrowsesTheBackupPathAndLeavingPutsTheNormalListBack()
        Pruefe(Sub(f)
                   Dim backup = Path.Combine(UI.Home, "backup" & Guid.NewGuid().ToString("N").Substring(0, 8)) & "/"
                   Directory.CreateDirectory(backup)
                   ' The backup recordings lie directly in the backup folder, in two months of one
                   ' year.
                   Aufnahme(f, backup & "2023_11_20_1400_205.I.0601")
                   Aufnahme(f, backup & "2023_12_01_0900_206.I.0602")
                   K.BUPath.Text = backup
                   f.AllowBackup = True
                   Laden(f, A)
                   f.Archiv.PerformClick()
                   Assert.Equal(backup, f.BrowseDir.Text)
                   ' Choosing the year lists both backups, and choosing month "11" narrows the
                   ' list to one.
                   f.Period.SelectedItem = "2023"
                   Assert.Equal(2, Liste(f).Length)
                   f.S_Monat.SelectedItem = "11"
                   Assert.Equal({"2023_11_20_1400_205.I.0601.wav"}, Liste(f))
                   Waehle(f, "2023_11_20_1400_205.I.0601")
                   Spiele(f)
                   Assert.EndsWith("2023_11_20_1400_205.I.0601.wav", f.MediaPlayer1.URL)
                   f.EE.PerformClick()
                   ' Leaving the archive turns ArchievEin off and shows the normal list with A
                   ' again.
                   f.Archiv.PerformClick()
                   Assert.False(f.ArchievEin)
                   Assert.Equal({A & ".wav"}, Liste(f))
               End Sub)
    End Sub
End Class
