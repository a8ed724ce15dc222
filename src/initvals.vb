''' <summary>
''' The values that Lookup reads from the fingerprint tool's output for one track.
''' </summary>
Public Class initvals
    Public puid As String
    Public Title As String
    Public Artist As String
    Public Genre As String
End Class
