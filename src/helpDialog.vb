''' <summary>
''' Shows the help text that the caller puts in desc before ShowDialog.
''' </summary>
Public Class helpDialog

End Class
