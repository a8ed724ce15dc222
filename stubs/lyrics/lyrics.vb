' Stand-in for the lyrics site that get_lyrics downloads from, which can't be reached here. Started
' as "lyrics.exe <port> <folder>", it listens on 127.0.0.1 and answers GET /plugin/?title=T&artist=A,
' also in the absolute form that a proxy is sent, from the file "A - T.txt" in the folder (matched
' ignoring case): a page whose lyrics stand in <div id="lyrics">, lines joined by "<br />" and a line
' feed. A song that it does not have gets a page without that div. The program reaches it through
' http_proxy=http://127.0.0.1:<port>.
Imports System.Net

Module lyrics

    Sub Main(ByVal args As String())
        Dim folder As String = args(1)
        Dim listener As New Sockets.TcpListener(IPAddress.Loopback, CInt(args(0)))
        listener.Start()
        Do
            Using client As Sockets.TcpClient = listener.AcceptTcpClient()
                Dim stream As IO.Stream = client.GetStream()
                Dim reader As New IO.StreamReader(stream)
                Dim request As String = reader.ReadLine()
                If request Is Nothing Then Continue Do
                Dim target As String = request.Split(" "c)(1)
                Do While reader.ReadLine() <> ""
                Loop
                Dim query As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
                If target.Contains("?") Then
                    For Each pair As String In target.Substring(target.IndexOf("?") + 1).Split("&"c)
                        Dim parts As String() = pair.Split({"="c}, 2)
                        query(parts(0)) = Uri.UnescapeDataString(If(parts.Length > 1, parts(1), "").Replace("+", " "))
                    Next
                End If
                Dim body As String = "<html><body><h1>Lyrics</h1>"
                Dim file As String = Nothing
                If query.ContainsKey("artist") AndAlso query.ContainsKey("title") Then
                    Dim name As String = query("artist") & " - " & query("title") & ".txt"
                    file = IO.Directory.GetFiles(folder).FirstOrDefault(Function(f) String.Equals(IO.Path.GetFileName(f), name, StringComparison.OrdinalIgnoreCase))
                End If
                If file IsNot Nothing Then
                    body &= "<div id=""lyrics"">" & String.Join("<br />" & vbLf, IO.File.ReadAllLines(file)) & "</div>"
                End If
                Dim content As Byte() = Text.Encoding.UTF8.GetBytes(body & "</body></html>")
                Dim head As Byte() = Text.Encoding.ASCII.GetBytes("HTTP/1.1 200 OK" & vbCrLf & "Content-Type: text/html" & vbCrLf & "Content-Length: " & content.Length & vbCrLf & "Connection: close" & vbCrLf & vbCrLf)
                stream.Write(head, 0, head.Length)
                stream.Write(content, 0, content.Length)
            End Using
        Loop
    End Sub

End Module
