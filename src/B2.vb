''' <summary>Extension filter of the plain-player list: v holds the extensions to keep (an empty
''' entry keeps nothing), and IsName serves as the Predicate over Directory.GetFiles.</summary>
Public Class B2
    Public v As String()

    Public Function IsName(ByVal path As String) As Boolean
        Dim ext As String = IO.Path.GetExtension(path)
        For Each e As String In v
            If e <> "" AndAlso String.Equals(e, ext, StringComparison.OrdinalIgnoreCase) Then Return True
        Next
        Return False
    End Function
End Class
