''' <summary>
''' Shows file and image details for the image the parent viewer currently displays, copies a
''' field's text to the clipboard when that field is clicked, and steps through images via the
''' parent. Set情報 fills every box from the file's system info and from Get画像情報. The next and
''' previous buttons go through 親cmd, which asks the parent to move and then reloads from the
''' parent's 画像_path. form親 must be set before navigating or closing, since both use it.
''' </summary>
Public Class Form画像情報
    Public form親 As Form画像表示

    Private Sub Form画像情報_Load(sender As Object, e As EventArgs) Handles Me.Load
        Call Formをマウス位置に配置(Me, Button閉じる)
        ' Focus starts on the next button, so pressing Enter moves straight to the next image.
        Button次.Select()
    End Sub
    Private Sub Form画像情報_Closed(sender As Object, e As EventArgs) Handles Me.Closed
        ' Runs however the window closes, so the parent's open flag is always reset.
        form親.Fm画像情報isOpen = False
    End Sub
    Public Sub Set情報(path As String)
        ' A missing file leaves the previous values on screen untouched.
        If IO.File.Exists(path) = False Then
            Exit Sub
        End If
        TextBoxFileName.Text = IO.Path.GetFileName(path)
        Dim info As New IO.FileInfo(path)
        TextBoxFileSize.Text = FileSize表記(info.Length)
        TextBox更新日.Text = info.LastWriteTime.ToString
        TextBox作成日.Text = info.CreationTime.ToString
        info = Nothing
        Dim ex As Exif情報 = Get画像情報(path)
        TextBox横pixel.Text = ex.width
        TextBox縦pixel.Text = ex.height
        ' For a 1920x1080 image, this gives 1.7778 here and 0.5625 below.
        TextBox横率.Text = Math.Round(ex.width / ex.height, 4)
        TextBox縦率.Text = Math.Round(ex.height / ex.width, 4)
        TextBox撮影日.Text = ex.撮影日
        TextBox経度.Text = ex.経度
        TextBox緯度.Text = ex.緯度
        ' The map button is shown only when both coordinates are non-empty.
        Button_GoogleMap.Visible = If(ex.経度 = "" Or ex.緯度 = "", False, True)
        ex = Nothing
    End Sub

    Private Sub Button_GoogleMap_Click(sender As Object, e As EventArgs) Handles Button_GoogleMap.Click
        ' The query is latitude then longitude, taken from the boxes as displayed.
        ProcessStart("https://www.google.com/maps?q=" & TextBox緯度.Text & "," & TextBox経度.Text)
    End Sub

    Private Sub Button閉じる_Click(sender As Object, e As EventArgs) Handles Button閉じる.Click
        Me.Close()
    End Sub
    Private Sub Clip(o As TextBox)
        ' Empty text clears the clipboard instead, because Clipboard.SetText rejects an empty
        ' string.
        If o.Text = "" Then
            Clipboard.Clear()
            Me.Text = ""
        Else
            Clipboard.SetText(o.Text)
            Me.Text = "clip copy=" & o.Text
        End If
    End Sub
    Private Sub TextBoxFileName_Click(sender As Object, e As EventArgs) Handles TextBoxFileName.Click
        Call Clip(sender)
    End Sub
    Private Sub TextBoxFileSize_Click(sender As Object, e As EventArgs) Handles TextBoxFileSize.Click
        Call Clip(sender)
    End Sub
    Private Sub TextBox更新日_Click(sender As Object, e As EventArgs) Handles TextBox更新日.Click
        Call Clip(sender)
    End Sub
    Private Sub TextBox作成日_Click(sender As Object, e As EventArgs) Handles TextBox作成日.Click
        Call Clip(sender)
    End Sub
    Private Sub TextBox撮影日_Click(sender As Object, e As EventArgs) Handles TextBox撮影日.Click
        Call Clip(sender)
    End Sub
    Private Sub TextBox縦pixel_Click(sender As Object, e As EventArgs) Handles TextBox縦pixel.Click
        Call Clip(sender)
    End Sub
    Private Sub TextBox横pixel_Click(sender As Object, e As EventArgs) Handles TextBox横pixel.Click
        Call Clip(sender)
    End Sub
    Private Sub TextBox横率_Click(sender As Object, e As EventArgs) Handles TextBox横率.Click
        Call Clip(sender)
    End Sub
    Private Sub TextBox縦率_Click(sender As Object, e As EventArgs) Handles TextBox縦率.Click
        Call Clip(sender)
    End Sub
    Private Sub TextBox経度_Click(sender As Object, e As EventArgs) Handles TextBox経度.Click
        Call Clip(sender)
    End Sub
    Private Sub TextBox緯度_Click(sender As Object, e As EventArgs) Handles TextBox緯度.Click
        Call Clip(sender)
    End Sub

    Private Sub Button次_Click(sender As Object, e As EventArgs) Handles Button次.Click
        親cmd("次")
    End Sub

    Private Sub Button前_Click(sender As Object, e As EventArgs) Handles Button前.Click
        親cmd("前")
    End Sub
    Private Sub 親cmd(cmd As String)
        ' The parent must change its current image first, or Set情報 would reload the old path.
        form親.CmdRtn(cmd)
        Call Set情報(form親.画像_path)
    End Sub
End Class
