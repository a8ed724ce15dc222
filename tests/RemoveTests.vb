Imports Xunit

Public Class RemoveTests

    ''' <summary>Scans a library of three pairs, so that a/song.wav, one.wav and two.wav are listed.</summary>
    Private Shared Function Scan(ByVal user As User) As String()
        ' The file that must be listed in each pair is the one with fewer seconds or, for two_hi,
        ' a lower sample rate than its partner.
        Dim listed As String() = {user.Wav("a/song.wav", 1, 8000), user.Wav("one.wav", 1, 8000), user.Wav("two.wav", 1, 8000)}
        Dim kept As String() = {user.Wav("b/song.wav", 2, 8000), user.Wav("one_big.wav", 2, 8000), user.Wav("two_hi.wav", 1, 16000)}
        user.Start(User.Row(1, "Song", "A", listed(0)), User.Row(1, "Song", "A", kept(0)), User.Row(1, "One", "A", listed(1)),
                   User.Row(1, "One", "A", kept(1)), User.Row(1, "Two", "A", listed(2)), User.Row(1, "Two", "A", kept(2)))
        user.Form.Button1.PerformClick()
        ' Column 3 of each grid row, skipping the new-row placeholder, must hold exactly these
        ' paths in this order.
        Assert.Equal(listed, user.Form.DataGridView1.Rows.Cast(Of Windows.Forms.DataGridViewRow)().Where(Function(r) Not r.IsNewRow).Select(Function(r) CStr(r.Cells(3).Value)))
        user.Messages.Clear()
        Return listed
    End Function

    Private Shared Function FilesIn(ByVal user As User) As String()
        ' Paths relative to the test folder, sorted, so nested files compare as "folder/name".
        Return IO.Directory.GetFiles(user.Dir, "*.wav", IO.SearchOption.AllDirectories).Select(Function(f) f.Substring(user.Dir.Length + 1)).OrderBy(Function(f) f).ToArray()
    End Function

    <Fact>
    Public Sub Remove_DeletesExactlyTheListedFiles()
        Using user As New User()
            Scan(user)
            user.Form.RemoveButton.PerformClick()
            ' Only the kept file of each pair remains on disk.
            Assert.Equal({"b/song.wav", "one_big.wav", "two_hi.wav"}, FilesIn(user))
            Assert.Equal({"Done Deleting"}, user.Messages)
        End Using
    End Sub

    <Fact>
    Public Sub Remove_AFileThatCannotBeDeleted_IsReported_AndTheRunGoesOn()
        Using user As New User()
            Dim listed As String() = Scan(user)
            ' Deleting one listed file beforehand makes its removal fail; the error names that
            ' file, and the other two are still removed.
            IO.File.Delete(listed(1))
            user.Form.RemoveButton.PerformClick()
            Assert.Equal({"b/song.wav", "one_big.wav", "two_hi.wav"}, FilesIn(user))
            Assert.Equal({"Error occured on Deleting Track " & listed(1), "Done Deleting"}, user.Messages)
        End Using
    End Sub

    <Fact>
    Public Sub RemoveWithBackup_MovesTheListedFiles_RenamingOnAClash()
        Using user As New User()
            Scan(user)
            ' The backup folder already holds song.wav and song_001.wav, so the moved song.wav
            ' must become song_002.wav.
            user.Wav("backup/song.wav", 1, 8000)
            user.Wav("backup/song_001.wav", 1, 8000)
            user.Folder = IO.Path.Combine(user.Dir, "backup")
            User.Click(user.Form.BackupCheckBox)
            ' The folder in user.Folder becomes the backup path once the box is checked.
            Assert.Equal(user.Folder, user.Form.BackupDir.Text)
            ' Free space is shown in megabytes.
            Assert.EndsWith(" MB", user.Form.FreeSpace.Text)
            user.Form.RemoveButton.PerformClick()
            Assert.Equal({"b/song.wav", "backup/one.wav", "backup/song.wav", "backup/song_001.wav", "backup/song_002.wav", "backup/two.wav", "one_big.wav", "two_hi.wav"}, FilesIn(user))
            Assert.Equal({"Done Deleting"}, user.Messages)
        End Using
    End Sub

    <Fact>
    Public Sub RemoveWithBackup_AMissingFolder_IsCreatedOnYes_AndEndsTheRunOnNo()
        Using user As New User()
            Dim listed As String() = Scan(user)
            user.Folder = user.Dir
            User.Click(user.Form.BackupCheckBox)
            user.Form.BackupDir.Text = IO.Path.Combine(user.Dir, "new")
            ' Button is the answer given to the next message box.
            user.Button = "No"
            user.Form.RemoveButton.PerformClick()
            ' On No nothing is moved or deleted.
            Assert.Equal({"BackUp Directory does not exist! Create?"}, user.Messages)
            Assert.All(listed, Sub(f) Assert.True(IO.File.Exists(f)))

            user.Button = "Yes"
            user.Form.RemoveButton.PerformClick()
            ' On Yes the folder is created and all three listed files are moved into it.
            Assert.Equal({"new/one.wav", "new/song.wav", "new/two.wav"}, FilesIn(user).Where(Function(f) f.StartsWith("new/")))
        End Using
    End Sub

    <Fact>
    Public Sub BackupCheckBox_AFolderWithLessFreeSpaceThanNeeded_IsRefused()
        Using user As New User()
            ' The listed file counts twice the free bytes of the volume: more than it holds, less than 1024 times it.
            Dim low As String = user.Wav("low.wav", 1, 8000), high As String = user.Wav("high.wav", 1, 16000)
            ' The columns are Kind, Name, Artist, Album, Composer, Genre, Size, SampleRate,
            ' Duration, Location and Playlists; high's higher sample rate makes low the listed
            ' file.
            user.Start(String.Join("|", 1, "Song", "A", "Album", "", "", New IO.DriveInfo("/").AvailableFreeSpace * 2, 8000, 0, low, ""), User.Row(1, "Song", "A", high))
            user.Form.Button1.PerformClick()
            user.Messages.Clear()
            user.Folder = user.Dir
            User.Click(user.Form.BackupCheckBox)
            Assert.Equal({"InSufficient Disk Space! Backup Cancelled!"}, user.Messages)
            ' The refused folder also leaves the box unchecked.
            Assert.False(user.Form.BackupCheckBox.Checked)
        End Using
    End Sub

    <Fact>
    Public Sub BackupCheckBox_ACancelledFolderBrowser_UnchecksIt()
        Using user As New User()
            Scan(user)
            ' Unlike the other backup tests, no user.Folder is set before the click.
            User.Click(user.Form.BackupCheckBox)
            Assert.False(user.Form.BackupCheckBox.Checked)
            Assert.Equal("", user.Form.BackupDir.Text)
        End Using
    End Sub

End Class
