' Stand-in for the Windows Script Runtime's Scripting.FileSystemObject, which is not on this machine.
' It has only the members that iTunes_Duplicates calls and does the file work through System.IO.
Imports System.Runtime.InteropServices

<ProgId("Scripting.FileSystemObject")>
Public Class FileSystemObject
    ''' <summary>Mode 8 appends; create makes the file when it is missing.</summary>
    Public Function OpenTextFile(ByVal fileName As String, ByVal ioMode As Integer, ByVal create As Boolean) As TextStream
        If Not create AndAlso Not IO.File.Exists(fileName) Then Throw New IO.FileNotFoundException("File not found", fileName)
        Dim mode As IO.FileMode = If(ioMode = 8, IO.FileMode.Append, IO.FileMode.Create)
        Return New TextStream(New IO.StreamWriter(New IO.FileStream(fileName, mode, IO.FileAccess.Write, IO.FileShare.Read)))
    End Function

    Public Function FileExists(ByVal fileSpec As String) As Boolean
        Return IO.File.Exists(fileSpec)
    End Function

    ''' <summary>Force also deletes a read-only file.</summary>
    Public Sub DeleteFile(ByVal fileSpec As String, ByVal force As Boolean)
        If Not IO.File.Exists(fileSpec) Then Throw New IO.FileNotFoundException("File not found", fileSpec)
        If force Then IO.File.SetAttributes(fileSpec, IO.FileAttributes.Normal)
        IO.File.Delete(fileSpec)
    End Sub
End Class

Public Class TextStream
    Private ReadOnly writer As IO.StreamWriter

    Friend Sub New(ByVal writer As IO.StreamWriter)
        Me.writer = writer
    End Sub

    Public Sub WriteLine(ByVal text As String)
        writer.WriteLine(text)
        writer.Flush()
    End Sub

    Public Sub Close()
        writer.Close()
    End Sub
End Class
