''' <summary>
''' Displays one picture per window, scaled by 表示率計算 and framed by a Panel1 border of 枠幅, and steps
''' through the pictures held by CFiles. Its options live in SE. Load places the window, starts the
''' slideshow timer and shows the initial picture. Every later change of picture goes through 画像表示,
''' which keeps the window's centre where it was. Menu clicks, keys, the mouse wheel and Timer1 all
''' reach CmdRtn by command text, and closing writes the last shown path and SE back to My.Settings.
''' </summary>
Public Class Form画像表示
    Public SE As New Class設定
    ''' <summary>
    ''' Shown size ÷ picture size.
    ''' </summary>
    Public 表示率 As Double = 1.0
    Public 画像_path As String = ""
    Public 画像_width As Integer
    Public 画像_height As Integer
    Public Fm画像情報isOpen As Boolean = False
    Public Point取得mode As Boolean = False
    Private CFiles As New CFiles
    Private Fm切取り As Form切取り
    Private Fm画像情報 As Form画像情報
    Private Fm座標取得 As Form画像内座標取得
    Private X1ボタンでClose As X1ボタンでClose
    Private Win内位置 As Point

    ''' <summary>
    ''' Form画像内座標取得 hands its request over on close; True saves My.Settings at once.
    ''' </summary>
    Public WriteOnly Property Settings保存要請 As Boolean
        Set(value As Boolean)
            If value Then My.Settings.Save()
        End Set
    End Property

    Private Sub Form画像表示_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        X1ボタンでClose = New X1ボタンでClose(Me)
        PictureBox1.AllowDrop = True
        Panel1.BackColor = SE.枠色
        ' Location is the top-left corner, so half the window size is subtracted from the wanted
        ' centre.
        Location = If(SE.中心位置.IsEmpty, マウス位置のディスプレーの中心(Me), SE.中心位置) - New Size(Width \ 2, Height \ 2)
        If SE.背面化 Then 最背面化(Handle)
        スライドショー設定()
        初期画像表示()
    End Sub

    Private Sub Form画像表示_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        ' The stored start path becomes the picture last shown, not the one the window opened
        ' with.
        SE.画像path = 画像_path
        SE.Settingsへ戻す()
    End Sub

    Public Function GetWindowの中心位置() As Point
        Return Location + New Size(Width \ 2, Height \ 2)
    End Function

    Public Sub 初期画像表示()
        ' A missing file goes straight to the empty frame, and CFiles is not initialised.
        If Not IO.File.Exists(SE.画像path) Then
            画像表示("")
            Exit Sub
        End If
        CFiles.初期化(SE.画像path, SE.サブフォルダも巡回する, SE.シャッフル)
        画像表示(CFiles.画像_path)
    End Sub

    Public Sub ReLoadImage()
        画像表示(画像_path)
    End Sub

    ''' <summary>
    ''' An empty path, or a file System.Drawing cannot decode, leaves an empty frame of 最低限辺長
    ''' square. The file is read into memory so that it is not held open.
    ''' </summary>
    Private Sub 画像表示(path As String)
        ' The centre is taken before resizing, so the new picture opens around the same point.
        Dim 中心 As Point = GetWindowの中心位置()
        Dim img As Image = Nothing
        If path <> "" Then
            Try
                ' Any read or decode failure only beeps; img stays Nothing and the empty frame
                ' follows.
                img = Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(path)))
            Catch ex As Exception
                警戒音()
            End Try
        End If
        画像_path = path
        If img Is Nothing Then
            画像_width = My.Settings.最低限辺長
            画像_height = My.Settings.最低限辺長
        Else
            画像_width = img.Width
            画像_height = img.Height
        End If
        表示率 = 表示率計算(画像_width, 画像_height, Screen.GetWorkingArea(Me))
        ' Sizes are rounded to whole pixels. With 1000×800 at 表示率 0.5 and 枠幅 5, the PictureBox is
        ' 500×400 at (5,5) and the client area is 510×410.
        Dim sz As New Size(画像_width * 表示率, 画像_height * 表示率)
        PictureBox1.Bounds = New Rectangle(SE.枠幅, SE.枠幅, sz.Width, sz.Height)
        ClientSize = sz + New Size(SE.枠幅 * 2, SE.枠幅 * 2)
        Location = 中心 - New Size(Width \ 2, Height \ 2)
        Formを画面内に収める(Me)
        SetPictureBoxImage(PictureBox1, img)
        If Fm画像情報isOpen Then Fm画像情報.Set情報(画像_path)
        ' Open helper forms are told about the new picture.
        If Fm切取り IsNot Nothing Then Fm切取り.Set実体倍率()
    End Sub

    ''' <summary>
    ''' A picture wider or taller than the 縮小 rates of the working area shrinks to fit both, but
    ''' its shorter side stays at least 最低限辺長. Otherwise a picture whose window (the picture and
    ''' 枠幅 on each side) fits inside 拡大対象率 of the area grows to fill it on its limiting side,
    ''' at most 拡大限度 times.
    ''' </summary>
    Public Function 表示率計算(w As Integer, h As Integer, area As Rectangle) As Double
        ' With a 1920×1040 area and both rates at 80, the limits are 1536×832. A 3000×2000 picture
        ' gets min(0.512, 0.416) = 0.416. A 5000×50 picture with 最低限辺長 100 gets a floor of min(1,
        ' 2) = 1, so it is not shrunk at all.
        If SE.縮小指示 AndAlso (w > area.Width * SE.縮小対象横幅率 / 100 OrElse h > area.Height * SE.縮小対象縦幅率 / 100) Then
            Dim r As Double = Math.Min(area.Width * SE.縮小対象横幅率 / 100 / w, area.Height * SE.縮小対象縦幅率 / 100 / h)
            Return Math.Max(r, Math.Min(1.0, My.Settings.最低限辺長 / Math.Min(w, h)))
        End If
        ' With a 1920×1040 area, 拡大対象率 50 and 枠幅 10, the room is 940×500. A 400×200 picture gets
        ' min(2.35, 2.5) = 2.35, which 拡大限度 2 cuts to 2.0.
        Dim 拡大w As Double = area.Width * SE.拡大対象率 / 100 - SE.枠幅 * 2
        Dim 拡大h As Double = area.Height * SE.拡大対象率 / 100 - SE.枠幅 * 2
        If SE.拡大指示 AndAlso w <= 拡大w AndAlso h <= 拡大h Then
            Return Math.Min(Math.Min(拡大w / w, 拡大h / h), SE.拡大限度)
        End If
        Return 1.0
    End Function

    Private Sub スライドショー設定()
        ' Interval is in milliseconds and never below 1000, even when スライド秒 is 0 or negative.
        Timer1.Interval = Math.Max(SE.スライド秒, 1) * 1000
        Timer1.Enabled = SE.スライドショー
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        CmdRtn("次")
    End Sub

    Public Sub CmdRtn(cmd As String)
        Select Case cmd
            Case "次"
                ' While the empty frame is shown, 次 and 前 do nothing.
                If 画像_path <> "" Then 画像表示(CFiles.Next画像_path)
            Case "前"
                If 画像_path <> "" Then 画像表示(CFiles.Back画像_path)
            Case "切取り"
                ' Only one cutting form exists at a time; 切取保存Close時 clears the reference so
                ' another can open.
                If Fm切取り Is Nothing Then
                    Fm切取り = New Form切取り
                    Fm切取り.Form_画像表示 = Me
                    Fm切取り.Show()
                End If
            Case "保存"
                Dim f As New Form画像保存
                ' The save form copies the image, so the PictureBox keeps its own.
                f.処理対象image変更時(PictureBox1.Image, 画像_path)
                f.Show()
            Case "情報"
                If Not Fm画像情報isOpen Then
                    Fm画像情報 = New Form画像情報
                    Fm画像情報.form親 = Me
                    Fm画像情報.Show()
                    Fm画像情報isOpen = True
                End If
                ' The information is refreshed both for a newly opened form and for one already
                ' open.
                Fm画像情報.Set情報(画像_path)
            Case "座標取得"
                Fm座標取得 = New Form画像内座標取得
                Fm座標取得.Form_画像表示 = Me
                Fm座標取得.Show()
            Case "表示設定"
                Dim f As New Form表示設定
                f.Fm画像表示 = Me
                ' The dialog gets this window's own SE, so its edits apply directly. Afterwards
                ' the list, the timer and the picture are refreshed to match.
                f.SE = SE
                f.ShowDialog()
                f.Dispose()
                CFiles.サブフォルダも巡回するのを変更(SE.サブフォルダも巡回する)
                スライドショー設定()
                ReLoadImage()
            Case "転送先指定"
                Dim f As New Form転送先指定
                f.ShowDialog()
                f.Dispose()
            Case "転送"
                転送()
            Case "終了"
                Close()
        End Select
    End Sub

    Public Sub 切取保存Close時()
        Fm切取り = Nothing
    End Sub

    ''' <summary>
    ''' Copies or moves the shown file into 転送先フォルダ as 転送複写mode says; a move drops it from
    ''' the list and shows the next picture.
    ''' </summary>
    Private Sub 転送()
        Try
            Dim 先 As String = IO.Path.Combine(My.Settings.転送先フォルダ, IO.Path.GetFileName(画像_path))
            If My.Settings.転送複写mode Then
                ' Copy and Move do not overwrite, so an existing file of the same name ends in the
                ' Catch.
                IO.File.Copy(画像_path, 先)
            Else
                IO.File.Move(画像_path, 先)
                CFiles.Delete(画像_path)
                画像表示(CFiles.画像_path)
            End If
        Catch ex As Exception
            Beep()
            MessageBox.Show(画像_path & vbCrLf & ex.Message, "転送失敗", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub ContextMenuStrip1_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles ContextMenuStrip1.ItemClicked
        ContextMenuStrip1.Close()
        ' The clicked item's Text is the command, so menu captions must match the Case strings in
        ' CmdRtn.
        CmdRtn(e.ClickedItem.Text)
    End Sub

    Private Sub Form画像表示_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyData
            Case Keys.Space : CmdRtn("次")
            ' This KeyData is what pressing Shift alone produces.
            Case Keys.Shift Or Keys.ShiftKey : CmdRtn("前")
            Case Keys.Control Or Keys.W : Close()
        End Select
    End Sub

    Private Sub Form画像表示_MouseWheel(sender As Object, e As MouseEventArgs) Handles Me.MouseWheel
        ' Turning the wheel toward the user gives a negative Delta, which means the next picture.
        If My.Settings.マウスホイールで画像変更 Then CmdRtn(If(e.Delta < 0, "次", "前"))
    End Sub

    Private Sub PictureBox1_MouseDown(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseDown, Panel1.MouseDown
        If e.Button <> MouseButtons.Left Then Exit Sub
        If Point取得mode AndAlso sender Is PictureBox1 Then
            ' Dividing by 表示率 turns a click into picture pixels. At 0.5, a click at (100,40)
            ' becomes (200,80).
            Fm座標取得.Point追加(e.X / 表示率, e.Y / 表示率)
        Else
            ' The cursor's offset inside the window is kept so MouseMove can drag the window
            ' without jumping.
            Win内位置 = Cursor.Position - Location
        End If
    End Sub

    Private Sub PictureBox1_MouseMove(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseMove, Panel1.MouseMove
        If (e.Button And MouseButtons.Left) = MouseButtons.Left AndAlso Not Point取得mode Then
            Location = Cursor.Position - Win内位置
        End If
    End Sub

    Private Sub Form画像表示_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        ' The active colour marks the focused window; Deactivate puts back this window's own 枠色.
        Panel1.BackColor = My.Settings.アクティブ枠色
    End Sub

    Private Sub Form画像表示_Deactivate(sender As Object, e As EventArgs) Handles Me.Deactivate
        Panel1.BackColor = SE.枠色
    End Sub

    Private Sub Form画像表示_DragEnter(sender As Object, e As DragEventArgs) Handles Me.DragEnter, Panel1.DragEnter, PictureBox1.DragEnter
        DragEnterSub(e)
    End Sub

    Private Sub Form画像表示_DragDrop(sender As Object, e As DragEventArgs) Handles Me.DragDrop, Panel1.DragDrop, PictureBox1.DragDrop
        ' A dropped file replaces the start path, and the list is built again around it.
        SE.画像path = DragDropGetPath(e)
        初期画像表示()
    End Sub
End Class
