Imports System.Runtime.ExceptionServices

''' <summary>
''' The screens as the viewer opens them: crop, point picking, display settings and
''' transfer destination, then the rules they rest on.
''' </summary>
Public Class ScreenTests
    Implements IDisposable

    ''' <summary>
    ''' Holds only the first failure caught inside a dialog callback. 確認 rethrows it on the test's
    ''' own thread.
    ''' </summary>
    Private 例外 As ExceptionDispatchInfo
    ''' <summary>
    ''' Counts SettingsSaving events. A test resets it just before the action whose saves it checks.
    ''' </summary>
    Private 保存回数 As Integer

    Public Sub New()
        設定初期化()
        ' The default settings object is shared across test instances. The handler is therefore
        ' added per instance and removed in Dispose, so counts do not leak between tests.
        AddHandler GAview.My.MySettings.Default.SettingsSaving, AddressOf 保存された
    End Sub

    ''' <summary>
    ''' Closes whatever a test left open, the viewer included.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        RemoveHandler GAview.My.MySettings.Default.SettingsSaving, AddressOf 保存された
        ' ToList takes a copy first, because closing a form removes it from Application.OpenForms
        ' during the loop.
        For Each f In Application.OpenForms.Cast(Of Form).ToList
            f.Close()
        Next
        待つ()
    End Sub

    Private Sub 保存された(sender As Object, e As ComponentModel.CancelEventArgs)
        保存回数 += 1
    End Sub

    ''' <summary>
    ''' Runs 操作 on the modal dialog T once it opens and closes it; a failed assertion inside is
    ''' rethrown by 確認 after the dialog has returned.
    ''' </summary>
    Private Sub 閉じる操作(Of T As Form)(操作 As Action(Of T))
        ダイアログ操作(Of T)(Sub(f)
                              ' An exception thrown here would reach the message loop, where
                              ' TestHelper's ThreadException handler only writes it out. It is
                              ' caught and kept so that the test still fails.
                              Try
                                  操作(f)
                              Catch ex As Exception
                                  If 例外 Is Nothing Then 例外 = ExceptionDispatchInfo.Capture(ex)
                              End Try
                              ' The dialog is closed only if 操作 left DialogResult at None. An
                              ' action that set a result has already ended the dialog.
                              If f.DialogResult = DialogResult.None Then f.Close()
                          End Sub)
    End Sub

    Private Sub 確認()
        ' ExceptionDispatchInfo.Throw keeps the original stack trace of the failed assertion.
        If 例外 IsNot Nothing Then 例外.Throw()
    End Sub

    Private Function 開いた(Of T As Form)() As T
        ' Last picks the most recently opened form of type T when earlier ones are still listed.
        Return Application.OpenForms.OfType(Of T).Last
    End Function

    Private Function 項目(c As ComboBox) As String()
        Return c.Items.Cast(Of Object).Select(Function(o) o.ToString).ToArray
    End Function

    Private Function 画面位置(c As Control) As Rectangle
        ' Takes the screen position of the control's origin, so rectangles from controls on
        ' different forms can be compared.
        Return New Rectangle(c.PointToScreen(Point.Empty), c.Size)
    End Function

    ''' <summary>
    ''' A 300×200 white png with a red block from (左, 上) to the far corner or to (右, 下).
    ''' </summary>
    Private Function 額縁画像(左 As Integer, 上 As Integer, 右 As Integer, 下 As Integer) As String
        Dim p = Path.Combine(画像フォルダ(), "f.png")
        Using bmp As New Bitmap(300, 200), g = Graphics.FromImage(bmp)
            g.Clear(Color.White)
            ' The block's size is 右 - 左 by 下 - 上. For example, (40, 30, 260, 170) gives a 220×140
            ' block with 40-px white sides and 30-px white top and bottom; passing 300 and 200
            ' runs it to the far corner.
            g.FillRectangle(Brushes.Red, 左, 上, 右 - 左, 下 - 上)
            bmp.Save(p, Imaging.ImageFormat.Png)
        End Using
        Return p
    End Function

    Private Function 切取り(v As Form画像表示) As Form切取り
        v.CmdRtn("切取り")
        待つ(400)
        Return 開いた(Of Form切取り)()
    End Function

    ' ---- Every screen opens and finds its combo items ----

    <Fact>
    Public Sub 画面_各画面が開きコンボの項目を見つける()
        Dim dir = 画像フォルダ("a.jpg")
        ' With the destination set to dir, the parent-folder button lists dir among the folders.
        GAview.My.MySettings.Default.転送先フォルダ = dir
        Dim v = 表示(Path.Combine(dir, "a.jpg"))

        閉じる操作(Of Form転送先指定)(Sub(f)
                                      f.Button親フォルダ.PerformClick()
                                      Assert.Contains(dir, 項目(f.ComboBox転送先フォルダ))
                                  End Sub)
        v.CmdRtn("転送先指定")
        確認()

        Dim c = 切取り(v)
        Dim si = 開いた(Of FormSizeInput)()
        Assert.Contains("16/9", 項目(si.ComboBox横縦率表記))
        閉じる操作(Of Form切取縦横率)(Sub(f) Assert.Contains("16/9", f.TextBox2.Text))
        si.CheckBox横縦率固定.Checked = True
        si.Button比率登録.PerformClick()
        確認()

        閉じる操作(Of クリップボードコピー情報指定)(Sub(f)
                                              Assert.Equal({"%値", "比率", "ピクセル値"}, 項目(f.ComboBox値種別))
                                              Assert.Equal({"0", "1", "2"}, 項目(f.ComboBox小数点以下))
                                              Assert.Contains("[X],[Y],[XL],[YL]", 項目(f.ComboBox_クリップ情報指定))
                                              閉じる操作(Of Formクリップ指定選択リスト)(Sub(g) Assert.Contains("[X],[Y]", g.TextBox1.Text))
                                              f.Button選択リスト.PerformClick()
                                          End Sub)
        キー(c, Keys.T)
        確認()
        c.Close()
        待つ()

        v.CmdRtn("情報")
        Assert.Equal("a.jpg", 開いた(Of Form画像情報)().TextBoxFileName.Text)
        開いた(Of Form画像情報)().Close()
        待つ()

        v.CmdRtn("座標取得")
        Dim p = 開いた(Of Form画像内座標取得)()
        Assert.Equal(7, p.ComboBox書式.Items.Count)
        Assert.Equal({"CRLF", "Space", "Tab", ",", ";"}, 項目(p.ComboBoxポイント区切))
        Assert.Equal({"Space", "Tab", ",", ";"}, 項目(p.ComboBoxXY区切))
        p.Close()
        待つ()

        閉じる操作(Of Form表示設定)(Sub(f)
                                    Assert.Equal({"50", "60", "70", "80", "90", "100", "150", "200"}, 項目(f.ComboBox拡大対象率))
                                    Assert.Equal({"1", "1.5", "2", "3", "4"}, 項目(f.ComboBox拡大限度))
                                    Assert.Equal(8, f.ComboBox縮小対象横幅.Items.Count)
                                    Assert.Equal(8, f.ComboBox縮小対象縦幅.Items.Count)
                                    Assert.Equal({"デスクトップ", "スタートアップ", "ピクチャ"}, 項目(f.ComboBoxショートカットを作成する場所))
                                    閉じる操作(Of Form共通設定)(Sub(g) Assert.Equal(400D, g.NumericUpDown最低限辺長.Value))
                                    f.Button共通設定.PerformClick()
                                End Sub)
        v.CmdRtn("表示設定")
        確認()

        v.CmdRtn("保存")
        待つ()
        Dim s = 開いた(Of Form画像保存)()
        s.ButtonFile名連番.PerformClick()
        待つ()
        Dim fn = 開いた(Of Form_File名連番指示)()
        Assert.Contains("yyyy-MM-dd", 項目(fn.combo書式))
        ' After the settings reset, the numbering starts at 1.
        Assert.Equal(連番format(1), s.TextBoxファイル名.Text)
        閉じる操作(Of Form_TextBox)(Sub(t) Assert.Equal(GAview.My.MySettings.Default.fh書式list, t.TextBox1.Text))
        fn.Button書式.PerformClick()
        確認()
    End Sub

    ' ---- The viewer's commands ----

    <Fact>
    Public Sub 切取り_前回の大きさで開き動かし大きさを変え内に収め正方形と額縁除去でコピーする()
        With GAview.My.MySettings.Default
            ' A 224×174 frame gives a 200×150 picture area. With 内部限定 off, the frame may leave the
            ' picture.
            .切取枠X = 224 : .切取枠Y = 174 : .内部限定 = False
        End With
        ' A red block with white margins of 40 px left and right and 30 px top and bottom.
        Dim v = 表示(額縁画像(40, 30, 260, 170))
        Dim c = 切取り(v)
        Dim si = 開いた(Of FormSizeInput)()
        Assert.Equal(New Size(200, 150), c.PictureBox1.Size)
        ' The size-input window opens against the viewer's right edge.
        Assert.Equal(v.Right, si.Left)
        Dim p = c.Location
        キー(c, Keys.Right)
        キー(c, Keys.Down)
        ' Plain arrow keys move the crop window by one pixel.
        Assert.Equal(p + New Size(1, 1), c.Location)
        キー(c, Keys.Control Or Keys.Right)
        キー(c, Keys.Control Or Keys.Up)
        ' Ctrl+Right widens by 1 and Ctrl+Up shortens by 1, so 200×150 becomes 201×149; the width
        ' box follows.
        Assert.Equal(New Size(201, 149), c.PictureBox1.Size)
        Assert.Equal(201D, si.n_width.Value)
        ' An arrow key in a box's text steps it once, and stops at the box's limits.
        For Each 箱 In {si.n_width, si.n_height}
            Dim 文字欄 = 箱.Controls.OfType(Of TextBox).First, 元 = 箱.Value
            箱.Value = 箱.Maximum - 2
            キー(文字欄, Keys.Up)
            Assert.Equal(箱.Maximum - 1, 箱.Value)
            キー(文字欄, Keys.Up)
            キー(文字欄, Keys.Up)
            Assert.Equal(箱.Maximum, 箱.Value)
            箱.Value = 元
        Next

        si.CheckBox横縦率固定.Checked = True
        si.ComboBox横縦率表記.SelectedItem = "2"
        待つ(400)
        ' With ratio 2 fixed, the height 149 is kept and the width becomes 2 × 149 = 298.
        Assert.Equal(New Size(298, 149), c.PictureBox1.Size)
        si.n_height.Focus()
        si.n_height.Value = 100
        待つ(400)
        ' With the ratio fixed, a height of 100 gives a width of 200.
        Assert.Equal(New Size(200, 100), c.PictureBox1.Size)
        発生(c, "OnMouseEnter", EventArgs.Empty)

        ' The frame is moved 50 px up and left of the viewer, partly outside it. A turns 内部限定 on
        ' and pulls the frame inside the picture.
        c.Location = v.Location - New Size(50, 50)
        キー(c, Keys.A)
        Assert.True(GAview.My.MySettings.Default.内部限定)
        Assert.True(画面位置(v.PictureBox1).Contains(画面位置(c.PictureBox1)))

        キー(c, Keys.D)
        ' D makes a square with side 200, the picture's shorter side, and centres it across: (300
        ' - 200) / 2 = 50.
        Assert.Equal(New Rectangle(画面位置(v.PictureBox1).Location + New Size(50, 0), New Size(200, 200)), 画面位置(c.PictureBox1))
        キー(c, Keys.E)
        ' The square spans x 50–250, inside the red block's 40–260, so its sides stay. Its white
        ' rows 0–30 and 170–200 are cut, which gives (50, 30) and 200×140.
        Assert.Equal(New Rectangle(画面位置(v.PictureBox1).Location + New Size(50, 30), New Size(200, 140)), 画面位置(c.PictureBox1))
        ' Under Mono a borderless form with ShowIcon False counts a 3-px frame, so ClientSize is 6 px
        ' under Size. The next frame opens that wide; D left the ratio fixed, so its height follows.
        Dim 大きさ = c.ClientSize
        キー(c, Keys.W)
        待つ()
        ' W stores the frame's client size as the size of the next frame.
        Assert.Equal(大きさ, New Size(GAview.My.MySettings.Default.切取枠X, GAview.My.MySettings.Default.切取枠Y))
        Assert.Equal(大きさ.Width, 切取り(v).Width)
    End Sub

    <Fact>
    Public Sub 座標取得_クリックを書式で写し一覧にし全コピーとクリアができ閉じると保存する()
        Dim dir = 画像フォルダ("a.jpg")
        ' Enlargement up to 2 shows the 300×200 picture at 600×400. A click at (60, 80) is
        ' therefore 10% and 20%, and (300, 200) is pixel (150, 100).
        Dim v = 表示(Path.Combine(dir, "a.jpg"), "/拡大指示=True", "/拡大限度=2")
        v.CmdRtn("座標取得")
        待つ()
        Dim f = 開いた(Of Form画像内座標取得)()
        Dim クリック = Sub(x As Integer, y As Integer) 発生(v.PictureBox1, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, x, y, 0))
        クリック(60, 80)
        Assert.Equal("10% 20%", Clipboard.GetText())
        f.RadioButtonピクセル.Checked = True
        f.ComboBoxXY区切.Text = ","
        クリック(300, 200)
        Assert.Equal("150,100", Clipboard.GetText())
        Assert.Equal({"10% 20%", "150,100"}, f.ListBox座標履歴.Items.Cast(Of String))
        Assert.Equal("2", f.Label件数.Text)
        f.Button全コピー.PerformClick()
        ' Copy All writes each entry followed by CRLF.
        Assert.Equal("10% 20%" & vbCrLf & "150,100" & vbCrLf, Clipboard.GetText())
        f.Buttonクリア.PerformClick()
        Assert.Empty(f.ListBox座標履歴.Items)
        保存回数 = 0
        f.Close()
        待つ()
        ' Closing also ends point mode in the viewer and stores the pixel choice as szパーセント False.
        Assert.False(v.Point取得mode)
        Assert.Equal(1, 保存回数)
        Assert.False(GAview.My.MySettings.Default.szパーセント)
    End Sub

    <Fact>
    Public Sub 表示設定_各項目が表示を変え閉じるとサブフォルダとスライドショーが効く()
        Dim dir = 画像フォルダ("a.jpg")
        Directory.CreateDirectory(Path.Combine(dir, "sub"))
        画像作成(Path.Combine(dir, "sub", "s.jpg"), 50, 50, Color.Red)
        Dim v = 表示(Path.Combine(dir, "a.jpg"), "/拡大指示=True", "/拡大限度=2")
        ' Enlargement up to 2 doubles the 300×200 picture.
        Assert.Equal(2.0, v.表示率)
        閉じる操作(Of Form表示設定)(Sub(f)
                                    f.CheckBox拡大指示.Checked = False
                                    ' Settings take effect while the dialog is still open:
                                    ' unticking enlargement shows the picture at 300×200 at once.
                                    Assert.Equal(New Size(300, 200), v.PictureBox1.Size)
                                    f.NumericUpDown枠幅.Focus()
                                    f.NumericUpDown枠幅.Value = 20
                                    ' A frame width of 20 moves the picture to (20, 20).
                                    Assert.Equal(New Point(20, 20), v.PictureBox1.Location)
                                    f.CheckBoxサブフォルダも巡回する.Checked = True
                                    f.CheckBoxスライドショー.Checked = True
                                    ' With minutes at 0, the assertion below expects a 1-second
                                    ' slide interval.
                                    f.NumericUpDown分.Value = 0
                                    閉じる操作(Of Form共通設定)(Sub(g)
                                                                g.PictureBoxアクティブ枠色.BackColor = Color.Red
                                                                g.NumericUpDown最低限辺長.Value = 100
                                                                g.Chekboxマウスホイールで画像変更.Checked = True
                                                            End Sub)
                                    f.Button共通設定.PerformClick()
                                End Sub)
        v.CmdRtn("表示設定")
        確認()
        With GAview.My.MySettings.Default
            Assert.Equal(Color.Red.ToArgb, .アクティブ枠色.ToArgb)
            Assert.Equal(100D, .最低限辺長)
            Assert.True(.マウスホイールで画像変更)
        End With
        Assert.Equal(1, v.SE.スライド秒)
        待つ(1300)
        Assert.Equal(Path.Combine(dir, "sub", "s.jpg"), v.画像_path)
    End Sub

    <Fact>
    Public Sub 転送先指定_親フォルダへ辿り移動を選びOKで保存し転送がそれを使う()
        ' The source folder holds a.jpg and b.jpg. The destination parent holds folders x and y.
        Dim dir = 画像フォルダ("a.jpg", "b.jpg")
        Dim 先 = 画像フォルダ()
        Dim x = Path.Combine(先, "x"), y = Path.Combine(先, "y")
        Directory.CreateDirectory(x)
        Directory.CreateDirectory(y)
        GAview.My.MySettings.Default.転送先フォルダ = x
        Dim v = 表示(Path.Combine(dir, "a.jpg"))
        保存回数 = 0
        閉じる操作(Of Form転送先指定)(Sub(f)
                                      Assert.True(f.RadioButton複写.Checked)
                                      f.Button親フォルダ.PerformClick()
                                      Assert.Equal(先, f.ComboBox転送先フォルダ.Text)
                                      ' The first three items are the ancestors: the empty entry,
                                      ' the root and the temp folder. The rest are sorted because
                                      ' the order of child folders is not fixed.
                                      Assert.Equal({先, x, y}, 項目(f.ComboBox転送先フォルダ).Skip(3).OrderBy(Function(s) s))
                                      f.ComboBox転送先フォルダ.SelectedItem = y
                                      f.RadioButton移動.Checked = True
                                      f.ButtonOK.PerformClick()
                                  End Sub)
        v.CmdRtn("転送先指定")
        確認()
        ' OK saves the settings exactly once.
        Assert.Equal(1, 保存回数)
        Assert.Equal(y, GAview.My.MySettings.Default.転送先フォルダ)
        Assert.False(GAview.My.MySettings.Default.転送複写mode)
        v.CmdRtn("転送")
        Assert.True(File.Exists(Path.Combine(y, "a.jpg")))
        ' In move mode the file leaves the source folder, and the viewer goes on to b.jpg.
        Assert.False(File.Exists(Path.Combine(dir, "a.jpg")))
        Assert.Equal("b.jpg", Path.GetFileName(v.画像_path))
    End Sub

    ' ---- Rules ----

    <Fact>
    Public Sub 配置情報COPY_画像画素で値種別と小数点以下に従う()
        Dim dir = 画像フォルダ("a.jpg")
        Dim v = 表示(Path.Combine(dir, "a.jpg"), "/拡大指示=True", "/拡大限度=2")
        GAview.My.MySettings.Default.cs配置情報COPY = True
        ' The picture is shown at 600×400. D's square is 400×400 on screen, but the copied values
        ' are in picture pixels: 50, 0, 200, 200.
        Dim c = 切取り(v)
        キー(c, Keys.D)
        For Each t In {({"ピクセル値", "0", "[X],[Y],[XL],[YL]", "50,0,200,200"}),
                       ({"%値", "1", "left:[X]%;top:[Y]%;width:[XL]%;height:[YL]%;", "left:16.7%;top:0.0%;width:66.7%;height:100.0%;"}),
                       ({"比率", "2", "[X] [Y] [XL] [YL]", "0.17 0.00 0.67 1.00"})}
            With GAview.My.MySettings.Default
                .cs値種別 = t(0) : .cs小数点以下 = t(1) : .csクリップ情報指定 = t(2)
            End With
            キー(c, Keys.C)
            ' The percent form gives 50/300 = 16.7% and 200/300 = 66.7%. The ratio form gives 0.17
            ' and 0.67, at the decimals chosen.
            Assert.Equal(t(3), Clipboard.GetText())
        Next
    End Sub

    <Fact>
    Public Sub 単色額縁排除_変化の無い辺は残し表示率で換算する()
        ' A frame larger than the shown picture. A then fits it to the picture exactly.
        GAview.My.MySettings.Default.切取枠X = 1000
        GAview.My.MySettings.Default.切取枠Y = 1000
        GAview.My.MySettings.Default.内部限定 = False
        Dim v = 表示(額縁画像(40, 30, 300, 200), "/拡大指示=True", "/拡大限度=2")
        Dim c = 切取り(v)
        キー(c, Keys.A)
        Assert.Equal(画面位置(v.PictureBox1), 画面位置(c.PictureBox1))
        キー(c, Keys.E)
        ' The shown rate is 2, so the 40-px and 30-px white margins become 80 and 60. The red
        ' right and bottom edges stay, which gives (300 - 40) × 2 = 520 by (200 - 30) × 2 = 340.
        Assert.Equal(New Rectangle(画面位置(v.PictureBox1).Location + New Size(80, 60), New Size(520, 340)), 画面位置(c.PictureBox1))
        ' The size boxes show the new size, so the next edit in them keeps it.
        Dim si = 開いた(Of FormSizeInput)()
        Assert.Equal({520D, 340D}, {si.n_width.Value, si.n_height.Value})
    End Sub

    <Fact>
    Public Sub サイズ限定_横縦率固定は大きく変えた辺を保ち溢れれば縮める()
        With GAview.My.MySettings.Default
            ' A 700×700 frame with ratio 2 fixed. A limits it to the 300-px width, and the height
            ' follows at 150.
            .横縦率固定 = True : .横縦率表記 = "2" : .内部限定 = False : .切取枠X = 700 : .切取枠Y = 700
        End With
        Dim dir = 画像フォルダ("a.jpg")
        Dim v = 表示(Path.Combine(dir, "a.jpg"))
        Dim c = 切取り(v)
        キー(c, Keys.A)
        Assert.Equal(New Size(300, 150), c.PictureBox1.Size)
        c.Close()
        待つ()
        With GAview.My.MySettings.Default
            .横縦率表記 = "3/4" : .切取枠X = 274 : .切取枠Y = 174
        End With
        c = 切取り(v)
        発生(c, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
        For i = 1 To 3
            キー(c, Keys.Control Or Keys.Right)
        Next
        発生(c, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
        ' Three Ctrl+Right presses between mouse down and up end at 150×200: a 3/4 width-to-height
        ' shape no taller than the 200-px picture.
        Assert.Equal(New Size(150, 200), c.PictureBox1.Size)
    End Sub

    <Fact>
    Public Sub 連番format_数字で始まる書式は番号_他は日時の書式()
        ' A format starting with a digit pads the number and wraps it in the prefix and suffix: 7
        ' with "000" gives a007b.
        Assert.Equal("a007b", 連番format(7, "000", "a", "b"))
        ' A format starting with a letter gives today's date, with the 000 part holding the
        ' number: 12 gives 012.
        Assert.Equal(Now.ToString("yyyy-MM-dd") & " 012", 連番format(12, "yyyy-MM-dd 000", "", ""))
        GAview.My.MySettings.Default.fh書式 = "00"
        GAview.My.MySettings.Default.fh接頭 = "p"
        ' The one-argument form reads the format and prefix from the settings: 3 gives p03.
        Assert.Equal("p03", 連番format(3))
    End Sub

    <Fact>
    Public Sub 計算_式を計算し注釈を除き誤りはエラー値()
        ' Text after ' is dropped, so 2*3'note gives 6. An expression that cannot be computed
        ' returns the error value, which is 1 unless the second argument gives another.
        Assert.Equal(6.0, 計算("2*3'note"))
        Assert.Equal(16 / 9, 計算("16/9"), 10)
        Assert.Equal(1.0, 計算("abc"))
        Assert.Equal(-1.0, 計算("", -1))
    End Sub

    <Fact>
    Public Sub MyFileNameComparer_点が先で数字は数の順()
        Dim names As New List(Of String) From {"a10.jpg", "a2.jpg", "a1.jpg", "a-b.jpg", "a.jpg", "a01.jpg", "b.jpg"}
        names.Sort(New MyFileNameComparer)
        ' A name with nothing after its letters comes first. Digit runs sort by value, so a2 comes
        ' before a10, and a01 before a1.
        Assert.Equal({"a.jpg", "a-b.jpg", "a01.jpg", "a1.jpg", "a2.jpg", "a10.jpg", "b.jpg"}, names)
    End Sub

    <Fact>
    Public Sub Class_FolderCombo_祖先と自身と隠しでない子を並べ読めなければ前の一覧を残す()
        Dim dir = 画像フォルダ()
        ' ".h" starts with a dot, which .NET on Unix reports as hidden, so only a and b are listed
        ' as children.
        For Each d In {"b", "a", ".h"}
            Directory.CreateDirectory(Path.Combine(dir, d))
        Next
        Using cb As New ComboBox, bt As New Button
            Dim fc As New Class_FolderCombo(cb, bt)
            fc.SetPath(dir)
            Dim 祖先 = {"", "/", Path.GetDirectoryName(dir)}
            ' The first four items are the empty entry, the root, the temp folder and the folder
            ' itself.
            Assert.Equal(祖先.Concat({dir}), 項目(cb).Take(4))
            Assert.Equal({Path.Combine(dir, "a"), Path.Combine(dir, "b")}, 項目(cb).Skip(4).OrderBy(Function(s) s))
            fc.SetPath(Path.Combine(dir, "無い"))
            ' A folder that cannot be read keeps the previous six items, yet GetPath returns the
            ' new path.
            Assert.Equal(6, cb.Items.Count)
            Assert.Equal(Path.Combine(dir, "無い"), fc.GetPath())
            fc.SetPath(Path.Combine(dir, "a"))
            発生(bt, "OnClick", EventArgs.Empty)
            Assert.Equal(dir, fc.GetPath())
        End Using
    End Sub
End Class
