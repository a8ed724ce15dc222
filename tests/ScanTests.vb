Imports Xunit

Public Class ScanTests

    <Fact>
    Public Sub Scan_RemovesTheWeakerEntries_ListsTheirFiles_AndWritesTheLogs()
        Using user As New User()
            ' Each Wav is 8-bit mono at 8000 Hz, so the seconds set the size: small and big differ
            ' only in length, and a 2 s file holds 16056 bytes.
            Dim small = user.Wav("small.wav", 2, 8000), big = user.Wav("big.wav", 3, 8000)
            Dim copy1 = user.Wav("copy1.wav", 2, 8000), copy2 = user.Wav("copy2.wav", 2, 8000)
            Dim noArtist1 = user.Wav("n1.wav", 1, 8000), noArtist2 = user.Wav("n2.wav", 2, 8000)
            Dim unknown = user.Wav("Unknown Artist/s5.wav", 1, 8000), known = user.Wav("other/s5.wav", 2, 8000)
            ' Rows pair equal name and artist. Row 2 has kind 2, row 7 has no location, and rows 8
            ' and 9 differ only by an Unknown Artist folder.
            Dim rows As String() = {User.Row(1, "Song 1", "Artist A", small), User.Row(1, "Song 1", "Artist A", big),
                User.Row(2, "Song 1", "Artist A", big),
                User.Row(1, "Song 2", "Artist A", copy1), User.Row(1, "Song 2", "Artist A", copy2),
                User.Row(1, "Song 3", "", noArtist1), User.Row(1, "Song 3", "", noArtist2),
                "1|Song 4|Artist B|Album|||||||",
                User.Row(1, "Song 5", "Artist C", unknown), User.Row(1, "Song 5", "Artist C", known)}
            user.Start(rows)
            Dim errorLog As String = IO.Path.Combine(IO.Path.GetDirectoryName(GetType(iTunes_Duplicates.Form1).Assembly.Location), "iTunesDrError.txt")
            ' Deleted first so that the Exists check at the end proves this run wrote it.
            IO.File.Delete(errorLog)

            ' Answers the folder browser with the temp directory, which is where the audit log is
            ' then expected.
            user.Folder = user.Dir
            User.Click(user.Form.Label1)
            User.Click(user.Form.SearchArtist)
            user.Form.Button1.PerformClick()

            Dim grid = user.Form.DataGridView1.Rows.Cast(Of Windows.Forms.DataGridViewRow)().Where(Function(r) Not r.IsNewRow)
            Assert.Equal({"Artist A|Album|Song 1|" & small, "Artist A|Album|Song 2|" & copy2},
                         grid.Select(Function(r) String.Join("|", r.Cells(0).Value, r.Cells(1).Value, r.Cells(2).Value, r.Cells(3).Value)))
            ' Only rows 0 and 4, the entries the grid lists, are expected to be gone from the
            ' library file.
            Assert.Equal({rows(1), rows(2), rows(3), rows(5), rows(6), rows(7), rows(8), rows(9)}, user.Library().Select(Function(l) l.Replace(vbTab, "|")))
            ' Two 2 s files of 16056 bytes each give 32112 / 1024 = 31.36 KB.
            Assert.Equal(Format((New IO.FileInfo(small).Length + New IO.FileInfo(copy2).Length) / 1024, "###,###,#00.00") & " KB", user.Form.SpaceNeeded_Text.Text)
            Assert.True(user.Form.RemoveButton.Enabled)
            ' Exactly one message box is expected, and it names the audit log.
            Assert.Contains("Check log file: " & user.Dir & "\iTunesdeleted.txt", user.Messages.Single())
            Dim audit As String = IO.File.ReadAllText(IO.Path.Combine(user.Dir, "iTunesdeleted.txt"))
            Assert.Contains("-------Deleted File Better Bit Rate was Found------", audit)
            Assert.Contains("-------Deleted Track duplicate File", audit)
            Assert.Contains("Location Error on File", audit)
            Assert.Contains("Song 1 is not a track", audit)
            Assert.True(IO.File.Exists(errorLog))
        End Using
    End Sub

End Class
