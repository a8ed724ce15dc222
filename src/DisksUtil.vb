''' <summary>
''' Disk space of the volume that holds a path. Callers multiply by 1024 to show megabytes.
''' </summary>
Public Class DisksUtil

    ''' <summary>
    ''' Free gigabytes of the volume whose root is the longest start of the path's full form, so a
    ''' folder or a drive root that this system does not know still finds the volume it resolves to.
    ''' </summary>
    Public Shared Function GetFreeSpace(ByVal path As String) As Double
        Dim fullPath As String = System.IO.Path.GetFullPath(path)
        Dim best As System.IO.DriveInfo = Nothing
        For Each drive As System.IO.DriveInfo In System.IO.DriveInfo.GetDrives()
            If fullPath.StartsWith(drive.Name, StringComparison.OrdinalIgnoreCase) AndAlso (best Is Nothing OrElse drive.Name.Length > best.Name.Length) Then
                best = drive
            End If
        Next
        Return best.AvailableFreeSpace / 1024 / 1024 / 1024
    End Function

End Class
