' Stand-in for iTunes and its COM type library (iTunes can't be had here). It has only the members
' that iTunes_Duplicates calls, and keeps the iTunes library in the tab-separated text file that the
' environment variable ITUNES_LIBRARY names: a header row, then one track a row. Every change is
' written back to that file at once. ITUNES_PLAYING names the Location of the song playing in iTunes.
Imports System.Runtime.InteropServices

Public Enum ITPlaylistKind
    ITPlaylistKindLibrary = 1
    ITPlaylistKindUser = 2
End Enum

<ProgId("iTunes.Application")>
Public Class iTunesApp
    Private Shared lastPlayed As Track

    Public Sub New()
        Library.Open()
    End Sub

    Public ReadOnly Property LibraryPlaylist As Playlist
        Get
            Return New Playlist(ITPlaylistKind.ITPlaylistKindLibrary, "Library", Library.Tracks)
        End Get
    End Property

    Public ReadOnly Property LibrarySource As Source
        Get
            Return New Source()
        End Get
    End Property

    ''' <summary>The track that PlayFile last played in this run, else the one that iTunes plays.</summary>
    Public ReadOnly Property CurrentTrack As Track
        Get
            If lastPlayed IsNot Nothing Then
                Return If(lastPlayed.Deleted, Nothing, lastPlayed)
            End If
            Return Library.Find(Environment.GetEnvironmentVariable("ITUNES_PLAYING"))
        End Get
    End Property

    ''' <summary>Plays the file, adding it to the library first when it is not there.</summary>
    Public Sub PlayFile(ByVal filePath As String)
        Dim track As Track = Library.Find(filePath)
        If track Is Nothing Then
            track = Track.FromFile(filePath)
            Library.Tracks.Add(track)
            Library.Save()
        End If
        lastPlayed = track
    End Sub

    Public Sub [Stop]()
    End Sub

    Friend Shared Sub Reset()
        lastPlayed = Nothing
    End Sub
End Class

Public Class Source
    Public ReadOnly Property Playlists As PlaylistCollection
        Get
            Dim result As New PlaylistCollection()
            result.Add(New Playlist(ITPlaylistKind.ITPlaylistKindLibrary, "Library", Library.Tracks))
            For Each track As Track In Library.Tracks
                For Each name As String In track.Playlists
                    If result.ItemByName(name) Is Nothing Then
                        result.Add(New Playlist(ITPlaylistKind.ITPlaylistKindUser, name, Library.Tracks.FindAll(Function(t) t.Playlists.Contains(name))))
                    End If
                Next
            Next
            Return result
        End Get
    End Property
End Class

Public Class PlaylistCollection
    Inherits List(Of Playlist)

    Public Function ItemByName(ByVal name As String) As Playlist
        Return Find(Function(p) p.Name = name)
    End Function
End Class

Public Class Playlist
    Public ReadOnly Property Kind As ITPlaylistKind
    Public ReadOnly Property Name As String
    Public ReadOnly Property Tracks As TrackCollection

    Friend Sub New(ByVal kind As ITPlaylistKind, ByVal name As String, ByVal tracks As List(Of Track))
        Me.Kind = kind
        Me.Name = name
        Me.Tracks = New TrackCollection(tracks)
    End Sub

    ''' <summary>Tracks whose artist (2), album (3), composer (4) or name (5) holds the text; Nothing when none does.</summary>
    Public Function Search(ByVal text As String, ByVal field As Integer) As TrackCollection
        Dim found As List(Of Track) = Tracks.Live.FindAll(
            Function(t) If(t.Field({"", "", "Artist", "Album", "Composer", "Name"}(field)), "").IndexOf(text, StringComparison.OrdinalIgnoreCase) >= 0)
        Return If(found.Count = 0, Nothing, New TrackCollection(found))
    End Function
End Class

''' <summary>A snapshot of tracks; enumerating it passes over those deleted meanwhile.</summary>
Public Class TrackCollection
    Implements IEnumerable

    Private ReadOnly items As List(Of Track)

    Friend Sub New(ByVal tracks As List(Of Track))
        items = New List(Of Track)(tracks)
    End Sub

    Friend ReadOnly Property Live As List(Of Track)
        Get
            Return items.FindAll(Function(t) Not t.Deleted)
        End Get
    End Property

    Public ReadOnly Property Count As Integer
        Get
            Return Live.Count
        End Get
    End Property

    Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
        Return items.Where(Function(t) Not t.Deleted).GetEnumerator()
    End Function
End Class

Public Class Track
    Friend Shared ReadOnly Columns As String() = {"Kind", "Name", "Artist", "Album", "Composer", "Genre", "Size", "SampleRate", "Duration", "Location", "Playlists"}
    Private ReadOnly values As String()
    Friend Deleted As Boolean

    Friend Sub New(ByVal values As String())
        Me.values = values
    End Sub

    Friend Shared Function FromFile(ByVal filePath As String) As Track
        Dim bytes As Byte() = IO.File.ReadAllBytes(filePath)
        Dim rate As Integer = 0, byteRate As Integer = 0, duration As Integer = 0
        If bytes.Length >= 12 AndAlso Text.Encoding.ASCII.GetString(bytes, 8, 4) = "WAVE" Then
            ' A WAV file's chunks: "fmt " holds the sample and byte rates, "data" the samples.
            Dim pos As Integer = 12
            Do While pos + 8 <= bytes.Length
                Dim size As Integer = BitConverter.ToInt32(bytes, pos + 4)
                Select Case Text.Encoding.ASCII.GetString(bytes, pos, 4)
                    Case "fmt "
                        rate = BitConverter.ToInt32(bytes, pos + 12)
                        byteRate = BitConverter.ToInt32(bytes, pos + 16)
                    Case "data"
                        If byteRate > 0 Then duration = size \ byteRate
                End Select
                pos += 8 + size + (size And 1)
            Loop
        End If
        Return New Track({"1", IO.Path.GetFileNameWithoutExtension(filePath), "", "", "", "", CStr(bytes.Length), CStr(rate), CStr(duration), filePath, ""})
    End Function

    ''' <summary>The value of a column; an empty one reads as Nothing.</summary>
    Friend Property Field(ByVal column As String) As String
        Get
            Dim value As String = values(Array.IndexOf(Columns, column))
            Return If(value = "", Nothing, value)
        End Get
        Set(ByVal value As String)
            values(Array.IndexOf(Columns, column)) = If(value, "").Replace(vbTab, " ")
            Library.Save()
        End Set
    End Property

    Friend ReadOnly Property Row As String
        Get
            Return String.Join(vbTab, values)
        End Get
    End Property

    Public ReadOnly Property Kind As Integer
        Get
            Return CInt(Val(Field("Kind")))
        End Get
    End Property

    Public Property Name As String
        Get
            Return Field("Name")
        End Get
        Set(ByVal value As String)
            Field("Name") = value
        End Set
    End Property

    Public Property Artist As String
        Get
            Return Field("Artist")
        End Get
        Set(ByVal value As String)
            Field("Artist") = value
        End Set
    End Property

    Public Property Genre As String
        Get
            Return Field("Genre")
        End Get
        Set(ByVal value As String)
            Field("Genre") = value
        End Set
    End Property

    Public ReadOnly Property Album As String
        Get
            Return Field("Album")
        End Get
    End Property

    Public ReadOnly Property Composer As String
        Get
            Return Field("Composer")
        End Get
    End Property

    Public ReadOnly Property Location As String
        Get
            Return Field("Location")
        End Get
    End Property

    Public ReadOnly Property Size As Long
        Get
            Return CLng(Val(Field("Size")))
        End Get
    End Property

    Public ReadOnly Property SampleRate As Integer
        Get
            Return CInt(Val(Field("SampleRate")))
        End Get
    End Property

    Public ReadOnly Property Duration As Integer
        Get
            Return CInt(Val(Field("Duration")))
        End Get
    End Property

    Friend ReadOnly Property Playlists As String()
        Get
            Return If(Field("Playlists"), "").Split({";"c}, StringSplitOptions.RemoveEmptyEntries)
        End Get
    End Property

    ''' <summary>Removes the track from the library; a track already deleted throws, as iTunes does.</summary>
    Public Sub Delete()
        If Deleted Then Throw New COMException("The track has been deleted.")
        Deleted = True
        Library.Tracks.Remove(Me)
        Library.Save()
    End Sub
End Class

''' <summary>The library file, shared by every iTunesApp of the process as iTunes is one program.</summary>
Friend Class Library
    Friend Shared Tracks As New List(Of Track)
    Private Shared path As String
    Private Shared lastText As String

    ''' <summary>Reads the file again unless it still holds what this process last read or wrote.</summary>
    Friend Shared Sub Open()
        Dim newPath As String = Environment.GetEnvironmentVariable("ITUNES_LIBRARY")
        Dim text As String = If(newPath <> "" AndAlso IO.File.Exists(newPath), IO.File.ReadAllText(newPath), "")
        If newPath = path AndAlso text = lastText Then Return
        path = newPath
        lastText = text
        iTunesApp.Reset()
        Tracks = New List(Of Track)
        For Each line As String In text.Split({vbCrLf, vbLf}, StringSplitOptions.RemoveEmptyEntries).Skip(1)
            Dim values As String() = line.Split(CChar(vbTab))
            ReDim Preserve values(Track.Columns.Length - 1)
            Tracks.Add(New Track(values.Select(Function(v) If(v, "")).ToArray()))
        Next
    End Sub

    Friend Shared Sub Save()
        If path = "" Then Return
        lastText = String.Join(vbLf, {String.Join(vbTab, Track.Columns)}.Concat(Tracks.Select(Function(t) t.Row))) & vbLf
        IO.File.WriteAllText(path, lastText)
    End Sub

    Friend Shared Function Find(ByVal location As String) As Track
        If location = "" Then Return Nothing
        Return Tracks.Find(Function(t) t.Location = location)
    End Function
End Class
