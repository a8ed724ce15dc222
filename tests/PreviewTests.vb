Imports System.Windows.Forms
Imports Xunit

Public Class PreviewTests

    ''' <summary>Scans a library where short.wav (6 s) is listed, then clicks its grid row.</summary>
    Private Shared Function ScanAndPick(ByVal user As User, ByVal seconds As Integer) As String
        ' Same name and artist, and the kept file is a second longer, so the scan lists the
        ' shorter one.
        Dim listed As String = user.Wav("short.wav", seconds, 8000), kept As String = user.Wav("long.wav", seconds + 1, 8000)
        user.Start(User.Row(1, "Song", "A", listed), User.Row(1, "Song", "A", kept))
        ' Button1 runs the scan; its messages are cleared so that later asserts see only those
        ' from the preview.
        user.Form.Button1.PerformClick()
        user.Messages.Clear()
        Dim grid As DataGridView = user.Form.DataGridView1
        grid.CurrentCell = grid.Rows(0).Cells(3)
        ' OnCellContentClick is not public, so reflection calls it to act as a click on column 3
        ' of the first row, the location cell.
        grid.GetType().GetMethod("OnCellContentClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(grid, {New DataGridViewCellEventArgs(3, 0)})
        Assert.Equal(listed, user.Form.locLabel.Text)
        Assert.True(user.Form.PlayBut.Enabled)
        Return listed
    End Function

    Private Shared Function InLibrary(ByVal user As User, ByVal file As String) As Boolean
        ' Location is followed by the Playlists column, which is empty here, so the file's row
        ' ends with a tab, the path and a tab.
        Return user.Library().Any(Function(r) r.EndsWith(vbTab & file & vbTab))
    End Function

    <Fact>
    Public Sub PlayThenStop_AddsThePreviewedFile_ThenRemovesIt()
        Using user As New User()
            Dim listed As String = ScanAndPick(user, 6)
            user.Form.PlayBut.PerformClick()
            Assert.True(InLibrary(user, listed))
            ' A 2000 ms timer bounds the preview.
            Assert.Equal(2000, user.Form.Timer1.Interval)
            user.Form.StopBut.PerformClick()
            Assert.False(InLibrary(user, listed))
            Assert.False(user.Form.PlayBut.Enabled)
            Assert.Empty(user.Messages)
        End Using
    End Sub

    <Fact>
    Public Sub Play_TheTimerEndsThePreview()
        Using user As New User()
            Dim listed As String = ScanAndPick(user, 6)
            user.Form.PlayBut.PerformClick()
            ' At 1.5 s the file is still in the library; at 3 s the timer has fired and removed
            ' it.
            user.Wait(1500)
            Assert.True(InLibrary(user, listed))
            user.Wait(1500)
            Assert.False(InLibrary(user, listed))
            Assert.Empty(user.Messages)
        End Using
    End Sub

    <Fact>
    Public Sub Play_ATrackOfFourSecondsOrLess_CannotBePlayed()
        Using user As New User()
            ' A 4-second file must be refused.
            ScanAndPick(user, 4)
            user.Form.PlayBut.PerformClick()
            Assert.Equal({"Unable to play track"}, user.Messages)
        End Using
    End Sub

End Class
