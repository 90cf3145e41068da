''' <summary>
''' One viewer window's settings. They start from My.Settings, the start reads the shortcut's
''' arguments into them (引値読込), and ToString引値 writes them back out as those arguments.
''' </summary>
Public Class Class設定
    Public 画像path As String = My.Settings.画像path
    Public スライドショー As Boolean = False
    Public スライド秒 As Integer = My.Settings.スライド秒
    Public シャッフル As Boolean = False
    Public サブフォルダも巡回する As Boolean = False
    Public 拡大指示 As Boolean = My.Settings.拡大指示
    Public 拡大対象率 As Double = My.Settings.拡大対象率
    Public 拡大限度 As Double = My.Settings.拡大限度
    Public 縮小指示 As Boolean = My.Settings.縮小指示
    Public 縮小対象横幅率 As Double = Val(My.Settings.縮小対象横幅率)
    Public 縮小対象縦幅率 As Double = Val(My.Settings.縮小対象縦幅率)
    Public タスクバー As Boolean = My.Settings.タスクバー
    Public 枠色 As Color = My.Settings.枠色
    Public 枠幅 As Integer = My.Settings.枠幅
    Public 背面化 As Boolean = My.Settings.背面化
    ''' <summary>
    ''' Point.Empty means no centre was given, so the window opens in the middle of the screen.
    ''' </summary>
    Public 中心位置 As Point = Point.Empty

    ''' <summary>
    ''' The quoted picture path, then one "/name=value" per option, with no spaces inside a value.
    ''' </summary>
    Public Function ToString引値() As String
        Dim iv = Globalization.CultureInfo.InvariantCulture
        Return Qt(画像path) & " /スライドショー=" & スライドショー & " /スライド秒=" & スライド秒 &
            " /シャッフル=" & シャッフル & " /サブフォルダも巡回する=" & サブフォルダも巡回する &
            " /拡大指示=" & 拡大指示 & " /拡大対象率=" & 拡大対象率.ToString(iv) & " /拡大限度=" & 拡大限度.ToString(iv) &
            " /縮小指示=" & 縮小指示 & " /縮小対象横幅率=" & 縮小対象横幅率.ToString(iv) & " /縮小対象縦幅率=" & 縮小対象縦幅率.ToString(iv) &
            " /タスクバー=" & タスクバー & " /枠色=" & ColorTranslator.ToHtml(枠色) & " /枠幅=" & 枠幅 & " /背面化=" & 背面化 &
            " /中心位置=" & 中心位置.X & "," & 中心位置.Y
    End Function

    ''' <summary>
    ''' Reads back what ToString引値 wrote; an argument that is no option is the picture path.
    ''' </summary>
    Public Sub 引値読込(引値 As IEnumerable(Of String))
        For Each a As String In 引値
            Dim s As New Split2(a, "=")
            If Left(a, 1) <> "/" OrElse Not s.区切りが在った Then
                画像path = a
                Continue For
            End If
            Dim v As String = s.後半
            Select Case Mid(s.前半, 2)
                Case "スライドショー" : スライドショー = CBool(v)
                Case "スライド秒" : スライド秒 = Val(v)
                Case "シャッフル" : シャッフル = CBool(v)
                Case "サブフォルダも巡回する" : サブフォルダも巡回する = CBool(v)
                Case "拡大指示" : 拡大指示 = CBool(v)
                Case "拡大対象率" : 拡大対象率 = Val(v)
                Case "拡大限度" : 拡大限度 = Val(v)
                Case "縮小指示" : 縮小指示 = CBool(v)
                Case "縮小対象横幅率" : 縮小対象横幅率 = Val(v)
                Case "縮小対象縦幅率" : 縮小対象縦幅率 = Val(v)
                Case "タスクバー" : タスクバー = CBool(v)
                Case "枠色" : 枠色 = ColorTranslator.FromHtml(v)
                Case "枠幅" : 枠幅 = Val(v)
                Case "背面化" : 背面化 = CBool(v)
                Case "中心位置"
                    Dim xy As New Split2(v, ",")
                    中心位置 = New Point(Val(xy.前半), Val(xy.後半))
            End Select
        Next
    End Sub

    ''' <summary>
    ''' Writes the settings that have a My.Settings of the same name back there.
    ''' </summary>
    Public Sub Settingsへ戻す()
        With My.Settings
            .画像path = 画像path
            .スライド秒 = スライド秒
            .拡大指示 = 拡大指示
            .拡大対象率 = 拡大対象率
            .拡大限度 = 拡大限度
            .縮小指示 = 縮小指示
            .縮小対象横幅率 = 縮小対象横幅率
            .縮小対象縦幅率 = 縮小対象縦幅率
            .タスクバー = タスクバー
            .枠色 = 枠色
            .枠幅 = 枠幅
            .背面化 = 背面化
        End With
    End Sub
End Class
