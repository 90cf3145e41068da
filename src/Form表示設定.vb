''' <summary>
''' Edits a shared Class設定 object, SE, for the image display window Fm画像表示; both fields must be set
''' before the form loads, because Load reads SE at once. On load the controls are filled from SE,
''' and later user changes are written straight back to SE, often followed by ReLoadImage or 初期画像表示
''' on the display window so the result shows at once. On close, the zoom, shrink, frame and
''' back-placement values are copied from the controls into SE again, and the chosen shortcut folder
''' index is kept in My.Settings. A button also saves the shown image as an icon and creates a
''' shortcut that starts this program with arguments built from SE.
''' </summary>
Public Class Form表示設定
    Public Cmd As String
    Public Fm画像表示 As Form画像表示
    Public SE As Class設定
    Private Sub Form設定_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Formをマウス位置に配置(Me, CheckBox拡大指示)
        Timer1.Start()
        WhenLoad()
        ' This must follow WhenLoad, which fills the combo's items; a saved index only selects an
        ' item once the list exists.
        ComboBoxショートカットを作成する場所.SelectedIndex = My.Settings.ショートカットを作成する場所ix
        CheckBoxサブフォルダも巡回する.Checked = SE.サブフォルダも巡回する
    End Sub
    Private Sub WhenLoad()
        拡大指示visible()
        縮小指示visible()

        With SE
            Dim s As Integer = .スライド秒
            ' Minutes must be set before seconds, because the minutes handler resets the seconds
            ' box. With スライド秒 = 75, this line sets 分 = 1, the handler sets 秒 = 0 and SE briefly
            ' holds 60, and the next line restores 秒 = 15 and SE to 75.
            NumericUpDown分.Value = s \ 60
            NumericUpDown秒.Value = s Mod 60
            'シャッフル、ショートカット作成クラス
            CheckBoxスライドショー.Checked = .スライドショー
            CheckBoxランダム順.Checked = .シャッフル
            '画像処理クラス
            CheckBox拡大指示.Checked = .拡大指示
            ComboBox拡大対象率.Text = .拡大対象率.ToString
            ComboBox拡大限度.Text = .拡大限度.ToString
            CheckBox縮小指示.Checked = .縮小指示
            ComboBox縮小対象横幅.Text = .縮小対象横幅率.ToString
            ComboBox縮小対象縦幅.Text = .縮小対象縦幅率.ToString
            '画像表示クラス
            CheckBoxタスクバー.Checked = .タスクバー
            PictureBox枠色.BackColor = .枠色
            NumericUpDown枠幅.Value = .枠幅
            CheckBox背面化.Checked = .背面化
        End With

        'ショートカット作成先の初期化
        With Me.ComboBoxショートカットを作成する場所
            .Items.Clear()
            .Items.Add(My.Resources.デスクトップ)
            .Items.Add(My.Resources.スタートアップ)
            .Items.Add(My.Resources.ピクチャ)
        End With
    End Sub
    ''' <summary>
    ''' Val reads only the leading number of each combo text, so "150%" gives 150 and non-numeric
    ''' text gives 0.
    ''' </summary>
    Private Sub Form設定_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        'ショートカットを作成する場所の記録
        My.Settings.ショートカットを作成する場所ix = ComboBoxショートカットを作成する場所.SelectedIndex
        '拡大指示
        With SE
            .拡大指示 = CheckBox拡大指示.Checked
            .拡大対象率 = Val(ComboBox拡大対象率.Text)
            .拡大限度 = Val(ComboBox拡大限度.Text)
            '縮小指示
            .縮小指示 = CheckBox縮小指示.Checked
            .縮小対象横幅率 = Val(ComboBox縮小対象横幅.Text)
            .縮小対象縦幅率 = Val(ComboBox縮小対象縦幅.Text)
            .枠色 = PictureBox枠色.BackColor
            .枠幅 = NumericUpDown枠幅.Value
            .背面化 = CheckBox背面化.Checked
        End With
    End Sub
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        '画面外にいるか判定、終了
        Form画面外時終了(Me)
    End Sub
    Private Sub Form設定_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        Dim キー = e.KeyCode
    End Sub
    Private Sub EndRtn(ByVal c As String)
        ' Stores the command in the public field before closing, so it can still be read after the
        ' form has closed.
        Cmd = c
        Me.Close()
    End Sub
    Private Sub CheckBox拡大指示_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox拡大指示.CheckedChanged
        ' Returns early while the form cannot take focus, so the values WhenLoad assigns before
        ' the form is shown are not echoed back into SE and do not trigger a reload.
        If Not Me.CanFocus Then Exit Sub
        ' SE is updated before 拡大指示visible runs, because that method reads SE and not the
        ' checkbox.
        SE.拡大指示 = CheckBox拡大指示.Checked
        拡大指示visible()
        画像の再表示()
    End Sub
    Private Sub 画像の再表示()
        Fm画像表示.ReLoadImage()
    End Sub
    Private Sub 拡大指示visible()
        Dim f As Boolean = SE.拡大指示
        ComboBox拡大対象率.Visible = f
        ComboBox拡大限度.Visible = f
        Label拡大指示1.Visible = f
        Label拡大指示2.Visible = f
        Label拡大指示3.Visible = f
        Label拡大指示4.Visible = f
        Label拡大指示5.Visible = f
    End Sub
    Private Sub CheckBox縮小表示_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox縮小指示.CheckedChanged
        If Not Me.CanFocus Then Exit Sub
        SE.縮小指示 = CheckBox縮小指示.Checked()
        縮小指示visible()
        画像の再表示()
    End Sub
    Private Sub ComboBox縮小対象横幅_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox縮小対象横幅.SelectedIndexChanged
        If Not Me.CanFocus Then Exit Sub
        SE.縮小対象横幅率 = Val(ComboBox縮小対象横幅.Text)
        画像の再表示()
    End Sub
    Private Sub ComboBox縮小対象縦幅_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox縮小対象縦幅.SelectedIndexChanged
        If Not Me.CanFocus Then Exit Sub
        SE.縮小対象縦幅率 = Val(ComboBox縮小対象縦幅.Text)
        画像の再表示()
    End Sub
    Private Sub 縮小指示visible()
        Dim f As Boolean = SE.縮小指示
        ComboBox縮小対象横幅.Visible = f
        ComboBox縮小対象縦幅.Visible = f
        Label縮小指示1.Visible = f
        Label縮小指示2.Visible = f
        Label縮小指示3.Visible = f
        Label縮小指示4.Visible = f
        Label縮小指示5.Visible = f
        Label縮小指示6.Visible = f
    End Sub
    Private Sub Buttonショートカット作成_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Buttonショートカット作成.Click
        ' The window centre is stored in SE before the argument string is built from SE.
        SE.中心位置 = Fm画像表示.GetWindowの中心位置()
        Dim targetpath = My.Application.Info.DirectoryPath & "\" & My.Application.Info.AssemblyName & ".exe"
        Dim arguments = SE.ToString引値()
        Dim workingdirectory = My.Application.Info.DirectoryPath
        Dim アイコン名 = getアイコン名(SE.画像path)
        ' For an image at C:\pics\cats\a.jpg the name is "cats a", so this gives <folder>\cats
        ' a.lnk, with the icon at images\ico\cats a.ico under the program folder.
        Dim ショートカット作成先 = Getショートカットを作成する場所() & "\" & アイコン名 & ".lnk"
        Dim iconlocation = My.Application.Info.DirectoryPath & "\images\ico\" & アイコン名 & ".ico"
        アイコンファイル作成(Fm画像表示.PictureBox1.Image, iconlocation)
        Makeショートカットファイル(ショートカット作成先, targetpath, arguments, workingdirectory, iconlocation)
    End Sub
    Private Function getアイコン名(ByVal 画像path As String) As String
        Dim ファイル名 = System.IO.Path.GetFileNameWithoutExtension(画像path)
        Dim ディレクトリ名 = System.IO.Path.GetFileName(System.IO.Path.GetDirectoryName(画像path))
        Return ディレクトリ名 & " " & ファイル名
    End Function
    Private Function Getショートカットを作成する場所()
        Dim スペシャルフォルダ
        ' Compares the selected text with the resource strings; Case Else covers both the desktop
        ' entry and no selection, so the desktop is the fallback.
        Select Case ComboBoxショートカットを作成する場所.SelectedItem
            Case My.Resources.スタートアップ
                スペシャルフォルダ = StartUpFolder()
            Case My.Resources.ピクチャ
                スペシャルフォルダ = Environment.GetFolderPath(Environment.SpecialFolder.MyPictures)
            Case Else
                スペシャルフォルダ = Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)
        End Select
        Return スペシャルフォルダ
    End Function
    Private Sub ComboBox拡大対象率_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox拡大対象率.SelectedIndexChanged
        SE.拡大対象率 = Val(ComboBox拡大対象率.Text)
        画像の再表示()
    End Sub
    Private Sub NumericUpDown分_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown分.ValueChanged
        ' A change of minutes resets the seconds to 0, or to 1 when minutes reach 0, so the
        ' interval never drops to zero through this box.
        If NumericUpDown分.Value = 0 Then NumericUpDown秒.Value = 1 Else NumericUpDown秒.Value = 0
        秒変更()
    End Sub
    Private Sub NumericUpDown秒_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown秒.ValueChanged
        秒変更()
    End Sub
    Private Sub 秒変更()
        ' Also clamps the total to at least 1 second; for example 2 minutes and 0 seconds gives
        ' 120.
        SE.スライド秒 = Math.Max(NumericUpDown分.Value * 60 + NumericUpDown秒.Value, 1)
    End Sub
    Private Sub ComboBox拡大限度_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox拡大限度.SelectedIndexChanged
        SE.拡大限度 = Val(ComboBox拡大限度.Text)
        画像の再表示()
    End Sub
    Private Sub CheckBoxスライドショー_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxスライドショー.CheckedChanged
        Dim f As Boolean = CheckBoxスライドショー.Checked
        ' Visibility is updated even during load, but SE is written only once the form can be
        ' selected.
        NumericUpDown分.Visible = f
        Label分.Visible = f
        NumericUpDown秒.Visible = f
        Label秒.Visible = f
        If Not Me.CanSelect Then Exit Sub
        SE.スライドショー = f
    End Sub
    Private Sub PictureBox_Help_Click(sender As System.Object, e As System.EventArgs) Handles PictureBox_Help.Click
        Help("setting")
    End Sub
    Private Sub Button閉じる_Click(sender As System.Object, e As System.EventArgs)
        Me.Close()
    End Sub
    Private Sub CheckBoxタスクバー_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CheckBoxタスクバー.CheckedChanged
        If Not Me.CanFocus Then Exit Sub
        SE.タスクバー = CheckBoxタスクバー.Checked
        ' ShowInTaskbar is switched while the window is minimized, and it is always restored to
        ' Normal afterwards, even if it was maximized before.
        Fm画像表示.WindowState = FormWindowState.Minimized
        Fm画像表示.ShowInTaskbar = SE.タスクバー
        Fm画像表示.WindowState = FormWindowState.Normal
    End Sub
    Private Sub LinkLabelを開く_LinkClicked(sender As System.Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabelを開く.LinkClicked
        ProcessStart(Getショートカットを作成する場所())
    End Sub

    Private Sub CheckBoxサブフォルダも巡回する_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CheckBoxサブフォルダも巡回する.CheckedChanged
        If Not Me.CanFocus Then Exit Sub
        SE.サブフォルダも巡回する = CheckBoxサブフォルダも巡回する.Checked
    End Sub
    Private Sub Button共通設定_Click(sender As System.Object, e As System.EventArgs) Handles Button共通設定.Click
        Dim f As New Form共通設定
        f.ShowDialog()
        f.Dispose()
    End Sub

    Private Sub Button枠色_Click(sender As System.Object, e As System.EventArgs) Handles Button枠色.Click
        With Me.ColorDialog1
            ' The frame colour is read from and saved to My.Settings, not SE; SE.枠色 only takes the
            ' picture box colour when the form closes.
            .Color = My.Settings.枠色
            If .ShowDialog = DialogResult.OK Then
                My.Settings.枠色 = .Color
                PictureBox枠色.BackColor = .Color
                'color変更は、画像再表示不要
                Fm画像表示.Panel1.BackColor = .Color
            End If
        End With
    End Sub
    Private Sub NumericUpDown枠幅_ValueChanged(sender As System.Object, e As System.EventArgs) Handles NumericUpDown枠幅.ValueChanged
        ' Reacts only while the box has focus, so the value assigned in WhenLoad and changes made
        ' from code do not write SE or reload the image.
        If NumericUpDown枠幅.Focused = False Then Exit Sub
        SE.枠幅 = NumericUpDown枠幅.Value
        画像の再表示()
    End Sub

    Private Sub Button初期画像表示_Click(sender As System.Object, e As System.EventArgs) Handles Button初期画像表示.Click
        Fm画像表示.初期画像表示()
    End Sub

    Private Sub CheckBoxランダム順_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CheckBoxランダム順.CheckedChanged
        If Not Me.CanFocus Then Exit Sub
        SE.シャッフル = CheckBoxランダム順.Checked
        ' Turning shuffle on or off restarts the display from the initial image, so the new order
        ' takes effect at once.
        Fm画像表示.初期画像表示()
    End Sub
    Private Sub CheckBox最背面_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CheckBox背面化.CheckedChanged
        If Not Me.CanFocus Then Exit Sub
        SE.背面化 = CheckBox背面化.Checked
    End Sub
End Class
