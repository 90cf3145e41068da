''' <summary>
''' Keeps a folder-picking ComboBox in step with a "parent folder" Button. SetPath is the central
''' step: it rebuilds the list around a path and then shows that path. Opening and closing the
''' drop-down, the keyboard handlers and the button all lead back to SetPath. The path shown when
''' the drop-down opens is kept in FolderSave. If the box is empty when the drop-down closes, that
''' saved path is passed to Module1.Folder参照 to get a replacement. An empty path stands for the
''' drive list.
''' </summary>
Module ModuleFolderSelect
    Public Class Class_FolderCombo
        Private FolderComboBox As ComboBox
        Private 親button As Button
        Private FolderSave As String

        Private Comboxを閉じた時に位置指定しない As Boolean = False
        Public Sub New(ByRef cb As ComboBox, ByRef 親b As Button)
            FolderComboBox = cb
            親button = 親b

            AddHandler FolderComboBox.DropDown, Sub() DropDownOpened()
            AddHandler FolderComboBox.DropDownClosed, Sub() DropDownClosed()
            AddHandler FolderComboBox.SelectedIndexChanged, Sub() SelectionChanged()

            AddHandler FolderComboBox.MouseClick, Sub() MouseClicked()
            AddHandler FolderComboBox.KeyDown, AddressOf ComboBoxフォルダ_KeyDown
            AddHandler FolderComboBox.KeyPress, AddressOf ComboBoxフォルダ_KeyPress
            AddHandler 親button.Click, Sub(a, e) 親フォルダへButton_Click()
        End Sub

        Private Sub ComboBoxフォルダ_KeyDown(sender As Object, e As KeyEventArgs)
            If isOpen() Then
                Select Case e.KeyData
                    Case Keys.Down
                        ComboBoxフォルダselectPlus(1)

                    ' Keys.Shift Or Keys.ShiftKey is the KeyData for pressing Shift on its own, so
                    ' Shift alone steps back one entry like Up.
                    Case Keys.Up, (Keys.Shift Or Keys.ShiftKey)
                        ComboBoxフォルダselectPlus(-1)

                End Select

                ' Marking every key as handled while the list is open stops the ComboBox's own
                ' navigation from running as well as ours.
                e.Handled = True
            End If
        End Sub

        Private Sub ComboBoxフォルダ_KeyPress(sender As Object, e As KeyPressEventArgs)
            'ComboBoxが開いている場合のキー動作
            If isOpen() Then

                Select Case e.KeyChar.ToString.ToLower
                    Case "e"
                        '一つ前のフォルダを選択
                        ComboBoxフォルダselectPlus(-1)

                    Case "d", " "
                        '次のフォルダを選択
                        ComboBoxフォルダselectPlus(1)

                    Case Else
                        'それ以外閉じる
                        FolderComboBox.DroppedDown = False

                End Select

                e.Handled = True
            End If

        End Sub

        ''' <summary>
        ''' Moves the selection by a and wraps at both ends. With 5 items, index 4 plus 1 gives 5,
        ''' which becomes 0. Index 0 minus 1 gives -1, which becomes 4.
        ''' </summary>
        Private Sub ComboBoxフォルダselectPlus(a As Integer)
            With FolderComboBox
                Dim needle As Integer = .SelectedIndex
                needle = needle + a
                If needle >= .Items.Count Then
                    needle = 0
                End If
                If needle < 0 Then
                    needle = .Items.Count - 1
                End If
                .SelectedIndex = needle
            End With
        End Sub

        Public Function GetPath() As String
            Return FolderComboBox.Text
        End Function

        Public Sub SetPath(path As String)
            Folderのリスト設定(path)
            ' Text is also set, so the path still shows when it is not one of the items, for
            ' example when the list could not be built.
            FolderComboBox.SelectedItem = path
            FolderComboBox.Text = path
        End Sub

        Public Function isOpen() As Boolean
            Return FolderComboBox.DroppedDown
        End Function

        Private Sub MouseClicked()
        End Sub

        Private Sub SelectionChanged()
        End Sub

        Private Sub DropDownOpened()
            ' Saves the path on opening so that DropDownClosed can fall back to it if the box ends
            ' up empty.
            FolderSave = GetPath()
            ComboBoxフォルダにマウスカーソル位置指定()
        End Sub

        Private Sub DropDownClosed()
            ' The cursor is moved back to the centre of the box only if it is over the list area.
            If マウスはコンボボックスが開いた時の領域内である() Then
                ComboBoxフォルダにマウスカーソル位置指定()
            End If

            Dim path As String = GetPath()
            ' An empty path means the blank first entry was chosen.
            If path = "" Then
                path = Module1.Folder参照(FolderSave)
            End If

            SetPath(path)

        End Sub

        Private Function マウスはコンボボックスが開いた時の領域内である() As Boolean
            With FolderComboBox
                ' Builds a rectangle in screen coordinates that starts at the box's bottom edge
                ' and is ItemHeight times Count tall. For example, 10 items of 15 px give 150 px.
                Dim loc As Point = .PointToScreen(New Point(0, .Height))
                Dim siz As New Size(.Width, .ItemHeight * .Items.Count)
                Dim rect As New Rectangle(loc, siz)
                Return rect.Contains(Cursor.Position)
            End With
        End Function


        Private Sub 親フォルダへButton_Click()
            親フォルダへ()
        End Sub

        Public Sub 親フォルダへ()
            Dim path As String = GetPath()
            Dim ParentDir As String = ""

            Try
                'ドライブ一覧の場合
                Select Case path

                    ' The blank entry and the desktop, pictures and documents paths go to
                    ' Module1.Folder参照 instead of being cut down.
                    Case Path_デスクトップ, Path_ピクチャ, Path_ドキュメント, ""
                        ParentDir = Module1.Folder参照(path)
                    Case Else
                        ' "C:\a\b" becomes "C:\a". For a root such as "C:\", GetDirectoryName
                        ' returns Nothing. Because Nothing = "" in VB, SetPath then shows the
                        ' drive list.
                        ParentDir = System.IO.Path.GetDirectoryName(path)

                End Select

                SetPath(ParentDir)

            Catch ex As Exception
                Beep()
            End Try
        End Sub

        Public Sub フォルダリスト()
            With FolderComboBox
                ' The blank entry is always first in the list, so one item means there is nothing
                ' to pick.
                If .Items.Count > 1 Then
                    ComboBoxフォルダにマウスカーソル位置指定()
                    .Select()
                    .DroppedDown = True
                End If
            End With
        End Sub

        Private Sub ComboBoxフォルダにマウスカーソル位置指定()
            With FolderComboBox
                Dim Ctxt_center As New Point
                Ctxt_center.X = CInt(.Width * 0.5)
                Ctxt_center.Y = CInt(.Height * 0.5)
                Module1.マウスカーソル位置指定(FolderComboBox, Ctxt_center)
            End With
        End Sub

        Private Sub Folderのリスト設定(folder As String)
            If folder = "" Then
                Driveのリスト設定()
                Return
            End If
            ' Builds the list in this order: the blank entry, then every ancestor from the root
            ' down, then the folder itself, then its non-hidden subfolders. For "C:\a\b" the list
            ' is "", "C:\", "C:\a", "C:\a\b", then the subfolders.
            Dim dire As String = System.IO.Path.GetDirectoryName(folder)
            Try

                Dim sDir = dire, LstParent = New List(Of String)

                Do While True
                    ' The loop ends when GetDirectoryName of a root returns Nothing, which
                    ' compares equal to "".
                    If sDir = "" Then Exit Do
                    LstParent.Add(sDir)
                    sDir = System.IO.Path.GetDirectoryName(sDir)
                Loop

                ' GetDirectories runs before Items.Clear. If the folder is missing or cannot be
                ' read, the exception comes before the clear and the old list stays.
                Dim c = System.IO.Directory.GetDirectories(folder)
                With FolderComboBox
                    .Items.Clear()
                    .Items.Add("")
                    For i = LstParent.Count - 1 To 0 Step -1
                        .Items.Add(LstParent(i))
                    Next
                    .Items.Add(folder)
                    For Each a In c
                        If IsOkAttri(a) Then
                            .Items.Add(a)
                        End If
                    Next
                    .SelectedItem = folder
                End With


            Catch ex As Exception
            End Try
        End Sub

        Private Function IsOkAttri(path As String) As Boolean
            Dim attr As System.IO.FileAttributes
            ' GetAttributes can throw. The Try in Folderのリスト設定 catches it, which ends the list
            ' there.
            attr = System.IO.File.GetAttributes(path)

            '隠しファイル属性かどうかを調べる
            If (attr And System.IO.FileAttributes.Hidden) = System.IO.FileAttributes.Hidden Then
                Return False
            End If
            Return True
        End Function

        Private Sub Driveのリスト設定()
            With FolderComboBox.Items
                .Clear()
                .Add("")
                Try
                    For Each Drive In System.IO.Directory.GetLogicalDrives

                        If System.IO.Directory.Exists(Drive) Then
                            Dim DiInfo As New System.IO.DriveInfo(Drive)
                            ' Each drive is listed as its upper-cased first character plus ":\".
                            Dim pathroot As String = Mid(Drive, 1, 1).ToUpper & ":\"
                            FolderComboBox.Items.Add(pathroot)
                        End If

                    Next

                Catch ex As Exception
                    Beep()
                End Try
            End With
        End Sub

        ''' <summary>
        ''' These three special-folder paths are the ones 親フォルダへ hands to Module1.Folder参照 instead
        ''' of trimming them.
        ''' </summary>
        Private Function Path_デスクトップ() As String
            Return Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)
        End Function

        Private Function Path_ドキュメント() As String
            Return Environment.GetFolderPath(Environment.SpecialFolder.Personal)
        End Function

        Private Function Path_ピクチャ() As String
            Return Environment.GetFolderPath(Environment.SpecialFolder.MyPictures)
        End Function

    End Class

End Module
