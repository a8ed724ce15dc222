''' <summary>
''' The application framework shows this form while Form1 is being created.
''' </summary>
Public NotInheritable Class RensaLixSplash

    ''' <summary>
    ''' Version.Text doubles as the format string, so it can be formatted only once. The minor part
    ''' is zero-padded: version 2.5 shows as "Version 2.05".
    ''' </summary>
    Private Sub RensaLixSplash_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        '  Set up the dialog text at runtime according to the application's assembly information.  

        'Application title
        If My.Application.Info.Title <> "" Then
            ApplicationTitle.Text = My.Application.Info.Title
        Else
            'If the application title is missing, use the application name, without the extension
            ApplicationTitle.Text = System.IO.Path.GetFileNameWithoutExtension(My.Application.Info.AssemblyName)
        End If
        'Format the version information using the text set into the Version control at design time as the
        '  formatting string.  This allows for effective localization if desired.
        Version.Text = System.String.Format(Version.Text, My.Application.Info.Version.Major, My.Application.Info.Version.Minor)

        Copyright.Text = My.Application.Info.Copyright

    End Sub

End Class
