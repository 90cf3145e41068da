' Shows a half-transparent frame window that the user moves and resizes over the image shown in
' Form_画像表示 to select a region, then captures it for saving, cropping or copying. PictureBox1 is
' inset by Win枠幅 on every side, and the margin ring around it is the resize grip: hovering there
' stores a direction arrow in 周辺カーソル種類, which Winサイズ変更 applies to the size and location recorded
' at mouse-down. Every size change goes through サイズ表示, which updates the FormSizeInput companion
' when it is open and tracks 横縦率 while the ratio is unlocked. 実体倍率 converts screen pixels into
' source-image pixels. When the 内部限定 setting is on, the frame is clamped inside the displayed
' image and captures read the source image instead of the screen.
Imports System.ComponentModel
Public Class Form切取り
    ''' <summary>
    ''' Must be set before Load runs, because Set実体倍率 reads its 表示率; many methods also read its
    ''' PictureBox1 position, size and image.
    ''' </summary>
    Public Form_画像表示 As Form画像表示
    ''' <summary>
    ''' Idle opacity, so the image below shows through the selection; Cap and 単色額縁排除 restore it
    ''' after a capture.
    ''' </summary>
    Const 半透明度 As Double = 0.5
    Dim FormSizeInput As FormSizeInput
    ''' <summary>
    ''' Set once FormSizeInput is created in 枠サイズ入力指定, and never cleared here; it guards every
    ''' access to FormSizeInput.
    ''' </summary>
    Public isOpenedFormSizeInput As Boolean = False
    Dim Fm保存 As Form画像保存
    ''' <summary>
    ''' True while the save form is open; 画像保存 then re-activates that form instead of making a
    ''' second one, and a mouse-up on the picture closes it.
    ''' </summary>
    Dim 保存中 As Boolean = False
    ''' <summary>
    ''' Margin in pixels between the form edge and PictureBox1 on each side; every window size is
    ''' the picture size plus twice this value.
    ''' </summary>
    Const Win枠幅 As Integer = 12
    Public 横縦率固定 As Boolean = False
    ''' <summary>
    ''' Width divided by height of the selection; it follows the current shape while unlocked and is
    ''' enforced while 横縦率固定 is True.
    ''' </summary>
    Public 横縦率 As Double = 1.0
    ''' <summary>
    ''' Screen-to-image pixel multiplier, 1 / 表示率; a display ratio of 0.5 gives 2.0, so a 100-pixel
    ''' frame covers 200 image pixels.
    ''' </summary>
    Dim 実体倍率 As Double = 1.0
    ''' <summary>
    ''' Fade progress for Timer1 in percent of opacity; it is only incremented, so the fade runs
    ''' once.
    ''' </summary>
    Dim TimerCount As Integer = 0

    ''' <summary>
    ''' The base handler runs first; then 0x20E (WM_MOUSEHWHEEL, horizontal wheel) is handled by
    ''' taking the sign of the WParam high word, and the frame moves one pixel left or right.
    ''' </summary>
    Protected Overrides Sub WndProc(ByRef m As Message)
        MyBase.WndProc(m)
        If m.Msg = &H20E Then
            Dim a As Int64 = m.WParam.ToInt64 / 65536
            If a < 0 Then MoveLeft1()
            If a > 0 Then MoveRight1()
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' 実体倍率 is computed first, so positions reported while the form is laid out are already in
    ''' image pixels.
    ''' </summary>
    Private Sub Form半透明_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Set実体倍率()
        横縦率 = 計算(My.Settings.横縦率表記, 1.0)
        横縦率固定 = My.Settings.横縦率固定

        ' Restores the client size saved by FormClosed.
        ClientSize = New Size(My.Settings.切取枠X, My.Settings.切取枠Y)
        Formをマウス位置に配置(Me, CType(ClientSize.Height * 0.5, Integer))
        PictureBox1配置()
        Cursor = Cursors.SizeAll
        AddHandler PictureBox1.MouseWheel, AddressOf PictureBox1_MouseWheel 'cs < コンストラクタではfmsi.displaysize_changedで無限ループする。
        PictureBox1.Select() 'コントロールにキー操作を集中
    End Sub
    ''' <summary>
    ''' The size companion is opened only after this form is visible, and Activate then takes focus
    ''' back so keys reach the frame.
    ''' </summary>
    Private Sub Form切取り_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        枠サイズ入力指定()
        Activate()
    End Sub

    ''' <summary>
    ''' For example, a 300×200 client area gives a 276×176 picture at (12,12).
    ''' </summary>
    Private Sub PictureBox1配置()
        With PictureBox1
            .Top = Win枠幅
            .Left = Win枠幅
            .Height = ClientSize.Height - Win枠幅 * 2
            .Width = ClientSize.Width - Win枠幅 * 2
        End With
    End Sub

    ''' <summary>
    ''' Screen origin of the displayed image plus p1; p1 is this form's own location converted to
    ''' client coordinates, which is minus the client area's offset inside the window, so Location =
    ''' 基本location() puts the client origin on the image origin.
    ''' </summary>
    Private Function 基本location() As Point
        Dim p1 As Point = PointToClient(Location)
        Return Form_画像表示.PointToScreen(Form_画像表示.PictureBox1.Location) + p1
    End Function
    ''' <summary>
    ''' Persists the lock flag and client size so the next Load restores them.
    ''' </summary>
    Private Sub Form半透明_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        My.Settings.横縦率固定 = 横縦率固定
        My.Settings.切取枠X = ClientSize.Width
        My.Settings.切取枠Y = ClientSize.Height
        Form_画像表示.切取保存Close時() '切取終了
    End Sub
    ''' <summary>
    ''' Crops straight from the source image instead of the screen, so the result has full source
    ''' resolution; with 実体倍率 2, a 100×80 frame yields a 200×160 bitmap.
    ''' </summary>
    Private Sub 画像切取り()
        Opacity = 1.0
        Dim pos1 As Point = 切り取り位置()
        Dim sz1 As Size = New Size(PictureBox1.Width * 実体倍率, PictureBox1.Height * 実体倍率)
        Dim rct As New Rectangle(pos1, sz1)
        Dim bmp As New Bitmap(sz1.Width, sz1.Height)
        Dim rec2 As New Rectangle(0, 0, bmp.Width, bmp.Height)
        Dim g As Graphics = Graphics.FromImage(bmp)
        With Form_画像表示.PictureBox1
            Dim img As Image = .Image '画像の取得
            g.DrawImage(img, rec2, rct, GraphicsUnit.Pixel)
        End With
        PictureBox1.Image = bmp
        g.Dispose()
    End Sub

    ''' <summary>
    ''' Offset of the frame's picture from the image's picture on screen, scaled and rounded to
    ''' image pixels; with an offset of (50,30) and 実体倍率 2 it returns (100,60), and it is negative
    ''' left of or above the image.
    ''' </summary>
    Private Function 切り取り位置() As Point
        Dim pos1 As Point = PointToScreen(PictureBox1.Location)
        Dim pos2 As Point = Form_画像表示.PointToScreen(Form_画像表示.PictureBox1.Location)
        Dim pos0 As Point = pos1 - pos2
        Return New Point(pos0.X * 実体倍率, pos0.Y * 実体倍率)
    End Function

    ''' <summary>
    ''' Must be called whenever the image form's zoom changes, so that crops, copied positions and
    ''' the companion's real-size display stay correct.
    ''' </summary>
    Public Sub Set実体倍率()
        実体倍率 = 1 / Form_画像表示.表示率
        If isOpenedFormSizeInput Then
            FormSizeInput.実体倍率 = 実体倍率
            FormSizeInput.実体表示() 'チャットを避けること
        End If
    End Sub
    ''' <summary>
    ''' In 内部限定 mode this returns right after cropping, with opacity left at 1.0. Otherwise the
    ''' cursor is hidden and the window made fully transparent, and the 200 ms wait lets the screen
    ''' repaint without the frame before the pixels under the picture are copied.
    ''' </summary>
    Private Sub Cap()
        If My.Settings.内部限定 Then 画像切取り() : Exit Sub

        Cursor.Hide()
        Opacity = 0.0
        System.Threading.Thread.Sleep(200)
        Try
            Dim rc As New Rectangle
            rc.Location = PointToScreen(PictureBox1.Location)
            rc.Size = PictureBox1.Size
            Dim ig = CapterImage(rc)
            PictureBox1.Image = ig
        Catch ex As Exception
            MessageBox.Show(ex.Message, " Cap", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Cursor.Show()
        Opacity = 半透明度
    End Sub
    ''' <summary>
    ''' Copies the given screen rectangle into a new bitmap of the same size; the caller owns the
    ''' bitmap.
    ''' </summary>
    Private Function CapterImage(ByVal rc As Rectangle) As Image
        Dim bmp As New Bitmap(rc.Width, rc.Height)
        Dim g As Graphics = Graphics.FromImage(bmp)
        g.CopyFromScreen(rc.X, rc.Y, 0, 0, rc.Size, CopyPixelOperation.SourceCopy)
        g.Dispose()
        Return bmp
    End Function


    ''' <summary>
    ''' Reports the new position in image pixels to the companion's text boxes; errors there are
    ''' swallowed.
    ''' </summary>
    Private Sub Form半透明_Move(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Move
        Dim cp As Point = 切り取り位置()
        If isOpenedFormSizeInput Then
            With FormSizeInput
                Try
                    .TextBox_X.Text = cp.X
                    .TextBox_Y.Text = cp.Y
                Catch ex As Exception
                End Try
            End With
        End If


        ' An empty direction means the move was not a border drag, so any captured image is
        ' dropped and the live view returns; a top or left border resize keeps it.
        If 周辺カーソル種類 = "" Then
            表示初期化()
        End If
    End Sub
    ''' <summary>
    ''' Returns to the idle state: no captured image, half-transparent, above other windows.
    ''' </summary>
    Private Sub 表示初期化()
        PictureBox1.Image = Nothing
        Opacity = 半透明度
        TopMost = True
    End Sub

    Private Sub TimerStart()
    End Sub

    ''' <summary>
    ''' Raises opacity by 0.05 per tick, starting from 0, and stops when it reaches exactly 1.0;
    ''' steps of 5 from 0 always hit 100.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Opacity = TimerCount * 0.01
        If TimerCount = 100 Then
            Timer1.Stop()
            Exit Sub
        End If
        TimerCount += 5
    End Sub

    ''' <summary>
    ''' Cancels any running fade and shows the frame fully opaque.
    ''' </summary>
    Private Sub TimerStop()
        Timer1.Stop()
        Opacity = 1.0
    End Sub

    ''' <summary>
    ''' Point inside the picture where the left button went down; dragging keeps this point under
    ''' the cursor.
    ''' </summary>
    Private DownPoint As Point
    ''' <summary>
    ''' Cursor screen position at mouse-down; it is the base for border resize deltas and the click
    ''' test on release.
    ''' </summary>
    Private DownScPoint As Point
    Private Down時size As Size
    Private Down時winPoint As Point
    '
    Private Sub PictureBox1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseDown
        Select Case (e.Button)
            Case MouseButtons.Left
                DownPoint = New Point(e.X, e.Y)
                DownScPoint = Cursor.Position
            Case MouseButtons.XButton1
                Me.Close()
            Case MouseButtons.Right
                右MenuOpen()

        End Select
    End Sub
    ''' <summary>
    ''' e is relative to the picture, which moves with the form, so adding the offset from the press
    ''' point on each event moves the window by exactly the cursor's travel.
    ''' </summary>
    Private Sub PictureBox1_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseMove
        If (e.Button And MouseButtons.Left) = MouseButtons.Left Then
            Left += (e.X - DownPoint.X)
            Top += (e.Y - DownPoint.Y)
        Else
            Cursor = Cursors.SizeAll
        End If
    End Sub
    ''' <summary>
    ''' A left release close to the press point counts as a click and opens the menu with its 保存
    ''' control under the mouse; a longer drag in 内部限定 mode pulls the frame back inside the image.
    ''' </summary>
    Private Sub PictureBox1_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseUp
        If 保存中 Then
            Fm保存.Close()
        Else
            If e.Button = MouseButtons.Left Then
                If マウス位置が近い(DownScPoint) Then
                    MenuOpen("保存")
                Else
                    If My.Settings.内部限定 Then
                        枠内限定化()
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' One notch is 120 units of delta, and a delta under 60 rounds to 0 and does nothing. Ctrl
    ''' zooms the frame, Shift moves it sideways, and a plain wheel moves it up or down.
    ''' </summary>
    Private Sub PictureBox1_MouseWheel(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Dim n As Integer = e.Delta / 120
        If コントロールが押されている() Then
            Win拡大縮小(n)
        Else
            If シフトキーが押されていいる() Then
                If n > 0 Then MoveLeft1()
                If n < 0 Then MoveRight1()
            Else
                If n > 0 Then MoveUp1()
                If n < 0 Then MoveDown1()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Scales the picture about the frame's centre; for example 200×100 grows to 238×119, and the
    ''' window shifts left by 19 and up by about 9 to stay centred. With the ratio locked, the width
    ''' is recomputed from the scaled height.
    ''' </summary>
    Private Sub Win拡大縮小(n As Integer)
        If n = 0 Then Exit Sub
        Dim ratio As Double
        If n > 0 Then ratio = 1.1892 ' 拡大時の倍率
        If n < 0 Then ratio = 0.8409 ' 縮小時の倍率
        With PictureBox1
            Dim w As Integer = .Width * ratio
            Dim h As Integer = .Height * ratio
            If 横縦率固定 Then
                w = h * 横縦率
            End If
            Dim SizeEx As New Size(w, h)
            Dim Size差 As Size = SizeEx - .Size
            Dim p As New Point(Left - Size差.Width * 0.5, Top - Size差.Height * 0.5)
            Dim rct As New Rectangle(p, SizeEx + New Size(Win枠幅 * 2, Win枠幅 * 2))
            Bounds = rct
            PictureBox1.Size = SizeEx
        End With
        サイズ表示()
    End Sub


    ''' <summary>
    ''' Fires only on the margin ring, because the picture covers the rest of the form; it records
    ''' the base values for Winサイズ変更.
    ''' </summary>
    Private Sub Form半透明_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        DownScPoint = Cursor.Position
        Down時winPoint = Location
        Down時size = Size
    End Sub
    Dim 横変更の方が大きい As Boolean
    Dim 周辺カーソル種類 As String = ""
    ''' <summary>
    ''' Clearing the direction lets Move clear captures again. The dimension that changed more
    ''' decides which side wins when the locked ratio is enforced.
    ''' </summary>
    Private Sub Form半透明_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseUp
        周辺カーソル種類 = ""
        With Down時size
            横変更の方が大きい = (Math.Abs(Width - .Width) > Math.Abs(Height - .Height))
        End With
        If My.Settings.内部限定 Then
            枠内限定化()
        Else
            If 横縦率固定 Then 枠外で横縦率固定の時はサイズ変更する()
        End If
    End Sub

    ''' <summary>
    ''' The direction is only updated while no button is pressed, so it stays fixed for the whole
    ''' drag.
    ''' </summary>
    Private Sub Form半透明_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove
        If (e.Button And MouseButtons.Left) = MouseButtons.Left Then
            Winサイズ変更()
        Else
            カーソル形指定(e.X, e.Y)
        End If
    End Sub

    ''' <summary>
    ''' Works from the mouse-down location and size instead of step by step, so rounding does not
    ''' build up. Dragging ↖ by (10,5) moves the window by (10,5) and shrinks it by (10,5), which
    ''' keeps the bottom-right corner still; an empty direction restores the bounds from mouse-down.
    ''' </summary>
    Private Sub Winサイズ変更()
        Dim diffPoint As Point = Cursor.Position - DownScPoint
        Dim winOffset As New Point(0, 0)
        Dim SzOffset As New Size(0, 0)
        Select Case 周辺カーソル種類
            Case "↖"
                winOffset = diffPoint
                SzOffset = New Size(-diffPoint.X, -diffPoint.Y)
            Case "↑"
                winOffset = New Point(0, diffPoint.Y)
                SzOffset = New Size(0, -diffPoint.Y)
            Case "↗"
                winOffset = New Point(0, diffPoint.Y)
                SzOffset = New Size(diffPoint.X, -diffPoint.Y)
            Case "←"
                winOffset = New Point(diffPoint.X, 0)
                SzOffset = New Size(-diffPoint.X, 0)
            Case "→"
                SzOffset = New Size(diffPoint.X, 0)
            Case "↙"
                winOffset = New Point(diffPoint.X, 0)
                SzOffset = New Size(-diffPoint.X, diffPoint.Y)
            Case "↓"
                SzOffset = New Size(0, diffPoint.Y)
            Case "↘"
                SzOffset = New Size(diffPoint.X, diffPoint.Y)
        End Select
        Me.Location = Down時winPoint + winOffset
        Size = Down時size + SzOffset
        PictureBox1.Size = Size - New Size(Win枠幅 * 2, Win枠幅 * 2)
        サイズ表示()
    End Sub

    ''' <summary>
    ''' Classifies a client point against the picture rectangle into eight sectors; y equal to the
    ''' picture top counts as the top row. In a 300×200 client, (5,50) gives "←" and any point
    ''' inside the picture gives "".
    ''' </summary>
    Private Sub カーソル形指定(x As Integer, y As Integer)
        With PictureBox1
            Dim p1 As Point = .Location
            If y <= p1.Y Then
                If x < p1.X Then
                    周辺カーソル種類 = "↖"
                ElseIf x >= p1.X + .Width Then
                    周辺カーソル種類 = "↗"
                Else
                    周辺カーソル種類 = "↑"
                End If
            ElseIf y >= p1.Y + .Height Then
                If x < p1.X Then
                    周辺カーソル種類 = "↙"
                ElseIf x >= p1.X + .Width Then
                    周辺カーソル種類 = "↘"
                Else
                    周辺カーソル種類 = "↓"
                End If
            Else
                If x < p1.X Then
                    周辺カーソル種類 = "←"
                ElseIf x >= p1.X + .Width Then
                    周辺カーソル種類 = "→"
                Else
                    周辺カーソル種類 = ""
                End If
            End If
        End With
        Select Case 周辺カーソル種類
            Case "↖", "↘"
                Cursor = Cursors.SizeNWSE
            Case "↗", "↙"
                Cursor = Cursors.SizeNESW
            Case "↑", "↓"
                Cursor = Cursors.SizeNS
            Case "←", "→"
                Cursor = Cursors.SizeWE
            Case Else
                Cursor = Cursors.SizeAll
        End Select
    End Sub

    ''' <summary>
    ''' KeyData includes modifiers, so Ctrl+Up does not match plain Up, and Shift alone arrives as
    ''' Shift Or ShiftKey. Any other key name, such as "S", goes to DoCmd, which uses the same
    ''' letters as the menu.
    ''' </summary>
    Private Sub Form半透明_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyData
            Case Keys.Up : MoveUp1()
            Case Keys.Down : MoveDown1()
            Case Keys.Left : MoveLeft1()
            Case Keys.Right : MoveRight1()
            Case Keys.Control Or Keys.W : Me.Close()
            Case Keys.Control Or Keys.Up : SizeChg(0, -1)
            Case Keys.Control Or Keys.Down : SizeChg(0, 1)
            Case Keys.Control Or Keys.Left : SizeChg(-1, 0)
            Case Keys.Control Or Keys.Right : SizeChg(1, 0)
            Case Keys.Control Or Keys.C : コピー()
            Case Keys.Space : Form_画像表示.CmdRtn("次")
            Case Keys.Shift Or Keys.ShiftKey : Form_画像表示.CmdRtn("前")

            Case Else
                Dim cmd As String = e.KeyCode.ToString
                DoCmd(cmd)
        End Select
    End Sub
    Private Sub MoveLeft1()
        MoveRtn(-1, 0)
    End Sub
    Private Sub MoveRight1()
        MoveRtn(1, 0)
    End Sub
    Private Sub MoveUp1()
        MoveRtn(0, -1)
    End Sub
    Private Sub MoveDown1()
        MoveRtn(0, 1)
    End Sub

    Private Sub MoveRtn(x As Object, y As Object)
        Dim diffz As New Size(x, y)
        Location += diffz
    End Sub
    ''' <summary>
    ''' Changes window and picture by the same amount, so the margin stays constant.
    ''' </summary>
    Private Sub SizeChg(x As Object, y As Object)
        Dim diffz As New Size(x, y)
        Size += diffz
        With PictureBox1
            .Size += diffz
        End With
        サイズ表示()
    End Sub


    ''' <summary>
    ''' Takes both key names and menu command names; unknown strings run nothing. Afterwards TopMost
    ''' is always set to the inverse of 内部限定.
    ''' </summary>
    Private Sub DoCmd(cmd As String)
        Select Case cmd
            Case "W", "終了" : Close()
            Case "Q", "説明" : 説明書()
            Case "S", "保存" : 画像保存()
            Case "E", "周辺除去" : 単色額縁排除()
            Case "D", "正方形" : 正方形内接()
            Case "A" : 内部限定変更()
            Case "C", "コピー" : コピー()
            Case "T", "Clip設定" : Clip設定()
        End Select
        TopMost = Not My.Settings.内部限定
    End Sub

    Private Sub 説明書()
        Help("capture")
    End Sub

    ''' <summary>
    ''' Turning the mode on also snaps the frame inside the image at once.
    ''' </summary>
    Private Sub 内部限定変更()
        Dim f As Boolean = Not My.Settings.内部限定
        My.Settings.内部限定 = f
        TopMost = Not f
        If f Then 枠内限定化()
    End Sub

    ''' <summary>
    ''' The command is read after the dialog closes, and the menu is disposed before the command
    ''' runs; DoCmd then decides the final TopMost.
    ''' </summary>
    Public Sub MenuOpen(位置指示 As String)
        TopMost = False 'DialogBoxのウィンドウまで隠れるのを防ぐ
        Dim ff As New Form切取りMenu
        Formをマウス位置に配置(ff, ff.Controls(位置指示))
        ff.ShowDialog()
        Dim cmd As String = ff.Cmd
        ff.Dispose()
        TopMost = True
        DoCmd(cmd)
    End Sub

    ''' <summary>
    ''' Cap runs first, so PictureBox1.Image holds the selection handed to the save form. Owning the
    ''' save form keeps it above this frame, and a second call only brings it forward.
    ''' </summary>
    Private Sub 画像保存()
        If 保存中 = False Then
            Cap()
            Fm保存 = New Form画像保存
            AddOwnedForm(Fm保存)
            保存中 = True
            Formをマウス位置に配置(Fm保存, Fm保存.Button保存)

            TopMost = False
            With Fm保存
                .切抜きから呼ばれた = True
                .Form_切取り = Me
                .処理対象画像path = Form_画像表示.画像_path
                .処理対象image変更時(PictureBox1.Image, Form_画像表示.画像_path)
                .Show()
            End With
        Else
            Fm保存.Activate()
        End If
    End Sub
    ''' <summary>
    ''' Undoes the state set by 画像保存, so a new save can start.
    ''' </summary>
    Public Sub 保存画面閉じる時()
        表示初期化()
        TopMost = True
        保存中 = False
    End Sub
    ''' <summary>
    ''' Fits the largest square inside the displayed image, centred on the longer axis; an 800×600
    ''' image gives a 600 side with dx 100 and dy 0, and the frame is placed so the picture starts
    ''' 100 pixels right of the image origin.
    ''' </summary>
    Private Sub 正方形内接()
        Dim sz As Size = Form_画像表示.PictureBox1.Size
        Dim sz1 As Integer = Math.Min(sz.Width, sz.Height)
        Dim dx As Integer = 0
        Dim dy As Integer = 0
        If sz.Height > sz.Width Then
            dy = (sz.Height - sz.Width) * 0.5
        Else
            dx = (sz.Width - sz.Height) * 0.5
        End If

        Location = 基本location() + New Size(dx - Win枠幅, dy - Win枠幅)
        PictureBox1.Size = New Size(sz1, sz1)
        ClientSize = New Size(sz1 + Win枠幅 * 2, sz1 + Win枠幅 * 2)
        サイズ表示()
        If isOpenedFormSizeInput Then
            FormSizeInput.CheckBox横縦率固定.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Shrinks the selection first, then clamps the picture's screen top-left between the image
    ''' origin pm and pe, the origin plus image size minus picture size. With the image at
    ''' (100,100), size 400×300 and a 100×100 picture at (450,50), it becomes (400,100).
    ''' </summary>
    Private Sub 枠内限定化()
        サイズ限定()
        Dim pm As Point = 基本location()
        Dim wp As Point = PointToScreen(PictureBox1.Location)
        Dim ps As Integer = Math.Max(wp.X, pm.X)
        Dim pt As Integer = Math.Max(wp.Y, pm.Y)

        Dim pe As Point = pm + Form_画像表示.PictureBox1.Size - PictureBox1.Size
        ps = Math.Min(ps, pe.X)
        pt = Math.Min(pt, pe.Y)
        Location = New Point(ps - Win枠幅, pt - Win枠幅)
    End Sub

    ''' <summary>
    ''' Caps each side at the displayed image size. With the ratio locked, the dimension changed
    ''' less is derived from the other and, on overflow, fitted on the other axis: for image
    ''' 400×300, ratio 2 and a height-led 300×250 frame, the width becomes 500 &gt; 400, so the
    ''' result is 400×200.
    ''' </summary>
    Private Sub サイズ限定()
        Dim sz As Size = Form_画像表示.PictureBox1.Size
        Dim sz新 As Size
        With PictureBox1.Size
            sz新.Width = Math.Min(.Width, sz.Width)
            sz新.Height = Math.Min(.Height, sz.Height)
        End With

        If 横縦率固定 Then
            If 横変更の方が大きい Then
                sz新.Height = sz新.Width / 横縦率
                If sz新.Height > sz.Height Then
                    sz新.Height = sz.Height
                    sz新.Width = sz.Height * 横縦率
                End If
            Else
                sz新.Width = sz新.Height * 横縦率
                If sz新.Width > sz.Width Then
                    sz新.Width = sz.Width
                    sz新.Height = sz.Width / 横縦率
                End If
            End If
        End If

        PictureBox1.Size = sz新
        Size = sz新 + New Size(Win枠幅 * 2, Win枠幅 * 2)
        サイズ表示()
    End Sub
    ''' <summary>
    ''' Outside 内部限定 only the ratio is enforced, with no clamping; ratio 1.5 and a width dragged to
    ''' 300 gives a height of 200.
    ''' </summary>
    Private Sub 枠外で横縦率固定の時はサイズ変更する()
        Dim sz As Size = PictureBox1.Size
        If 横変更の方が大きい Then
            sz.Height = sz.Width / 横縦率
        Else
            sz.Width = sz.Height * 横縦率
        End If
        PictureBox1.Size = sz
        Size = sz + New Size(Win枠幅 * 2, Win枠幅 * 2)
    End Sub

    ''' <summary>
    ''' Finds a uniform border by scanning inward from each edge midpoint for the first pixel that
    ''' differs from the edge pixel. k maps captured pixels back to frame pixels: 1 for a screen
    ''' capture, 1/実体倍率 for an internal crop. A 200×100 capture with a 10-pixel frame gives ty 10,
    ''' by 89, lx 10, rx 189, so the frame moves by (10,10) and becomes 180×80.
    ''' </summary>
    Private Sub 単色額縁排除()
        TimerStop()
        Cap()
        With PictureBox1.Image
            Dim cx As Integer = .Width * 0.5
            Dim cy As Integer = .Height * 0.5
            Dim ty As Integer = 色検索(New Point(cx, 0), cy, New Size(0, 1)).Y
            Dim by As Integer = 色検索(New Point(cx, .Height - 1), cy, New Size(0, -1)).Y
            Dim lx As Integer = 色検索(New Point(0, cy), cx, New Size(1, 0)).X
            Dim rx As Integer = 色検索(New Point(.Width - 1, cy), cx, New Size(-1, 0)).X

            Dim k As Double = PictureBox1.Width / PictureBox1.Image.Width
            Dim p As New Point(lx * k, ty * k)
            Dim sz As New Size((rx - lx + 1) * k, (by - ty + 1) * k)
            Location += p
            PictureBox1.Size = sz
            Size = sz + New Size(Win枠幅 * 2, Win枠幅 * 2)
            PictureBox1.Image = Nothing
            サイズ表示()

        End With
        Opacity = 半透明度
    End Sub
    ''' <summary>
    ''' Walks at most 検索距離 steps of aSize from p; if no colour change is found it returns the start,
    ''' so that edge is not trimmed.
    ''' </summary>
    Private Function 色検索(p As Point, 検索距離 As Integer, aSize As Size) As Point
        Dim pold As Point = p
        Dim bmp As Bitmap = PictureBox1.Image
        Dim bc As Color = bmp.GetPixel(p.X, p.Y)
        For I As Integer = 0 To 検索距離 - 1
            p += aSize
            If bc <> bmp.GetPixel(p.X, p.Y) Then
                Return p
            End If
        Next
        Return pold
    End Function

    ''' <summary>
    ''' Creates the companion only once, places it to the right of the image form, and makes this
    ''' form its owner before pushing the current size.
    ''' </summary>
    Private Sub 枠サイズ入力指定()
        表示初期化()
        If isOpenedFormSizeInput = False Then
            FormSizeInput = New FormSizeInput
            isOpenedFormSizeInput = True
        End If

        新Formを右横に配置(Form_画像表示, FormSizeInput)
        With FormSizeInput
            .Owner = Me
            .対象form = Me
            .実体倍率 = Me.実体倍率
            .Show()
        End With
        サイズ表示()
    End Sub
    ''' <summary>
    ''' x and y are the inner selection size; the window gets the margins added.
    ''' </summary>
    Public Sub SizeSet(x As Integer, y As Integer)
        Dim sz1 As New Size(x, y)
        Size = sz1 + New Size(Win枠幅 * 2, Win枠幅 * 2)
        PictureBox1.Size = sz1
    End Sub
    ''' <summary>
    ''' Exceptions from setting the companion's values are ignored. A zero picture height gives an
    ''' Infinity ratio, because / is floating division.
    ''' </summary>
    Private Sub サイズ表示()
        If isOpenedFormSizeInput Then
            With FormSizeInput
                Try
                    .n_width.Value = PictureBox1.Width
                    .n_height.Value = PictureBox1.Height
                    .縦横比率計算表示()
                Catch ex As Exception
                End Try
            End With
        End If
        If 横縦率固定 = False Then
            横縦率 = PictureBox1.Width / PictureBox1.Height()
        End If
    End Sub

    Private Sub PictureBox1_MouseMove_1(sender As Object, e As MouseEventArgs)

    End Sub
    Private Sub 右MenuOpen()
        Dim bs As Point = Cursor.Position
        ' Centres the menu horizontally on the cursor and raises it by half the 保存 item's height.
        bs -= New Size(ContextMenuStrip1.Width * 0.5, ToolStripMenuItem保存.Height * 0.5)
        ContextMenuStrip1.Show(bs)
    End Sub

    ''' <summary>
    ''' Syncs the checkmark with the setting each time the menu opens.
    ''' </summary>
    Private Sub ContextMenuStrip1_Opening(sender As Object, e As CancelEventArgs) Handles ContextMenuStrip1.Opening
        ToolStripMenuItem内部限定.Checked = My.Settings.内部限定
    End Sub

    Private Sub ToolStripMenuItem保存_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem保存.Click
        画像保存()
    End Sub

    Private Sub ToolStripMenuItem正方形内接_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem正方形内接.Click
        正方形内接()
    End Sub

    Private Sub ToolStripMenuItem内部限定_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem内部限定.Click
        内部限定変更()
    End Sub

    Private Sub ToolStripMenuItem周辺除去_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem周辺除去.Click
        単色額縁排除()
    End Sub

    Private Sub ToolStripMenuItem切取作業中止_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem切取作業中止.Click
        Close()
    End Sub

    Private Sub ToolStripMenuItem説明_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem説明.Click
        説明書()
    End Sub

    ''' <summary>
    ''' Gives the frame keyboard focus as soon as the mouse enters, without a click.
    ''' </summary>
    Private Sub Form切取り_MouseEnter(sender As Object, e As EventArgs) Handles Me.MouseEnter
        Focus()
    End Sub

    Private Sub ContextMenuStrip1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ContextMenuStrip1.KeyPress
    End Sub

    ''' <summary>
    ''' A key pressed while the menu is open closes the menu and runs the same command, so letter
    ''' shortcuts also work from the menu.
    ''' </summary>
    Private Sub ContextMenuStrip1_KeyDown(sender As Object, e As KeyEventArgs) Handles ContextMenuStrip1.KeyDown
        Dim cmd As String = e.KeyCode.ToString
        ContextMenuStrip1.Close()
        DoCmd(cmd)
    End Sub
    Private Sub ToolStripMenuItem位置Clip_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItemコピー.Click
        コピー()
    End Sub
    Private Sub コピー()
        If My.Settings.cs配置情報COPY Then
            配置情報COPY()
        Else
            Clip画像Copy()
        End If
    End Sub
    Private Sub Clip画像Copy()
        Cap()
        If PictureBox1.Image IsNot Nothing Then
            ' Passing True keeps the image on the clipboard after the application exits.
            Clipboard.SetDataObject(PictureBox1.Image, True)
        End If
        表示初期化()
    End Sub

    ''' <summary>
    ''' Position and size are in image pixels. Unless the setting is "ピクセル値", they are divided by
    ''' the whole image size, and multiplied by 100 for "%値". With the image shown at 400×300, 実体倍率
    ''' 2, the frame at image (200,150) and a size of 100×75, every value is 25. Decimal places
    ''' apply only to these fractional modes.
    ''' </summary>
    Private Sub 配置情報COPY()
        '配置情報をクリップボードに転送
        Dim rx As Double
        Dim ry As Double
        Dim rw As Double
        Dim rh As Double
        With 切り取り位置()
            rx = .X
            ry = .Y
        End With

        With PictureBox1.Size
            rw = Math.Round(.Width * 実体倍率)
            rh = Math.Round(.Height * 実体倍率)
        End With

        Dim st_precision As String = "0"
        Dim 値種別 As String = My.Settings.cs値種別
        If 値種別 <> "ピクセル値" Then
            With Form_画像表示.PictureBox1.Size
                Dim w As Double = .Width * 実体倍率
                Dim h As Double = .Height * 実体倍率
                rx /= w
                ry /= h
                rw /= w
                rh /= h
                If 値種別 = "%値" Then
                    rx *= 100
                    ry *= 100
                    rw *= 100
                    rh *= 100
                End If
                ' Zero or a non-numeric setting keeps the whole-number format "0".
                Dim pr As Integer = Val(My.Settings.cs小数点以下)
                If pr > 0 Then
                    st_precision = "0." & StrDup(pr, "0"c)
                End If
            End With
        End If

        ' Fills the [X], [Y], [XL] and [YL] placeholders of the user's template; the format "0"
        ' rounds to whole numbers.
        Clipboard.SetText(My.Settings.csクリップ情報指定.Replace("[X]", rx.ToString(st_precision)).Replace("[Y]", ry.ToString(st_precision)).Replace("[XL]", rw.ToString(st_precision)).Replace("[YL]", rh.ToString(st_precision)))
    End Sub

    ''' <summary>
    ''' Opens the dialog for the copy template settings modally and disposes it when closed.
    ''' </summary>
    Private Sub Clip設定()
        Dim ff As New クリップボードコピー情報指定
        ff.ShowDialog()
        ff.Dispose()
    End Sub

    Private Sub ToolStripMenuItem_コピー設定_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_コピー設定.Click
        Clip設定()
    End Sub

End Class
