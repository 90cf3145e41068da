''' <summary>
''' Builds the list of pictures in one folder and walks through it forward and backward, optionally
''' moving on to other folders under it when either end is passed. CFiles lists a folder's picture
''' files lazily on the first path request, resolving .lnk shortcuts to their targets, then either
''' shuffles them or sorts them with MyFileNameComparer and starts at the file it was initialized
''' with. When subfolder cycling is on, wrapping past an end asks the Folders helper for the next or
''' previous folder. Folders reads its list once and keeps paths relative to the top folder, plus
''' absolute shortcut targets. Helper functions format sizes, read size, date and GPS from EXIF, and
''' write 48×48 icons.
''' </summary>
Module ModuleFiles
    ''' <summary>
    ''' Divides by 1024 and rounds to a whole number with thousands separators, e.g. 2560000 bytes
    ''' gives "2,500 KB"; sizes under 512 bytes show "0 KB".
    ''' </summary>
    Public Function FileSize表記(siz As Long) As String
        Return (siz / 1024).ToString("#,##0") & " KB"
    End Function
    Public Class Exif情報
        Public width As Integer
        Public height As Integer
        Public 撮影日 As String = ""
        Public 経度 As String = ""
        Public 緯度 As String = ""
    End Class
    ''' <summary>
    ''' Size from the picture, 撮影日 from EXIF DateTimeOriginal, and 緯度/経度 in signed decimal
    ''' degrees (south and west negative); a tag the file lacks stays "".
    ''' </summary>
    Public Function Get画像情報(path As String) As Exif情報
        ' Any failure inside the Try, such as an unreadable file or a date that doesn't match the
        ' pattern, ends reading early: fields already set keep their values and the rest stay at
        ' their defaults.
        Dim ex As New Exif情報
        Try
            Using img As Image = Image.FromFile(path)
                ex.width = img.Width
                ex.height = img.Height
                Dim ids = img.PropertyIdList
                If ids.Contains(&H9003) Then
                    ' The EXIF date is ASCII with trailing NULs, which are trimmed before exact
                    ' parsing; the result is reformatted in the current culture's default DateTime
                    ' format.
                    Dim s = System.Text.Encoding.ASCII.GetString(img.GetPropertyItem(&H9003).Value).TrimEnd(ChrW(0))
                    ex.撮影日 = DateTime.ParseExact(s, "yyyy:MM:dd HH:mm:ss", Nothing).ToString
                End If
                ' Tags 1 and 2 hold the latitude reference and value, tags 3 and 4 the longitude
                ' reference and value; both tags of a pair must exist.
                If ids.Contains(1) AndAlso ids.Contains(2) Then ex.緯度 = GPS度(img.GetPropertyItem(2), img.GetPropertyItem(1), "S")
                If ids.Contains(3) AndAlso ids.Contains(4) Then ex.経度 = GPS度(img.GetPropertyItem(4), img.GetPropertyItem(3), "W")
            End Using
        Catch e As Exception
        End Try
        Return ex
    End Function
    ''' <summary>
    ''' Each GPS value holds three unsigned rationals (4-byte numerator, 4-byte denominator) for
    ''' degrees, minutes and seconds, and term i is divided by 60^i. E.g. 35/1, 30/1, 36/1 gives 35
    ''' + 0.5 + 0.01 = 35.51, negated when the reference letter equals 負方位.
    ''' </summary>
    Private Function GPS度(度分秒 As Imaging.PropertyItem, 方位 As Imaging.PropertyItem, 負方位 As String) As String
        Dim d As Double = 0
        For i = 0 To 2
            d += BitConverter.ToUInt32(度分秒.Value, i * 8) / BitConverter.ToUInt32(度分秒.Value, i * 8 + 4) / 60 ^ i
        Next
        If Chr(方位.Value(0)) = 負方位 Then d = -d
        ' Invariant culture keeps a dot as the decimal separator; at most six decimals are
        ' written.
        Return d.ToString("0.######", Globalization.CultureInfo.InvariantCulture)
    End Function
    ''' <summary>
    ''' Writes a 48×48 icon of the picture, making its folder first.
    ''' </summary>
    Public Sub アイコンファイル作成(img As Image, path As String)
        IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(path))
        ' The picture is stretched to 48×48 regardless of aspect ratio, turned into an icon handle
        ' and written over any existing file.
        Using bmp As New Bitmap(img, 48, 48), ico As Icon = Icon.FromHandle(bmp.GetHicon()), fs As New IO.FileStream(path, IO.FileMode.Create)
            ico.Save(fs)
        End Using
    End Sub
    Public Class CFiles
        Private 画像フォルダ As String
        Private 初期選択ファイル As String
        ''' <summary>
        ''' Holds bare file names for ordinary files but full target paths for shortcuts; 画像_path
        ''' tells them apart by a drive colon in the second character.
        ''' </summary>
        Private 画像Files As New List(Of String)
        ''' <summary>
        ''' Index of the current entry; -1 after 初期化 until the start file is found.
        ''' </summary>
        Private 選択IX As Integer
        Private GetFiels済 As Boolean
        Private FD As New Folders
        Private サブフォルダも巡回する As Boolean = False  'ユーザー指示によるサブフォルダの混ぜ
        Private シャッフル As Boolean = False       'ユーザー指示によるシャフルの有無
        ''' <summary>
        ''' Only records the start file and folder; the listing itself is deferred until the first
        ''' path request.
        ''' </summary>
        Public Sub 初期化(画像path As String, サブフォルダ指示 As Boolean, シャッフル指示 As Boolean)
            初期選択ファイル = IO.Path.GetFileName(画像path)
            画像フォルダ = IO.Path.GetDirectoryName(画像path)
            シャッフル = シャッフル指示
            GetFiels済 = False
            選択IX = -1
            ' Subfolder cycling stays off when the folder has neither subfolders nor folder
            ' shortcuts.
            If サブフォルダ指示 Then
                FD.フォルダ指定(画像フォルダ, シャッフル)
                サブフォルダも巡回する = FD.サブフォルダが有る
            Else
                サブフォルダも巡回する = False
            End If
        End Sub
        Public Sub サブフォルダも巡回するのを変更(新サブフォルダ指示 As Boolean)
            If 新サブフォルダ指示 Then
                If Not サブフォルダも巡回する Then
                    FD.フォルダ指定(画像フォルダ, シャッフル)
                    サブフォルダも巡回する = FD.サブフォルダが有る
                End If
            Else
                ' Turning cycling off clears the folder list and forces a relist on the next
                ' request; 画像フォルダ stays at whatever folder is current.
                If サブフォルダも巡回する Then
                    FD.Clear()
                    GetFiels済 = False
                    サブフォルダも巡回する = False
                End If
            End If
        End Sub
        Private Sub GetFiels()
            GetFiels済 = True
            画像Files.Clear()
            For Each path As String In IO.Directory.GetFiles(画像フォルダ)
                Dim ext = IO.Path.GetExtension(path).ToLower
                Dim file = IO.Path.GetFileName(path)
                ' A shortcut is replaced by its target path and judged by the target's extension;
                ' names starting with "._" are skipped.
                If ext = ".lnk" Then
                    file = GetショートカットLinkPath(path)
                    ext = IO.Path.GetExtension(file).ToLower
                End If
                If is画像拡張子(ext) AndAlso Left(file, 2) <> "._" Then 画像Files.Add(file)
            Next
            ' Fisher–Yates shuffle: each position from the end swaps with a random position at or
            ' before it.
            If シャッフル Then
                Dim rnd As New Random()
                Dim n As Integer = 画像Files.Count
                Dim hs As String

                While n > 1
                    n -= 1
                    Dim k As Integer = rnd.Next(n + 1)
                    hs = 画像Files(k)
                    画像Files(k) = 画像Files(n)
                    画像Files(n) = hs
                End While


            Else

                Dim comparer As IComparer(Of String) = New MyFileNameComparer()
                画像Files.Sort(comparer)
            End If

            ' If the start file is absent, 選択IX keeps its previous value; after a folder change
            ' NextFolder or BackFolder overwrite it anyway.
            Dim 初期 = IO.Path.GetFileName(初期選択ファイル)
            For ix = 0 To 画像Files.Count - 1
                If 画像Files(ix) = 初期 Then 選択IX = ix : Exit Sub
            Next
        End Sub
        Private Sub 初期ix決定()
            For ix = 0 To 画像Files.Count - 1
                If 画像Files(ix) = 初期選択ファイル Then 選択IX = ix : Exit Sub
            Next

        End Sub
        ''' <summary>
        ''' Removes the first entry equal to the full path (shortcut targets), or else the first one
        ''' equal to the bare file name; 選択IX is not adjusted.
        ''' </summary>
        Sub Delete(path As String)
            Dim file = IO.Path.GetFileName(path)
            画像Files.Remove(If(画像Files.Contains(path), path, file))
        End Sub
        Function Next画像_path() As String
            Return 画像_path(1)
        End Function
        Function Back画像_path() As String
            Return 画像_path(-1)
        End Function
        Function 画像_path() As String
            Return 画像_path(0)
        End Function
        ''' <summary>
        ''' Moves by ad and wraps, e.g. with 3 files at index 2, ad = 1 gives 3, so the index
        ''' becomes 0 and, with cycling on, the next non-empty folder is loaded and its first file
        ''' returned. Going below 0 likewise jumps to the last file, or to the previous folder's
        ''' last file.
        ''' </summary>
        Private Function 画像_path(ad As Integer) As String
            If Not GetFiels済 Then GetFiels()
            If 画像Files.Count = 0 Then Return ""
            選択IX += ad : If 選択IX >= 画像Files.Count Then 選択IX = 0 : If サブフォルダも巡回する Then NextFolder()
            If 選択IX < 0 Then 選択IX = 画像Files.Count - 1 : If サブフォルダも巡回する Then BackFolder()
            Dim file = 画像Files(選択IX)
            ' Entries with a drive colon are shortcut targets and are returned unchanged.
            If Mid(file, 2, 1) = ":" Then Return file
            Return IO.Path.Combine(画像フォルダ, file)
        End Function
        Private Sub NextFolder()
            画像フォルダ = FD.GetNextFolder
            GetFiels()
            ' Empty folders are skipped by moving on again.
            If 画像Files.Count = 0 Then NextFolder()
            選択IX = 0
        End Sub
        Private Sub BackFolder()
            画像フォルダ = FD.GetBackFolder
            GetFiels()
            If 画像Files.Count = 0 Then BackFolder()
            選択IX = 画像Files.Count - 1
        End Sub
    End Class
    Private Class Folders
        Private Folder As String
        Private h As New List(Of String)
        Private Ix As Integer
        Private IxMax As Integer
        Private IsRead As Boolean = False   '既に取得済か
        Private シャッフルする As Boolean = False
        Public サブフォルダが有る As Boolean
        ''' <summary>
        ''' Only marks the list as unread; the directory tree is scanned on the first Get call.
        ''' </summary>
        Public Sub フォルダ指定(path As String, シャッフル指示 As Boolean)
            シャッフルする = シャッフル指示
            Folder = path
            IsRead = False
            サブフォルダが有る = IO.Directory.GetDirectories(path).Length > 0 OrElse フォルダリンクがある(path)
        End Sub
        Private Function フォルダリンクがある(path As String) As Boolean
            For Each path In IO.Directory.GetFiles(path, "*.lnk")
                If IO.Directory.Exists(GetショートカットLinkPath(path)) Then Return True
            Next
            Return False
        End Function
        Public Sub Clear()
            h.Clear()
            サブフォルダが有る = False   'かんぜんなclear
        End Sub

        ''' <summary>
        ''' h(0) is the top folder itself, followed by every descendant directory relative to it,
        ''' then absolute targets of folder shortcuts directly in the top folder.
        ''' </summary>
        Private Sub Read()
            Dim allF = IO.Directory.GetDirectories(Folder, "*", IO.SearchOption.AllDirectories)
            ' Mid is 1-based and the separator is skipped. For "C:\pic" (6 chars) this gives 8, so
            ' "C:\pic\a\b" is stored as "a\b"; a drive root "C:\" counts without its separator.
            Dim LeftRem As Integer = Len(Folder.TrimEnd("\"c, "/"c)) + 2   '// ２ は\とゼロ始まりの補正
            h.Clear()
            h.Add(Folder)   'top directory

            For Each path As String In allF
                h.Add(Mid(path, LeftRem))
            Next
            For Each path As String In IO.Directory.GetFiles(Folder, "*.lnk")
                Dim f = GetショートカットLinkPath(path)
                If IO.Directory.Exists(f) Then h.Add(f)
            Next


            IxMax = h.Count - 1
            ' Ix starts at 0, so the first GetNextFolder returns h(1) and the first GetBackFolder
            ' returns h(IxMax); with one entry both return h(0).
            Ix = 0
            If シャッフルする Then シャッフル()
            IsRead = True
        End Sub
        ''' <summary>
        ''' Same shuffle as in CFiles, applied to the whole folder list including the top folder
        ''' entry.
        ''' </summary>
        Private Sub シャッフル()
            Dim rnd As New Random()
            Dim n As Integer = h.Count

            While n > 1
                n -= 1
                Dim k As Integer = rnd.Next(n + 1)
                Dim value = h(k)
                h(k) = h(n)
                h(n) = value
            End While

        End Sub
        Public Function GetNextFolder() As String
            If Not IsRead Then Read()
            Ix += 1 : If Ix > IxMax Then Ix = 0
            Return IxToFolder()
        End Function
        Public Function GetBackFolder() As String
            If Not IsRead Then Read()
            Ix -= 1 : If Ix < 0 Then Ix = IxMax
            Return IxToFolder()
        End Function
        ''' <summary>
        ''' Absolute entries (top folder, shortcut targets) are recognized by a drive colon; the
        ''' rest are joined to the top folder.
        ''' </summary>
        Private Function IxToFolder() As String
            Dim fol As String = h(Ix)
            If fol = "" Then Return Folder
            If Mid(fol, 2, 1) = ":" Then Return fol
            Return IO.Path.Combine(Folder, fol)
        End Function
    End Class

    Public Class MyFileNameComparer
        Implements IComparer(Of String)
        ''' <summary>
        ''' Natural order for file names. '.' becomes a control character so it sorts before
        ''' printable ones, e.g. "a.jpg" before "a1.jpg". Differing digits compare by the value of
        ''' the whole digit run: "img9.jpg" vs "img10.jpg" differ at index 3, the runs "9" and "10"
        ''' start there, and 9 &lt; 10 gives -1.
        ''' </summary>
        Public Function Compare(ByVal 文字列x As String, ByVal 文字列y As String) As Integer Implements System.Collections.Generic.IComparer(Of String).Compare
            Dim i As Integer
            Dim xLen As Integer = 文字列x.Length
            Dim yLen As Integer = 文字列y.Length
            For i = 0 To Math.Min(xLen, yLen) - 1
                Dim x As Char = 文字列x.Chars(i)
                Dim y As Char = 文字列y.Chars(i)

                If x = "."c Then x = ChrW(31)
                If y = "."c Then y = ChrW(31)

                If x <> y Then
                    If Char.IsDigit(x) AndAlso Char.IsDigit(y) Then
                        '数順入れ替え
                        Dim st As Integer = i
                        ' Backs up to the start of the digit run; since all earlier characters
                        ' matched, the same start also applies to 文字列y.
                        While st > 0 AndAlso 文字列x.Chars(st - 1) >= "0"c AndAlso 文字列x.Chars(st - 1) <= "9"c
                            st -= 1
                        End While
                        Dim xn As String = Get数字列(文字列x, st)
                        Dim yn As String = Get数字列(文字列y, st)
                        Dim xd = Val(xn)
                        Dim yd = Val(yn)
                        If xd <> yd Then Return 数比較結果(xd, yd)
                        ' Equal values with different text, such as "01" and "1", fall back to
                        ' string comparison.
                        If xn <> yn Then Return 文字列比較結果(xn, yn)
                        i += Len(xn)
                    Else
                        '「666.jpg」<「7.jpg」と同じにするため文字コード順
                        Return 文字比較結果(x, y)
                    End If
                End If
            Next

            '先頭から比較してすべて同じであれば文字列の長さを比較する
            If xLen <> yLen Then Return 数比較結果(xLen, yLen)

            Return 0
        End Function
        ''' <summary>
        ''' The three result helpers never return 0; callers only reach them with unequal arguments.
        ''' </summary>
        Private Function 数比較結果(ByVal x As Double, ByVal y As Double) As Integer
            If x > y Then Return 1 Else Return -1
        End Function
        Private Function 文字比較結果(ByVal x As Char, ByVal y As Char) As Integer
            If x > y Then Return 1 Else Return -1
        End Function
        Private Function 文字列比較結果(ByVal x As String, ByVal y As String) As Integer
            If x > y Then Return 1 Else Return -1
        End Function
        ''' <summary>
        ''' Collects the run of ASCII digits starting at p; returns "" if the character at p is not
        ''' a digit.
        ''' </summary>
        Private Function Get数字列(ByVal s As String, ByVal p As Integer) As String
            Dim sb As New System.Text.StringBuilder()
            For i As Integer = p To s.Length - 1
                Dim c As Char = s.Chars(i)
                If c < "0"c OrElse "9"c < c Then Exit For
                sb.Append(c)
            Next
            Return sb.ToString()
        End Function
    End Class

End Module
