''' <summary>
''' Each button's Name is the command Form切取り.DoCmd runs. Closing without a click leaves Cmd "".
''' </summary>
Public Class Form切取りMenu
    Public Cmd As String = ""
    Private X1ボタンでClose As X1ボタンでClose

    Private Sub Form切取りMenu_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        X1ボタンでClose = New X1ボタンでClose(Me)
    End Sub

    Private Sub Button_Click(sender As Object, e As EventArgs) Handles 保存.Click, 周辺除去.Click, 正方形.Click, コピー.Click, Clip設定.Click, 説明.Click, 終了.Click
        Cmd = CType(sender, Control).Name
        Close()
    End Sub

    Private Sub Form切取りMenu_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Close()
    End Sub
End Class
