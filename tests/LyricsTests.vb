Imports System.Windows.Forms
Imports Xunit

''' <summary>Runs against the lyrics site stand-in on port 8765, which the test command's http_proxy names.</summary>
Public Class LyricsTests

    ''' <summary>
    ''' Starts the local lyrics site on the folder, then tries its port up to 50 times, 100 ms apart
    ''' (about five seconds), so that the click that follows does not reach the proxy before the
    ''' site listens; if the port never opens, the process is still returned and the test fails at
    ''' its assertions.
    ''' </summary>
    Private Shared Function StartSite(ByVal folder As String) As Process
        Dim exe As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", "stubs", "lyrics", "bin", "Debug", "net48", "lyrics.exe")
        Dim site As Process = Process.Start("mono", """" & exe & """ 8765 """ & folder & """")
        For attempt As Integer = 1 To 50
            Try
                ' Only whether the connection opens matters; it is closed at once, and a
                ' SocketException means the site is not listening yet.
                Using New Net.Sockets.TcpClient("127.0.0.1", 8765)
                End Using
                Exit For
            Catch ex As Net.Sockets.SocketException
                Threading.Thread.Sleep(100)
            End Try
        Next
        Return site
    End Function

    ''' <summary>
    ''' Two tracks by the same artist. Only song.wav is named by ITUNES_PLAYING, which CurrentTrack
    ''' reads while nothing has been played in this run, and the lyrics controls sit on TabPage2.
    ''' </summary>
    Private Shared Function Playing(ByVal user As User) As String
        Dim song As String = user.Wav("song.wav", 1, 8000)
        user.Start(User.Row(1, "Some Song", "The Band", song), User.Row(1, "Unknown Song", "The Band", user.Wav("other.wav", 1, 8000)))
        user.Form.TabControl1.SelectedTab = user.Form.TabPage2
        Environment.SetEnvironmentVariable("ITUNES_PLAYING", song)
        Return song
    End Function

    <Fact>
    Public Sub GetLyrics_ShowsTheTrackAndItsLyrics_AndPrintPrintsThem()
        Using user As New User()
            Playing(user)
            ' The site matches "artist - title.txt" ignoring case, so this file still serves The
            ' Band's Some Song.
            IO.File.WriteAllLines(IO.Path.Combine(user.Dir, "the band - SOME SONG.txt"), {"First line", "Second line"})
            Dim site As Process = StartSite(user.Dir)
            Try
                user.Form.GetLyrics.PerformClick()
            Finally
                ' The site is killed right after the click, so the lyrics must have been fetched
                ' within PerformClick.
                site.Kill()
            End Try
            ' Vertical tabs separate the header lines, and the lyric lines are joined by plain
            ' line feeds with no "<br />" markup.
            Assert.Equal("Track Name: Some Song" & vbVerticalTab & "Artist: The Band" & vbVerticalTab & vbVerticalTab & "First line" & vbLf & "Second line", user.Form.LyricsText.Text)

            ' Printing is checked through a PDF in the user's PDF folder; only files written from
            ' a second before the click count.
            Dim pdfs As String = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "PDF")
            Dim before As Date = Date.Now.AddSeconds(-1)
            ' The print window that opens is accepted through its AcceptButton.
            user.OnForm = Sub(window) window.AcceptButton.PerformClick()
            user.Form.Print_Button.PerformClick()
            Dim printed As String = ""
            ' Up to 60 rounds: each waits half a second, and a round that finds the PDF also waits
            ' before reading, so a file still being written can finish; the loop stops once the
            ' extracted text holds the last lyric line.
            For attempt As Integer = 1 To 60
                Dim pdf As String = If(IO.Directory.Exists(pdfs), IO.Directory.GetFiles(pdfs, "*.pdf").FirstOrDefault(Function(f) IO.File.GetLastWriteTime(f) >= before), Nothing)
                If pdf IsNot Nothing Then
                    Threading.Thread.Sleep(500)
                    Dim reader As Process = Process.Start(New ProcessStartInfo("pdftotext", """" & pdf & """ -") With {.RedirectStandardOutput = True, .UseShellExecute = False})
                    printed = reader.StandardOutput.ReadToEnd()
                    If printed.Contains("Second line") Then Exit For
                End If
                Threading.Thread.Sleep(500)
            Next
            Assert.Contains("Track Name: Some Song", printed)
            Assert.Contains("First line" & vbLf & "Second line", printed)
            Assert.Empty(user.Messages)
        End Using
    End Sub

    <Fact>
    Public Sub GetLyrics_NotFound_EmptyLyrics_NoCurrentTrack_AndNoSite()
        Using user As New User()
            Dim song As String = Playing(user)
            ' The second track's file exists but is empty, so its page carries a lyrics div with
            ' nothing in it.
            IO.File.WriteAllText(IO.Path.Combine(user.Dir, "The Band - Unknown Song.txt"), "")
            Dim site As Process = StartSite(user.Dir)
            Try
                user.Form.GetLyrics.PerformClick()
                ' Some Song has no file in the folder, so its page has no lyrics div.
                Assert.Equal("No Lyrics Found. Sorry!", user.Form.LyricsText.Text)
                Environment.SetEnvironmentVariable("ITUNES_PLAYING", user.Dir & "/other.wav")
                user.Form.GetLyrics.PerformClick()
                Assert.Equal("No Lyrics Found. Sorry!", user.Form.LyricsText.Text)
                ' With the variable cleared and nothing played in this run, there is no current
                ' track.
                Environment.SetEnvironmentVariable("ITUNES_PLAYING", Nothing)
                user.Form.GetLyrics.PerformClick()
                Assert.Equal({"You must select a song in iTunes First"}, user.Messages)
                Assert.Equal("", user.Form.LyricsText.Text)
            Finally
                site.Kill()
                ' Waiting for the exit makes sure nothing listens on the port before the last
                ' click.
                site.WaitForExit()
            End Try
            Environment.SetEnvironmentVariable("ITUNES_PLAYING", song)
            user.Form.LyricsText.Text = "old"
            ' The request now fails, and the box must end empty rather than keep "old".
            user.Form.GetLyrics.PerformClick()
            Assert.Equal("", user.Form.LyricsText.Text)
        End Using
    End Sub

End Class
