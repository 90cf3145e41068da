''' <summary>
''' Lets the user choose whether the clipboard copy carries layout information or an image. That
''' choice is read from settings on load and saved on close. The extra option controls are shown
''' only in layout-information mode. The selection combo's items come from a CRLF-separated setting
''' and are rebuilt after the list dialog closes.
''' </summary>
Public Class クリップボードコピー情報指定
    Private Sub Form切取設定_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        '切取設定
        RadioButton配置情報COPY.Checked = My.Settings.cs配置情報COPY
        RadioButton画像copy.Checked = Not My.Settings.cs配置情報COPY
        配置情報COPY_Checked反映()
        指定選択リストset()
    End Sub
    Private Sub クリップボードコピー情報指定_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' This runs however the form closes, not only through Button1.
        My.Settings.cs配置情報COPY = RadioButton配置情報COPY.Checked
        My.Settings.Save()

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub RadioButton配置情報COPY_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton配置情報COPY.CheckedChanged
        配置情報COPY_Checked反映()
    End Sub
    Private Sub 配置情報COPY_Checked反映()
        Dim hyouji = RadioButton配置情報COPY.Checked
        ComboBox_クリップ情報指定.Visible = hyouji
        ComboBox値種別.Visible = hyouji
        Label小数点以下.Visible = hyouji
        ComboBox小数点以下.Visible = hyouji
        Button選択リスト.Visible = hyouji
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox値種別.SelectedIndexChanged
        ' Pixel values are forced to zero decimal places.
        If ComboBox値種別.Text = "ピクセル値" Then ComboBox小数点以下.Text = "0"
    End Sub

    Private Sub Button選択リスト_Click(sender As Object, e As EventArgs) Handles Button選択リスト.Click
        Dim frm As New Formクリップ指定選択リスト
        frm.ShowDialog()
        frm.Dispose()
        指定選択リストset()
    End Sub
    Private Sub 指定選択リストset()
        Dim 選択リスト() As String = Split(My.Settings.csクリップ情報指定list, vbCrLf)
        With Me.ComboBox_クリップ情報指定
            ' The typed or selected text is restored after Clear, so it survives even when it is
            ' not in the new list.
            Dim beforeText = .Text
            .Items.Clear()
            For Each str As String In 選択リスト
                .Items.Add(str)
            Next
            .Text = beforeText
        End With
    End Sub


End Class
