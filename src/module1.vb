' Helper routines for a WinForms app: placing forms and the cursor on screen, forcing focus,
' checking image extensions from drag-and-drop, formatting sequence numbers, evaluating arithmetic
' text, and reading and writing shortcut files through late-bound COM. The screen-fitting routine
' 枠を画面内に収める records in WO_is枠変更 and WO_枠差異 how far it moved the frame, and 枠移動後マウス位置を修正する later
' reads those fields to shift the cursor by the same amount. So the cursor correction is only
' meaningful right after a fitting call, and any later fitting call overwrites the recorded
' offset.
Imports System.IO

Module Module1

    ''' <summary>
    ''' Offset of the last clamp done by 枠を画面内に収める, written on every call even when nothing moved.
    ''' </summary>
    Dim WO_枠差異 As Point
    Dim WO_is枠変更 As Boolean

    Public MenuCmd As String

    Public Const GA_PARENT As Integer = 1
    Public Const GA_ROOT As Integer = 2
    Public Const GA_ROOTOWNER As Integer = 3

    <System.Runtime.InteropServices.DllImport("USER32.DLL", CharSet:=System.Runtime.InteropServices.CharSet.Auto)> Private Function FindWindow(ByVal lpClassName As String,
ByVal lpWindowName As String) As IntPtr
    End Function

    '親ウィンドウを設定する
    <System.Runtime.InteropServices.DllImport("USER32.DLL", CharSet:=System.Runtime.InteropServices.CharSet.Auto)> Private Function SetParent(ByVal hWndChild As IntPtr,
    ByVal hWndNewParent As IntPtr) As IntPtr
    End Function

    Declare Function GetWindowThreadProcessId Lib "user32.dll" (ByVal hwnd As IntPtr, ByRef lpdwProcessId As Integer) As Integer
    Declare Function GetForegroundWindow Lib "user32.dll" () As IntPtr
    Declare Function AttachThreadInput Lib "user32.dll" (ByVal idAttach As Integer, ByVal idAttachTo As Integer, ByVal fAttach As Integer) As Boolean
    ''' <summary>
    ''' Divides the horizontal DPI by the 96 DPI baseline, so 144 DPI gives 1.5 and 96 DPI gives
    ''' 1.0.
    ''' </summary>
    Public Function 解像倍率取得(m As Form) As Double
        ' 現在のDPIによるスケーリングファクターを取得
        Using g = Graphics.FromHwnd(m.Handle)
            Return g.DpiX / 96.0F
        End Using
    End Function
    '*********************************
    'FindWindowで親ウィンドウのハンドルを取得する
    'SetParentで親ウィンドウに設定する
    '*********************************
    Public Sub 最背面化(hwnd As IntPtr)

        Dim Hwnd2 As IntPtr
        Hwnd2 = FindWindow(Nothing,
                           "Program Manager")
        If Not Hwnd2.Equals(IntPtr.Zero) Then
            SetParent(hwnd, Hwnd2)
        End If

    End Sub
    ''' <summary>
    ''' Windows may refuse to activate a window from a thread that does not own the foreground.
    ''' Temporarily attaching this thread's input to the foreground thread lets Activate succeed,
    ''' and the input is detached again afterwards. Any exception is swallowed, so a failure simply
    ''' leaves focus where it was.
    ''' </summary>
    Public Sub 強制的にフォーカスを奪う(fm As Form)
        Try

            Dim ForegroundWin As IntPtr,
                ForegroundThreadID As Integer,
                OwnThreadID As Integer

            ForegroundWin = GetForegroundWindow() '最前面のウィンドウ（プロセス）のハンドルを取得する
            ' The process id output is not used; only the returned thread id matters.
            ForegroundThreadID = GetWindowThreadProcessId(ForegroundWin, IntPtr.Zero.ToInt32)    '最前面のウィンドウのスレッドID取得
            OwnThreadID = GetWindowThreadProcessId(fm.Handle, 0)    '自分自身のスレッドID取得
            AttachThreadInput(OwnThreadID, ForegroundThreadID, True)    '自分自身のスレッドに最前面ウィンドウのスレッドをアタッチ
            fm.Activate()   'ウィンドウをアクティブ化
            AttachThreadInput(OwnThreadID, ForegroundThreadID, False)   'アタッチ解除

        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Converting the form's own screen location to client coordinates gives minus the title bar
    ''' and border height. Subtracting it turns a client-area Y into an offset from the window's top
    ''' edge: with Y 50 and a 31-pixel frame the offset is 81. Horizontally the cursor lands at half
    ''' the form width.
    ''' </summary>
    Public Sub Formをマウス位置に配置(fm As Form, クライアント領域上端からのY As Integer)
        Dim 相対距離 As Integer
        相対距離 = クライアント領域上端からのY - fm.PointToClient(fm.Location).Y
        Formをマウス位置に配置(fm, New Drawing.Size(fm.Size.Width * 0.5, 相対距離))
    End Sub
    ''' <summary>
    ''' The offset is the control's centre relative to the form's top-left, so the form is placed
    ''' with that control under the cursor. The cursor is then moved onto the control's centre,
    ''' because screen clamping may have shifted the form away from it.
    ''' </summary>
    Public Sub Formをマウス位置に配置(fm As Form, c As System.Windows.Forms.Control)
        Dim 相対距離 As Point
        相対距離 = c.Parent.PointToScreen(c.Location + New Size(c.Width / 2, c.Height / 2)) - fm.Location
        Formをマウス位置に配置(fm, 相対距離)
        マウスカーソル位置指定(c, 0)
    End Sub
    ''' <summary>
    ''' The form's top-left is placed at the cursor minus the offset, then pulled back inside the
    ''' working area.
    ''' </summary>
    Public Sub Formをマウス位置に配置(fm As Form, 相対point As Point)
        Dim 位置 As Point
        位置 = Cursor.Position - 相対point
        fm.Location = 位置
        Formを画面内に収める(fm)
    End Sub
    Public Sub マウスカーソル位置指定(c As Control, Optional y相対距離 As Integer = 0)
        Dim p As Point
        With c
            p.X = .Width / 2
            p.Y = .Height / 2 + y相対距離

            p = .PointToScreen(p)
        End With
        マウスカーソル位置指定(p)
    End Sub
    Public Sub マウスカーソル位置指定(c As Control, 相対位置 As Point)
        マウスカーソル位置指定(c.PointToScreen(相対位置))

    End Sub
    Public Sub マウスカーソル位置指定(位置 As Point)
        ' The cursor is hidden for the jump and shown again, so it is not drawn at the old spot.
        Cursor.Hide()
        Cursor.Position = 位置
        Cursor.Show()

    End Sub
    ''' <summary>
    ''' The new form starts flush against myForm's right edge. It is clamped to the working area of
    ''' myForm's screen, so near the screen edge it can overlap myForm.
    ''' </summary>
    Public Sub 新Formを右横に配置(myForm As Form, newForm As Form)
        Dim rect As Rectangle
        rect.Size = newForm.Size
        rect.Location = myForm.Location
        rect.X += myForm.Width
        枠を画面内に収める(myForm, rect)
        newForm.Location = rect.Location
    End Sub
    Public Sub 新Formを左横に配置(myForm As Form, newForm As Form)
        Dim rect As Rectangle
        rect.Size = newForm.Size
        rect.Location = myForm.Location
        ' Shifting left by the new form's width makes its right edge touch myForm's left edge.
        rect.X -= newForm.Width
        枠を画面内に収める(myForm, rect)
        newForm.Location = rect.Location
    End Sub
    Public Sub Formを画面内に収める(fm As Form)
        Dim rect As Rectangle
        rect = New Rectangle
        rect.Location = fm.Location
        rect.Size = fm.Size
        枠を画面内に収める(fm, rect)
        fm.Location = rect.Location
    End Sub
    ''' <summary>
    ''' Clamps the rectangle in place, by reference, to the working area of the screen holding fm.
    ''' Only the position changes, never the size.
    ''' </summary>
    Public Sub 枠を画面内に収める(fm As Form, ByRef 枠 As Rectangle)

        Dim 位 As Point
        Dim area As Rectangle

        area = Screen.GetWorkingArea(fm)

        ' Shrinking the area by the frame size turns it into the range of allowed top-left
        ' positions. In a 0,0,1920,1040 area, a 400x300 frame at 1700,900 is moved to 1520,740,
        ' and the recorded offset is -180,-160.
        area.Size = area.Size - 枠.Size

        位 = 枠.Location
        枠.X = Math.Max(枠.X, area.X)
        枠.X = Math.Min(枠.X, area.X + area.Width)
        枠.Y = Math.Max(枠.Y, area.Y)
        枠.Y = Math.Min(枠.Y, area.Y + area.Height)

        ' These fields are what 枠移動後マウス位置を修正する reads afterwards.
        WO_is枠変更 = 位 <> 枠.Location
        WO_枠差異 = 枠.Location - 位

    End Sub
    ''' <summary>
    ''' Moves the cursor by the offset of the last clamp, so it keeps the same spot relative to the
    ''' moved frame.
    ''' </summary>
    Public Sub 枠移動後マウス位置を修正する()
        If WO_is枠変更 Then
            マウスカーソル位置指定(Cursor.Position + WO_枠差異)
        End If
    End Sub
    ''' <summary>
    ''' Uses the window bounds in screen coordinates, title bar included. A cursor on the right or
    ''' bottom edge counts as outside.
    ''' </summary>
    Public Sub Form画面外時終了(fm As Form)
        Dim mp As Point
        Dim r As Rectangle

        mp = Cursor.Position

        r = New Rectangle
        r.Location = fm.Location
        r.Size = fm.Size
        If r.Contains(mp) = False Then
            '枠外
            fm.Close()
        End If
    End Sub
    Public Function is画像拡張子(ByVal ext As String) As Boolean
        ' Mid drops the leading dot that Path.GetExtension returns, so ".JPEG" becomes "jpeg". An
        ' empty extension becomes "" and returns False.
        ext = Mid(ext, 2).ToLower
        ' Alias spellings are first folded to one name, so the list below needs only "jpg" and
        ' "tif".
        Select Case ext
            Case "jpeg", "jpe", "jfif", "jif"
                ext = "jpg"
            Case "tiff"
                ext = "tif"
        End Select

        Select Case ext
            Case "jpg", "webp", "heic", "png", "gif", "bmp", "tif", "wmf", "emf", "ico", "svg", "psd", "cr3", "pdf"
                Return True
            Case Else
                Return False
        End Select


    End Function
    Public Sub 警戒音()
        Media.SystemSounds.Exclamation.Play()
    End Sub
    Public Sub 情報音()
        Media.SystemSounds.Asterisk.Play()
    End Sub
    Public Sub Help(htmlFile_WishoutExtention As String)
        ProcessStart(Path.Combine(Path.Combine(My.Application.Info.DirectoryPath, "doc"), htmlFile_WishoutExtention & ".html"))
    End Sub
    Public Sub ProcessStart(exePath As String)
        Try
            Process.Start(exePath)
        Catch ex As Exception
            MessageBox.Show(exePath & vbCrLf & ex.Message, "Process Start", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Public Sub File削除(path As String)

        Try
            My.Computer.FileSystem.DeleteFile(path, FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.SendToRecycleBin, FileIO.UICancelOption.DoNothing)

        Catch ex As Exception

            Beep()
            MessageBox.Show(path & vbCrLf & ex.Message, "削除失敗", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try
    End Sub
    ''' <summary>
    ''' Only the first dropped path is checked, so a drop is accepted when that first file has an
    ''' image extension. Text drops are refused here, although DragDropGetPath can return text.
    ''' </summary>
    Public Sub DragEnterSub(e As System.Windows.Forms.DragEventArgs)
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            If is画像拡張子(Path.GetExtension(DragDropGetPath(e))) Then

                e.Effect = DragDropEffects.Copy
            Else
                e.Effect = DragDropEffects.None
            End If
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub
    ''' <summary>
    ''' Returns the first dropped file, or the dropped text, or "" when neither is present or the
    ''' file list is empty.
    ''' </summary>
    Public Function DragDropGetPath(e As System.Windows.Forms.DragEventArgs) As String
        Dim s() As String
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            'FileDropされた時の処理
            s = e.Data.GetData("FileDrop", False)
            If s.Length > 0 Then
                Return s(0)
            Else
                Return ""
            End If
        ElseIf e.Data.GetDataPresent(DataFormats.Text, True) Then
            'TextDropされた時の処理
            Return e.Data.GetData(DataFormats.Text, False)
        Else
            Return ""
        End If
    End Function
    Public Sub ClipBoardClear()
        Try
            ' Clearing can throw when the clipboard is held by another process; a beep is the only
            ' sign of failure.
            Clipboard.Clear()
        Catch ex As Exception
            Beep()
        End Try
    End Sub
    ''' <summary>
    ''' Uses the format, prefix and suffix stored in the application settings.
    ''' </summary>
    Public Function 連番format(番号 As Integer) As String
        Return 連番format(番号, My.Settings.fh書式, My.Settings.fh接頭, My.Settings.fh接尾)
    End Function
    Public Function 連番format(番号 As Integer, 書式 As String, 接頭 As String, 接尾 As String) As String
        Dim s As String

        s = ""
        Try
            ' The number is formatted first. When the pattern does not start with a digit, that
            ' result is reused as a date/time pattern for the current time. With "000" and 7 the
            ' result is "007", and the digit check leaves it unchanged.
            s = Format(番号, 書式)
            If Char.IsDigit(Mid(書式, 1, 1)) = False Then
                s = Format(Now(), s)
            End If

        Catch ex As Exception
            ' On a format error s keeps whatever it held before the failure, and the prefix and
            ' suffix are still added.
            Beep()
        End Try
        s = 接頭 & s & 接尾
        Return s
    End Function

    Public Function コントロールが押されている() As Boolean
        Return ((Control.ModifierKeys And Keys.Control) = Keys.Control)
    End Function
    Public Function シフトキーが押されていいる() As Boolean
        Return ((Control.ModifierKeys And Keys.Shift) = Keys.Shift)
    End Function
    ''' <summary>
    ''' The new image is assigned before the old one is disposed, so the box never holds a disposed
    ''' image.
    ''' </summary>
    Public Sub SetPictureBoxImage(picbox As PictureBox, newimg As Image)
        Dim 古い画像 As Image
        古い画像 = picbox.Image
        picbox.Image = newimg
        If Not IsNothing(古い画像) Then
            古い画像.Dispose()
        End If
    End Sub
    Public Function GetショートカットLinkPath(ByVal ショートカットのパス As String) As String

        Dim リンク先のパス As String = ""

        ' Shell objects are created late-bound from the CLSID, so no interop reference is needed.
        ' Any failure returns "".
        Try
            'WshShellのオブジェクト型を取得する
            Dim shellType As Type =
                    Type.GetTypeFromCLSID(New Guid("72C24DD5-D70A-438B-8A42-98424B88AFB8"))

            'WshShellオブジェクトを作成する
            Dim shell As Object =
                    Activator.CreateInstance(shellType)

            'WshShortcutオブジェクトを作成する
            Dim shortcut As Object =
                    shellType.InvokeMember("CreateShortcut",
                                           Reflection.BindingFlags.InvokeMethod,
                                           Nothing, shell, New Object() {ショートカットのパス})

            リンク先のパス =
                    shellType.InvokeMember("TargetPath",
                                           Reflection.BindingFlags.GetProperty,
                                           Nothing, shortcut, Nothing)

            Dim パラメータ As String =
                    shellType.InvokeMember("Arguments",
                                           Reflection.BindingFlags.GetProperty,
                                           Nothing, shortcut, Nothing)


            'Shortcutオブジェクトを解放する
            System.Runtime.InteropServices.Marshal.FinalReleaseComObject(shortcut)
            'WshShellオブジェクトを解放する
            System.Runtime.InteropServices.Marshal.FinalReleaseComObject(shell)

        Catch ex As Exception
            Return ""
        End Try

        Return リンク先のパス

    End Function

    ''' <summary>
    ''' Returns "" on success or the exception message on failure. An empty icon path leaves the
    ''' shortcut's icon at its default.
    ''' </summary>
    Public Function Makeショートカットファイル(ByVal ショートカットのパス As String,
                ByVal ショートカットのリンク先 As String,
                パラメータ As String,
                作業フォルダ As String,
                Optional アイコンのパス As String = "") As String

        Try
            Dim shellType As Type =
                Type.GetTypeFromCLSID(New Guid("72C24DD5-D70A-438B-8A42-98424B88AFB8"))
            Dim shell As Object =
                Activator.CreateInstance(shellType)
            Dim shortcut As Object =
                shellType.InvokeMember("CreateShortcut",
                                       Reflection.BindingFlags.InvokeMethod,
                                       Nothing, shell, New Object() {ショートカットのパス})

            '2つのオブジェクトを作成
            'WshShellオブジェクトと、
            'WshShortcutオブジェクト

            'WshShortcutオブジェクトのプロパティを設定する
            'リンク先のパス
            shellType.InvokeMember("TargetPath",
                                   Reflection.BindingFlags.SetProperty,
                                   Nothing, shortcut, New Object() {ショートカットのリンク先})
            'パラメータの設定
            shellType.InvokeMember("Arguments",
                                   Reflection.BindingFlags.SetProperty,
                                   Nothing, shortcut, New Object() {パラメータ})
            '作業フォルダの設定
            shellType.InvokeMember("WorkingDirectory",
                                   Reflection.BindingFlags.SetProperty,
                                   Nothing, shortcut, New Object() {作業フォルダ})

            'アイコンのパスの設定
            If アイコンのパス <> "" Then
                shellType.InvokeMember("IconLocation",
                                       Reflection.BindingFlags.SetProperty,
                                       Nothing, shortcut, New Object() {アイコンのパス})
            End If

            'ショートカットを作成
            shellType.InvokeMember("Save",
                                   Reflection.BindingFlags.InvokeMethod,
                                   Nothing, shortcut, Nothing)


            'Shortcutオブジェクトを解放する
            System.Runtime.InteropServices.Marshal.FinalReleaseComObject(shortcut)
            'WshShellオブジェクトを解放する
            System.Runtime.InteropServices.Marshal.FinalReleaseComObject(shell)
        Catch ex As Exception
            Return ex.Message
        End Try

        Return ""

    End Function
    Public Function StartUpFolder() As String
        Return Environment.GetFolderPath(System.Environment.SpecialFolder.Startup)
    End Function
    ''' <summary>
    ''' Wraps the value in double quotes, such as for a path with spaces on a command line. Quotes
    ''' already inside it are not escaped.
    ''' </summary>
    Public Function Qt(s) As String
        Return """"c & s & """"c
    End Function

    Public Function マウス位置のディスプレーの中心(fm As Form) As Point
        Dim mp As Point = Cursor.Position
        Dim r As Rectangle

        ' This is the working area of the display under the mouse. For 0,0,1920,1040 the centre is
        ' 960,520.
        r = Screen.GetWorkingArea(mp)

        Return r.Location + New Size(r.Width * 0.5, r.Height * 0.5)
    End Function
    ''' <summary>
    ''' Text after the first apostrophe is dropped as a remark, and the rest is evaluated as a
    ''' DataTable expression: "2*3'note" yields 6. Any exception returns エラー値, which defaults to
    ''' 1.0.
    ''' </summary>
    Public Function 計算(式 As String, Optional エラー値 As Double = 1.0) As Double

        Dim s As New Split2(式, "'")

        Try
            Dim table As New DataTable
            Return table.Compute(s.前半(), "")
        Catch
            Return エラー値
        End Try
    End Function
    Public Function クリップボードに画像コピーされている() As Boolean

        Dim ido As IDataObject =
                Clipboard.GetDataObject()

        ' Only the Bitmap format is checked, so images placed on the clipboard only in other
        ' formats report False.
        If Not ido Is Nothing AndAlso
           ido.GetDataPresent(DataFormats.Bitmap) Then
            Return True
        End If

        Return False
    End Function
    ''' <summary>
    ''' The test square runs from 4 pixels before the point to 3 pixels after it, because
    ''' Rectangle.Contains excludes the right and bottom edges. With point 100,100, X values 96 to
    ''' 103 count as near.
    ''' </summary>
    Public Function マウス位置が近い(基準点 As Point) As Boolean
        Dim p1 As Point
        Dim r As Rectangle

        p1 = Cursor.Position

        r = New Rectangle
        r.Location = 基準点 - New Size(4, 4)
        r.Size = New Size(8, 8)

        If r.Contains(p1) Then
            Return True
        Else
            Return False

        End If

    End Function
    ''' <summary>
    ''' Closes the given form when the first extra mouse button is pressed anywhere on it. Handlers
    ''' are wired once in the constructor, so controls added later are not covered.
    ''' </summary>
    Public Class X1ボタンでClose
        Dim Form As Form


        Sub New(fm As Form)
            Form = fm
            SetAll_MouseDown(fm)
            AddHandler fm.MouseDown, AddressOf マウスダウン
        End Sub

        ''' <summary>
        ''' Recurses through every nested control and subscribes each one, because a MouseDown event
        ''' goes to the control under the cursor, not to its form.
        ''' </summary>
        Private Sub SetAll_MouseDown(ctrl As Control)
            If ctrl.HasChildren Then
                For Each c As Control In ctrl.Controls
                    SetAll_MouseDown(c)
                    AddHandler c.MouseDown, AddressOf マウスダウン
                Next

            End If
        End Sub

        Private Sub マウスダウン(sender As Object, e As MouseEventArgs)
            Select Case e.Button
                Case MouseButtons.XButton1


                    Form.Close()
            End Select
        End Sub
    End Class
    ''' <summary>
    ''' Cancelling the dialog returns the starting folder, so callers always get a usable path back.
    ''' </summary>
    Public Function Folder参照(最初に選択されているフォルダ As String) As String
        Dim FBD As FolderBrowserDialog

        FBD = New FolderBrowserDialog
        FBD.Description = "フォルダを選択してください。"
        FBD.SelectedPath = 最初に選択されているフォルダ
        FBD.ShowNewFolderButton = True


        If FBD.ShowDialog() = DialogResult.OK Then
            Return FBD.SelectedPath
        Else
            Return 最初に選択されているフォルダ
        End If
    End Function


    ''' <summary>
    ''' Splits text at the first occurrence of the separator, which is left out of both parts:
    ''' "a'b'c" with "'" gives "a" and "b'c". Empty text leaves both parts "" and the flag False.
    ''' </summary>
    Public Class Split2

        Private s0 As String = ""
        Private s1 As String = ""
        Public 区切りが在った As Boolean = False
        Public Sub New(text As String, 区切文字 As String)
            Dim i As Integer

            If text <> "" Then
                i = text.IndexOf(区切文字)
                If (i >= 0) Then
                    s0 = text.Substring(0, i)
                    ' Skipping Len(区切文字) characters allows separators longer than one character.
                    s1 = text.Substring(i + Len(区切文字))
                    区切りが在った = True
                Else
                    s0 = text
                    s1 = ""
                    区切りが在った = False
                End If
            End If
        End Sub
        Public Function 前半() As String
            Return s0
        End Function
        Public Function 後半() As String
            Return s1
        End Function
    End Class
    ''' <summary>
    ''' Fills the items from a CRLF list, skipping blank lines such as the one after a trailing break.
    ''' </summary>
    Public Sub ComboListSet(combo As ComboBox, list As String)
        With combo.Items
            .Clear()
            ' Without the blank-line check, a list ending in a line break would add an empty
            ' entry.
            For Each item In Split(list, vbCrLf)
                If item <> "" Then
                    .Add(item)
                End If
            Next
        End With
    End Sub
    ''' <summary>
    ''' Edits text in Form_TextBox as a dialog and returns it. 説明, when given, follows the title.
    ''' </summary>
    Public Function InputTextList(title As String, text As String, 説明 As String) As String
        Dim f As New Form_TextBox
        f.Text = title
        If 説明 <> "" Then f.Text &= " " & 説明
        f.TextBox1.Text = text
        f.ShowDialog()
        ' The text is read before Dispose, because the form's controls must not be used
        ' afterwards. The dialog result is ignored, so the edited text is returned however the
        ' dialog was closed.
        Dim s As String = f.TextBox1.Text
        f.Dispose()
        Return s
    End Function

End Module
