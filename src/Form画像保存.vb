Imports System.Drawing.Imaging
Public Class Form画像保存
    Public 切抜きから呼ばれた As Boolean = False
    Public Form_切取り As Form切取り
    Public 処理対象画像path As String = ""
    Public IsClosing As Boolean = False
    Public FormFile名入力補助_isOpen As Boolean = False
    Private 処理対象image As Image
    Private FC As Class_FolderCombo
    Private Fm縮小見本 As Form縮小見本
    Private FmFile名 As Form_File名連番指示
    Private X1ボタンでClose As X1ボタンでClose
    Private 逆設定中 As Boolean = False

    Private Sub Form画像保存_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        X1ボタンでClose = New X1ボタンでClose(Me)
        FC = New Class_FolderCombo(ComboBoxフォルダ, Button親フォルダ)
        ' A folder that does not exist, such as the default "デスクトップ", starts at the desktop.
        Dim folder As String = My.Settings.保存フォルダ
        If Not IO.Directory.Exists(folder) Then
            folder = Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)
        End If
        FC.SetPath(folder)

        ' Filling the lists may clear the bound texts, so they are read first and put back.
        Dim 枠 As String = My.Settings.縮小枠
        Dim 率 As String = My.Settings.縮小率
        ComboListSet(ComboBox縮小枠, My.Settings.縮小枠list)
        ComboListSet(ComboBox縮小率, My.Settings.縮小率list)
        ComboBox縮小枠.Text = 枠
        ComboBox縮小率.Text = 率
        ' 縮小枠型ix: 0 is the ratio, 1 the frame in pixels.
        RadioButton縮小枠.Checked = (My.Settings.縮小枠型ix = 1)
        RadioButton縮小率.Checked = Not RadioButton縮小枠.Checked
    End Sub

    Private Sub Form画像保存_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        If My.Settings.file名補助 Then File名補助Open()
        縮小見本更新()
        Button保存.Select()
    End Sub

    ''' <summary>
    ''' The image is copied, so the caller may dispose its own afterwards.
    ''' </summary>
    Public Sub 処理対象image変更時(img As Image, path As String)
        Dim old As Image = 処理対象image
        処理対象image = New Bitmap(img)
        処理対象画像path = path
        TextBoxファイル名.Text = System.IO.Path.GetFileNameWithoutExtension(path)
        縮小見本更新()
        If old IsNot Nothing Then old.Dispose()
    End Sub

    ''' <summary>
    ''' The frame is the longer side: 240 on a 480×300 picture gives 240×150. The ratio is read with
    ''' 計算, so "1/2" works.
    ''' </summary>
    Private Function 縮小後size() As Size
        Dim sz As Size = 処理対象image.Size
        If CheckBox縮小.Checked Then
            Dim r As Double
            If RadioButton縮小枠.Checked Then
                r = Val(ComboBox縮小枠.Text) / Math.Max(sz.Width, sz.Height)
            Else
                r = 計算(ComboBox縮小率.Text, 1.0)
            End If
            sz = New Size(Math.Max(1, CInt(sz.Width * r)), Math.Max(1, CInt(sz.Height * r)))
        End If
        Return sz
    End Function

    ''' <summary>
    ''' Shows the shrunk size in Form縮小見本 while shrinking is on; runs only once this form is shown.
    ''' </summary>
    Private Sub 縮小見本更新()
        If Not CanFocus OrElse 逆設定中 OrElse IsClosing Then Exit Sub
        If CheckBox縮小.Checked Then
            Dim 新規 As Boolean = (Fm縮小見本 Is Nothing)
            If 新規 Then
                Fm縮小見本 = New Form縮小見本
                Fm縮小見本.Fm画像保存 = Me
                AddOwnedForm(Fm縮小見本)
            End If
            ' Sized before it is shown and focus given back: the sample reports its size back only
            ' when it has focus, that is when the user resizes it.
            Fm縮小見本.PictureBox1.Image = 処理対象image
            Fm縮小見本.サイズ指定(縮小後size())
            If 新規 Then
                新Formを右横に配置(Me, Fm縮小見本)
                Fm縮小見本.Show()
                Activate()
            End If
        Else
            縮小見本Close()
        End If
    End Sub

    Private Sub 縮小見本Close()
        If Fm縮小見本 IsNot Nothing Then
            Fm縮小見本.Close()
            Fm縮小見本 = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Called when the sample is resized by hand: the frame becomes the longer side, or the ratio
    ''' becomes that side over the picture's longer side.
    ''' </summary>
    Public Sub Fm縮小見本からの逆設定(sz As Size)
        逆設定中 = True
        Dim 長辺 As Integer = Math.Max(sz.Width, sz.Height)
        If RadioButton縮小枠.Checked Then
            ComboBox縮小枠.Text = 長辺.ToString
        Else
            ComboBox縮小率.Text = (長辺 / Math.Max(処理対象image.Width, 処理対象image.Height)).ToString("0.###")
        End If
        逆設定中 = False
    End Sub

    Private Sub 縮小指定_Changed(sender As Object, e As EventArgs) Handles CheckBox縮小.CheckedChanged, RadioButton縮小枠.CheckedChanged, ComboBox縮小枠.TextChanged, ComboBox縮小率.TextChanged
        If RadioButton縮小枠.Checked Then
            My.Settings.縮小枠型ix = 1
        ElseIf RadioButton縮小率.Checked Then
            My.Settings.縮小枠型ix = 0
        End If
        縮小見本更新()
    End Sub

    Private Sub ButtonFile名連番_Click(sender As Object, e As EventArgs) Handles ButtonFile名連番.Click
        File名補助Open()
    End Sub

    Private Sub File名補助Open()
        If FormFile名入力補助_isOpen Then
            FmFile名.Activate()
            Exit Sub
        End If
        My.Settings.file名補助 = True
        FmFile名 = New Form_File名連番指示
        FmFile名.Fm画像保存 = Me
        FormFile名入力補助_isOpen = True
        新Formを左横に配置(Me, FmFile名)
        FmFile名.Show()
    End Sub

    Private Sub Button保存_Click(sender As Object, e As EventArgs) Handles Button保存.Click
        画像保存()
    End Sub

    ''' <summary>
    ''' Writes folder\name+extension. An existing file is kept when 上書確認 is on and the answer is No;
    ''' the form then stays open for another name.
    ''' </summary>
    Private Sub 画像保存()
        Dim ext As String = ComboBox拡張子.Text
        Dim path As String = System.IO.Path.Combine(ComboBoxフォルダ.Text, TextBoxファイル名.Text & ext)
        If CheckBox上書確認.Checked AndAlso IO.File.Exists(path) Then
            If MessageBox.Show(path & vbCrLf & "上書きしますか?", "上書確認", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then
                Exit Sub
            End If
        End If

        Dim bmp As New Bitmap(処理対象image, 縮小後size())
        Try
            Select Case ext.ToLower
                Case ".jpg"
                    Dim ps As New EncoderParameters(1)
                    ps.Param(0) = New EncoderParameter(Encoder.Quality, CLng(Val(TextBox画像品質.Text)))
                    Dim codec = ImageCodecInfo.GetImageEncoders().First(Function(c) c.FormatID = ImageFormat.Jpeg.Guid)
                    bmp.Save(path, codec, ps)
                Case ".gif"
                    透過gif保存(bmp, path, Color.White)
                Case ".png"
                    bmp.Save(path, ImageFormat.Png)
                Case ".bmp"
                    bmp.Save(path, ImageFormat.Bmp)
                Case ".tif"
                    bmp.Save(path, ImageFormat.Tiff)
            End Select
        Catch ex As Exception
            MessageBox.Show(path & vbCrLf & ex.Message, "保存失敗", MessageBoxButtons.OK, MessageBoxIcon.Error)
            bmp.Dispose()
            Exit Sub
        End Try
        bmp.Dispose()
        Close()
    End Sub

    Private Sub Form画像保存_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyData = (Keys.Control Or Keys.W) Then Close()
    End Sub

    ''' <summary>
    ''' IsClosing is set first, so the file-name helper closed here keeps My.Settings.file名補助.
    ''' </summary>
    Private Sub Form画像保存_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        IsClosing = True
        If FormFile名入力補助_isOpen Then FmFile名.Close()
        縮小見本Close()
    End Sub

    Private Sub Form画像保存_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        If 切抜きから呼ばれた Then Form_切取り.保存画面閉じる時()
    End Sub
End Class
