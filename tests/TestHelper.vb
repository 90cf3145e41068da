Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Shared steps for the form tests: a temporary folder of generated pictures, a settings reset,
''' message pumping, and raising a control's own events as a user's input would.
''' </summary>
Module TestHelper
    ''' <summary>
    ''' Under Mono an exception in a message handler with no ThreadException handler ends in
    ''' Application.Exit, which closes every open form. Windows closed by earlier tests can still get a
    ''' mouse move when a dialog opens over them, so such exceptions are only written out.
    ''' </summary>
    Sub New()
        AddHandler Application.ThreadException, Sub(s, e) Console.WriteLine(e.Exception)
    End Sub

    Public Function 画像フォルダ(ParamArray 名前() As String) As String
        Dim dir = Path.Combine(Path.GetTempPath(), "gaview_" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(dir)
        For Each n In 名前
            画像作成(Path.Combine(dir, n), 300, 200, Color.SteelBlue)
        Next
        Return dir
    End Function

    Public Sub 画像作成(path As String, w As Integer, h As Integer, c As Color)
        Using bmp As New Bitmap(w, h), g = Graphics.FromImage(bmp)
            g.Clear(c)
            bmp.Save(path, If(path.EndsWith(".png"), Imaging.ImageFormat.Png, Imaging.ImageFormat.Jpeg))
        End Using
    End Sub

    Public Sub 設定初期化()
        GAview.My.MySettings.Default.Reset()
        GAview.My.MySettings.Default.縮小指示 = False
        GAview.My.MySettings.Default.拡大指示 = False
    End Sub

    Public Sub 待つ(Optional ms As Integer = 100)
        Dim t = Environment.TickCount
        Do
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop While Environment.TickCount - t < ms
    End Sub

    ''' <summary>
    ''' Calls the control's protected On... method, which raises the event its handlers listen to.
    ''' </summary>
    Public Sub 発生(c As Control, 名 As String, e As EventArgs)
        Dim m = c.GetType.GetMethod(名, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public, Nothing, {e.GetType}, Nothing)
        m.Invoke(c, {e})
        待つ(30)
    End Sub

    Public Sub キー(c As Control, k As Keys)
        発生(c, "OnKeyDown", New KeyEventArgs(k))
    End Sub

    Public Function 表示(path As String, ParamArray 引値() As String) As Form画像表示
        待つ(300)
        Dim f As New Form画像表示
        f.SE.縮小指示 = False
        f.SE.拡大指示 = False
        f.SE.画像path = path
        f.SE.引値読込(引値)
        f.Show()
        待つ()
        Return f
    End Function

    ''' <summary>
    ''' Starts as My.Application does: its Startup event reads the arguments into the default viewer,
    ''' which is then shown. 作成数 counts the viewer's windows as they are made.
    ''' </summary>
    Public Function 起動(ByRef 作成数 As Integer, ParamArray 引値() As String) As Form画像表示
        待つ(300)
        Dim app As New GAview.My.MyApplication
        Dim e As New ApplicationServices.StartupEventArgs(New ObjectModel.ReadOnlyCollection(Of String)(引値))
        app.GetType.GetMethod("OnStartup", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(app, {e})
        Dim f = GAview.My.MyProject.Forms.Form画像表示
        Dim n = 0
        AddHandler f.HandleCreated, Sub() n += 1
        f.Show()
        待つ()
        作成数 = n
        Return f
    End Function

    ''' <summary>
    ''' Runs 操作 on the first open form of type T once a modal dialog has opened it.
    ''' </summary>
    Public Sub ダイアログ操作(Of T As Form)(操作 As Action(Of T))
        Dim tm As New Timer With {.Interval = 200}
        AddHandler tm.Tick, Sub()
                                Dim f = Application.OpenForms.OfType(Of T).FirstOrDefault
                                If f Is Nothing Then Exit Sub
                                tm.Stop()
                                操作(f)
                            End Sub
        tm.Start()
    End Sub
End Module
