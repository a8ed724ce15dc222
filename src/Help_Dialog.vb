''' <summary>
''' The About box: title, version and copyright from the application's assembly information.
''' </summary>
Public NotInheritable Class Help_Dialog

    Private Sub Help_Dialog_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = "About " & My.Application.Info.Title
        LabelProductName.Text = My.Application.Info.Title
        LabelVersion.Text = "Version " & My.Application.Info.Version.ToString
        LabelCopyright.Text = My.Application.Info.Copyright
    End Sub

End Class
