''' <summary>
''' Displays an image in a second window whose state is tied to the Form1 instance held in p_form,
''' which must be set before any of these events fire. Double-clicking the picture flips between
''' borderless maximized and normal sizable, recording the mode in p_form.full_mode so both forms
''' share it. A left click toggles Form1's CheckBox4 only while it is enabled. Escape or F11 can
''' only leave full screen, never enter it. Closing merely hides the window unless
''' ApplicationAutoExit is set.
''' </summary>
Public Class Form2

    Public p_form As Form1 = Nothing

    Private Sub PictureBox1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.DoubleClick
        Call expand_form()
    End Sub

    Public Sub expand_form()

        If p_form.full_mode Then
            Me.FormBorderStyle = FormBorderStyle.Sizable
            Me.WindowState = FormWindowState.Normal
        Else
            Me.FormBorderStyle = FormBorderStyle.None
            Me.WindowState = FormWindowState.Maximized
        End If
        p_form.full_mode = Not p_form.full_mode
    End Sub

    Private Sub PictureBox1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseDown
        If e.Button = MouseButtons.Left Then
            If p_form.CheckBox4.Enabled = False Then
                Exit Sub
            End If
            p_form.CheckBox4.Checked = Not p_form.CheckBox4.Checked
        End If
    End Sub

    Private Sub Form2_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If ApplicationAutoExit Then
        Else
            e.Cancel = True
            Me.Hide()
        End If
    End Sub

    Private Sub Form2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Or e.KeyCode = Keys.F11 Then
            If p_form.full_mode Then
                Call expand_form()
            End If
        End If
    End Sub

End Class
