' The rules the jobs rest on, one grouped test each.
Public Class RuleTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit makes one instance per test, so every test starts from a Form1 with its default ticks
    ''' and choices.
    ''' </summary>
    Private ReadOnly frm As New Form1

    Public Sub Dispose() Implements IDisposable.Dispose
        frm.Dispose()
    End Sub

    ''' <summary>
    ''' Returns a new bitmap filled with one colour, and the caller owns it.
    ''' </summary>
    Friend Shared Function Solid(ByVal w As Integer, ByVal h As Integer, ByVal c As Color) As Bitmap
        Dim bmp As New Bitmap(w, h)
        Using g As Graphics = Graphics.FromImage(bmp)
            g.Clear(c)
        End Using
        Return bmp
    End Function

    Private Shared Sub AssertColor(ByVal expected As Color, ByVal img As Image, ByVal x As Integer, ByVal y As Integer)
        ' Compares ARGB values, since Color equality also compares names and Color.Red would not
        ' equal a pixel read back.
        Assert.Equal(expected.ToArgb(), CType(img, Bitmap).GetPixel(x, y).ToArgb())
    End Sub

    <Fact>
    Public Sub DrawImageFitsAndCentres()
        Using pic As New PictureBox With {.Size = New Size(400, 300)}
            ' 800x400 in 400x300: height 200, drawn from y 50.
            draw_image(pic, Solid(800, 400, Color.Red))
            ' The scale is the smaller ratio, min(400/800, 300/400) = 0.5, and the bars left
            ' around the picture stay black.
            Assert.Equal(New Size(400, 300), pic.Image.Size)
            AssertColor(Color.Black, pic.Image, 200, 45)
            AssertColor(Color.Red, pic.Image, 200, 55)
            AssertColor(Color.Red, pic.Image, 200, 245)
            AssertColor(Color.Black, pic.Image, 200, 255)

            ' 400x600 in 400x300: width 200, drawn from x 100.
            draw_image(pic, Solid(400, 600, Color.Blue))
            ' Here min(400/400, 300/600) = 0.5 again, so the bars fall left and right.
            AssertColor(Color.Black, pic.Image, 95, 150)
            AssertColor(Color.Blue, pic.Image, 105, 150)
            AssertColor(Color.Blue, pic.Image, 295, 150)
            AssertColor(Color.Black, pic.Image, 305, 150)

            ' An empty client area draws nothing and drops the old image.
            pic.Size = New Size(0, 300)
            draw_image(pic, Solid(10, 10, Color.Red))
            Assert.Null(pic.Image)
        End Using
    End Sub

    <Fact>
    Public Sub TransImageTable()
        ' The radio index counts quarter turns, and odd counts swap width and height. In row
        ' {1,0,0,1,0}, one clockwise turn sends (0,0) of the 3x2 picture to (1,0) of the 2x3
        ' result.
        Dim radios As RadioButton() = {frm.RadioButton1, frm.RadioButton2, frm.RadioButton3, frm.RadioButton4}
        ' rotation, upside down, mirror, then where the top-left pixel of a 3x2 picture lands.
        Dim cases As Integer()() = {
            New Integer() {1, 0, 0, 1, 0},
            New Integer() {1, 1, 1, 0, 2},
            New Integer() {0, 1, 0, 0, 1},
            New Integer() {0, 1, 1, 2, 1},
            New Integer() {2, 1, 0, 2, 0},
            New Integer() {2, 0, 1, 0, 1},
            New Integer() {3, 0, 1, 1, 2}}
        For Each c As Integer() In cases
            radios(c(0)).Checked = True
            frm.CheckBox6.Checked = (c(1) = 1)
            frm.CheckBox5.Checked = (c(2) = 1)
            ' Drawn into like a loaded frame (New Bitmap(image)).
            Dim src As Bitmap = Solid(3, 2, Color.White)
            src.SetPixel(0, 0, Color.Red)
            Dim bmp As New Bitmap(src)
            ' trans_image works on the bitmap in place, so size and pixel are read from the same
            ' object.
            frm.trans_image(bmp)
            Assert.Equal(If(c(0) Mod 2 = 1, New Size(2, 3), New Size(3, 2)), bmp.Size)
            AssertColor(Color.Red, bmp, c(3), c(4))
        Next
    End Sub

    <Fact>
    Public Sub GetImgTypeListsTheTickedExtensions()
        ' Every box is ticked by default, and the result joins the ticked groups' extensions with
        ' | in a fixed order, empty when none is ticked.
        Assert.Equal("jpg|jpe|jpeg|bmp|gif|png|tif|tiff", frm.get_img_type())
        frm.CheckBox11.Checked = False
        frm.CheckBox13.Checked = False
        frm.CheckBox14.Checked = False
        Assert.Equal("bmp|tif|tiff", frm.get_img_type())
        frm.CheckBox12.Checked = False
        frm.CheckBox15.Checked = False
        Assert.Equal("", frm.get_img_type())
    End Sub

    <Fact>
    Public Sub IsValidImgMatchesTheExtensionIgnoringCase()
        Dim jpg As String() = Split("jpg|png", "|")
        ' The whole extension must match, ignoring case, so jpeg is not jpg and a name without a
        ' dot fails, while a Nothing or empty list accepts any name.
        Assert.True(frm.is_valid_img("/x/A.JPG", jpg))
        Assert.True(frm.is_valid_img("b.Png", jpg))
        Assert.False(frm.is_valid_img("a.jpeg", jpg))
        Assert.False(frm.is_valid_img("ajpg", jpg))
        Assert.True(frm.is_valid_img("note.txt", Nothing))
        Assert.True(frm.is_valid_img("note.txt", New String() {}))
    End Sub

    <Fact>
    Public Sub GetfnameIsATimeStamp()
        ' One second of slack, since the name keeps whole seconds only.
        Dim before As Date = Now.AddSeconds(-1)
        Dim name As String = frm.getfname("png")
        Assert.Matches("^\d{14}\.png$", name)
        Assert.InRange(Date.ParseExact(name.Substring(0, 14), "yyyyMMddHHmmss", Nothing), before, Now)
        Assert.EndsWith(".bmp", frm.getfname())
    End Sub

    <Fact>
    Public Sub ResizePictureBoxChangesTheFormByTheDifference()
        Using pic As New PictureBox With {.Size = New Size(420, 263)}
            Dim before As Size = frm.Size
            ' At 50%, 1000x600 becomes 500x300, which is 80x37 more than the 420x263 picture box,
            ' and the form grows by exactly that.
            frm.resize_picture_box(pic, 50, New Bitmap(1000, 600))
            Assert.Equal(before + New Size(80, 37), frm.Size)
        End Using
    End Sub

End Class
