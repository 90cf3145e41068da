''' <summary>
''' Dialog for typing a width and height for the 対象form window, optionally locked to a
''' width-to-height ratio taken from a saved list. Edits only set flags and restart Timer1, so the
''' form waits for a pause in typing. On each tick it consumes those flags, recalculates the
''' opposite dimension from 横縦率, refreshes the ratio labels, pushes the size to 対象form.SizeSet and
''' stops the timer. The ratio text persists in My.Settings.
''' </summary>
Public Class FormSizeInput
    Dim 横縦率 As Double
    Public 対象form As Form切取り
    Dim 横を変更した As Boolean = False
    Dim 縦を変更した As Boolean = False
    Dim 横縦率を変更した As Boolean = False
    Public 実体倍率 As Double = 1
    Dim X1ボタンでClose As X1ボタンでClose

    Private Sub FormSizeINput_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        X1ボタンでClose = New X1ボタンでClose(Me)

        CheckBox横縦率固定.Checked = 対象form.横縦率固定
        縦横率combo_set()
        ComboBox横縦率表記.Text = My.Settings.横縦率表記

        横縦率計算()
        縦横比率計算表示()
    End Sub

    ''' <summary>
    ''' If 計算 yields zero or less, the ratio falls back to 1 and the saved text becomes "1", so
    ''' later divisions by 横縦率 always have a positive divisor.
    ''' </summary>
    Private Sub 横縦率計算()
        Dim s = ComboBox横縦率表記.Text
        横縦率 = 計算(s, 1)
        If 横縦率 <= 0 Then
            横縦率 = 1
        End If
        If 横縦率 = 1 Then
            s = "1"
        End If
        My.Settings.横縦率表記 = s
        対象form.横縦率 = 横縦率
    End Sub

    Private Sub FormSizeInput_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        対象form.isOpenedFormSizeInput = False
        My.Settings.横縦率表記 = ComboBox横縦率表記.Text
        ' Stopping the timer here keeps a pending tick from resizing 対象form after this dialog has
        ' closed.
        Timer1.Stop()
    End Sub

    Private Sub N_width_ValueChanged(sender As Object, e As EventArgs) Handles n_width.ValueChanged
        ' Only a user edit, with the box focused, sets the flag. When the tick writes this box
        ' while the other box has focus, no flag is set, so the two boxes do not keep
        ' recalculating each other.
        If n_width.Focused Then
            横を変更した = True
            timerGo()
        End If
        実体表示()
    End Sub
    Public Sub 実体表示()
        ' The scaled size shows only when the setting is on and the factor is not 1. For example,
        ' 400 × 1.25 shows 500.
        If My.Settings.内部限定 AndAlso 実体倍率 <> 1 Then
            Label_width.Text = CInt(n_width.Value * 実体倍率)
            Label_height.Text = CInt(n_height.Value * 実体倍率)
        Else
            Label_width.Text = ""
            Label_height.Text = ""
        End If
    End Sub

    Private Sub N_height_ValueChanged(sender As Object, e As EventArgs) Handles n_height.ValueChanged
        If n_height.Focused Then
            縦を変更した = True
            timerGo()
        End If
        実体表示()
    End Sub

    Private Sub timerGo()
        Timer1.Stop()
        Timer1.Start()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs)
        Me.Close()
    End Sub

    Private Sub NumericUpDown1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles n_width.KeyPress
        timerGo()
    End Sub

    Private Sub NumericUpDown2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles n_height.KeyPress
        timerGo()
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' Exits before Timer1.Stop, so the timer keeps ticking and retries until the form can take
        ' focus again.
        If Not Me.CanFocus Then
            Exit Sub
        End If

        If CheckBox横縦率固定.Checked Then
            ' A width edit drives the height. With ratio 1.5, width 301 gives 200.67, which
            ' becomes 201 when passed to the Integer parameter.
            If 横を変更した Then
                横を変更した = False
                設定n_height(n_width.Value / 横縦率)
            End If

            If 縦を変更した Then
                縦を変更した = False
                設定_n_width(n_height.Value * 横縦率)
            End If

            ' A new ratio keeps the height and recomputes the width.
            If 横縦率を変更した Then
                横縦率を変更した = False
                横縦率計算()
                設定_n_width(n_height.Value * 横縦率)
            End If
        End If
        縦横比率計算表示()
        対象form.SizeSet(n_width.Value, n_height.Value)
        Timer1.Stop()
    End Sub

    Private Sub 設定_n_width(i As Integer)
        ' Setting Value outside the control's Minimum or Maximum throws, and the exception is
        ' swallowed, so an out-of-range result leaves the box unchanged.
        Try
            n_width.Value = i
        Catch ex As Exception
        End Try
    End Sub

    Private Sub 設定n_height(i As Integer)
        Try
            n_height.Value = i
        Catch ex As Exception
        End Try
    End Sub

    Public Sub 縦横比率計算表示()
        Dim width As Integer = n_width.Value
        Dim height As Integer = n_height.Value
        Label横比率.Text = 比率表現(width, height)
        Label縦比率.Text = 比率表現(height, width)
    End Sub

    Private Function 比率表現(a As Integer, b As Integer) As String
        ' A zero divisor gives an empty label. Otherwise 1920 and 1080 show as "1.7778" with G5.
        If b = 0 Then
            Return ""
        Else
            Return (a / b).ToString("G5")
        End If
    End Function

    Private Sub n_width_KeyDown(sender As Object, e As KeyEventArgs) Handles n_width.KeyDown
        Select Case e.KeyCode
            Case Keys.Left
                設定_n_width(n_width.Value - 1)
            Case Keys.Right
                設定_n_width(n_width.Value + 1)
            Case Keys.Up
                設定_n_width(n_width.Value + 1)
            Case Keys.Down
                設定_n_width(n_width.Value - 1)
        End Select
    End Sub

    Private Sub n_height_KeyDown(sender As Object, e As KeyEventArgs) Handles n_height.KeyDown
        Select Case e.KeyCode
            Case Keys.Up
                設定n_height(n_height.Value + 1)
            Case Keys.Down
                設定n_height(n_height.Value - 1)
        End Select
    End Sub

    Private Sub CheckBox横縦率固定_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox横縦率固定.CheckedChanged
        Dim Isf = CheckBox横縦率固定.Checked
        ComboBox横縦率表記.Visible = Isf
        Button比率登録.Visible = Isf
        対象form.横縦率固定 = Isf
        Label横比率.Visible = Not Isf
        ' Locking takes the ratio from the current sizes, so 640×480 shows "1.3333". The ratio
        ' flag is not set, so the tick only re-applies the size.
        If Isf Then
            横縦率 = n_width.Value / n_height.Value
            ComboBox横縦率表記.Text = 横縦率.ToString("0.0000")
        End If
        timerGo()
    End Sub

    Private Sub ComboBox横縦率表記_set()
        Dim 縦横率list = Split(My.Settings.切取縦横率list, vbCrLf)
        With ComboBox横縦率表記.Items
            .Clear()
            For Each item In 縦横率list
                If item <> "" Then
                    .Add(item)
                End If
            Next
        End With
    End Sub

    Private Sub ComboBox横縦率_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox横縦率表記.SelectedIndexChanged
        ' Only a real list pick with the combo able to take focus counts. Setting the text in code
        ' with nothing selected is ignored.
        If ComboBox横縦率表記.CanFocus AndAlso
           ComboBox横縦率表記.SelectedIndex >= 0 Then
            横縦率変更()
        End If
    End Sub

    Private Sub 横縦率変更()
        横縦率を変更した = True
        timerGo()
    End Sub

    Private Sub FormSizeInput_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        Dim keyData = e.KeyData
        If keyData = (Keys.Control Or Keys.W) Then
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Every keystroke marks the ratio as changed, and the timer restart delays parsing until
    ''' typing pauses.
    ''' </summary>
    Private Sub ComboBox横縦率表記_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ComboBox横縦率表記.KeyPress
        横縦率変更()
    End Sub

    Private Sub Button比率登録_Click(sender As Object, e As EventArgs) Handles Button比率登録.Click
        ' The dialog is modal. Its edits to the list appear when the drop-down next reloads it.
        Dim f = New Form切取縦横率
        f.ShowDialog()
        f.Dispose()
    End Sub

    Private Sub ComboBox横縦率表記_DropDown(sender As Object, e As EventArgs) Handles ComboBox横縦率表記.DropDown
        縦横率combo_set()
    End Sub

    Private Sub 縦横率combo_set()
        ' The list is stored as CRLF-separated lines, and blank entries, including a trailing one,
        ' are skipped.
        Dim 縦横率list = Split(My.Settings.切取縦横率list, vbCrLf)
        With ComboBox横縦率表記.Items
            .Clear()
            For Each item In 縦横率list
                If item <> "" Then
                    .Add(item)
                End If
            Next
        End With
    End Sub
End Class
