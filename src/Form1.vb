' Runs an image slide show. Button6 scans a folder, and optionally its subfolders, into
' slide_fname, keeping files whose extensions match the checked formats. Timer1 then calls
' show_slide on each tick, moving slide_no forward, backward or to a random index. disp_image
' loads that file, rotates and flips it, keeps it as save_bmp, and draws it in PictureBox1 and,
' when shown, in the second form. The direction boxes CheckBox3/CheckBox7 and the pause box
' CheckBox4 set each other through their CheckedChanged handlers, and those handlers start and
' stop the timer. Most handlers return early until a list has been loaded.
Option Explicit On

Imports System.Drawing.Imaging

Public Class Form1
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'この呼び出しは Windows フォーム デザイナで必要です。
        InitializeComponent()

        'InitializeComponent() 呼び出しの後で初期化を追加します。

    End Sub

    Private disp_picture As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' Signed step that show_slide adds to slide_no in ordered mode. A positive value plays forward
    ''' and a negative one plays backward. Its size is progress_frame, copied when a direction is
    ''' chosen or NumericUpDown3 changes.
    ''' </summary>
    Private slide_step As Integer = 1

    ''' <summary>
    ''' How many images each timer tick moves. show_slide reads it only through slide_step.
    ''' </summary>
    Private _progress_frame As Integer = 1
    Property progress_frame() As Integer
        Get
            Return _progress_frame
        End Get
        Set(ByVal Value As Integer)
            _progress_frame = Value
        End Set
    End Property
    ''' <summary>
    ''' How many images the Button1/Button3 step buttons move, taken from NumericUpDown2.
    ''' </summary>
    Private _skip_frame As Integer = 1
    Property skip_frame() As Integer
        Get
            Return _skip_frame
        End Get
        Set(ByVal Value As Integer)
            _skip_frame = Value
        End Set
    End Property

    ''' <summary>
    ''' When true, ordered play that reaches an end does not stop; show_slide wraps to the other end
    ''' instead.
    ''' </summary>
    Private _repeat_flag As Boolean = False
    Property repeat_flag() As Boolean
        Get
            Return _repeat_flag
        End Get
        Set(ByVal Value As Boolean)
            _repeat_flag = Value
        End Set
    End Property

    Private _sort_flag As Boolean = False
    Property sort_flag() As Boolean
        Get
            Return _sort_flag
        End Get
        Set(ByVal Value As Boolean)
            _sort_flag = Value
        End Set
    End Property

    ''' <summary>
    ''' When true, play bounces at an end: show_slide reverses the sign of slide_step instead of
    ''' jumping to the opposite end.
    ''' </summary>
    Private _return_play As Boolean = False
    Property return_play() As Boolean
        Get
            Return _return_play
        End Get
        Set(ByVal Value As Boolean)
            _return_play = Value
        End Set
    End Property

    ''' <summary>
    ''' Last bitmap loaded by disp_image. Because trans_image works on the same object, it already
    ''' holds the rotation and flip. disp_image disposes the previous one before replacing it, and
    ''' Button4 disposes it on clear. Save, copy, zoom and resize all read it.
    ''' </summary>
    Private save_bmp As Bitmap
    ''' <summary>
    ''' Mirrors CheckBox9. When true, save and copy take PictureBox1's current Image instead of
    ''' save_bmp.
    ''' </summary>
    Private save_screen_flag As Boolean = False

    ''' <summary>
    ''' When true, Button13 puts only a bitmap on the clipboard. When false, it also adds the file
    ''' path as text.
    ''' </summary>
    Private _save_only_image_flag As Boolean = True
    Property save_only_image_flag() As Boolean
        Get
            Return _save_only_image_flag
        End Get
        Set(ByVal Value As Boolean)
            _save_only_image_flag = Value
        End Set
    End Property

    ''' <summary>
    ''' When true, ordered play that stops at an end also exits the application.
    ''' </summary>
    Private _auto_exit As Boolean = False
    Property auto_exit() As Boolean
        Get
            Return _auto_exit
        End Get
        Set(ByVal Value As Boolean)
            _auto_exit = Value
        End Set
    End Property

    ''' <summary>
    ''' Shared reference to the running form, set in Form1_Load. Handlers use it to disable the form
    ''' during a scan and to reach PictureBox1.
    ''' </summary>
    Private Shared _FormInstance As Form1
    Public Shared Property FormInstance() As Form1
        Get
            Return _FormInstance
        End Get
        Set(ByVal Value As Form1)
            _FormInstance = Value
        End Set
    End Property

    ''' <summary>
    ''' Single random source used for shuffle mode by show_slide and by the step buttons.
    ''' </summary>
    Private rand As New Random

    ''' <summary>
    ''' Builds a 14-digit yyyyMMddHHmmss stamp from the current local time, then a dot and the
    ''' extension. Two calls within the same second return the same name.
    ''' </summary>
    Public Function getfname(Optional ByVal extention As String = CONST_DEFAULT_IMG_FORMAT) As String
        Dim check_time As Date
        Dim ret As String = ""

        check_time = Now()

        ret = String.Format("{0:D4}{1:D2}{2:D2}{3:D2}{4:D2}{5:D2}.{6}", _
                            check_time.Year, _
                            check_time.Month, _
                            check_time.Day, _
                            check_time.Hour, _
                            check_time.Minute, _
                            check_time.Second, _
                            extention)
        Return ret
    End Function

    ''' <summary>
    ''' Reads the command line. If the first argument equals WEBCAMERASNAP in any letter case, the
    ''' folder path comes from the clipboard text. Otherwise the argument is used only if it names
    ''' an existing directory. Either way ApplicationAutoReadList is set, so Form1_Shown loads the
    ''' list once the window is visible.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim argv As String() = System.Environment.GetCommandLineArgs()
        Dim flag_read_clipbord As Boolean = False

        ApplicationPath = System.IO.Directory.GetCurrentDirectory
        FormInstance = Me
        disp_picture = PictureBox1
        main_form = Me
        ' Copies the checkbox's starting state, since the flag otherwise changes only in
        ' CheckBox9_CheckedChanged.
        save_screen_flag = CheckBox9.Checked
        ' The two direction boxes show LED images instead of text; the led_left/led_right calls
        ' set their starting off images.
        CheckBox3.Text = ""
        CheckBox7.Text = ""
        led_left(False)
        led_right(False)

        ht.Clear()

        If argv.Length > 1 Then
            If argv(1).ToUpper = "WEBCAMERASNAP" Then
                flag_read_clipbord = True
            Else
                ' An argument that is neither the keyword nor an existing folder is ignored.
                If IO.Directory.Exists(argv(1)) Then
                    TextBox2.Text = argv(1)
                    ApplicationAutoReadList = True
                End If
            End If
        End If

        If flag_read_clipbord Then
            Dim clip_str As String
            clip_str = Clipboard.GetText
            If clip_str <> "" Then
                TextBox2.Text = clip_str
                ApplicationAutoReadList = True
            End If
        End If

        ' The second form is created once, kept invisible and given a reference back to this form
        ' through p_form. Button2 and a double-click on the picture show it later.
        full_screen = New Form2
        full_screen.WindowState = System.Windows.Forms.FormWindowState.Normal
        full_screen.p_form = Me
        full_mode = False

        full_screen.Visible = False

    End Sub

    Private Sub Form1_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' Asks for confirmation only while a non-empty list is loaded; choosing Cancel keeps the
        ' window open.
        If Not (slide_fname Is Nothing) AndAlso (slide_fname.Count > 0) Then
            Dim result As DialogResult

            result = MessageBox.Show("終了しますか？", "終了確認", MessageBoxButtons.OKCancel)
            If result = Windows.Forms.DialogResult.Cancel Then
                e.Cancel = True

            End If

        End If

    End Sub

    Private Sub Form1_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed

    End Sub

    Private Sub Form1_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Disposed


    End Sub

    ''' <summary>
    ''' Maps the radio buttons to a quarter-turn count from 0 to 3. If no button is checked, it
    ''' returns 0.
    ''' </summary>
    Function get_rotate_value() As Integer
        If RadioButton1.Checked Then
            Return 0
        ElseIf RadioButton2.Checked Then
            Return 1
        ElseIf RadioButton3.Checked Then
            Return 2
        ElseIf RadioButton4.Checked Then
            Return 3
        End If
        Return 0

    End Function

    ''' <summary>
    ''' Turns the rotation choice and the two flip boxes into one RotateFlipType, so the picture is
    ''' changed by a single RotateFlip call (two for a flip alone, see below). Flipping both axes
    ''' equals a 180° turn, so "both flips" becomes a rotation 180° further on: at 90° it gives
    ''' Rotate270FlipNone.
    ''' </summary>
    Sub trans_image(ByRef bmp As Bitmap)
        Dim rotate_val As Integer = get_rotate_value()
        Dim flp_up_down As Boolean = CheckBox6.Checked
        Dim flp_left_right As Boolean = CheckBox5.Checked
        Dim trans_type As RotateFlipType

        trans_type = RotateFlipType.RotateNoneFlipNone

        Select Case rotate_val
            Case 0
                If (flp_up_down And flp_left_right) Then
                    trans_type = RotateFlipType.Rotate180FlipNone
                ElseIf flp_up_down Then
                    trans_type = RotateFlipType.RotateNoneFlipY
                ElseIf flp_left_right Then
                    trans_type = RotateFlipType.RotateNoneFlipX
                Else
                    trans_type = RotateFlipType.RotateNoneFlipNone
                End If
            Case 1 ' 90 rotate
                If (flp_up_down And flp_left_right) Then
                    trans_type = RotateFlipType.Rotate270FlipNone
                ElseIf flp_up_down Then
                    trans_type = RotateFlipType.Rotate90FlipY
                ElseIf flp_left_right Then
                    trans_type = RotateFlipType.Rotate90FlipX
                Else
                    trans_type = RotateFlipType.Rotate90FlipNone
                End If
            Case 2 ' 180 rotate
                If (flp_up_down And flp_left_right) Then
                    ' Two flips equal a half turn, so together with the 180° choice they cancel
                    ' out to no change.
                    trans_type = RotateFlipType.RotateNoneFlipNone
                ElseIf flp_up_down Then
                    ' A half turn plus a vertical flip equals a horizontal flip alone, so the turn
                    ' is dropped.
                    trans_type = RotateFlipType.RotateNoneFlipX
                ElseIf flp_left_right Then
                    trans_type = RotateFlipType.Rotate180FlipX
                Else
                    ' RotateNoneFlipXY is the same transform as Rotate180FlipNone.
                    trans_type = RotateFlipType.RotateNoneFlipXY
                End If
            Case 3 ' 270 rotate
                If (flp_up_down And flp_left_right) Then
                    ' Rotate270FlipXY equals a 90° turn: 270° plus both flips (another 180°) gives
                    ' 450°, which is 90°.
                    trans_type = RotateFlipType.Rotate270FlipXY
                ElseIf flp_up_down Then
                    trans_type = RotateFlipType.Rotate270FlipY
                ElseIf flp_left_right Then
                    trans_type = RotateFlipType.Rotate270FlipX
                Else
                    trans_type = RotateFlipType.Rotate270FlipNone
                End If
            Case Else

        End Select

        ' libgdiplus (Mono) ignores a flip without a turn on a bitmap that has been drawn into, as
        ' New Bitmap(image) is. A quarter turn first, then three more with the flip, gives the same.
        If trans_type = RotateFlipType.RotateNoneFlipX Or trans_type = RotateFlipType.RotateNoneFlipY Then
            bmp.RotateFlip(RotateFlipType.Rotate90FlipNone)
            ' Example: FlipX becomes a 90° turn followed by Rotate270FlipX. 90° plus 270° is a
            ' full turn, so only the X flip remains.
            trans_type = If(trans_type = RotateFlipType.RotateNoneFlipX, RotateFlipType.Rotate270FlipX, RotateFlipType.Rotate270FlipY)
        End If

        ' 指定されたRotateFlipTypeに応じて画像を回転・反転する
        bmp.RotateFlip(trans_type)
    End Sub

    ''' <summary>
    ''' Shows entry i of slide_fname, or slide_no when i is omitted or negative. The caller must
    ''' keep i inside the list. The status line reports a 1-based position; for example, the third
    ''' of ten files shows "(o:3/10)name.jpg", and a failure shows "(x" instead.
    ''' </summary>
    Sub disp_image(Optional ByVal i As Integer = -1)
        Dim bmp As Bitmap
        Dim fname As String

        If slide_fname Is Nothing Then
            Exit Sub
        End If

        If i < 0 Then
            i = slide_no
        End If

        If System.IO.File.Exists(slide_fname(i)) Then
            If disp_picture Is Nothing Then
                Me.disp_message("(x)描画エリア初期化エラー(" & (i + 1) & "/" & (slide_fname.Count) & ")" & System.IO.Path.GetFileName(slide_fname(i)))
                Exit Sub
            End If

            fname = slide_fname(i)

            bmp = Nothing

            Dim oImage As Image = Nothing
            ' The outer Try absorbs FromFile failures, such as a file that is not an image. bmp
            ' then stays Nothing and the "(x:" status is shown.
            Try
                Dim sErrMsg As String
                oImage = Image.FromFile(fname)
                If oImage IsNot Nothing Then
                    Try
                        ' Copying into a new Bitmap lets the loaded Image be disposed in Finally.
                        ' Image.FromFile keeps its file open until disposed.
                        bmp = New Bitmap(oImage)
                    Catch ex As Exception
                        sErrMsg = ""
                        sErrMsg += "次のエラーが発生したためイメージを表示できません" & vbCrLf
                        sErrMsg += "(ファイル名:" & fname & ")" & vbCrLf
                        sErrMsg += ex.Message
                        MessageBox.Show(sErrMsg, ApplicationName)
                    Finally
                        oImage.Dispose()
                        oImage = Nothing
                    End Try
                End If
            Catch ex As Exception
            End Try

            If Not (bmp Is Nothing) Then

                If Not (save_bmp Is Nothing) Then
                    save_bmp.Dispose()
                    save_bmp = Nothing
                End If

                ' save_bmp is set before trans_image runs; since both names point to one object,
                ' save_bmp ends up holding the transformed picture.
                save_bmp = bmp

                trans_image(bmp)

                ' The second form is drawn only while full mode is on or it is visible, so a
                ' closed viewer costs nothing per slide.
                If full_mode = True Or full_screen.Visible = True Then
                    If Not (full_screen Is Nothing) Then
                        draw_image(full_screen.PictureBox1, bmp)
                    End If
                End If

                draw_image(disp_picture, bmp)

                Me.disp_message("(o:" & (i + 1) & "/" & (slide_fname.Count) & ")" & System.IO.Path.GetFileName(slide_fname(i)))
            Else
                Me.disp_message("(x:" & (i + 1) & "/" & (slide_fname.Count) & ")" & System.IO.Path.GetFileName(slide_fname(i)))
            End If
        Else
            Me.disp_message("(x)読み込みエラー(" & (i + 1) & "/" & (slide_fname.Count) & ")" & System.IO.Path.GetFileName(slide_fname(i)))
        End If

    End Sub

    Public slide_path As String = ""
    ''' <summary>
    ''' List of image paths built by Button6. Nothing means no list is loaded, and most handlers
    ''' test for that first.
    ''' </summary>
    Public slide_fname As Collections.Generic.List(Of String)
    ''' <summary>
    ''' True means sequential play; CheckBox1 checked means random, so this holds its negation.
    ''' </summary>
    Public slide_order_flag As Boolean = False
    ''' <summary>
    ''' Index into slide_fname. The code keeps it equal to TrackBar1.Value.
    ''' </summary>
    Public slide_no As Integer


    ''' <summary>
    ''' Runs once per timer tick. In ordered mode it either turns around or wraps when already at an
    ''' end, or adds slide_step and handles an overshoot. In random mode it picks any index. After
    ''' that it moves the track bar and displays the image.
    ''' </summary>
    Sub show_slide()
        Dim start_no As Integer
        Dim end_no As Integer

        If slide_fname Is Nothing Then
            Exit Sub
        End If

        start_no = 0
        end_no = slide_fname.Count - 1

        If slide_order_flag Then

            ' Reached when a tick starts on the last index. Example: 5 files, step 2, slide_no 4.
            ' With return_play, the step becomes -2 and image 4 is shown again, then the next tick
            ' goes to 2. Without it, slide_no wraps to 0.
            If (slide_step > 0 And slide_no = end_no) Then
                If return_play Then
                    slide_step = -(System.Math.Abs(slide_step))
                Else
                    slide_no = start_no
                End If
            ElseIf (slide_step < 0 And slide_no = start_no) Then
                If return_play Then
                    slide_step = System.Math.Abs(slide_step)
                Else
                    slide_no = end_no
                End If
            Else
                slide_no += slide_step

                If slide_step > 0 Then
                    ' The >= check also catches overshoot. Example: with 5 files, slide_no 3 plus
                    ' step 2 gives 5, which is clamped to 4.
                    If slide_no >= end_no Then
                        If repeat_flag = False Then
                            ' With return play on and forward play still checked, play continues
                            ' so that the next tick takes the turnaround branch above.
                            If return_play And CheckBox3.Checked Then
                                slide_no = end_no
                            Else
                                ' Stop order matters: the timer is stopped first, then
                                ' reset_play_button clears the direction boxes and redisplays
                                ' slide_no.
                                slide_stop()
                                slide_no = end_no
                                reset_play_button()

                                If auto_exit Then
                                    ApplicationAutoExit = True
                                    Application.Exit()
                                End If
                                ' Leaves before the track bar update and disp_image below, because
                                ' reset_play_button has already done both.
                                Exit Sub
                            End If
                        Else
                            slide_no = end_no
                        End If
                    End If

                ElseIf slide_no <= start_no Then
                    ' Reached when backward stepping lands at or before index 0. It mirrors the
                    ' forward case, with CheckBox7 as the box for backward play.
                    If repeat_flag = False Then
                        If return_play And CheckBox7.Checked Then
                            slide_no = start_no
                        Else
                            slide_stop()
                            slide_no = start_no
                            reset_play_button()

                            If auto_exit Then
                                ApplicationAutoExit = True
                                Application.Exit()
                            End If

                            Exit Sub
                        End If
                    Else
                        slide_no = start_no
                    End If
                End If
            End If
        Else
            ' Random.Next excludes its upper bound, so end_no + 1 lets the last index be chosen.
            ' The same image can come up twice in a row.
            slide_no = rand.Next(start_no, end_no + 1)
        End If

        ' The value must lie within the Minimum and Maximum that Button6 set from the list size.
        TrackBar1.Value = slide_no

        disp_image(slide_no)

    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        show_slide()

    End Sub

    ''' <summary>
    ''' Matches a case-insensitive suffix of a dot plus each extension; for example, "a.JPEG"
    ''' matches "jpeg". A missing or empty array accepts every file.
    ''' </summary>
    Function is_valid_img(ByVal fname As String, ByVal ext() As String) As Boolean
        Dim ret As Boolean = False
        Dim ext_dot As String
        Dim i As Integer

        If ext Is Nothing OrElse ext.Length <= 0 Then
            Return True
        End If

        For i = 0 To ext.GetUpperBound(0)
            ext_dot = "." & ext(i)
            If fname.EndsWith(ext_dot, StringComparison.CurrentCultureIgnoreCase) Then
                ret = True
                Exit For
            End If
        Next

        Return ret
    End Function

    ''' <summary>
    ''' Lists every file in path and keeps those whose extension is in the pipe-separated img_type.
    ''' With search_dir set, it recurses into each subfolder and appends that subfolder's results
    ''' after the folder's own files. The order is whatever GetFiles and GetDirectories return.
    ''' </summary>
    Function get_fname_from_path(ByVal path As String, ByVal img_type As String, ByVal search_dir As Boolean) As Collections.Generic.List(Of String)
        Dim img_ext As String = "*.*"
        Dim tmp_ext() As String
        Dim ret_list As Collections.Generic.List(Of String)
        Dim fname As String
        Dim fnames() As String

        tmp_ext = Split(img_type, "|")

        ret_list = New Collections.Generic.List(Of String)

        ' A folder that cannot be read adds no files.
        Try
            fnames = System.IO.Directory.GetFiles(path, img_ext)
        Catch ex As UnauthorizedAccessException
            Return ret_list
        End Try

        For Each fname In fnames
            If is_valid_img(fname, tmp_ext) Then
                ret_list.Add(fname)
            End If
        Next

        If search_dir Then
            For Each dirname As String In System.IO.Directory.GetDirectories(path)
                Dim tmp_list As Collections.Generic.List(Of String)
                tmp_list = get_fname_from_path(dirname, img_type, search_dir)
                If tmp_list.Count > 0 Then
                    ret_list.AddRange(tmp_list)
                End If
            Next
        End If

        Return ret_list
    End Function

    Sub slide_start()
        ' A WinForms Timer rejects an interval below 1 ms, so zero in NumericUpDown1 becomes 1.
        ' Any other value is taken as milliseconds.
        If NumericUpDown1.Value = 0 Then
            Timer1.Interval = 1
        Else
            Timer1.Interval = NumericUpDown1.Value
        End If

        Timer1.Start()
    End Sub
    Sub slide_stop()
        Timer1.Stop()
    End Sub

    ''' <summary>
    ''' Joins the extensions of the checked format boxes with "|". For example, JPEG and PNG checked
    ''' gives "jpg|jpe|jpeg|png"; nothing checked gives "".
    ''' </summary>
    Function get_img_type() As String
        Dim img_type As String = ""

        If CheckBox11.Checked Then
            If img_type <> "" Then
                img_type += "|"
            End If
            img_type += "jpg|jpe|jpeg"
        End If
        If CheckBox12.Checked Then
            If img_type <> "" Then
                img_type += "|"
            End If
            img_type += "bmp"
        End If
        If CheckBox13.Checked Then
            If img_type <> "" Then
                img_type += "|"
            End If
            img_type += "gif"
        End If
        If CheckBox14.Checked Then
            If img_type <> "" Then
                img_type += "|"
            End If
            img_type += "png"
        End If
        If CheckBox15.Checked Then
            If img_type <> "" Then
                img_type += "|"
            End If
            img_type += "tif|tiff"
        End If

        Return img_type
    End Function

    ''' <summary>
    ''' Loads the slide list. It checks the folder and the formats, stops play and disables the form
    ''' while scanning. It then builds and optionally sorts the list, sets the track bar range to
    ''' the list, and shows the first image.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Dim img_type As String
        Dim search_dir_flag As Boolean

        slide_path = TextBox2.Text
        repeat_flag = CheckBox8.Checked
        sort_flag = CheckBox10.Checked
        return_play = CheckBox16.Checked

        If Not System.IO.Directory.Exists(slide_path) Then
            ' A bad folder also drops any earlier list, so play and seeking stay off until a valid
            ' load succeeds.
            slide_fname = Nothing

            If slide_path = "" Then
                disp_message("ディレクトリ名を指定してください")
            Else
                disp_message("ディレクトリ(" & slide_path & ")が存在しません")
            End If

            Exit Sub
        End If

        img_type = get_img_type()
        If img_type = "" Then
            disp_message("表示する画像形式にチェックを入れてください")
            Exit Sub
        End If

        Call slide_stop()

        ' The form stays disabled during the scan so that no handler can touch a half-built list.
        ' Both exits below enable it again.
        FormInstance.Enabled = False

        If Not (slide_fname Is Nothing) Then
            slide_fname.Clear()
        End If

        Me.disp_message("ファイル名を読込中")

        search_dir_flag = CheckBox2.Checked

        slide_order_flag = Not (CheckBox1.Checked)

        slide_fname = get_fname_from_path(slide_path, img_type, search_dir_flag)

        If slide_fname Is Nothing OrElse slide_fname.Count <= 0 Then
            slide_fname = Nothing
            disp_message("ファイルが存在しません")
            FormInstance.Enabled = True
            Exit Sub
        End If

        If sort_flag Then
            ' Sorts the full path strings with the default string comparer, so subfolder paths are
            ' ordered by their complete text.
            slide_fname.Sort()
        End If

        slide_no = 0
        ' Minimum and Maximum are set before Value; with a single file both are 0.
        TrackBar1.Minimum = slide_no
        TrackBar1.Maximum = slide_fname.Count - 1
        TrackBar1.Value = slide_no

        Me.disp_message("読み込み完了")

        ' reset_play_button also calls disp_image, so the first image is drawn twice here.
        Call reset_play_button()

        disp_image()

        Try
            FormInstance.Enabled = True
        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show(ex.Message, ApplicationName)
        End Try

    End Sub

    ''' <summary>
    ''' Returns the controls to the stopped state and redisplays the current slide.
    ''' </summary>
    Sub reset_play_button()
        ' Unchecking a checked direction box runs CheckBox3_CheckedChanged, which checks CheckBox4
        ' and so stops the timer.
        CheckBox3.Checked = False
        CheckBox7.Checked = False
        ' The LED calls clear status_left and status_right before CheckBox4 is unchecked.
        ' Otherwise CheckBox4_CheckedChanged would check a direction box again and restart play.
        led_left(False)
        led_right(False)
        CheckBox4.Checked = False
        disable_pause()
        TrackBar1.Value = slide_no
        disp_image()
    End Sub

    ''' <summary>
    ''' Rewinds to the start of the current direction: index 0 when stepping forward, the last index
    ''' when stepping backward.
    ''' </summary>
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        If slide_fname Is Nothing Then
            Exit Sub
        End If

        Dim start_no As Integer
        Dim end_no As Integer

        Call slide_stop()

        start_no = 0
        end_no = slide_fname.Count - 1

        If slide_step > 0 Then
            slide_no = start_no
        Else
            slide_no = end_no
        End If
        Call reset_play_button()

        Call slide_stop()

        disp_image()

    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        Me.TextBox2.Clear()
        Me.TextBox2.Focus()
    End Sub

    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click
        ' Builds one clipboard object that can carry both a text path and a bitmap.
        Dim data_object As System.Windows.Forms.DataObject = New DataObject

        If save_only_image_flag Then
        Else
            Dim fname As String
            fname = TextBox2.Text

            If slide_fname IsNot Nothing Then
                fname = System.IO.Path.Combine(fname, slide_fname(slide_no))
            End If

            data_object.SetData(DataFormats.Text, fname)
        End If

        If save_screen_flag Then
            If Not disp_picture Is Nothing Then
                If Not (disp_picture.Image Is Nothing) Then
                    data_object.SetData(DataFormats.Bitmap, disp_picture.Image)
                End If
            End If
        Else
            If save_bmp IsNot Nothing Then
                data_object.SetData(DataFormats.Bitmap, save_bmp)
            End If
        End If
        ' Passing True keeps the data on the clipboard after the application exits.
        System.Windows.Forms.Clipboard.SetDataObject(data_object, True)
    End Sub

    ''' <summary>
    ''' A static flag remembers that this click paused the timer, so the next click resumes it. A
    ''' click while the timer is already stopped does nothing.
    ''' </summary>
    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Static cb_PictureBoxClick As Boolean = False

        If cb_PictureBoxClick Then
            cb_PictureBoxClick = False
            Timer1.Enabled = True
        Else
            If Timer1.Enabled Then
                cb_PictureBoxClick = True
                Timer1.Enabled = False
            End If

        End If
    End Sub

    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        Dim folder_dialog As New FolderBrowserDialog()

        folder_dialog.Description = "フォルダを指定してください。"
        folder_dialog.RootFolder = Environment.SpecialFolder.Desktop
        ' The dialog opens at the current text; Cancel leaves the text unchanged.
        folder_dialog.SelectedPath = TextBox2.Text
        folder_dialog.ShowNewFolderButton = True

        If folder_dialog.ShowDialog(Me) = DialogResult.OK Then

            TextBox2.Text = folder_dialog.SelectedPath
        End If
    End Sub

    Sub disp_message(ByVal mes As String)
        Label8.Text = mes
        ' Refresh repaints at once, so the status shows even during long synchronous work such as
        ' the scan in Button6.
        Label8.Refresh()
    End Sub
    Sub enable_pause()
        CheckBox4.Enabled = True
    End Sub

    Sub disable_pause()
        CheckBox4.Enabled = False

    End Sub


    ''' <summary>
    ''' Remember which direction was playing, so that unpausing CheckBox4 can check that direction
    ''' box again.
    ''' </summary>
    Private status_right As Boolean = False
    Private status_left As Boolean = False

    ''' <summary>
    ''' Swaps CheckBox3's background between the images held by CheckBox18 (on) and CheckBox17
    ''' (off).
    ''' </summary>
    Private Sub led_right(ByVal status As Boolean)
        status_right = status

        If status = True Then
            CheckBox3.BackgroundImage = CheckBox18.BackgroundImage
        Else
            CheckBox3.BackgroundImage = CheckBox17.BackgroundImage
        End If
    End Sub
    Private Sub led_left(ByVal status As Boolean)
        status_left = status

        If status = True Then
            CheckBox7.BackgroundImage = CheckBox20.BackgroundImage
        Else
            CheckBox7.BackgroundImage = CheckBox19.BackgroundImage
        End If
    End Sub
    ''' <summary>
    ''' Shared by both direction boxes. Checking one lights its LED, clears the other and sets the
    ''' sign of slide_step. It then either unpauses (which starts play through the pause handler) or
    ''' starts the timer directly. Switching directions runs a chain: unchecking the other box
    ''' pauses, and unpausing checks the remembered box again.
    ''' </summary>
    Private Sub CheckBox3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox3.CheckedChanged, CheckBox7.CheckedChanged
        Dim chkPlay As CheckBox

        If slide_fname Is Nothing Then
            disp_message("ファイルリストが読み込まれていません")
            Return
        End If

        chkPlay = sender

        If chkPlay.Checked Then
            enable_pause()
            If chkPlay.Name = "CheckBox3" Then
                led_right(True)
                led_left(False)
                If CheckBox7.Checked Then
                    CheckBox7.Checked = False
                End If
                slide_step = progress_frame
            ElseIf chkPlay.Name = "CheckBox7" Then
                led_right(False)
                led_left(True)
                If CheckBox3.Checked Then
                    CheckBox3.Checked = False
                End If
                slide_step = -(progress_frame)
            End If

            If CheckBox4.Checked Then
                CheckBox4.Checked = False
            Else
                slide_start()
            End If
        Else
            ' Unchecking a direction box turns pause on, so that CheckBox4 holds the stopped
            ' state.
            CheckBox4.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Checking the pause box clears both direction boxes and stops the timer, while the LED
    ''' statuses are kept. Unchecking it checks the box remembered in status_right or status_left
    ''' again, and that box's handler starts the timer.
    ''' </summary>
    Private Sub CheckBox4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox4.CheckedChanged
        If CheckBox4.Checked Then
            If CheckBox3.Checked Then
                CheckBox3.Checked = False
            End If
            If CheckBox7.Checked Then
                CheckBox7.Checked = False
            End If
            slide_stop()
        Else
            If CheckBox3.Checked Or CheckBox7.Checked Then
                slide_start()
            End If
            If status_right Then
                CheckBox3.Checked = True
            End If
            If status_left Then
                CheckBox7.Checked = True
            End If
        End If
    End Sub

    Private Sub TrackBar1_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar1.Scroll
        slide_no = TrackBar1.Value
        disp_image()
    End Sub

    ''' <summary>
    ''' Steps back or forward by skip_frame and clamps the result to the list. Example: 10 files,
    ''' slide_no 8, forward by 5 gives 13, which is clamped to 9. In random mode either button jumps
    ''' to a random index.
    ''' </summary>
    Private Sub Button1and3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click, Button3.Click
        Dim ptrBtn As System.Windows.Forms.Button
        Dim start_no As Integer
        Dim end_no As Integer

        If slide_fname Is Nothing Then
            Return
        End If

        start_no = 0
        end_no = slide_fname.Count - 1

        If slide_order_flag Then
            ' sort in order
            ptrBtn = sender
            If ptrBtn.Name = "Button1" Then
                If slide_no < start_no Then
                    Return
                End If
                slide_no -= skip_frame
            ElseIf ptrBtn.Name = "Button3" Then
                If slide_no > end_no Then
                    Return
                End If
                slide_no += skip_frame
            Else
                Return
            End If

            If slide_no > end_no Then
                slide_no = end_no
            End If
            If slide_no < start_no Then
                slide_no = start_no
            End If

        Else
            ' sort in random
            slide_no = rand.Next(start_no, end_no + 1)
        End If

        TrackBar1.Value = slide_no

        disp_image()
    End Sub

    Private Sub RotateFlip_Changed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged, RadioButton2.CheckedChanged, RadioButton3.CheckedChanged, RadioButton4.CheckedChanged, CheckBox5.CheckedChanged, CheckBox6.CheckedChanged
        ' While the timer is stopped, the current image is reloaded with the new rotation and
        ' flip. During play, the next tick applies the change.
        If Timer1.Enabled = False Then
            disp_image()
        End If
    End Sub

    Private Sub PictureBox1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseDown
        If slide_fname Is Nothing Then
            Exit Sub
        End If

        ' The right button attaches ContextMenuStrip1 to the form. The left button toggles pause,
        ' but only after play has enabled CheckBox4.
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Me.ContextMenuStrip = ContextMenuStrip1
        ElseIf e.Button = Windows.Forms.MouseButtons.Left Then
            If CheckBox4.Enabled = False Then
                Exit Sub
            End If
            CheckBox4.Checked = Not (CheckBox4.Checked)
        End If
    End Sub

    ''' <summary>
    ''' Saves the current picture under a time-stamped default name. It always writes BMP data,
    ''' whatever extension the chosen name has.
    ''' </summary>
    Private Sub save_image_click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles save_image.Click
        If slide_fname Is Nothing Then
            Exit Sub
        End If

        If save_bmp Is Nothing Then
            Exit Sub
        End If

        If disp_picture Is Nothing Then
            Exit Sub
        End If

        Me.SaveFileDialog1.FileName = getfname(CONST_DEFAULT_IMG_FORMAT)

        If Me.SaveFileDialog1.ShowDialog <> System.Windows.Forms.DialogResult.OK Then
            Exit Sub
        End If

        Try
            If save_screen_flag Then
                disp_picture.Image.Save(Me.SaveFileDialog1.FileName, ImageFormat.Bmp)
            Else
                save_bmp.Save(Me.SaveFileDialog1.FileName, ImageFormat.Bmp)
            End If
        Catch ex As Exception
            MessageBox.Show("保存に失敗しました" & vbCrLf & ex.Message)
        End Try
    End Sub

    Private Sub NumericUpDown3_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown3.ValueChanged
        ' The step size is replaced while its sign, and so the play direction, is kept. The
        ' decimal value is converted to Integer.
        Me.progress_frame = NumericUpDown3.Value
        If slide_step < 0 Then
            slide_step = -(progress_frame)
        Else
            slide_step = progress_frame
        End If
    End Sub

    Private Sub NumericUpDown2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown2.ValueChanged
        Me.skip_frame = NumericUpDown2.Value
    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        slide_order_flag = Not (CheckBox1.Checked)
    End Sub

    Private Sub disp_version()
        Dim str As String = ""

        str = ApplicationName & " Version" & ApplicationVersion
        str += vbCrLf

        str += vbCrLf & ApplicationCopyright
        MessageBox.Show(str, ApplicationName)
    End Sub
    Private Sub Label5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label5.Click
        Call disp_version()
    End Sub

    Private Sub CheckBox8_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox8.CheckedChanged
        repeat_flag = CheckBox8.Checked

    End Sub

    Private Sub CheckBox16_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox16.CheckedChanged
        return_play = CheckBox16.Checked

    End Sub

    Private Sub CheckBox9_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox9.CheckedChanged
        save_screen_flag = CheckBox9.Checked
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' Clears the display and releases save_bmp. After this, resize, zoom, save and copy find
        ' no bitmap and do nothing.
        If save_bmp IsNot Nothing Then
            save_bmp.Dispose()
        End If
        save_bmp = Nothing

        FormInstance.PictureBox1.Image = Nothing

    End Sub

    Private Sub PictureBox1_Resize(ByVal sender As Object, ByVal e As EventArgs) Handles PictureBox1.Resize
        ' Redraws the kept bitmap with draw_image whenever the box changes size.
        If save_bmp IsNot Nothing Then
            draw_image(FormInstance.PictureBox1, save_bmp)
        End If
    End Sub

    ''' <summary>
    ''' Resizes the form, not pic, by the gap between the image scaled to ratio percent and pic's
    ''' client area. Example: an 800x600 image at 50 gives 400x300; with a 500x400 client area, the
    ''' form shrinks by 100 in each direction. The scaled size is rounded when converted to Integer.
    ''' </summary>
    Public Sub resize_picture_box(ByVal pic As PictureBox, ByVal ratio As Integer, ByVal bmp As Bitmap)
        Dim dw As Integer
        Dim dh As Integer
        Dim resize_size As Size
        Dim client_size As Size

        resize_size = New Size(bmp.Size.Width * ratio / 100, bmp.Size.Height * ratio / 100)

        client_size = pic.ClientSize

        dw = resize_size.Width - client_size.Width

        dh = resize_size.Height - client_size.Height

        Me.Width += dw

        Me.Height += dh

    End Sub

    Private Sub Zoom_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem_25.Click, ToolStripMenuItem_50.Click, ToolStripMenuItem_75.Click, ToolStripMenuItem_100.Click, ToolStripMenuItem_150.Click, ToolStripMenuItem_200.Click
        Dim ptr_clicked As ToolStripMenuItem
        Dim item_val As Integer
        Dim item_str As String
        Dim ret() As String

        If save_bmp Is Nothing Then
            Exit Sub
        End If

        item_val = 100
        ptr_clicked = sender
        item_str = ptr_clicked.Name
        ' The percentage comes from the item name after the underscore; for example,
        ' ToolStripMenuItem_150 gives 150. A name that does not split into two parts falls back to
        ' 100.
        ret = Split(item_str, "_")
        If Not (ret Is Nothing) AndAlso ret.Length = 2 Then
            item_val = CInt(ret(1))
        End If

        resize_picture_box(FormInstance.PictureBox1, item_val, save_bmp)

        draw_image(FormInstance.PictureBox1, save_bmp)
    End Sub

    Private Sub Form1_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Shown
        ' Paints the form first, so the command-line load runs with the window already visible.
        ' The flag is cleared so the load happens only once.
        Me.Refresh()
        If ApplicationAutoReadList = True Then
            ApplicationAutoReadList = False
            Button6.PerformClick()
        End If
    End Sub

    Private Sub Button5_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button5.Click
        Dim folder_name As String = TextBox2.Text

        If folder_name = "" Then
            Exit Sub
        End If

        If Not System.IO.Directory.Exists(folder_name) Then
            Exit Sub
        End If

        Try
            ' Opens the folder named in the text box with the shell, but only if the text is
            ' non-empty and the folder exists.
            System.Diagnostics.Process.Start(folder_name)
        Catch ex As Exception
            ' Mono cannot shell-execute a folder; the desktop's opener (xdg-utils) takes it there.
            System.Diagnostics.Process.Start("xdg-open", folder_name)
        End Try
    End Sub

    Private Sub PictureBox1_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles PictureBox1.DoubleClick
        ' Makes the second form visible if needed, then calls its expand_form.
        If full_screen.Visible = False Then
            full_screen.Visible = True
        End If
        full_screen.expand_form()
    End Sub

    Private full_screen As Form2 = Nothing
    ''' <summary>
    ''' Public switch read by disp_image: when true, each slide is also drawn in the second form.
    ''' </summary>
    Public full_mode As Boolean = False

    Private Sub Button2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button2.Click
        ' Toggles the second form. Hiding it first returns it to a normal, sizable window, and
        ' showing it also uses a sizable border.
        If full_screen.Visible = True Then
            full_screen.WindowState = FormWindowState.Normal
            full_screen.FormBorderStyle = Windows.Forms.FormBorderStyle.Sizable
            full_screen.Hide()
        Else
            full_screen.FormBorderStyle = Windows.Forms.FormBorderStyle.Sizable
            full_screen.Show()
        End If
    End Sub

    Private Sub CheckBox21_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CheckBox21.CheckedChanged
        ' Mirrors CheckBox21 into auto_exit, which show_slide checks when ordered play stops at an
        ' end.
        auto_exit = CheckBox21.Checked
    End Sub

    Private Sub CheckBox22_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CheckBox22.CheckedChanged
        ' Mirrors CheckBox22 into save_only_image_flag, which decides whether Button13 also copies
        ' the path as text.
        save_only_image_flag = CheckBox22.Checked
    End Sub

    Private Sub PictureBox1_Click_1(ByVal sender As Object, ByVal e As EventArgs) Handles PictureBox1.Click

    End Sub
End Class
