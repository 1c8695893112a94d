Public Class LayoutTests
    ''' <summary>After start, each control that a job clicks lies inside the client area of the main
    ''' window, through every panel it sits in, and where shown it is the control hit at its centre, so
    ''' no other covers it. The code shows UserSperre only with a user password, Export only while a
    ''' loaded recording may be exported, and hides EditNote after selecting one without call record.</summary>
    <Fact>
    Sub ClickedControlsAreShownInsideTheWindow()
        UI.Run(Sub()
                   Dim f = UI.Main()
                   Dim shown As Control() = {f.ButPlay, f.ButStop, f.EE, f.NextRecord, f.PrevRecord, f.GoKonfig, f.Normlist,
                                             f.MyFavList, f.SysFlist, f.LastNR, f.JustPlay}
                   Assert.Equal(ixbeDex.My.MyProject.Forms.Konfig.UserPW.Text <> "", f.UserSperre.Visible)
                   Assert.Equal(f.ExportFlag, f.Export.Visible)
                   If Not f.EditNote.Visible Then Assert.Equal("no note possible", f.NoteText.Text)
                   For Each c In shown.Concat({f.UserSperre, f.Export, f.EditNote})
                       Dim inner As Control = c
                       Do While inner IsNot f
                           Assert.True(inner.Parent.ClientRectangle.Contains(inner.Bounds), c.Name & ": " & inner.Name & " lies outside " & inner.Parent.Name)
                           inner = inner.Parent
                       Loop
                       Dim onScreen = c.Parent.RectangleToScreen(c.Bounds)
                       Assert.True(f.RectangleToScreen(f.ClientRectangle).Contains(onScreen), c.Name)
                       If Not c.Visible Then
                           Assert.DoesNotContain(c, shown)
                           Continue For
                       End If
                       Dim centre As New Point(onScreen.X + onScreen.Width \ 2, onScreen.Y + onScreen.Height \ 2)
                       Dim hit As Control = f, below As Control = f
                       Do Until below Is Nothing
                           hit = below
                           below = hit.GetChildAtPoint(hit.PointToClient(centre), GetChildAtPointSkip.Invisible)
                       Loop
                       Assert.True(hit Is c, c.Name & " is covered by " & hit.Name)
                   Next
               End Sub)
    End Sub
End Class
