' Maps and unmaps network drives by running the Windows "net use" command as a hidden child
' process, and checks drive letters through the Scripting.FileSystemObject COM object.
' GetAvailNWdrives fills MyDrives with the letters from D to Z that are not in use, which gives
' candidates for AddNetworkDrive. ScreenDPI reads a device capability from a GDI display context,
' with 96 as the fallback. SetItems and ClearItem let any thread add to or take from the front of
' the JobBuffer list by marshalling the call onto the UI thread.
Imports System.ComponentModel
Imports CoreAudioApi
Imports System.IO
Imports System
Imports System.Threading
Imports System.Windows.Forms.VisualStyles.VisualStyleElement.Window
Imports System.Runtime.InteropServices
Imports System.Runtime.InteropServices.RuntimeEnvironment
Imports System.Runtime
Imports System.Windows.Forms.VisualStyles.VisualStyleElement.Button
Imports System.ComponentModel.BackgroundWorker

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "Dateien ins System kopieren"
#End Region

#Region "UI Elements"
    'Media Player - Buttons

    'Numbers plus and minus
#End Region

#Region "Declarationen"
    ''' <summary>
    ''' Holds 101 strings, indices 0 to 100.
    ''' </summary>
    Public Shared GenType(100) As String
    ''' <summary>
    ''' Untyped (Object) array of 21 by 5 elements.
    ''' </summary>
    Public Shared MisC(20, 4)
#End Region

#Region "Maps"
    Public Function AddNetworkDrive(ByVal Drive As String, ByVal UncPath As String, Optional Username As String = "", Optional Password As String = "") As Boolean
        Dim TheProcess As New Process()
        Try
            If Drive = "" Then
                Return False
            End If
            ' Any double quote, or a space in the drive or password, would break the quoted
            ' argument string built below, so such input is refused before net is started.
            If InStr(Drive & UncPath & Username & Password, """") > 0 OrElse InStr(Drive, " ") > 0 OrElse InStr(Password, " ") > 0 Then
                Return False
            End If
            With TheProcess.StartInfo
                .FileName = "net"
                ' Note that the double quotes immediately after the /user: switch are required 
                ' if the username contains embedded spaces.
                .Arguments = String.Format("use {0} ""{1}"" /user:""{2}"" {3}", Drive, UncPath, Username, Password)
                .UseShellExecute = False
                .CreateNoWindow = True
            End With

            TheProcess.Start()
            ' Waits at most 10000 ms, which is 10 seconds. A timeout or a failing net reports the
            ' error and returns False.
            If TheProcess.WaitForExit(10000) Then
                If TheProcess.ExitCode <> 0 Then
                    Meldung("Mapping fails, net exit code " & TheProcess.ExitCode.ToString, True)
                    Return False
                End If
                Meldung("Mapping o.k. in less than 10 seconds", False)
            Else
                Meldung("Mapping Time out", True)
                Return False
            End If
            Return True
        Catch error_ As Exception
            ' Any exception, including a failing Start, gives False, and Finally still disposes
            ' the process.
            Return False
        Finally
            TheProcess.Dispose()
        End Try
    End Function
    ''' <summary>
    ''' Runs "net use X: /DELETE" and, while it runs, also removes the drive through WScript.Network
    ''' with force and profile update set. Any exception from either path makes the result False.
    ''' </summary>
    Function RemoveNetworkDrive(Drive As String, nwPath As String)
        Dim TheProcess As New Process()
        Dim FSO
        Try
            If InStr(Drive, " ") > 0 OrElse InStr(Drive, """") > 0 Then
                Return False
            End If
            With TheProcess.StartInfo
                .FileName = "net"
                .Arguments = String.Format("use {0} /DELETE", Drive)
                .UseShellExecute = False
                .CreateNoWindow = True
            End With
            TheProcess.Start()

            FSO = CreateObject("WScript.Network")
            FSO.RemoveNetworkDrive(Drive, True, True)
            ' Waits with no time limit, pumping window messages so the form stays responsive until
            ' net exits.
            Do
                Application.DoEvents()
            Loop While Not TheProcess.HasExited

            RemoveNetworkDrive = True
        Catch error_ As Exception
            RemoveNetworkDrive = False
        Finally
            TheProcess.Dispose()
        End Try
    End Function
    ''' <summary>
    ''' True when FileSystemObject reports the letter as an existing drive of any kind. A failing
    ''' COM call gives False.
    ''' </summary>
    Function NetworkDriveOK(Drive As String)
        Dim FSO
        Try
            FSO = CreateObject("Scripting.FileSystemObject")
            If FSO.DriveExists(Drive) Then
                NetworkDriveOK = True
            Else
                NetworkDriveOK = False
            End If

        Catch error_ As Exception
            NetworkDriveOK = False
        End Try
    End Function
    Public Sub GetAvailNWdrives()
        On Error Resume Next
        Dim original_drives As String
        ' GetLogicalDrives yields entries such as "C:\", so joining gives "C:\E:\" and a search
        ' for "D:" tells whether D is in use.
        original_drives = Join(System.IO.Directory.GetLogicalDrives(), "")
        For y As Integer = 68 To 90 'Start with D and end with Z
            ' Slot y - 68 maps D to 0 and Z to 22. With only C and E present, MyDrives(0) becomes
            ' "D:" and slot 1 is left unchanged.
            If Not (original_drives.Contains(Chr(y) & ":")) Then MyDrives(y - 68) = (Chr(y) & ":")
        Next
    End Sub
#End Region

#Region "Screen Settings"
    Function ScreenDPI() As Integer

        'this code works with both 32 and 64 bit, as IntPtr maps to the appropriate int type for the bitness
        Dim scrdc As IntPtr
        Dim desDPI As Integer = 96

        Try
            scrdc = CreateDC("DISPLAY", "", 0, System.IntPtr.Zero)
        Catch ex As Exception When TypeOf ex Is EntryPointNotFoundException OrElse TypeOf ex Is DllNotFoundException
            ' No gdi32 (Mono on Linux): no device context can be had.
        End Try
        ' The context is deleted right after the query. Without a context the default of 96 is
        ' returned.
        If scrdc <> System.IntPtr.Zero Then
            desDPI = GetDeviceCaps(scrdc, 88)
            DeleteDC(scrdc)
        End If
        Return desDPI
    End Function
#End Region

#Region "Infos zum Band"
    Public Sub SetItems(ByVal item As String)
        'Invokation
        Try
            ' Called from another thread, the method re-enters itself on the UI thread through
            ' Invoke and blocks until the item is added. Errors are swallowed, so a failed add is
            ' silent.
            If Me.InvokeRequired Then
                Dim d As New SetRemote(AddressOf SetItems)
                Me.Invoke(d, New Object() {item})
            Else
                JobBuffer.Items.Add(item)
            End If
        Catch ex As Exception
        End Try
    End Sub
    Public Sub ClearItem()
        'Invokation
        Try
            If Me.InvokeRequired Then
                Dim d As New ClearRemote(AddressOf ClearItem)
                Me.Invoke(d, New Object() {New Object()})
            Else
                ' Takes the oldest entry, so together with SetItems the list works first in, first
                ' out. On an empty list RemoveAt throws, and the exception is swallowed.
                JobBuffer.Items.RemoveAt(0)
            End If
        Catch ex As Exception
        End Try
    End Sub
#End Region

#Region "Record"
    '
    'Record
    '
#End Region

#Region "Umlaute"
#End Region

#Region "Playstatus"
#End Region

#Region "Directory Vor und Zurück"

#End Region

#Region "Click-Play"
    ''' <summary>
    ''' WithEvents lets handlers bind to this button's events through Handles clauses.
    ''' </summary>
    Public WithEvents InstantPlay As System.Windows.Forms.Button
#End Region

#Region "Startlist"
#End Region

#Region "Other settings"
#End Region

#Region "Tan"
#End Region

#Region "AutoLabel"
#End Region

#Region "AutoClientConnect"
#End Region

End Class
