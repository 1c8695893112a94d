' Stand-in for the Windows Script Host objects WScript.Network and Scripting.FileSystemObject, made
' by the player through CreateObject for its network drives. There are no drive letters here: a
' drive exists when the `net use` stand-in (stubs/net) has recorded its mapping in the user's
' settings folder, one "X:<Tab>\\server\share<Tab>user" line each. No real mount is made.
Imports System.IO
Imports System.Runtime.InteropServices

''' <summary>The drive mappings that `net use` recorded.</summary>
Public Module NetDrives
    Private ReadOnly StateFile As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "net-use.txt")

    ''' <summary>"e", "E:" and "e:\" all name drive "E:".</summary>
    Private Function Key(drive As String) As String
        Return drive.Trim().Substring(0, 1).ToUpperInvariant() & ":"
    End Function

    Private Function Lines() As List(Of String)
        If Not File.Exists(StateFile) Then Return New List(Of String)
        Return File.ReadAllLines(StateFile).ToList()
    End Function

    ''' <summary>The recorded line of the drive, or Nothing when it is not mapped.</summary>
    Public Function Find(drive As String) As String
        Return Lines().FirstOrDefault(Function(l) l.StartsWith(Key(drive) & vbTab))
    End Function

    Public Sub Add(drive As String, target As String, user As String)
        Directory.CreateDirectory(Path.GetDirectoryName(StateFile))
        File.AppendAllText(StateFile, Key(drive) & vbTab & target & vbTab & user & Environment.NewLine)
    End Sub

    ''' <summary>Removes the drive's mapping; False when there was none.</summary>
    Public Function Remove(drive As String) As Boolean
        Dim all = Lines()
        Dim removed = all.RemoveAll(Function(l) l.StartsWith(Key(drive) & vbTab))
        If removed > 0 Then File.WriteAllLines(StateFile, all)
        Return removed > 0
    End Function
End Module

<ProgId("WScript.Network")>
Public Class Network
    Public Sub RemoveNetworkDrive(name As String, Optional force As Boolean = False, Optional updateProfile As Boolean = False)
        If Not NetDrives.Remove(name) Then Throw New IOException("This network connection does not exist.")
    End Sub
End Class

<ProgId("Scripting.FileSystemObject")>
Public Class FileSystemObject
    Public Function DriveExists(driveSpec As String) As Boolean
        Return NetDrives.Find(driveSpec) IsNot Nothing
    End Function
End Class
