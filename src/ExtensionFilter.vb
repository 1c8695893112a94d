''' <summary>Extension filter of the plain-player list: Extensions holds the extensions to keep
''' (an empty entry keeps nothing), and Matches serves as the Predicate over Directory.GetFiles.</summary>
Public Class ExtensionFilter
    Public Extensions As String()

    Public Function Matches(ByVal path As String) As Boolean
        Dim ext As String = IO.Path.GetExtension(path)
        For Each e As String In Extensions
            If e <> "" AndAlso String.Equals(e, ext, StringComparison.OrdinalIgnoreCase) Then Return True
        Next
        Return False
    End Function
End Class
