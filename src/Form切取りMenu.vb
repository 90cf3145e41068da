''' <summary>
''' Each button's Name is the command Form切取り.DoCmd runs. Closing without a click leaves Cmd "".
''' </summary>
Public Class Form切取りMenu
    Public Cmd As String = ""

    Private Sub Button_Click(sender As Object, e As EventArgs) Handles 保存.Click, 周辺除去.Click, 正方形.Click, コピー.Click, Clip設定.Click, 説明.Click, 終了.Click
        Cmd = CType(sender, Control).Name
        Close()
    End Sub
End Class
