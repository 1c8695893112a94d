''' <summary>The recall list of the queue server (iQM): one row per recall, filled by the iQM link.</summary>
Public Class RRliste
End Class
