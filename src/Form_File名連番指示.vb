''' <summary>
''' Builds a sequential file name from the number box, the format combo and the prefix and suffix
''' texts, then writes it into the owning save form's file name box and this form's title. Every
''' input change runs text更新, and while the format text contains "s" or "m" the timer also reruns it
''' on each tick. Fm画像保存 must be assigned before the form loads, because the update and close
''' handlers use it. On closing, the owner's open flag is cleared.
''' </summary>
Public Class Form_File名連番指示
    Public Fm画像保存 As Form画像保存
    Private X1ボタンでClose As X1ボタンでClose
    Private Sub Form_File名入力補助_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        X1ボタンでClose = New X1ボタンでClose(Me)
        Set書式list()
        timerSet()
        Button1.Select()
    End Sub

    Private Sub Form_File名入力補助_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        text更新()
    End Sub

    Private Sub Form_File名入力補助_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        ' The saved file名補助 setting is cleared only when the user closes this form while the owner
        ' stays open.
        If Fm画像保存.IsClosing = False Then My.Settings.file名補助 = False
        Fm画像保存.FormFile名入力補助_isOpen = False
    End Sub

    Private Sub timerSet()
        Dim str = combo書式.Text
        ' InStr returns 0 when the letter is absent, so the timer runs only when one of these
        ' lowercase letters appears.
        If InStr(str, "s") > 0 OrElse InStr(str, "m") > 0 Then
            Timer1.Start()
        Else
            Timer1.Stop()
        End If
    End Sub
    Private Sub Button0_Click(sender As Object, e As EventArgs) Handles Button0.Click
        番号.Value = 0
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        番号.Value = 1
    End Sub

    Private Sub 番号_ValueChanged(sender As Object, e As EventArgs) Handles 番号.ValueChanged
        text更新()
    End Sub

    Private Sub 日付書式_SelectedIndexChanged(sender As Object, e As EventArgs) Handles combo書式.SelectedIndexChanged
        text更新()
        timerSet()
    End Sub

    Private Sub 接頭文字_TextChanged(sender As Object, e As EventArgs) Handles 接頭文字.TextChanged
        text更新()
    End Sub

    Private Sub 接尾文字_TextChanged(sender As Object, e As EventArgs) Handles 接尾文字.TextChanged
        text更新()
    End Sub

    Private Sub text更新()
        ' CanFocus is false until the form is visible, so updates raised during Load are skipped
        ' and Shown performs the first one.
        If CanFocus Then
            Dim s = 連番format(番号.Value, combo書式.Text, 接頭文字.Text, 接尾文字.Text)
            Fm画像保存.TextBoxファイル名.Text = s
            Text = "File名: " & s
        End If
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        text更新()
    End Sub

    Private Sub Button閉じる_Click(sender As Object, e As EventArgs)
        Close()
    End Sub

    Private Sub Set書式list()
        ComboListSet(combo書式, My.Settings.fh書式list)
    End Sub


    Private Sub Button書式_Click(sender As Object, e As EventArgs) Handles Button書式.Click
        My.Settings.fh書式list = InputTextList("書式リスト", My.Settings.fh書式list, "")
        Set書式list()
    End Sub

    Private Sub 番号_KeyDown(sender As Object, e As KeyEventArgs) Handles 番号.KeyDown
        Select Case e.KeyCode
            Case Keys.Right
                ' Stops at Maximum so the increment never sets Value out of range.
                If 番号.Value >= 番号.Maximum Then Exit Sub
                番号.Value += 1
            Case Keys.Left
                If 番号.Value <= 0 Then Exit Sub
                番号.Value -= 1
            Case Keys.Space
                番号.Value = 1
            Case Keys.C
                Close()
                Exit Sub
            Case Else
                Exit Sub
        End Select
        ' Only the keys acted on are marked handled.
        e.Handled = True
    End Sub

    Private Sub Form_File名連番指示_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyData
            ' KeyData includes modifiers, so only exact Ctrl+W closes.
            Case Keys.Control Or Keys.W
                Close()
        End Select
    End Sub
End Class
