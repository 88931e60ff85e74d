' Holds the program-wide settings and startup routine. It also holds draw_image, which scales a
' bitmap to fit a PictureBox while keeping its aspect ratio.
Imports System.Drawing
Imports System.Drawing.Imaging
Imports System.Windows.Forms

Module Module1
    Public main_form As Form1
    Public ht As New Hashtable

    Public ApplicationName As String = "SnapViewer"
    Public ApplicationVersion As String = "0.06"
    Public ApplicationCopyright As String = "Copyright(C)2008-2018 EXAMPLE SOFTWARE,INC"
    Public ApplicationPath As String = ""
    Public ApplicationAutoReadList As Boolean = False
    Public ApplicationAutoExit As Boolean = False

    Public Const HASH_TABLE_SUM As Integer = 50
    Public Const FILE_TABLE_SUM As Integer = 100
    Public Const CONST_DEFAULT_IMG_FORMAT As String = "bmp"

    <STAThread()> _
    Public Sub main()
        Dim frm0 As New Form0
        Dim frm1 As New Form1
        frm0.StartPosition = FormStartPosition.CenterScreen
        ' Form0 is shown modally, so the message loop for Form1 starts only after that dialog
        ' closes.
        frm0.ShowDialog()
        Application.Run(frm1)
    End Sub

    '==================================================
    'bmpはリサイズをすると真っ白になるのでグラフィック処理を行う
    Public Sub draw_image(ByVal pic As PictureBox, ByVal bmp As Bitmap)
        Dim p_width As Integer
        Dim p_height As Integer

        p_width = pic.ClientSize.Width
        p_height = pic.ClientSize.Height

        Dim sp1 As Size = pic.ClientSize
        Dim sp2 As Size = bmp.Size

        ' The previous image is disposed before the size check, so a zero-sized box is left with
        ' no image.
        If pic.Image IsNot Nothing Then
            pic.Image.Dispose()
            pic.Image = Nothing
        End If

        ' Fit to width first, then to height if too tall; e.g. box 400x300, bitmap 800x400 gives
        ' 400x200 at offset (0,50), while bitmap 400x800 gives 150x300 at offset (125,0).
        sp1.Height = sp2.Height * sp1.Width / sp2.Width
        If sp1.Height > p_height Then
            sp1.Height = p_height
            sp1.Width = sp2.Width * p_height / sp2.Height
        End If

        ' A Bitmap cannot be created with a zero width or height.
        If p_width = 0 Or p_height = 0 Then
            Exit Sub
        End If

        Dim bmp2 As New Bitmap(p_width, p_height, PixelFormat.Format24bppRgb)
        Dim g As Graphics = Graphics.FromImage(bmp2)
        g.DrawImage(bmp, (p_width - sp1.Width) \ 2, (p_height - sp1.Height) \ 2, sp1.Width, sp1.Height)
        g.Dispose()
        ' The PictureBox keeps bmp2 until the next call disposes it.
        pic.Image = bmp2

    End Sub

End Module
