' Shows a live progress display for a running check, driven by a timer that reads shared state
' from CCManager.Manager. Each tick advances a spinner angle by 15 degrees, repaints, and copies
' the current module's image, name and error counts into labels. The form refuses to close until
' FinishedCheck is true, and then the timer closes it. Cancel, by button or Escape, only sets
' CancelCheck, so the running check must notice that flag and finish.
Partial Public Class ProgressForm
    Private curAngle As Integer

#Region "Form Events"



    Public Sub New(ByVal ccmngr As CCManager)

        InitializeComponent()

    End Sub

    Private Sub ProgressForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Blocks every close until the check reports it is finished.
        If (CCManager.Manager.FinishedCheck = False) Then
            e.Cancel = True
        End If
    End Sub

    Private Sub ProgressForm_PreviewKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.PreviewKeyDownEventArgs) Handles Me.PreviewKeyDown
        If e.KeyCode = Keys.Escape Then
            CmdCancel.PerformClick()
        End If
    End Sub

    Private Sub Timer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer.Tick

        curAngle += 15
        ' For example, 345 plus 15 gives 360, which wraps back to 0.
        If curAngle >= 360 Then curAngle = 0
        Refresh()

        ModulePicture.Image = CCManager.Manager.COptions.CurCheckingModule.Image
        lblCurrentModule.Text = CCManager.Manager.COptions.CurCheckingModule.Name
        lblTotalErrors.Text = CCManager.Manager.COptions.CheckErrors.Count.ToString()
        lblModuleErrors.Text = CCManager.Manager.COptions.CurCheckingModuleNoErrors.ToString()

        If CCManager.Manager.FinishedCheck Then
            Me.Close()
        End If

    End Sub

    Private Sub CancelButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdCancel.Click
        ' Nothing stops here; the form stays open until FinishedCheck turns true.
        CCManager.Manager.COptions.CancelCheck = True
    End Sub
#End Region

    Private Sub ProgressForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CCManager.SetForegroundWindow(Me.Handle)
    End Sub

    Private Sub ProgressGraph_Paint(ByVal sender As Object, ByVal e As PaintEventArgs) Handles ProgressGraph.Paint
        e.Graphics.Clear(Me.BackColor)
        e.Graphics.TranslateTransform(ProgressGraph.Width / 2, ProgressGraph.Height / 2)
        e.Graphics.RotateTransform(curAngle)
        Dim pcolor As Color = Color.FromArgb(36, 60, 131)
        ' A 4x4 dot whose centre sits 8 pixels above the graph centre.
        Dim prect As Rectangle = New Rectangle(-2, -10, 4, 4)
        For I As Integer = 0 To 4
            Using brush As New SolidBrush(pcolor)
                e.Graphics.FillEllipse(brush, prect)
            End Using
            e.Graphics.DrawEllipse(Pens.Black, prect)
            ' Each later dot trails 40 degrees behind, so the five dots span 160 degrees.
            e.Graphics.RotateTransform(-40)
            ' Lightens each dot, with only blue capped: blue goes 131, 164, 205, then 256.25 is
            ' capped to 255.
            pcolor = Color.FromArgb(CInt(pcolor.R / 0.8), CInt(pcolor.G / 0.8), CInt(If(pcolor.B / 0.8 > 255, 255, pcolor.B / 0.8)))
        Next
        e.Graphics.ResetTransform()
    End Sub
End Class
