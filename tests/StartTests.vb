''' <summary>
''' Checks that the shared main window comes up visible, gets through start-up far enough to set Tp,
''' and creates its five data folders under the temporary home folder.
''' </summary>
Public Class StartTests
    <Fact>
    Sub MainWindowStartsAndMakesItsDataFolders()
        UI.Run(Sub()
                   Dim f = UI.Main()
                   Assert.True(f.Visible)
                   Assert.NotNull(f.Tp)            ' set near the end of Start_up
                   For Each folder In {"LNS", "FAV", "SHD", "REC", "SHP"}
                       Assert.True(Directory.Exists(Path.Combine(UI.Home, "pelvovo", "pelvovo Player", folder)), folder)
                   Next
               End Sub)
    End Sub
End Class
