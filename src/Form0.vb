Public Class Form0

    Private Sub Form0_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Label1.Text = ApplicationName & " Version" & ApplicationVersion & vbCrLf & vbCrLf & ApplicationCopyright
    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

End Class
