''' <summary>
''' Shows the metadata that Lookup found for the current track. OK and Cancel set DialogResult,
''' and Lookup writes the three boxes to the track only on OK.
''' </summary>
Public Class Dialog2

End Class
