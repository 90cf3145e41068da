''' <summary>
''' Checks the picture-information reader and the information window. It uses a GPS-tagged sample
''' from the data folder beside the test binaries, plus generated pictures that carry no EXIF.
''' Get画像情報 is called directly for size, date and coordinates. The window test opens the viewer on a
''' copy of the sample, opens the window with CmdRtn, steps it to the next picture and copies a
''' value by clicking its box. The icon test writes into folders that do not exist yet.
''' </summary>
Public Class InfoTests
    Private ReadOnly データ As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "data")

    <Fact>
    Public Sub Get画像情報_撮影日と南西の位置()
        Dim ex = Get画像情報(Path.Combine(データ, "gps.jpg"))
        Assert.Equal(40, ex.width)
        Assert.Equal(30, ex.height)
        Assert.Equal(New DateTime(2021, 5, 6, 7, 8, 9).ToString, ex.撮影日)
        Assert.Equal("-35.51", ex.緯度)
        Assert.Equal("-139.75", ex.経度)
    End Sub

    <Fact>
    Public Sub Get画像情報_EXIFの無い画像は空()
        Dim dir = 画像フォルダ("a.png")
        Dim ex = Get画像情報(Path.Combine(dir, "a.png"))
        Assert.Equal(300, ex.width)
        Assert.Equal("", ex.撮影日)
        Assert.Equal("", ex.緯度)
    End Sub

    <Fact>
    Public Sub 情報画面_表示中の画像の情報と次で更新()
        設定初期化()
        Dim dir = 画像フォルダ("b.jpg")
        File.Copy(Path.Combine(データ, "gps.jpg"), Path.Combine(dir, "a.jpg"))
        Dim f = 表示(Path.Combine(dir, "a.jpg"))
        f.CmdRtn("情報")
        Dim fi = Application.OpenForms.OfType(Of Form画像情報).Single
        Assert.Equal("a.jpg", fi.TextBoxFileName.Text)
        Assert.Equal("-35.51", fi.TextBox緯度.Text)
        Assert.True(fi.Button_GoogleMap.Visible)
        fi.Button次.PerformClick()
        待つ()
        Assert.Equal("b.jpg", fi.TextBoxFileName.Text)
        Assert.Equal("300", fi.TextBox横pixel.Text)
        ' 1.5 is 300 / 200, the width-to-height ratio of the generated b.jpg.
        Assert.Equal("1.5", fi.TextBox横率.Text)
        Assert.False(fi.Button_GoogleMap.Visible)
        発生(fi.TextBox縦pixel, "OnClick", EventArgs.Empty)
        Assert.Equal("200", Clipboard.GetText())
        fi.Close()
        ' Closing the information window on its own clears the viewer's open flag.
        Assert.False(f.Fm画像情報isOpen)
        f.Close()
    End Sub

    <Fact>
    Public Sub アイコンファイル作成_フォルダを作り読み戻せるアイコンを書く()
        Dim p = Path.Combine(画像フォルダ(), "images", "ico", "a b.ico")
        Using bmp As New Bitmap(120, 80)
            アイコンファイル作成(bmp, p)
        End Using
        Using ico As New Icon(p)
            ' A 120×80 bitmap comes back as a 48-px-wide icon, so the icon's size does not follow
            ' the source bitmap.
            Assert.Equal(48, ico.Width)
        End Using
    End Sub
End Class
