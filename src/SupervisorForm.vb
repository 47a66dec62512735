''' <summary>
''' Password prompt dialog: OK stores the trimmed text in Password and returns OK, while Cancel
''' returns Cancel and leaves Password unchanged.
''' </summary>
Public Class SupervisorForm
    Public Password As String

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Password = txtPassword.Text.Trim
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
End Class
