''' <summary>
''' Exercises the picture viewer form end to end by starting it with command-line style arguments,
''' sending it keys, drops, wheel turns, commands and timer ticks, then checking the shown path,
''' control sizes and saved settings. Every test shares GAview.My.MySettings.Default, setting values
''' before the action that reads them and checking afterwards what closing or Ctrl+W writes back.
''' xUnit builds a new instance for each test, so the constructor resets the settings before every
''' one.
''' </summary>
Public Class ViewerTests
    Public Sub New()
        設定初期化()
    End Sub

    <Fact>
    Public Sub 起動_引値の画像をその設定で表示する()
        Dim dir = 画像フォルダ("a.jpg")
        Dim 作成数 As Integer
        ' 作成数 comes back holding the number of windows created during start-up.
        Dim f = 起動(作成数, Path.Combine(dir, "a.jpg"), "/枠幅=5", "/中心位置=400,300", "/タスクバー=False")
        Assert.Equal(Path.Combine(dir, "a.jpg"), f.画像_path)
        Assert.Equal(New Size(300, 200), f.PictureBox1.Size)
        Assert.NotNull(f.PictureBox1.Image)
        ' Client size is the picture plus 枠幅 on each side: 300+2×5 by 200+2×5.
        Assert.Equal(New Size(310, 210), f.ClientSize)
        Assert.Equal(New Point(400, 300), f.GetWindowの中心位置())
        Assert.False(f.ShowInTaskbar)
        ' ShowInTaskbar changed after the window exists makes a second one and leaves the first on the screen.
        Assert.Equal(1, 作成数)
        f.Close()
    End Sub

    <Fact>
    Public Sub 起動_画像なしは最低限辺長の空の枠()
        Dim f = 表示("")
        Assert.Null(f.PictureBox1.Image)
        Assert.Equal(New Size(400, 400), f.PictureBox1.Size)
        f.Close()
    End Sub

    <Fact>
    Public Sub ドロップした画像を表示し開始画像にする()
        Dim dir = 画像フォルダ("a.jpg", "b.jpg")
        Dim f = 表示(Path.Combine(dir, "a.jpg"))
        Dim data As New DataObject(DataFormats.FileDrop, New String() {Path.Combine(dir, "b.jpg")})
        Dim e As New DragEventArgs(data, 0, 0, 0, DragDropEffects.Copy, DragDropEffects.None)
        発生(f.PictureBox1, "OnDragEnter", e)
        Assert.Equal(DragDropEffects.Copy, e.Effect)
        発生(f.PictureBox1, "OnDragDrop", e)
        Assert.Equal(Path.Combine(dir, "b.jpg"), f.画像_path)
        f.Close()
        ' Closing saves the dropped picture as 画像path, so the next start opens it.
        Assert.Equal(Path.Combine(dir, "b.jpg"), GAview.My.MySettings.Default.画像path)
    End Sub

    <Fact>
    Public Sub 次と前_名前順で巡回し端で折り返す()
        ' Expected order is p1, p2, p10 with x.txt skipped. From p1, Space goes to p2, then p10,
        ' then wraps back to p1.
        Dim dir = 画像フォルダ("p10.jpg", "p2.jpg", "p1.jpg", "x.txt")
        Dim f = 表示(Path.Combine(dir, "p1.jpg"))
        キー(f, Keys.Space)
        Assert.Equal("p2.jpg", Path.GetFileName(f.画像_path))
        キー(f, Keys.Space)
        キー(f, Keys.Space)
        Assert.Equal("p1.jpg", Path.GetFileName(f.画像_path))
        キー(f, Keys.Shift Or Keys.ShiftKey)
        Assert.Equal("p10.jpg", Path.GetFileName(f.画像_path))
        GAview.My.MySettings.Default.マウスホイールで画像変更 = True
        発生(f, "OnMouseWheel", New MouseEventArgs(MouseButtons.None, 0, 0, 0, -120))
        Assert.Equal("p1.jpg", Path.GetFileName(f.画像_path))
        f.Close()
    End Sub

    <Fact>
    Public Sub サブフォルダも巡回する()
        Dim dir = 画像フォルダ("a.jpg")
        Directory.CreateDirectory(Path.Combine(dir, "sub"))
        画像作成(Path.Combine(dir, "sub", "s.jpg"), 50, 50, Color.Red)
        Dim f = 表示(Path.Combine(dir, "a.jpg"), "/サブフォルダも巡回する=True")
        f.CmdRtn("次")
        ' With subfolder cycling on, the picture in sub comes next after a.jpg.
        Assert.Equal(Path.Combine(dir, "sub", "s.jpg"), f.画像_path)
        f.Close()
    End Sub

    <Fact>
    Public Sub 読めない画像は空の枠で次に進める()
        Dim dir = 画像フォルダ("a.jpg", "c.jpg")
        ' A file with a picture extension but unreadable content still takes part in navigation.
        File.WriteAllText(Path.Combine(dir, "b.jpg"), "not a picture")
        Dim f = 表示(Path.Combine(dir, "b.jpg"))
        Assert.Null(f.PictureBox1.Image)
        f.CmdRtn("次")
        Assert.Equal("c.jpg", Path.GetFileName(f.画像_path))
        Assert.NotNull(f.PictureBox1.Image)
        f.Close()
    End Sub

    <Fact>
    Public Sub スライドショー_スライド秒ごとに次()
        Dim dir = 画像フォルダ("a.jpg", "b.jpg")
        Dim f = 表示(Path.Combine(dir, "a.jpg"), "/スライドショー=True", "/スライド秒=1")
        待つ(1500)
        Assert.Equal("b.jpg", Path.GetFileName(f.画像_path))
        f.Close()
    End Sub

    <Fact>
    Public Sub 表示率_縮小と拡大の規則()
        ' The form is never shown. 表示率計算 is called directly against a 1000×800 area.
        Dim f As New Form画像表示
        Dim area As New Rectangle(0, 0, 1000, 800)
        With f.SE
            .縮小指示 = True : .縮小対象横幅率 = 50 : .縮小対象縦幅率 = 80
            .拡大指示 = True : .拡大対象率 = 100 : .拡大限度 = 2
        End With
        ' 1000 wide on a 500 limit halves, unless the short side would fall below 最低限辺長 (400).
        Assert.Equal(0.5, f.表示率計算(1000, 1000, area))
        ' 2000 wide would give 0.25, but that leaves the short side at 125. The rate is raised to
        ' 400/500 = 0.8.
        Assert.Equal(0.8, f.表示率計算(2000, 500, area), 6)
        ' 600×300 would shrink to 0.83, but its short side is already below 400, so it stays at
        ' 1.0.
        Assert.Equal(1.0, f.表示率計算(600, 300, area))
        ' A picture inside the area grows until it and 枠幅 (8) on each side fill it on its limiting
        ' side, at most 拡大限度 times.
        Assert.Equal(2.0, f.表示率計算(100, 100, area))
        f.SE.縮小指示 = False
        ' With shrinking off, min(984/800, 784/640) = 1.225.
        Assert.Equal(1.225, f.表示率計算(800, 640, area), 6)
        ' 784/790 is below 1, and without shrinking that leaves 1.0.
        Assert.Equal(1.0, f.表示率計算(800, 790, area))
        f.SE.拡大指示 = False
        Assert.Equal(1.0, f.表示率計算(100, 100, area))
        f.Dispose()
    End Sub

    <Fact>
    Public Sub 枠_枠幅と枠色_CtrlWで閉じて設定へ戻す()
        Dim dir = 画像フォルダ("a.jpg")
        Dim f = 表示(Path.Combine(dir, "a.jpg"), "/枠幅=20", "/枠色=Red")
        Assert.Equal(New Point(20, 20), f.PictureBox1.Location)
        Assert.Equal(New Size(340, 240), f.ClientSize)
        Dim c = f.Panel1.BackColor
        ' The panel shows either the frame colour or the active frame colour, depending on whether
        ' the form has focus.
        Assert.True(c = Color.Red OrElse c = GAview.My.MySettings.Default.アクティブ枠色)
        キー(f, Keys.Control Or Keys.W)
        Assert.True(f.IsDisposed)
        Assert.Equal(20D, GAview.My.MySettings.Default.枠幅)
        ' Compared by ARGB because Color equality also compares the named-colour state.
        Assert.Equal(Color.Red.ToArgb, GAview.My.MySettings.Default.枠色.ToArgb)
    End Sub

    <Fact>
    Public Sub 転送_複写と移動()
        Dim dir = 画像フォルダ("a.jpg", "b.jpg")
        Dim 先 = 画像フォルダ()
        GAview.My.MySettings.Default.転送先フォルダ = 先
        Dim f = 表示(Path.Combine(dir, "a.jpg"))
        GAview.My.MySettings.Default.転送複写mode = True
        f.CmdRtn("転送")
        Assert.True(File.Exists(Path.Combine(先, "a.jpg")))
        Assert.True(File.Exists(Path.Combine(dir, "a.jpg")))
        ' The copy is removed so the later move does not find a file already there.
        File.Delete(Path.Combine(先, "a.jpg"))
        GAview.My.MySettings.Default.転送複写mode = False
        f.CmdRtn("転送")
        Assert.False(File.Exists(Path.Combine(dir, "a.jpg")))
        Assert.True(File.Exists(Path.Combine(先, "a.jpg")))
        ' After a move the viewer goes on to the next remaining picture.
        Assert.Equal("b.jpg", Path.GetFileName(f.画像_path))
        f.CmdRtn("次")
        ' With b.jpg the only picture left, next stays on it.
        Assert.Equal("b.jpg", Path.GetFileName(f.画像_path))
        f.Close()
    End Sub

    <Fact>
    Public Sub 引値_ToString引値を読み戻すと全項目が戻る()
        Dim a As New Class設定
        With a
            .画像path = "/tmp/my pics/a.jpg" : .スライドショー = True : .スライド秒 = 7 : .シャッフル = True
            .サブフォルダも巡回する = True : .拡大指示 = False : .拡大対象率 = 75.5 : .拡大限度 = 1.5
            .縮小指示 = True : .縮小対象横幅率 = 60 : .縮小対象縦幅率 = 70 : .タスクバー = True
            .枠色 = Color.FromArgb(1, 2, 3) : .枠幅 = 12 : .背面化 = True : .中心位置 = New Point(-5, 600)
        End With
        ' The argument string is split like a command line: space-delimited, with quotes, so the
        ' path with a space must be quoted.
        Dim p As New FileIO.TextFieldParser(New StringReader(a.ToString引値())) With {.HasFieldsEnclosedInQuotes = True}
        p.SetDelimiters(" ")
        Dim b As New Class設定
        b.引値読込(p.ReadFields())
        ' Every public field is compared, so a field missing from either ToString引値 or 引値読込 fails
        ' here.
        For Each fld In GetType(Class設定).GetFields()
            Assert.Equal(fld.GetValue(a), fld.GetValue(b))
        Next
    End Sub

    <Fact>
    Public Sub 設定保存_読んでいない設定も次の起動へ残す()
        GAview.My.MySettings.Default.Save()
        ' The most recently written user.config under local application data is taken as the one
        ' just saved.
        Dim 保存先 = New DirectoryInfo(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData)).
            GetFiles("user.config", SearchOption.AllDirectories).OrderBy(Function(fi) fi.LastWriteTime).Last.FullName
        Dim xml = File.ReadAllText(保存先)
        Assert.Contains("<value>yyyy-MM-dd 000</value>", xml)
        Assert.Contains("<value>500</value>", xml)
    End Sub
End Class
