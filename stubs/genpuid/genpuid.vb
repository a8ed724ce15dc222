' Stand-in for the genpuid fingerprint tool and the fingerprint service behind it, which can't be
' had here. Called as "genpuid <client id> -xml -rmd=2 <file>", it prints the XML that Lookup reads:
' a puid made from a hash of the file's bytes, and the title, artist and genre tags that the file
' itself carries (a WAV file's LIST/INFO chunk: INAM, IART, IGNR). An unreadable file gives no track.
Imports System.Security

Module genpuid

    Sub Main(ByVal args As String())
        Dim fileName As String = args(args.Length - 1)
        Console.WriteLine("<genpuid songs=""1"">")
        Try
            Dim bytes As Byte() = IO.File.ReadAllBytes(fileName)
            Dim hash As Byte() = Cryptography.MD5.Create().ComputeHash(bytes)
            Dim tags As Dictionary(Of String, String) = InfoTags(bytes)
            Console.WriteLine("<track file=""{0}"">", SecurityElement.Escape(fileName))
            Console.WriteLine("<puid-list><puid id=""{0}""/></puid-list>", New Guid(hash).ToString())
            If tags.ContainsKey("INAM") Then Console.WriteLine("<title>{0}</title>", SecurityElement.Escape(tags("INAM")))
            If tags.ContainsKey("IART") Then Console.WriteLine("<artist><name>{0}</name></artist>", SecurityElement.Escape(tags("IART")))
            If tags.ContainsKey("IGNR") Then Console.WriteLine("<genre-list><genre><name>{0}</name></genre></genre-list>", SecurityElement.Escape(tags("IGNR")))
            Console.WriteLine("</track>")
        Catch ex As Exception
            Console.WriteLine("<error>{0}</error>", SecurityElement.Escape(ex.Message))
        End Try
        Console.WriteLine("</genpuid>")
    End Sub

    ''' <summary>The text tags of a RIFF file's LIST/INFO chunk, by their four-letter ids.</summary>
    Function InfoTags(ByVal bytes As Byte()) As Dictionary(Of String, String)
        Dim tags As New Dictionary(Of String, String)
        Dim ascii As Text.Encoding = Text.Encoding.ASCII
        If bytes.Length < 12 OrElse ascii.GetString(bytes, 0, 4) <> "RIFF" Then Return tags
        Dim pos As Integer = 12
        Do While pos + 8 <= bytes.Length
            Dim size As Integer = BitConverter.ToInt32(bytes, pos + 4)
            If ascii.GetString(bytes, pos, 4) = "LIST" AndAlso ascii.GetString(bytes, pos + 8, 4) = "INFO" Then
                Dim entry As Integer = pos + 12
                Do While entry + 8 <= pos + 8 + size
                    Dim entrySize As Integer = BitConverter.ToInt32(bytes, entry + 4)
                    tags(ascii.GetString(bytes, entry, 4)) = Text.Encoding.UTF8.GetString(bytes, entry + 8, entrySize).TrimEnd(Chr(0))
                    entry += 8 + entrySize + (entrySize And 1)
                Loop
            End If
            pos += 8 + size + (size And 1)
        Loop
        Return tags
    End Function

End Module
