' Handles the recordings list: it sends selected entries to a server, moves or renames stored
' recordings whose date has changed, and writes a six-digit TAN into a recording's file name. Each
' list entry is a file name. For a date change, the entry is copied into OrgUrl.Text and
' StringDisplay is called, which leaves the new date in CDRnib(0). Shared flags such as LinkOK,
' JustPlayer, HttpView and LastPlay decide whether an action runs, is sent over HTTP, or is
' skipped. Every path that changes files ends with BrowseRecords so the list shows the new names.
Imports System.Collections.Concurrent
Imports System.IO
Imports System.Net.Sockets
Imports System.DirectoryServices
Imports System.Xml

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Delegate Sub DAddItem(ByVal s As String)

    Private Delegate Sub IAddItem(ByVal s As String)

#Region "Notes"
    Public Delegate Sub SetTextCallback(ByVal text As String)
    Public Delegate Sub SetRemote(ByVal item As String)
    Public Delegate Sub ClearRemote(ByVal item As String)

    ''' <summary>
    ''' Groups a network stream with a writer and a reader on it, plus two strings.
    ''' </summary>
    Private Structure Connection
        Public xstream As NetworkStream
        Public xstreamw As StreamWriter
        Public xstreamr As StreamReader
        Public nick As String
        Public xStartupTCP As String
    End Structure

    Private Delegate Sub xAddItem(ByVal s As String)

#End Region

#Region "Table Development"

    ''' <summary>
    ''' Sends one "Player:upd=" message for each selected entry. LinkOK and JustPlayer are checked
    ''' again for each entry, so nothing is sent while the link is down or in player-only mode.
    ''' </summary>
    Private Sub UpdateBut_Click(sender As Object, e As EventArgs) Handles UpdateBut.Click
        Dim f As Integer
        For f = 1 To MainLog.SelectedItems.Count
            If LinkOK = True And JustPlayer = False Then SendToServer("Player:upd=" + MainLog.SelectedItems.Item(f - 1).ToString)
        Next

    End Sub


    Private Sub ManiStatus_DoubleClick(sender As Object, e As EventArgs) Handles ManiStatus.DoubleClick
        Try
            Dim myFileExist As Boolean
            Dim myStoredirM As String
            ' Each guard below leaves without touching files. They cover an empty list, the HTTP
            ' server option, the last-played and favourites modes, player-only mode and archive
            ' mode.
            If MainLog.Items.Count = 0 Then Exit Sub
            If Konfig.HttpServer.Checked = True Then Exit Sub
            If LastPlay = True Or mFavPlay = True Then Exit Sub
            If JustPlayer = True Or ArchievEin = True Then Exit Sub
            ' All entries are taken to live in this one folder. The target folder is built from
            ' the new year and month only when those change.
            myStoredirM = Konfig.PlStorePath.Text + Periode + "\"

            ' Each entry overwrites OrgUrl.Text in turn, so that control shows the last entry once
            ' the loop ends.
            For f = 1 To MainLog.Items.Count
                OrgUrl.Text = MainLog.Items.Item(f - 1).ToString
                StringDisplay()
                Dim myNewYear As String
                Dim myNewMonth As String
                Dim myNewDay As String

                Dim myOldYear As String
                Dim myOldMonth As String
                Dim myOldDay As String

                ' CDRnib(0) is read right after StringDisplay, so these parts come from whatever
                ' that call leaves there for the current item. For "ab.cd.efgh" they are myNewDay
                ' "ab", myNewMonth "cd" and myNewYear "efgh".
                myNewYear = Mid(CDRnib(0), 7, 4)
                myNewMonth = Mid(CDRnib(0), 4, 2)
                myNewDay = Mid(CDRnib(0), 1, 2)

                ' The file name starts with a ten-character prefix laid out as YYYY_MM_DD. Renames
                ' replace only that prefix and keep Mid(..., 11) onward.
                myOldYear = Mid(OrgUrl.Text, 1, 4)
                myOldMonth = Mid(OrgUrl.Text, 6, 2)
                myOldDay = Mid(OrgUrl.Text, 9, 2)
                ' A date part that is not numeric or is zero, such as day "00", makes Val return
                ' 0, and the entry is skipped.
                If Val(myNewYear) <> 0 And Val(myNewMonth) <> 0 And Val(myNewDay) <> 0 Then
                    myFileExist = False
                    Dim myStoredirN As String
                    myStoredirN = myStoredirM
                    ' Only a change in year or month moves files to another folder. A change in the
                    ' day alone renames them in place.
                    If myOldYear <> myNewYear Or myOldMonth <> myNewMonth Then ' New Folder
                        myFileExist = True
                        myStoredirN = Konfig.PlStorePath.Text + myNewYear + "_" + myNewMonth + "\"
                    End If
                    If myOldDay <> myNewDay Then myFileExist = True
                    If myFileExist = True Then
                        ' An entry is renamed only when both its audio file and its matching .xml
                        ' file exist in the source folder. Otherwise it is left as it is.
                        If My.Computer.FileSystem.FileExists(myStoredirM + OrgUrl.Text) = True Then
                            Dim myOldNameTXT As String
                            Dim myNewNameTXT As String
                            ' Drops the last three characters, which is the extension when it is
                            ' three letters long, and keeps the dot. A 20-character name becomes a
                            ' 17-character base, to which "xml" or "txt" is added.
                            myOldNameTXT = Mid(OrgUrl.Text, 1, Len(OrgUrl.Text) - 3)
                            If My.Computer.FileSystem.FileExists(myStoredirM + myOldNameTXT + "xml") = True Then
                                myNewNameTXT = myNewYear + "_" + myNewMonth + "_" + myNewDay + Mid(myOldNameTXT, 11, 1000)
                                ' Each rename and move has its own Try, so a failure is only
                                ' logged and the following steps still run.
                                Try
                                    Meldung("Rename " + myStoredirM + OrgUrl.Text + " in " + myNewYear + "_" + myNewMonth + "_" + myNewDay + Mid(OrgUrl.Text, 11, 1000), True)
                                    My.Computer.FileSystem.RenameFile(myStoredirM + OrgUrl.Text, myNewYear + "_" + myNewMonth + "_" + myNewDay + Mid(OrgUrl.Text, 11, 1000))
                                Catch ex As Exception
                                    If Err.Number() <> 0 Then Meldung(" Error in rename Audio File " + Str(Err.Number()) + " " + myStoredirM + OrgUrl.Text + " " + myNewYear + "_" + myNewMonth + "_" + myNewDay + Mid(OrgUrl.Text, 11, 1000), True)
                                End Try
                                Try
                                    Meldung("Rename " + myStoredirM + myOldNameTXT + "xml in " + myNewNameTXT + "xml", True)
                                    My.Computer.FileSystem.RenameFile(myStoredirM + myOldNameTXT + "xml", myNewNameTXT + "xml")
                                Catch ex As Exception
                                    If Err.Number() <> 0 Then Meldung(" Error in rename XML File " + Str(Err.Number()) + " " + myStoredirM + myOldNameTXT + "xml " + myNewNameTXT + "xml", True)
                                End Try
                                ' Set only when the note file was renamed, so the move below is
                                ' tried only for a note that now has its new name.
                                Dim isNoteEx As Boolean = False
                                If My.Computer.FileSystem.FileExists(myStoredirM + myOldNameTXT + "txt") = True Then
                                    Try
                                        Meldung("Rename " + myStoredirM + myOldNameTXT + "txt in " + myNewNameTXT + "txt", True)
                                        My.Computer.FileSystem.RenameFile(myStoredirM + myOldNameTXT + "txt", myNewNameTXT + "txt")
                                        isNoteEx = True
                                    Catch ex As Exception
                                        If Err.Number() <> 0 Then Meldung(" Error in rename Note File " + Str(Err.Number()) + " " + myStoredirM + myOldNameTXT + "txt " + myNewNameTXT + "txt", True)
                                    End Try
                                End If
                                ' The moves look for the files under their new names in the source
                                ' folder. They therefore work only on files that the renames above
                                ' have already changed.
                                If myStoredirN <> myStoredirM Then
                                    Try
                                        Meldung("copy audio file in folder " + myStoredirN, True)
                                        My.Computer.FileSystem.MoveFile(myStoredirM + myNewYear + "_" + myNewMonth + "_" + myNewDay + Mid(OrgUrl.Text, 11, 1000), myStoredirN + myNewYear + "_" + myNewMonth + "_" + myNewDay + Mid(OrgUrl.Text, 11, 1000))
                                    Catch ex As Exception
                                        If Err.Number() <> 0 Then Meldung(" Error in Move File " + Str(Err.Number()) + " " + myStoredirM + myNewYear + "_" + myNewMonth + "_" + myNewDay + Mid(OrgUrl.Text, 11, 1000) + " -> " + myStoredirN + myNewYear + "_" + myNewMonth + "_" + myNewDay + Mid(OrgUrl.Text, 11, 1000), True)
                                    End Try
                                    Try
                                        Meldung("copy xml file in folder " + myStoredirN, True)
                                        My.Computer.FileSystem.MoveFile(myStoredirM + myNewNameTXT + "xml", myStoredirN + myNewNameTXT + "xml")
                                    Catch ex As Exception
                                        If Err.Number() <> 0 Then Meldung(" Error in Move File " + Str(Err.Number()) + " " + myStoredirM + myNewNameTXT + "xml -> " + myStoredirN + myNewNameTXT + "xml", True)
                                    End Try
                                    If isNoteEx = True Then
                                        Try
                                            Meldung("copy Note file in folder " + myStoredirN, True)
                                            My.Computer.FileSystem.MoveFile(myStoredirM + myNewNameTXT + "txt", myStoredirN + myNewNameTXT + "txt")
                                        Catch ex As Exception
                                            If Err.Number() <> 0 Then Meldung(" Error in Move File " + Str(Err.Number()) + " " + myStoredirM + myNewNameTXT + "txt -> " + myStoredirN + myNewNameTXT + "txt", True)
                                        End Try
                                    End If

                                End If
                            End If
                        End If
                    End If
                End If
            Next
            ' The list is refreshed once, after every entry has been handled.
            BrowseRecords()

        Catch ex As Exception
            ' Any other error ends the loop early and is not reported. Entries already handled
            ' stay renamed.
            If Err.Number() <> 0 Then
            End If
        End Try
    End Sub

    Private Sub TANtext_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TANtext.KeyDown
        If e.KeyCode = Keys.Enter Then
            Try
                ' Going through a Long drops leading zeros, and text that is not a number is
                ' cleared. "012345" becomes "12345", which then fails the length check and is
                ' cleared.
                TANtext.Text = CLng(TANtext.Text).ToString
            Catch ex As Exception
                TANtext.Text = ""
            End Try
            TANtext.Text = LTrim(RTrim(TANtext.Text))
            If Len(TANtext.Text) <> 6 Then
                TANtext.Text = ""
            End If
            ' Runs even when the input was cleared.
            BrowseRecords()

        End If
    End Sub

    Private Sub StoreTAN_Click(sender As Object, e As EventArgs) Handles StoreTAN.Click
        ' Val never throws. It reads leading digits only, so "12ab" gives "12", which is cleared.
        ' Because leading zeros are also lost, only 100000 to 999999 pass.
        TANtext.Text = Val(TANtext.Text).ToString
        TANtext.Text = LTrim(RTrim(TANtext.Text))
        If Len(TANtext.Text) <> 6 Then
            TANtext.Text = ""
            Exit Sub
        End If
        ' Renames the entry shown in OrgUrl.Text, then refreshes so the list shows the new name.
        TANrename(OrgUrl.Text, TANtext.Text, ActDir)
        BrowseRecords()
    End Sub

    Public Sub TANrename(ByVal myOldfile As String, ByVal myTAN As String, ByVal myDir As String)
        ' In HTTP view, the rename is requested from the server with "TA" as "old ! tan", followed
        ' by an "SD" request. No local file is changed.
        If HttpView = True Then
            Http_Anfrage("TA", myOldfile + " ! " + myTAN)
            Http_Anfrage("SD", "")
            Exit Sub
        End If
        Dim myNewFile As String
        Try
            ' Replaces the six characters after the first "T" and keeps at most ten characters
            ' after them. For "abcT123456.wav" with TAN 654321, "abcT" + "654321" + ".wav" gives
            ' "abcT654321.wav".
            If InStr(myOldfile, "T") > 0 Then
                myNewFile = Mid(myOldfile, 1, InStr(myOldfile, "T")) + TANtext.Text + Mid(myOldfile, InStr(myOldfile, "T") + 7, 10)
            Else
                ' With no "T" present, "T" and the TAN are inserted before the extension, four
                ' characters or five for ".pcap". "abc.wav" (length 7, position 3) becomes
                ' "abcT654321.wav".
                Dim myTyp As Integer = 4
                If InStr(myOldfile, ".pcap") <> 0 Then myTyp = 5
                Dim myPos As Integer = Len(myOldfile) - myTyp

                myNewFile = Mid(myOldfile, 1, myPos) + "T" + TANtext.Text + Mid(myOldfile, myPos + 1, 10)
            End If
            If My.Computer.FileSystem.FileExists(ActDir + myOldfile) = True Then
                My.Computer.FileSystem.RenameFile(ActDir + myOldfile, myNewFile)
            Else
                Meldung(ActDir + myOldfile + " not found in TAN store> ", True)
            End If
        Catch ex As Exception
            ' Errors are logged with their number and are not passed on to the caller.
            Meldung("Event:" + Str(Err.Number()) + "<in TAN store> ", True)
        End Try
    End Sub

    Private Sub StoreTAN_MouseHover(sender As Object, e As EventArgs) Handles StoreTAN.MouseHover
        Cursor.Current = Cursors.Hand
        StoreTAN.FlatAppearance.BorderSize = 1
    End Sub

    Private Sub StoreTAN_MouseLeave(sender As Object, e As EventArgs) Handles StoreTAN.MouseLeave
        Cursor.Current = Cursors.Default
        StoreTAN.FlatAppearance.BorderSize = 0
    End Sub

    ''' <summary>
    ''' MouseHover fires only after the pointer rests, so this repeats the same setting on every
    ''' move to show the hand cursor and border at once.
    ''' </summary>
    Private Sub StoreTAN_MouseMove(sender As Object, e As MouseEventArgs) Handles StoreTAN.MouseMove
        Cursor.Current = Cursors.Hand
        StoreTAN.FlatAppearance.BorderSize = 1
    End Sub

#End Region

End Class
