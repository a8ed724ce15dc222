Imports System.Windows.Forms
Imports iTunes_Duplicates
Imports Xunit

Public Class MetadataTests

    <Fact>
    Public Sub CurrentTrack_OK_WritesTheFoundValues_AndKeepsTheTrackOwnWhereATagIsMissing()
        Using user As New User()
            Dim song As String = user.Wav("song.wav", 1, 8000, "INAM=Real Title", "IART=Real Artist")
            ' The Replace writes Pop into the Genre column (Kind, Name, Artist, Album, Composer,
            ' Genre), and the WAV carries no IGNR tag, so no genre is found and the track's own
            ' genre must survive.
            user.Start(User.Row(1, "track01", "Unknown", song).Replace("|Album||", "|Album||Pop"))
            user.Form.TabControl1.SelectedTab = user.Form.TabPage2
            Environment.SetEnvironmentVariable("ITUNES_PLAYING", song)
            Dim shown As String = Nothing
            ' The dialog's three boxes are recorded before OK, because on OK they are written to
            ' the track.
            user.OnForm = Sub(window)
                              Dim dialog As Dialog2 = CType(window, Dialog2)
                              shown = String.Join("|", dialog.Title.Text, dialog.Artist.Text, dialog.Genre.Text)
                              dialog.OK_Button.PerformClick()
                          End Sub
            user.Form.Button2.PerformClick()
            Assert.Equal("Real Title|Real Artist|Pop", shown)
            ' The row keeps Album and the empty Composer, takes the found title and artist, and
            ' still ends its first six columns with Pop.
            Assert.StartsWith("1|Real Title|Real Artist|Album||Pop|", user.Library().Single().Replace(vbTab, "|"))
            Assert.Empty(user.Messages)
        End Using
    End Sub

    <Fact>
    Public Sub Playlist_WritesTheFoundValuesToEachTrack()
        Using user As New User()
            ' one and two are in Mix (two is also in Old); other is only in Old.
            Dim one As String = user.Wav("one.wav", 1, 8000, "INAM=First", "IART=Band", "IGNR=Jazz")
            Dim two As String = user.Wav("two.wav", 1, 8000, "INAM=Second", "IART=Band", "IGNR=Rock")
            Dim other As String = user.Wav("other.wav", 1, 8000, "INAM=Other")
            user.Start(User.Row(1, "one", "", one, "Mix"), User.Row(1, "two", "", two, "Mix;Old"), User.Row(1, "other", "", other, "Old"))
            user.Form.TabControl1.SelectedTab = user.Form.TabPage2
            ' With Mix selected only one and two change; other keeps its empty artist and genre
            ' even though its file carries a title tag.
            user.Form.PlayList_ListBox.SelectedItem = "Mix"
            user.Form.UpdatPlayListButton.PerformClick()
            ' The first six columns of each row, in the library's order.
            Assert.Equal({"1|First|Band|Album||Jazz", "1|Second|Band|Album||Rock", "1|other||Album||"},
                         user.Library().Select(Function(r) String.Join("|", r.Split(CChar(vbTab)).Take(6))))
            Assert.Equal({"Done!"}, user.Messages)
            Assert.False(user.Form.errLabel.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub Lookup_NoTrack_NoPuid_Cancel_AndNoCurrentTrack_LeaveTheTrackAsItWas()
        Using user As New User()
            Dim song As String = user.Wav("song.wav", 1, 8000, "INAM=Real Title")
            Dim row As String = User.Row(1, "track01", "Someone", song)
            user.Start(row)
            user.Form.TabControl1.SelectedTab = user.Form.TabPage2
            ' The first click comes before ITUNES_PLAYING names the song.
            user.Form.Button2.PerformClick()
            Environment.SetEnvironmentVariable("ITUNES_PLAYING", song)
            ' Cancel must leave the track as it was.
            user.OnForm = Sub(window) CType(window, Dialog2).Cancel_Button.PerformClick()
            user.Form.Button2.PerformClick()
            Dim fake As String = IO.Path.Combine(user.Dir, "genpuid")
            Dim path As String = Environment.GetEnvironmentVariable("PATH")
            ' Putting the test folder first on PATH, with ":" as the separator, makes the shell
            ' script named genpuid the one that runs.
            Environment.SetEnvironmentVariable("PATH", user.Dir & ":" & path)
            Try
                ' This output has a track but no puid-list.
                IO.File.WriteAllText(fake, "#!/bin/sh" & vbLf & "echo '<genpuid songs=""1""><track file=""x""><title>T</title></track></genpuid>'" & vbLf)
                ' The script must be executable to be started.
                Process.Start("chmod", "+x " & fake).WaitForExit()
                user.Form.Button2.PerformClick()
                ' This output has no track at all.
                IO.File.WriteAllText(fake, "#!/bin/sh" & vbLf & "echo '<genpuid songs=""1""></genpuid>'" & vbLf)
                user.Form.Button2.PerformClick()
            Finally
                ' PATH is restored even when a click throws.
                Environment.SetEnvironmentVariable("PATH", path)
            End Try
            ' One message for the missing current track, only its start checked, then one for each
            ' of the two scripts.
            Assert.Equal(3, user.Messages.Count)
            Assert.StartsWith("You must select a song in itunes First", user.Messages(0))
            Assert.Equal({"Unable to Analyze the song. Sorry!", "Attempt Failed. try again!"}, user.Messages.Skip(1))
            ' Cancel and both failed lookups leave the row unchanged, compared with "|" in place
            ' of tabs, the way it was built.
            Assert.Equal(row, user.Library().Single().Replace(vbTab, "|"))
        End Using
    End Sub

    <Fact>
    Public Sub Playlist_NoneSelected_ShowsTheError()
        Using user As New User()
            ' A row written directly with "|" separators; nothing is selected in the playlist list
            ' box.
            user.Start("1|one||Album|||1|1|1|~/one.wav|Mix")
            user.Form.TabControl1.SelectedTab = user.Form.TabPage2
            user.Form.UpdatPlayListButton.PerformClick()
            ' The missing selection is shown in the label and not as a message box.
            Assert.True(user.Form.errLabel.Visible)
            Assert.Empty(user.Messages)
        End Using
    End Sub

End Class
