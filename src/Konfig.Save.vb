' Saves and reloads the settings of the Konfig form, and lets the form be dragged. setup_speichern
' writes every control's value as an attribute of a UTF-16 XML file under Form1.Pfad. The
' attributes are grouped into General, Player, Reporting, Recorder, iQM and MAP elements, and each
' value is passed through Form1.AESver, with checkboxes stored as the strings ON or OFF. After
' writing it calls setup_lesen and re-enables Form1.PLTimer. readPlayerPW reads the S2 attribute
' of an S element in SPlayer.xml inside the TMP folder below PlStorePath, passes it through
' Form1.AESent and stores it in Form1.CentralPW.
Imports System.Text
Imports System.Xml
Partial Public Class Konfig
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Moves the form while the left button is held. The new Location is the cursor's screen
    ''' position plus mouseOffset: with the cursor at (500,300) and mouseOffset (-20,-10), the form
    ''' goes to (480,290).
    ''' </summary>
    Private Sub SetupHeader_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs)
        ' Any other button, or plain hovering, leaves the form where it is.
        If e.Button <> MouseButtons.Left Then
            Return
        End If

        ' MousePosition is in screen coordinates, as is Location of a top-level form, so no
        ' conversion is needed. Point is a value type, so Offset changes only this local copy.
        Dim mousePos As Point = MousePosition
        mousePos.Offset(mouseOffset.X, mouseOffset.Y)
        Location = mousePos
    End Sub
    ''' <summary>
    ''' Rewrites the whole setup file from the current control values, then reloads it so the rest
    ''' of the program sees the saved state.
    ''' </summary>
    Public Sub setup_speichern()
        ' Declared outside the Try so the Catch can still close the writer if an error happens
        ' part way through.
        Dim SetupWrite As System.Xml.XmlTextWriter = Nothing
        Try
            Form1.Meldung("save setup", False)
            'save setup file
            Dim SS As New System.Text.UnicodeEncoding()
            ' The file is created or overwritten. Pfad is joined without a separator, so it must
            ' already end with one.
            SetupWrite = New System.Xml.XmlTextWriter(Form1.Pfad & "iPlayer_Setup.xml", SS)
            With SetupWrite
                .Formatting = Xml.Formatting.Indented 'setzt automatische Einrückungen
                .Indentation = 4
                ' Writes the XML declaration. Every later element sits inside the Setup root
                ' opened next.
                .WriteStartDocument() 'Startet das Dokument
                .WriteStartElement("Setup")

                .WriteStartElement("General")
                ' Every checkbox is saved this way, as AESver("ON") or AESver("OFF"). The same
                ' If/Else pattern repeats for each checkbox below.
                If InTask.Checked Then
                    .WriteAttributeString("InTask", Form1.AESver("ON"))
                Else
                    .WriteAttributeString("InTask", Form1.AESver("OFF"))
                End If
                .WriteAttributeString("DecKey", Form1.AESver(DecKey.Text))
                .WriteEndElement()

                ' Most settings live as attributes of this single Player element, written in the
                ' order of the calls below.
                .WriteStartElement("Player")
                .WriteAttributeString("PlayerName", Form1.AESver(PlayerName.Text))
                .WriteAttributeString("PlStorePath", Form1.AESver(PlStorePath.Text))
                .WriteAttributeString("PlayerPW", Form1.AESver(PlayerPW.Text))
                .WriteAttributeString("BUPath", Form1.AESver(BUPath.Text))
                .WriteAttributeString("myUser", Form1.AESver(myUser.Text))
                .WriteAttributeString("RCport", Form1.AESver(RCport.Text))
                .WriteAttributeString("UserPW", Form1.AESver(UserPW.Text))
                .WriteAttributeString("UserPW2", Form1.AESver(UserPW2.Text))
                If FGmain.Checked Then
                    .WriteAttributeString("FGmain", Form1.AESver("ON"))
                Else
                    .WriteAttributeString("FGmain", Form1.AESver("OFF"))
                End If

                If RecManLog.Checked Then
                    .WriteAttributeString("RecManLog", Form1.AESver("ON"))
                Else
                    .WriteAttributeString("RecManLog", Form1.AESver("OFF"))
                End If

                If AlDelete.Checked Then
                    .WriteAttributeString("AlDelete", Form1.AESver("ON"))
                Else
                    .WriteAttributeString("AlDelete", Form1.AESver("OFF"))
                End If
                ' The attribute is named Alcopy with a lower-case c, unlike the control. XML names
                ' are case-sensitive, so any reader must look for exactly this spelling.
                If AlCopy.Checked Then
                    .WriteAttributeString("Alcopy", Form1.AESver("ON"))
                Else
                    .WriteAttributeString("Alcopy", Form1.AESver("OFF"))
                End If
                If AllCutOut.Checked Then
                    .WriteAttributeString("AllCutOut", Form1.AESver("ON"))
                Else
                    .WriteAttributeString("AllCutOut", Form1.AESver("OFF"))
                End If
                If NormAudio.Checked Then
                    .WriteAttributeString("NormAudio", Form1.AESver("ON"))
                Else
                    .WriteAttributeString("NormAudio", Form1.AESver("OFF"))
                End If
                If NoteEdit.Checked Then
                    .WriteAttributeString("NoteEdit", Form1.AESver("ON"))
                Else
                    .WriteAttributeString("NoteEdit", Form1.AESver("OFF"))
                End If
                If RCpopup.Checked Then
                    .WriteAttributeString("RCpopup", Form1.AESver("ON"))
                Else
                    .WriteAttributeString("RCpopup", Form1.AESver("OFF"))
                End If
                If RCmini.Checked Then
                    .WriteAttributeString("RCmini", Form1.AESver("ON"))
                Else
                    .WriteAttributeString("RCmini", Form1.AESver("OFF"))
                End If
                If AllowBackup.Checked Then
                    .WriteAttributeString("AllowBackup", Form1.AESver("ON"))
                Else
                    .WriteAttributeString("AllowBackup", Form1.AESver("OFF"))
                End If
                If AllowDecrCopy.Checked Then
                    .WriteAttributeString("AllowDecrCopy", Form1.AESver("ON"))
                Else
                    .WriteAttributeString("AllowDecrCopy", Form1.AESver("OFF"))
                End If
                If AllowInstantPlay.Checked Then
                    .WriteAttributeString("AllowInstantPlay", Form1.AESver("ON"))
                Else
                    .WriteAttributeString("AllowInstantPlay", Form1.AESver("OFF"))
                End If
                If AClearCopy.Checked Then
                    .WriteAttributeString("AClearCopy", Form1.AESver("ON"))
                Else
                    .WriteAttributeString("AClearCopy", Form1.AESver("OFF"))
                End If
                If DelOR.Checked Then
                    .WriteAttributeString("DelOR", Form1.AESver("ON"))
                Else
                    .WriteAttributeString("DelOR", Form1.AESver("OFF"))
                End If
                If UseLH.Checked Then
                    .WriteAttributeString("UseLH", Form1.AESver("ON"))
                Else
                    .WriteAttributeString("UseLH", Form1.AESver("OFF"))
                End If
                If AStoric.Checked Then
                    .WriteAttributeString("AStoric", Form1.AESver("ON"))
                Else
                    .WriteAttributeString("AStoric", Form1.AESver("OFF"))
                End If
                If ARecDetz.Checked Then
                    .WriteAttributeString("ARecDetz", Form1.AESver("ON"))
                Else
                    .WriteAttributeString("ARecDetz", Form1.AESver("OFF"))
                End If
                If AMemory.Checked Then
                    .WriteAttributeString("AMemory", Form1.AESver("ON"))
                Else
                    .WriteAttributeString("AMemory", Form1.AESver("OFF"))
                End If
                If StopRecorder.Checked Then
                    .WriteAttributeString("StopRecorder", Form1.AESver("ON"))
                Else
                    .WriteAttributeString("StopRecorder", Form1.AESver("OFF"))
                End If
                ' Val keeps only the leading number, so "12abc" is saved as "12" and "abc" or an
                ' empty box as "0". The stored value is therefore always a number string.
                .WriteAttributeString("ShowLast", Form1.AESver(CStr(Val(ShowLast.Text))).ToString)
                If MarkPersonal.Checked Then
                    .WriteAttributeString("MarkPersonal", Form1.AESver("ON"))
                Else
                    .WriteAttributeString("MarkPersonal", Form1.AESver("OFF"))
                End If
                If PublicMark.Checked Then
                    .WriteAttributeString("PublicMark", Form1.AESver("ON"))
                Else
                    .WriteAttributeString("PublicMark", Form1.AESver("OFF"))
                End If
                If ActivityLOG.Checked Then
                    .WriteAttributeString("ActivityLOG", Form1.AESver("ON"))
                Else
                    .WriteAttributeString("ActivityLOG", Form1.AESver("OFF"))
                End If

                If HttpServer.Checked Then
                    .WriteAttributeString("HttpServer", Form1.AESver("ON"))
                Else
                    .WriteAttributeString("HttpServer", Form1.AESver("OFF"))
                End If
                If TANnumber.Checked Then
                    .WriteAttributeString("TANnumber", Form1.AESver("ON"))
                Else
                    .WriteAttributeString("TANnumber", Form1.AESver("OFF"))
                End If
                ' Same numeric clean-up as ShowLast: "8080" stays as is, while an empty box
                ' becomes "0".
                .WriteAttributeString("PortServer", Form1.AESver(CStr(Val(PortServer.Text))).ToString)
                .WriteAttributeString("IPserver", Form1.AESver(IPserver.Text))
                .WriteAttributeString("PSpassword", Form1.AESver(PSpassword.Text))
                If NoPingFlag.Checked Then
                    .WriteAttributeString("NoPingFlag", Form1.AESver("ON"))
                Else
                    .WriteAttributeString("NoPingFlag", Form1.AESver("OFF"))
                End If
                .WriteEndElement()

                ' Written as an empty element with no attributes.
                .WriteStartElement("Reporting")
                .WriteEndElement()

                ' Recorder connection values. The text fields are saved as typed, with no numeric
                ' check on RECPort.
                .WriteStartElement("Recorder")
                .WriteAttributeString("RECIPadr", Form1.AESver(RECIPadr.Text))
                .WriteAttributeString("RECPort", Form1.AESver(RECPort.Text))
                If AutoRecon.Checked Then
                    .WriteAttributeString("AutoRecon", Form1.AESver("ON"))
                Else
                    .WriteAttributeString("AutoRecon", Form1.AESver("OFF"))
                End If
                .WriteAttributeString("RecPassword", Form1.AESver(RecPassword.Text))
                .WriteEndElement()

                .WriteStartElement("iQM")
                .WriteAttributeString("CN", Form1.AESver(CN.Text))
                .WriteAttributeString("iSSIPadr", Form1.AESver(iSSIPadr.Text))
                .WriteAttributeString("iSSPort", Form1.AESver(iSSPort.Text))
                If FGiqm.Checked Then
                    .WriteAttributeString("FGiqm", Form1.AESver("ON"))
                Else
                    .WriteAttributeString("FGiqm", Form1.AESver("OFF"))
                End If
                If iQMdock.Checked Then
                    .WriteAttributeString("iQMdock", Form1.AESver("ON"))
                Else
                    .WriteAttributeString("iQMdock", Form1.AESver("OFF"))
                End If

                .WriteEndElement()

                ' NWD values are grouped under MAP, with the NWDauto checkbox stored as ON or OFF
                ' like the others.
                .WriteStartElement("MAP")
                If NWDauto.Checked Then
                    .WriteAttributeString("NWDauto", Form1.AESver("ON"))
                Else
                    .WriteAttributeString("NWDauto", Form1.AESver("OFF"))
                End If
                .WriteAttributeString("NWDrives", Form1.AESver(NWDrives.Text))
                .WriteAttributeString("NWDuser", Form1.AESver(NWDuser.Text))
                .WriteAttributeString("NWDpass", Form1.AESver(NWDpass.Text))
                .WriteAttributeString("NWDpath", Form1.AESver(NWDpath.Text))

                .WriteEndElement()

                ' Close ends the still-open Setup root, flushes and releases the file. It must
                ' come before setup_lesen so the reload sees the complete file.
                .Close()
            End With

            'Aktualisieren--->
            setup_lesen()
            ' Restarted only after a successful save and reload. On an error the timer is left as
            ' it was.
            Form1.PLTimer.Enabled = True 'Aktualisieren innerer Schleifen
        Catch ex As Exception
            ' The file is released, so later saves and reads can open it.
            If SetupWrite IsNot Nothing Then SetupWrite.Close()
            ' The Catch sets Err.Number, and any non-zero number counts as True, so a warning line
            ' is appended to the event log.
            If Err.Number Then
                ' File number 99 is fixed. Append mode creates the log if it does not exist yet.
                FileOpen(99, Form1.Pfad & "iRecorder_Event_Log.txt", OpenMode.Append, OpenAccess.ReadWrite)
                ' Str puts a leading space before a positive number, so the line reads like
                ' "Warning: 5 <error in Saving Setup".
                PrintLine(99, Now & " Warning:" & Str(Err.Number) & " <error in Saving Setup")
                FileClose(99)
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Loads the value kept in SPlayer.xml into Form1.CentralPW. The result depends on the current
    ''' PlStorePath text, so that field must be filled first.
    ''' </summary>
    Public Sub readPlayerPW()
        Try
            ' Cleared first, so a missing folder or a file without S2 leaves CentralPW empty
            ' rather than holding an older value.
            Form1.CentralPW = ""
            Dim XM As Xml.XmlReader
            ' PlStorePath.Text is joined to "TMP" without a separator, so it must end with one. If
            ' the folder is missing, the method returns quietly.
            Dim di As New System.IO.DirectoryInfo(PlStorePath.Text & "TMP")
            If di.Exists = False Then

                Exit Sub
            End If
            Dim XTR As New XmlTextReader(di.FullName & "\SPlayer.xml")
            ' With no resolver, external resources referenced by the file, such as a DTD, are not
            ' fetched.
            XTR.XmlResolver = Nothing
            XM = XTR
            With XM
                Try
                    ' Reads the whole file. If several S elements carry S2, the last one read
                    ' wins.
                    While .Read()
                        Select Case .NodeType
                            Case XmlNodeType.Element
                                Select Case .Name
                                    Case "S"
                                        If .AttributeCount > 0 Then
                                            While .MoveToNextAttribute()
                                                Select Case .Name
                                                    Case "S2"
                                                        ' The stored value is passed through Form1.AESent
                                                        ' before use.
                                                        Form1.CentralPW = Form1.AESent(.Value)
                                                End Select
                                            End While
                                        End If
                                End Select
                        End Select
                    End While
                    ' Closed here on normal completion. The inner Catch closes it too, so the file
                    ' is released on both paths.
                    XM.Close()
                Catch ex As Exception
                    ' Read or parse errors are swallowed here without a message. CentralPW keeps
                    ' whatever was set before the error, which is empty if S2 was not yet reached.
                    XM.Close()
                End Try
            End With
        Catch ex As Exception
            ' Only errors outside the inner block, such as building the reader, reach this
            ' message.
            Form1.Meldung("Error in reading Player Password", False)
        End Try
    End Sub

End Class
