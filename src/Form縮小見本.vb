''' <summary>
''' Shows an image preview in PictureBox1, sized either by サイズ指定 or by the user resizing the form.
''' When the form is resized while focused, it fits the image's aspect ratio into the client area
''' and passes that fitted size back through Fm画像保存.Fm縮小見本からの逆設定, so Fm画像保存 must be set before then.
''' A mouse press on the form or the picture records the cursor's offset from the form's top-left
''' corner. Moving with the left button held then keeps that offset, so the window follows the
''' cursor.
''' </summary>
Public Class Form縮小見本
    Public Fm画像保存 As Form画像保存
    Private 画像_width As Integer = 1
    Private 画像_height As Integer = 1
    Private 枠幅 As Integer = 4
    Private Win内位置 As Point 'Windows内での位置
    '----------------------------------------------------
    Private Sub Form縮小見本_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click

    End Sub

    '----------------------------------------------------
    Private Sub Form縮小見本_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' The fit runs only while the form has focus, so a resize made while it is unfocused keeps
        ' the layout that サイズ指定 set.
        If Me.CanFocus AndAlso Me.Focused Then 'フォームサイズ変更時
            PictureBox1.SizeMode = PictureBoxSizeMode.Zoom
            PictureBox1.Dock = DockStyle.Fill
            Try
                画像_width = PictureBox1.Image.Width
                画像_height = PictureBox1.Image.Height
            Catch ex As Exception
                ' With no image loaded, reading Image.Width throws, and returning here leaves the
                ' stored sizes and Fm画像保存 unchanged.
                Return
            End Try

            Dim sz As Size = ClientSize
            Dim csz As Size = sz
            ' The smaller scale ratio decides the fitted size: for a 400x300 client and an 800x400
            ' image, 0.5 < 0.75, so the height becomes 400*400/800 = 200, giving 400x200.
            If sz.Width / 画像_width < sz.Height / 画像_height Then
                csz.Height = sz.Width * 画像_height / 画像_width
            Else
                csz.Width = sz.Height * 画像_width / 画像_height
            End If
            TitleSet(csz)
            Fm画像保存.Fm縮小見本からの逆設定(csz)
        End If
    End Sub
    Private Sub TitleSet(ByVal siz As Size)
        Dim 拡大率 As Double = Math.Max(siz.Width, siz.Height) / Math.Max(画像_width, 画像_height)
    End Sub
    '----------------------------------------------------
    Private Sub Form縮小見本_ResizeEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ResizeEnd
    End Sub

    '----------------------------------------------------
    '指定した大きさにする。
    Public Sub サイズ指定(ByVal imgSize As System.Drawing.Size)
        PictureBox1.Dock = DockStyle.None
        PictureBox1.SizeMode = PictureBoxSizeMode.StretchImage
        PictureBox1.Size = imgSize
        ' Adds a 枠幅 border on each side, then raises each side to at least 150: a 100x60 image
        ' gives 108x68, then 150x150.
        Dim sz2 = imgSize + New Size(枠幅 * 2, 枠幅 * 2)
        sz2 = New Size(Math.Max(sz2.Width, 150), Math.Max(sz2.Height, 150))

        ClientSize = sz2
        ' Centres the picture in the client area: in the 150x150 example it goes to (25, 45).
        PictureBox1.Location = New Point((sz2.Width - imgSize.Width) * 0.5, _
                                            (sz2.Height - imgSize.Height) * 0.5)
    End Sub
    '--------------------------------------------
    Private Sub PictureBox1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseDown
        WhenMouseDown()
    End Sub

    Private Sub PictureBox1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseUp
    End Sub

    Private Sub PictureBox1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseMove
        WhenMouseMove(e)
    End Sub

    Private Sub Form縮小見本_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        WhenMouseDown()
    End Sub

    Private Sub Form縮小見本_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseUp
    End Sub

    Private Sub Form縮小見本_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove
        WhenMouseMove(e)
    End Sub
    Private Sub WhenMouseDown() 'マウスをクリックするとき
        ' Stores the cursor's offset from the form's top-left corner in screen coordinates, for
        ' use by WhenMouseMove.
        Win内位置 = Cursor.Position - Me.Location
    End Sub
    Private Sub WhenMouseMove(ByVal e As System.Windows.Forms.MouseEventArgs) 'マウスを移動するとき
        If (e.Button And MouseButtons.Left) = MouseButtons.Left Then 'マウスの左ボタンが押されていれば
            ' Subtracting the stored offset keeps the same point of the form under the cursor
            ' while dragging.
            Me.Location = Cursor.Position - Win内位置
        End If
    End Sub
End Class
