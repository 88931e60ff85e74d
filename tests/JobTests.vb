<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class JobTests
    Implements IDisposable

    Private ReadOnly dir As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    Private ReadOnly frm As New Form1

    Public Sub New()
        Directory.CreateDirectory(Path.Combine(dir, "sub"))
        Save("a.jpg", 1000, 700, Color.Red, ImageFormat.Jpeg)
        Save("b.png", 30, 60, Color.Lime, ImageFormat.Png)
        Save("c.bmp", 50, 50, Color.Blue, ImageFormat.Bmp)
        Save(Path.Combine("sub", "d.gif"), 40, 20, Color.White, ImageFormat.Gif)
        File.WriteAllText(Path.Combine(dir, "note.txt"), "not an image")
    End Sub

    Private Sub Save(ByVal name As String, ByVal w As Integer, ByVal h As Integer, ByVal c As Color, ByVal fmt As ImageFormat)
        Using bmp As New Bitmap(w, h)
            Using g As Graphics = Graphics.FromImage(bmp)
                g.Clear(c)
            End Using
            bmp.SetPixel(0, 0, Color.Black)
            bmp.Save(Path.Combine(dir, name), fmt)
        End Using
    End Sub

    Private Sub Open(Optional ByVal build As Boolean = True)
        frm.TextBox2.Text = dir
        frm.CheckBox10.Checked = True
        frm.NumericUpDown1.Value = 10000
        frm.Show()
        Application.DoEvents()
        If build Then frm.Button6.PerformClick()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        frm.slide_fname = Nothing
        frm.Dispose()
        Directory.Delete(dir, True)
    End Sub

    <Fact>
    Public Sub BuildListShowsFirstImage()
        Open()
        Assert.Equal(4, frm.slide_fname.Count)
        Assert.Equal(3, frm.TrackBar1.Maximum)
        Assert.Equal("(o:1/4)a.jpg", frm.Label8.Text)
        Assert.NotNull(frm.PictureBox1.Image)
    End Sub

End Class
