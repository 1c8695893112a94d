' A small window that drives the main form, Form1: each slider copies its value into a Form1
' control and each button clicks a Form1 button. All playback and transcription work stays in
' Form1. Closing this window calls Form1's menu handler directly with the Transcription item.
Imports System.Windows.Forms

Public Class Dictate
    Public mouseOffset As Point
    Private Sub DHeader_MouseMove(sender As Object, e As MouseEventArgs)
        If e.Button = MouseButtons.Left Then
            Dim mousePos As Point = MousePosition
            ' The new location is the screen cursor shifted by mouseOffset, so the form follows
            ' the cursor while the left button is held.
            mousePos.Offset(mouseOffset.X, mouseOffset.Y)
            Location = mousePos
        End If
    End Sub
    Private Sub Dictate_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Any close, including the title-bar button, runs the main window's Transcription menu
        ' item (Mono's PerformClick on a menu item does not reach the menu's ItemClicked).
        Form1.ContSetup_ItemClicked(Form1.ContSetup, New ToolStripItemClickedEventArgs(Form1.Transcription))
    End Sub

    Private Sub Dictate_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub TrackBar1_Scroll(sender As Object, e As EventArgs) Handles TrackBar1.Scroll
        Form1.TransSW.Value = TrackBar1.Value
    End Sub

    Private Sub TrackBar2_Scroll(sender As Object, e As EventArgs) Handles TrackBar2.Scroll
        ' RecPosition2 is set before Slidepos runs, so Form1 acts on the new position.
        Form1.RecPosition2.Value = TrackBar2.Value
        Call Form1.Slidepos()
    End Sub

    Private Sub ButPlay_Click(sender As Object, e As EventArgs) Handles ButPlay.Click
        Call Form1.ButPlay.PerformClick()
    End Sub

    Private Sub ButFF_Click(sender As Object, e As EventArgs) Handles ButFF.Click
        Call Form1.NextRecord.PerformClick()
    End Sub

    Private Sub ButREV_Click(sender As Object, e As EventArgs) Handles ButREV.Click
        Call Form1.PrevRecord.PerformClick()
    End Sub
End Class
