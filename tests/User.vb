Imports System.Reflection
Imports System.Windows.Forms
Imports iTunes_Duplicates

''' <summary>
''' Plays the user: writes the library file and audio files, shows Form1 as the program does, and
''' answers each modal window that opens (message boxes with Button, folder browsers with Folder,
''' other forms through OnForm), keeping the text of every message box in Messages.
''' </summary>
Friend Class User
    Implements IDisposable

    Friend Shared ReadOnly Header As String = "Kind" & vbTab & "Name" & vbTab & "Artist" & vbTab & "Album" & vbTab & "Composer" & vbTab & "Genre" & vbTab & "Size" & vbTab & "SampleRate" & vbTab & "Duration" & vbTab & "Location" & vbTab & "Playlists"
    Friend ReadOnly Dir As String = IO.Path.Combine(IO.Path.GetTempPath(), "itd" & Guid.NewGuid().ToString("N"))
    Friend ReadOnly Messages As New List(Of String)
    Friend Button As String = "OK"
    Friend Folder As String
    Friend OnForm As Action(Of Form)
    Friend Form As Form1
    Private WithEvents Clock As New Timer With {.Interval = 100}

    Friend Sub New()
        IO.Directory.CreateDirectory(Dir)
        Environment.SetEnvironmentVariable("ITUNES_PLAYING", Nothing)
        Clock.Start()
    End Sub

    ''' <summary>Writes the library rows ("|" between fields, "~" for Dir) and shows Form1 over it.</summary>
    Friend Sub Start(ByVal ParamArray rows As String())
        IO.File.WriteAllText(LibraryFile, Header & vbLf & String.Join(vbLf, rows.Select(Function(r) r.Replace("|", vbTab).Replace("~", Dir))) & vbLf)
        Environment.SetEnvironmentVariable("ITUNES_LIBRARY", LibraryFile)
        Form = New Form1()
        Form.Show()
        Application.DoEvents()
    End Sub

    ''' <summary>A library row for a WAV file that Wav wrote.</summary>
    Friend Shared Function Row(ByVal kind As Integer, ByVal name As String, ByVal artist As String, ByVal path As String, Optional ByVal playlists As String = "") As String
        Dim bytes As Byte() = IO.File.ReadAllBytes(path)
        Return String.Join("|", kind, name, artist, "Album", "", "", bytes.Length, BitConverter.ToInt32(bytes, 24), 0, path, playlists)
    End Function

    Friend ReadOnly Property LibraryFile As String
        Get
            Return IO.Path.Combine(Dir, "library.txt")
        End Get
    End Property

    ''' <summary>The library file's rows as it stands now, without the header.</summary>
    Friend Function Library() As String()
        Return IO.File.ReadAllLines(LibraryFile).Skip(1).ToArray()
    End Function

    ''' <summary>Writes an 8-bit mono WAV file of the given length, with INFO tags given as id=value.</summary>
    Friend Function Wav(ByVal name As String, ByVal seconds As Integer, ByVal rate As Integer, ByVal ParamArray tags As String()) As String
        Dim path As String = IO.Path.Combine(Dir, name)
        IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(path))
        Dim info As New IO.MemoryStream(), w As New IO.BinaryWriter(info)
        For Each tag As String In tags
            Dim value As Byte() = Text.Encoding.ASCII.GetBytes(tag.Substring(5) & Chr(0))
            w.Write(Text.Encoding.ASCII.GetBytes(tag.Substring(0, 4)))
            w.Write(value.Length)
            w.Write(value)
            If value.Length Mod 2 = 1 Then w.Write(CByte(0))
        Next
        Using file As New IO.BinaryWriter(IO.File.Create(path))
            Dim data As Integer = seconds * rate
            file.Write(Text.Encoding.ASCII.GetBytes("RIFF"))
            file.Write(4 + 24 + 12 + CInt(info.Length) + 8 + data)
            file.Write(Text.Encoding.ASCII.GetBytes("WAVEfmt "))
            file.Write(16)
            file.Write(New Short() {1, 1}.SelectMany(Function(s) BitConverter.GetBytes(s)).ToArray())
            file.Write(rate)
            file.Write(rate)
            file.Write(New Short() {1, 8}.SelectMany(Function(s) BitConverter.GetBytes(s)).ToArray())
            file.Write(Text.Encoding.ASCII.GetBytes("LIST"))
            file.Write(4 + CInt(info.Length))
            file.Write(Text.Encoding.ASCII.GetBytes("INFO"))
            file.Write(info.ToArray())
            file.Write(Text.Encoding.ASCII.GetBytes("data"))
            file.Write(data)
            file.Write(New Byte(data - 1) {})
        End Using
        Return path
    End Function

    ''' <summary>Clicks a control that has no PerformClick (a label, a check box) as a user's click does.</summary>
    Friend Shared Sub Click(ByVal control As Control)
        control.GetType().GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(control, {EventArgs.Empty})
    End Sub

    ''' <summary>Lets the program's own timers and events run for the given time.</summary>
    Friend Sub Wait(ByVal milliseconds As Integer)
        Dim until As Date = Date.Now.AddMilliseconds(milliseconds)
        Do While Date.Now < until
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
    End Sub

    Private Sub Answer(ByVal sender As Object, ByVal e As EventArgs) Handles Clock.Tick
        For Each window As Form In Application.OpenForms.OfType(Of Form)().ToList()
            If Not window.Modal OrElse Not window.Visible Then Continue For
            Dim type As Type = window.GetType()
            Dim flags As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance
            If type.Name = "MessageBoxForm" Then
                Messages.Add(CStr(type.GetField("msgbox_text", flags).GetValue(window)))
                Dim buttons As Button() = CType(type.GetField("buttons", flags).GetValue(window), Button())
                buttons.First(Function(b) b IsNot Nothing AndAlso (b.Text.Replace("&", "") = Button OrElse b.Text = "OK")).PerformClick()
            ElseIf TypeOf type.GetField("owner", flags)?.GetValue(window) Is FolderBrowserDialog Then
                Dim browser As FolderBrowserDialog = CType(type.GetField("owner", flags).GetValue(window), FolderBrowserDialog)
                If Folder Is Nothing Then
                    window.DialogResult = DialogResult.Cancel
                Else
                    browser.SelectedPath = Folder
                    window.DialogResult = DialogResult.OK
                End If
            ElseIf OnForm Is Nothing Then
                Messages.Add(window.Text)
                window.Close()
            Else
                OnForm(window)
            End If
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Clock.Stop()
        Form?.Close()
        Form?.Dispose()
    End Sub
End Class
