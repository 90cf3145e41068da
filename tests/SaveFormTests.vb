Imports System.Drawing.Imaging

''' <summary>
''' The save form, the crop menu and the file-name helper, driven as the user would.
''' </summary>
Public Class SaveFormTests
    ''' <summary>
    ''' xUnit builds a new instance for each test, so each test gets its own temp folder holding a
    ''' generated 300×200 a.png.
    ''' </summary>
    Private ReadOnly dir As String
    Private ReadOnly src As String

    Public Sub New()
        設定初期化()
        dir = 画像フォルダ("a.png")
        src = Path.Combine(dir, "a.png")
        ' Saves go into the source folder. Overwrite confirmation is off here, so saving "a" over
        ' a.png opens no dialog; 上書確認_いいえは残し_はいは上書きする turns it back on.
        With GAview.My.MySettings.Default
            .保存フォルダ = dir
            .上書確認 = False
        End With
    End Sub

    ''' <summary>
    ''' Opens the save form as the viewer does, then disposes the given picture: the form keeps its own copy.
    ''' </summary>
    Private Function 保存画面(Optional img As Image = Nothing) As Form画像保存
        ' Image.FromFile keeps the file open until the image is disposed. Disposing it once the
        ' form has shown lets a save write over a.png.
        If img Is Nothing Then img = Image.FromFile(src)
        Dim f As New Form画像保存
        f.処理対象画像path = src
        f.処理対象image変更時(img, src)
        f.Show()
        待つ()
        img.Dispose()
        Return f
    End Function

    Private Function 読込(name As String) As Bitmap
        Using fs As New FileStream(Path.Combine(dir, name), FileMode.Open, FileAccess.Read)
            Return New Bitmap(fs)
        End Using
    End Function

    <Theory>
    <InlineData(".jpg")>
    <InlineData(".png")>
    <InlineData(".bmp")>
    <InlineData(".tif")>
    <InlineData(".gif")>
    Public Sub 保存_元の名前で各形式に書く(ext As String)
        GAview.My.MySettings.Default.保存拡張子 = ext
        Dim f = 保存画面()
        Assert.Equal("a", f.TextBoxファイル名.Text)
        ' With no confirmation to answer, a save closes and disposes the form, as the next
        ' assertion checks.
        f.Button保存.PerformClick()
        待つ()
        Assert.True(f.IsDisposed)
        ' The two arrays are parallel: the extension's index picks the expected format. For
        ' example, ".tif" is index 3, which gives Tiff.
        Dim fmt As ImageFormat = {ImageFormat.Jpeg, ImageFormat.Png, ImageFormat.Bmp, ImageFormat.Tiff, ImageFormat.Gif}(Array.IndexOf({".jpg", ".png", ".bmp", ".tif", ".gif"}, ext))
        Using b = 読込("a" & ext)
            Assert.Equal(fmt.Guid, b.RawFormat.Guid)
            Assert.Equal(New Size(300, 200), b.Size)
        End Using
    End Sub

    <Fact>
    Public Sub 保存_jpgは画像品質で書く()
        GAview.My.MySettings.Default.保存拡張子 = ".jpg"
        Dim 大きさ As New List(Of Long)
        ' The same kind of busy picture is saved at quality 10 and at 95. The coloured pixels on
        ' every third column and every second row give the encoder detail to lose, so a lower
        ' quality must give a smaller file.
        For Each q In {"10", "95"}
            GAview.My.MySettings.Default.画像品質 = q
            Dim img As New Bitmap(300, 200)
            For x = 0 To 299 Step 3
                For y = 0 To 199 Step 2
                    img.SetPixel(x, y, Color.FromArgb(x Mod 256, y, (x * y) Mod 256))
                Next
            Next
            Dim f = 保存画面(img)
            f.TextBoxファイル名.Text = "q" & q
            f.Button保存.PerformClick()
            待つ()
            大きさ.Add(New FileInfo(Path.Combine(dir, "q" & q & ".jpg")).Length)
        Next
        ' Index 0 holds the quality-10 file.
        Assert.True(大きさ(0) < 大きさ(1))
    End Sub

    <Theory>
    <InlineData(1, "150", 150, 100)>
    <InlineData(0, "1/4", 75, 50)>
    Public Sub 保存_縮小は枠か率で_見本に大きさを示す(ix As Integer, 値 As String, w As Integer, h As Integer)
        With GAview.My.MySettings.Default
            .保存拡張子 = ".png"
            .保存縮小指示 = True
            .縮小枠型ix = ix
            ' Type 1 reads the box size, any other type reads the rate. Box "150" fits 300×200
            ' into 150×100; rate "1/4" scales each side to 75×50.
            If ix = 1 Then .縮小枠 = 値 Else .縮小率 = 値
        End With
        Dim f = 保存画面()
        Dim 見本 = Application.OpenForms.OfType(Of Form縮小見本).Single
        ' The preview window already shows the reduced size when the save form opens.
        Assert.Equal(New Size(w, h), 見本.PictureBox1.Size)
        ' Each value can be read and typed beside its radio button.
        Assert.False(f.RadioButton縮小枠.Bounds.IntersectsWith(f.ComboBox縮小枠.Bounds))
        Assert.False(f.RadioButton縮小率.Bounds.IntersectsWith(f.ComboBox縮小率.Bounds))
        f.Button保存.PerformClick()
        待つ()
        ' Saving also closes the preview window.
        Assert.Empty(Application.OpenForms.OfType(Of Form縮小見本))
        Using b = 読込("a.png")
            Assert.Equal(New Size(w, h), b.Size)
        End Using
    End Sub

    <Theory>
    <InlineData(1, "120")>
    <InlineData(0, "0.4")>
    Public Sub 見本の大きさから枠か率を逆設定する(ix As Integer, 期待 As String)
        With GAview.My.MySettings.Default
            .保存縮小指示 = True
            .縮小枠型ix = ix
        End With
        Dim f = 保存画面()
        ' The preview size 120×80, taken from a 300×200 picture, gives box "120" (the longer side)
        ' or rate "0.4" (120 / 300).
        f.Fm縮小見本からの逆設定(New Size(120, 80))
        With GAview.My.MySettings.Default
            Assert.Equal(期待, If(ix = 1, .縮小枠, .縮小率))
        End With
        f.Close()
    End Sub

    <Fact>
    Public Sub 保存_gifは透明な画素を透過にする()
        GAview.My.MySettings.Default.保存拡張子 = ".gif"
        Dim img As New Bitmap(8, 8)
        Using g = Graphics.FromImage(img)
            ' A new Bitmap starts fully transparent, so only the right half becomes red and the
            ' left half stays clear.
            g.FillRectangle(Brushes.Red, 4, 0, 4, 8)
        End Using
        Dim f = 保存画面(img)
        f.Button保存.PerformClick()
        待つ()
        ' libgdiplus writes no transparency block (GIF87a), so the check is that the clear pixel got
        ' palette index 0, the transparent slot, and the red one a colour slot.
        Using b = 読込("a.gif")
            Assert.Equal(ImageFormat.Gif.Guid, b.RawFormat.Guid)
            Assert.Equal(Color.FromArgb(255, 255, 0, 0), b.GetPixel(6, 1))
            ' Locking as 8bpp indexed exposes the palette indices. Row 1 starts at Stride, so
            ' Stride+1 is pixel (1,1) and Stride+6 is pixel (6,1).
            Dim d = b.LockBits(New Rectangle(0, 0, 8, 8), ImageLockMode.ReadOnly, PixelFormat.Format8bppIndexed)
            Assert.Equal(0, Runtime.InteropServices.Marshal.ReadByte(d.Scan0, d.Stride + 1))
            Assert.NotEqual(0, Runtime.InteropServices.Marshal.ReadByte(d.Scan0, d.Stride + 6))
            b.UnlockBits(d)
        End Using
    End Sub

    <Fact>
    Public Sub 上書確認_いいえは残し_はいは上書きする()
        With GAview.My.MySettings.Default
            .保存拡張子 = ".png"
            .上書確認 = True
        End With
        ' The original bytes prove that answering No left the file untouched.
        Dim 元 = File.ReadAllBytes(src)
        ' A 30×20 picture tells an overwritten file apart from the 300×200 original.
        Dim f = 保存画面(New Bitmap(30, 20))
        For Each 答 In {DialogResult.No, DialogResult.Yes}
            Dim 質問 As String = ""
            ' The confirmation is modal, so PerformClick does not return until it closes. The
            ' timer ticks on the dialog's message loop, finds the dialog by its caption and
            ' answers it. It stops first so it answers only once.
            Dim tm As New Timer With {.Interval = 200}
            AddHandler tm.Tick, Sub()
                                    Dim m = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(x) x.Text = "上書確認")
                                    If m Is Nothing Then Exit Sub
                                    tm.Stop()
                                    質問 = m.Text
                                    m.DialogResult = 答
                                End Sub
            tm.Start()
            f.Button保存.PerformClick()
            待つ()
            tm.Stop()
            Assert.Equal("上書確認", 質問)
            If 答 = DialogResult.No Then
                Assert.Equal(元, File.ReadAllBytes(src))
                ' After No the form stays open for another try. After Yes it writes the file and
                ' disposes itself.
                Assert.True(f.Visible)
            End If
        Next
        Assert.True(f.IsDisposed)
        Using b = 読込("a.png")
            Assert.Equal(New Size(30, 20), b.Size)
        End Using
    End Sub

    <Fact>
    Public Sub 切取りMenu_押したボタンの名前を返す()
        ' Each button reports its own Name through Cmd, and the menu disposes itself after the
        ' click.
        For Each n In {"保存", "周辺除去", "正方形", "コピー", "Clip設定", "説明", "終了"}
            Dim ff As New Form切取りMenu
            ff.Show()
            待つ(30)
            CType(ff.Controls(n), Button).PerformClick()
            待つ(30)
            Assert.Equal(n, ff.Cmd)
            Assert.True(ff.IsDisposed)
        Next
        Dim f2 As New Form切取りMenu
        f2.Show()
        f2.Close()
        ' Closing without pressing a button leaves Cmd as an empty string.
        Assert.Equal("", f2.Cmd)
    End Sub

    <Fact>
    Public Sub File名連番指示_手で閉じると補助を止め_保存画面と閉じると続ける()
        GAview.My.MySettings.Default.file名補助 = True
        Dim f = 保存画面()
        ' With file名補助 on, opening the save form also opens the numbering helper. The helper fills
        ' the name from 連番format of the stored number.
        Dim h = Application.OpenForms.OfType(Of Form_File名連番指示).Single
        Assert.True(f.FormFile名入力補助_isOpen)
        Assert.Equal(連番format(GAview.My.MySettings.Default.fh番号), f.TextBoxファイル名.Text)
        ' Closing the helper by hand turns file名補助 off. Closing it along with the save form, as
        ' below, leaves it on.
        h.Close()
        待つ()
        Assert.False(GAview.My.MySettings.Default.file名補助)
        Assert.False(f.FormFile名入力補助_isOpen)

        f.Location = New Point(500, 300)
        f.ButtonFile名連番.PerformClick()
        待つ()
        h = Application.OpenForms.OfType(Of Form_File名連番指示).Single
        ' The reopened helper sits with its right edge against the save form's left edge, and
        ' their tops are aligned.
        Assert.Equal(New Point(f.Left, f.Top), New Point(h.Right, h.Top))
        Assert.True(GAview.My.MySettings.Default.file名補助)
        f.Close()
        待つ()
        Assert.Empty(Application.OpenForms.OfType(Of Form_File名連番指示))
        Assert.True(GAview.My.MySettings.Default.file名補助)
    End Sub

    <Fact>
    Public Sub 画像表示と切取りから保存_切取った画像を書き_離すと閉じる()
        GAview.My.MySettings.Default.保存拡張子 = ".png"
        ' The stored frame size is 24 px larger each way than its picture area. So 124×84 gives
        ' the 100×60 crop that is saved below.
        GAview.My.MySettings.Default.切取枠X = 124
        GAview.My.MySettings.Default.切取枠Y = 84
        Dim v = 表示(src)
        v.CmdRtn("保存")
        待つ()
        Dim f = Application.OpenForms.OfType(Of Form画像保存).Single
        Assert.Equal("a", f.TextBoxファイル名.Text)
        f.TextBoxファイル名.Text = "全体"
        f.Button保存.PerformClick()
        待つ()
        Using b = 読込("全体.png")
            Assert.Equal(New Size(300, 200), b.Size)
        End Using

        v.CmdRtn("切取り")
        待つ()
        Dim c = Application.OpenForms.OfType(Of Form切取り).Single
        キー(c, Keys.S)
        f = Application.OpenForms.OfType(Of Form画像保存).Single
        f.Button保存.PerformClick()
        待つ()
        Using b = 読込("a.png")
            Assert.Equal(New Size(100, 60), b.Size)
        End Using
        ' After a save started from the crop window, its opacity is expected to be 0.5.
        Assert.Equal(0.5, c.Opacity, 2)
        キー(c, Keys.S)
        f = Application.OpenForms.OfType(Of Form画像保存).Single
        発生(c.PictureBox1, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
        Assert.True(f.IsDisposed)
        c.Close()
        v.Close()
        待つ()
    End Sub
End Class
