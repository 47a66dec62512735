''' <summary>
''' Hosts a web browser; callers pass a path to Navigate, and the form brings itself to the front
''' once the document finishes loading.
''' </summary>
Public Class ReportForm

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

    End Sub

    Public Sub Navigate(ByVal Path As String)

        WebBrowser.Navigate(Path)

    End Sub

    Private Sub WebBrowser_DocumentCompleted(ByVal sender As System.Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles WebBrowser.DocumentCompleted
        Me.BringToFront()
    End Sub
End Class
