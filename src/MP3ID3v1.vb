''' <summary>Reads the ID3v1 tag in the last 128 bytes of an MP3 file. The default property gives
''' a field by its FrameType, or "" where the file has no tag.</summary>
Public Class MP3ID3v1
    Public Enum FrameTypes
        Title
        Artist
        Album
        Year
        Comment
        Track
        Genre
    End Enum

    Private ReadOnly fields As New Dictionary(Of FrameTypes, String)

    Public Sub New(ByVal path As String)
        Dim tag(127) As Byte
        Using fs As New IO.FileStream(path, IO.FileMode.Open, IO.FileAccess.Read, IO.FileShare.ReadWrite)
            If fs.Length < 128 Then Exit Sub
            fs.Seek(-128, IO.SeekOrigin.End)
            fs.Read(tag, 0, 128)
        End Using
        Dim latin1 As Text.Encoding = Text.Encoding.GetEncoding(28591)
        If latin1.GetString(tag, 0, 3) <> "TAG" Then Exit Sub
        Dim field = Function(start As Integer, length As Integer) latin1.GetString(tag, start, length).Split(ChrW(0))(0).Trim()
        fields(FrameTypes.Title) = field(3, 30)
        fields(FrameTypes.Artist) = field(33, 30)
        fields(FrameTypes.Album) = field(63, 30)
        fields(FrameTypes.Year) = field(93, 4)
        ' ID3v1.1: a zero byte before the last comment byte makes that byte the track number.
        If tag(125) = 0 AndAlso tag(126) <> 0 Then
            fields(FrameTypes.Comment) = field(97, 28)
            fields(FrameTypes.Track) = tag(126).ToString()
        Else
            fields(FrameTypes.Comment) = field(97, 30)
        End If
        fields(FrameTypes.Genre) = tag(127).ToString()
    End Sub

    Default Public ReadOnly Property Item(ByVal frame As FrameTypes) As String
        Get
            Dim value As String = Nothing
            If fields.TryGetValue(frame, value) Then Return value
            Return ""
        End Get
    End Property
End Class
