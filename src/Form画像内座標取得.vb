''' <summary>
''' A companion window that turns points passed to Point追加 into text, either as raw pixels or as
''' fractions of the linked image form's size, copies each one to the clipboard and appends it to a
''' history list. Loading switches the image form into point-capture mode and closing switches it
''' back, also handing over whether any unit, format or separator choice changed. Form_画像表示 must be
''' assigned before the form loads, because Load uses it.
''' </summary>
Public Class Form画像内座標取得
    Public Form_画像表示 As Form画像表示
    ''' <summary>
    ''' Set by any unit, format or separator selection change, and read only when the form closes.
    ''' </summary>
    Dim 保存要請 As Boolean = False

    Private Sub Form画像内座標取得_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Form_画像表示.Point取得mode = True
    End Sub
    Private Sub Form画像内座標取得_Closed(sender As Object, e As EventArgs) Handles MyBase.Closed
        Form_画像表示.Point取得mode = False
        Form_画像表示.Settings保存要請 = 保存要請
    End Sub

    Public Sub Point追加(x As Integer, y As Integer)
        ' The separator between X and Y comes from the saved sz区切 setting.
        Dim 区切文字列 As String = 区切記号置換(My.Settings.sz区切)

        Dim point文字列 As String
        If RadioButtonパーセント.Checked Then
            Dim 書式 = ComboBox書式.Text
            ' For example, x=50 on a 200-pixel-wide image gives 0.25, which the format "0.00"
            ' renders as "0.25".
            Dim xpercent作成 = (x / Form_画像表示.画像_width).ToString(書式)
            Dim ypercent作成 = (y / Form_画像表示.画像_height).ToString(書式)
            point文字列 = xpercent作成 + 区切文字列 + ypercent作成
        Else
            Dim xp作成 = CStr(x)
            Dim yp作成 = CStr(y)
            point文字列 = xp作成 + 区切文字列 + yp作成
        End If
        '#**クリップボードへコピー***
        Clipboard.SetText(point文字列)
        Me.Text = "ClipBord=" + point文字列

        Dim lb As ListBox
        lb = Me.ListBox座標履歴
        lb.Items.Add(point文字列)

        Me.Label件数.Text = lb.Items.Count
        ' Scrolls the list so the newest entry stays visible.
        lb.TopIndex = lb.Items.Count - 1

    End Sub

    Private Function 区切記号置換(記号指定 As String) As String
        ' Keywords match regardless of case, and any other text is used literally as the
        ' separator.
        Select Case 記号指定.ToLower
            Case "space"
                Return " "
            Case "crlf"
                Return vbCrLf
            Case "tab"
                Return vbTab
            Case Else
                Return 記号指定
        End Select
    End Function

    Private Sub Button全コピー_Click(sender As Object, e As EventArgs) Handles Button全コピー.Click
        Dim sb As New System.Text.StringBuilder
        Dim 区切文字列 As String = 区切記号置換(ComboBoxポイント区切.Text)
        Dim 全文 As String

        With ListBox座標履歴
            For i As Integer = 0 To .Items.Count - 1
                ' The separator follows every item, including the last, so the copied text ends
                ' with one.
                sb.Append(.Items.Item(i) & 区切文字列)
            Next
        End With

        全文 = sb.ToString
        ' An empty history skips the clipboard write.
        If 全文 <> "" Then
            Clipboard.SetText(全文)
        End If
    End Sub

    Private Sub ListBox座標履歴_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListBox座標履歴.SelectedIndexChanged
        ' Selecting an earlier entry copies it to the clipboard again.
        If ListBox座標履歴.SelectedItem IsNot Nothing Then Clipboard.SetText(ListBox座標履歴.SelectedItem)
    End Sub

    Private Sub RadioButtonパーセント_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButtonパーセント.CheckedChanged
        ComboBox書式.Visible = RadioButtonパーセント.Checked
    End Sub

    Private Sub Buttonクリア_Click(sender As Object, e As EventArgs) Handles Buttonクリア.Click
        ListBox座標履歴.Items.Clear()
        Label件数.Text = ListBox座標履歴.Items.Count
    End Sub

    Private Sub ComboBox書式_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox書式.SelectedIndexChanged
        保存要請 = True
    End Sub

    Private Sub RadioButtonピクセル_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButtonピクセル.CheckedChanged
        保存要請 = True
    End Sub

    Private Sub ComboBoxポイント区切_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxポイント区切.SelectedIndexChanged
        保存要請 = True
    End Sub
    Private Sub ComboBoxXY区切_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxXY区切.SelectedIndexChanged
        保存要請 = True
    End Sub

End Class
