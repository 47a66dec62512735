Public Class AboutForm

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        lblVersion.Text += My.Application.Info.Version.ToString(2)
        lblCopyright.Text = My.Application.Info.Copyright

    End Sub

End Class
