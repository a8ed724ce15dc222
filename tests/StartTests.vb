Imports Xunit

Public Class StartTests

    <Fact>
    Public Sub Start_ListsTheUserPlaylistsOnly()
        Using user As New User()
            ' Both rows carry Chill, yet the list should hold it only once, after Rock.
            user.Start("1|Song A|Artist A|Album A|||100|44100|6|~/a.wav|Rock;Chill", "1|Song B|Artist B|Album B|||100|44100|6|~/b.wav|Chill")
            Assert.Equal({"Rock", "Chill"}, user.Form.PlayList_ListBox.Items.Cast(Of String)())
            ' Starting up should open no message box.
            Assert.Empty(user.Messages)
        End Using
    End Sub

End Class
