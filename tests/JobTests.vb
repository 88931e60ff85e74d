<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' One short test a job of shared/JOBS.md, through Form1 and Form2 as the program joins them.
Public Class JobTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds a new instance per test, so each test gets a fresh random temp folder and
    ''' Form1, both removed in Dispose.
    ''' </summary>
    Private ReadOnly dir As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    Private ReadOnly frm As New Form1

    Public Sub New()
        ' Three top-level images, one image in a subfolder and a text file let a list prove both
        ' the subfolder search and the extension filter.
        Directory.CreateDirectory(Path.Combine(dir, "sub"))
        ' The sizes serve later checks: 1000x700 halves to 500x350 when zoomed, and 30x60 turns
        ' into 60x30 when rotated.
        Save("a.jpg", 1000, 700, Color.Red, ImageFormat.Jpeg)
        Save("b.png", 30, 60, Color.Lime, ImageFormat.Png)
        Save("c.bmp", 50, 50, Color.Blue, ImageFormat.Bmp)
        Save(Path.Combine("sub", "d.gif"), 40, 20, Color.White, ImageFormat.Gif)
        File.WriteAllText(Path.Combine(dir, "note.txt"), "not an image")
    End Sub

    ' A one-colour picture with a black top-left pixel.
    Private Sub Save(ByVal name As String, ByVal w As Integer, ByVal h As Integer, ByVal c As Color, ByVal fmt As ImageFormat)
        Using bmp As Bitmap = RuleTests.Solid(w, h, c)
            ' The black corner shows where the top-left pixel lands after rotating or mirroring.
            bmp.SetPixel(0, 0, Color.Black)
            bmp.Save(Path.Combine(dir, name), fmt)
        End Using
    End Sub

    ' Shows the form on the test folder, sorted, with a timer too slow to tick during a test.
    Private Sub Open(Optional ByVal build As Boolean = True)
        frm.TextBox2.Text = dir
        frm.CheckBox10.Checked = True
        frm.NumericUpDown1.Value = 10000
        frm.Show()
        ' Runs the handlers queued by Show before the test goes on, which the start-up list build
        ' depends on.
        Application.DoEvents()
        If build Then frm.Button6.PerformClick()
    End Sub

    Private Function Field(ByVal name As String) As Object
        ' A wrong name makes GetField return Nothing and the call throw.
        Return GetType(Form1).GetField(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(frm)
    End Function

    ' Raises a control's event the way Windows Forms does, through its protected On... method.
    Private Shared Sub Raise(ByVal ctl As Control, ByVal method As String, ByVal e As EventArgs)
        ' TrackBar.Scroll, for one, is not raised by setting Value.
        ctl.GetType().GetMethod(method, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(ctl, {e})
    End Sub

    Private Shared ReadOnly LeftClick As New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0)

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Close only hides the second window, so it has to be disposed here.
        Dim second As Form = Field("full_screen")
        If second IsNot Nothing Then second.Dispose()
        frm.slide_fname = Nothing
        frm.Dispose()
        Directory.Delete(dir, True)
    End Sub

    <Fact>
    Public Sub StartupDialogShowsVersionAndClosesOnOk()
        Using f0 As New Form0
            f0.Show()
            Assert.StartsWith(ApplicationName & " Version" & ApplicationVersion, f0.Label1.Text)
            Assert.EndsWith(ApplicationCopyright, f0.Label1.Text)
            ' The AcceptButton is the button whose Click closes the dialog.
            CType(f0.AcceptButton, Button).PerformClick()
            Assert.False(f0.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub BuildListShowsFirstImage()
        ' A subfolder that cannot be read, even by root, adds no files.
        Process.Start("ln", "-s /proc/1/map_files """ & Path.Combine(dir, "locked") & """").WaitForExit()
        Open()
        ' The subfolder's d.gif comes last, and neither note.txt nor the unreadable link adds
        ' anything.
        Assert.Equal({"a.jpg", "b.png", "c.bmp", "d.gif"}, frm.slide_fname.ConvertAll(Function(f) Path.GetFileName(f)))
        Assert.Equal(3, frm.TrackBar1.Maximum)
        ' Label8 shows o or x for loaded or not, then slide_no + 1 over the count, then the file
        ' name.
        Assert.Equal("(o:1/4)a.jpg", frm.Label8.Text)
        Assert.NotNull(frm.PictureBox1.Image)
        ' Clearing CheckBox2 makes the rebuild skip subfolders.
        frm.CheckBox2.Checked = False
        frm.Button6.PerformClick()
        Assert.Equal(3, frm.slide_fname.Count)
    End Sub

    <Fact>
    Public Sub BuildListErrorPaths()
        ' Each failed build below leaves slide_fname Nothing and only writes a message to Label8,
        ' with the checks in this order: folder name, folder existence, ticked types, matching
        ' files.
        Open(False)
        frm.Button9.PerformClick()
        frm.Button6.PerformClick()
        Assert.Equal("ディレクトリ名を指定してください", frm.Label8.Text)
        Assert.Null(frm.slide_fname)

        frm.TextBox2.Text = Path.Combine(dir, "missing")
        frm.Button6.PerformClick()
        Assert.Equal("ディレクトリ(" & frm.TextBox2.Text & ")が存在しません", frm.Label8.Text)
        Assert.Null(frm.slide_fname)

        frm.TextBox2.Text = dir
        ' With all five boxes cleared, get_img_type returns an empty string, and the build rejects
        ' that before any search.
        For Each box As CheckBox In {frm.CheckBox11, frm.CheckBox12, frm.CheckBox13, frm.CheckBox14, frm.CheckBox15}
            box.Checked = False
        Next
        frm.Button6.PerformClick()
        Assert.Equal("表示する画像形式にチェックを入れてください", frm.Label8.Text)
        Assert.Null(frm.slide_fname)

        ' CheckBox15 alone means tif and tiff, which the folder lacks.
        frm.CheckBox15.Checked = True
        frm.Button6.PerformClick()
        Assert.Equal("ファイルが存在しません", frm.Label8.Text)
        Assert.Null(frm.slide_fname)
        Assert.True(frm.Enabled)

        ' A file that is no picture, and one deleted after the list was built.
        File.WriteAllText(Path.Combine(dir, "z.png"), "not a png")
        ' Ticking png lists b.png and z.png, and z.png cannot be decoded, so its label shows x.
        frm.CheckBox14.Checked = True
        frm.Button6.PerformClick()
        frm.Button3.PerformClick()
        Assert.Equal("(x:2/2)z.png", frm.Label8.Text)
        ' The list is not rebuilt, so the deleted b.png is still entry 1 and stepping back to it
        ' gives the read-error label.
        File.Delete(Path.Combine(dir, "b.png"))
        frm.Button1.PerformClick()
        Assert.Equal("(x)読み込みエラー(1/2)b.png", frm.Label8.Text)
    End Sub

    <Fact>
    Public Sub StartOnFolderBuildsTheList()
        ' The flag is shared: showing a form builds the list from TextBox2 and clears the flag, so
        ' it acts once.
        ApplicationAutoReadList = True
        Open(False)
        Assert.False(ApplicationAutoReadList)
        Assert.Equal(4, frm.slide_fname.Count)
        Assert.Equal("(o:1/4)a.jpg", frm.Label8.Text)

        Using other As New Form1
            other.TextBox2.Text = Path.Combine(dir, "missing")
            ApplicationAutoReadList = True
            other.Show()
            Application.DoEvents()
            Assert.Equal("ディレクトリ(" & other.TextBox2.Text & ")が存在しません", other.Label8.Text)
        End Using
    End Sub

    <Fact>
    Public Sub PlayForwardStepsAndStopsAtTheEnd()
        Open()
        ' NumericUpDown3 is the step per tick, and the tests call show_slide themselves instead of
        ' waiting on the timer.
        frm.NumericUpDown3.Value = 2
        frm.CheckBox3.Checked = True
        Assert.True(frm.Timer1.Enabled)
        ' CheckBox3 wears CheckBox18's picture while playing and CheckBox17's once stopped.
        Assert.Same(frm.CheckBox18.BackgroundImage, frm.CheckBox3.BackgroundImage)
        frm.show_slide()
        Assert.Equal(2, frm.TrackBar1.Value)
        Assert.Equal("(o:3/4)c.bmp", frm.Label8.Text)
        ' 2 + 2 = 4 passes the last index 3, so it clamps to 3 and playback stops: timer off, play
        ' box cleared, pause box disabled.
        frm.show_slide()
        Assert.Equal(3, frm.slide_no)
        Assert.Equal("(o:4/4)d.gif", frm.Label8.Text)
        Assert.False(frm.Timer1.Enabled)
        Assert.False(frm.CheckBox3.Checked)
        Assert.False(frm.CheckBox4.Enabled)
        Assert.Same(frm.CheckBox17.BackgroundImage, frm.CheckBox3.BackgroundImage)
    End Sub

    <Fact>
    Public Sub ShowSlideEndOfListBranches()
        Open()
        ' Repeat: clamped on the last file, then wrapped to the first.
        frm.CheckBox8.Checked = True
        ' Repeat, step 2 from 2: 4 clamps to 3, and only the next tick wraps to 0, with the timer
        ' still on.
        frm.NumericUpDown3.Value = 2
        frm.slide_no = 2
        frm.CheckBox3.Checked = True
        frm.show_slide()
        Assert.Equal(3, frm.slide_no)
        frm.show_slide()
        Assert.Equal(0, frm.slide_no)
        Assert.True(frm.Timer1.Enabled)

        ' Return play: held on the last file, then back the other way.
        frm.CheckBox8.Checked = False
        ' Return play, step 1 from 2: it goes to 3, is held on 3 for one tick, then goes back to
        ' 2.
        frm.CheckBox16.Checked = True
        frm.NumericUpDown3.Value = 1
        frm.slide_no = 2
        frm.show_slide()
        frm.show_slide()
        Assert.Equal(3, frm.slide_no)
        frm.show_slide()
        Assert.Equal(2, frm.slide_no)

        ' Reverse without return play stops on the first file.
        frm.CheckBox16.Checked = False
        ' Reverse from 2 reaches 0 in two ticks and stops there, as forward play stops at the end.
        frm.CheckBox7.Checked = True
        Assert.Same(frm.CheckBox20.BackgroundImage, frm.CheckBox7.BackgroundImage)
        frm.show_slide()
        frm.show_slide()
        Assert.Equal(0, frm.slide_no)
        Assert.False(frm.Timer1.Enabled)
        Assert.False(frm.CheckBox7.Checked)

        ' Random play draws every file, the last one included.
        frm.CheckBox1.Checked = True
        ' 200 draws miss one of four files with probability about 4 × 0.75^200, near 4e-25.
        Dim seen As New HashSet(Of Integer)
        For i As Integer = 1 To 200
            frm.show_slide()
            seen.Add(frm.slide_no)
        Next
        Assert.Equal({0, 1, 2, 3}, seen.OrderBy(Function(n) n))
    End Sub

    <Fact>
    Public Sub PauseResumesTheSameDirectionAndStopGoesToTheEnd()
        Open()
        ' Pausing reverse play stops the timer and clears CheckBox7, and unpausing restarts
        ' reverse, not forward, so the direction survives the pause.
        frm.CheckBox7.Checked = True
        frm.CheckBox4.Checked = True
        Assert.False(frm.Timer1.Enabled)
        Assert.False(frm.CheckBox7.Checked)
        frm.CheckBox4.Checked = False
        Assert.True(frm.Timer1.Enabled)
        Assert.True(frm.CheckBox7.Checked)
        Assert.False(frm.CheckBox3.Checked)

        ' A left click on the picture pauses too.
        Raise(frm.PictureBox1, "OnMouseDown", LeftClick)
        Assert.True(frm.CheckBox4.Checked)
        Assert.False(frm.Timer1.Enabled)

        ' Button8 stops and clears the pause, showing the last file after reverse play and the
        ' first after forward play.
        frm.Button8.PerformClick()
        Assert.Equal("(o:4/4)d.gif", frm.Label8.Text)
        Assert.False(frm.CheckBox4.Checked)
        frm.CheckBox3.Checked = True
        frm.show_slide()
        frm.Button8.PerformClick()
        Assert.Equal("(o:1/4)a.jpg", frm.Label8.Text)
        Assert.False(frm.Timer1.Enabled)
    End Sub

    <Fact>
    Public Sub PreviousAndNextStepAndClamp()
        Open()
        ' NumericUpDown2 sets the button step: next goes 0 to 2, then 4 clamps to 3, and previous
        ' goes 3 to 1, then -1 clamps to 0.
        frm.NumericUpDown2.Value = 2
        frm.Button3.PerformClick()
        Assert.Equal("(o:3/4)c.bmp", frm.Label8.Text)
        frm.Button3.PerformClick()
        Assert.Equal(3, frm.TrackBar1.Value)
        frm.Button1.PerformClick()
        Assert.Equal(1, frm.slide_no)
        frm.Button1.PerformClick()
        Assert.Equal("(o:1/4)a.jpg", frm.Label8.Text)
    End Sub

    <Fact>
    Public Sub SeekShowsTheFrameUnderTheSlider()
        Open()
        frm.TrackBar1.Value = 2
        Raise(frm.TrackBar1, "OnScroll", EventArgs.Empty)
        Assert.Equal(2, frm.slide_no)
        Assert.Equal("(o:3/4)c.bmp", frm.Label8.Text)
    End Sub

    <Fact>
    Public Sub RotateAndMirrorReachTheSavedFrame()
        Open()
        ' On b.png, a quarter turn by RadioButton2 makes the saved frame 60x30.
        frm.Button3.PerformClick()
        frm.RadioButton2.Checked = True
        Assert.Equal(New Size(60, 30), CType(Field("save_bmp"), Bitmap).Size)
        ' Unrotated and mirrored, the black corner moves from x 0 to x 29 of the 30-pixel row.
        frm.RadioButton1.Checked = True
        frm.CheckBox5.Checked = True
        Dim frame As Bitmap = Field("save_bmp")
        Assert.Equal(Color.Black.ToArgb(), frame.GetPixel(29, 0).ToArgb())
        Assert.Equal(Color.Lime.ToArgb(), frame.GetPixel(0, 0).ToArgb())
    End Sub

    <Fact>
    Public Sub ZoomFitsThePictureAreaToTheFrame()
        Open()
        ' The 50% item sizes the picture area to half of a.jpg once layout runs.
        frm.ToolStripMenuItem_50.PerformClick()
        Application.DoEvents()
        Assert.Equal(New Size(500, 350), frm.PictureBox1.ClientSize)
    End Sub

    ' What another program reads off the X clipboard; Mono does not read its own image back.
    Private Shared Function ClipboardTargets() As String
        Application.DoEvents()
        ' Output is read asynchronously while DoEvents pumps, since the form owns the clipboard
        ' and answers xclip only from its message loop.
        Dim info As New ProcessStartInfo("xclip", "-o -selection clipboard -t TARGETS") With {.UseShellExecute = False, .RedirectStandardOutput = True}
        Using p As Process = Process.Start(info)
            Dim output = p.StandardOutput.ReadToEndAsync()
            While Not p.HasExited
                Application.DoEvents()
            End While
            Return output.Result
        End Using
    End Function

    <Fact>
    Public Sub CopyPutsFrameAndPathOnTheClipboard()
        Open()
        ' With CheckBox22 ticked, the frame goes on as a bitmap with no text, and with it cleared,
        ' the current file's path goes on as text.
        frm.Button13.PerformClick()
        Assert.Contains("BITMAP", ClipboardTargets())
        Assert.False(Clipboard.ContainsText())
        frm.CheckBox22.Checked = False
        frm.Button13.PerformClick()
        Assert.Equal(frm.slide_fname(0), Clipboard.GetText())
    End Sub

    <Fact>
    Public Sub ClearBlanksThePicture()
        Open()
        frm.Button4.PerformClick()
        Assert.Null(frm.PictureBox1.Image)
    End Sub

    <Fact>
    Public Sub ResizeFitsTheFrameAgain()
        Open()
        Dim before As Size = frm.PictureBox1.ClientSize
        ' The picture box grows by the form's change, and the frame is redrawn to fill it exactly.
        frm.Size = frm.Size + New Size(100, 60)
        Application.DoEvents()
        Assert.Equal(before + New Size(100, 60), frm.PictureBox1.ClientSize)
        Assert.Equal(frm.PictureBox1.ClientSize, frm.PictureBox1.Image.Size)
    End Sub

    <Fact>
    Public Sub SecondWindowShowsHidesAndMirrorsFrames()
        Open()
        Dim second As Form2 = Field("full_screen")
        frm.Button2.PerformClick()
        Assert.True(second.Visible)
        ' Stepping also redraws the frame in the second window, fitted to its client area.
        frm.Button3.PerformClick()
        Assert.Equal(second.PictureBox1.ClientSize, second.PictureBox1.Image.Size)

        ' A double-click goes full screen without a border, and Escape on that window leaves it.
        Raise(second.PictureBox1, "OnDoubleClick", EventArgs.Empty)
        Assert.True(frm.full_mode)
        Assert.Equal(FormBorderStyle.None, second.FormBorderStyle)
        Raise(second, "OnKeyDown", New KeyEventArgs(Keys.Escape))
        Assert.False(frm.full_mode)

        frm.CheckBox3.Checked = True
        ' A left click there pauses playback, as one on the main picture does.
        Raise(second.PictureBox1, "OnMouseDown", LeftClick)
        Assert.True(frm.CheckBox4.Checked)

        second.Close()
        Assert.False(second.Visible)
        Assert.False(second.IsDisposed)
        ' A double-click on the main picture brings the hidden window back in full-screen mode.
        Raise(frm.PictureBox1, "OnDoubleClick", EventArgs.Empty)
        Assert.True(second.Visible)
        Assert.True(frm.full_mode)
        frm.Button2.PerformClick()
        Assert.False(second.Visible)
    End Sub

End Class
